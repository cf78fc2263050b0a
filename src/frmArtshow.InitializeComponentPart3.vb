Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        zLabel28.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel28.Location = New System.Drawing.Point(584, 168)
        zLabel28.Name = "zLabel28"
        zLabel28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel28.Size = New System.Drawing.Size(72, 17)
        Me.zLabel28.TabIndex = 41
        Me.zLabel28.Text = "Artist Alley:"
        zLabel28.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel27.BackColor = System.Drawing.SystemColors.Control
        zLabel27.Cursor = System.Windows.Forms.Cursors.Default
        zLabel27.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel27.Location = New System.Drawing.Point(584, 136)
        zLabel27.Name = "zLabel27"
        zLabel27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel27.Size = New System.Drawing.Size(72, 17)
        Me.zLabel27.TabIndex = 39
        Me.zLabel27.Text = "Prints:"
        zLabel27.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel26.BackColor = System.Drawing.SystemColors.Control
        zLabel26.Cursor = System.Windows.Forms.Cursors.Default
        zLabel26.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel26.ForeColor = System.Drawing.SystemColors.ControlText
        zLabel26.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zLabel26.Location = New System.Drawing.Point(584, 360)
        zLabel26.Name = "zLabel26"
        zLabel26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel26.Size = New System.Drawing.Size(73, 17)
        Me.zLabel26.TabIndex = 63
        Me.zLabel26.Text = "Comments:"
        zLabel26.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel25.BackColor = System.Drawing.SystemColors.Control
        zLabel25.Cursor = System.Windows.Forms.Cursors.Default
        zLabel25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel25.Location = New System.Drawing.Point(584, 328)
        zLabel25.Name = "zLabel25"
        zLabel25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel25.Size = New System.Drawing.Size(73, 17)
        Me.zLabel25.TabIndex = 61
        Me.zLabel25.Text = "Location:"
        zLabel25.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel24.BackColor = System.Drawing.SystemColors.Control
        zLabel24.Cursor = System.Windows.Forms.Cursors.Default
        zLabel24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel24.Location = New System.Drawing.Point(768, 168)
        zLabel24.Name = "zLabel24"
        zLabel24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel24.Size = New System.Drawing.Size(81, 17)
        Me.zLabel24.TabIndex = 55
        Me.zLabel24.Text = "Award:"
        zLabel24.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel23.BackColor = System.Drawing.SystemColors.Control
        zLabel23.Cursor = System.Windows.Forms.Cursors.Default
        zLabel23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel23.Location = New System.Drawing.Point(760, 136)
        zLabel23.Name = "zLabel23"
        zLabel23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel23.Size = New System.Drawing.Size(88, 17)
        Me.zLabel23.TabIndex = 53
        Me.zLabel23.Text = "Return Postage:"
        zLabel23.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel22.BackColor = System.Drawing.SystemColors.Control
        zLabel22.Cursor = System.Windows.Forms.Cursors.Default
        zLabel22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel22.Location = New System.Drawing.Point(232, 56)
        zLabel22.Name = "zLabel22"
        zLabel22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel22.Size = New System.Drawing.Size(72, 17)
        Me.zLabel22.TabIndex = 4
        Me.zLabel22.Text = "Business:"
        zLabel22.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel21.BackColor = System.Drawing.SystemColors.Control
        zLabel21.Cursor = System.Windows.Forms.Cursors.Default
        zLabel21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel21.Location = New System.Drawing.Point(584, 40)
        zLabel21.Name = "zLabel21"
        zLabel21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel21.Size = New System.Drawing.Size(72, 17)
        Me.zLabel21.TabIndex = 33
        Me.zLabel21.Text = "Artist ID:"
        zLabel21.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel19.BackColor = System.Drawing.SystemColors.Control
        zLabel19.Cursor = System.Windows.Forms.Cursors.Default
        zLabel19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel19.Location = New System.Drawing.Point(792, 72)
        zLabel19.Name = "zLabel19"
        zLabel19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel19.Size = New System.Drawing.Size(57, 17)
        Me.zLabel19.TabIndex = 49
        Me.zLabel19.Text = "Fees:"
        zLabel19.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel18.BackColor = System.Drawing.SystemColors.Control
        zLabel18.Cursor = System.Windows.Forms.Cursors.Default
        zLabel18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel18.Location = New System.Drawing.Point(792, 40)
        zLabel18.Name = "zLabel18"
        zLabel18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel18.Size = New System.Drawing.Size(57, 17)
        Me.zLabel18.TabIndex = 47
        Me.zLabel18.Text = "Paid:"
        zLabel18.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel17.BackColor = System.Drawing.SystemColors.Control
        zLabel17.Cursor = System.Windows.Forms.Cursors.Default
        zLabel17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel17.Location = New System.Drawing.Point(584, 104)
        zLabel17.Name = "zLabel17"
        zLabel17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel17.Size = New System.Drawing.Size(72, 17)
        Me.zLabel17.TabIndex = 37
        Me.zLabel17.Text = "Tables:"
        zLabel17.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel16.BackColor = System.Drawing.SystemColors.Control
        zLabel16.Cursor = System.Windows.Forms.Cursors.Default
        zLabel16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel16.Location = New System.Drawing.Point(584, 72)
        zLabel16.Name = "zLabel16"
        zLabel16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel16.Size = New System.Drawing.Size(72, 17)
        Me.zLabel16.TabIndex = 35
        Me.zLabel16.Text = "Panels:"
        zLabel16.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel14.BackColor = System.Drawing.SystemColors.Control
        zLabel14.Cursor = System.Windows.Forms.Cursors.Default
        zLabel14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel14.Location = New System.Drawing.Point(232, 368)
        zLabel14.Name = "zLabel14"
        zLabel14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel14.Size = New System.Drawing.Size(72, 17)
        Me.zLabel14.TabIndex = 29
        Me.zLabel14.Text = "Artist Type:"
        zLabel14.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel13.BackColor = System.Drawing.SystemColors.Control
        zLabel13.Cursor = System.Windows.Forms.Cursors.Default
        zLabel13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel13.Location = New System.Drawing.Point(232, 344)
        zLabel13.Name = "zLabel13"
        zLabel13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel13.Size = New System.Drawing.Size(72, 17)
        Me.zLabel13.TabIndex = 27
        Me.zLabel13.Text = "Comment:"
        zLabel13.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel12.BackColor = System.Drawing.SystemColors.Control
        zLabel12.Cursor = System.Windows.Forms.Cursors.Default
        zLabel12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel12.Location = New System.Drawing.Point(232, 320)
        zLabel12.Name = "zLabel12"
        zLabel12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel12.Size = New System.Drawing.Size(72, 17)
        Me.zLabel12.TabIndex = 25
        Me.zLabel12.Text = "Agent:"
        zLabel12.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel11.BackColor = System.Drawing.SystemColors.Control
        zLabel11.Cursor = System.Windows.Forms.Cursors.Default
        zLabel11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel11.Location = New System.Drawing.Point(232, 296)
        zLabel11.Name = "zLabel11"
        zLabel11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel11.Size = New System.Drawing.Size(72, 17)
        Me.zLabel11.TabIndex = 23
        Me.zLabel11.Text = "Web:"
        zLabel11.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel10.BackColor = System.Drawing.SystemColors.Control
        zLabel10.Cursor = System.Windows.Forms.Cursors.Default
        zLabel10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel10.Location = New System.Drawing.Point(232, 272)
        zLabel10.Name = "zLabel10"
        zLabel10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel10.Size = New System.Drawing.Size(72, 17)
        Me.zLabel10.TabIndex = 21
        Me.zLabel10.Text = "E-Mail:"
        zLabel10.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel9.BackColor = System.Drawing.SystemColors.Control
        zLabel9.Cursor = System.Windows.Forms.Cursors.Default
        zLabel9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel9.Location = New System.Drawing.Point(232, 248)
        zLabel9.Name = "zLabel9"
        zLabel9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel9.Size = New System.Drawing.Size(72, 17)
        Me.zLabel9.TabIndex = 19
        Me.zLabel9.Text = "Fax:"
        zLabel9.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel8.BackColor = System.Drawing.SystemColors.Control
        zLabel8.Cursor = System.Windows.Forms.Cursors.Default
        zLabel8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel8.Location = New System.Drawing.Point(232, 224)
        zLabel8.Name = "zLabel8"
        zLabel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel8.Size = New System.Drawing.Size(72, 17)
        Me.zLabel8.TabIndex = 17
        Me.zLabel8.Text = "Phone:"
        zLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel7.BackColor = System.Drawing.SystemColors.Control
        zLabel7.Cursor = System.Windows.Forms.Cursors.Default
        zLabel7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel7.Location = New System.Drawing.Point(232, 200)
        zLabel7.Name = "zLabel7"
        zLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel7.Size = New System.Drawing.Size(72, 17)
        Me.zLabel7.TabIndex = 15
        Me.zLabel7.Text = "Country:"
        zLabel7.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel6.BackColor = System.Drawing.SystemColors.Control
        zLabel6.Cursor = System.Windows.Forms.Cursors.Default
        zLabel6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel6.Location = New System.Drawing.Point(232, 176)
        zLabel6.Name = "zLabel6"
        zLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel6.Size = New System.Drawing.Size(72, 17)
        Me.zLabel6.TabIndex = 13
        Me.zLabel6.Text = "Zip:"
        zLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel5.BackColor = System.Drawing.SystemColors.Control
        zLabel5.Cursor = System.Windows.Forms.Cursors.Default
        zLabel5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel5.Location = New System.Drawing.Point(232, 152)
        zLabel5.Name = "zLabel5"
        zLabel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel5.Size = New System.Drawing.Size(72, 17)
        Me.zLabel5.TabIndex = 11
        Me.zLabel5.Text = "State:"
        zLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel4.BackColor = System.Drawing.SystemColors.Control
        zLabel4.Cursor = System.Windows.Forms.Cursors.Default
        zLabel4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel4.Location = New System.Drawing.Point(232, 128)
        zLabel4.Name = "zLabel4"
        zLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel4.Size = New System.Drawing.Size(72, 17)
        Me.zLabel4.TabIndex = 9
        Me.zLabel4.Text = "City:"
        zLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel3.BackColor = System.Drawing.SystemColors.Control
        zLabel3.Cursor = System.Windows.Forms.Cursors.Default
        zLabel3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel3.Location = New System.Drawing.Point(232, 80)
        zLabel3.Name = "zLabel3"
        zLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel3.Size = New System.Drawing.Size(72, 17)
        Me.zLabel3.TabIndex = 6
        Me.zLabel3.Text = "Address:"
        zLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        zLabel2.BackColor = System.Drawing.SystemColors.Control
        zLabel2.Cursor = System.Windows.Forms.Cursors.Default
        zLabel2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        zLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zLabel2.Location = New System.Drawing.Point(232, 32)
        zLabel2.Name = "zLabel2"
        zLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zLabel2.Size = New System.Drawing.Size(72, 17)
        Me.zLabel2.TabIndex = 2
        Me.zLabel2.Text = "First Name:"
        zLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabArtshow_Pieces
        '
        Me.tabArtshow_Pieces.Controls.Add(Me.gPpieces)
        Me.tabArtshow_Pieces.Controls.Add(Me.gPsnames)
        Me.tabArtshow_Pieces.Controls.Add(Me.bPaddpiece)
        Me.tabArtshow_Pieces.Controls.Add(Me.bPcontrolsheet)
        Me.tabArtshow_Pieces.Controls.Add(Me.bPauctionlist)
        Me.tabArtshow_Pieces.Controls.Add(Me.tPmessage)
        Me.tabArtshow_Pieces.Controls.Add(Me.bPcheckout)
        Me.tabArtshow_Pieces.Controls.Add(Me.tPsearch)
        Me.tabArtshow_Pieces.Controls.Add(Me.bPupdate)
        Me.tabArtshow_Pieces.Controls.Add(Me.bPbidsheet)
        Me.tabArtshow_Pieces.Location = New System.Drawing.Point(4, 4)
        Me.tabArtshow_Pieces.Name = "tabArtshow_Pieces"
        Me.tabArtshow_Pieces.Size = New System.Drawing.Size(963, 662)
        Me.tabArtshow_Pieces.TabIndex = 2
        Me.tabArtshow_Pieces.Text = "Pieces"
        '
        'gPpieces
        '
        Me.gPpieces.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gPpieces.CaptionVisible = False
        Me.gPpieces.DataMember = ""
        Me.gPpieces.DataSource = Me.dvArtistPieces
        Me.gPpieces.GridLineColor = System.Drawing.SystemColors.ControlDarkDark
        Me.gPpieces.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gPpieces.Location = New System.Drawing.Point(296, 8)
        Me.gPpieces.Name = "gPpieces"
        Me.gPpieces.RowHeaderWidth = 15
        Me.gPpieces.Size = New System.Drawing.Size(664, 600)
        Me.gPpieces.TabIndex = 0
        '
        'dvArtistPieces
        '
        Me.dvArtistPieces.AllowNew = False
        Me.dvArtistPieces.Table = Me.dsArtshow.ArtistPieces
        '
        'gPsnames
        '
        Me.gPsnames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gPsnames.CaptionVisible = False
        Me.gPsnames.DataMember = ""
        Me.gPsnames.DataSource = Me.dvArtistShowNames
        Me.gPsnames.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gPsnames.Location = New System.Drawing.Point(8, 8)
        Me.gPsnames.Name = "gPsnames"
        Me.gPsnames.RowHeaderWidth = 15
        Me.gPsnames.Size = New System.Drawing.Size(288, 600)
        Me.gPsnames.TabIndex = 9
        Me.gPsnames.TabStop = False
        '
        'dvArtistShowNames
        '
        Me.dvArtistShowNames.AllowDelete = False
        Me.dvArtistShowNames.AllowEdit = False
        Me.dvArtistShowNames.AllowNew = False
        Me.dvArtistShowNames.Sort = "lastname asc"
        Me.dvArtistShowNames.Table = Me.dsArtshow.ArtistShowNames
        '
        'tPmessage
        '
        Me.tPmessage.AcceptsReturn = True
        Me.tPmessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tPmessage.AutoSize = False
        Me.tPmessage.BackColor = System.Drawing.SystemColors.Control
        Me.tPmessage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tPmessage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPmessage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tPmessage.Location = New System.Drawing.Point(672, 624)
        Me.tPmessage.MaxLength = 0
        Me.tPmessage.Name = "tPmessage"
        Me.tPmessage.ReadOnly = True
        Me.tPmessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tPmessage.Size = New System.Drawing.Size(283, 19)
        Me.tPmessage.TabIndex = 8
        Me.tPmessage.TabStop = False
        Me.tPmessage.Text = ""
        '
        'tPsearch
        '
        Me.tPsearch.AcceptsReturn = True
        Me.tPsearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tPsearch.AutoSize = False
        Me.tPsearch.BackColor = System.Drawing.SystemColors.Window
        Me.tPsearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tPsearch.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPsearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tPsearch.Location = New System.Drawing.Point(8, 624)
        Me.tPsearch.MaxLength = 0
        Me.tPsearch.Name = "tPsearch"
        Me.tPsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tPsearch.Size = New System.Drawing.Size(81, 19)
        Me.tPsearch.TabIndex = 7
        Me.tPsearch.TabStop = False
        Me.tPsearch.Text = ""
        '
        'bPupdate
        '
        Me.bPupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPupdate.BackColor = System.Drawing.SystemColors.Control
        Me.bPupdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.bPupdate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPupdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPupdate.Location = New System.Drawing.Point(96, 624)
        Me.bPupdate.Name = "bPupdate"
        Me.bPupdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bPupdate.Size = New System.Drawing.Size(84, 25)
        Me.bPupdate.TabIndex = 1
        Me.bPupdate.TabStop = False
        Me.bPupdate.Text = "Update"
        '
        'tabArtshow_ArtistShow
        '
        Me.tabArtshow_ArtistShow.Controls.Add(Me.bAartistlist)
        Me.tabArtshow_ArtistShow.Controls.Add(Me.bAupdate)
        Me.tabArtshow_ArtistShow.Controls.Add(Me.gAartists)
        Me.tabArtshow_ArtistShow.Location = New System.Drawing.Point(4, 4)
        Me.tabArtshow_ArtistShow.Name = "tabArtshow_ArtistShow"
        Me.tabArtshow_ArtistShow.Size = New System.Drawing.Size(963, 662)
        Me.tabArtshow_ArtistShow.TabIndex = 1
        Me.tabArtshow_ArtistShow.Text = "Artists in Show"
        '
        'bAupdate
        '
        Me.bAupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bAupdate.Location = New System.Drawing.Point(16, 632)
        Me.bAupdate.Name = "bAupdate"
        Me.bAupdate.TabIndex = 97
        Me.bAupdate.Text = "Update"
        '
        'gAartists
        '
        Me.gAartists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gAartists.CaptionVisible = False
        Me.gAartists.DataMember = ""
        Me.gAartists.DataSource = Me.dvArtistGrid
        Me.gAartists.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gAartists.Location = New System.Drawing.Point(8, 8)
        Me.gAartists.Name = "gAartists"
        Me.gAartists.RowHeaderWidth = 15
        Me.gAartists.Size = New System.Drawing.Size(944, 616)
        Me.gAartists.TabIndex = 96
        '
        'dvArtistGrid
        '
        Me.dvArtistGrid.AllowDelete = False
        Me.dvArtistGrid.AllowNew = False
        Me.dvArtistGrid.Sort = "artistid"
        Me.dvArtistGrid.Table = Me.dsArtshow.ArtistGrid
        '
        'tabArtshow_PrintShop
        '
        Me.tabArtshow_PrintShop.Controls.Add(Me.bPSdisplaysheets)
        Me.tabArtshow_PrintShop.Controls.Add(Me.bPSsellprints)
        Me.tabArtshow_PrintShop.Controls.Add(Me.bPSupdate)
        Me.tabArtshow_PrintShop.Controls.Add(Me.tPSsearch)
        Me.tabArtshow_PrintShop.Controls.Add(Me.gPSprints)
        Me.tabArtshow_PrintShop.Controls.Add(Me.gPSpsnames)
        Me.tabArtshow_PrintShop.Controls.Add(Me.bPScontrolsheet)
        Me.tabArtshow_PrintShop.Controls.Add(Me.bPSaddprint)
        Me.tabArtshow_PrintShop.Location = New System.Drawing.Point(4, 4)
        Me.tabArtshow_PrintShop.Name = "tabArtshow_PrintShop"
        Me.tabArtshow_PrintShop.Size = New System.Drawing.Size(963, 662)
        Me.tabArtshow_PrintShop.TabIndex = 3
        Me.tabArtshow_PrintShop.Text = "Print Shop"
        '
        'bPSupdate
        '
        Me.bPSupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPSupdate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPSupdate.Location = New System.Drawing.Point(96, 624)
        Me.bPSupdate.Name = "bPSupdate"
        Me.bPSupdate.Size = New System.Drawing.Size(84, 25)
        Me.bPSupdate.TabIndex = 121
        Me.bPSupdate.Text = "Update"
        '
        'tPSsearch
        '
        Me.tPSsearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tPSsearch.Location = New System.Drawing.Point(16, 624)
        Me.tPSsearch.Name = "tPSsearch"
        Me.tPSsearch.Size = New System.Drawing.Size(72, 20)
        Me.tPSsearch.TabIndex = 120
        Me.tPSsearch.Text = ""
        '
        'gPSprints
        '
        Me.gPSprints.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gPSprints.CaptionVisible = False
        Me.gPSprints.DataMember = ""
        Me.gPSprints.DataSource = Me.dvArtistPrints
        Me.gPSprints.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gPSprints.Location = New System.Drawing.Point(296, 8)
        Me.gPSprints.Name = "gPSprints"
        Me.gPSprints.RowHeaderWidth = 15
        Me.gPSprints.Size = New System.Drawing.Size(664, 600)
        Me.gPSprints.TabIndex = 119
        '
        'dvArtistPrints
        '
        Me.dvArtistPrints.AllowNew = False
        Me.dvArtistPrints.Table = Me.dsArtshow.ArtistPrints
        '
        'gPSpsnames
        '
        Me.gPSpsnames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gPSpsnames.CaptionVisible = False
        Me.gPSpsnames.DataMember = ""
        Me.gPSpsnames.DataSource = Me.dvPrintshopArtists
        Me.gPSpsnames.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gPSpsnames.Location = New System.Drawing.Point(8, 8)
        Me.gPSpsnames.Name = "gPSpsnames"
        Me.gPSpsnames.RowHeaderWidth = 15
        Me.gPSpsnames.Size = New System.Drawing.Size(288, 600)
        Me.gPSpsnames.TabIndex = 118
        Me.gPSpsnames.TabStop = False
        '
        'dvPrintshopArtists
        '
        Me.dvPrintshopArtists.AllowDelete = False
        Me.dvPrintshopArtists.AllowEdit = False
        Me.dvPrintshopArtists.AllowNew = False
        Me.dvPrintshopArtists.Sort = "lastname ASC"
        Me.dvPrintshopArtists.Table = Me.dsArtshow.PrintshopArtists
        '
        'bPSaddprint
        '
        Me.bPSaddprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bPSaddprint.BackColor = System.Drawing.SystemColors.Control
        Me.bPSaddprint.Cursor = System.Windows.Forms.Cursors.Default
        Me.bPSaddprint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPSaddprint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPSaddprint.Location = New System.Drawing.Point(192, 624)
        Me.bPSaddprint.Name = "bPSaddprint"
        Me.bPSaddprint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bPSaddprint.Size = New System.Drawing.Size(84, 25)
        Me.bPSaddprint.TabIndex = 114
        Me.bPSaddprint.TabStop = False
        Me.bPSaddprint.Text = "&Add Print"
        '
        'tabArtshow_Bidders
        '
        Me.tabArtshow_Bidders.AutoScroll = True
        Me.tabArtshow_Bidders.Controls.Add(Me.gBbnames)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel14)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel13)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel12)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel11)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel10)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel9)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel8)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel7)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel6)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel5)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel4)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel3)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel2)
        Me.tabArtshow_Bidders.Controls.Add(Me.zBLabel1)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBcomment)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBagent)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBfanname)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBpiececnt)
        Me.tabArtshow_Bidders.Controls.Add(Me.bBreceipt)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBbidderid)
        Me.tabArtshow_Bidders.Controls.Add(Me.bBaddnew)
        Me.tabArtshow_Bidders.Controls.Add(Me.bBupdate)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBemail)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBphone)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBcountry)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBzip)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBstate)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBcity)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBaddress2)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBaddress1)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBfirstname)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBlastname)
        Me.tabArtshow_Bidders.Controls.Add(Me.bBcheckout)
        Me.tabArtshow_Bidders.Controls.Add(Me.tBsearch)
        Me.tabArtshow_Bidders.Location = New System.Drawing.Point(4, 4)
        Me.tabArtshow_Bidders.Name = "tabArtshow_Bidders"
        Me.tabArtshow_Bidders.Size = New System.Drawing.Size(963, 662)
        Me.tabArtshow_Bidders.TabIndex = 4
        Me.tabArtshow_Bidders.Text = "Bidders"
        '
        'gBbnames
        '
        Me.gBbnames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gBbnames.CaptionVisible = False
        Me.gBbnames.DataMember = ""
        Me.gBbnames.DataSource = Me.dvBidderNames
        Me.gBbnames.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gBbnames.Location = New System.Drawing.Point(8, 8)
        Me.gBbnames.Name = "gBbnames"
        Me.gBbnames.RowHeaderWidth = 15
        Me.gBbnames.Size = New System.Drawing.Size(296, 592)
        Me.gBbnames.TabIndex = 123
        Me.gBbnames.TabStop = False
        '
        'dvBidderNames
        '
        Me.dvBidderNames.AllowDelete = False
        Me.dvBidderNames.AllowEdit = False
        Me.dvBidderNames.AllowNew = False
        Me.dvBidderNames.Sort = "lastname"
        Me.dvBidderNames.Table = Me.dsArtshow.BidderNames
        '
        'zBLabel14
        '
        Me.zBLabel14.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel14.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel14.Location = New System.Drawing.Point(336, 560)
        Me.zBLabel14.Name = "zBLabel14"
        Me.zBLabel14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel14.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel14.TabIndex = 23
        Me.zBLabel14.Text = "Comment:"
        Me.zBLabel14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zBLabel13
        '
        Me.zBLabel13.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel13.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel13.Location = New System.Drawing.Point(336, 520)
        Me.zBLabel13.Name = "zBLabel13"
        Me.zBLabel13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel13.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel13.TabIndex = 21
        Me.zBLabel13.Text = "Agent:"
        Me.zBLabel13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zBLabel12
        '
        Me.zBLabel12.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel12.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel12.Location = New System.Drawing.Point(336, 160)
        Me.zBLabel12.Name = "zBLabel12"
        Me.zBLabel12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel12.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel12.TabIndex = 4
        Me.zBLabel12.Text = "Fan Name:"
        Me.zBLabel12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zBLabel11
        '
        Me.zBLabel11.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel11.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel11.Location = New System.Drawing.Point(560, 40)
        Me.zBLabel11.Name = "zBLabel11"
        Me.zBLabel11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel11.Size = New System.Drawing.Size(73, 17)
        Me.zBLabel11.TabIndex = 102
        Me.zBLabel11.Text = "Pieces:"
        Me.zBLabel11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zBLabel10
        '
        Me.zBLabel10.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel10.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel10.Location = New System.Drawing.Point(336, 40)
        Me.zBLabel10.Name = "zBLabel10"
        Me.zBLabel10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel10.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel10.TabIndex = 103
        Me.zBLabel10.Text = "Bidder ID:"
        Me.zBLabel10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zBLabel9
        '
        Me.zBLabel9.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel9.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel9.Location = New System.Drawing.Point(336, 480)
        Me.zBLabel9.Name = "zBLabel9"
        Me.zBLabel9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel9.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel9.TabIndex = 19
        Me.zBLabel9.Text = "E-Mail:"
        Me.zBLabel9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zBLabel8
        '
        Me.zBLabel8.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel8.Location = New System.Drawing.Point(336, 440)
        Me.zBLabel8.Name = "zBLabel8"
        Me.zBLabel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zBLabel8.Size = New System.Drawing.Size(107, 17)
        Me.zBLabel8.TabIndex = 17
        Me.zBLabel8.Text = "Phone:"
        Me.zBLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zBLabel7
        '
        Me.zBLabel7.BackColor = System.Drawing.SystemColors.Control
        Me.zBLabel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.zBLabel7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zBLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zBLabel7.Location = New System.Drawing.Point(336, 400)
        Me.zBLabel7.Name = "zBLabel7"
        Me.zBLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
End Class
