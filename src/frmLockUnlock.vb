Partial Public Class frmLockUnlock

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ' If pConfigUnlocked is True, then user is presently unlocked
    Public pConfigUnlocked As Boolean

    Public pPassword As String


    ''' <summary>
    ''' Set pConfigUnlocked before showing the form, because it picks the prompt here.
    ''' </summary>
    Private Sub frmLockUnlock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not pConfigUnlocked Then
            lVerify.Visible = False
            tVerify.Visible = False
            lMessage.Text = "Enter password to unlock"
        Else
            lMessage.Text = "Enter password to lock"
        End If
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        ' Only locking checks for a match, since the verify box is hidden when unlocking. Two
        ' empty entries match and are accepted.
        If pConfigUnlocked And tPassword.Text <> tVerify.Text Then
            lMessage.Text = "Passwords don't match."
        Else
            pPassword = tPassword.Text
            ' This closes the modal dialog and returns OK.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
End Class
