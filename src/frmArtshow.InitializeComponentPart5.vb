Option Strict Off
Option Explicit On

Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form
	
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.Label41.Location = New System.Drawing.Point(8, 64)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 18)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "# Prints:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(88, 18)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "# Artists:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSfinancials
        '
        Me.grpSfinancials.Controls.Add(Me.grpSfinprintshop)
        Me.grpSfinancials.Controls.Add(Me.tSamtcommission)
        Me.grpSfinancials.Controls.Add(Me.tSamttaxcoll)
        Me.grpSfinancials.Controls.Add(Me.tSamtquicksale)
        Me.grpSfinancials.Controls.Add(Me.tSamtauction)
        Me.grpSfinancials.Controls.Add(Me.tSamtsales)
        Me.grpSfinancials.Controls.Add(Me.tSamtawards)
        Me.grpSfinancials.Controls.Add(Me.tSamtretpostage)
        Me.grpSfinancials.Controls.Add(Me.tSamtafees)
        Me.grpSfinancials.Controls.Add(Me.tSamtapayments)
        Me.grpSfinancials.Controls.Add(Me.Label39)
        Me.grpSfinancials.Controls.Add(Me.Label29)
        Me.grpSfinancials.Controls.Add(Me.Label37)
        Me.grpSfinancials.Controls.Add(Me.lblSamtquicksale)
        Me.grpSfinancials.Controls.Add(Me.Label31)
        Me.grpSfinancials.Controls.Add(Me.Label30)
        Me.grpSfinancials.Controls.Add(Me.Label28)
        Me.grpSfinancials.Controls.Add(Me.Label27)
        Me.grpSfinancials.Controls.Add(Me.Label26)
        Me.grpSfinancials.Controls.Add(Me.grpSbuyerpayments)
        Me.grpSfinancials.Location = New System.Drawing.Point(352, 16)
        Me.grpSfinancials.Name = "grpSfinancials"
        Me.grpSfinancials.Size = New System.Drawing.Size(224, 576)
        Me.grpSfinancials.TabIndex = 3
        Me.grpSfinancials.TabStop = False
        Me.grpSfinancials.Text = "Financials"
        '
        'grpSfinprintshop
        '
        Me.grpSfinprintshop.Controls.Add(Me.lblSamtpssales)
        Me.grpSfinprintshop.Controls.Add(Me.lblSamtpstaxcoll)
        Me.grpSfinprintshop.Controls.Add(Me.lblSamtpscommission)
        Me.grpSfinprintshop.Controls.Add(Me.tSamtpssales)
        Me.grpSfinprintshop.Controls.Add(Me.tSamtpstaxcoll)
        Me.grpSfinprintshop.Controls.Add(Me.tSamtpscommission)
        Me.grpSfinprintshop.Location = New System.Drawing.Point(16, 456)
        Me.grpSfinprintshop.Name = "grpSfinprintshop"
        Me.grpSfinprintshop.Size = New System.Drawing.Size(192, 104)
        Me.grpSfinprintshop.TabIndex = 26
        Me.grpSfinprintshop.TabStop = False
        Me.grpSfinprintshop.Text = "Printshop"
        '
        'lblSamtpssales
        '
        Me.lblSamtpssales.Location = New System.Drawing.Point(16, 24)
        Me.lblSamtpssales.Name = "lblSamtpssales"
        Me.lblSamtpssales.Size = New System.Drawing.Size(80, 18)
        Me.lblSamtpssales.TabIndex = 15
        Me.lblSamtpssales.Text = "Sales:"
        Me.lblSamtpssales.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSamtpstaxcoll
        '
        Me.lblSamtpstaxcoll.Location = New System.Drawing.Point(16, 48)
        Me.lblSamtpstaxcoll.Name = "lblSamtpstaxcoll"
        Me.lblSamtpstaxcoll.Size = New System.Drawing.Size(80, 18)
        Me.lblSamtpstaxcoll.TabIndex = 16
        Me.lblSamtpstaxcoll.Text = "Tax Collelcted:"
        Me.lblSamtpstaxcoll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSamtpscommission
        '
        Me.lblSamtpscommission.Location = New System.Drawing.Point(16, 72)
        Me.lblSamtpscommission.Name = "lblSamtpscommission"
        Me.lblSamtpscommission.Size = New System.Drawing.Size(80, 18)
        Me.lblSamtpscommission.TabIndex = 32
        Me.lblSamtpscommission.Text = "Commission:"
        Me.lblSamtpscommission.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tSamtpssales
        '
        Me.tSamtpssales.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtpssales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtpssales.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtpssales"))
        Me.tSamtpssales.Location = New System.Drawing.Point(104, 24)
        Me.tSamtpssales.Name = "tSamtpssales"
        Me.tSamtpssales.ReadOnly = True
        Me.tSamtpssales.Size = New System.Drawing.Size(72, 13)
        Me.tSamtpssales.TabIndex = 30
        Me.tSamtpssales.TabStop = False
        Me.tSamtpssales.Text = ""
        Me.tSamtpssales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtpstaxcoll
        '
        Me.tSamtpstaxcoll.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtpstaxcoll.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtpstaxcoll.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtpstaxcoll"))
        Me.tSamtpstaxcoll.Location = New System.Drawing.Point(104, 48)
        Me.tSamtpstaxcoll.Name = "tSamtpstaxcoll"
        Me.tSamtpstaxcoll.ReadOnly = True
        Me.tSamtpstaxcoll.Size = New System.Drawing.Size(72, 13)
        Me.tSamtpstaxcoll.TabIndex = 31
        Me.tSamtpstaxcoll.TabStop = False
        Me.tSamtpstaxcoll.Text = ""
        Me.tSamtpstaxcoll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtpscommission
        '
        Me.tSamtpscommission.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtpscommission.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtpscommission.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtpscommission"))
        Me.tSamtpscommission.Location = New System.Drawing.Point(104, 72)
        Me.tSamtpscommission.Name = "tSamtpscommission"
        Me.tSamtpscommission.ReadOnly = True
        Me.tSamtpscommission.Size = New System.Drawing.Size(72, 13)
        Me.tSamtpscommission.TabIndex = 33
        Me.tSamtpscommission.TabStop = False
        Me.tSamtpscommission.Text = ""
        Me.tSamtpscommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtcommission
        '
        Me.tSamtcommission.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtcommission.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtcommission.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtcommission"))
        Me.tSamtcommission.Location = New System.Drawing.Point(136, 280)
        Me.tSamtcommission.Name = "tSamtcommission"
        Me.tSamtcommission.ReadOnly = True
        Me.tSamtcommission.Size = New System.Drawing.Size(72, 13)
        Me.tSamtcommission.TabIndex = 25
        Me.tSamtcommission.TabStop = False
        Me.tSamtcommission.Text = ""
        Me.tSamtcommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamttaxcoll
        '
        Me.tSamttaxcoll.BackColor = System.Drawing.SystemColors.Control
        Me.tSamttaxcoll.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamttaxcoll.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amttaxcoll"))
        Me.tSamttaxcoll.Location = New System.Drawing.Point(136, 248)
        Me.tSamttaxcoll.Name = "tSamttaxcoll"
        Me.tSamttaxcoll.ReadOnly = True
        Me.tSamttaxcoll.Size = New System.Drawing.Size(72, 13)
        Me.tSamttaxcoll.TabIndex = 24
        Me.tSamttaxcoll.TabStop = False
        Me.tSamttaxcoll.Text = ""
        Me.tSamttaxcoll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtquicksale
        '
        Me.tSamtquicksale.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtquicksale.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtquicksale.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtquicksale"))
        Me.tSamtquicksale.Location = New System.Drawing.Point(136, 216)
        Me.tSamtquicksale.Name = "tSamtquicksale"
        Me.tSamtquicksale.ReadOnly = True
        Me.tSamtquicksale.Size = New System.Drawing.Size(72, 13)
        Me.tSamtquicksale.TabIndex = 23
        Me.tSamtquicksale.TabStop = False
        Me.tSamtquicksale.Text = ""
        Me.tSamtquicksale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtauction
        '
        Me.tSamtauction.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtauction.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtauction.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtauction"))
        Me.tSamtauction.Location = New System.Drawing.Point(136, 184)
        Me.tSamtauction.Name = "tSamtauction"
        Me.tSamtauction.ReadOnly = True
        Me.tSamtauction.Size = New System.Drawing.Size(72, 13)
        Me.tSamtauction.TabIndex = 22
        Me.tSamtauction.TabStop = False
        Me.tSamtauction.Text = ""
        Me.tSamtauction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtsales
        '
        Me.tSamtsales.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtsales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtsales.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtsales"))
        Me.tSamtsales.Location = New System.Drawing.Point(136, 152)
        Me.tSamtsales.Name = "tSamtsales"
        Me.tSamtsales.ReadOnly = True
        Me.tSamtsales.Size = New System.Drawing.Size(72, 13)
        Me.tSamtsales.TabIndex = 21
        Me.tSamtsales.TabStop = False
        Me.tSamtsales.Text = ""
        Me.tSamtsales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtawards
        '
        Me.tSamtawards.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtawards.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtawards.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtawards"))
        Me.tSamtawards.Location = New System.Drawing.Point(136, 120)
        Me.tSamtawards.Name = "tSamtawards"
        Me.tSamtawards.ReadOnly = True
        Me.tSamtawards.Size = New System.Drawing.Size(72, 13)
        Me.tSamtawards.TabIndex = 20
        Me.tSamtawards.TabStop = False
        Me.tSamtawards.Text = ""
        Me.tSamtawards.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtretpostage
        '
        Me.tSamtretpostage.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtretpostage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtretpostage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtretpostage"))
        Me.tSamtretpostage.Location = New System.Drawing.Point(136, 88)
        Me.tSamtretpostage.Name = "tSamtretpostage"
        Me.tSamtretpostage.ReadOnly = True
        Me.tSamtretpostage.Size = New System.Drawing.Size(72, 13)
        Me.tSamtretpostage.TabIndex = 19
        Me.tSamtretpostage.TabStop = False
        Me.tSamtretpostage.Text = ""
        Me.tSamtretpostage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtafees
        '
        Me.tSamtafees.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtafees.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtafees.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtafees"))
        Me.tSamtafees.Location = New System.Drawing.Point(136, 56)
        Me.tSamtafees.Name = "tSamtafees"
        Me.tSamtafees.ReadOnly = True
        Me.tSamtafees.Size = New System.Drawing.Size(72, 13)
        Me.tSamtafees.TabIndex = 18
        Me.tSamtafees.TabStop = False
        Me.tSamtafees.Text = ""
        Me.tSamtafees.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtapayments
        '
        Me.tSamtapayments.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtapayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtapayments.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtapayments"))
        Me.tSamtapayments.Location = New System.Drawing.Point(136, 24)
        Me.tSamtapayments.Name = "tSamtapayments"
        Me.tSamtapayments.ReadOnly = True
        Me.tSamtapayments.Size = New System.Drawing.Size(72, 13)
        Me.tSamtapayments.TabIndex = 17
        Me.tSamtapayments.TabStop = False
        Me.tSamtapayments.Text = ""
        Me.tSamtapayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 280)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 18)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "Commission:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 120)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(114, 18)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "Awards:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 248)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 18)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "Tax Collected:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSamtquicksale
        '
        Me.lblSamtquicksale.Location = New System.Drawing.Point(8, 216)
        Me.lblSamtquicksale.Name = "lblSamtquicksale"
        Me.lblSamtquicksale.Size = New System.Drawing.Size(120, 18)
        Me.lblSamtquicksale.TabIndex = 11
        Me.lblSamtquicksale.Text = "Quicksale Sales:"
        Me.lblSamtquicksale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 184)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 18)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Auction Sales:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 152)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 18)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Total Sales:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 88)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 18)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Return Postage:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 18)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Artist Fees:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 18)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Artist Payments:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSbuyerpayments
        '
        Me.grpSbuyerpayments.Controls.Add(Me.Label4)
        Me.grpSbuyerpayments.Controls.Add(Me.Label33)
        Me.grpSbuyerpayments.Controls.Add(Me.Label34)
        Me.grpSbuyerpayments.Controls.Add(Me.Label35)
        Me.grpSbuyerpayments.Controls.Add(Me.tSamtbcash)
        Me.grpSbuyerpayments.Controls.Add(Me.tSamtbcheck)
        Me.grpSbuyerpayments.Controls.Add(Me.tSamtbccard)
        Me.grpSbuyerpayments.Controls.Add(Me.tSamtbpayments)
        Me.grpSbuyerpayments.Location = New System.Drawing.Point(16, 312)
        Me.grpSbuyerpayments.Name = "grpSbuyerpayments"
        Me.grpSbuyerpayments.Size = New System.Drawing.Size(192, 128)
        Me.grpSbuyerpayments.TabIndex = 8
        Me.grpSbuyerpayments.TabStop = False
        Me.grpSbuyerpayments.Text = "Buyer Payments"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 18)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Total:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(16, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 18)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "Cash:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(16, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 18)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "Check:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(16, 72)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(72, 18)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = "Credit Card:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tSamtbcash
        '
        Me.tSamtbcash.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtbcash.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtbcash.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtbcash"))
        Me.tSamtbcash.Location = New System.Drawing.Point(104, 24)
        Me.tSamtbcash.Name = "tSamtbcash"
        Me.tSamtbcash.ReadOnly = True
        Me.tSamtbcash.Size = New System.Drawing.Size(72, 13)
        Me.tSamtbcash.TabIndex = 27
        Me.tSamtbcash.TabStop = False
        Me.tSamtbcash.Text = ""
        Me.tSamtbcash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtbcheck
        '
        Me.tSamtbcheck.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtbcheck.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtbcheck.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtbcheck"))
        Me.tSamtbcheck.Location = New System.Drawing.Point(104, 48)
        Me.tSamtbcheck.Name = "tSamtbcheck"
        Me.tSamtbcheck.ReadOnly = True
        Me.tSamtbcheck.Size = New System.Drawing.Size(72, 13)
        Me.tSamtbcheck.TabIndex = 28
        Me.tSamtbcheck.TabStop = False
        Me.tSamtbcheck.Text = ""
        Me.tSamtbcheck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtbccard
        '
        Me.tSamtbccard.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtbccard.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtbccard.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtbccard"))
        Me.tSamtbccard.Location = New System.Drawing.Point(104, 72)
        Me.tSamtbccard.Name = "tSamtbccard"
        Me.tSamtbccard.ReadOnly = True
        Me.tSamtbccard.Size = New System.Drawing.Size(72, 13)
        Me.tSamtbccard.TabIndex = 29
        Me.tSamtbccard.TabStop = False
        Me.tSamtbccard.Text = ""
        Me.tSamtbccard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSamtbpayments
        '
        Me.tSamtbpayments.BackColor = System.Drawing.SystemColors.Control
        Me.tSamtbpayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSamtbpayments.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.amtbpayments"))
        Me.tSamtbpayments.Location = New System.Drawing.Point(104, 96)
        Me.tSamtbpayments.Name = "tSamtbpayments"
        Me.tSamtbpayments.ReadOnly = True
        Me.tSamtbpayments.Size = New System.Drawing.Size(72, 13)
        Me.tSamtbpayments.TabIndex = 26
        Me.tSamtbpayments.TabStop = False
        Me.tSamtbpayments.Text = ""
        Me.tSamtbpayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpSbidders
        '
        Me.grpSbidders.Controls.Add(Me.tSnumuncollected)
        Me.grpSbidders.Controls.Add(Me.tSnumcollected)
        Me.grpSbidders.Controls.Add(Me.tSnumbuyers)
        Me.grpSbidders.Controls.Add(Me.tSnumbidders)
        Me.grpSbidders.Controls.Add(Me.Label24)
        Me.grpSbidders.Controls.Add(Me.Label23)
        Me.grpSbidders.Controls.Add(Me.Label22)
        Me.grpSbidders.Controls.Add(Me.Label21)
        Me.grpSbidders.Location = New System.Drawing.Point(16, 416)
        Me.grpSbidders.Name = "grpSbidders"
        Me.grpSbidders.Size = New System.Drawing.Size(152, 176)
        Me.grpSbidders.TabIndex = 2
        Me.grpSbidders.TabStop = False
        Me.grpSbidders.Text = "Bidders"
        '
        'tSnumuncollected
        '
        Me.tSnumuncollected.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumuncollected.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumuncollected.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numuncollected"))
        Me.tSnumuncollected.Location = New System.Drawing.Point(104, 144)
        Me.tSnumuncollected.Name = "tSnumuncollected"
        Me.tSnumuncollected.ReadOnly = True
        Me.tSnumuncollected.Size = New System.Drawing.Size(32, 13)
        Me.tSnumuncollected.TabIndex = 14
        Me.tSnumuncollected.TabStop = False
        Me.tSnumuncollected.Text = ""
        Me.tSnumuncollected.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumcollected
        '
        Me.tSnumcollected.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumcollected.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumcollected.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numcollected"))
        Me.tSnumcollected.Location = New System.Drawing.Point(104, 104)
        Me.tSnumcollected.Name = "tSnumcollected"
        Me.tSnumcollected.ReadOnly = True
        Me.tSnumcollected.Size = New System.Drawing.Size(32, 13)
        Me.tSnumcollected.TabIndex = 13
        Me.tSnumcollected.TabStop = False
        Me.tSnumcollected.Text = ""
        Me.tSnumcollected.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumbuyers
        '
        Me.tSnumbuyers.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumbuyers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumbuyers.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numbuyers"))
        Me.tSnumbuyers.Location = New System.Drawing.Point(104, 64)
        Me.tSnumbuyers.Name = "tSnumbuyers"
        Me.tSnumbuyers.ReadOnly = True
        Me.tSnumbuyers.Size = New System.Drawing.Size(32, 13)
        Me.tSnumbuyers.TabIndex = 12
        Me.tSnumbuyers.TabStop = False
        Me.tSnumbuyers.Text = ""
        Me.tSnumbuyers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumbidders
        '
        Me.tSnumbidders.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumbidders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumbidders.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numbidders"))
        Me.tSnumbidders.Location = New System.Drawing.Point(104, 24)
        Me.tSnumbidders.Name = "tSnumbidders"
        Me.tSnumbidders.ReadOnly = True
        Me.tSnumbidders.Size = New System.Drawing.Size(32, 13)
        Me.tSnumbidders.TabIndex = 11
        Me.tSnumbidders.TabStop = False
        Me.tSnumbidders.Text = ""
        Me.tSnumbidders.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 144)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 18)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "# Uncollected:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 18)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "# Collected:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 18)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "# Buyers:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 18)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "# Bidders:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSpieces
        '
        Me.grpSpieces.Controls.Add(Me.tSnumauction)
        Me.grpSpieces.Controls.Add(Me.Label38)
        Me.grpSpieces.Controls.Add(Me.tSnumpaid)
        Me.grpSpieces.Controls.Add(Me.tSnumsold)
        Me.grpSpieces.Controls.Add(Me.tSnumquicksale)
        Me.grpSpieces.Controls.Add(Me.tSnumreturned)
        Me.grpSpieces.Controls.Add(Me.tSnumwithdrawn)
        Me.grpSpieces.Controls.Add(Me.tSnummissing)
        Me.grpSpieces.Controls.Add(Me.tSnumbroken)
        Me.grpSpieces.Controls.Add(Me.tSnumnfs)
        Me.grpSpieces.Controls.Add(Me.tSnumdisplayed)
        Me.grpSpieces.Controls.Add(Me.tSnumpieces)
        Me.grpSpieces.Controls.Add(Me.Label20)
        Me.grpSpieces.Controls.Add(Me.Label19)
        Me.grpSpieces.Controls.Add(Me.Label18)
        Me.grpSpieces.Controls.Add(Me.lblSnumquicksale)
        Me.grpSpieces.Controls.Add(Me.Label16)
        Me.grpSpieces.Controls.Add(Me.Label15)
        Me.grpSpieces.Controls.Add(Me.Label14)
        Me.grpSpieces.Controls.Add(Me.Label13)
        Me.grpSpieces.Controls.Add(Me.Label12)
        Me.grpSpieces.Controls.Add(Me.Label11)
        Me.grpSpieces.Location = New System.Drawing.Point(184, 16)
        Me.grpSpieces.Name = "grpSpieces"
        Me.grpSpieces.Size = New System.Drawing.Size(152, 376)
        Me.grpSpieces.TabIndex = 1
        Me.grpSpieces.TabStop = False
        Me.grpSpieces.Text = "Pieces"
        '
        'tSnumauction
        '
        Me.tSnumauction.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumauction.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumauction.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numauction"))
        Me.tSnumauction.Location = New System.Drawing.Point(104, 344)
        Me.tSnumauction.Name = "tSnumauction"
        Me.tSnumauction.ReadOnly = True
        Me.tSnumauction.Size = New System.Drawing.Size(32, 13)
        Me.tSnumauction.TabIndex = 25
        Me.tSnumauction.TabStop = False
        Me.tSnumauction.Text = ""
        Me.tSnumauction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 344)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 18)
        Me.Label38.TabIndex = 24
        Me.Label38.Text = "# Auction:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tSnumpaid
        '
        Me.tSnumpaid.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumpaid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumpaid.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numpaid"))
        Me.tSnumpaid.Location = New System.Drawing.Point(104, 312)
        Me.tSnumpaid.Name = "tSnumpaid"
        Me.tSnumpaid.ReadOnly = True
        Me.tSnumpaid.Size = New System.Drawing.Size(32, 13)
        Me.tSnumpaid.TabIndex = 23
        Me.tSnumpaid.TabStop = False
        Me.tSnumpaid.Text = ""
        Me.tSnumpaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumsold
        '
        Me.tSnumsold.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumsold.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumsold.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numsold"))
        Me.tSnumsold.Location = New System.Drawing.Point(104, 280)
        Me.tSnumsold.Name = "tSnumsold"
        Me.tSnumsold.ReadOnly = True
        Me.tSnumsold.Size = New System.Drawing.Size(32, 13)
        Me.tSnumsold.TabIndex = 22
        Me.tSnumsold.TabStop = False
        Me.tSnumsold.Text = ""
        Me.tSnumsold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumquicksale
        '
        Me.tSnumquicksale.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumquicksale.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumquicksale.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numquicksale"))
        Me.tSnumquicksale.Location = New System.Drawing.Point(104, 248)
        Me.tSnumquicksale.Name = "tSnumquicksale"
        Me.tSnumquicksale.ReadOnly = True
        Me.tSnumquicksale.Size = New System.Drawing.Size(32, 13)
        Me.tSnumquicksale.TabIndex = 21
        Me.tSnumquicksale.TabStop = False
        Me.tSnumquicksale.Text = ""
        Me.tSnumquicksale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumreturned
        '
        Me.tSnumreturned.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumreturned.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumreturned.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numereturned"))
        Me.tSnumreturned.Location = New System.Drawing.Point(104, 216)
        Me.tSnumreturned.Name = "tSnumreturned"
        Me.tSnumreturned.ReadOnly = True
        Me.tSnumreturned.Size = New System.Drawing.Size(32, 13)
        Me.tSnumreturned.TabIndex = 20
        Me.tSnumreturned.TabStop = False
        Me.tSnumreturned.Text = ""
        Me.tSnumreturned.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumwithdrawn
        '
        Me.tSnumwithdrawn.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumwithdrawn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumwithdrawn.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numwithdrawn"))
        Me.tSnumwithdrawn.Location = New System.Drawing.Point(104, 184)
        Me.tSnumwithdrawn.Name = "tSnumwithdrawn"
        Me.tSnumwithdrawn.ReadOnly = True
        Me.tSnumwithdrawn.Size = New System.Drawing.Size(32, 13)
        Me.tSnumwithdrawn.TabIndex = 19
        Me.tSnumwithdrawn.TabStop = False
        Me.tSnumwithdrawn.Text = ""
        Me.tSnumwithdrawn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnummissing
        '
        Me.tSnummissing.BackColor = System.Drawing.SystemColors.Control
        Me.tSnummissing.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnummissing.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.nummissing"))
        Me.tSnummissing.Location = New System.Drawing.Point(104, 152)
        Me.tSnummissing.Name = "tSnummissing"
        Me.tSnummissing.ReadOnly = True
        Me.tSnummissing.Size = New System.Drawing.Size(32, 13)
        Me.tSnummissing.TabIndex = 18
        Me.tSnummissing.TabStop = False
        Me.tSnummissing.Text = ""
        Me.tSnummissing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumbroken
        '
        Me.tSnumbroken.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumbroken.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumbroken.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numbroken"))
        Me.tSnumbroken.Location = New System.Drawing.Point(104, 120)
        Me.tSnumbroken.Name = "tSnumbroken"
        Me.tSnumbroken.ReadOnly = True
        Me.tSnumbroken.Size = New System.Drawing.Size(32, 13)
        Me.tSnumbroken.TabIndex = 17
        Me.tSnumbroken.TabStop = False
        Me.tSnumbroken.Text = ""
        Me.tSnumbroken.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumnfs
        '
        Me.tSnumnfs.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumnfs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumnfs.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numnfs"))
        Me.tSnumnfs.Location = New System.Drawing.Point(104, 88)
        Me.tSnumnfs.Name = "tSnumnfs"
        Me.tSnumnfs.ReadOnly = True
        Me.tSnumnfs.Size = New System.Drawing.Size(32, 13)
        Me.tSnumnfs.TabIndex = 16
        Me.tSnumnfs.TabStop = False
        Me.tSnumnfs.Text = ""
        Me.tSnumnfs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumdisplayed
        '
        Me.tSnumdisplayed.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumdisplayed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumdisplayed.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numdisplayed"))
        Me.tSnumdisplayed.Location = New System.Drawing.Point(104, 56)
        Me.tSnumdisplayed.Name = "tSnumdisplayed"
        Me.tSnumdisplayed.ReadOnly = True
        Me.tSnumdisplayed.Size = New System.Drawing.Size(32, 13)
        Me.tSnumdisplayed.TabIndex = 15
        Me.tSnumdisplayed.TabStop = False
        Me.tSnumdisplayed.Text = ""
        Me.tSnumdisplayed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumpieces
        '
        Me.tSnumpieces.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumpieces.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumpieces.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numpieces"))
        Me.tSnumpieces.Location = New System.Drawing.Point(104, 24)
        Me.tSnumpieces.Name = "tSnumpieces"
        Me.tSnumpieces.ReadOnly = True
        Me.tSnumpieces.Size = New System.Drawing.Size(32, 13)
        Me.tSnumpieces.TabIndex = 14
        Me.tSnumpieces.TabStop = False
        Me.tSnumpieces.Text = ""
        Me.tSnumpieces.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 18)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "# Pieces:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 18)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "# Withdrawn:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 216)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 18)
    End Sub
End Class
