Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form
	
	
	Private Sub bPaddpiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles bPaddpiece.Click
		Dim aid As String = GetArtistID()  'id of artist current has focus
		Dim r, newp As Integer
		Dim maxp As Integer = 0
		Dim drMaxi As dsArtshow.ArtistPiecesRow = Nothing
		' Ends with drMaxi on the row holding the highest piece number. New pieces copy its
		' settings.
		For Each p As dsArtshow.ArtistPiecesRow In Me.dsArtshow.ArtistPieces
			If p.RowState = DataRowState.Deleted Then Continue For
			maxp = Math.Max(maxp, p.pieceno)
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

		' newp is 1 when the table is empty or no piece number is above zero. drMaxi is Nothing in
		' the first case, so the copy is skipped.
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
			If gPpieces.Item(r, 0) = newp Then gPpieces.CurrentCell = New DataGridCell(r, 1)
		Next r
	End Sub
	
	Private Sub bPcheckout_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles bPcheckout.Click
		Dim aid As String
		aid = GetArtistID()

		Dim fc As New frmArtistCheckout
		fc.pArtistID = aid
		fc.pArtshowConnection = cnArtshow
		Dim cmdResult As Integer = fc.ShowDialog(Me)
		' Pieces are reloaded only when checkout ends with OK.
		If cmdResult = DialogResult.OK Then UpdatePGrid(aid)
		fc.Dispose()
	End Sub
	
	Private Sub bPcontrolsheet_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles bPcontrolsheet.Click
		Dim aid As String
		Dim km As System.Windows.Forms.Keys = System.Windows.Forms.Control.ModifierKeys
		' Alt prints every artist, using "%" as the artist ID. Shift previews instead of printing.
		' The modifier state is read once so the confirmation box cannot change it.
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
		' Formats the rate as a whole percent, e.g. 0.15 gives "15%".
		ct.SetParameterValue("commissionrate", Format(pCommission, "0%"))
		ct.SetParameterValue("showqsale", pShowQuicksale)
		ct.SetParameterValue("showafterauction", pShowAfterAuction)
		ct.SetParameterValue("showprintshop", pShowPrintshop)
		ct.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
		If km And Keys.Shift Then
			Dim rptfrom As New frmReportViewer
			rptfrom.Size = Size
			rptfrom.DesktopLocation = DesktopLocation
			If km And Keys.Alt Then
				rptfrom.Text = pConName + " - All Control Sheets"
				rptfrom.rvRptViewer.DisplayGroupTree = True
			Else
				rptfrom.Text = pConName + " - " + aid + " Control Sheet"
				rptfrom.rvRptViewer.DisplayGroupTree = False
			End If
			rptfrom.rvRptViewer.ReportSource = ct
			rptfrom.Show()
		Else
			' Prints pNumPrintControls copies of each control sheet.
			ct.PrintToPrinter(pNumPrintControls, False, 0, 0)
		End If
	End Sub
	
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
			Dim rptfrom As New frmReportViewer
			rptfrom.Size = Size
			rptfrom.DesktopLocation = DesktopLocation
			If km And Keys.Alt Then
				rptfrom.Text = pConName + " - All Bid Sheets"
				rptfrom.rvRptViewer.DisplayGroupTree = True
			Else
				rptfrom.Text = pConName + " - " + aid + " Bid Sheets"
				rptfrom.rvRptViewer.DisplayGroupTree = False
			End If
			rptfrom.rvRptViewer.ReportSource = bs
			rptfrom.Show()
		Else
			bs.PrintToPrinter(1, False, 0, 0)
		End If
	End Sub
	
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
			Dim rptfrom As New frmReportViewer
			rptfrom.Size = Size
			rptfrom.DesktopLocation = DesktopLocation
			rptfrom.Text = pConName + " - Auction List"
			rptfrom.rvRptViewer.DisplayGroupTree = False
			rptfrom.rvRptViewer.ReportSource = al
			rptfrom.Show()
		Else
			al.PrintToPrinter(1, False, 0, 0)
		End If

	End Sub
	
	Private Sub tPsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs)
		If tPsearch.Text = "" Then Exit Sub
		FindPieceArtist(tPsearch.Text)
		' Setting CurrentRowIndex in FindPieceArtist fires gPsnames_CurrentCellChanged, which
		' moves focus to the pieces grid. This pulls focus back so typing can continue.
		tPsearch.Focus()
	End Sub
	
	Private Sub gPsnames_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gPsnames.CurrentCellChanged
		Dim rn As Integer = gPsnames.CurrentRowIndex
		Dim aid As String = gPsnames.Item(rn, 0)
		UpdateArtistPieces()
		' UpdateArtistPieces runs before the pieces grid is reloaded. The artist row is selected
		' again after that call.
		gPsnames.Select(rn)
		UpdatePGrid(aid)
		gPpieces.Focus()
	End Sub
	
	Private Sub tcPcurrency_TextChanged(ByVal sender As Object, ByVal eventArgs As EventArgs)
		Dim tb As DataGridTextBox = sender
		Dim s As String = tb.Text
		' Strips one leading "$" that the "c00" format puts in front of price cells when editing
		' starts. Writing Text raises this event again, but the next pass finds no "$" and stops.
		If s.Length >= 1 AndAlso s.Substring(0, 1) = "$" Then
			s = s.Substring(1)
			tb.Text = s
		End If
	End Sub
	
	' Mono's DataGrid writes the text of its edit box into the row after the box's Validating (or,
	' with Up/Down, without it), so the buyer is checked as the value reaches the row.
	Private Sub tcPbuyer_ColumnChanging(ByVal eventSender As Object, ByVal eventArgs As DataColumnChangeEventArgs)
		Dim aid, s As String
		Dim d As dsArtshow.BidderNamesRow

		If eventArgs.Column.ColumnName <> "buyerid" Then Exit Sub
		s = eventArgs.ProposedValue.ToString()
		If Len(s) = 0 Then Exit Sub
		' Bidder IDs are padded to five characters by inserting zeros after the first character,
		' e.g. "A7" becomes "A0007" and "A123" becomes "A0123". This happens before upper-casing
		' and before the key lookup.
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
			' Assigning a buyer moves a piece from state "D" to "S". Sold defaults to the minimum
			' bid only when no price was entered.
			If p.state = "D" Then p.state = "S"
			If p.IssoldNull AndAlso Not p.IsminbidNull Then p.sold = p.minbid
		End If
	End Sub

	Private Sub FindPieceArtist(ByVal lastname As String, Optional ByVal firstname As String = "")
		' find artist for name passed, select the artist row for this app
		Dim lowMaxmatch As Integer = 0
		Dim maxmatch As Integer = -1
		Dim maxvalue As String = "ZZZZZ"
		Dim maxFldNbr As Object = 2
		Dim map As String = lastname.ToUpper
		Dim maf As String = firstname.ToUpper
		' A second character that is a digit means the text is an artist ID, not a last name.
		' Short IDs are padded to four characters, e.g. "A7" becomes "A007" and "A12" becomes
		' "A012". The ID column 0 is then searched instead of last name column 2.
		If map.Length > 1 AndAlso Char.IsDigit(map.Chars(1)) Then
			If map.Length = 2 Then '  add 000
				map = map.Substring(0, 1) + "00" + map.Substring(1)
			ElseIf map.Length = 3 Then
				map = map.Substring(0, 1) + "0" + map.Substring(1)
			End If
			maxFldNbr = 0
		End If
		For r As Integer = lowMaxmatch To gPsnames.BindingContext(Me.dsArtshow.ArtistShowNames).Count - 1
			If gPsnames.Item(r, maxFldNbr).GetType IsNot GetType(System.DBNull) AndAlso gPsnames.Item(r, maxFldNbr).ToUpper = map Then
				maxvalue = gPsnames.Item(r, maxFldNbr).ToUpper
				If maxFldNbr = 0 Then
					maxmatch = r
					Exit For	'	exit loop if id = name
				ElseIf gPsnames.Item(r, 1).GetType Is GetType(System.DBNull) Then	' no first name, use if first desired is null
					If maf.Length = 0 Then
						maxmatch = r
						Exit For
					End If
				Else
					If gPsnames.Item(r, 1).ToUpper = maf Then	' exact match multiple name
						maxmatch = r
						Exit For
					ElseIf maxmatch = -1 And gPsnames.Item(r, 1).ToUpper > maf Then	' append matching value
						maxmatch = r	' use > match
					End If
				End If
			End If
			' Tracks the smallest value that sorts after the search text, so partial input lands
			' on the next name. Once an exact last-name match sets maxvalue to the search text, no
			' greater name can replace it.
			If gPsnames.Item(r, maxFldNbr).ToUpper > map Then
				If maxvalue > gPsnames.Item(r, maxFldNbr).ToUpper Then
					maxvalue = gPsnames.Item(r, maxFldNbr).ToUpper
					maxmatch = r
				End If
			End If
		Next
		If maxmatch >= 0 Then
			' Called before the selection moves, so it runs while the previous artist is still
			' current.
			UpdateArtistPieces()
			gPsnames.UnSelect(gPsnames.CurrentRowIndex)
			gPsnames.CurrentRowIndex = maxmatch
			gPsnames.Select(maxmatch)
			UpdatePGrid(gPsnames.Item(maxmatch, 0))
		End If

	End Sub

	Private Function GetArtistID() As String
		Return gPsnames.Item(gPsnames.CurrentRowIndex, 0)
	End Function
	
	Private Sub UpdatePGrid(ByRef artistid As String)
		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them.
		Me.dsArtshow.ArtistPieces.Clear()
		' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
		gPpieces.DataSource = Nothing
		For tryNbr As Integer = 1 To 5
			Try
				' Cleared inside the retry so each attempt starts from an empty table.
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
	
	Private Sub InitPrintShopPage(ByVal bInit As Boolean)
		' show printshop page
		Dim ts As DataGridTableStyle
		Dim cs As DataGridTextBoxColumn
		' Tabs are re-added in display order. The Print Shop tab is shown only when pShowPrintshop
		' is set.
		tabArtshow.Controls.Clear()
		tabArtshow.Controls.Add(Me.tabArtshow_ArtistInfo)
		tabArtshow.Controls.Add(Me.tabArtshow_ArtistShow)
		tabArtshow.Controls.Add(tabArtshow_Pieces)
		If pShowPrintshop Then tabArtshow.Controls.Add(Me.tabArtshow_PrintShop)
		tabArtshow.Controls.Add(Me.tabArtshow_Bidders)
		tabArtshow.Controls.Add(Me.tabArtshow_Payments)
		tabArtshow.Controls.Add(Me.tabArtshow_Statistics)
		tabArtshow.Controls.Add(Me.tabArtshow_Configuration)
		' The artist grid style and the search handler are added only when bInit is True. Passing
		' True again would add a second handler.
		If bInit Then
			' select artist grid 
			ts = New DataGridTableStyle
			ts.MappingName = "PrintshopArtists"
			ts.RowHeaderWidth = 15
			ts.GridLineColor = SystemColors.ControlDarkDark

			cs = New DataGridTextBoxColumn
			cs.MappingName = "artistid"
			cs.HeaderText = "Artist ID"
			cs.Width = 50
			ts.GridColumnStyles.Add(cs)

			cs = New DataGridTextBoxColumn
			cs.MappingName = "firstname"
			cs.HeaderText = "First Name"
			cs.Width = 100
			cs.NullText = ""
			ts.GridColumnStyles.Add(cs)

			cs = New DataGridTextBoxColumn
			cs.MappingName = "lastname"
			cs.HeaderText = "Last Name"
			cs.Width = 100
			cs.NullText = ""
			ts.GridColumnStyles.Add(cs)

			gPSpsnames.TableStyles.Add(ts)
			AddHandler tPSsearch.TextChanged, AddressOf tPSsearch_TextChanged
		End If


		' prints grid for printshops
		ts = New DataGridTableStyle
		ts.MappingName = "ArtistPrints"
		ts.RowHeaderWidth = 20
		ts.GridLineColor = SystemColors.ControlDarkDark

		cs = New DataGridTextBoxColumn
		cs.MappingName = "printno"
		cs.HeaderText = "#"
		cs.Width = 20
		cs.Alignment = HorizontalAlignment.Right
		cs.ReadOnly = True
		ts.GridColumnStyles.Add(cs)

		cs = New DataGridTextBoxColumn
		cs.MappingName = "description"
		cs.HeaderText = "Description"
		cs.Width = 300
		' Description takes the medium column's 150 pixels when medium is hidden, so the grid
		' width stays the same.
		If pShowMedium = False Then
			cs.Width += 150
		End If
		cs.NullText = ""
		ts.GridColumnStyles.Add(cs)

		If pShowMedium Then
			cs = New DataGridTextBoxColumn
			cs.MappingName = "medium"
			cs.HeaderText = "Medium"
			cs.Width = 150
			cs.NullText = ""
			ts.GridColumnStyles.Add(cs)
		End If

		cs = New DataGridTextBoxColumn
		cs.MappingName = "numberofcopies"
		cs.HeaderText = "# Copies "
		cs.Width = 50
		cs.Alignment = HorizontalAlignment.Right
		cs.NullText = ""
		ts.GridColumnStyles.Add(cs)

		cs = New DataGridTextBoxColumn
		cs.MappingName = "price"
		cs.HeaderText = "Price "
		cs.Width = 50
		cs.Alignment = HorizontalAlignment.Right
		cs.NullText = ""
		' Currency with no decimal places. tcPcurrency_TextChanged removes the "$" while editing.
		cs.Format = "c00"
		AddHandler cs.TextBox.TextChanged, AddressOf tcPcurrency_TextChanged
		ts.GridColumnStyles.Add(cs)

		cs = New DataGridTextBoxColumn
		cs.MappingName = "numbersold"
		cs.HeaderText = "# Sold"
		cs.Width = 50
		cs.Alignment = HorizontalAlignment.Right
		cs.NullText = ""
		ts.GridColumnStyles.Add(cs)

		' prevent add if table already active
		Try
			' The old style is removed first because a second style with the same MappingName
			' cannot be added.
			gPSprints.TableStyles.Clear()
		Catch argE As ArgumentException
		End Try
		gPSprints.TableStyles.Add(ts)
		' Print deletion follows the same setting as piece deletion.
		dvArtistPrints.AllowDelete = pAllowDeletePiece

		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them.
		Me.dsArtshow.PrintshopArtists.Clear()
		' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
		gPSpsnames.DataSource = Nothing

		' load artists who have delivery pieces that need to be updated
		Dim tryNbr As Integer
		For tryNbr = 1 To 5
			Try
				Me.dsArtshow.PrintshopArtists.Clear()
				daPrintshopArtists.Fill(Me.dsArtshow.PrintshopArtists)
			Catch SqlE As SqlClient.SqlException
				If SqlE.Class < 20 Or tryNbr = 5 Then
					MsgBox("Caught exception: " + SqlE.Message + vbCrLf + SqlE.StackTrace)
					Exit For
				End If
				Continue For
			End Try
			Exit For
		Next
		gPSpsnames.DataSource = dvPrintshopArtists

	End Sub
End Class
