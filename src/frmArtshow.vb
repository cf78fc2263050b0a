Friend Partial Class frmArtshow
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Each field from here down to the components container is declared Friend WithEvents, so any
    ''' other code in the same assembly can reach it. Because it is WithEvents, assigning a new
    ''' object to one of these fields detaches the Handles-clause handlers from the old object and
    ''' attaches them to the new one. Assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents grpSfinancials As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents grpSbidders As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents grpSprintshop As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents bSrefresh As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox holds only a String in Text. Any count shown here must be converted to text when
    ''' it is written. Reading it back requires parsing, and an empty box gives "", which does not
    ''' parse as a number.
    ''' </summary>
    Friend WithEvents tSnumauction As System.Windows.Forms.TextBox
    Friend WithEvents tSnumpaid As System.Windows.Forms.TextBox
    Friend WithEvents grpSpieces As System.Windows.Forms.GroupBox
    Friend WithEvents tSnumsold As System.Windows.Forms.TextBox
    Friend WithEvents tSnumquicksale As System.Windows.Forms.TextBox
    Friend WithEvents tSnumreturned As System.Windows.Forms.TextBox
    Friend WithEvents tSnumwithdrawn As System.Windows.Forms.TextBox
    Friend WithEvents tSnummissing As System.Windows.Forms.TextBox
    Friend WithEvents tSnumbroken As System.Windows.Forms.TextBox
    Friend WithEvents tSnumnfs As System.Windows.Forms.TextBox
    Friend WithEvents tSnumdisplayed As System.Windows.Forms.TextBox
    Friend WithEvents tSnumpieces As System.Windows.Forms.TextBox
    Friend WithEvents tSnumbidders As System.Windows.Forms.TextBox
    Friend WithEvents tSnumbuyers As System.Windows.Forms.TextBox
    Friend WithEvents tSnumcollected As System.Windows.Forms.TextBox
    Friend WithEvents tSnumdwide As System.Windows.Forms.TextBox
    Friend WithEvents tSnumuncollected As System.Windows.Forms.TextBox
    Friend WithEvents tSnumpsartists As System.Windows.Forms.TextBox
    Friend WithEvents tSnumpsprints As System.Windows.Forms.TextBox
    Friend WithEvents tSnumpsdistinct As System.Windows.Forms.TextBox
    Friend WithEvents tSnumpssold As System.Windows.Forms.TextBox
    Friend WithEvents tSnumlights As System.Windows.Forms.TextBox
    Friend WithEvents tSnumpower As System.Windows.Forms.TextBox
    Friend WithEvents tSnummailin As System.Windows.Forms.TextBox
    Friend WithEvents tSnumalley As System.Windows.Forms.TextBox
    Friend WithEvents tSnumprints As System.Windows.Forms.TextBox
    Friend WithEvents tSnumprintshop As System.Windows.Forms.TextBox
    Friend WithEvents tSnumtables As System.Windows.Forms.TextBox
    Friend WithEvents tSnumpanels As System.Windows.Forms.TextBox
    Friend WithEvents tSnumartists As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpSartists As System.Windows.Forms.GroupBox
    Friend WithEvents grpCprtcopies As System.Windows.Forms.GroupBox
    Friend WithEvents lblCartistalley As System.Windows.Forms.Label
    Friend WithEvents bCupdate As System.Windows.Forms.Button
    Friend WithEvents zCLabel16 As System.Windows.Forms.Label
    Friend WithEvents zCLabel15 As System.Windows.Forms.Label
    Friend WithEvents zCLabel14 As System.Windows.Forms.Label
    Friend WithEvents zCLabel13 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.Checked is a Boolean. Copying it to or from a Boolean field needs no conversion,
    ''' unlike the TextBox values around it, which must be parsed.
    ''' </summary>
    Friend WithEvents cbCshowartistalley As System.Windows.Forms.CheckBox
    Friend WithEvents cbCshowprintshop As System.Windows.Forms.CheckBox
    Friend WithEvents cbCallowdeleteartist As System.Windows.Forms.CheckBox
    Friend WithEvents tCconname As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tCnumbids As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tCnumcontrol As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tCnumreceipt As System.Windows.Forms.TextBox
    Friend WithEvents cbCshowmedium As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbCshowprtinfo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbCshowquicksale As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbCshowafterauction As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpCoptions As System.Windows.Forms.GroupBox
    Friend WithEvents grpCprintshop As System.Windows.Forms.GroupBox
    Friend WithEvents zCLabel11 As System.Windows.Forms.Label
    Friend WithEvents zCLabel9 As System.Windows.Forms.Label
    Friend WithEvents zCLabel8 As System.Windows.Forms.Label
    Friend WithEvents tCpscommission As System.Windows.Forms.TextBox
    Friend WithEvents tCtaxrate As System.Windows.Forms.TextBox
    Friend WithEvents tCcommission As System.Windows.Forms.TextBox
    Friend WithEvents zCLabel10 As System.Windows.Forms.Label
    ''' <summary>
    ''' A SqlCommand runs against whatever SqlConnection is set in its Connection property. The
    ''' command itself holds only the SQL text and parameters, not an open link to the server.
    ''' </summary>
    Friend WithEvents SqlSelectPrintshopControlDetail As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' SqlDataAdapter.Fill and Update open this connection if it is closed and return it to closed
    ''' afterward. If the connection is already open, they leave it open. Code that opens it by hand
    ''' therefore owns closing it.
    ''' </summary>
    Friend WithEvents cnArtshow As System.Data.SqlClient.SqlConnection
    Friend WithEvents bPSsellprints As System.Windows.Forms.Button
    Friend WithEvents grpSartistwithpieces As System.Windows.Forms.GroupBox
    Friend WithEvents grpSbuyerswithpieces As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A SqlDataAdapter reads rows into a DataTable by running its SelectCommand when Fill is
    ''' called. If no connection can be made, Fill raises a SqlException rather than returning an
    ''' empty table.
    ''' </summary>
    Friend WithEvents daDisplayedArtists As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectDisplayedArtists As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' A DataView copies no data. It presents the rows of one DataTable through its RowFilter, Sort
    ''' and RowStateFilter, so edits made through it change the underlying table. Refilling that
    ''' table changes what the view shows.
    ''' </summary>
    Friend WithEvents dvDisplayedArtists As System.Data.DataView
    Friend WithEvents daUncollectedBuyers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents grpCfees As System.Windows.Forms.GroupBox
    Friend WithEvents SqlSelectUncollectedBuyers As System.Data.SqlClient.SqlCommand
    Friend WithEvents dvUncollectedBuyers As System.Data.DataView
    ''' <summary>
    ''' When a DataGrid is bound to a DataView, it shows the view's filtered and sorted rows. Edits
    ''' typed into the grid change only the in-memory rows until an adapter's Update sends them to
    ''' the database.
    ''' </summary>
    Friend WithEvents gSuncollectedbuyers As System.Windows.Forms.DataGrid
    Friend WithEvents gSdisplayedartists As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' A TabPage is a container inside a TabControl. Its child controls belong to it and are laid
    ''' out only when the page is selected.
    ''' </summary>
    Friend WithEvents tabArtshow_Payments As System.Windows.Forms.TabPage
    Friend WithEvents gBPpayments As System.Windows.Forms.DataGrid
    Friend WithEvents bBPupdate As System.Windows.Forms.Button
    ''' <summary>
    ''' On Update, a SqlDataAdapter walks the changed rows. It runs the InsertCommand for Added
    ''' rows, the UpdateCommand for Modified rows and the DeleteCommand for Deleted rows. If a
    ''' needed command is missing, it raises InvalidOperationException. If an update or delete
    ''' affects zero rows, it raises DBConcurrencyException. Rows that succeed have AcceptChanges
    ''' called by default.
    ''' </summary>
    Friend WithEvents daBuyerPayments As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectBuyerPayments As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertBuyerPayments As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateBuyerPayments As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteBuyerPayments As System.Data.SqlClient.SqlCommand
    Friend WithEvents tCalleyfee As System.Windows.Forms.TextBox
    Friend WithEvents dvBuyerPayments As System.Data.DataView
    Friend WithEvents daPaymentStats As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectPaymentStats As System.Data.SqlClient.SqlCommand
    Friend WithEvents grpBPcash As System.Windows.Forms.GroupBox
    Friend WithEvents tBPcashTotal As System.Windows.Forms.TextBox
    Friend WithEvents tBPcashCount As System.Windows.Forms.TextBox
    Friend WithEvents grpBPcheck As System.Windows.Forms.GroupBox
    Friend WithEvents grpBPcredit As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents tCprintfee As System.Windows.Forms.TextBox
    Friend WithEvents tBPcheckCount As System.Windows.Forms.TextBox
    Friend WithEvents tBPcheckTotal As System.Windows.Forms.TextBox
    Friend WithEvents tBPcreditCount As System.Windows.Forms.TextBox
    Friend WithEvents tBPcreditTotal As System.Windows.Forms.TextBox
    Friend WithEvents bCMExportDB As System.Windows.Forms.Button
    Friend WithEvents bCMCreateDB As System.Windows.Forms.Button
    Friend WithEvents bCMImportDB As System.Windows.Forms.Button
    ''' <summary>
    ''' DataGrid is the older Windows Forms grid. It shows whatever its DataSource and DataMember
    ''' point to and has no columns of its own until it is bound.
    ''' </summary>
    Friend WithEvents gCMDatabases As System.Windows.Forms.DataGrid
    Friend WithEvents bCMDeleteDB As System.Windows.Forms.Button
    Friend WithEvents bPSdisplaysheets As System.Windows.Forms.Button
    Friend WithEvents daPrintshopDisplaySheets As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectPrintshopSheets As System.Data.SqlClient.SqlCommand
    Friend WithEvents tCmailinfee As System.Windows.Forms.TextBox
    Friend WithEvents tAIadjust As System.Windows.Forms.TextBox
    Friend WithEvents tAIbalance As System.Windows.Forms.TextBox
    Friend WithEvents zLabel44 As System.Windows.Forms.Label
    Friend WithEvents zLabel45 As System.Windows.Forms.Label
    Friend WithEvents zLabel29 As System.Windows.Forms.Label
    Friend WithEvents tAIshipping As System.Windows.Forms.TextBox
    Friend WithEvents tCtablefee As System.Windows.Forms.TextBox
    Friend WithEvents tCpanelfee As System.Windows.Forms.TextBox
    Friend WithEvents zCLabel5 As System.Windows.Forms.Label
    Friend WithEvents zCLabel6 As System.Windows.Forms.Label
    Friend WithEvents zCLabel7 As System.Windows.Forms.Label
    Friend WithEvents tCusername As System.Windows.Forms.TextBox
    Friend WithEvents bCDBupdate As System.Windows.Forms.Button
    Friend WithEvents tCpassword As System.Windows.Forms.TextBox
    Friend WithEvents tCdatabase As System.Windows.Forms.TextBox
    Friend WithEvents tCdatasource As System.Windows.Forms.TextBox
    Friend WithEvents daArtistNames As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistNames As System.Data.SqlClient.SqlCommand
    Friend WithEvents daArtistInfo As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertArtistInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents SqlUpdateArtistInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteArtistInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents daArtistShowInfo As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistShowInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents zCLabel4 As System.Windows.Forms.Label
    Friend WithEvents SqlInsertArtistShowInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateArtistShowInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteArtistShowInfo As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Inside this class, a bare dsArtshow means this field. For that reason the typed DataSet
    ''' class of the same name is written with its Artshow namespace qualifier.
    ''' </summary>
    Friend WithEvents dsArtshow As Artshow.dsArtshow
    Friend WithEvents dvArtistNames As System.Data.DataView
    Friend WithEvents gAIanames As System.Windows.Forms.DataGrid
    Friend WithEvents daArtistType As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistType As System.Data.SqlClient.SqlCommand
    Friend WithEvents cAItype As System.Windows.Forms.ComboBox
    Friend WithEvents gAIpayments As System.Windows.Forms.DataGrid
    Friend WithEvents daArtistPayments As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents gBbnames As System.Windows.Forms.DataGrid
    Friend WithEvents zCLabel3 As System.Windows.Forms.Label
    Friend WithEvents gPsnames As System.Windows.Forms.DataGrid
    Friend WithEvents gPpieces As System.Windows.Forms.DataGrid
    Friend WithEvents daArtistShowNames As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistShowNames As System.Data.SqlClient.SqlCommand
    Friend WithEvents dvArtistShowNames As System.Data.DataView
    Friend WithEvents daArtistPieces As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistPieces As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertArtistPieces As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateArtistPieces As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteArtistPieces As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectArtistPayments As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertArtistPayments As System.Data.SqlClient.SqlCommand
    Friend WithEvents zCLabel2 As System.Windows.Forms.Label
    Friend WithEvents SqlUpdateArtistPayments As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteArtistPayments As System.Data.SqlClient.SqlCommand
    Friend WithEvents bAIaddpayment As System.Windows.Forms.Button
    Friend WithEvents dvArtistPayments As System.Data.DataView
    Friend WithEvents daPieceStates As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectPieceStates As System.Data.SqlClient.SqlCommand
    Friend WithEvents daBidderNames As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectBidderNames As System.Data.SqlClient.SqlCommand
    Friend WithEvents dvBidderNames As System.Data.DataView
    Friend WithEvents daBidderInfo As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectBidderInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertBidderInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents zCLabel1 As System.Windows.Forms.Label
    Friend WithEvents SqlUpdateBidderInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteBidderInfo As System.Data.SqlClient.SqlCommand
    Friend WithEvents daBidderPieceCnt As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectBidderPieceCnt As System.Data.SqlClient.SqlCommand
    Friend WithEvents dvArtistPieces As System.Data.DataView
    Friend WithEvents daArtistControl As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistControl As System.Data.SqlClient.SqlCommand
    Friend WithEvents daArtistControlDetail As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistControlDetail As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' This field follows the same rule as dsArtshow: the field takes the bare name, so the typed
    ''' DataSet type is qualified through the Artshow namespace.
    ''' </summary>
    Friend WithEvents dsReportData As Artshow.dsReportData
    Friend WithEvents tabArtshow_Statistics As System.Windows.Forms.TabPage
    Friend WithEvents grpCdataloc As System.Windows.Forms.GroupBox
    Friend WithEvents tabArtshow_Configuration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' An IContainer disposes every component added to it when it is itself disposed. Components
    ''' placed here need no separate Dispose call of their own.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

