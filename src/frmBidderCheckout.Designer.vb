Partial Class frmBidderCheckout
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tBidderID As System.Windows.Forms.TextBox
    Friend WithEvents tBidderName As System.Windows.Forms.TextBox
    Friend WithEvents tTax As System.Windows.Forms.TextBox
    Friend WithEvents tPrevPaid As System.Windows.Forms.TextBox
    Friend WithEvents tAmountDue As System.Windows.Forms.TextBox
    Friend WithEvents tPrevPieces As System.Windows.Forms.TextBox
    Friend WithEvents tCurrentPieces As System.Windows.Forms.TextBox
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents tAmountCollected As System.Windows.Forms.TextBox
    Friend WithEvents cbPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents tTellerID As System.Windows.Forms.TextBox
    Friend WithEvents tArtTotal As System.Windows.Forms.TextBox
    Friend WithEvents chkQuicksale As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbPaymentType = New System.Windows.Forms.ComboBox
        Me.tTellerID = New System.Windows.Forms.TextBox
        Me.tAmountCollected = New System.Windows.Forms.TextBox
        Me.chkQuicksale = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tBidderID = New System.Windows.Forms.TextBox
        Me.tBidderName = New System.Windows.Forms.TextBox
        Me.tArtTotal = New System.Windows.Forms.TextBox
        Me.tTax = New System.Windows.Forms.TextBox
        Me.tPrevPaid = New System.Windows.Forms.TextBox
        Me.tAmountDue = New System.Windows.Forms.TextBox
        Me.tPrevPieces = New System.Windows.Forms.TextBox
        Me.tCurrentPieces = New System.Windows.Forms.TextBox
        Me.bOK = New System.Windows.Forms.Button
        Me.bCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bidder ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Bidder Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Artwork Total:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Tax:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 23)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Previously Paid:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Amount Due:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbPaymentType)
        Me.GroupBox1.Controls.Add(Me.tTellerID)
        Me.GroupBox1.Controls.Add(Me.tAmountCollected)
        Me.GroupBox1.Controls.Add(Me.chkQuicksale)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 216)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 184)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Payment"
        '
        'cbPaymentType
        '
        Me.cbPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPaymentType.Items.AddRange(New Object() {"Cash", "Check", "Credit Card"})
        Me.cbPaymentType.Location = New System.Drawing.Point(136, 72)
        Me.cbPaymentType.Name = "cbPaymentType"
        Me.cbPaymentType.Size = New System.Drawing.Size(121, 21)
        Me.cbPaymentType.TabIndex = 3
        '
        'tTellerID
        '
        Me.tTellerID.Location = New System.Drawing.Point(136, 112)
        Me.tTellerID.Name = "tTellerID"
        Me.tTellerID.TabIndex = 5
        Me.tTellerID.Text = ""
        '
        'tAmountCollected
        '
        Me.tAmountCollected.Location = New System.Drawing.Point(136, 32)
        Me.tAmountCollected.Name = "tAmountCollected"
        Me.tAmountCollected.TabIndex = 1
        Me.tAmountCollected.Text = ""
        '
        'chkQuicksale
        '
        Me.chkQuicksale.Location = New System.Drawing.Point(136, 144)
        Me.chkQuicksale.Name = "chkQuicksale"
        Me.chkQuicksale.TabIndex = 6
        Me.chkQuicksale.Text = "Quicksale"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 23)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Teller ID:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Amount Collected:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 23)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Payment Type:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(248, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 23)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Previous Pieces:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(248, 144)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 23)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Current Pieces:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tBidderID
        '
        Me.tBidderID.Location = New System.Drawing.Point(120, 16)
        Me.tBidderID.Name = "tBidderID"
        Me.tBidderID.ReadOnly = True
        Me.tBidderID.TabIndex = 1
        Me.tBidderID.TabStop = False
        Me.tBidderID.Text = ""
        '
        'tBidderName
        '
        Me.tBidderName.Location = New System.Drawing.Point(120, 48)
        Me.tBidderName.Name = "tBidderName"
        Me.tBidderName.ReadOnly = True
        Me.tBidderName.Size = New System.Drawing.Size(224, 20)
        Me.tBidderName.TabIndex = 3
        Me.tBidderName.TabStop = False
        Me.tBidderName.Text = ""
        '
        'tArtTotal
        '
        Me.tArtTotal.Location = New System.Drawing.Point(120, 80)
        Me.tArtTotal.Name = "tArtTotal"
        Me.tArtTotal.ReadOnly = True
        Me.tArtTotal.TabIndex = 5
        Me.tArtTotal.TabStop = False
        Me.tArtTotal.Text = ""
        Me.tArtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tTax
        '
        Me.tTax.Location = New System.Drawing.Point(120, 112)
        Me.tTax.Name = "tTax"
        Me.tTax.ReadOnly = True
        Me.tTax.TabIndex = 7
        Me.tTax.TabStop = False
        Me.tTax.Text = ""
        Me.tTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tPrevPaid
        '
        Me.tPrevPaid.Location = New System.Drawing.Point(120, 144)
        Me.tPrevPaid.Name = "tPrevPaid"
        Me.tPrevPaid.ReadOnly = True
        Me.tPrevPaid.TabIndex = 9
        Me.tPrevPaid.TabStop = False
        Me.tPrevPaid.Text = ""
        Me.tPrevPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tAmountDue
        '
        Me.tAmountDue.Location = New System.Drawing.Point(120, 176)
        Me.tAmountDue.Name = "tAmountDue"
        Me.tAmountDue.ReadOnly = True
        Me.tAmountDue.TabIndex = 11
        Me.tAmountDue.TabStop = False
        Me.tAmountDue.Text = ""
        Me.tAmountDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tPrevPieces
        '
        Me.tPrevPieces.Location = New System.Drawing.Point(360, 112)
        Me.tPrevPieces.Name = "tPrevPieces"
        Me.tPrevPieces.ReadOnly = True
        Me.tPrevPieces.Size = New System.Drawing.Size(56, 20)
        Me.tPrevPieces.TabIndex = 13
        Me.tPrevPieces.TabStop = False
        Me.tPrevPieces.Text = ""
        Me.tPrevPieces.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tCurrentPieces
        '
        Me.tCurrentPieces.Location = New System.Drawing.Point(360, 144)
        Me.tCurrentPieces.Name = "tCurrentPieces"
        Me.tCurrentPieces.ReadOnly = True
        Me.tCurrentPieces.Size = New System.Drawing.Size(56, 20)
        Me.tCurrentPieces.TabIndex = 15
        Me.tCurrentPieces.TabStop = False
        Me.tCurrentPieces.Text = ""
        Me.tCurrentPieces.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bOK
        '
        Me.bOK.Location = New System.Drawing.Point(336, 336)
        Me.bOK.Name = "bOK"
        Me.bOK.TabIndex = 17
        Me.bOK.Text = "OK"
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(336, 376)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.TabIndex = 18
        Me.bCancel.Text = "Cancel"
        '
        'frmBidderCheckout
        '
        Me.AcceptButton = Me.bOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(432, 414)
        Me.ControlBox = False
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.tCurrentPieces)
        Me.Controls.Add(Me.tPrevPieces)
        Me.Controls.Add(Me.tAmountDue)
        Me.Controls.Add(Me.tPrevPaid)
        Me.Controls.Add(Me.tTax)
        Me.Controls.Add(Me.tArtTotal)
        Me.Controls.Add(Me.tBidderName)
        Me.Controls.Add(Me.tBidderID)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBidderCheckout"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bidder Checkout"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
