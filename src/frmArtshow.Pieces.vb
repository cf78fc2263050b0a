' Runs the pieces page of the art show form: a grid of artists in the show (gPsnames) drives a
' grid of that artist's pieces (gPpieces), both bound through data views to tables of dsArtshow
' that data adapters fill from SQL Server. Moving to another artist, by clicking or by typing in
' the search box, first saves pending piece edits through UpdateArtistPieces and then reloads the
' pieces through UpdatePGrid, which unbinds and rebinds the grid around each Fill. Every database
' call uses the same loop of up to five attempts, retrying only errors of severity class 20 and
' above. UpdateArtistPieces stores the highlighted artist's names in sCurrentArtistLast/First so
' that LoadArtistPieces can find that artist again, and bPInUpdate stops saves from nesting. The
' buttons add a piece seeded from the highest-numbered piece, and build control sheets, bid sheets
' or the auction list; Shift shows a report on screen instead of printing it, and Alt covers all
' artists.
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Builds the table styles for both grids and loads the piece states and artist names. With
    ''' bInit True it also adds the names style and attaches the search box handler; calls with
    ''' bInit False skip both, so the handler is attached only once. The pieces style is rebuilt on
    ''' every call because its columns depend on the pShow* settings.
    ''' </summary>
    Private Sub InitPiecesPage(ByVal bInit As Boolean)

        Dim cboColumn As DataGridComboBoxColumn
        Dim txttablestyle As DataGridTableStyle
        Dim textcolumn As DataGridTextBoxColumn

        'Create a DataGridTableStyle object named ArtistShowNames.
        If bInit Then
            ' Grid columns are read by index elsewhere in this class, so the order of this style
            ' matters: 0 is the artist id, 1 the first name, 2 the last name.
            txttablestyle = New DataGridTableStyle()
            txttablestyle.MappingName = "ArtistShowNames"
            txttablestyle.RowHeaderWidth = 15
            txttablestyle.GridLineColor = SystemColors.ControlDarkDark

            'Create a dataColumnstyle object named artistid.
            textcolumn = New DataGridTextBoxColumn()
            textcolumn.MappingName = "artistid"
            textcolumn.HeaderText = "Artist ID"
            textcolumn.Width = 50
            txttablestyle.GridColumnStyles.Add(textcolumn)

            'Create a dataColumnstyle object named firstname.
            textcolumn = New DataGridTextBoxColumn()
            textcolumn.MappingName = "firstname"
            textcolumn.HeaderText = "First Name"
            textcolumn.Width = 100
            textcolumn.NullText = ""
            txttablestyle.GridColumnStyles.Add(textcolumn)

            'Create a dataColumnstyle object named lastname.
            textcolumn = New DataGridTextBoxColumn()
            textcolumn.MappingName = "lastname"
            textcolumn.HeaderText = "Last Name"
            textcolumn.Width = 100
            textcolumn.NullText = ""
            txttablestyle.GridColumnStyles.Add(textcolumn)

            gPsnames.TableStyles.Add(txttablestyle)

            ' the search textbox
            AddHandler tPsearch.TextChanged, AddressOf tPsearch_TextChanged
        End If

        ' Column 0 of this style must stay pieceno, because GetArtistID's sibling lookups,
        ' bPaddpiece_Click and tcPbuyer_ColumnChanging read the piece number from column 0 of
        ' gPpieces.
        txttablestyle = New DataGridTableStyle()
        txttablestyle.MappingName = "ArtistPieces"
        txttablestyle.RowHeaderWidth = 20
        txttablestyle.GridLineColor = SystemColors.ControlDarkDark

        'Create a dataColumnstyle object named PieceNo.
        textcolumn = New DataGridTextBoxColumn()
        textcolumn.MappingName = "pieceno"
        textcolumn.HeaderText = "#"
        textcolumn.Width = 20
        textcolumn.Alignment = HorizontalAlignment.Right
        textcolumn.ReadOnly = True
        txttablestyle.GridColumnStyles.Add(textcolumn)

        'Create a dataColumnstyle object named Description.
        textcolumn = New DataGridTextBoxColumn()
        textcolumn.MappingName = "description"
        textcolumn.HeaderText = "Title"
        textcolumn.Width = 170

        ' Title takes the width of every column that is hidden, so the total width stays the same.
        ' With all three hidden it is 170 + 150 + 70 + 50 = 440; with only medium hidden it is
        ' 320. The 70 matches the two 35-wide print columns.
        If (Not pShowMedium) Then textcolumn.Width += 150
        If (Not pShowPrintInfo) Then textcolumn.Width += 70
        If (Not pShowQuicksale) Then textcolumn.Width += 50
        textcolumn.NullText = ""
        txttablestyle.GridColumnStyles.Add(textcolumn)

        If (pShowMedium) Then
            'Create a dataColumnstyle object named Medium
            textcolumn = New DataGridTextBoxColumn()
            textcolumn.MappingName = "medium"
            textcolumn.HeaderText = "Medium"
            textcolumn.Width = 150
            textcolumn.NullText = ""
            txttablestyle.GridColumnStyles.Add(textcolumn)
        End If

        If (pShowPrintInfo) Then
            'Create a dataColumnstyle object named PrintNo
            textcolumn = New DataGridTextBoxColumn()
            textcolumn.MappingName = "printno"
            textcolumn.HeaderText = "Prt #"
            textcolumn.Width = 35
            textcolumn.Alignment = HorizontalAlignment.Right
            textcolumn.NullText = ""
            txttablestyle.GridColumnStyles.Add(textcolumn)

            'Create a dataColumnstyle object named PrintRun
            textcolumn = New DataGridTextBoxColumn()
            textcolumn.MappingName = "printrun"
            textcolumn.HeaderText = "Run #"
            textcolumn.Width = 35
            textcolumn.Alignment = HorizontalAlignment.Right
            textcolumn.NullText = ""
            txttablestyle.GridColumnStyles.Add(textcolumn)
        End If

        'Create a dataColumnstyle object named MinBid.
        textcolumn = New DataGridTextBoxColumn()
        textcolumn.MappingName = "minbid"
        textcolumn.HeaderText = "Min Bid"
        textcolumn.Width = 50
        textcolumn.Alignment = HorizontalAlignment.Right
        textcolumn.NullText = ""
        ' "c00" shows the value as currency with no decimals. The TextChanged handler removes a
        ' leading "$" from the edit box so the text can be stored back into the numeric column.
        textcolumn.Format = "c00"
        AddHandler textcolumn.TextBox.TextChanged, AddressOf tcPcurrency_TextChanged
        txttablestyle.GridColumnStyles.Add(textcolumn)

        If (pShowQuicksale) Then
            'Create a dataColumnstyle object named QuickSale.
            textcolumn = New DataGridTextBoxColumn()
            textcolumn.MappingName = "quicksale"
            textcolumn.HeaderText = "QSale"
            textcolumn.Width = 50
            textcolumn.Alignment = HorizontalAlignment.Right
            textcolumn.NullText = ""
            textcolumn.Format = "c00"
            AddHandler textcolumn.TextBox.TextChanged, AddressOf tcPcurrency_TextChanged
            txttablestyle.GridColumnStyles.Add(textcolumn)
        End If

        'Create a dataColumnstyle object named AfterAuction.
        textcolumn = New DataGridTextBoxColumn()
        ' A visible after-auction setting shows an editable price. Otherwise the grid shows a
        ' Yes/No combo on the minafterauction flag, with yesnoid values taken from the YesNo
        ' table.
        If (pShowAfterAuction) Then
            textcolumn.MappingName = "afterauction"
            textcolumn.HeaderText = "Aft Auc"
            textcolumn.Width = 50
            textcolumn.Alignment = HorizontalAlignment.Right
            textcolumn.NullText = ""
            textcolumn.Format = "c00"
            AddHandler textcolumn.TextBox.TextChanged, AddressOf tcPcurrency_TextChanged
            txttablestyle.GridColumnStyles.Add(textcolumn)
        Else
            cboColumn = New DataGridComboBoxColumn()
            cboColumn.MappingName = "minafterauction"
            cboColumn.HeaderText = "After Auc"
            cboColumn.Width = 50
            cboColumn.ColumnComboBox.DataSource = dsArtshow.YesNo.DefaultView
            cboColumn.ColumnComboBox.DisplayMember = "yesnodesc"
            cboColumn.ColumnComboBox.ValueMember = "yesnoid"
            txttablestyle.GridColumnStyles.Add(cboColumn)
        End If

        'Create a ComboBoxColumnstyle object named PieceState
        cboColumn = New DataGridComboBoxColumn()
        cboColumn.MappingName = "state"
        cboColumn.HeaderText = "State"
        cboColumn.Width = 80
        cboColumn.ColumnComboBox.DataSource = dsArtshow.PieceStates.DefaultView
        cboColumn.ColumnComboBox.DisplayMember = "pstatename"
        cboColumn.ColumnComboBox.ValueMember = "pstateid"

        ' Rows are made as tall as the combo box so the State combo fits inside a row while it is
        ' being edited.
        txttablestyle.PreferredRowHeight = cboColumn.ColumnComboBox.Height
        txttablestyle.GridColumnStyles.Add(cboColumn)

        'Create a dataColumnstyle object named BuyerId.
        textcolumn = New DataGridTextBoxColumn()
        textcolumn.MappingName = "buyerid"
        textcolumn.HeaderText = "Buyer"
        textcolumn.Width = 50
        textcolumn.NullText = ""
        ' The handler is on the table, not on this column object, so it would be added again on
        ' every call. Removing it first keeps a single subscription however many times this method
        ' runs.
        RemoveHandler dsArtshow.ArtistPieces.ColumnChanging, AddressOf tcPbuyer_ColumnChanging
        AddHandler dsArtshow.ArtistPieces.ColumnChanging, AddressOf tcPbuyer_ColumnChanging
        txttablestyle.GridColumnStyles.Add(textcolumn)

        'Create a dataColumnstyle object named Sold.
        textcolumn = New DataGridTextBoxColumn()
        textcolumn.MappingName = "sold"
        textcolumn.HeaderText = "Sold At"
        textcolumn.Width = 50
        textcolumn.Alignment = HorizontalAlignment.Right
        textcolumn.NullText = ""
        textcolumn.Format = "c00"
        AddHandler textcolumn.TextBox.TextChanged, AddressOf tcPcurrency_TextChanged
        txttablestyle.GridColumnStyles.Add(textcolumn)

        'Create a dataColumnstyle object named AuctionSeq.
        textcolumn = New DataGridTextBoxColumn()
        textcolumn.MappingName = "auctionseq"
        textcolumn.HeaderText = "A Seq"
        textcolumn.Width = 50
        textcolumn.Alignment = HorizontalAlignment.Right
        textcolumn.NullText = ""
        txttablestyle.GridColumnStyles.Add(textcolumn)

        ' An ArgumentException from Clear is ignored so the new style is still added below.
        Try
            gPpieces.TableStyles.Clear()
        Catch e As System.ArgumentException

        End Try
        gPpieces.TableStyles.Add(txttablestyle)

        ' Whether rows may be deleted from the pieces grid follows the pAllowDeletePiece setting.
        dvArtistPieces.AllowDelete = pAllowDeletePiece

        ' Load the data for the first time
        Dim iCount As Integer

        ' Up to five attempts. An error below severity class 20, or any error on the fifth
        ' attempt, is shown and ends the loop. Class 20 and above is retried after clearing the
        ' tables again. PieceStates feeds the State combo column.
        For iCount = 1 To 5

            Try

                dsArtshow.PieceStates.Clear()
                daPieceStates.Fill(dsArtshow.PieceStates)

                dsArtshow.ArtistShowNames.Clear()
                ' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
                gPsnames.DataSource = Nothing
                daArtistShowNames.Fill(dsArtshow.ArtistShowNames)

                Exit For

            Catch e As SqlClient.SqlException

                If e.Class < 20 Or iCount = 5 Then
                    MsgBox("Caught exception: " + e.Message + vbCrLf + e.StackTrace)
                    Exit For
                End If

            End Try
        Next
        ' The names grid is bound again whether the load succeeded or not.
        gPsnames.DataSource = dvArtistShowNames

    End Sub
    ''' <summary>
    ''' Refills the artist list, then reloads the pieces of whichever artist the grid now points at.
    ''' Unless the form is initializing, it also moves back to the artist that UpdateArtistPieces
    ''' last saved, using FindPieceArtist with the stored last and first names.
    ''' </summary>
    Private Sub LoadArtistPieces()
        Dim iCount As Integer
        ' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
        gPsnames.DataSource = Nothing

        For iCount = 1 To 5
            Try
                daArtistShowNames.Fill(dsArtshow.ArtistShowNames)
                Exit For
            Catch e As SqlClient.SqlException
                If e.Class < 20 Or iCount = 5 Then
                    MsgBox("Caught exception: " + e.Message + vbCrLf + e.StackTrace)
                    Exit For
                End If
            End Try
        Next
        gPsnames.DataSource = dvArtistShowNames

        ' The count check keeps an empty list from reaching the indexer. Column 0 holds the artist
        ' id.
        If gPsnames.CurrentRowIndex >= 0 And gPsnames.BindingContext(gPsnames.DataSource, gPsnames.DataMember).Count > 0 Then
            UpdatePGrid(gPsnames(gPsnames.CurrentRowIndex, 0))
            gPsnames.Select(gPsnames.CurrentRowIndex)
        End If

        If Not bInitializing Then FindPieceArtist(sCurrentArtistLast, sCurrentArtistFirst)
    End Sub
    ''' <summary>
    ''' Saves edits from the pieces grid to the database and then records the highlighted artist's
    ''' names. Because bPInUpdate returns at once, a nested call does nothing at all, not even the
    ''' name capture; the flag is cleared in Finally so a failure does not leave saves blocked.
    ''' </summary>
    Private Sub UpdateArtistPieces()
        If bPInUpdate Then Exit Sub
        Try
            bPInUpdate = True

            Dim cm As CurrencyManager
            Dim iRowsChanged As Integer
            Dim iCount As Integer

            For iCount = 1 To 5
                Try

                    ' EndCurrentEdit commits the cell being edited into the row. Without it the
                    ' edit would still be in progress and Update would not send it.
                    cm = CType(Me.BindingContext.Item(dsArtshow, "ArtistPieces"), CurrencyManager)
                    cm.EndCurrentEdit()

                    ' Update sends only added, changed and deleted rows of ArtistPieces. Clearing
                    ' tPmessage removes any leftover bidder message from tcPbuyer_ColumnChanging.
                    iRowsChanged = daArtistPieces.Update(dsArtshow.ArtistPieces)

                    tPmessage.Text = ""

                    Exit For

                Catch e As SqlClient.SqlException

                    ' Same retry rule as in InitPiecesPage: class below 20, or the fifth failure,
                    ' is shown and stops the loop.
                    If e.Class < 20 Or iCount = 5 Then
                        MsgBox("Caught exception: " + e.Message + vbCrLf + e.StackTrace)
                        Exit For
                    End If

                End Try
            Next

        Catch e As DataException
            MsgBox("Update Failed: " & e.Message)
        Finally
            bPInUpdate = False
        End Try

        ' save off the highlighted ArtistLast
        If Not bInitializing Then
            ' With no current row both names become empty. Columns 2 and 1 are the last and first
            ' name, and a DBNull cell is stored as an empty string so FindPieceArtist can compare
            ' it later.
            If (gPsnames.CurrentRowIndex < 0 Or gPsnames.BindingContext(gPsnames.DataSource, gPsnames.DataMember).Count = 0) Then
                sCurrentArtistLast = ""
                sCurrentArtistFirst = ""
            Else
                If (gPsnames.Item(gPsnames.CurrentRowIndex, 2).GetType() Is GetType(DBNull)) Then
                    sCurrentArtistLast = ""
                Else
                    sCurrentArtistLast = gPsnames.Item(gPsnames.CurrentRowIndex, 2)
                End If

                If (gPsnames.Item(gPsnames.CurrentRowIndex, 1).GetType() Is GetType(DBNull)) Then
                    sCurrentArtistFirst = ""
                Else
                    sCurrentArtistFirst = gPsnames.Item(gPsnames.CurrentRowIndex, 1)
                End If
            End If
        End If

    End Sub

    Private Sub bPupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bPupdate.Click
        UpdateArtistPieces()
    End Sub

	''' <summary>
	''' Adds a piece for the current artist numbered one above the highest piece number among rows
	''' that are not deleted. For example, pieces 1, 3 and 2 give maxp 3 and drMaxi the row of piece
	''' 3, so the new piece is 4. Defaults are state "D" and no after-auction minimum ("N").
	''' </summary>
	Private Sub bPaddpiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles bPaddpiece.Click
		Dim aid As String = GetArtistID()  'id of artist current has focus
		Dim r, newp As Integer
		Dim maxp As Integer = 0
		Dim drMaxi As dsArtshow.ArtistPiecesRow = Nothing
		For Each p As dsArtshow.ArtistPiecesRow In Me.dsArtshow.ArtistPieces
			If p.RowState = DataRowState.Deleted Then Continue For
			maxp = Math.Max(maxp, p.pieceno)
			' A row equal to the running maximum replaces drMaxi, so among equal numbers the last
			' one seen wins.
			If maxp = p.pieceno Then
				drMaxi = p
			End If
		Next
		newp = maxp + 1

		' add row
		Dim nr As dsArtshow.ArtistPiecesRow = Me.dsArtshow.ArtistPieces.NewRow
		nr.artistid = aid
		nr.pieceno = newp
		nr.description = ""
		nr.SetmediumNull()
		nr.SetprintnoNull()
		nr.SetprintrunNull()
		nr.SetminbidNull()
		nr.SetquicksaleNull()
		nr.SetafterauctionNull()
		nr.minafterauction = "N"
		nr.state = "D"
		nr.SetbuyeridNull()
		nr.SetsoldNull()
		nr.SetauctionseqNull()

		' With no live rows maxp stays 0 and newp is 1, and drMaxi may be Nothing, so copying is
		' skipped. Otherwise medium, print numbers, prices, the after-auction flag and state are
		' copied from the highest-numbered piece. Buyer, sold price and auction sequence are not
		' copied.
		If newp <> 1 Then
			If Not drMaxi.IsmediumNull Then nr.medium = drMaxi.medium
			If Not drMaxi.IsprintnoNull Then nr.printno = drMaxi.printno
			If Not drMaxi.IsprintrunNull Then nr.printrun = drMaxi.printrun
			If Not drMaxi.IsminbidNull Then nr.minbid = drMaxi.minbid
			If Not drMaxi.IsquicksaleNull Then nr.quicksale = drMaxi.quicksale
			If Not drMaxi.IsafterauctionNull Then nr.afterauction = drMaxi.afterauction
			nr.minafterauction = drMaxi.minafterauction
			nr.state = drMaxi.state
		End If

		' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
		gPpieces.DataSource = Nothing
		Me.dsArtshow.ArtistPieces.AddArtistPiecesRow(nr)
		gPpieces.DataSource = dvArtistPieces

		' make row current, rows may be resorted in grid
		For r = 0 To dvArtistPieces.Count - 1
			' The grid may sort the new row anywhere, so each row's piece number in column 0 is
			' compared. Column 1 makes Title the current cell, ready for typing.
			If gPpieces.Item(r, 0) = newp Then gPpieces.CurrentCell = New DataGridCell(r, 1)
		Next r
	End Sub
	
	''' <summary>
	''' Opens the checkout dialog for the current artist on the shared connection and reloads that
	''' artist's pieces only if it returns OK. The form is disposed after ShowDialog because a modal
	''' form is not disposed on close.
	''' </summary>
	Private Sub bPcheckout_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles bPcheckout.Click
		Dim aid As String
		aid = GetArtistID()

		Dim fc As New frmArtistCheckout
		fc.pArtistID = aid
		fc.pArtshowConnection = cnArtshow
		Dim cmdResult As Integer = fc.ShowDialog(Me)
		If cmdResult = DialogResult.OK Then UpdatePGrid(aid)
		fc.Dispose()
	End Sub
	
	Private Sub bPcontrolsheet_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles bPcontrolsheet.Click
		Dim aid As String
		' Modifier keys are read once, at the click, and tested bitwise. Alt selects every artist
		' by passing "%" as the artist parameter, after a confirmation; Shift shows the report
		' instead of printing it.
		Dim km As System.Windows.Forms.Keys = System.Windows.Forms.Control.ModifierKeys
		If km And Keys.Alt Then
			If MsgBox("Are you sure you want print all Control Sheets?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
			aid = "%"
		Else
			aid = GetArtistID()
		End If
		Dim ds As New dsReportData
		' Up to five attempts. Errors below severity class 20 are reported and not retried. Class
		' 20 and above are retried silently, each attempt from empty tables. The fifth failure is
		' reported too, and after a reported error no report is built.
		For tryNbr As Integer = 1 To 5
			Try
				daArtistControl.SelectCommand.Parameters(1).Value = aid
				' pass commissionrate to storeproc
				daArtistControl.SelectCommand.Parameters(2).Value = pCommission
				daArtistControl.SelectCommand.Parameters(3).Value = pPrintshopCommission
				ds.Clear()
				daArtistControl.Fill(ds.ArtistControl)
				daArtistControlDetail.SelectCommand.Parameters(0).Value = aid
				daArtistControlDetail.Fill(ds.ArtistControlDetail)
			Catch SqlE As SqlClient.SqlException
				If SqlE.Class < 20 Or tryNbr = 5 Then
					MsgBox("Caught exception: " + SqlE.Message + vbCrLf + SqlE.StackTrace)
					Exit Sub
				End If
				Continue For
			End Try
			Exit For
		Next
		Dim ct As New crArtistControl
		ct.SetDataSource(ds)
		ct.SetParameterValue("conname", pConName)
		ct.SetParameterValue("commissionrate", Format(pCommission, "0%"))
		ct.SetParameterValue("showqsale", pShowQuicksale)
		ct.SetParameterValue("showafterauction", pShowAfterAuction)
		ct.SetParameterValue("showprintshop", pShowPrintshop)
		ct.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
		If km And Keys.Shift Then
			Dim rptform As New frmReportViewer
			' The viewer opens with this form's size and position. The group tree is shown only
			' for all artists, where there are several to navigate.
			rptform.Size = Size
			rptform.DesktopLocation = DesktopLocation
			If km And Keys.Alt Then
				rptform.Text = pConName + " - All Control Sheets"
				rptform.rvRptViewer.DisplayGroupTree = True
			Else
				rptform.Text = pConName + " - " + aid + " Control Sheet"
				rptform.rvRptViewer.DisplayGroupTree = False
			End If
			rptform.rvRptViewer.ReportSource = ct
			rptform.Show()
		Else
			' Printing without Shift prints pNumPrintControls copies, uncollated, across all
			' pages.
			ct.PrintToPrinter(pNumPrintControls, False, 0, 0)
		End If
	End Sub
	
	''' <summary>
	''' Same flow as the control sheet for the bid sheet data: Alt for all artists after a
	''' confirmation, Shift to preview, the five-attempt retry, and one printed copy otherwise. Here
	''' the artist is parameter 0.
	''' </summary>
	Private Sub bPbidsheet_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles bPbidsheet.Click
		Dim aid As String
		Dim km As System.Windows.Forms.Keys = System.Windows.Forms.Control.ModifierKeys
		If km And Keys.Alt Then
			If MsgBox("Are you sure you want print all Bid Sheets?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
			aid = "%"
		Else
			aid = GetArtistID()
		End If
		Dim ds As New dsReportData
		' Unlike the control sheet loop, the table is not cleared before a retry.
		For tryNbr As Integer = 1 To 5
			Try
				daBidSheets.SelectCommand.Parameters(0).Value = aid
				daBidSheets.Fill(ds.BidSheets)
			Catch SqlE As SqlClient.SqlException
				If SqlE.Class < 20 Or tryNbr = 5 Then
					MsgBox("Caught exception: " + SqlE.Message + vbCrLf + SqlE.StackTrace)
					Exit Sub
				End If
				Continue For
			End Try
			Exit For
		Next
		Dim bs As New crBidsheet
		bs.SetDataSource(ds)
		bs.SetParameterValue("conname", pConName)
		bs.SetParameterValue("numbids", pNumberBids)
		bs.SetParameterValue("showqsale", pShowQuicksale)
		bs.SetParameterValue("showafterauction", pShowAfterAuction)
		bs.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
		If km And Keys.Shift Then
			Dim rptform As New frmReportViewer
			rptform.Size = Size
			rptform.DesktopLocation = DesktopLocation
			If km And Keys.Alt Then
				rptform.Text = pConName + " - All Bid Sheets"
				rptform.rvRptViewer.DisplayGroupTree = True
			Else
				rptform.Text = pConName + " - " + aid + " Bid Sheets"
				rptform.rvRptViewer.DisplayGroupTree = False
			End If
			rptform.rvRptViewer.ReportSource = bs
			rptform.Show()
		Else
			bs.PrintToPrinter(1, False, 0, 0)
		End If
	End Sub
	
	''' <summary>
	''' Builds the auction list, which takes no artist parameter, so Alt has no effect. Shift
	''' previews it; otherwise one copy is printed.
	''' </summary>
	Private Sub bPauctionlist_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles bPauctionlist.Click
		Dim km As System.Windows.Forms.Keys = System.Windows.Forms.Control.ModifierKeys
		Dim ds As New dsReportData
		For tryNbr As Integer = 1 To 5
			Try
				daAuctionList.Fill(ds.AuctionList)
			Catch SqlE As SqlClient.SqlException
				If SqlE.Class < 20 Or tryNbr = 5 Then
					MsgBox("Caught exception: " + SqlE.Message + vbCrLf + SqlE.StackTrace)
					Exit Sub
				End If
				Continue For
			End Try
			Exit For
		Next

		Dim al As New crAuctionList
		al.SetDataSource(ds)
		al.SetParameterValue("conname", pConName)
		al.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
		If km And Keys.Shift Then
			Dim rptform As New frmReportViewer
			rptform.Size = Size
			rptform.DesktopLocation = DesktopLocation
			rptform.Text = pConName + " - Auction List"
			rptform.rvRptViewer.DisplayGroupTree = False
			rptform.rvRptViewer.ReportSource = al
			rptform.Show()
		Else
			al.PrintToPrinter(1, False, 0, 0)
		End If

	End Sub
	
	''' <summary>
	''' Each change of the search text runs a new search; empty text keeps the current artist. Focus
	''' goes back to the box because the search selects rows in the grids.
	''' </summary>
	Private Sub tPsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs)
		If tPsearch.Text = "" Then Exit Sub
		FindPieceArtist(tPsearch.Text)
		tPsearch.Focus()
	End Sub
	
	''' <summary>
	''' The new artist's id is read before saving. UpdateArtistPieces must run before UpdatePGrid,
	''' because UpdatePGrid clears ArtistPieces and any edits not yet saved for the previous artist
	''' would be lost.
	''' </summary>
	Private Sub gPsnames_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gPsnames.CurrentCellChanged
		Dim rn As Integer = gPsnames.CurrentRowIndex
		Dim aid As String = gPsnames.Item(rn, 0)
		UpdateArtistPieces()
		gPsnames.Select(rn)
		UpdatePGrid(aid)
		gPpieces.Focus()
	End Sub
	
	''' <summary>
	''' Shared by every "c00" column's edit box. Setting Text raises this event again, but the
	''' second pass finds no "$", so it stops after one strip: "$25" becomes "25".
	''' </summary>
	Private Sub tcPcurrency_TextChanged(ByVal sender As Object, ByVal eventArgs As EventArgs)
		Dim tb As DataGridTextBox = sender
		Dim s As String = tb.Text
		If s.Length >= 1 AndAlso s.Substring(0, 1) = "$" Then
			s = s.Substring(1)
			tb.Text = s
		End If
	End Sub
	
	' Mono's DataGrid writes the text of its edit box into the row after the box's Validating (or,
	' with Up/Down, without it), so the buyer is checked as the value reaches the row.
	Private Sub tcPbuyer_ColumnChanging(ByVal eventSender As Object, ByVal eventArgs As DataColumnChangeEventArgs)
		' Runs for every column change in ArtistPieces, so it acts only on buyerid; an empty value
		' clears the buyer without checks.
		Dim aid, s As String
		Dim d As dsArtshow.BidderNamesRow

		If eventArgs.Column.ColumnName <> "buyerid" Then Exit Sub
		s = eventArgs.ProposedValue.ToString()
		If Len(s) = 0 Then Exit Sub
		' Short ids are padded after the first character to five characters. The steps run one
		' after another, but each one lengthens s past the next test, so only one applies: "b12"
		' becomes "b0012", then "B0012" after UCase.
		If Len(s) = 2 Then '  add 000
			s = s.Substring(0, 1) + "000" + s.Substring(1)
		End If
		If Len(s) = 3 Then
			s = s.Substring(0, 1) + "00" + s.Substring(1)
		End If
		If Len(s) = 4 Then
			s = s.Substring(0, 1) + "0" + s.Substring(1)
		End If
		s = UCase(s)
		aid = GetArtistID()
		' The row being edited is found from the current artist and the piece number in column 0
		' of the grid.
		Dim p As dsArtshow.ArtistPiecesRow = Me.dsArtshow.ArtistPieces.FindByartistidpieceno(aid, gPpieces.Item(gPpieces.CurrentRowIndex, 0))
		d = Me.dsArtshow.BidderNames.FindBybidderid(s)
		If d Is Nothing Then
			tPmessage.Text = "Bidder " + s + " not found."
			' The row keeps the buyer it had.
			eventArgs.ProposedValue = p("buyerid")
		Else
			If d.IsfirstnameNull Then
				tPmessage.Text = s + ": " + d.lastname
			Else
				tPmessage.Text = s + ": " + d.firstname + " " + d.lastname
			End If
			eventArgs.ProposedValue = s
			' A known buyer shows the bidder's name, moves a piece in state "D" to "S", and fills
			' an empty sold price from the minimum bid when there is one.
			If p.state = "D" Then p.state = "S"
			If p.IssoldNull AndAlso Not p.IsminbidNull Then p.sold = p.minbid
		End If
	End Sub

	''' <summary>
	''' Selects the artist matching the search text. If the second character is a digit, the text is
	''' an artist id and is matched on column 0. Otherwise it is a last name matched on column 2,
	''' with the first name deciding between equal last names. Without an exact match it picks the
	''' nearest name that sorts after the text.
	''' </summary>
	Private Sub FindPieceArtist(ByVal lastname As String, Optional ByVal firstname As String = "")
		' find artist for name passed, select the artist row for this app
		Dim foundrow As Integer = -1
		' "ZZZZZ" is the starting upper bound, so a value that sorts after it is never chosen as
		' nearest.
		Dim nearestname As String = "ZZZZZ"
		Dim searchcol As Integer = 2
		Dim searchfor As String = lastname.ToUpper
		Dim firstupper As String = firstname.ToUpper
		' Ids are padded after the first character to four characters: "A1" becomes "A001" and
		' "A12" becomes "A012". Four or more characters are left as typed.
		If searchfor.Length > 1 AndAlso Char.IsDigit(searchfor.Chars(1)) Then
			If searchfor.Length = 2 Then '  add 000
				searchfor = searchfor.Substring(0, 1) + "00" + searchfor.Substring(1)
			ElseIf searchfor.Length = 3 Then
				searchfor = searchfor.Substring(0, 1) + "0" + searchfor.Substring(1)
			End If
			searchcol = 0
		End If
		For r As Integer = 0 To gPsnames.BindingContext(Me.dsArtshow.ArtistShowNames).Count - 1
			If gPsnames.Item(r, searchcol).GetType IsNot GetType(System.DBNull) AndAlso gPsnames.Item(r, searchcol).ToUpper = searchfor Then
				nearestname = gPsnames.Item(r, searchcol).ToUpper
				If searchcol = 0 Then
					foundrow = r
					Exit For	'	exit loop if id = name
				ElseIf gPsnames.Item(r, 1).GetType Is GetType(System.DBNull) Then	' no first name, use if first desired is null
					If firstupper.Length = 0 Then
						foundrow = r
						Exit For
					End If
				Else
					If gPsnames.Item(r, 1).ToUpper = firstupper Then	' exact match multiple name
						foundrow = r
						Exit For
					ElseIf foundrow = -1 And gPsnames.Item(r, 1).ToUpper > firstupper Then	' append matching value
						foundrow = r	' use > match
					End If
				End If
			End If
			' Tracks the smallest value that sorts after the search text, so partial input lands
			' on the next name. Once an exact last-name match sets nearestname to the search text, no
			' greater name can replace it.
			If gPsnames.Item(r, searchcol).ToUpper > searchfor Then
				If nearestname > gPsnames.Item(r, searchcol).ToUpper Then
					nearestname = gPsnames.Item(r, searchcol).ToUpper
					foundrow = r
				End If
			End If
		Next
		If foundrow >= 0 Then
			' Pending piece edits are saved before the selection moves, for the same reason as in
			' gPsnames_CurrentCellChanged.
			UpdateArtistPieces()
			gPsnames.UnSelect(gPsnames.CurrentRowIndex)
			gPsnames.CurrentRowIndex = foundrow
			gPsnames.Select(foundrow)
			UpdatePGrid(gPsnames.Item(foundrow, 0))
		End If

	End Sub

	''' <summary>
	''' Returns the id in column 0 of the current names row; callers expect the grid to have a
	''' current row.
	''' </summary>
	Private Function GetArtistID() As String
		Return gPsnames.Item(gPsnames.CurrentRowIndex, 0)
	End Function
	
	''' <summary>
	''' Replaces ArtistPieces with the pieces of the given artist, using the five-attempt retry. The
	''' Clear inside the loop makes each attempt start from an empty table, and the grid is bound
	''' again after the loop whatever its outcome.
	''' </summary>
	Private Sub UpdatePGrid(ByRef artistid As String)
		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them.
		Me.dsArtshow.ArtistPieces.Clear()
		' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
		gPpieces.DataSource = Nothing
		For tryNbr As Integer = 1 To 5
			Try
				Me.dsArtshow.ArtistPieces.Clear()
				daArtistPieces.SelectCommand.Parameters(0).Value = artistid
				daArtistPieces.Fill(Me.dsArtshow.ArtistPieces)
			Catch SqlE As SqlClient.SqlException
				If SqlE.Class < 20 Or tryNbr = 5 Then
					MsgBox("Caught exception: " + SqlE.Message + vbCrLf + SqlE.StackTrace)
					Exit For
				End If
				Continue For
			End Try
			Exit For
		Next
		gPpieces.DataSource = dvArtistPieces
	End Sub
End Class
