Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form
	
	
	Private Sub tAIretpostage_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIretpostage.Validating
		' An empty box is allowed and counts as zero in the balance.
		If tAIretpostage.Text = "" Then Exit Sub
		If Not IsNumeric(tAIretpostage.Text) Then
			MsgBox("Please enter a valid number")
			tAIretpostage.SelectionStart = 0
			tAIretpostage.SelectionLength = Len(tAIretpostage.Text)
			eventArgs.Cancel = True
		Else
			UpdateFeeBalance()
		End If
	End Sub
	
	Private Sub tAIfeeadjust_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIadjust.Validating
		If tAIadjust.Text = "" Then Exit Sub
		If Not IsNumeric(tAIadjust.Text) Then
			MsgBox("Please enter a valid number")
			tAIadjust.SelectionStart = 0
			tAIadjust.SelectionLength = Len(tAIadjust.Text)
			eventArgs.Cancel = True
		Else
			UpdateFeeBalance()
		End If
	End Sub
	
	Private Sub tAIsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If tAIsearch.Text = "" Then Exit Sub
		FindInfoArtist((tAIsearch.Text))
		' Focus returns to the search box after the grid selection moves, so typing can continue.
		tAIsearch.Focus()
	End Sub
	
	Private Sub gAIanames_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gAIanames.CurrentCellChanged
		Dim iRow As Integer
		Dim ainfoid As Integer
		
		iRow = gAIanames.CurrentRowIndex
		ainfoid = gAIanames.Item(iRow, 0)
		
		UpdateArtistInfo()
		gAIanames.Select(iRow)
		
		UpdateAIFields((ainfoid))
	End Sub
	
	Private Sub FindInfoArtist(ByVal lastname As String, Optional ByVal firstname As String = "")
		Dim i As Integer
		Dim testname As Object
		Dim firstmatch As Integer
		Dim lastupper, firstupper As String
		
		If lastname = "" Then Exit Sub
		firstmatch = -1
		' This acts as an upper bound, so a last name sorting after it is never chosen as the
		' nearest match. After an exact last-name hit, testname equals the search name, and later
		' rows with greater last names replace the match only while none is found.
		testname = "ZZZZZ"
		lastupper = lastname.ToUpper()
		firstupper = firstname.ToUpper()
		
		' Column 2 is compared as the last name, column 1 as the first name, and column 0 is
		' passed on as the id.
		For i = 0 To gAIanames.BindingContext(dsArtshow.ArtistNames).Count() - 1
			If gAIanames.Item(i, 2).GetType().ToString() <> "System.DBNull" Then
				If gAIanames.Item(i, 2).ToUpper() = lastupper Then
					testname = gAIanames.Item(i, 2).ToUpper()
					' A row with no first name counts as an exact match only when no first name
					' was searched for.
					If gAIanames.Item(i, 1).GetType().ToString() = "System.DBNull" Then
						If firstname.Length = 0 Then
							firstmatch = i
							Exit For
						End If
					Else
						If gAIanames.Item(i, 1).ToUpper() = firstupper Then
							firstmatch = i
							Exit For
						End If
						' Among rows with the same last name, the first row whose first name sorts
						' after the search is kept as a fallback. The loop still continues in case
						' an exact first-name match follows. The -1 check means this fallback
						' never overrides an earlier one.
						If firstmatch = -1 And gAIanames.Item(i, 1).ToUpper() > firstupper Then
							firstmatch = i
						End If
					End If
				Else
					If gAIanames.Item(i, 2).ToUpper() > lastupper Then
						If (testname > gAIanames.Item(i, 2).ToUpper()) Or firstmatch = -1 Then
							testname = gAIanames.Item(i, 2).ToUpper()
							firstmatch = i
						End If
					End If
				End If
			End If
		Next 
		
		If firstmatch >= 0 Then
			' This runs while the old row is still current, before the selection moves.
			UpdateArtistInfo()
			gAIanames.UnSelect(gAIanames.CurrentRowIndex)
			gAIanames.CurrentRowIndex = firstmatch
			gAIanames.Select(firstmatch)
			UpdateAIFields((gAIanames.Item(firstmatch, 0)))
		End If
	End Sub
	
	Private Sub ShowAIShowFields(Optional ByVal state As Boolean = True)
		tAIartistid.Visible = state
		tAIpanels.Visible = state
		tAItables.Visible = state
		' Print and alley fields appear only when their feature flags are on, matching the grid
		' columns built in InitArtistShowPage.
		tAIprints.Visible = state And pShowPrintshop
		tAIalley.Visible = state And pShowArtistAlley
		tAIpaid.Visible = state
		tAIfees.Visible = state
		tAImailinfee.Visible = state
		tAIretpostage.Visible = state
		tAIaward.Visible = state
		tAIadjust.Visible = state
		tAIbalance.Visible = state
		cbAImailin.Visible = state
		cbAIwantpower.Visible = state
		cbAIwantlights.Visible = state
		cbAIwantdoublewide.Visible = state
		cbAIprintshop.Visible = state And pShowPrintshop
		tAIlocation.Visible = state
		tAIcommentsshow.Visible = state
		tAIshipping.Visible = state
		gAIpayments.Visible = state
		zLabel16.Visible = state
		zLabel17.Visible = state
		zLabel18.Visible = state
		zLabel19.Visible = state
		zLabel21.Visible = state
		zLabel23.Visible = state
		zLabel24.Visible = state
		zLabel25.Visible = state
		zLabel26.Visible = state
		zLabel27.Visible = state And pShowPrintshop
		zLabel28.Visible = state And pShowArtistAlley
		zLabel29.Visible = state
		zLabel44.Visible = state
		zLabel45.Visible = state
		If (state) Then
			bAIaddshow.Text = "Drop Artist from Show"
			bAIaddshow.Enabled = pAllowDeleteArtist
			' Row 0 must exist when state is True. UpdateAIFields passes True only when the
			' show-info fill returned rows.
			If dsArtshow.ArtistShowInfo(0).mailin = 0 Then
				tAIfees.Text = dsArtshow.ArtistShowInfo(0).fees.ToString("c")
				tAImailinfee.Text = ""
			Else
				tAIfees.Text = (dsArtshow.ArtistShowInfo(0).fees - pMailinFee).ToString("c")
				tAImailinfee.Text = (pMailinFee).ToString("c")
			End If
			' Errors of severity 20 or higher usually mean the connection broke, so they are
			' retried silently up to five times. Lower severities and the fifth failure are shown
			' once and end the loop.
			' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter
			' list; the list is cleared while bound, which unselects them.
			dsArtshow.ArtistPayments.Clear()
			' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
			gAIpayments.DataSource = Nothing
			For retry As Integer = 1 To 5
				Try
					dsArtshow.ArtistPayments.Clear()
					daArtistPayments.SelectCommand.Parameters(0).Value = dsArtshow.ArtistShowInfo(0).artistid
					daArtistPayments.Fill(dsArtshow.ArtistPayments)
				Catch e As System.Data.SqlClient.SqlException
					If e.Class < 20 Or retry = 5 Then MsgBox("Caught exception: " & e.Message & vbNewLine & e.StackTrace) : Exit For
					Continue For
				End Try
				Exit For
			Next 
			gAIpayments.DataSource = dvArtistPayments
			ComputeTotalPayments()
		Else
			bAIaddshow.Text = "Add Artist to Show"
			bAIaddshow.Enabled = True
		End If
	End Sub
	
	
	Private Sub UpdateAIFees()
		Dim panelcnt, print_count, alley_count, tablecnt As Integer
		Dim fees As Decimal
		Dim mailinfee As Decimal
		Dim cm As CurrencyManager
		cm = BindingContext(dsArtshow, "ArtistShowInfo")
		' Pending edits in the bound controls are committed to the row first, so the fee written
		' below is not overwritten by that edit.
		cm.EndCurrentEdit()
		' CInt accepts only numeric text here, and an empty box counts as zero.
		If tAIpanels.Text = "" Then panelcnt = 0 Else panelcnt = CInt(tAIpanels.Text)
		If tAItables.Text = "" Then tablecnt = 0 Else tablecnt = CInt(tAItables.Text)
		If tAIprints.Text = "" Then print_count = 0 Else print_count = CInt(tAIprints.Text)
		If tAIalley.Text = "" Then alley_count = 0 Else alley_count = CInt(tAIalley.Text)
		If cbAImailin.CheckState = 0 Then mailinfee = 0 Else mailinfee = pMailinFee
		fees = panelcnt * pPanelFee + tablecnt * pTableFee + print_count * pPrintFee + alley_count * pAlleyFee
		tAIfees.Text = fees.ToString("c")
		tAImailinfee.Text = mailinfee.ToString("c")
		' The stored fee includes the mail-in fee, while the text boxes show the two parts
		' separately. ShowAIShowFields subtracts pMailinFee again when mailin is set, so both
		' places must change together. Example: 3 panels at 10 plus 1 table at 15 gives 45; with a
		' mail-in fee of 20 the row holds 65.
		dsArtshow.ArtistShowInfo(0).fees = fees + mailinfee
		UpdateFeeBalance()
	End Sub
	
	Private Sub UpdateAIFields(ByVal ainfoid As Integer)
		Dim ret_count As Integer
		For retry As Integer = 1 To 5
			Try
				dsArtshow.ArtistInfo.Clear()
				daArtistInfo.SelectCommand.Parameters(0).Value = ainfoid
				daArtistInfo.Fill(dsArtshow.ArtistInfo)
				dsArtshow.ArtistShowInfo.Clear()
				daArtistShowInfo.SelectCommand.Parameters(0).Value = ainfoid
				ret_count = daArtistShowInfo.Fill(dsArtshow.ArtistShowInfo)
				' When the artist has no show record, the show fields are hidden and the button
				' offers to add the artist instead.
				ShowAIShowFields((ret_count <> 0))
				tAIlastname.Focus()
			Catch e As System.Data.SqlClient.SqlException
				If e.Class < 20 Or retry = 5 Then MsgBox("Caught exception: " & e.Message & vbNewLine & e.StackTrace) : Exit For
				Continue For
			End Try
			Exit For
		Next 
	End Sub
	
	Private Sub UpdateArtistNames()
		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them.
		dsArtshow.ArtistNames.Clear()
		' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
		gAIanames.DataSource = Nothing
		For retry As Integer = 1 To 5
			Try
				dsArtshow.ArtistNames.Clear()
				' fAInameFilter limits the list to artists entered in the show.
				If fAInameFilter Then
					daArtistNamesInShow.Fill(dsArtshow.ArtistNames)
				Else
					daArtistNames.Fill(dsArtshow.ArtistNames)
				End If
			Catch e As System.Data.SqlClient.SqlException
				If e.Class < 20 Or retry = 5 Then MsgBox("Caught exception: " & e.Message & vbNewLine & e.StackTrace) : Exit For
				Continue For
			End Try
			Exit For
		Next 
		gAIanames.DataSource = dvArtistNames
		' Row 0 is selected after every refill, so the previous selection is not kept.
		If dsArtshow.ArtistNames.Rows.Count > 0 Then
			gAIanames.CurrentRowIndex = 0
			gAIanames.Select(gAIanames.CurrentRowIndex)
			If gAIanames.Item(gAIanames.CurrentRowIndex, 0) >= 0 Then
				UpdateAIFields((gAIanames.Item(gAIanames.CurrentRowIndex, 0)))
				gAIanames.Select(gAIanames.CurrentRowIndex)
			End If
		End If
	End Sub
	
	Private Sub UpdateTotalPayments(ByVal sender As System.Object, ByVal cevent As System.Data.DataRowChangeEventArgs)
		Dim cm As CurrencyManager
		cm = BindingContext(dsArtshow, "ArtistPayments")
		' Bound edits are committed and the view refreshed before summing, so the row being
		' changed is counted.
		cm.EndCurrentEdit()
		cm.Refresh()
		ComputeTotalPayments()
	End Sub
	
	Private Sub ComputeTotalPayments()
		Dim pit_row As dsArtshow.ArtistPaymentsRow
		Dim total As Decimal
		total = 0
		' With no payment rows the total is zero.
		For Each pit_row In dsArtshow.ArtistPayments
			If pit_row.RowState <> DataRowState.Deleted Then total = total + pit_row.amount
		Next 
		tAIpaid.Text = Format(total, "Currency")
		UpdateFeeBalance()
	End Sub
	
	Private Sub UpdateFeeBalance()
		Dim fee, mailinfee, award, retpostage, paid, adjust, balance As Decimal
		fee = 0
		mailinfee = 0
		award = 0
		retpostage = 0
		paid = 0
		adjust = 0
		balance = 0
		If tAIfees.Text.Length > 0 Then
			fee = decimal.Parse(tAIfees.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAImailinfee.Text.Length > 0 Then
			mailinfee = decimal.Parse(tAImailinfee.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAIaward.Text.Length > 0 Then
			award = decimal.Parse(tAIaward.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAIretpostage.Text.Length > 0 Then
			retpostage = decimal.Parse(tAIretpostage.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAIpaid.Text.Length > 0 Then
			paid = decimal.Parse(tAIpaid.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAIadjust.Text.Length > 0 Then
			adjust = decimal.Parse(tAIadjust.Text, System.Globalization.NumberStyles.Currency)
		End If
		' A positive balance means the artist has paid more than they owe, after awards. Example:
		' paid 50, fees 40, mail-in 10, award 25, postage 5, adjust 0 gives 20. Each box is parsed
		' as currency in the current culture, and an empty box counts as zero.
		balance = paid - fee - mailinfee + award - retpostage - adjust
		tAIbalance.Text = Format(balance, "Currency")
	End Sub
	
	Private Sub InitArtistShowPage(ByVal bInit As Boolean)
		Dim aTableStyle As New DataGridTableStyle()
		Dim aTextBoxColumn As DataGridTextBoxColumn
		Dim aBoolColumn As DataGridBoolColumn
		
		' This must match the DataTable name, or the grid ignores the style.
		aTableStyle.MappingName = "ArtistGrid"
		aTableStyle.RowHeaderWidth = 15
		aTableStyle.GridLineColor = System.Drawing.SystemColors.ControlDarkDark
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "artistid"
		aTextBoxColumn.HeaderText = "Artist ID"
		aTextBoxColumn.Width = 50
		aTextBoxColumn.ReadOnly = True
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "lastname"
		aTextBoxColumn.HeaderText = "Last Name"
		aTextBoxColumn.Width = 100
		aTextBoxColumn.ReadOnly = True
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "firstname"
		aTextBoxColumn.HeaderText = "First Name"
		aTextBoxColumn.Width = 100
		aTextBoxColumn.ReadOnly = True
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "panels"
		aTextBoxColumn.HeaderText = "Panels"
		aTextBoxColumn.Width = 50
		aTextBoxColumn.Alignment = HorizontalAlignment.Right
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "tables"
		aTextBoxColumn.HeaderText = "Tables"
		aTextBoxColumn.Width = 50
		aTextBoxColumn.Alignment = HorizontalAlignment.Right
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		If (pShowPrintshop) Then
			aTextBoxColumn = New DataGridTextBoxColumn
			aTextBoxColumn.MappingName = "prints"
			aTextBoxColumn.HeaderText = "Prints"
			aTextBoxColumn.Width = 50
			aTextBoxColumn.Alignment = HorizontalAlignment.Right
			aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		End If
		
		If (pShowArtistAlley) Then
			aTextBoxColumn = New DataGridTextBoxColumn
			aTextBoxColumn.MappingName = "alley"
			aTextBoxColumn.HeaderText = "A Alley"
			aTextBoxColumn.Width = 50
			aTextBoxColumn.Alignment = HorizontalAlignment.Right
			aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		End If
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "fees"
		aTextBoxColumn.HeaderText = "Fees"
		aTextBoxColumn.Width = 50
		aTextBoxColumn.Alignment = HorizontalAlignment.Right
		aTextBoxColumn.NullText = ""
		aTextBoxColumn.Format = "c02"
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "feeadjust"
		aTextBoxColumn.HeaderText = "Adjust"
		aTextBoxColumn.Width = 50
		aTextBoxColumn.Alignment = HorizontalAlignment.Right
		aTextBoxColumn.NullText = ""
		aTextBoxColumn.Format = "c02"
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aBoolColumn = New DataGridBoolColumn()
		aBoolColumn.MappingName = "mailin"
		aBoolColumn.HeaderText = "Mail In"
		aBoolColumn.Width = 50
		aBoolColumn.Alignment = HorizontalAlignment.Center
		aBoolColumn.AllowNull = False
		aTableStyle.GridColumnStyles.Add(aBoolColumn)
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "retpostage"
		aTextBoxColumn.HeaderText = "Postage"
		aTextBoxColumn.Width = 50
		aTextBoxColumn.Alignment = HorizontalAlignment.Right
		aTextBoxColumn.NullText = ""
		aTextBoxColumn.Format = "c02"
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "award"
		aTextBoxColumn.HeaderText = "Award"
		aTextBoxColumn.Width = 50
		aTextBoxColumn.Alignment = HorizontalAlignment.Right
		aTextBoxColumn.NullText = ""
		' Awards show whole currency units, while the other money columns show two decimals.
		aTextBoxColumn.Format = "c00"
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aBoolColumn = New DataGridBoolColumn()
		aBoolColumn.MappingName = "wantpower"
		aBoolColumn.HeaderText = "Power"
		aBoolColumn.Width = 50
		aBoolColumn.Alignment = HorizontalAlignment.Center
		aBoolColumn.AllowNull = False
		aTableStyle.GridColumnStyles.Add(aBoolColumn)
		
		aBoolColumn = New DataGridBoolColumn()
		aBoolColumn.MappingName = "wantlights"
		aBoolColumn.HeaderText = "Lights"
		aBoolColumn.Width = 50
		aBoolColumn.Alignment = HorizontalAlignment.Center
		aBoolColumn.AllowNull = False
		aTableStyle.GridColumnStyles.Add(aBoolColumn)
		
		aBoolColumn = New DataGridBoolColumn()
		aBoolColumn.MappingName = "wantdoublewide"
		aBoolColumn.HeaderText = "DWide"
		aBoolColumn.Width = 50
		aBoolColumn.Alignment = HorizontalAlignment.Center
		aBoolColumn.AllowNull = False
		aTableStyle.GridColumnStyles.Add(aBoolColumn)
		If (pShowPrintshop) Then
			aBoolColumn = New DataGridBoolColumn()
			aBoolColumn.MappingName = "printshop"
			aBoolColumn.HeaderText = "Printshop"
			aBoolColumn.Width = 50
			aBoolColumn.Alignment = HorizontalAlignment.Center
			aBoolColumn.AllowNull = False
			aTableStyle.GridColumnStyles.Add(aBoolColumn)
		End If
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "location"
		aTextBoxColumn.HeaderText = "Location"
		aTextBoxColumn.Width = 100
		aTextBoxColumn.NullText = ""
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		aTextBoxColumn = New DataGridTextBoxColumn
		aTextBoxColumn.MappingName = "comment"
		aTextBoxColumn.HeaderText = "Comment"
		aTextBoxColumn.Width = 55
		aTextBoxColumn.NullText = ""
		aTableStyle.GridColumnStyles.Add(aTextBoxColumn)
		
		' Existing styles are cleared, so repeated calls replace the style rather than adding
		' another.
		gAartists.TableStyles.Clear()
		gAartists.TableStyles.Add(aTableStyle)
		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them.
		dsArtshow.ArtistGrid.Clear()
		' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
		gAartists.DataSource = Nothing
		For retry As Integer = 1 To 5
			Try
				dsArtshow.ArtistGrid.Clear()
				daArtistGrid.Fill(dsArtshow.ArtistGrid)
			Catch e As System.Data.SqlClient.SqlException
				If e.Class < 20 Or retry = 5 Then MsgBox("Caught exception: " & e.Message & vbNewLine & e.StackTrace) : Exit For
				Continue For
			End Try
			Exit For
		Next 
		gAartists.DataSource = dvArtistGrid
		If gAartists.CurrentRowIndex >= 0 And gAartists.BindingContext(gAartists.DataSource, gAartists.DataMember).Count > 0 Then
			gAartists.Select(gAartists.CurrentRowIndex)
		End If
	End Sub
	
End Class
