Option Strict Off
Option Explicit On

Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        'Note: the following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.
        'Do not modify it using the code editor.
        Me.zBLabel7.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel7.TabIndex = 15
        Me.zBLabel7.Text = "Country:"
        Me.zBLabel7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zBLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel6.Location = New System.Drawing.Point(336, 360)
        Me.zBLabel6.Name = "zBLabel6"
        Me.zBLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel6.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel6.TabIndex = 13
        Me.zBLabel6.Text = "Zip:"
        Me.zBLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zBLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel5.Location = New System.Drawing.Point(336, 320)
        Me.zBLabel5.Name = "zBLabel5"
        Me.zBLabel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel5.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel5.TabIndex = 11
        Me.zBLabel5.Text = "State:"
        Me.zBLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zBLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel4.Location = New System.Drawing.Point(336, 280)
        Me.zBLabel4.Name = "zBLabel4"
        Me.zBLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel4.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel4.TabIndex = 9
        Me.zBLabel4.Text = "City:"
        Me.zBLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zBLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel3.Location = New System.Drawing.Point(336, 200)
        Me.zBLabel3.Name = "zBLabel3"
        Me.zBLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel3.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel3.TabIndex = 6
        Me.zBLabel3.Text = "Address:"
        Me.zBLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zBLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel2.Location = New System.Drawing.Point(336, 120)
        Me.zBLabel2.Name = "zBLabel2"
        Me.zBLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel2.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel2.TabIndex = 2
        Me.zBLabel2.Text = "First Name:"
        Me.zBLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zBLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel1.Location = New System.Drawing.Point(336, 80)
        Me.zBLabel1.Name = "zBLabel1"
        Me.zBLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel1.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel1.TabIndex = 0
        Me.zBLabel1.Text = "Last Name:"
        Me.zBLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.tBcomment.AcceptsReturn = True
        Me.tBcomment.AutoSize = False
        Me.tBcomment.BackColor = System.Drawing.SystemColors.Window
        Me.tBcomment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBcomment.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.comment"))
        Me.tBcomment.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBcomment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBcomment.Location = New System.Drawing.Point(456, 560)
        Me.tBcomment.MaxLength = 60
        Me.tBcomment.Name = "tBcomment"
        Me.tBcomment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBcomment.Size = New System.Drawing.Size(267, 19)
        Me.tBcomment.TabIndex = 24
        Me.tBcomment.Text = ""
        Me.tBagent.AcceptsReturn = True
        Me.tBagent.AutoSize = False
        Me.tBagent.BackColor = System.Drawing.SystemColors.Window
        Me.tBagent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBagent.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.agent"))
        Me.tBagent.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBagent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBagent.Location = New System.Drawing.Point(456, 520)
        Me.tBagent.MaxLength = 40
        Me.tBagent.Name = "tBagent"
        Me.tBagent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBagent.Size = New System.Drawing.Size(267, 19)
        Me.tBagent.TabIndex = 22
        Me.tBagent.Text = ""
        Me.tBfanname.AcceptsReturn = True
        Me.tBfanname.AutoSize = False
        Me.tBfanname.BackColor = System.Drawing.SystemColors.Window
        Me.tBfanname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBfanname.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.fanname"))
        Me.tBfanname.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBfanname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBfanname.Location = New System.Drawing.Point(456, 160)
        Me.tBfanname.MaxLength = 40
        Me.tBfanname.Name = "tBfanname"
        Me.tBfanname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBfanname.Size = New System.Drawing.Size(267, 19)
        Me.tBfanname.TabIndex = 5
        Me.tBfanname.Text = ""
        Me.tBpiececnt.AcceptsReturn = True
        Me.tBpiececnt.AutoSize = False
        Me.tBpiececnt.BackColor = System.Drawing.SystemColors.Control
        Me.tBpiececnt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBpiececnt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderPieceCnt.piececnt"))
        Me.tBpiececnt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBpiececnt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBpiececnt.Location = New System.Drawing.Point(656, 40)
        Me.tBpiececnt.MaxLength = 0
        Me.tBpiececnt.Name = "tBpiececnt"
        Me.tBpiececnt.ReadOnly = True
        Me.tBpiececnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBpiececnt.Size = New System.Drawing.Size(67, 19)
        Me.tBpiececnt.TabIndex = 97
        Me.tBpiececnt.TabStop = False
        Me.tBpiececnt.Text = ""
        Me.tBbidderid.AcceptsReturn = True
        Me.tBbidderid.AutoSize = False
        Me.tBbidderid.BackColor = System.Drawing.SystemColors.Control
        Me.tBbidderid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBbidderid.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.bidderid"))
        Me.tBbidderid.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBbidderid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBbidderid.Location = New System.Drawing.Point(456, 40)
        Me.tBbidderid.MaxLength = 0
        Me.tBbidderid.Name = "tBbidderid"
        Me.tBbidderid.ReadOnly = True
        Me.tBbidderid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBbidderid.Size = New System.Drawing.Size(67, 19)
        Me.tBbidderid.TabIndex = 98
        Me.tBbidderid.TabStop = False
        Me.tBbidderid.Text = ""
        Me.bBaddnew.BackColor = System.Drawing.SystemColors.Control
        Me.bBaddnew.Cursor = System.Windows.Forms.Cursors.Default
        Me.bBaddnew.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBaddnew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bBaddnew.Location = New System.Drawing.Point(480, 616)
        Me.bBaddnew.Name = "bBaddnew"
        Me.bBaddnew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bBaddnew.Size = New System.Drawing.Size(100, 25)
        Me.bBaddnew.TabIndex = 26
        Me.bBaddnew.Text = "Add New Bidder"
        Me.bBupdate.BackColor = System.Drawing.SystemColors.Control
        Me.bBupdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.bBupdate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBupdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bBupdate.Location = New System.Drawing.Point(352, 616)
        Me.bBupdate.Name = "bBupdate"
        Me.bBupdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bBupdate.Size = New System.Drawing.Size(100, 25)
        Me.bBupdate.TabIndex = 25
        Me.bBupdate.Text = "Update"
        Me.tBemail.AcceptsReturn = True
        Me.tBemail.AutoSize = False
        Me.tBemail.BackColor = System.Drawing.SystemColors.Window
        Me.tBemail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBemail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.email"))
        Me.tBemail.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBemail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBemail.Location = New System.Drawing.Point(456, 480)
        Me.tBemail.MaxLength = 40
        Me.tBemail.Name = "tBemail"
        Me.tBemail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBemail.Size = New System.Drawing.Size(267, 19)
        Me.tBemail.TabIndex = 20
        Me.tBemail.Text = ""
        Me.tBphone.AcceptsReturn = True
        Me.tBphone.AutoSize = False
        Me.tBphone.BackColor = System.Drawing.SystemColors.Window
        Me.tBphone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBphone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.phone"))
        Me.tBphone.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBphone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBphone.Location = New System.Drawing.Point(456, 440)
        Me.tBphone.MaxLength = 20
        Me.tBphone.Name = "tBphone"
        Me.tBphone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBphone.Size = New System.Drawing.Size(267, 19)
        Me.tBphone.TabIndex = 18
        Me.tBphone.Text = ""
        Me.tBcountry.AcceptsReturn = True
        Me.tBcountry.AutoSize = False
        Me.tBcountry.BackColor = System.Drawing.SystemColors.Window
        Me.tBcountry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBcountry.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.country"))
        Me.tBcountry.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBcountry.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBcountry.Location = New System.Drawing.Point(456, 400)
        Me.tBcountry.MaxLength = 20
        Me.tBcountry.Name = "tBcountry"
        Me.tBcountry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBcountry.Size = New System.Drawing.Size(267, 19)
        Me.tBcountry.TabIndex = 16
        Me.tBcountry.Text = ""
        Me.tBzip.AcceptsReturn = True
        Me.tBzip.AutoSize = False
        Me.tBzip.BackColor = System.Drawing.SystemColors.Window
        Me.tBzip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBzip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.zip"))
        Me.tBzip.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBzip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBzip.Location = New System.Drawing.Point(456, 360)
        Me.tBzip.MaxLength = 10
        Me.tBzip.Name = "tBzip"
        Me.tBzip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBzip.Size = New System.Drawing.Size(267, 19)
        Me.tBzip.TabIndex = 14
        Me.tBzip.Text = ""
        Me.tBstate.AcceptsReturn = True
        Me.tBstate.AutoSize = False
        Me.tBstate.BackColor = System.Drawing.SystemColors.Window
        Me.tBstate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBstate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.state"))
        Me.tBstate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBstate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBstate.Location = New System.Drawing.Point(456, 320)
        Me.tBstate.MaxLength = 20
        Me.tBstate.Name = "tBstate"
        Me.tBstate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBstate.Size = New System.Drawing.Size(267, 19)
        Me.tBstate.TabIndex = 12
        Me.tBstate.Text = ""
        Me.tBcity.AcceptsReturn = True
        Me.tBcity.AutoSize = False
        Me.tBcity.BackColor = System.Drawing.SystemColors.Window
        Me.tBcity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBcity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.city"))
        Me.tBcity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBcity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBcity.Location = New System.Drawing.Point(456, 280)
        Me.tBcity.MaxLength = 30
        Me.tBcity.Name = "tBcity"
        Me.tBcity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBcity.Size = New System.Drawing.Size(267, 19)
        Me.tBcity.TabIndex = 10
        Me.tBcity.Text = ""
        Me.tBaddress2.AcceptsReturn = True
        Me.tBaddress2.AutoSize = False
        Me.tBaddress2.BackColor = System.Drawing.SystemColors.Window
        Me.tBaddress2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBaddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.address2"))
        Me.tBaddress2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBaddress2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBaddress2.Location = New System.Drawing.Point(456, 240)
        Me.tBaddress2.MaxLength = 50
        Me.tBaddress2.Name = "tBaddress2"
        Me.tBaddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBaddress2.Size = New System.Drawing.Size(267, 19)
        Me.tBaddress2.TabIndex = 8
        Me.tBaddress2.Text = ""
        Me.tBaddress1.AcceptsReturn = True
        Me.tBaddress1.AutoSize = False
        Me.tBaddress1.BackColor = System.Drawing.SystemColors.Window
        Me.tBaddress1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBaddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.address1"))
        Me.tBaddress1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBaddress1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBaddress1.Location = New System.Drawing.Point(456, 200)
        Me.tBaddress1.MaxLength = 50
        Me.tBaddress1.Name = "tBaddress1"
        Me.tBaddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBaddress1.Size = New System.Drawing.Size(267, 19)
        Me.tBaddress1.TabIndex = 7
        Me.tBaddress1.Text = ""
        Me.tBfirstname.AcceptsReturn = True
        Me.tBfirstname.AutoSize = False
        Me.tBfirstname.BackColor = System.Drawing.SystemColors.Window
        Me.tBfirstname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBfirstname.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.firstname"))
        Me.tBfirstname.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBfirstname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBfirstname.Location = New System.Drawing.Point(456, 120)
        Me.tBfirstname.MaxLength = 40
        Me.tBfirstname.Name = "tBfirstname"
        Me.tBfirstname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBfirstname.Size = New System.Drawing.Size(267, 19)
        Me.tBfirstname.TabIndex = 3
        Me.tBfirstname.Text = ""
        Me.tBlastname.AcceptsReturn = True
        Me.tBlastname.AutoSize = False
        Me.tBlastname.BackColor = System.Drawing.SystemColors.Window
        Me.tBlastname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBlastname.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "BidderInfo.lastname"))
        Me.tBlastname.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBlastname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBlastname.Location = New System.Drawing.Point(456, 80)
        Me.tBlastname.MaxLength = 40
        Me.tBlastname.Name = "tBlastname"
        Me.tBlastname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBlastname.Size = New System.Drawing.Size(267, 19)
        Me.tBlastname.TabIndex = 1
        Me.tBlastname.Text = ""
        Me.tBsearch.AcceptsReturn = True
        Me.tBsearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tBsearch.AutoSize = False
        Me.tBsearch.BackColor = System.Drawing.SystemColors.Window
        Me.tBsearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tBsearch.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBsearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tBsearch.Location = New System.Drawing.Point(8, 616)
        Me.tBsearch.MaxLength = 0
        Me.tBsearch.Name = "tBsearch"
        Me.tBsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBsearch.Size = New System.Drawing.Size(296, 19)
        Me.tBsearch.TabIndex = 29
        Me.tBsearch.TabStop = False
        Me.tBsearch.Text = ""
        Me.tabArtshow_Payments.BackColor = System.Drawing.SystemColors.Control
        Me.tabArtshow_Payments.Controls.Add(Me.grpBPcredit)
        Me.tabArtshow_Payments.Controls.Add(Me.grpBPcheck)
        Me.tabArtshow_Payments.Controls.Add(Me.grpBPcash)
        Me.tabArtshow_Payments.Controls.Add(Me.bBPupdate)
        Me.tabArtshow_Payments.Controls.Add(Me.gBPpayments)
        Me.tabArtshow_Payments.Location = New System.Drawing.Point(4, 4)
        Me.tabArtshow_Payments.Name = "tabArtshow_Payments"
        Me.tabArtshow_Payments.Size = New System.Drawing.Size(963, 662)
        Me.tabArtshow_Payments.TabIndex = 7
        Me.tabArtshow_Payments.Text = "Payments"
        Me.grpBPcredit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBPcredit.Controls.Add(Me.tBPcreditTotal)
        Me.grpBPcredit.Controls.Add(Me.tBPcreditCount)
        Me.grpBPcredit.Controls.Add(Me.Label43)
        Me.grpBPcredit.Controls.Add(Me.Label36)
        Me.grpBPcredit.Location = New System.Drawing.Point(712, 288)
        Me.grpBPcredit.Name = "grpBPcredit"
        Me.grpBPcredit.Size = New System.Drawing.Size(232, 104)
        Me.grpBPcredit.TabIndex = 4
        Me.grpBPcredit.TabStop = False
        Me.grpBPcredit.Text = "Credit Cards"
        Me.tBPcreditTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBPcreditTotal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "PaymentStats.credit_total"))
        Me.tBPcreditTotal.Location = New System.Drawing.Point(120, 72)
        Me.tBPcreditTotal.Name = "tBPcreditTotal"
        Me.tBPcreditTotal.ReadOnly = True
        Me.tBPcreditTotal.TabIndex = 3
        Me.tBPcreditTotal.TabStop = False
        Me.tBPcreditTotal.Text = ""
        Me.tBPcreditCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBPcreditCount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "PaymentStats.credit_count"))
        Me.tBPcreditCount.Location = New System.Drawing.Point(120, 32)
        Me.tBPcreditCount.Name = "tBPcreditCount"
        Me.tBPcreditCount.ReadOnly = True
        Me.tBPcreditCount.TabIndex = 2
        Me.tBPcreditCount.TabStop = False
        Me.tBPcreditCount.Text = ""
        Me.Label43.Location = New System.Drawing.Point(16, 72)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 23)
        Me.Label43.TabIndex = 1
        Me.Label43.Text = "Total Amount:"
        Me.Label36.Location = New System.Drawing.Point(16, 32)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(88, 23)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "# Transactions:"
        Me.grpBPcheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBPcheck.Controls.Add(Me.tBPcheckTotal)
        Me.grpBPcheck.Controls.Add(Me.tBPcheckCount)
        Me.grpBPcheck.Controls.Add(Me.Label32)
        Me.grpBPcheck.Controls.Add(Me.Label17)
        Me.grpBPcheck.Location = New System.Drawing.Point(712, 152)
        Me.grpBPcheck.Name = "grpBPcheck"
        Me.grpBPcheck.Size = New System.Drawing.Size(232, 104)
        Me.grpBPcheck.TabIndex = 3
        Me.grpBPcheck.TabStop = False
        Me.grpBPcheck.Text = "Checks"
        Me.tBPcheckTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBPcheckTotal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "PaymentStats.check_total"))
        Me.tBPcheckTotal.Location = New System.Drawing.Point(120, 72)
        Me.tBPcheckTotal.Name = "tBPcheckTotal"
        Me.tBPcheckTotal.ReadOnly = True
        Me.tBPcheckTotal.TabIndex = 3
        Me.tBPcheckTotal.TabStop = False
        Me.tBPcheckTotal.Text = ""
        Me.tBPcheckCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBPcheckCount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "PaymentStats.check_count"))
        Me.tBPcheckCount.Location = New System.Drawing.Point(120, 32)
        Me.tBPcheckCount.Name = "tBPcheckCount"
        Me.tBPcheckCount.ReadOnly = True
        Me.tBPcheckCount.TabIndex = 2
        Me.tBPcheckCount.TabStop = False
        Me.tBPcheckCount.Text = ""
        Me.Label32.Location = New System.Drawing.Point(16, 72)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 23)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "Total Amount:"
        Me.Label17.Location = New System.Drawing.Point(16, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 23)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "# Transactions:"
        Me.grpBPcash.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBPcash.Controls.Add(Me.tBPcashTotal)
        Me.grpBPcash.Controls.Add(Me.tBPcashCount)
        Me.grpBPcash.Controls.Add(Me.Label6)
        Me.grpBPcash.Controls.Add(Me.Label5)
        Me.grpBPcash.Location = New System.Drawing.Point(712, 16)
        Me.grpBPcash.Name = "grpBPcash"
        Me.grpBPcash.Size = New System.Drawing.Size(232, 104)
        Me.grpBPcash.TabIndex = 2
        Me.grpBPcash.TabStop = False
        Me.grpBPcash.Text = "Cash"
        Me.tBPcashTotal.BackColor = System.Drawing.SystemColors.Control
        Me.tBPcashTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBPcashTotal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "PaymentStats.cash_total"))
        Me.tBPcashTotal.Location = New System.Drawing.Point(120, 72)
        Me.tBPcashTotal.Name = "tBPcashTotal"
        Me.tBPcashTotal.ReadOnly = True
        Me.tBPcashTotal.TabIndex = 3
        Me.tBPcashTotal.TabStop = False
        Me.tBPcashTotal.Text = ""
        Me.tBPcashCount.BackColor = System.Drawing.SystemColors.Control
        Me.tBPcashCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBPcashCount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "PaymentStats.cash_count"))
        Me.tBPcashCount.Location = New System.Drawing.Point(120, 32)
        Me.tBPcashCount.Name = "tBPcashCount"
        Me.tBPcashCount.ReadOnly = True
        Me.tBPcashCount.TabIndex = 2
        Me.tBPcashCount.TabStop = False
        Me.tBPcashCount.Text = ""
        Me.Label6.Location = New System.Drawing.Point(16, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Total Amount:"
        Me.Label5.Location = New System.Drawing.Point(16, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "# Transactions:"
        Me.bBPupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bBPupdate.Location = New System.Drawing.Point(16, 632)
        Me.bBPupdate.Name = "bBPupdate"
        Me.bBPupdate.TabIndex = 1
        Me.bBPupdate.Text = "Update"
        Me.gBPpayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gBPpayments.CaptionVisible = False
        Me.gBPpayments.DataMember = ""
        Me.gBPpayments.DataSource = Me.dvBuyerPayments
        Me.gBPpayments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gBPpayments.Location = New System.Drawing.Point(8, 8)
        Me.gBPpayments.Name = "gBPpayments"
        Me.gBPpayments.RowHeaderWidth = 15
        Me.gBPpayments.Size = New System.Drawing.Size(688, 616)
        Me.gBPpayments.TabIndex = 0
        Me.dvBuyerPayments.AllowNew = False
        Me.dvBuyerPayments.Sort = "type asc"
        Me.dvBuyerPayments.Table = Me.dsArtshow.BuyerPayments
        Me.tabArtshow_Statistics.AutoScroll = True
        Me.tabArtshow_Statistics.Controls.Add(Me.grpSbuyerswithpieces)
        Me.tabArtshow_Statistics.Controls.Add(Me.grpSartistwithpieces)
        Me.tabArtshow_Statistics.Controls.Add(Me.bStreasreport)
        Me.tabArtshow_Statistics.Controls.Add(Me.bSstatreport)
        Me.tabArtshow_Statistics.Controls.Add(Me.bSrefresh)
        Me.tabArtshow_Statistics.Controls.Add(Me.grpSprintshop)
        Me.tabArtshow_Statistics.Controls.Add(Me.grpSfinancials)
        Me.tabArtshow_Statistics.Controls.Add(Me.grpSbidders)
        Me.tabArtshow_Statistics.Controls.Add(Me.grpSpieces)
        Me.tabArtshow_Statistics.Controls.Add(Me.grpSartists)
        Me.tabArtshow_Statistics.Location = New System.Drawing.Point(4, 4)
        Me.tabArtshow_Statistics.Name = "tabArtshow_Statistics"
        Me.tabArtshow_Statistics.Size = New System.Drawing.Size(963, 662)
        Me.tabArtshow_Statistics.TabIndex = 5
        Me.tabArtshow_Statistics.Text = "Statistics"
        Me.grpSbuyerswithpieces.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSbuyerswithpieces.Controls.Add(Me.gSuncollectedbuyers)
        Me.grpSbuyerswithpieces.Location = New System.Drawing.Point(592, 312)
        Me.grpSbuyerswithpieces.Name = "grpSbuyerswithpieces"
        Me.grpSbuyerswithpieces.Size = New System.Drawing.Size(352, 280)
        Me.grpSbuyerswithpieces.TabIndex = 9
        Me.grpSbuyerswithpieces.TabStop = False
        Me.grpSbuyerswithpieces.Text = "Buyers with Uncollected Pieces"
        Me.gSuncollectedbuyers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gSuncollectedbuyers.CaptionVisible = False
        Me.gSuncollectedbuyers.DataMember = ""
        Me.gSuncollectedbuyers.DataSource = Me.dvUncollectedBuyers
        Me.gSuncollectedbuyers.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gSuncollectedbuyers.Location = New System.Drawing.Point(16, 24)
        Me.gSuncollectedbuyers.Name = "gSuncollectedbuyers"
        Me.gSuncollectedbuyers.RowHeaderWidth = 15
        Me.gSuncollectedbuyers.Size = New System.Drawing.Size(320, 240)
        Me.gSuncollectedbuyers.TabIndex = 0
        Me.gSuncollectedbuyers.TabStop = False
        Me.dvUncollectedBuyers.AllowDelete = False
        Me.dvUncollectedBuyers.AllowEdit = False
        Me.dvUncollectedBuyers.AllowNew = False
        Me.dvUncollectedBuyers.Sort = "lastname asc"
        Me.dvUncollectedBuyers.Table = Me.dsArtshow.UncollectedBuyers
        Me.grpSartistwithpieces.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSartistwithpieces.Controls.Add(Me.gSdisplayedartists)
        Me.grpSartistwithpieces.Location = New System.Drawing.Point(592, 16)
        Me.grpSartistwithpieces.Name = "grpSartistwithpieces"
        Me.grpSartistwithpieces.Size = New System.Drawing.Size(352, 280)
        Me.grpSartistwithpieces.TabIndex = 8
        Me.grpSartistwithpieces.TabStop = False
        Me.grpSartistwithpieces.Text = "Artists with Displayed Pieces"
        Me.gSdisplayedartists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gSdisplayedartists.CaptionVisible = False
        Me.gSdisplayedartists.DataMember = ""
        Me.gSdisplayedartists.DataSource = Me.dvDisplayedArtists
        Me.gSdisplayedartists.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gSdisplayedartists.Location = New System.Drawing.Point(16, 24)
        Me.gSdisplayedartists.Name = "gSdisplayedartists"
        Me.gSdisplayedartists.RowHeaderWidth = 15
        Me.gSdisplayedartists.Size = New System.Drawing.Size(320, 240)
        Me.gSdisplayedartists.TabIndex = 0
        Me.gSdisplayedartists.TabStop = False
        Me.dvDisplayedArtists.AllowDelete = False
        Me.dvDisplayedArtists.AllowEdit = False
        Me.dvDisplayedArtists.AllowNew = False
        Me.dvDisplayedArtists.Sort = "lastname asc"
        Me.dvDisplayedArtists.Table = Me.dsArtshow.DisplayedArtists
        Me.bSrefresh.Location = New System.Drawing.Point(16, 624)
        Me.bSrefresh.Name = "bSrefresh"
        Me.bSrefresh.TabIndex = 5
        Me.bSrefresh.Text = "Refresh"
        Me.grpSprintshop.Controls.Add(Me.tSnumpssold)
        Me.grpSprintshop.Controls.Add(Me.Label25)
        Me.grpSprintshop.Controls.Add(Me.tSnumpsdistinct)
        Me.grpSprintshop.Controls.Add(Me.tSnumpsprints)
        Me.grpSprintshop.Controls.Add(Me.tSnumpsartists)
        Me.grpSprintshop.Controls.Add(Me.Label42)
        Me.grpSprintshop.Controls.Add(Me.Label41)
        Me.grpSprintshop.Controls.Add(Me.Label40)
        Me.grpSprintshop.Location = New System.Drawing.Point(184, 416)
        Me.grpSprintshop.Name = "grpSprintshop"
        Me.grpSprintshop.Size = New System.Drawing.Size(152, 176)
        Me.grpSprintshop.TabIndex = 4
        Me.grpSprintshop.TabStop = False
        Me.grpSprintshop.Text = "Printshop"
        Me.tSnumpssold.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumpssold.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumpssold.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numpssold"))
        Me.tSnumpssold.Location = New System.Drawing.Point(104, 144)
        Me.tSnumpssold.Name = "tSnumpssold"
        Me.tSnumpssold.ReadOnly = True
        Me.tSnumpssold.Size = New System.Drawing.Size(32, 13)
        Me.tSnumpssold.TabIndex = 15
        Me.tSnumpssold.TabStop = False
        Me.tSnumpssold.Text = ""
        Me.tSnumpssold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label25.Location = New System.Drawing.Point(8, 144)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 18)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "# Sold:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.tSnumpsdistinct.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumpsdistinct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumpsdistinct.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numpsdistinct"))
        Me.tSnumpsdistinct.Location = New System.Drawing.Point(104, 104)
        Me.tSnumpsdistinct.Name = "tSnumpsdistinct"
        Me.tSnumpsdistinct.ReadOnly = True
        Me.tSnumpsdistinct.Size = New System.Drawing.Size(32, 13)
        Me.tSnumpsdistinct.TabIndex = 13
        Me.tSnumpsdistinct.TabStop = False
        Me.tSnumpsdistinct.Text = ""
        Me.tSnumpsdistinct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tSnumpsprints.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumpsprints.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumpsprints.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numpsprints"))
        Me.tSnumpsprints.Location = New System.Drawing.Point(104, 64)
        Me.tSnumpsprints.Name = "tSnumpsprints"
        Me.tSnumpsprints.ReadOnly = True
        Me.tSnumpsprints.Size = New System.Drawing.Size(32, 13)
        Me.tSnumpsprints.TabIndex = 12
        Me.tSnumpsprints.TabStop = False
        Me.tSnumpsprints.Text = ""
        Me.tSnumpsprints.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tSnumpsartists.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumpsartists.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumpsartists.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numpsartists"))
        Me.tSnumpsartists.Location = New System.Drawing.Point(104, 24)
        Me.tSnumpsartists.Name = "tSnumpsartists"
        Me.tSnumpsartists.ReadOnly = True
        Me.tSnumpsartists.Size = New System.Drawing.Size(32, 13)
        Me.tSnumpsartists.TabIndex = 11
        Me.tSnumpsartists.TabStop = False
        Me.tSnumpsartists.Text = ""
        Me.tSnumpsartists.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label42.Location = New System.Drawing.Point(8, 104)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(88, 18)
        Me.Label42.TabIndex = 3
        Me.Label42.Text = "# Distinct:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
    End Sub
#End Region
End Class
