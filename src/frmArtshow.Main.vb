Option Strict On
Option Explicit On
Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

	Dim fDBConnectionOpen As Boolean = False
	''' <summary>
	''' While True, LoadPaymentsInfo and LoadArtistPieces skip moving to the remembered buyer or
	''' artist. UpdatePaymentsInfo and UpdateArtistPieces also skip saving which row is current.
	''' This keeps reloads during setup from changing the selection.
	''' </summary>
	Dim bInitializing As Boolean = False
	''' <summary>
	''' Holds the last and first name of the highlighted artist, saved by UpdateArtistPieces. Each
	''' name is set to empty when it is null or when there is no current row. LoadArtistPieces
	''' passes both names to FindPieceArtist to reselect that artist after a reload.
	''' </summary>
	Dim sCurrentArtistLast As String = ""
	Dim sCurrentArtistFirst As String = ""
	''' <summary>
	''' Holds the buyer ID read from column 0 of the current payments row after each payments
	''' update. LoadPaymentsInfo passes it to FindBuyerPayment, which does nothing while it is
	''' empty.
	''' </summary>
	Dim sCurrentBidderID As String = ""
	Dim fAInameFilter As Boolean = False
	Dim bAIAddingArtist As Boolean = False
	Dim bAIInUpdate As Boolean = False
	Dim bAInUpdate As Boolean = False
	Dim bPAddingPiece As Boolean = False
	''' <summary>
	''' Set while UpdateArtistPieces runs and cleared in its Finally, even after an error. A call
	''' that arrives while it is set returns at once, so Update is never entered twice for the
	''' pieces table.
	''' </summary>
	Dim bPInUpdate As Boolean = False
	Dim bPSAddingPrint As Boolean = False
	Dim bPSInUpdate As Boolean = False
	Dim bBAddingBidder As Boolean = False
	Dim bBInUpdate As Boolean = False
	''' <summary>
	''' Does the same job as the pieces flag, for UpdatePaymentsInfo and the BuyerPayments table.
	''' </summary>
	Dim bBPInUpdate As Boolean = False

#Region "Windows Form Designer generated code "
	''' <summary>
	''' STAThread gives the UI thread the single-threaded apartment that Windows Forms controls and
	''' common dialogs need.
	''' </summary>
	<System.STAThread()> Public Shared Sub Main()
		' An exception that escapes an event handler is shown in the exception dialog, where the user
		' can go on or quit, as on Windows; Mono would end the program.
		AddHandler System.Windows.Forms.Application.ThreadException, Sub(sender, e) If New ThreadExceptionDialog(e.Exception).ShowDialog() = DialogResult.Abort Then System.Windows.Forms.Application.Exit()
		' Run shows the form and blocks until it closes. The handler is attached first so that
		' exceptions from the form's earliest events also reach the dialog.
		System.Windows.Forms.Application.Run(New frmArtshow)
	End Sub
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False when called from a finalizer. Other managed objects may already be
		' finalized then, so the component list is disposed only on True.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form must release its own resources in both cases, so this call stays outside
		' the If.
		MyBase.Dispose(Disposing)
	End Sub

	''' <summary>
	''' WithEvents lets the Handles clauses in this class, such as those on the update and print
	''' buttons, attach to the events of whatever control is assigned to each field.
	''' </summary>
	Public WithEvents tAIalley As System.Windows.Forms.TextBox
	Public WithEvents tAIprints As System.Windows.Forms.TextBox
	Public WithEvents tAIsearch As System.Windows.Forms.TextBox
	Public WithEvents bAInameFilter As System.Windows.Forms.Button
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents tAIcommentsshow As System.Windows.Forms.TextBox
	Public WithEvents tAIlocation As System.Windows.Forms.TextBox
	Public WithEvents cbAIprintshop As System.Windows.Forms.CheckBox
	Public WithEvents cbAIwantdoublewide As System.Windows.Forms.CheckBox
	Public WithEvents cbAIwantlights As System.Windows.Forms.CheckBox
	Public WithEvents cbAIwantpower As System.Windows.Forms.CheckBox
	Public WithEvents tAIaward As System.Windows.Forms.TextBox
	Public WithEvents tAImailinfee As System.Windows.Forms.TextBox
	Public WithEvents tAIbusiness As System.Windows.Forms.TextBox
	Public WithEvents tAIartistid As System.Windows.Forms.TextBox
	Public WithEvents tAIretpostage As System.Windows.Forms.TextBox
	Public WithEvents tAIfees As System.Windows.Forms.TextBox
	Public WithEvents tAIpaid As System.Windows.Forms.TextBox
	Public WithEvents tAItables As System.Windows.Forms.TextBox
	Public WithEvents tAIpanels As System.Windows.Forms.TextBox
	Public WithEvents cbAImailin As System.Windows.Forms.CheckBox
	Public WithEvents bAIdelete As System.Windows.Forms.Button
	Public WithEvents bAIaddshow As System.Windows.Forms.Button
	Public WithEvents bAIaddnew As System.Windows.Forms.Button
	Public WithEvents bAIupdate As System.Windows.Forms.Button
	Public WithEvents cbAIreleaseaddr As System.Windows.Forms.CheckBox
	Public WithEvents cbAIreleaseinet As System.Windows.Forms.CheckBox
	Public WithEvents tAIcomment As System.Windows.Forms.TextBox
	Public WithEvents tAIagent As System.Windows.Forms.TextBox
	Public WithEvents tAIweb As System.Windows.Forms.TextBox
	Public WithEvents tAIemail As System.Windows.Forms.TextBox
	Public WithEvents tAIfax As System.Windows.Forms.TextBox
	Public WithEvents tAIphone As System.Windows.Forms.TextBox
	Public WithEvents tAIcountry As System.Windows.Forms.TextBox
	Public WithEvents tAIzip As System.Windows.Forms.TextBox
	Public WithEvents tAIstate As System.Windows.Forms.TextBox
	Public WithEvents tAIcity As System.Windows.Forms.TextBox
	Public WithEvents tAIaddress2 As System.Windows.Forms.TextBox
	Public WithEvents tAIaddress1 As System.Windows.Forms.TextBox
	Public WithEvents tAIfirstname As System.Windows.Forms.TextBox
	Public WithEvents tAIlastname As System.Windows.Forms.TextBox
	Public WithEvents zLabel28 As System.Windows.Forms.Label
	Public WithEvents zLabel27 As System.Windows.Forms.Label
	Public WithEvents zLabel26 As System.Windows.Forms.Label
	Public WithEvents zLabel25 As System.Windows.Forms.Label
	Public WithEvents zLabel24 As System.Windows.Forms.Label
	Public WithEvents zLabel23 As System.Windows.Forms.Label
	Public WithEvents zLabel22 As System.Windows.Forms.Label
	Public WithEvents zLabel21 As System.Windows.Forms.Label
	Public WithEvents zLabel19 As System.Windows.Forms.Label
	Public WithEvents zLabel18 As System.Windows.Forms.Label
	Public WithEvents zLabel17 As System.Windows.Forms.Label
	Public WithEvents zLabel16 As System.Windows.Forms.Label
	Public WithEvents zLabel14 As System.Windows.Forms.Label
	Public WithEvents zLabel13 As System.Windows.Forms.Label
	Public WithEvents zLabel12 As System.Windows.Forms.Label
	Public WithEvents zLabel11 As System.Windows.Forms.Label
	Public WithEvents zLabel10 As System.Windows.Forms.Label
	Public WithEvents zLabel9 As System.Windows.Forms.Label
	Public WithEvents zLabel8 As System.Windows.Forms.Label
	Public WithEvents zLabel7 As System.Windows.Forms.Label
	Public WithEvents zLabel6 As System.Windows.Forms.Label
	Public WithEvents zLabel5 As System.Windows.Forms.Label
	Public WithEvents zLabel4 As System.Windows.Forms.Label
	Public WithEvents zLabel3 As System.Windows.Forms.Label
	Public WithEvents zLabel2 As System.Windows.Forms.Label
	Public WithEvents zLabel1 As System.Windows.Forms.Label
	''' <summary>
	''' Clicking it runs bPaddpiece_Click. That method adds a row numbered one above the highest
	''' undeleted piece and copies that piece's medium, print, price and state settings. It then
	''' makes the new row current.
	''' </summary>
	Public WithEvents bPaddpiece As System.Windows.Forms.Button
#End Region 
End Class
