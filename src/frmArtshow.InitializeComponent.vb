Option Strict On
Option Explicit On 

Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Several of its texts tell users that Shift gives a preview and Alt covers all artists or
    ''' bidders, so if a button's key handling changes, its tooltip goes stale.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tAIlastname = New System.Windows.Forms.TextBox
        Me.dsArtshow = New Global.Artshow.dsArtshow
        Me.zLabel1 = New System.Windows.Forms.Label
        Me.bAartistlist = New System.Windows.Forms.Button
        Me.bPaddpiece = New System.Windows.Forms.Button
        Me.bPcontrolsheet = New System.Windows.Forms.Button
        Me.bPauctionlist = New System.Windows.Forms.Button
        Me.bPcheckout = New System.Windows.Forms.Button
        Me.bPbidsheet = New System.Windows.Forms.Button
        Me.bPScontrolsheet = New System.Windows.Forms.Button
        Me.bBreceipt = New System.Windows.Forms.Button
        Me.bBcheckout = New System.Windows.Forms.Button
        Me.bStreasreport = New System.Windows.Forms.Button
        Me.bSstatreport = New System.Windows.Forms.Button
        Me.bPSsellprints = New System.Windows.Forms.Button
        Me.bPSdisplaysheets = New System.Windows.Forms.Button
        Me.tabArtshow = New System.Windows.Forms.TabControl
        Me.tabArtshow_ArtistInfo = New System.Windows.Forms.TabPage
        Me.tAIshipping = New System.Windows.Forms.TextBox
        Me.zLabel29 = New System.Windows.Forms.Label
        Me.tAIbalance = New System.Windows.Forms.TextBox
        Me.tAIadjust = New System.Windows.Forms.TextBox
        Me.zLabel45 = New System.Windows.Forms.Label
        Me.zLabel44 = New System.Windows.Forms.Label
        Me.bAIaddpayment = New System.Windows.Forms.Button
        Me.gAIpayments = New System.Windows.Forms.DataGrid
        Me.dvArtistPayments = New System.Data.DataView
        Me.cAItype = New System.Windows.Forms.ComboBox
        Me.tAIalley = New System.Windows.Forms.TextBox
        Me.tAIprints = New System.Windows.Forms.TextBox
        Me.tAIsearch = New System.Windows.Forms.TextBox
        Me.tAIcommentsshow = New System.Windows.Forms.TextBox
        Me.tAIlocation = New System.Windows.Forms.TextBox
        Me.tAIaward = New System.Windows.Forms.TextBox
        Me.tAImailinfee = New System.Windows.Forms.TextBox
        Me.tAIbusiness = New System.Windows.Forms.TextBox
        Me.tAIartistid = New System.Windows.Forms.TextBox
        Me.tAIretpostage = New System.Windows.Forms.TextBox
        Me.tAIfees = New System.Windows.Forms.TextBox
        Me.tAIpaid = New System.Windows.Forms.TextBox
        Me.tAItables = New System.Windows.Forms.TextBox
        Me.tAIpanels = New System.Windows.Forms.TextBox
        Me.tAIcomment = New System.Windows.Forms.TextBox
        Me.tAIagent = New System.Windows.Forms.TextBox
        Me.tAIweb = New System.Windows.Forms.TextBox
        Me.tAIemail = New System.Windows.Forms.TextBox
        Me.tAIfax = New System.Windows.Forms.TextBox
        Me.tAIphone = New System.Windows.Forms.TextBox
        Me.tAIcountry = New System.Windows.Forms.TextBox
        Me.tAIzip = New System.Windows.Forms.TextBox
        Me.tAIstate = New System.Windows.Forms.TextBox
        Me.tAIcity = New System.Windows.Forms.TextBox
        Me.tAIaddress2 = New System.Windows.Forms.TextBox
        Me.tAIaddress1 = New System.Windows.Forms.TextBox
        Me.tAIfirstname = New System.Windows.Forms.TextBox
        Me.gAIanames = New System.Windows.Forms.DataGrid
        Me.dvArtistNames = New System.Data.DataView
        Me.bAInameFilter = New System.Windows.Forms.Button
        Me.cbAIprintshop = New System.Windows.Forms.CheckBox
        Me.cbAIwantdoublewide = New System.Windows.Forms.CheckBox
        Me.cbAIwantlights = New System.Windows.Forms.CheckBox
        Me.cbAIwantpower = New System.Windows.Forms.CheckBox
        Me.cbAImailin = New System.Windows.Forms.CheckBox
        Me.bAIdelete = New System.Windows.Forms.Button
        Me.bAIaddshow = New System.Windows.Forms.Button
        Me.bAIaddnew = New System.Windows.Forms.Button
        Me.bAIupdate = New System.Windows.Forms.Button
        Me.cbAIreleaseaddr = New System.Windows.Forms.CheckBox
        Me.cbAIreleaseinet = New System.Windows.Forms.CheckBox
        Me.zLabel28 = New System.Windows.Forms.Label
        Me.zLabel27 = New System.Windows.Forms.Label
        Me.zLabel26 = New System.Windows.Forms.Label
        Me.zLabel25 = New System.Windows.Forms.Label
        Me.zLabel24 = New System.Windows.Forms.Label
        Me.zLabel23 = New System.Windows.Forms.Label
        Me.zLabel22 = New System.Windows.Forms.Label
        Me.zLabel21 = New System.Windows.Forms.Label
        Me.zLabel19 = New System.Windows.Forms.Label
        Me.zLabel18 = New System.Windows.Forms.Label
        Me.zLabel17 = New System.Windows.Forms.Label
        Me.zLabel16 = New System.Windows.Forms.Label
        Me.zLabel14 = New System.Windows.Forms.Label
        Me.zLabel13 = New System.Windows.Forms.Label
        Me.zLabel12 = New System.Windows.Forms.Label
        Me.zLabel11 = New System.Windows.Forms.Label
        Me.zLabel10 = New System.Windows.Forms.Label
        Me.zLabel9 = New System.Windows.Forms.Label
        Me.zLabel8 = New System.Windows.Forms.Label
        Me.zLabel7 = New System.Windows.Forms.Label
        Me.zLabel6 = New System.Windows.Forms.Label
        Me.zLabel5 = New System.Windows.Forms.Label
        Me.zLabel4 = New System.Windows.Forms.Label
        Me.zLabel3 = New System.Windows.Forms.Label
        Me.zLabel2 = New System.Windows.Forms.Label
        Me.tabArtshow_Pieces = New System.Windows.Forms.TabPage
        Me.gPpieces = New System.Windows.Forms.DataGrid
        Me.dvArtistPieces = New System.Data.DataView
        Me.gPsnames = New System.Windows.Forms.DataGrid
        Me.dvArtistShowNames = New System.Data.DataView
        Me.tPmessage = New System.Windows.Forms.TextBox
        Me.tPsearch = New System.Windows.Forms.TextBox
        Me.bPupdate = New System.Windows.Forms.Button
        Me.tabArtshow_ArtistShow = New System.Windows.Forms.TabPage
        Me.bAupdate = New System.Windows.Forms.Button
        Me.gAartists = New System.Windows.Forms.DataGrid
        Me.dvArtistGrid = New System.Data.DataView
        Me.tabArtshow_PrintShop = New System.Windows.Forms.TabPage
        Me.bPSupdate = New System.Windows.Forms.Button
        Me.tPSsearch = New System.Windows.Forms.TextBox
        Me.gPSprints = New System.Windows.Forms.DataGrid
        Me.dvArtistPrints = New System.Data.DataView
        Me.gPSpsnames = New System.Windows.Forms.DataGrid
        Me.dvPrintshopArtists = New System.Data.DataView
        Me.bPSaddprint = New System.Windows.Forms.Button
        Me.tabArtshow_Bidders = New System.Windows.Forms.TabPage
        Me.gBbnames = New System.Windows.Forms.DataGrid
        Me.dvBidderNames = New System.Data.DataView
        Me.zBLabel14 = New System.Windows.Forms.Label
        Me.zBLabel13 = New System.Windows.Forms.Label
        Me.zBLabel12 = New System.Windows.Forms.Label
        Me.zBLabel11 = New System.Windows.Forms.Label
        Me.zBLabel10 = New System.Windows.Forms.Label
        Me.zBLabel9 = New System.Windows.Forms.Label
        Me.zBLabel8 = New System.Windows.Forms.Label
        Me.zBLabel7 = New System.Windows.Forms.Label
        Me.zBLabel6 = New System.Windows.Forms.Label
        Me.zBLabel5 = New System.Windows.Forms.Label
        Me.zBLabel4 = New System.Windows.Forms.Label
        Me.zBLabel3 = New System.Windows.Forms.Label
        Me.zBLabel2 = New System.Windows.Forms.Label
        Me.zBLabel1 = New System.Windows.Forms.Label
        Me.tBcomment = New System.Windows.Forms.TextBox
        Me.tBagent = New System.Windows.Forms.TextBox
        Me.tBfanname = New System.Windows.Forms.TextBox
        Me.tBpiececnt = New System.Windows.Forms.TextBox
        Me.tBbidderid = New System.Windows.Forms.TextBox
        Me.bBaddnew = New System.Windows.Forms.Button
        Me.bBupdate = New System.Windows.Forms.Button
        Me.tBemail = New System.Windows.Forms.TextBox
        Me.tBphone = New System.Windows.Forms.TextBox
        Me.tBcountry = New System.Windows.Forms.TextBox
        Me.tBzip = New System.Windows.Forms.TextBox
        Me.tBstate = New System.Windows.Forms.TextBox
        Me.tBcity = New System.Windows.Forms.TextBox
        Me.tBaddress2 = New System.Windows.Forms.TextBox
        Me.tBaddress1 = New System.Windows.Forms.TextBox
        Me.tBfirstname = New System.Windows.Forms.TextBox
        Me.tBlastname = New System.Windows.Forms.TextBox
        Me.tBsearch = New System.Windows.Forms.TextBox
        Me.tabArtshow_Payments = New System.Windows.Forms.TabPage
        Me.grpBPcredit = New System.Windows.Forms.GroupBox
        Me.tBPcreditTotal = New System.Windows.Forms.TextBox
        Me.tBPcreditCount = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.grpBPcheck = New System.Windows.Forms.GroupBox
        Me.tBPcheckTotal = New System.Windows.Forms.TextBox
        Me.tBPcheckCount = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.grpBPcash = New System.Windows.Forms.GroupBox
        Me.tBPcashTotal = New System.Windows.Forms.TextBox
        Me.tBPcashCount = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.bBPupdate = New System.Windows.Forms.Button
        Me.gBPpayments = New System.Windows.Forms.DataGrid
        Me.dvBuyerPayments = New System.Data.DataView
        Me.tabArtshow_Statistics = New System.Windows.Forms.TabPage
        Me.grpSbuyerswithpieces = New System.Windows.Forms.GroupBox
        Me.gSuncollectedbuyers = New System.Windows.Forms.DataGrid
        Me.dvUncollectedBuyers = New System.Data.DataView
        Me.grpSartistwithpieces = New System.Windows.Forms.GroupBox
        Me.gSdisplayedartists = New System.Windows.Forms.DataGrid
        Me.dvDisplayedArtists = New System.Data.DataView
        Me.bSrefresh = New System.Windows.Forms.Button
        Me.grpSprintshop = New System.Windows.Forms.GroupBox
        Me.tSnumpssold = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.tSnumpsdistinct = New System.Windows.Forms.TextBox
        Me.tSnumpsprints = New System.Windows.Forms.TextBox
        Me.tSnumpsartists = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.grpSfinancials = New System.Windows.Forms.GroupBox
        Me.grpSfinprintshop = New System.Windows.Forms.GroupBox
        Me.lblSamtpssales = New System.Windows.Forms.Label
        Me.lblSamtpstaxcoll = New System.Windows.Forms.Label
        Me.lblSamtpscommission = New System.Windows.Forms.Label
        Me.tSamtpssales = New System.Windows.Forms.TextBox
        Me.tSamtpstaxcoll = New System.Windows.Forms.TextBox
        Me.tSamtpscommission = New System.Windows.Forms.TextBox
        Me.tSamtcommission = New System.Windows.Forms.TextBox
        Me.tSamttaxcoll = New System.Windows.Forms.TextBox
        Me.tSamtquicksale = New System.Windows.Forms.TextBox
        Me.tSamtauction = New System.Windows.Forms.TextBox
        Me.tSamtsales = New System.Windows.Forms.TextBox
        Me.tSamtawards = New System.Windows.Forms.TextBox
        Me.tSamtretpostage = New System.Windows.Forms.TextBox
        Me.tSamtafees = New System.Windows.Forms.TextBox
        Me.tSamtapayments = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblSamtquicksale = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.grpSbuyerpayments = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.tSamtbcash = New System.Windows.Forms.TextBox
        Me.tSamtbcheck = New System.Windows.Forms.TextBox
        Me.tSamtbccard = New System.Windows.Forms.TextBox
        Me.tSamtbpayments = New System.Windows.Forms.TextBox
        Me.grpSbidders = New System.Windows.Forms.GroupBox
        Me.tSnumuncollected = New System.Windows.Forms.TextBox
        Me.tSnumcollected = New System.Windows.Forms.TextBox
        Me.tSnumbuyers = New System.Windows.Forms.TextBox
        Me.tSnumbidders = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.grpSpieces = New System.Windows.Forms.GroupBox
        Me.tSnumauction = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.tSnumpaid = New System.Windows.Forms.TextBox
        Me.tSnumsold = New System.Windows.Forms.TextBox
        Me.tSnumquicksale = New System.Windows.Forms.TextBox
        Me.tSnumreturned = New System.Windows.Forms.TextBox
        Me.tSnumwithdrawn = New System.Windows.Forms.TextBox
        Me.tSnummissing = New System.Windows.Forms.TextBox
        Me.tSnumbroken = New System.Windows.Forms.TextBox
        Me.tSnumnfs = New System.Windows.Forms.TextBox
        Me.tSnumdisplayed = New System.Windows.Forms.TextBox
        Me.tSnumpieces = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblSnumquicksale = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.grpSartists = New System.Windows.Forms.GroupBox
        Me.tSnumdwide = New System.Windows.Forms.TextBox
        Me.tSnumlights = New System.Windows.Forms.TextBox
        Me.tSnumpower = New System.Windows.Forms.TextBox
        Me.tSnummailin = New System.Windows.Forms.TextBox
        Me.tSnumalley = New System.Windows.Forms.TextBox
        Me.tSnumprints = New System.Windows.Forms.TextBox
        Me.tSnumprintshop = New System.Windows.Forms.TextBox
        Me.tSnumtables = New System.Windows.Forms.TextBox
        Me.tSnumpanels = New System.Windows.Forms.TextBox
        Me.tSnumartists = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblSnumalley = New System.Windows.Forms.Label
        Me.lblSnumprints = New System.Windows.Forms.Label
        Me.lblSnumprintshop = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabArtshow_Configuration = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gCMDatabases = New System.Windows.Forms.DataGrid
        Me.bCMImportDB = New System.Windows.Forms.Button
        Me.bCMCreateDB = New System.Windows.Forms.Button
        Me.bCMDeleteDB = New System.Windows.Forms.Button
        Me.bCMExportDB = New System.Windows.Forms.Button
        Me.bClockcfg = New System.Windows.Forms.Button
        Me.bCupdate = New System.Windows.Forms.Button
        Me.grpCoptions = New System.Windows.Forms.GroupBox
        Me.cbCallowdeletepiece = New System.Windows.Forms.CheckBox
        Me.cbCallowdeletepayment = New System.Windows.Forms.CheckBox
        Me.grpCprtcopies = New System.Windows.Forms.GroupBox
        Me.tCnumcontrol = New System.Windows.Forms.TextBox
        Me.tCnumreceipt = New System.Windows.Forms.TextBox
        Me.zCLabel15 = New System.Windows.Forms.Label
        Me.zCLabel16 = New System.Windows.Forms.Label
        Me.zCLabel14 = New System.Windows.Forms.Label
        Me.zCLabel13 = New System.Windows.Forms.Label
        Me.cbCshowartistalley = New System.Windows.Forms.CheckBox
        Me.cbCshowprintshop = New System.Windows.Forms.CheckBox
        Me.cbCallowdeleteartist = New System.Windows.Forms.CheckBox
        Me.cbCshowafterauction = New System.Windows.Forms.CheckBox
        Me.cbCshowquicksale = New System.Windows.Forms.CheckBox
        Me.cbCshowprtinfo = New System.Windows.Forms.CheckBox
        Me.cbCshowmedium = New System.Windows.Forms.CheckBox
        Me.tCnumbids = New System.Windows.Forms.TextBox
        Me.tCconname = New System.Windows.Forms.TextBox
        Me.grpCfees = New System.Windows.Forms.GroupBox
        Me.grpCprintshop = New System.Windows.Forms.GroupBox
        Me.zCLabel10 = New System.Windows.Forms.Label
        Me.tCprintfee = New System.Windows.Forms.TextBox
        Me.zCLabel11 = New System.Windows.Forms.Label
        Me.tCpscommission = New System.Windows.Forms.TextBox
        Me.zCLabel9 = New System.Windows.Forms.Label
        Me.zCLabel8 = New System.Windows.Forms.Label
        Me.tCtaxrate = New System.Windows.Forms.TextBox
        Me.tCalleyfee = New System.Windows.Forms.TextBox
        Me.tCmailinfee = New System.Windows.Forms.TextBox
        Me.tCtablefee = New System.Windows.Forms.TextBox
        Me.tCpanelfee = New System.Windows.Forms.TextBox
        Me.zCLabel7 = New System.Windows.Forms.Label
        Me.lblCartistalley = New System.Windows.Forms.Label
        Me.zCLabel6 = New System.Windows.Forms.Label
        Me.zCLabel5 = New System.Windows.Forms.Label
        Me.tCcommission = New System.Windows.Forms.TextBox
        Me.grpCdataloc = New System.Windows.Forms.GroupBox
        Me.tCpassword = New System.Windows.Forms.TextBox
        Me.tCusername = New System.Windows.Forms.TextBox
        Me.tCdatabase = New System.Windows.Forms.TextBox
        Me.tCdatasource = New System.Windows.Forms.TextBox
        Me.bCDBupdate = New System.Windows.Forms.Button
        Me.zCLabel4 = New System.Windows.Forms.Label
        Me.zCLabel3 = New System.Windows.Forms.Label
        Me.zCLabel2 = New System.Windows.Forms.Label
        Me.zCLabel1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.daArtistNames = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtistNames = New System.Data.SqlClient.SqlCommand
        Me.cnArtshow = New System.Data.SqlClient.SqlConnection
        Me.daArtistInfo = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteArtistInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertArtistInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectArtistInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateArtistInfo = New System.Data.SqlClient.SqlCommand
        Me.daArtistShowInfo = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteArtistShowInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertArtistShowInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectArtistShowInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateArtistShowInfo = New System.Data.SqlClient.SqlCommand
        Me.daArtistType = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtistType = New System.Data.SqlClient.SqlCommand
        Me.daArtistPayments = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteArtistPayments = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertArtistPayments = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectArtistPayments = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateArtistPayments = New System.Data.SqlClient.SqlCommand
        Me.daArtistShowNames = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtistShowNames = New System.Data.SqlClient.SqlCommand
        Me.daArtistPieces = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteArtistPieces = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertArtistPieces = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectArtistPieces = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateArtistPieces = New System.Data.SqlClient.SqlCommand
        Me.daPieceStates = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectPieceStates = New System.Data.SqlClient.SqlCommand
        Me.daBidderNames = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectBidderNames = New System.Data.SqlClient.SqlCommand
        Me.daBidderInfo = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteBidderInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertBidderInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectBidderInfo = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateBidderInfo = New System.Data.SqlClient.SqlCommand
        Me.daBidderPieceCnt = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectBidderPieceCnt = New System.Data.SqlClient.SqlCommand
        Me.daArtistControl = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtistControl = New System.Data.SqlClient.SqlCommand
        Me.dsReportData = New Global.Artshow.dsReportData
        Me.daArtistControlDetail = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtistControlDetail = New System.Data.SqlClient.SqlCommand
        Me.daArtshowStats = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtshowStats = New System.Data.SqlClient.SqlCommand
        Me.daArtistGrid = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtistGrid = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateArtistGrid = New System.Data.SqlClient.SqlCommand
        Me.daConfiguration = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectConfiguration = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateConfiguration = New System.Data.SqlClient.SqlCommand
        Me.daArtistNamesInShow = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtistNamesInShow = New System.Data.SqlClient.SqlCommand
        Me.daBidSheets = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectBidSheets = New System.Data.SqlClient.SqlCommand
        Me.daBidderReceipt = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectBidderReceipt = New System.Data.SqlClient.SqlCommand
        Me.daBidderReceiptDetail = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectBidderReceiptDetails = New System.Data.SqlClient.SqlCommand
        Me.daAuctionList = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectAuctionList = New System.Data.SqlClient.SqlCommand
        Me.daPrintshopArtists = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectPrintshopArtists = New System.Data.SqlClient.SqlCommand
        Me.daArtistPrints = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteArtistPrints = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertArtistPrints = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectArtistPrints = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateArtistPrints = New System.Data.SqlClient.SqlCommand
        Me.daPrintshopControlDetail = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectPrintshopControlDetail = New System.Data.SqlClient.SqlCommand
        Me.daDisplayedArtists = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectDisplayedArtists = New System.Data.SqlClient.SqlCommand
        Me.daUncollectedBuyers = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectUncollectedBuyers = New System.Data.SqlClient.SqlCommand
        Me.daBuyerPayments = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteBuyerPayments = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertBuyerPayments = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectBuyerPayments = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateBuyerPayments = New System.Data.SqlClient.SqlCommand
        Me.daPaymentStats = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectPaymentStats = New System.Data.SqlClient.SqlCommand
        Me.daPrintshopDisplaySheets = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectPrintshopSheets = New System.Data.SqlClient.SqlCommand
        CType(Me.dsArtshow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabArtshow.SuspendLayout()
        Me.tabArtshow_ArtistInfo.SuspendLayout()
        CType(Me.gAIpayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvArtistPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gAIanames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvArtistNames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabArtshow_Pieces.SuspendLayout()
        CType(Me.gPpieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvArtistPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gPsnames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvArtistShowNames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabArtshow_ArtistShow.SuspendLayout()
        CType(Me.gAartists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvArtistGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabArtshow_PrintShop.SuspendLayout()
        CType(Me.gPSprints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvArtistPrints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gPSpsnames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvPrintshopArtists, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabArtshow_Bidders.SuspendLayout()
        CType(Me.gBbnames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvBidderNames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabArtshow_Payments.SuspendLayout()
        Me.grpBPcredit.SuspendLayout()
        Me.grpBPcheck.SuspendLayout()
        Me.grpBPcash.SuspendLayout()
        CType(Me.gBPpayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvBuyerPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabArtshow_Statistics.SuspendLayout()
        Me.grpSbuyerswithpieces.SuspendLayout()
        CType(Me.gSuncollectedbuyers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvUncollectedBuyers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSartistwithpieces.SuspendLayout()
        CType(Me.gSdisplayedartists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvDisplayedArtists, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSprintshop.SuspendLayout()
        Me.grpSfinancials.SuspendLayout()
        Me.grpSfinprintshop.SuspendLayout()
        Me.grpSbuyerpayments.SuspendLayout()
        Me.grpSbidders.SuspendLayout()
        Me.grpSpieces.SuspendLayout()
        Me.grpSartists.SuspendLayout()
        Me.tabArtshow_Configuration.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gCMDatabases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCoptions.SuspendLayout()
        Me.grpCprtcopies.SuspendLayout()
        Me.grpCfees.SuspendLayout()
        Me.grpCprintshop.SuspendLayout()
        Me.grpCdataloc.SuspendLayout()
        CType(Me.dsReportData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tAIlastname
        '
        Me.tAIlastname.AcceptsReturn = True
        Me.tAIlastname.AutoSize = False
        Me.tAIlastname.BackColor = System.Drawing.SystemColors.Window
        Me.tAIlastname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tAIlastname.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtistInfo.lastname"))
        Me.tAIlastname.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tAIlastname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tAIlastname.Location = New System.Drawing.Point(328, 8)
        Me.tAIlastname.MaxLength = 40
        Me.tAIlastname.Name = "tAIlastname"
        Me.tAIlastname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tAIlastname.Size = New System.Drawing.Size(249, 19)
        Me.tAIlastname.TabIndex = 1
        Me.tAIlastname.Text = ""
        Me.ToolTip1.SetToolTip(Me.tAIlastname, "Last Name of Artist")
        '
        'dsArtshow
        '
        Me.dsArtshow.DataSetName = "dsArtshow"
        Me.dsArtshow.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'zLabel1
        '
        Me.zLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.zLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.zLabel1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel1.Location = New System.Drawing.Point(232, 8)
        Me.zLabel1.Name = "zLabel1"
        Me.zLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel1.Size = New System.Drawing.Size(72, 17)
        Me.zLabel1.TabIndex = 0
        Me.zLabel1.Text = "Last Name:"
        Me.zLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.zLabel1, "Last Name")
        '
        'bAartistlist
        '
        Me.bAartistlist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bAartistlist.Location = New System.Drawing.Point(112, 632)
        Me.bAartistlist.Name = "bAartistlist"
        Me.bAartistlist.TabIndex = 98
        Me.bAartistlist.Text = "Artist List"
        Me.ToolTip1.SetToolTip(Me.bAartistlist, "Artist List Report.  Shift- for preview")
        '
        'bPaddpiece
        '
        Me.bPaddpiece.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPaddpiece.BackColor = System.Drawing.SystemColors.Control
        Me.bPaddpiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.bPaddpiece.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPaddpiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPaddpiece.Location = New System.Drawing.Point(192, 624)
        Me.bPaddpiece.Name = "bPaddpiece"
        Me.bPaddpiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bPaddpiece.Size = New System.Drawing.Size(84, 25)
        Me.bPaddpiece.TabIndex = 2
        Me.bPaddpiece.TabStop = False
        Me.bPaddpiece.Text = "&Add Piece"
        Me.ToolTip1.SetToolTip(Me.bPaddpiece, "Add new Piece (Alt-A)")
        '
        'bPcontrolsheet
        '
        Me.bPcontrolsheet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPcontrolsheet.BackColor = System.Drawing.SystemColors.Control
        Me.bPcontrolsheet.Cursor = System.Windows.Forms.Cursors.Default
        Me.bPcontrolsheet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPcontrolsheet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPcontrolsheet.Location = New System.Drawing.Point(384, 624)
        Me.bPcontrolsheet.Name = "bPcontrolsheet"
        Me.bPcontrolsheet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bPcontrolsheet.Size = New System.Drawing.Size(84, 25)
        Me.bPcontrolsheet.TabIndex = 4
        Me.bPcontrolsheet.TabStop = False
        Me.bPcontrolsheet.Text = "Control Sheet"
        Me.ToolTip1.SetToolTip(Me.bPcontrolsheet, "Control Sheet Report. Shift- for Preview, Alt- for all Artists")
        '
        'bPauctionlist
        '
        Me.bPauctionlist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPauctionlist.BackColor = System.Drawing.SystemColors.Control
        Me.bPauctionlist.Cursor = System.Windows.Forms.Cursors.Default
        Me.bPauctionlist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPauctionlist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPauctionlist.Location = New System.Drawing.Point(576, 624)
        Me.bPauctionlist.Name = "bPauctionlist"
        Me.bPauctionlist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bPauctionlist.Size = New System.Drawing.Size(84, 25)
        Me.bPauctionlist.TabIndex = 6
        Me.bPauctionlist.TabStop = False
        Me.bPauctionlist.Text = "Auction List"
        Me.ToolTip1.SetToolTip(Me.bPauctionlist, "Auction List Report, Shift- for Preview")
        '
        'bPcheckout
        '
        Me.bPcheckout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPcheckout.BackColor = System.Drawing.SystemColors.Control
        Me.bPcheckout.Cursor = System.Windows.Forms.Cursors.Default
        Me.bPcheckout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPcheckout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPcheckout.Location = New System.Drawing.Point(288, 624)
        Me.bPcheckout.Name = "bPcheckout"
        Me.bPcheckout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bPcheckout.Size = New System.Drawing.Size(84, 25)
        Me.bPcheckout.TabIndex = 3
        Me.bPcheckout.TabStop = False
        Me.bPcheckout.Text = "Checkout"
        Me.ToolTip1.SetToolTip(Me.bPcheckout, "Checkout Artist")
        '
        'bPbidsheet
        '
        Me.bPbidsheet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPbidsheet.BackColor = System.Drawing.SystemColors.Control
        Me.bPbidsheet.Cursor = System.Windows.Forms.Cursors.Default
        Me.bPbidsheet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPbidsheet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPbidsheet.Location = New System.Drawing.Point(480, 624)
        Me.bPbidsheet.Name = "bPbidsheet"
        Me.bPbidsheet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bPbidsheet.Size = New System.Drawing.Size(84, 25)
        Me.bPbidsheet.TabIndex = 5
        Me.bPbidsheet.TabStop = False
        Me.bPbidsheet.Text = "Bid Sheets"
        Me.ToolTip1.SetToolTip(Me.bPbidsheet, "Print Bid Sheets.  Shift- for Preview, Alt- for all Artists")
        '
        'bPScontrolsheet
        '
        Me.bPScontrolsheet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPScontrolsheet.BackColor = System.Drawing.SystemColors.Control
        Me.bPScontrolsheet.Cursor = System.Windows.Forms.Cursors.Default
        Me.bPScontrolsheet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPScontrolsheet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPScontrolsheet.Location = New System.Drawing.Point(288, 624)
        Me.bPScontrolsheet.Name = "bPScontrolsheet"
        Me.bPScontrolsheet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bPScontrolsheet.Size = New System.Drawing.Size(88, 24)
        Me.bPScontrolsheet.TabIndex = 117
        Me.bPScontrolsheet.TabStop = False
        Me.bPScontrolsheet.Text = "Control Sheet"
        Me.ToolTip1.SetToolTip(Me.bPScontrolsheet, "Control Sheet Report.  Shift- for Preview, Alt- for all Artists")
        '
        'bBreceipt
        '
        Me.bBreceipt.BackColor = System.Drawing.SystemColors.Control
        Me.bBreceipt.Cursor = System.Windows.Forms.Cursors.Default
        Me.bBreceipt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBreceipt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bBreceipt.Location = New System.Drawing.Point(608, 616)
        Me.bBreceipt.Name = "bBreceipt"
        Me.bBreceipt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bBreceipt.Size = New System.Drawing.Size(100, 25)
        Me.bBreceipt.TabIndex = 27
        Me.bBreceipt.Text = "Receipt"
        Me.ToolTip1.SetToolTip(Me.bBreceipt, "Print Bidder Receipt.  Shift- for Preview, Alt- for all Bidders")
        '
        'bBcheckout
        '
        Me.bBcheckout.BackColor = System.Drawing.SystemColors.Control
        Me.bBcheckout.Cursor = System.Windows.Forms.Cursors.Default
        Me.bBcheckout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBcheckout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bBcheckout.Location = New System.Drawing.Point(736, 616)
        Me.bBcheckout.Name = "bBcheckout"
        Me.bBcheckout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bBcheckout.Size = New System.Drawing.Size(100, 25)
        Me.bBcheckout.TabIndex = 28
        Me.bBcheckout.Text = "Checkout"
        Me.ToolTip1.SetToolTip(Me.bBcheckout, "Checkout Bidder")
        '
        'bStreasreport
        '
        Me.bStreasreport.Location = New System.Drawing.Point(264, 624)
        Me.bStreasreport.Name = "bStreasreport"
        Me.bStreasreport.Size = New System.Drawing.Size(128, 23)
        Me.bStreasreport.TabIndex = 7
        Me.bStreasreport.Text = "Treasurer's Report"
        Me.ToolTip1.SetToolTip(Me.bStreasreport, "Treasurer's Report.  Shift- for Preview")
        '
        'bSstatreport
        '
        Me.bSstatreport.Location = New System.Drawing.Point(112, 624)
        Me.bSstatreport.Name = "bSstatreport"
        Me.bSstatreport.Size = New System.Drawing.Size(128, 23)
        Me.bSstatreport.TabIndex = 6
        Me.bSstatreport.Text = "Statistics Report"
        Me.ToolTip1.SetToolTip(Me.bSstatreport, "Statistics Report.  Shift- for Preview")
        '
        'bPSsellprints
        '
        Me.bPSsellprints.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPSsellprints.Location = New System.Drawing.Point(496, 624)
        Me.bPSsellprints.Name = "bPSsellprints"
        Me.bPSsellprints.Size = New System.Drawing.Size(88, 24)
        Me.bPSsellprints.TabIndex = 122
        Me.bPSsellprints.Text = "Sell Prints"
        Me.ToolTip1.SetToolTip(Me.bPSsellprints, "Sell Prints Dialog")
        '
        'bPSdisplaysheets
        '
        Me.bPSdisplaysheets.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPSdisplaysheets.Location = New System.Drawing.Point(392, 624)
        Me.bPSdisplaysheets.Name = "bPSdisplaysheets"
        Me.bPSdisplaysheets.Size = New System.Drawing.Size(88, 24)
        Me.bPSdisplaysheets.TabIndex = 123
        Me.bPSdisplaysheets.Text = "Display Sheets"
        Me.ToolTip1.SetToolTip(Me.bPSdisplaysheets, "Display Sheets.  Shift- for Preview, Alt- for all Artists")
        '
        'tabArtshow
        '
        Me.tabArtshow.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabArtshow.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabArtshow.Controls.Add(Me.tabArtshow_ArtistInfo)
        Me.tabArtshow.Controls.Add(Me.tabArtshow_Pieces)
        Me.tabArtshow.Controls.Add(Me.tabArtshow_ArtistShow)
        Me.tabArtshow.Controls.Add(Me.tabArtshow_PrintShop)
        Me.tabArtshow.Controls.Add(Me.tabArtshow_Bidders)
        Me.tabArtshow.Controls.Add(Me.tabArtshow_Payments)
        Me.tabArtshow.Controls.Add(Me.tabArtshow_Statistics)
        Me.tabArtshow.Controls.Add(Me.tabArtshow_Configuration)
        Me.tabArtshow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabArtshow.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabArtshow.Location = New System.Drawing.Point(8, 8)
        Me.tabArtshow.Name = "tabArtshow"
        Me.tabArtshow.SelectedIndex = 2
        Me.tabArtshow.Size = New System.Drawing.Size(971, 548)
        Me.tabArtshow.TabIndex = 0
        Me.tabArtshow.TabStop = False
        '
        'tabArtshow_ArtistInfo
        '
        Me.tabArtshow_ArtistInfo.AutoScroll = True
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIshipping)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel29)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIbalance)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIadjust)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel45)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel44)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.bAIaddpayment)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.gAIpayments)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.cAItype)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIalley)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIprints)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIsearch)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIcommentsshow)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIlocation)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIaward)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAImailinfee)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIbusiness)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIartistid)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIretpostage)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIfees)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIpaid)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAItables)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIpanels)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIcomment)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIagent)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIweb)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIemail)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIfax)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIphone)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIcountry)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIzip)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIstate)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIcity)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIaddress2)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIaddress1)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIfirstname)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.tAIlastname)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.gAIanames)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.bAInameFilter)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.cbAIprintshop)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.cbAIwantdoublewide)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.cbAIwantlights)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.cbAIwantpower)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.cbAImailin)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.bAIdelete)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.bAIaddshow)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.bAIaddnew)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.bAIupdate)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.cbAIreleaseaddr)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.cbAIreleaseinet)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel28)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel27)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel26)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel25)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel24)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel23)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel22)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel21)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel19)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel18)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel17)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel16)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel14)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel13)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel12)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel11)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel10)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel9)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel8)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel7)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel6)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel5)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel4)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel3)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel2)
        Me.tabArtshow_ArtistInfo.Controls.Add(Me.zLabel1)
        Me.tabArtshow_ArtistInfo.Location = New System.Drawing.Point(4, 4)
        Me.tabArtshow_ArtistInfo.Name = "tabArtshow_ArtistInfo"
        Me.tabArtshow_ArtistInfo.Size = New System.Drawing.Size(963, 522)
        Me.tabArtshow_ArtistInfo.TabIndex = 0
        Me.tabArtshow_ArtistInfo.Text = "Artist Information"
        '
        'tAIshipping
        '
        Me.tAIshipping.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtistShowInfo.shipping"))
        Me.tAIshipping.Location = New System.Drawing.Point(720, 392)
        Me.tAIshipping.Name = "tAIshipping"
        Me.tAIshipping.Size = New System.Drawing.Size(216, 20)
        Me.tAIshipping.TabIndex = 66
        Me.tAIshipping.Text = ""
        '
        'zLabel29
        '
        Me.zLabel29.Location = New System.Drawing.Point(600, 392)
        Me.zLabel29.Name = "zLabel29"
        Me.zLabel29.Size = New System.Drawing.Size(112, 23)
        Me.zLabel29.TabIndex = 65
        Me.zLabel29.Text = "Shipping Preference:"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
    End Sub
#End Region

End Class
