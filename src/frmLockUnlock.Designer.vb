Partial Public Class frmLockUnlock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lPassword As System.Windows.Forms.Label
    Friend WithEvents lVerify As System.Windows.Forms.Label
    Friend WithEvents lMessage As System.Windows.Forms.Label
    Friend WithEvents tPassword As System.Windows.Forms.TextBox
    Friend WithEvents tVerify As System.Windows.Forms.TextBox
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lPassword = New System.Windows.Forms.Label
        Me.lVerify = New System.Windows.Forms.Label
        Me.lMessage = New System.Windows.Forms.Label
        Me.tPassword = New System.Windows.Forms.TextBox
        Me.tVerify = New System.Windows.Forms.TextBox
        Me.bOK = New System.Windows.Forms.Button
        Me.bCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lPassword
        '
        Me.lPassword.Location = New System.Drawing.Point(16, 56)
        Me.lPassword.Name = "lPassword"
        Me.lPassword.Size = New System.Drawing.Size(64, 23)
        Me.lPassword.TabIndex = 0
        Me.lPassword.Text = "Password:"
        Me.lPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lVerify
        '
        Me.lVerify.Location = New System.Drawing.Point(16, 88)
        Me.lVerify.Name = "lVerify"
        Me.lVerify.Size = New System.Drawing.Size(64, 23)
        Me.lVerify.TabIndex = 1
        Me.lVerify.Text = "Verify:"
        Me.lVerify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lMessage
        '
        Me.lMessage.Location = New System.Drawing.Point(16, 16)
        Me.lMessage.Name = "lMessage"
        Me.lMessage.Size = New System.Drawing.Size(184, 23)
        Me.lMessage.TabIndex = 2
        '
        'tPassword
        '
        Me.tPassword.Location = New System.Drawing.Point(96, 56)
        Me.tPassword.Name = "tPassword"
        Me.tPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tPassword.TabIndex = 3
        Me.tPassword.Text = ""
        '
        'tVerify
        '
        Me.tVerify.Location = New System.Drawing.Point(96, 88)
        Me.tVerify.Name = "tVerify"
        Me.tVerify.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tVerify.TabIndex = 4
        Me.tVerify.Text = ""
        '
        'bOK
        '
        Me.bOK.Location = New System.Drawing.Point(16, 136)
        Me.bOK.Name = "bOK"
        Me.bOK.TabIndex = 5
        Me.bOK.Text = "OK"
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(120, 136)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.TabIndex = 6
        Me.bCancel.Text = "Cancel"
        '
        'frmLockUnlock
        '
        Me.AcceptButton = Me.bOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(208, 174)
        Me.ControlBox = False
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.tVerify)
        Me.Controls.Add(Me.tPassword)
        Me.Controls.Add(Me.lMessage)
        Me.Controls.Add(Me.lVerify)
        Me.Controls.Add(Me.lPassword)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLockUnlock"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lock Configuration"
        Me.ResumeLayout(False)

    End Sub

End Class
