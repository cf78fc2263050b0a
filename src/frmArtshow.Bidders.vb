' The bidder page of the art show form. A grid of bidder names is filled from daBidderNames into
' dsArtshow.BidderNames and shown through dvBidderNames. Moving to another bidder, by clicking the
' grid or by searching, first calls UpdateBidderInfo to save pending edits and refresh the names,
' then UpdateBFields loads that bidder's BidderInfo and BidderPieceCnt. bBInUpdate blocks re-entry
' into the save, bBAddingBidder marks a blank row added by the Add New button, and
' sCurrentBidderID keeps the bidder to return to after a reload.
Imports System.Data.SqlClient
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form

	'  BIDDER SUBS
	Private Sub InitBiddersPage(ByVal bInit As Boolean)
		Dim cBidderID As System.Windows.Forms.DataGridTextBoxColumn
		Dim cFirstName As System.Windows.Forms.DataGridTextBoxColumn
		Dim cLastName As System.Windows.Forms.DataGridTextBoxColumn
		Dim gBBidderNameTableStyle As System.Windows.Forms.DataGridTableStyle
		Dim iTry As Integer
		' The table style and the search handler are added only on the first call; adding them
		' again would give the grid a second style and run the handler twice per keystroke.
		If bInit Then
			' set up bidder names
			gBBidderNameTableStyle = New System.Windows.Forms.DataGridTableStyle
			gBBidderNameTableStyle.MappingName = "BidderNames"
			gBBidderNameTableStyle.RowHeaderWidth = 15
			gBBidderNameTableStyle.GridLineColor = System.Drawing.SystemColors.ControlDarkDark

			cBidderID = New System.Windows.Forms.DataGridTextBoxColumn
			cBidderID.MappingName = "bidderid"
			cBidderID.HeaderText = "Bidder ID"
			cBidderID.Width = 55
			cBidderID.NullText = ""
			gBBidderNameTableStyle.GridColumnStyles.Add(cBidderID)

			cFirstName = New System.Windows.Forms.DataGridTextBoxColumn
			cFirstName.MappingName = "firstname"
			cFirstName.HeaderText = "First Name"
			cFirstName.Width = 100
			cFirstName.NullText = ""
			gBBidderNameTableStyle.GridColumnStyles.Add(cFirstName)

			cLastName = New System.Windows.Forms.DataGridTextBoxColumn
			cLastName.MappingName = "lastname"
			cLastName.HeaderText = "Last Name"
			cLastName.NullText = ""
			cLastName.Width = 105
			gBBidderNameTableStyle.GridColumnStyles.Add(cLastName)
			gBbnames.TableStyles.Add(gBBidderNameTableStyle)
			AddHandler tBsearch.TextChanged, AddressOf tBsearch_TextChanged
		End If

		' The table is cleared on each attempt, so after a retry it holds only the last result.
		For iTry = 1 To 5
			Try
				dsArtshow.BidderNames.Clear()
				' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
				gBbnames.DataSource = Nothing
				daBidderNames.Fill(dsArtshow.BidderNames)
				Exit For
			Catch eX As SqlException
				' An SqlException of severity below 20 is shown at once and not retried; 20 or
				' higher is retried silently until the fifth attempt.
				If eX.Class < 20 Or iTry = 5 Then
					MsgBox("Caught exception: " & eX.Message & vbCrLf & eX.StackTrace)
					Exit For
				End If
			End Try
		Next
		' The grid is rebound whether or not the fill succeeded, so it shows whatever the table
		' now holds.
		gBbnames.DataSource = dvBidderNames

	End Sub

	Private Sub LoadBidderInfo()
		Dim iTry As Integer
		' Mono's DataGrid breaks on a Fill into its empty list, so it is unbound while the list is filled.
		gBbnames.DataSource = Nothing
		For iTry = 1 To 5
			Try
				daBidderNames.Fill(dsArtshow.BidderNames)
				Exit For
			Catch eX As SqlException
				If eX.Class < 20 Or iTry = 5 Then
					MsgBox("Caught exception: " & eX.Message & vbCrLf & eX.StackTrace)
					Exit For
				End If
			End Try
		Next
		gBbnames.DataSource = dvBidderNames

		' Both checks are needed: CurrentRowIndex can be 0 while the bound list has no rows.
		If gBbnames.CurrentRowIndex >= 0 And gBbnames.BindingContext(gBbnames.DataSource, gBbnames.DataMember).Count > 0 Then
			UpdateBFields(gBbnames.Item(gBbnames.CurrentRowIndex, 0))
			gBbnames.Select(gBbnames.CurrentRowIndex)
		End If
		' During initial setup no bidder is looked up; afterwards the grid returns to the bidder
		' saved last.
		If Not bInitializing Then
			FindBidder(sCurrentBidderID)
		End If

	End Sub

	Private Sub UpdateBidderInfo()
		Dim CurMgr As CurrencyManager
		Dim retval As Integer
		Dim blast As String = ""
		Dim bfirst As String = ""
		Dim irow As Integer
		Dim iTry As Integer

		' Moving the grid's current row below raises CurrentCellChanged, whose handler calls this
		' method again; the flag makes that inner call return at once.
		If bBInUpdate Then
			Exit Sub
		End If

		Try
			bBInUpdate = True
			For iTry = 1 To 5
				Try
					CurMgr = CType(Me.BindingContext(dsArtshow, "BidderInfo"), CurrencyManager)
					' EndCurrentEdit pushes values still held in the bound text boxes into the
					' BidderInfo row before it is read and saved.
					CurMgr.EndCurrentEdit()
					If dsArtshow.BidderInfo.Rows.Count > 0 Then
						If Not dsArtshow.BidderInfo(0).IslastnameNull Then
							blast = dsArtshow.BidderInfo(0).lastname
						End If
						' A row with no last name is not saved. Instead the details are reloaded
						' from the grid's current bidder, which discards the edits, for example an
						' Add New row left blank.
						If blast <> "" Then
							If Not dsArtshow.BidderInfo(0).IsfirstnameNull Then
								bfirst = dsArtshow.BidderInfo(0).firstname
							End If

							retval = daBidderInfo.Update(dsArtshow.BidderInfo)

							' Under Mono a Fill that adds a row moves the grid's current row while the Fill's
							' reader is open, so the grid is unbound while a new bidder's row is filled, and
							' bound again at row 0.
							If bBAddingBidder Then gBbnames.DataSource = Nothing
							daBidderNames.Fill(dsArtshow.BidderNames)
							If bBAddingBidder Then BindingContext(dvBidderNames).Position = 0 : gBbnames.DataSource = dvBidderNames
							' The new bidder is found by matching first and last name against grid
							' columns 1 and 2. The first match wins, and if none matches, row 0
							' stays current.
							If bBAddingBidder Then
								irow = 0
								For irow = 0 To gBbnames.BindingContext(dsArtshow.BidderNames).Count - 1
									If gBbnames.Item(irow, 1).ToString = bfirst And gBbnames.Item(irow, 2).ToString = blast Then
										gBbnames.CurrentRowIndex() = irow
										Exit For
									End If
								Next


							End If
						Else
							UpdateBFields(gBbnames.Item(gBbnames.CurrentRowIndex, 0))
						End If

					End If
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
			' Both flags are reset even after a DataException, so a failed save does not block
			' later updates.
			bBAddingBidder = False
			bBInUpdate = False
		End Try
		' Read from the bound ID box after the save, so LoadBidderInfo can return to this bidder.
		sCurrentBidderID = tBbidderid.Text

	End Sub

	Private Sub bBaddnew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bBaddnew.Click
		Dim CurMgr As CurrencyManager

		' Saves the bidder on screen before the detail table is cleared; bBAddingBidder is still
		' false at this point, so that bidder is treated as an existing one.
		UpdateBidderInfo()
		dsArtshow.BidderInfo.Clear()
		dsArtshow.BidderInfo.AddBidderInfoRow("", "", "", "", "", "", "", "", "", "", "", "", "", "")
		CurMgr = CType(Me.BindingContext(dsArtshow, "BidderInfo"), CurrencyManager)
		CurMgr.Refresh()
		bBAddingBidder = True

	End Sub

	Private Sub bBupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bBupdate.Click
		UpdateBidderInfo()
	End Sub

    Private Sub bBreceipt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bBreceipt.Click
        Dim bidderID As String
		Dim dsReceipt As dsReportData
		Dim i As Integer
		Dim r As crBidderReceipt
		
		Dim mods As Keys = System.Windows.Forms.Control.ModifierKeys
		
		' Holding Alt selects every bidder, passing "%" instead of one bidder ID.
		If mods And Keys.Alt Then
			If MsgBox("Are you sure you want print all Bidder Receipts?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            bidderID = "%"
        Else
            bidderID = GetBidderID()
        End If

        ' Fill Data Set
        dsReceipt = New dsReportData
		' Up to five attempts. A SqlException of severity 20 or higher is a connection-level error
		' and is retried silently; a lower severity, or the fifth failure, is shown once, and then
		' no receipt is printed.
		For i = 1 To 5
			Try
                ' Parameters are set by position; they must match the order of the parameters in
                ' each select command.
                Me.daBidderReceipt.SelectCommand.Parameters(1).Value = Me.pTaxRate
                Me.daBidderReceipt.SelectCommand.Parameters(2).Value = bidderID
                dsReceipt.Clear()
                Me.daBidderReceipt.Fill(dsReceipt.BidderReceipt)

                Me.daBidderReceiptDetail.SelectCommand.Parameters(0).Value = bidderID
				Me.daBidderReceiptDetail.Fill(dsReceipt.BidderReceiptDetail)
				
				Exit For
			Catch ex As System.Data.SqlClient.SqlException
				If ex.Class < 20 Or i = 5 Then
					MsgBox("Caught exception: " & ex.Message & vbCrLf & ex.StackTrace)
					Exit Sub
				End If
			End Try
		Next i
		
		' Set the data source
		r = New crBidderReceipt
        r.SetDataSource(dsReceipt)
        r.SetParameterValue("conname", Me.pConName)
        ' "p02" formats as a percentage with two decimals, so 0.0825 becomes 8.25% in an en-US
        ' culture.
        r.SetParameterValue("taxrate", Format(pTaxRate, "p02"))
        r.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
		
		' Holding Shift shows the report in a viewer instead of printing it; the group tree is
		' shown only for the report of all bidders.
		If mods And Keys.Shift Then
            Dim frmViewer As New frmReportViewer
            frmViewer.Size = Me.Size
            frmViewer.DesktopLocation = Me.DesktopLocation
            If mods And Keys.Alt Then
                frmViewer.Text = Me.pConName & " - All Bidder Recipts"
                frmViewer.rvRptViewer.DisplayGroupTree = True
            Else
                frmViewer.Text = Me.pConName & " - " & bidderID & " Bidder Receipt"
                frmViewer.rvRptViewer.DisplayGroupTree = False
            End If
            frmViewer.rvRptViewer.ReportSource = r
            frmViewer.Show()
        Else
            ' Prints pNumPrintReceipts uncollated copies; a start and end page of 0 print all
            ' pages.
            r.PrintToPrinter(Me.pNumPrintReceipts, False, 0, 0)
		End If
	End Sub
	
	Private Sub bBcheckout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bBcheckout.Click
		Dim bidderID As String
		
		bidderID = GetBidderID()
        ' The form is shown modally and disposed after it closes, because closing a dialog does
        ' not dispose it.
        With New frmBidderCheckout
            .pBidderID = bidderID
            .pArtshow = Me
            .ShowDialog(Me)
            .Dispose()
        End With


	End Sub
	
    Private Sub tBsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' An empty box is ignored, so clearing the search leaves the selection where it is.
        If Me.tBsearch.Text = "" Then Exit Sub

        FindBidder(tBsearch.Text)
        ' Focus is set back here because UpdateBFields moves it to the last-name box.
        tBsearch.Focus()
    End Sub
	
	Private Sub gBbnames_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gBbnames.CurrentCellChanged
		Dim r As Integer
		Dim bidderID As String
		
		r = Me.gBbnames.CurrentRowIndex
		' The ID is read before UpdateBidderInfo, because that call can refill the grid and move
		' its rows.
		bidderID = CStr(Me.gBbnames.Item(r, 0))

		UpdateBidderInfo()
		Me.gBbnames.Select(r)
		
		UpdateBFields(bidderID)
	End Sub
	
	Private Function GetBidderID() As String
		Return Me.gBbnames.Item(Me.gBbnames.CurrentRowIndex, 0)
	End Function
	
	Private Sub FindBidder(ByVal search As String)
		Dim i, bestrow As Integer
		Dim match As String
		Dim col As Integer
		Dim bidderid As String
		
		If search = "" Then
			Exit Sub
		End If
		
		bestrow = -1
		' Acts as an upper bound for the nearest match: a value at or above "ZZZZZ" is never
		' chosen as a near match.
		match = "ZZZZZ"
		col = 2
		bidderid = search.ToUpper
		
		If bidderid.Length > 1 Then
            ' A digit in the second position marks a bidder ID, and zeros are inserted after the
            ' first character to make five characters. "a7" becomes "A0007" and "B12" becomes
            ' "B0012". After one padding step the later length checks no longer match, and the
            ' search moves to the ID column.
            If System.Char.IsDigit(bidderid.Chars(1)) Then
                If bidderid.Length = 2 Then
                    bidderid = bidderid.Substring(0, 1) & "000" & bidderid.Substring(1)
                End If

                If bidderid.Length = 3 Then
                    bidderid = bidderid.Substring(0, 1) & "00" & bidderid.Substring(1)
                End If

                If bidderid.Length = 4 Then
                    bidderid = bidderid.Substring(0, 1) & "0" & bidderid.Substring(1)
                End If

                col = 0
            End If
        End If
		
		For i = 0 To Me.gBbnames.BindingContext.Item(Me.dsArtshow.BidderNames).Count - 1
			' An exact match ends the search. Otherwise the smallest value above the search text
			' is kept, so "SM" finds "SMITH" before "SNOW".
			If Me.gBbnames.Item(i, col).ToUpper = bidderid Then
				bestrow = i
				Exit For
			ElseIf Me.gBbnames.Item(i, col).ToUpper > bidderid AndAlso Me.gBbnames.Item(i, col).ToUpper < match Then 
				match = Me.gBbnames.Item(i, col).ToUpper
				bestrow = i
			End If
		Next 
		
		' If every value sorts below the search text, nothing is found and the selection is left
		' unchanged.
		If bestrow >= 0 Then
			UpdateBidderInfo()
			Me.gBbnames.UnSelect(Me.gBbnames.CurrentRowIndex)
			Me.gBbnames.CurrentRowIndex = bestrow
			Me.gBbnames.Select(bestrow)
			Me.UpdateBFields(Me.gBbnames.Item(bestrow, 0))
		End If
	End Sub
	
    Private Sub UpdateBFields(ByRef bidderid As String)
		Dim i As Integer
		
		For i = 1 To 5
			Try
				' Each table is cleared before it is filled, so no rows from the previous bidder
				' remain if a fill is retried.
				Me.dsArtshow.BidderInfo.Clear()
				Me.daBidderInfo.SelectCommand.Parameters(0).Value = bidderid
				Me.daBidderInfo.Fill(Me.dsArtshow.BidderInfo)
				
				Me.dsArtshow.BidderPieceCnt.Clear()
				Me.daBidderPieceCnt.SelectCommand.Parameters(0).Value = bidderid
				Me.daBidderPieceCnt.Fill(Me.dsArtshow.BidderPieceCnt)
				
				Exit For
				
			Catch ex As SqlException
				If ex.Class < 20 Or i = 5 Then
					MsgBox("Caught exception: " & ex.Message & vbCrLf & ex.StackTrace)
					Exit For
				End If
			End Try
		Next 
		
		' The last-name box gets focus after every load, whether or not the fill succeeded.
		Me.tBlastname.Focus()	
	End Sub
End Class
