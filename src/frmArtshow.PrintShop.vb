' Runs the print shop tab of the art show form. It sets up the grids for the artist list and the
' selected artist's prints, loads the artists, and keeps the prints grid matched to the chosen
' artist. It also saves edits, adds prints, and prints or previews control and display sheets. A
' change of artist (grid click, search box or name lookup) first calls UpdateArtistPrints to save
' pending print edits, then UpdatePSGrid to refill ArtistPrints for the new artist. Each database
' call is retried up to five times on an SqlException of severity 20 or more. bPSInUpdate and the
' remembered names sCurrentArtistLast and sCurrentArtistFirst are shared across these methods.
Option Explicit On 
Imports System.Data.SqlClient
Imports System.Math
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form

	' PRINT SHOP SUBS
	Private Sub InitPrintShopPage(ByVal bInit As Boolean)
		' show printshop page
		Dim ts As DataGridTableStyle
		Dim cs As DataGridTextBoxColumn
		' The tab list is rebuilt in a fixed order so the print shop tab sits fourth when
		' pShowPrintshop is set and is left out otherwise.
		tabArtshow.Controls.Clear()
		tabArtshow.Controls.Add(Me.tabArtshow_ArtistInfo)
		tabArtshow.Controls.Add(Me.tabArtshow_ArtistShow)
		tabArtshow.Controls.Add(tabArtshow_Pieces)
		If pShowPrintshop Then tabArtshow.Controls.Add(Me.tabArtshow_PrintShop)
		tabArtshow.Controls.Add(Me.tabArtshow_Bidders)
		tabArtshow.Controls.Add(Me.tabArtshow_Payments)
		tabArtshow.Controls.Add(Me.tabArtshow_Statistics)
		tabArtshow.Controls.Add(Me.tabArtshow_Configuration)
		' The artist table style and the search handler are added only on the first call, so later
		' calls do not attach the TextChanged handler a second time.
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
		' Unlike the artist style, this style is rebuilt on every call, so the Medium column and
		' the description width follow the current pShowMedium.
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
		' Without the medium column the description takes its 150 pixels, so both layouts total
		' 450: 300 plus 150 for Medium, or 450 for Description alone.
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
		' "c00" shows currency with no decimals, so a price of 25 displays as a whole amount in
		' the current culture's currency format.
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
			gPSprints.TableStyles.Clear()
		Catch argE As ArgumentException
		End Try
		gPSprints.TableStyles.Add(ts)
		' Whether rows can be deleted from the prints view follows pAllowDeletePiece each time the
		' page is set up.
		dvArtistPrints.AllowDelete = pAllowDeletePiece

		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them.
		Me.dsArtshow.PrintshopArtists.Clear()
		' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
		gPSpsnames.DataSource = Nothing

		' load artists who have delivery pieces that need to be updated
		Dim tryNbr As Integer
		' The table is cleared inside the loop, so a retry after a partial fill starts empty. A
		' failure below severity 20 or on the fifth try is shown and ends the loop. Higher
		' severities go to the next try.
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
		' The grid is rebound whether or not the fill succeeded, so after a failure it shows
		' whatever the table holds.
		gPSpsnames.DataSource = dvPrintshopArtists

	End Sub

	''' <summary>
	''' Despite its name, this reloads the artist list and shows the prints of the grid's current
	''' row. Outside initialization it then moves back to the artist whose names UpdateArtistPrints
	''' last stored.
	''' </summary>
	Private Sub LoadArtistPrints()
		Dim iTry As Integer
		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them. It breaks on a Fill while bound (its
		' first row comes before its row list), so the grid is bound again after the Fill.
		dsArtshow.PrintshopArtists.Clear()
		gPSpsnames.DataSource = Nothing
		For iTry = 1 To 5
			Try
				daPrintshopArtists.Fill(dsArtshow.PrintshopArtists)
				Exit For
			Catch eX As SqlException
				' A SqlException below severity 20 is shown and ends the attempt; severity 20 and
				' above is retried silently, up to 5 tries. The fifth such failure is shown too, and
				' the table keeps whatever it held.
				If eX.Class < 20 Or iTry = 5 Then
					MsgBox("Caught exception: " & eX.Message & vbCrLf & eX.StackTrace)
					Exit For
				End If
			End Try
		Next
		gPSpsnames.DataSource = dvPrintshopArtists
		' Both checks are needed because the row index alone does not show whether the rebound
		' list has any rows to read.
		If gPSpsnames.CurrentRowIndex >= 0 And gPSpsnames.BindingContext(gPSpsnames.DataSource, gPSpsnames.DataMember).Count > 0 Then
			UpdatePSGrid(gPSpsnames.Item(gPSpsnames.CurrentRowIndex, 0))
			gPSpsnames.Select(gPSpsnames.CurrentRowIndex)
		End If
		' FindPrintshopArtist reselects the remembered artist by name, so a reload keeps the same
		' artist even if that artist's row position changed.
		If Not bInitializing Then
			FindPrintshopArtist(sCurrentArtistLast, sCurrentArtistFirst)
		End If
	End Sub
	Private Sub UpdateArtistPrints()
		Dim CurMgr As CurrencyManager
		Dim retVal As Integer
		Dim iTry As Integer
		' A call made while a save is already running returns at once. This stops a nested save
		' from running on top of the current one.
		If bPSInUpdate Then
			Exit Sub
		End If
		Try
			bPSInUpdate = True
			For iTry = 1 To 5
				Try
					' EndCurrentEdit pushes the cell being edited into its row first; without it
					' the value still in the editor would not reach Update.
					CurMgr = CType(Me.BindingContext(dsArtshow, "ArtistPrints"), CurrencyManager)
					CurMgr.EndCurrentEdit()
					retVal = daArtistPrints.Update(dsArtshow.ArtistPrints)
					Exit For
				Catch eSql As SqlException
					If eSql.Class < 20 Or iTry = 5 Then
						MsgBox("Caught exception: " & eSql.Message & vbCrLf & eSql.StackTrace)
						Exit For
					End If
				End Try
			Next
		Catch eX As Data.DataException
			MsgBox("Update Failed: " & eX.Message)
		Finally
			' The guard is cleared in Finally, so a failed save does not block every later save.
			bPSInUpdate = False
		End Try
		' The current artist row's last name (column 2) and first name (column 1) are stored, with
		' DBNull stored as "". LoadArtistPrints uses them to find the artist again.
		If Not bInitializing Then
			If gPSpsnames.Item(gPSpsnames.CurrentRowIndex, 2).GetType() Is GetType(DBNull) Then
				sCurrentArtistLast = ""
			Else
				sCurrentArtistLast = CStr(gPSpsnames.Item(gPSpsnames.CurrentRowIndex, 2))
			End If
			If gPSpsnames.Item(gPSpsnames.CurrentRowIndex, 1).GetType() Is GetType(DBNull) Then
				sCurrentArtistFirst = ""
			Else
				sCurrentArtistFirst = CStr(gPSpsnames.Item(gPSpsnames.CurrentRowIndex, 1))
			End If
		End If
	End Sub


	Private Sub bPSupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bPSupdate.Click
		UpdateArtistPrints()
	End Sub

	Private Sub bPSaddprint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bPSaddprint.Click
		Dim newrow As dsArtshow.ArtistPrintsRow
		Dim lastrow As dsArtshow.ArtistPrintsRow
		Dim iLastPrintno As Integer = 0
		Dim i As Integer
		Dim curcell As DataGridCell
		Dim sPrintshopArtistID As String
		' The new print belongs to the artist selected in the names grid, and its number is one
		' past the highest existing printno. For example, prints 1, 2 and 4 give 5.
		sPrintshopArtistID = GetPrintshopArtistID()
		lastrow = Nothing
		For Each newrow In dsArtshow.ArtistPrints
			' Deleted rows are skipped because reading their current values throws. lastrow ends
			' on the row holding the highest number, taking the later row on ties.
			If newrow.RowState = DataRowState.Deleted Then Continue For
			iLastPrintno = Max(iLastPrintno, newrow.printno)
			If iLastPrintno = newrow.printno Then
				lastrow = newrow
			End If
		Next
		iLastPrintno += 1
		newrow = CType(dsArtshow.ArtistPrints.NewRow, dsArtshow.ArtistPrintsRow)
		newrow.artistid = sPrintshopArtistID
		newrow.printno = iLastPrintno
		newrow.description = ""
		newrow.SetmediumNull()
		newrow.numberofcopies = 1
		newrow.price = 0D
		newrow.numbersold = 0
		' if not the first print, pick up a lot of the fields from the last print
		If iLastPrintno <> 1 Then
			If Not lastrow.IsmediumNull Then
				newrow.medium = lastrow.medium
			End If
			newrow.price = lastrow.price
			newrow.numberofcopies = lastrow.numberofcopies
		End If

		' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
		gPSprints.DataSource = Nothing
		dsArtshow.ArtistPrints.AddArtistPrintsRow(newrow)
		gPSprints.DataSource = dvArtistPrints
		' The new row is located in the rebound view by its print number. The current cell is put
		' in column 1 (Description) so typing can start there.
		For i = 0 To dvArtistPrints.Count - 1
			If gPSprints.Item(i, 0) = iLastPrintno Then
				curcell = New DataGridCell(i, 1)
				gPSprints.CurrentCell = curcell
			End If
		Next
	End Sub

	Private Sub bPScontrolsheet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bPScontrolsheet.Click
		Dim sArtistID As String
		Dim dsControlSheet As dsReportData
		Dim rControlSheet As crPrintshopControl
		Dim fReportView As frmReportViewer
		Dim iKeyMask As Integer
		Dim iTry As Integer
		' Ctrl asks for confirmation and sends "%" in place of an artist ID for every artist's
		' sheet. Shift opens a preview window instead of printing, and Ctrl with Shift previews
		' all sheets with the group tree shown.
		iKeyMask = System.Windows.Forms.Control.ModifierKeys
		If (iKeyMask And (Keys.Control)) <> 0 Then
			If MsgBox( _
				"Are you sure you want print all Printshop Control Sheets?", _
				MsgBoxStyle.YesNo) = MsgBoxResult.No Then
				Return
			End If
			sArtistID = "%"
		Else
			sArtistID = GetPrintshopArtistID()
		End If
		' A fresh report dataset is used for each run, so rows from an earlier report are never
		' mixed in.
		dsControlSheet = New dsReportData
		For iTry = 1 To 5
			Try
				daArtistControl.SelectCommand.Parameters(1).Value = sArtistID
				daArtistControl.SelectCommand.Parameters(2).Value = pCommission
				daArtistControl.SelectCommand.Parameters(3).Value = pPrintshopCommission
				daArtistControl.Fill(dsControlSheet.ArtistControl)
				daPrintshopControlDetail.SelectCommand.Parameters(0).Value = sArtistID
				daPrintshopControlDetail.Fill(dsControlSheet.PrintshopControlDetail)
				Exit For
			Catch eX As SqlException
				If eX.Class < 20 Or iTry = 5 Then
					MsgBox("Caught exception: " & eX.Message & vbCrLf & _
					eX.StackTrace)
					Exit For
				End If
			End Try
		Next
		rControlSheet = New crPrintshopControl
		rControlSheet.SetDataSource(dsControlSheet)
		rControlSheet.SetParameterValue("conname", pConName)
		' "0%" multiplies by 100, so a commission of 0.15 shows as "15%". The raw value is passed
		' separately as commissionpct.
		rControlSheet.SetParameterValue("commissionrate", Format(pPrintshopCommission, "0%"))
		rControlSheet.SetParameterValue("commissionpct", pPrintshopCommission)
		rControlSheet.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
		If (iKeyMask And (Keys.Shift)) <> 0 Then
			fReportView = New frmReportViewer
			fReportView.Size = Me.Size
			fReportView.DesktopLocation = Me.DesktopLocation
			If (iKeyMask And (Keys.Control)) <> 0 Then
				fReportView.Text = pConName & " - All Control Sheets"
				fReportView.rvRptViewer.DisplayGroupTree = True
			Else
				fReportView.Text = pConName & " - " & sArtistID & " Control Sheet"
				fReportView.rvRptViewer.DisplayGroupTree = False
			End If
			fReportView.rvRptViewer.ReportSource = rControlSheet
			fReportView.Show()
		Else
			' Page range 0 to 0 prints every page, and pNumPrintControls sets the copy count
			' without collation.
			rControlSheet.PrintToPrinter(pNumPrintControls, False, 0, 0)
		End If
	End Sub

	Private Sub bPSdisplaysheets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPSdisplaysheets.Click
		Dim sArtistID As String
		Dim dsDisplaySheet As dsReportData
		Dim rDisplaySheet As crPrintshopDisplaySheet
		Dim fReportView As frmReportViewer
		Dim iKeyMask As Integer
		Dim iTry As Integer
		iKeyMask = System.Windows.Forms.Control.ModifierKeys
		' This uses the same Ctrl and Shift handling as the control sheet, with only the artist ID
		' passed to the query.
		If (iKeyMask And (Keys.Control)) <> 0 Then
			If MsgBox( _
				"Are you sure you want print all Printshop Display Sheets?", _
				MsgBoxStyle.YesNo) = MsgBoxResult.No Then
				Return
			End If
			sArtistID = "%"
		Else
			sArtistID = GetPrintshopArtistID()
		End If
		dsDisplaySheet = New dsReportData
		For iTry = 1 To 5
			Try
				daPrintshopDisplaySheets.SelectCommand.Parameters(0).Value = sArtistID
				daPrintshopDisplaySheets.Fill(dsDisplaySheet.PrintshopDisplaySheets)
				Exit For
			Catch eX As SqlException
				If eX.Class < 20 Or iTry = 5 Then
					MsgBox("Caught exception: " & eX.Message & vbCrLf & _
					eX.StackTrace)
					Exit For
				End If
			End Try
		Next
		rDisplaySheet = New crPrintshopDisplaySheet
		rDisplaySheet.SetDataSource(dsDisplaySheet)
		rDisplaySheet.SetParameterValue("conname", pConName)
		rDisplaySheet.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
		If (iKeyMask And (Keys.Shift)) <> 0 Then
			fReportView = New frmReportViewer
			fReportView.Size = Me.Size
			fReportView.DesktopLocation = Me.DesktopLocation
			If (iKeyMask And (Keys.Control)) <> 0 Then
				fReportView.Text = pConName & " - All Display Sheets"
				fReportView.rvRptViewer.DisplayGroupTree = True
			Else
				fReportView.Text = pConName & " - " & sArtistID & " Display Sheets"
				fReportView.rvRptViewer.DisplayGroupTree = False
			End If
			fReportView.rvRptViewer.ReportSource = rDisplaySheet
			fReportView.Show()
		Else
			rDisplaySheet.PrintToPrinter(pNumPrintControls, False, 0, 0)
		End If
	End Sub
	''' <summary>
	''' The sale dialog gets a reference to this form. On OK, the prints grid is refilled for the
	''' current artist to show the new sold counts.
	''' </summary>
	Private Sub bPSsellprints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPSsellprints.Click
		Dim fPrintshopSale As frmPrintshopSale
		fPrintshopSale = New frmPrintshopSale
		fPrintshopSale.DesktopLocation = Me.DesktopLocation
		fPrintshopSale.pArtshow = Me
		If fPrintshopSale.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
			UpdatePSGrid(GetPrintshopArtistID)
		End If
		' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
		fPrintshopSale.Dispose()
	End Sub
	''' <summary>
	''' This handler is attached in InitPrintShopPage rather than by Handles. An empty box does
	''' nothing, and focus returns to the box so typing can go on after the grids move.
	''' </summary>
	Private Sub tPSsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If tPSsearch.Text <> "" Then
			FindPrintshopArtist(tPSsearch.Text)
			tPSsearch.Focus()
		End If
	End Sub

	Private Sub gPSpsnames_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gPSpsnames.CurrentCellChanged
		Dim irow As Integer
		Dim sartistid As String

		' The ID of the newly selected row is read first. Any pending print edits are then saved
		' before UpdatePSGrid clears ArtistPrints, or they would be lost.
		irow = gPSpsnames.CurrentRowIndex
		sartistid = CStr(gPSpsnames.Item(irow, 0))

		UpdateArtistPrints()
		gPSpsnames.Select(irow)

		UpdatePSGrid(sartistid)
		gPSprints.Focus()
	End Sub

	Private Function GetPrintshopArtistID() As String
		Return CStr(gPSpsnames.Item(gPSpsnames.CurrentRowIndex, 0))
	End Function

	Private Sub FindPrintshopArtist(ByVal lastname As String, Optional ByVal firstname As String = "")
		Dim counter As Integer = 0
		Dim curRow As Integer = -1
		Dim nearestname As Object = "ZZZZZ"
		Dim searchfor As String
		Dim firstupper As String
		Dim searchcol As Integer = 2
		searchfor = lastname.ToUpper
		firstupper = firstname.ToUpper
		' A second character that is a digit makes the text an artist ID, searched in column 0.
		' Two or three characters are padded to four: "A5" becomes "A005" and "A12" becomes
		' "A012". Only the two-character branch fires for "A5", since it is already four long at
		' the second check.
		If searchfor.Length > 1 AndAlso Char.IsDigit(searchfor.Chars(1)) Then
			If searchfor.Length = 2 Then
				searchfor = searchfor.Substring(0, 1) & "00" & searchfor.Substring(1)
			End If
			If searchfor.Length = 3 Then
				searchfor = searchfor.Substring(0, 1) & "0" & searchfor.Substring(1)
			End If
			searchcol = 0
		End If
		For counter = 0 To gPSpsnames.BindingContext(dsArtshow.PrintshopArtists).Count - 1
			If gPSpsnames.Item(counter, searchcol).GetType IsNot GetType(DBNull) AndAlso gPSpsnames.Item(counter, searchcol).ToUpper = searchfor Then
				nearestname = gPSpsnames.Item(counter, searchcol).ToUpper
				If searchcol = 0 Then
					curRow = counter
					Exit For
				End If
				' On an exact last-name match, a row with no first name wins when no first name
				' was given, and an equal first name wins. Otherwise the first row whose first
				' name sorts after the search becomes a candidate.
				If gPSpsnames.Item(counter, 1).GetType Is GetType(DBNull) Then ' there is no first name
					If firstupper.Length = 0 Then
						curRow = counter
						Exit For
					End If
				ElseIf gPSpsnames.Item(counter, 1).ToUpper = firstupper Then
					curRow = counter
					Exit For
				ElseIf curRow = -1 And gPSpsnames.Item(counter, 1).ToUpper > firstupper Then
					curRow = counter
				End If
			End If
			' With no exact last name, this keeps the row with the smallest last name after the
			' search. Once any exact last-name match sets nearestname to searchfor, this fires only
			' while no row is found.
			' Names sorting at or after "ZZZZZ" are never picked here.
			If gPSpsnames.Item(counter, searchcol).GetType IsNot GetType(DBNull) AndAlso gPSpsnames.Item(counter, searchcol).ToUpper > searchfor AndAlso (nearestname > gPSpsnames.Item(counter, searchcol).ToUpper Or curRow = -1) Then
				nearestname = gPSpsnames.Item(counter, searchcol).ToUpper
				curRow = counter
			End If
		Next
		' When nothing matches, the selection and prints are left as they are. Otherwise pending
		' edits are saved before the old row is unselected and the prints are reloaded.
		If curRow >= 0 Then
			UpdateArtistPrints()
			gPSpsnames.UnSelect(gPSpsnames.CurrentRowIndex)
			gPSpsnames.CurrentRowIndex = curRow
			gPSpsnames.Select(curRow)
			UpdatePSGrid(gPSpsnames.Item(curRow, 0))
		End If
	End Sub

	Private Sub UpdatePSGrid(ByRef artistid As String)
		Dim iTry As Integer
		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them.
		dsArtshow.ArtistPrints.Clear()
		' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
		gPSprints.DataSource = Nothing
		' The artist ID is the only query parameter. If every try fails, the grid is rebound to an
		' emptied table.
		For iTry = 1 To 5
			Try
				dsArtshow.ArtistPrints.Clear()
				daArtistPrints.SelectCommand.Parameters(0).Value = artistid
				daArtistPrints.Fill(dsArtshow.ArtistPrints)
				Exit For
			Catch eX As SqlException
				If eX.Class < 20 Or iTry = 5 Then
					MsgBox("Caught exception: " & eX.Message & vbCrLf & eX.StackTrace)
					Exit For
				End If
			End Try
		Next
		gPSprints.DataSource = dvArtistPrints
	End Sub
End Class