#Region " Declarations "

    ''' <summary>
    ''' This field is Nothing until it is assigned, so any use before assignment raises
    ''' NullReferenceException. Inside this class, a bare frmSplash names this field.
    ''' </summary>
    Private frmSplash As frmSplash
    ''' <summary>
    ''' This field starts as Nothing. Any code that compares against it or reads from it must allow
    ''' for the case where no tab has been recorded yet.
    ''' </summary>
    Private tpPreviousTab As TabPage

    ''' <summary>
    ''' These four strings start as Nothing, not "". VB's = operator treats Nothing and "" as equal,
    ''' but calling a String method such as Trim on Nothing raises NullReferenceException.
    ''' </summary>
    Public pDataSource As String
    Public pDatabase As String
    Public pUsername As String
    Public pPassword As String
    ''' <summary>
    ''' A Boolean field defaults to False, so this stays False until code sets it.
    ''' </summary>
    Public pConfigUnlocked As Boolean
    ''' <summary>
    ''' The existing comment says this holds the convention name. It is Nothing until assigned, and
    ''' concatenation with &amp; treats Nothing as an empty string.
    ''' </summary>
    Public pConName As String       'Convention name
    ''' <summary>
    ''' Short is a 16-bit signed value with a range of -32768 to 32767. Converting a larger number
    ''' into it with CShort raises OverflowException under VB's default integer overflow checking.
    ''' </summary>
    Public pNumberBids As Short    'Number of bids per bid sheet
    ''' <summary>
    ''' These two counts are 32-bit Integers and start at 0. Code that loops from 1 to one of them
    ''' does nothing until it is set.
    ''' </summary>
    Public pNumPrintControls As Integer
    Public pNumPrintReceipts As Integer
    ''' <summary>
    ''' The fees are Decimal, which stores base-ten values exactly. For example, 0.10 added ten
    ''' times gives exactly 1.00, which does not hold for Double.
    ''' </summary>
    Public pPanelFee As Decimal
    Public pTableFee As Decimal
    Public pMailinFee As Decimal
    Public pPrintFee As Decimal
    Public pAlleyFee As Decimal
    'Sales Tax
    Public pTaxRate As Double     'Sales tax rate
    ''' <summary>
    ''' The rates from here, including the tax rate above, are Double, while the fees are Decimal.
    ''' In VB, multiplying a Decimal by a Double widens the result to Double. For example, a 25.00
    ''' fee times a 0.0825 rate yields a Double near 2.0625 that is not exact. Math.Round on such a
    ''' value defaults to round-half-to-even.
    ''' </summary>
    Public pCommission As Double
    Public pPrintshopCommission As Double
    ''' <summary>
    ''' All nine of these display and permission flags are Boolean and start as False. Every option
    ''' they govern is off until configuration sets it.
    ''' </summary>
    Public pShowMedium As Boolean
    Public pShowPrintInfo As Boolean
    Public pShowQuicksale As Boolean
    Public pShowAfterAuction As Boolean
    Public pShowPrintshop As Boolean
    Public pShowArtistAlley As Boolean
    Public pAllowDeleteArtist As Boolean
    Public pAllowDeletePayment As Boolean
    Public pAllowDeletePiece As Boolean
    ''' <summary>
    ''' This string starts as Nothing. Writing it into a query parameter as Nothing, rather than as
    ''' DBNull.Value, leaves the parameter without a value.
    ''' </summary>
    Public pTellerID As String
    ''' <summary>
    ''' Short has the same 16-bit range as pNumberBids. It starts at 0 until assigned.
    ''' </summary>
    Public pPaymentType As Short
    ''' <summary>
    ''' These two flags start as False, like the display flags above.
    ''' </summary>
    Public pQuicksale As Boolean
    Public pPrintQuicksaleBidsheet As Boolean

#End Region

End Class
