Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Declared WithEvents so handlers in the partial class can bind with Handles clauses;
	''' assigning a new control to one of these fields moves those handlers to the new instance.
	''' </summary>
	Public WithEvents bPcontrolsheet As System.Windows.Forms.Button
	Public WithEvents tPmessage As System.Windows.Forms.TextBox
	Public WithEvents bPcheckout As System.Windows.Forms.Button
	Public WithEvents bPupdate As System.Windows.Forms.Button
	Public WithEvents tPsearch As System.Windows.Forms.TextBox
	Public WithEvents bPbidsheet As System.Windows.Forms.Button
	Public WithEvents bPScontrolsheet As System.Windows.Forms.Button
	Public WithEvents bPSaddprint As System.Windows.Forms.Button
	Public WithEvents zBLabel14 As System.Windows.Forms.Label
	Public WithEvents zBLabel13 As System.Windows.Forms.Label
	Public WithEvents zBLabel12 As System.Windows.Forms.Label
	Public WithEvents zBLabel11 As System.Windows.Forms.Label
	Public WithEvents zBLabel10 As System.Windows.Forms.Label
	Public WithEvents zBLabel9 As System.Windows.Forms.Label
	Public WithEvents zBLabel8 As System.Windows.Forms.Label
	Public WithEvents zBLabel7 As System.Windows.Forms.Label
	Public WithEvents zBLabel6 As System.Windows.Forms.Label
	Public WithEvents zBLabel5 As System.Windows.Forms.Label
	Public WithEvents zBLabel4 As System.Windows.Forms.Label
	Public WithEvents zBLabel3 As System.Windows.Forms.Label
	Public WithEvents zBLabel2 As System.Windows.Forms.Label
	Public WithEvents zBLabel1 As System.Windows.Forms.Label
	Public WithEvents tBcomment As System.Windows.Forms.TextBox
	Public WithEvents tBagent As System.Windows.Forms.TextBox
	Public WithEvents tBfanname As System.Windows.Forms.TextBox
	Public WithEvents tBpiececnt As System.Windows.Forms.TextBox
	Public WithEvents bBreceipt As System.Windows.Forms.Button
	Public WithEvents tBbidderid As System.Windows.Forms.TextBox
	Public WithEvents bBaddnew As System.Windows.Forms.Button
	Public WithEvents bBupdate As System.Windows.Forms.Button
	Public WithEvents tBemail As System.Windows.Forms.TextBox
	Public WithEvents tBphone As System.Windows.Forms.TextBox
	Public WithEvents tBcountry As System.Windows.Forms.TextBox
	Public WithEvents tBzip As System.Windows.Forms.TextBox
	Public WithEvents tBstate As System.Windows.Forms.TextBox
	Public WithEvents tBcity As System.Windows.Forms.TextBox
	Public WithEvents tBaddress2 As System.Windows.Forms.TextBox
	Public WithEvents tBaddress1 As System.Windows.Forms.TextBox
	Public WithEvents tBfirstname As System.Windows.Forms.TextBox
	Public WithEvents tBlastname As System.Windows.Forms.TextBox
	Public WithEvents bBcheckout As System.Windows.Forms.Button
	Public WithEvents tBsearch As System.Windows.Forms.TextBox
	Public WithEvents tabArtshow As System.Windows.Forms.TabControl
	Public WithEvents tabArtshow_ArtistInfo As System.Windows.Forms.TabPage
	Public WithEvents tabArtshow_ArtistShow As System.Windows.Forms.TabPage
	Public WithEvents tabArtshow_Pieces As System.Windows.Forms.TabPage
	Public WithEvents tabArtshow_PrintShop As System.Windows.Forms.TabPage
	Public WithEvents tabArtshow_Bidders As System.Windows.Forms.TabPage
End Class
