Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        '
        'Label18
        '
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "# Returned:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSnumquicksale
        '
        Me.lblSnumquicksale.Location = New System.Drawing.Point(8, 248)
        Me.lblSnumquicksale.Name = "lblSnumquicksale"
        Me.lblSnumquicksale.Size = New System.Drawing.Size(88, 18)
        Me.lblSnumquicksale.TabIndex = 7
        Me.lblSnumquicksale.Text = "# Quicksale:"
        Me.lblSnumquicksale.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 312)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 18)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "# Paid:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 280)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 18)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "# Sold:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 18)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "# Missing:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 18)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "# Broken:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 18)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "# Displayed:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 18)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "# NFS:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpSartists
        '
        Me.grpSartists.Controls.Add(Me.tSnumdwide)
        Me.grpSartists.Controls.Add(Me.tSnumlights)
        Me.grpSartists.Controls.Add(Me.tSnumpower)
        Me.grpSartists.Controls.Add(Me.tSnummailin)
        Me.grpSartists.Controls.Add(Me.tSnumalley)
        Me.grpSartists.Controls.Add(Me.tSnumprints)
        Me.grpSartists.Controls.Add(Me.tSnumprintshop)
        Me.grpSartists.Controls.Add(Me.tSnumtables)
        Me.grpSartists.Controls.Add(Me.tSnumpanels)
        Me.grpSartists.Controls.Add(Me.tSnumartists)
        Me.grpSartists.Controls.Add(Me.Label10)
        Me.grpSartists.Controls.Add(Me.Label9)
        Me.grpSartists.Controls.Add(Me.Label8)
        Me.grpSartists.Controls.Add(Me.Label7)
        Me.grpSartists.Controls.Add(Me.lblSnumalley)
        Me.grpSartists.Controls.Add(Me.lblSnumprints)
        Me.grpSartists.Controls.Add(Me.lblSnumprintshop)
        Me.grpSartists.Controls.Add(Me.Label3)
        Me.grpSartists.Controls.Add(Me.Label2)
        Me.grpSartists.Controls.Add(Me.Label1)
        Me.grpSartists.Location = New System.Drawing.Point(16, 16)
        Me.grpSartists.Name = "grpSartists"
        Me.grpSartists.Size = New System.Drawing.Size(152, 376)
        Me.grpSartists.TabIndex = 0
        Me.grpSartists.TabStop = False
        Me.grpSartists.Text = "Artists"
        '
        'tSnumdwide
        '
        Me.tSnumdwide.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumdwide.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumdwide.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numdwide"))
        Me.tSnumdwide.Location = New System.Drawing.Point(104, 224)
        Me.tSnumdwide.Name = "tSnumdwide"
        Me.tSnumdwide.ReadOnly = True
        Me.tSnumdwide.Size = New System.Drawing.Size(32, 13)
        Me.tSnumdwide.TabIndex = 19
        Me.tSnumdwide.TabStop = False
        Me.tSnumdwide.Text = ""
        Me.tSnumdwide.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumlights
        '
        Me.tSnumlights.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumlights.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumlights.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numlights"))
        Me.tSnumlights.Location = New System.Drawing.Point(104, 192)
        Me.tSnumlights.Name = "tSnumlights"
        Me.tSnumlights.ReadOnly = True
        Me.tSnumlights.Size = New System.Drawing.Size(32, 13)
        Me.tSnumlights.TabIndex = 18
        Me.tSnumlights.TabStop = False
        Me.tSnumlights.Text = ""
        Me.tSnumlights.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumpower
        '
        Me.tSnumpower.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumpower.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumpower.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numpower"))
        Me.tSnumpower.Location = New System.Drawing.Point(104, 160)
        Me.tSnumpower.Name = "tSnumpower"
        Me.tSnumpower.ReadOnly = True
        Me.tSnumpower.Size = New System.Drawing.Size(32, 13)
        Me.tSnumpower.TabIndex = 17
        Me.tSnumpower.TabStop = False
        Me.tSnumpower.Text = ""
        Me.tSnumpower.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnummailin
        '
        Me.tSnummailin.BackColor = System.Drawing.SystemColors.Control
        Me.tSnummailin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnummailin.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.nummailin"))
        Me.tSnummailin.Location = New System.Drawing.Point(104, 120)
        Me.tSnummailin.Name = "tSnummailin"
        Me.tSnummailin.ReadOnly = True
        Me.tSnummailin.Size = New System.Drawing.Size(32, 13)
        Me.tSnummailin.TabIndex = 16
        Me.tSnummailin.TabStop = False
        Me.tSnummailin.Text = ""
        Me.tSnummailin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumalley
        '
        Me.tSnumalley.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumalley.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumalley.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numalley"))
        Me.tSnumalley.Location = New System.Drawing.Point(104, 328)
        Me.tSnumalley.Name = "tSnumalley"
        Me.tSnumalley.ReadOnly = True
        Me.tSnumalley.Size = New System.Drawing.Size(32, 13)
        Me.tSnumalley.TabIndex = 15
        Me.tSnumalley.TabStop = False
        Me.tSnumalley.Text = ""
        Me.tSnumalley.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumprints
        '
        Me.tSnumprints.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumprints.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumprints.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numprints"))
        Me.tSnumprints.Location = New System.Drawing.Point(104, 296)
        Me.tSnumprints.Name = "tSnumprints"
        Me.tSnumprints.ReadOnly = True
        Me.tSnumprints.Size = New System.Drawing.Size(32, 13)
        Me.tSnumprints.TabIndex = 14
        Me.tSnumprints.TabStop = False
        Me.tSnumprints.Text = ""
        Me.tSnumprints.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumprintshop
        '
        Me.tSnumprintshop.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumprintshop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumprintshop.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numprintshop"))
        Me.tSnumprintshop.Location = New System.Drawing.Point(104, 264)
        Me.tSnumprintshop.Name = "tSnumprintshop"
        Me.tSnumprintshop.ReadOnly = True
        Me.tSnumprintshop.Size = New System.Drawing.Size(32, 13)
        Me.tSnumprintshop.TabIndex = 13
        Me.tSnumprintshop.TabStop = False
        Me.tSnumprintshop.Text = ""
        Me.tSnumprintshop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumtables
        '
        Me.tSnumtables.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumtables.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumtables.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numtables"))
        Me.tSnumtables.Location = New System.Drawing.Point(104, 88)
        Me.tSnumtables.Name = "tSnumtables"
        Me.tSnumtables.ReadOnly = True
        Me.tSnumtables.Size = New System.Drawing.Size(32, 13)
        Me.tSnumtables.TabIndex = 12
        Me.tSnumtables.TabStop = False
        Me.tSnumtables.Text = ""
        Me.tSnumtables.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumpanels
        '
        Me.tSnumpanels.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumpanels.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumpanels.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numpanels"))
        Me.tSnumpanels.Location = New System.Drawing.Point(104, 56)
        Me.tSnumpanels.Name = "tSnumpanels"
        Me.tSnumpanels.ReadOnly = True
        Me.tSnumpanels.Size = New System.Drawing.Size(32, 13)
        Me.tSnumpanels.TabIndex = 11
        Me.tSnumpanels.TabStop = False
        Me.tSnumpanels.Text = ""
        Me.tSnumpanels.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tSnumartists
        '
        Me.tSnumartists.BackColor = System.Drawing.SystemColors.Control
        Me.tSnumartists.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSnumartists.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsArtshow, "ArtshowStats.numartists"))
        Me.tSnumartists.Location = New System.Drawing.Point(104, 24)
        Me.tSnumartists.Name = "tSnumartists"
        Me.tSnumartists.ReadOnly = True
        Me.tSnumartists.Size = New System.Drawing.Size(32, 13)
        Me.tSnumartists.TabIndex = 10
        Me.tSnumartists.TabStop = False
        Me.tSnumartists.Text = ""
        Me.tSnumartists.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 18)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "# Double Wide:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 18)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "# Lights:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 18)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "# Power:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "# Mail In:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSnumalley
        '
        Me.lblSnumalley.Location = New System.Drawing.Point(8, 328)
        Me.lblSnumalley.Name = "lblSnumalley"
        Me.lblSnumalley.Size = New System.Drawing.Size(88, 18)
        Me.lblSnumalley.TabIndex = 5
        Me.lblSnumalley.Text = "# Artist Alley:"
        Me.lblSnumalley.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSnumprints
        '
        Me.lblSnumprints.Location = New System.Drawing.Point(8, 296)
        Me.lblSnumprints.Name = "lblSnumprints"
        Me.lblSnumprints.Size = New System.Drawing.Size(88, 18)
        Me.lblSnumprints.TabIndex = 4
        Me.lblSnumprints.Text = "# Prints:"
        Me.lblSnumprints.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSnumprintshop
        '
        Me.lblSnumprintshop.Location = New System.Drawing.Point(8, 264)
        Me.lblSnumprintshop.Name = "lblSnumprintshop"
        Me.lblSnumprintshop.Size = New System.Drawing.Size(88, 18)
        Me.lblSnumprintshop.TabIndex = 3
        Me.lblSnumprintshop.Text = "# Printshop:"
        Me.lblSnumprintshop.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "# Tables:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "# Panels:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "# Artists:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabArtshow_Configuration
        '
        Me.tabArtshow_Configuration.AutoScroll = True
        Me.tabArtshow_Configuration.Controls.Add(Me.GroupBox1)
        Me.tabArtshow_Configuration.Controls.Add(Me.bClockcfg)
        Me.tabArtshow_Configuration.Controls.Add(Me.bCupdate)
        Me.tabArtshow_Configuration.Controls.Add(Me.grpCoptions)
        Me.tabArtshow_Configuration.Controls.Add(Me.grpCfees)
        Me.tabArtshow_Configuration.Controls.Add(Me.grpCdataloc)
        Me.tabArtshow_Configuration.Location = New System.Drawing.Point(4, 4)
        Me.tabArtshow_Configuration.Name = "tabArtshow_Configuration"
        Me.tabArtshow_Configuration.Size = New System.Drawing.Size(963, 662)
        Me.tabArtshow_Configuration.TabIndex = 6
        Me.tabArtshow_Configuration.Text = "Configuration"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gCMDatabases)
        Me.GroupBox1.Controls.Add(Me.bCMImportDB)
        Me.GroupBox1.Controls.Add(Me.bCMCreateDB)
        Me.GroupBox1.Controls.Add(Me.bCMDeleteDB)
        Me.GroupBox1.Controls.Add(Me.bCMExportDB)
        Me.GroupBox1.Location = New System.Drawing.Point(512, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 584)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Maintenance Functions"
        '
        'gCMDatabases
        '
        Me.gCMDatabases.CaptionText = "Databases"
        Me.gCMDatabases.CaptionVisible = False
        Me.gCMDatabases.DataMember = ""
        Me.gCMDatabases.DataSource = Me.dsArtshow.DatabaseList
        Me.gCMDatabases.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gCMDatabases.Location = New System.Drawing.Point(24, 32)
        Me.gCMDatabases.Name = "gCMDatabases"
        Me.gCMDatabases.PreferredColumnWidth = 100
        Me.gCMDatabases.ReadOnly = True
        Me.gCMDatabases.RowHeaderWidth = 15
        Me.gCMDatabases.Size = New System.Drawing.Size(320, 336)
        Me.gCMDatabases.TabIndex = 4
        Me.gCMDatabases.TabStop = False
        '
        'bCMImportDB
        '
        Me.bCMImportDB.Location = New System.Drawing.Point(24, 536)
        Me.bCMImportDB.Name = "bCMImportDB"
        Me.bCMImportDB.Size = New System.Drawing.Size(160, 23)
        Me.bCMImportDB.TabIndex = 3
        Me.bCMImportDB.Text = "Import Database"
        '
        'bCMCreateDB
        '
        Me.bCMCreateDB.Location = New System.Drawing.Point(24, 392)
        Me.bCMCreateDB.Name = "bCMCreateDB"
        Me.bCMCreateDB.Size = New System.Drawing.Size(160, 23)
        Me.bCMCreateDB.TabIndex = 2
        Me.bCMCreateDB.Text = "Create Database"
        '
        'bCMDeleteDB
        '
        Me.bCMDeleteDB.Location = New System.Drawing.Point(24, 440)
        Me.bCMDeleteDB.Name = "bCMDeleteDB"
        Me.bCMDeleteDB.Size = New System.Drawing.Size(160, 23)
        Me.bCMDeleteDB.TabIndex = 1
        Me.bCMDeleteDB.Text = "Delete Database"
        '
        'bCMExportDB
        '
        Me.bCMExportDB.Location = New System.Drawing.Point(24, 488)
        Me.bCMExportDB.Name = "bCMExportDB"
        Me.bCMExportDB.Size = New System.Drawing.Size(160, 23)
        Me.bCMExportDB.TabIndex = 0
        Me.bCMExportDB.Text = "Export Database"
        '
        'bClockcfg
        '
        Me.bClockcfg.Location = New System.Drawing.Point(112, 624)
        Me.bClockcfg.Name = "bClockcfg"
        Me.bClockcfg.TabIndex = 4
        Me.bClockcfg.Text = "Lock"
        '
        'bCupdate
        '
        Me.bCupdate.Location = New System.Drawing.Point(16, 624)
        Me.bCupdate.Name = "bCupdate"
        Me.bCupdate.TabIndex = 3
        Me.bCupdate.Text = "Update"
        '
        'grpCoptions
        '
        Me.grpCoptions.Controls.Add(Me.cbCallowdeletepiece)
        Me.grpCoptions.Controls.Add(Me.cbCallowdeletepayment)
        Me.grpCoptions.Controls.Add(Me.grpCprtcopies)
        Me.grpCoptions.Controls.Add(Me.zCLabel14)
        Me.grpCoptions.Controls.Add(Me.zCLabel13)
        Me.grpCoptions.Controls.Add(Me.cbCshowartistalley)
        Me.grpCoptions.Controls.Add(Me.cbCshowprintshop)
        Me.grpCoptions.Controls.Add(Me.cbCallowdeleteartist)
        Me.grpCoptions.Controls.Add(Me.cbCshowafterauction)
        Me.grpCoptions.Controls.Add(Me.cbCshowquicksale)
        Me.grpCoptions.Controls.Add(Me.cbCshowprtinfo)
        Me.grpCoptions.Controls.Add(Me.cbCshowmedium)
        Me.grpCoptions.Controls.Add(Me.tCnumbids)
        Me.grpCoptions.Controls.Add(Me.tCconname)
        Me.grpCoptions.Location = New System.Drawing.Point(264, 16)
        Me.grpCoptions.Name = "grpCoptions"
        Me.grpCoptions.Size = New System.Drawing.Size(216, 584)
        Me.grpCoptions.TabIndex = 2
        Me.grpCoptions.TabStop = False
        Me.grpCoptions.Text = "Options"
        '
        'cbCallowdeletepiece
        '
        Me.cbCallowdeletepiece.Location = New System.Drawing.Point(16, 504)
        Me.cbCallowdeletepiece.Name = "cbCallowdeletepiece"
        Me.cbCallowdeletepiece.Size = New System.Drawing.Size(184, 24)
        Me.cbCallowdeletepiece.TabIndex = 15
        Me.cbCallowdeletepiece.Text = "Allow Delete Piece"
        '
        'cbCallowdeletepayment
        '
        Me.cbCallowdeletepayment.Location = New System.Drawing.Point(16, 472)
        Me.cbCallowdeletepayment.Name = "cbCallowdeletepayment"
        Me.cbCallowdeletepayment.Size = New System.Drawing.Size(184, 24)
        Me.cbCallowdeletepayment.TabIndex = 14
        Me.cbCallowdeletepayment.Text = "Allow Delete Payment"
        '
        'grpCprtcopies
        '
        Me.grpCprtcopies.Controls.Add(Me.tCnumcontrol)
        Me.grpCprtcopies.Controls.Add(Me.tCnumreceipt)
        Me.grpCprtcopies.Controls.Add(Me.zCLabel15)
        Me.grpCprtcopies.Controls.Add(Me.zCLabel16)
        Me.grpCprtcopies.Location = New System.Drawing.Point(16, 104)
        Me.grpCprtcopies.Name = "grpCprtcopies"
        Me.grpCprtcopies.Size = New System.Drawing.Size(184, 104)
        Me.grpCprtcopies.TabIndex = 3
        Me.grpCprtcopies.TabStop = False
        Me.grpCprtcopies.Text = "Report Copies"
        '
        'tCnumcontrol
        '
        Me.tCnumcontrol.Location = New System.Drawing.Point(96, 32)
        Me.tCnumcontrol.Name = "tCnumcontrol"
        Me.tCnumcontrol.Size = New System.Drawing.Size(72, 20)
        Me.tCnumcontrol.TabIndex = 0
        Me.tCnumcontrol.Text = ""
        '
        'tCnumreceipt
        '
        Me.tCnumreceipt.Location = New System.Drawing.Point(96, 64)
        Me.tCnumreceipt.Name = "tCnumreceipt"
        Me.tCnumreceipt.Size = New System.Drawing.Size(72, 20)
        Me.tCnumreceipt.TabIndex = 1
        Me.tCnumreceipt.Text = ""
        '
        'zCLabel15
        '
        Me.zCLabel15.Location = New System.Drawing.Point(8, 32)
        Me.zCLabel15.Name = "zCLabel15"
        Me.zCLabel15.Size = New System.Drawing.Size(80, 23)
        Me.zCLabel15.TabIndex = 14
        Me.zCLabel15.Text = "Control Sheet:"
        Me.zCLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zCLabel16
        '
        Me.zCLabel16.Location = New System.Drawing.Point(8, 64)
        Me.zCLabel16.Name = "zCLabel16"
        Me.zCLabel16.Size = New System.Drawing.Size(80, 23)
        Me.zCLabel16.TabIndex = 15
        Me.zCLabel16.Text = "Receipts:"
        Me.zCLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zCLabel14
        '
        Me.zCLabel14.Location = New System.Drawing.Point(16, 64)
        Me.zCLabel14.Name = "zCLabel14"
        Me.zCLabel14.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel14.TabIndex = 13
        Me.zCLabel14.Text = "Num Bids:"
        Me.zCLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zCLabel13
        '
        Me.zCLabel13.Location = New System.Drawing.Point(16, 32)
        Me.zCLabel13.Name = "zCLabel13"
        Me.zCLabel13.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel13.TabIndex = 12
        Me.zCLabel13.Text = "Con Name:"
        Me.zCLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCshowartistalley
        '
        Me.cbCshowartistalley.Location = New System.Drawing.Point(16, 400)
        Me.cbCshowartistalley.Name = "cbCshowartistalley"
        Me.cbCshowartistalley.Size = New System.Drawing.Size(184, 24)
        Me.cbCshowartistalley.TabIndex = 10
        Me.cbCshowartistalley.Text = "Show Artist Alley"
        '
        'cbCshowprintshop
        '
        Me.cbCshowprintshop.Location = New System.Drawing.Point(16, 368)
        Me.cbCshowprintshop.Name = "cbCshowprintshop"
        Me.cbCshowprintshop.Size = New System.Drawing.Size(184, 24)
        Me.cbCshowprintshop.TabIndex = 9
        Me.cbCshowprintshop.Text = "Show Printshop"
        '
        'cbCallowdeleteartist
        '
        Me.cbCallowdeleteartist.Location = New System.Drawing.Point(16, 440)
        Me.cbCallowdeleteartist.Name = "cbCallowdeleteartist"
        Me.cbCallowdeleteartist.Size = New System.Drawing.Size(184, 24)
        Me.cbCallowdeleteartist.TabIndex = 11
        Me.cbCallowdeleteartist.Text = "Allow Delete Artist"
        '
        'cbCshowafterauction
        '
        Me.cbCshowafterauction.Location = New System.Drawing.Point(16, 328)
        Me.cbCshowafterauction.Name = "cbCshowafterauction"
        Me.cbCshowafterauction.Size = New System.Drawing.Size(184, 24)
        Me.cbCshowafterauction.TabIndex = 7
        Me.cbCshowafterauction.Text = "Show After Auction Prices"
        '
        'cbCshowquicksale
        '
        Me.cbCshowquicksale.Location = New System.Drawing.Point(16, 296)
        Me.cbCshowquicksale.Name = "cbCshowquicksale"
        Me.cbCshowquicksale.Size = New System.Drawing.Size(184, 24)
        Me.cbCshowquicksale.TabIndex = 6
        Me.cbCshowquicksale.Text = "Show Quicksale Prices"
        '
        'cbCshowprtinfo
        '
        Me.cbCshowprtinfo.Location = New System.Drawing.Point(16, 256)
        Me.cbCshowprtinfo.Name = "cbCshowprtinfo"
        Me.cbCshowprtinfo.Size = New System.Drawing.Size(184, 24)
        Me.cbCshowprtinfo.TabIndex = 5
        Me.cbCshowprtinfo.Text = "Show Print Information"
        '
        'cbCshowmedium
        '
        Me.cbCshowmedium.Location = New System.Drawing.Point(16, 224)
        Me.cbCshowmedium.Name = "cbCshowmedium"
        Me.cbCshowmedium.Size = New System.Drawing.Size(184, 24)
        Me.cbCshowmedium.TabIndex = 4
        Me.cbCshowmedium.Text = "Show Medium"
        '
        'tCnumbids
        '
        Me.tCnumbids.Location = New System.Drawing.Point(96, 64)
        Me.tCnumbids.Name = "tCnumbids"
        Me.tCnumbids.TabIndex = 2
        Me.tCnumbids.Text = ""
        '
        'tCconname
        '
        Me.tCconname.Location = New System.Drawing.Point(96, 32)
        Me.tCconname.Name = "tCconname"
        Me.tCconname.TabIndex = 1
        Me.tCconname.Text = ""
        '
        'grpCfees
        '
        Me.grpCfees.Controls.Add(Me.grpCprintshop)
        Me.grpCfees.Controls.Add(Me.zCLabel9)
        Me.grpCfees.Controls.Add(Me.zCLabel8)
        Me.grpCfees.Controls.Add(Me.tCtaxrate)
        Me.grpCfees.Controls.Add(Me.tCalleyfee)
        Me.grpCfees.Controls.Add(Me.tCmailinfee)
        Me.grpCfees.Controls.Add(Me.tCtablefee)
        Me.grpCfees.Controls.Add(Me.tCpanelfee)
        Me.grpCfees.Controls.Add(Me.zCLabel7)
        Me.grpCfees.Controls.Add(Me.lblCartistalley)
        Me.grpCfees.Controls.Add(Me.zCLabel6)
        Me.grpCfees.Controls.Add(Me.zCLabel5)
        Me.grpCfees.Controls.Add(Me.tCcommission)
        Me.grpCfees.Location = New System.Drawing.Point(16, 240)
        Me.grpCfees.Name = "grpCfees"
        Me.grpCfees.Size = New System.Drawing.Size(216, 360)
        Me.grpCfees.TabIndex = 1
        Me.grpCfees.TabStop = False
        Me.grpCfees.Text = "Fees"
        '
        'grpCprintshop
        '
        Me.grpCprintshop.Controls.Add(Me.zCLabel10)
        Me.grpCprintshop.Controls.Add(Me.tCprintfee)
        Me.grpCprintshop.Controls.Add(Me.zCLabel11)
        Me.grpCprintshop.Controls.Add(Me.tCpscommission)
        Me.grpCprintshop.Location = New System.Drawing.Point(16, 200)
        Me.grpCprintshop.Name = "grpCprintshop"
        Me.grpCprintshop.Size = New System.Drawing.Size(184, 104)
        Me.grpCprintshop.TabIndex = 6
        Me.grpCprintshop.TabStop = False
        Me.grpCprintshop.Text = "Print Shop"
        '
        'zCLabel10
        '
        Me.zCLabel10.Location = New System.Drawing.Point(16, 32)
        Me.zCLabel10.Name = "zCLabel10"
        Me.zCLabel10.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel10.TabIndex = 2
        Me.zCLabel10.Text = "Print Fee:"
        Me.zCLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tCprintfee
        '
        Me.tCprintfee.Location = New System.Drawing.Point(96, 32)
        Me.tCprintfee.Name = "tCprintfee"
        Me.tCprintfee.Size = New System.Drawing.Size(72, 20)
        Me.tCprintfee.TabIndex = 0
        Me.tCprintfee.Text = ""
        '
        'zCLabel11
        '
        Me.zCLabel11.Location = New System.Drawing.Point(16, 64)
        Me.zCLabel11.Name = "zCLabel11"
        Me.zCLabel11.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel11.TabIndex = 14
        Me.zCLabel11.Text = "Commission:"
        Me.zCLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tCpscommission
        '
        Me.tCpscommission.Location = New System.Drawing.Point(96, 64)
        Me.tCpscommission.Name = "tCpscommission"
        Me.tCpscommission.Size = New System.Drawing.Size(72, 20)
        Me.tCpscommission.TabIndex = 1
        Me.tCpscommission.Text = ""
        '
        'zCLabel9
        '
        Me.zCLabel9.Location = New System.Drawing.Point(16, 160)
        Me.zCLabel9.Name = "zCLabel9"
        Me.zCLabel9.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel9.TabIndex = 13
        Me.zCLabel9.Text = "Tax Rate:"
        Me.zCLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zCLabel8
        '
        Me.zCLabel8.Location = New System.Drawing.Point(16, 128)
        Me.zCLabel8.Name = "zCLabel8"
        Me.zCLabel8.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel8.TabIndex = 12
        Me.zCLabel8.Text = "Commission:"
        Me.zCLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tCtaxrate
        '
        Me.tCtaxrate.Location = New System.Drawing.Point(96, 160)
        Me.tCtaxrate.Name = "tCtaxrate"
        Me.tCtaxrate.TabIndex = 5
        Me.tCtaxrate.Text = ""
        '
        'tCalleyfee
        '
        Me.tCalleyfee.Location = New System.Drawing.Point(88, 320)
        Me.tCalleyfee.Name = "tCalleyfee"
        Me.tCalleyfee.TabIndex = 7
        Me.tCalleyfee.Text = ""
        '
        'tCmailinfee
        '
        Me.tCmailinfee.Location = New System.Drawing.Point(96, 96)
        Me.tCmailinfee.Name = "tCmailinfee"
        Me.tCmailinfee.TabIndex = 3
        Me.tCmailinfee.Text = ""
        '
        'tCtablefee
        '
        Me.tCtablefee.Location = New System.Drawing.Point(96, 64)
        Me.tCtablefee.Name = "tCtablefee"
        Me.tCtablefee.TabIndex = 2
        Me.tCtablefee.Text = ""
        '
        'tCpanelfee
        '
        Me.tCpanelfee.Location = New System.Drawing.Point(96, 32)
        Me.tCpanelfee.Name = "tCpanelfee"
        Me.tCpanelfee.TabIndex = 1
        Me.tCpanelfee.Text = ""
        '
        'zCLabel7
        '
        Me.zCLabel7.Location = New System.Drawing.Point(16, 96)
        Me.zCLabel7.Name = "zCLabel7"
        Me.zCLabel7.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel7.TabIndex = 4
        Me.zCLabel7.Text = "Mail In Fee:"
        Me.zCLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCartistalley
        '
        Me.lblCartistalley.Location = New System.Drawing.Point(8, 320)
        Me.lblCartistalley.Name = "lblCartistalley"
        Me.lblCartistalley.Size = New System.Drawing.Size(72, 23)
        Me.lblCartistalley.TabIndex = 3
        Me.lblCartistalley.Text = "Artist Alley:"
        Me.lblCartistalley.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zCLabel6
        '
        Me.zCLabel6.Location = New System.Drawing.Point(16, 64)
        Me.zCLabel6.Name = "zCLabel6"
        Me.zCLabel6.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel6.TabIndex = 1
        Me.zCLabel6.Text = "Table Fee:"
        Me.zCLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zCLabel5
        '
        Me.zCLabel5.Location = New System.Drawing.Point(16, 32)
        Me.zCLabel5.Name = "zCLabel5"
        Me.zCLabel5.Size = New System.Drawing.Size(72, 23)
        Me.zCLabel5.TabIndex = 0
        Me.zCLabel5.Text = "Panel Fee:"
        Me.zCLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tCcommission
        '
        Me.tCcommission.Location = New System.Drawing.Point(96, 128)
        Me.tCcommission.Name = "tCcommission"
        Me.tCcommission.TabIndex = 4
        Me.tCcommission.Text = ""
        '
        'grpCdataloc
        '
        Me.grpCdataloc.Controls.Add(Me.tCpassword)
        Me.grpCdataloc.Controls.Add(Me.tCusername)
        Me.grpCdataloc.Controls.Add(Me.tCdatabase)
        Me.grpCdataloc.Controls.Add(Me.tCdatasource)
        Me.grpCdataloc.Controls.Add(Me.bCDBupdate)
        Me.grpCdataloc.Controls.Add(Me.zCLabel4)
        Me.grpCdataloc.Controls.Add(Me.zCLabel3)
        Me.grpCdataloc.Controls.Add(Me.zCLabel2)
        Me.grpCdataloc.Controls.Add(Me.zCLabel1)
        Me.grpCdataloc.Location = New System.Drawing.Point(16, 16)
        Me.grpCdataloc.Name = "grpCdataloc"
        Me.grpCdataloc.Size = New System.Drawing.Size(216, 208)
        Me.grpCdataloc.TabIndex = 0
        Me.grpCdataloc.TabStop = False
        Me.grpCdataloc.Text = "Data Location"
        '
        'tCpassword
        '
        Me.tCpassword.Location = New System.Drawing.Point(96, 128)
        Me.tCpassword.Name = "tCpassword"
        Me.tCpassword.TabIndex = 4
        Me.tCpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tCpassword.Text = ""
        '
        'tCusername
        '
        Me.tCusername.Location = New System.Drawing.Point(96, 96)
        Me.tCusername.Name = "tCusername"
        Me.tCusername.TabIndex = 3
        Me.tCusername.Text = ""
        '
        'tCdatabase
        '
        Me.tCdatabase.Location = New System.Drawing.Point(96, 64)
        Me.tCdatabase.Name = "tCdatabase"
        Me.tCdatabase.TabIndex = 2
        Me.tCdatabase.Text = ""
        '
        'tCdatasource
        '
        Me.tCdatasource.Location = New System.Drawing.Point(96, 32)
        Me.tCdatasource.Name = "tCdatasource"
        Me.tCdatasource.TabIndex = 1
        Me.tCdatasource.Text = ""
        '
        'bCDBupdate
        '
        Me.bCDBupdate.Location = New System.Drawing.Point(96, 168)
        Me.bCDBupdate.Name = "bCDBupdate"
        Me.bCDBupdate.Size = New System.Drawing.Size(100, 23)
        Me.bCDBupdate.TabIndex = 5
        Me.bCDBupdate.Text = "Connect"
        '
        'zCLabel4
        '
        Me.zCLabel4.Location = New System.Drawing.Point(16, 128)
        Me.zCLabel4.Name = "zCLabel4"
        Me.zCLabel4.Size = New System.Drawing.Size(64, 16)
        Me.zCLabel4.TabIndex = 3
        Me.zCLabel4.Text = "Password:"
        Me.zCLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zCLabel3
        '
        Me.zCLabel3.Location = New System.Drawing.Point(16, 96)
        Me.zCLabel3.Name = "zCLabel3"
        Me.zCLabel3.Size = New System.Drawing.Size(64, 16)
        Me.zCLabel3.TabIndex = 2
        Me.zCLabel3.Text = "Username:"
        Me.zCLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zCLabel2
        '
        Me.zCLabel2.Location = New System.Drawing.Point(16, 64)
        Me.zCLabel2.Name = "zCLabel2"
        Me.zCLabel2.Size = New System.Drawing.Size(64, 16)
        Me.zCLabel2.TabIndex = 1
        Me.zCLabel2.Text = "Database:"
        Me.zCLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zCLabel1
        '
        Me.zCLabel1.Location = New System.Drawing.Point(16, 32)
        Me.zCLabel1.Name = "zCLabel1"
        Me.zCLabel1.Size = New System.Drawing.Size(64, 16)
        Me.zCLabel1.TabIndex = 0
        Me.zCLabel1.Text = "Datasource:"
        Me.zCLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'daArtistNames
        '
        Me.daArtistNames.SelectCommand = Me.SqlSelectArtistNames
        '
    End Sub

End Class
