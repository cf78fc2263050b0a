Partial Public Class frmArtistCheckout
    Inherits System.Windows.Forms.Form

    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tArtistID As System.Windows.Forms.TextBox
    Friend WithEvents tArtistName As System.Windows.Forms.TextBox
    Friend WithEvents tNumSold As System.Windows.Forms.TextBox
    Friend WithEvents tNumBroken As System.Windows.Forms.TextBox
    Friend WithEvents tNumMissing As System.Windows.Forms.TextBox
    Friend WithEvents tNumWithdrawn As System.Windows.Forms.TextBox
    Friend WithEvents tNumReturned As System.Windows.Forms.TextBox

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.bOK = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tNumReturned = New System.Windows.Forms.TextBox()
        Me.tNumWithdrawn = New System.Windows.Forms.TextBox()
        Me.tNumMissing = New System.Windows.Forms.TextBox()
        Me.tNumBroken = New System.Windows.Forms.TextBox()
        Me.tNumSold = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tArtistID = New System.Windows.Forms.TextBox()
        Me.tArtistName = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bOK
        '
        Me.bOK.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.bOK.Location = New System.Drawing.Point(200, 224)
        Me.bOK.Name = "bOK"
        Me.bOK.TabIndex = 0
        Me.bOK.Text = "OK"
        '
        'bCancel
        '
        Me.bCancel.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(200, 264)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.TabIndex = 1
        Me.bCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Broken:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Artist Name:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tNumReturned)
        Me.GroupBox1.Controls.Add(Me.tNumWithdrawn)
        Me.GroupBox1.Controls.Add(Me.tNumMissing)
        Me.GroupBox1.Controls.Add(Me.tNumBroken)
        Me.GroupBox1.Controls.Add(Me.tNumSold)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 200)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Number of Pieces"
        '
        'tNumReturned
        '
        Me.tNumReturned.Location = New System.Drawing.Point(96, 161)
        Me.tNumReturned.Name = "tNumReturned"
        Me.tNumReturned.ReadOnly = True
        Me.tNumReturned.Size = New System.Drawing.Size(56, 20)
        Me.tNumReturned.TabIndex = 11
        Me.tNumReturned.TabStop = False
        Me.tNumReturned.Text = ""
        '
        'tNumWithdrawn
        '
        Me.tNumWithdrawn.Location = New System.Drawing.Point(96, 129)
        Me.tNumWithdrawn.Name = "tNumWithdrawn"
        Me.tNumWithdrawn.ReadOnly = True
        Me.tNumWithdrawn.Size = New System.Drawing.Size(56, 20)
        Me.tNumWithdrawn.TabIndex = 10
        Me.tNumWithdrawn.TabStop = False
        Me.tNumWithdrawn.Text = ""
        '
        'tNumMissing
        '
        Me.tNumMissing.Location = New System.Drawing.Point(96, 97)
        Me.tNumMissing.Name = "tNumMissing"
        Me.tNumMissing.ReadOnly = True
        Me.tNumMissing.Size = New System.Drawing.Size(56, 20)
        Me.tNumMissing.TabIndex = 9
        Me.tNumMissing.TabStop = False
        Me.tNumMissing.Text = ""
        '
        'tNumBroken
        '
        Me.tNumBroken.Location = New System.Drawing.Point(96, 65)
        Me.tNumBroken.Name = "tNumBroken"
        Me.tNumBroken.ReadOnly = True
        Me.tNumBroken.Size = New System.Drawing.Size(56, 20)
        Me.tNumBroken.TabIndex = 8
        Me.tNumBroken.TabStop = False
        Me.tNumBroken.Text = ""
        '
        'tNumSold
        '
        Me.tNumSold.Location = New System.Drawing.Point(96, 33)
        Me.tNumSold.Name = "tNumSold"
        Me.tNumSold.ReadOnly = True
        Me.tNumSold.Size = New System.Drawing.Size(56, 20)
        Me.tNumSold.TabIndex = 7
        Me.tNumSold.TabStop = False
        Me.tNumSold.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 23)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Sold:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Returned:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Withdrawn:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Missing:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 23)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Artist ID:"
        '
        'tArtistID
        '
        Me.tArtistID.Location = New System.Drawing.Point(104, 16)
        Me.tArtistID.Name = "tArtistID"
        Me.tArtistID.ReadOnly = True
        Me.tArtistID.Size = New System.Drawing.Size(80, 20)
        Me.tArtistID.TabIndex = 6
        Me.tArtistID.TabStop = False
        Me.tArtistID.Text = ""
        '
        'tArtistName
        '
        Me.tArtistName.Location = New System.Drawing.Point(104, 48)
        Me.tArtistName.Name = "tArtistName"
        Me.tArtistName.ReadOnly = True
        Me.tArtistName.Size = New System.Drawing.Size(168, 20)
        Me.tArtistName.TabIndex = 7
        Me.tArtistName.TabStop = False
        Me.tArtistName.Text = ""
        '
        'frmArtistCheckout
        '
        Me.AcceptButton = Me.bOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(288, 302)
        Me.ControlBox = False
        Me.Controls.Add(Me.tArtistName)
        Me.Controls.Add(Me.tArtistID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArtistCheckout"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Artist Checkout"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
