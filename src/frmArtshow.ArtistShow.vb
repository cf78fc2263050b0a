Option Strict Off
Option Explicit On
Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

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

    ''' <summary>
    ''' Refills ArtistGrid from the database, then reselects the remembered artist.
    ''' </summary>
    Private Sub LoadArtistGrid()

        Dim iCount As Integer
        ' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
        ' the list is cleared while bound, which unselects them. It breaks on a Fill into its empty
        ' list, so it is bound again after the Fill.
        dsArtshow.ArtistGrid.Clear()
        gAartists.DataSource = Nothing
        ' Up to five attempts. Only a SqlException of class 20 or higher, the SQL Server range for
        ' fatal or connection-level errors, is retried, and it is retried silently. The fifth
        ' such failure is shown.
        For iCount = 1 To 5
            Try

                daArtistGrid.Fill(dsArtshow.ArtistGrid)

                Exit For

            Catch e As SqlClient.SqlException

                ' A lower-class error will not go away on retry, so it is shown once and the loop
                ' stops.
                If e.Class < 20 Or iCount = 5 Then
                    MsgBox("Caught exception: " + e.Message + vbCrLf + e.StackTrace)
                    Exit For
                End If

            End Try
        Next
        gAartists.DataSource = dvArtistGrid
        ' Mono's DataGridBoolColumn draws row 0 from its own edit state until the column is first
        ' edited; an edit of row 0 ended by abort makes it draw the row's value.
        If gAartists.BindingContext(gAartists.DataSource, gAartists.DataMember).Count > 0 Then
            For Each cs As DataGridColumnStyle In gAartists.TableStyles(0).GridColumnStyles
                If TypeOf cs Is DataGridBoolColumn Then gAartists.EndEdit(cs, 0, True)
            Next
        End If

        ' Runs even when the fill failed, and reselects against whatever rows the table still
        ' holds.
        If Not bInitializing Then FindGridArtist(sCurrentArtistLast, sCurrentArtistFirst)

    End Sub
    ''' <summary>
    ''' Saves pending artist edits with the same retry rule, then records the highlighted artist's
    ''' names.
    ''' </summary>
    Private Sub UpdateArtistGrid()
        If bAInUpdate Then Exit Sub
        Try
            bAInUpdate = True

            Dim cm As CurrencyManager
            Dim iRowsChanged As Integer
            Dim iCount As Integer

            For iCount = 1 To 5
                Try

                    cm = CType(Me.BindingContext.Item(dsArtshow, "ArtistGrid"), CurrencyManager)

                    ' Commits the cell being edited into the DataTable. Without it, Update would
                    ' not send the last edit. It is repeated on each attempt.
                    cm.EndCurrentEdit()

                    iRowsChanged = daArtistGrid.Update(dsArtshow.ArtistGrid)

                    Exit For

                Catch e As SqlClient.SqlException

                    If e.Class < 20 Or iCount = 5 Then
                        MsgBox("Caught exception: " + e.Message + vbCrLf + e.StackTrace)
                        Exit For
                    End If

                End Try
            Next

        Catch e As DataException
            MsgBox("Update Failed: " & e.Message)
        Finally
            ' Cleared in Finally, so a failed save never blocks later saves. Exceptions other than
            ' SqlException and DataException still pass out of this method.
            bAInUpdate = False
        End Try

        ' save off the highlighted ArtistLast
        If Not bInitializing Then
            ' In this grid, column 1 is the last name and column 2 the first name. DBNull is
            ' stored as an empty string. With no current row, the previous names are kept.
            If (gAartists.CurrentRowIndex >= 0 And gAartists.BindingContext(gAartists.DataSource, gAartists.DataMember).Count > 0) Then
                If (TypeOf gAartists.Item(gAartists.CurrentRowIndex, 1) Is DBNull) Then
                    sCurrentArtistLast = ""
                Else
                    sCurrentArtistLast = gAartists.Item(gAartists.CurrentRowIndex, 1)
                End If

                If (TypeOf gAartists.Item(gAartists.CurrentRowIndex, 2) Is DBNull) Then
                    sCurrentArtistFirst = ""
                Else
                    sCurrentArtistFirst = gAartists.Item(gAartists.CurrentRowIndex, 2)
                End If
            End If
        End If

    End Sub

    Private Sub bAupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAupdate.Click
        UpdateArtistGrid()
    End Sub

    Private Sub bAartistlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAartistlist.Click
        Dim dsl As dsReportData
        Dim agl As crArtistList
        Dim mask As Keys

        ' Read before the slow database fill, so the choice reflects the Shift state at click
        ' time.
        mask = Control.ModifierKeys
        dsl = New dsReportData ' Create dataset for report

        Dim iCount As Integer

        For iCount = 1 To 5

            Try
                daArtistGrid.Fill(dsl.ArtistGrid)
                ' These are set by position, so the order must match the SelectCommand's parameter
                ' collection. Index 0 is not set here.
                daArtshowStats.SelectCommand.Parameters(1).Value = pTaxRate
                daArtshowStats.SelectCommand.Parameters(2).Value = pCommission
                daArtshowStats.SelectCommand.Parameters(3).Value = pPrintshopCommission
                daArtshowStats.Fill(dsl.ArtshowStats)

                Exit For

            Catch ex As SqlClient.SqlException

                If ex.Class < 20 Or iCount = 5 Then
                    MsgBox("Caught exception: " + ex.Message + vbCrLf + ex.StackTrace)
                    Exit For
                End If

            End Try
        Next

        ' Built even if the fill failed, in which case the report shows only the rows that loaded.
        agl = New crArtistList
        agl.SetDataSource(dsl)

        agl.SetParameterValue("conname", pConName)
        agl.SetParameterValue("showprintshop", pShowPrintshop)
        agl.SetParameterValue("showartistalley", pShowArtistAlley)
        agl.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

        ' Holding Shift opens a preview the same size and position as this form. Otherwise the
        ' report goes straight to the printer.
        If (mask And Keys.Shift) Then
            Dim rvart As frmReportViewer
            rvart = New frmReportViewer
            rvart.Size = Size
            rvart.DesktopLocation = DesktopLocation
            rvart.Text = pConName + " - Artist List"
            rvart.rvRptViewer.DisplayGroupTree = False
            rvart.rvRptViewer.ReportSource = agl
            rvart.Show()
        Else
            ' One copy, not collated. Start and end page 0 print all pages.
            agl.PrintToPrinter(1, False, 0, 0)
        End If


    End Sub

    ''' <summary>
    ''' Selects the best row for a name, compared case-insensitively. An exact last and first name
    ''' match wins. Failing that, the first row with the same last name whose first name sorts after
    ''' the given one is chosen. Failing that, the row with the smallest last name after the given
    ''' one is chosen. For "Smith, Bob" with rows Smith Al, Smith Carl and Taylor, Smith Carl is
    ''' selected.
    ''' </summary>
    Private Sub FindGridArtist(ByVal lastname As String, Optional ByVal firstname As String = "")
        Dim firstnameUp As String
        Dim lastnameUp As String
        Dim foundRow As Integer
        Dim nearestname As Object
        Dim iCount As Integer
        Dim incell As DataGridCell

        If lastname = "" Then
            Exit Sub
        End If

        iCount = 0
        foundRow = -1
        ' Upper bound for the nearest-greater last name. A last name sorting at or after "ZZZZZ"
        ' is never picked as nearest.
        nearestname = "ZZZZZ"
        lastnameUp = lastname.ToUpper
        firstnameUp = firstname.ToUpper

        For iCount = 0 To gAartists.BindingContext.Item(dsArtshow.ArtistGrid).Count - 1

            '
            ' Column 1 holds the last name. Check it for a NULL value.
            ' If actual data exists in the column, compare it
            ' against the last name the user provided.
            '
            If Not (gAartists(iCount, 1).GetType() Is GetType(DBNull)) Then
                ' Late-bound calls on cell values. This needs Option Strict Off and fails at run
                ' time on a non-string cell.
                If (gAartists(iCount, 1).ToUpper = lastnameUp) Then

                    nearestname = gAartists(iCount, 1).ToUpper
                    '
                    ' If the first name is null assign the first row on which
                    ' lastnameUp matches. If firstnameUp is not an empty string 
                    ' continue with the loop to look for better matches.
                    '
                    If (gAartists(iCount, 2).GetType() Is GetType(DBNull)) Then
                        ' A row with a null first name matches only when no first name was given.
                        ' Otherwise it is passed over.
                        If firstnameUp.Length = 0 Then
                            foundRow = iCount
                            Exit For
                        Else
                            Continue For
                        End If
                    End If

                    If gAartists(iCount, 2).ToUpper = firstnameUp Then
                        '
                        ' This case should find an exact match if one exists and end the loop.
                        '
                        foundRow = iCount
                        Exit For
                    ElseIf (foundRow = -1) And (gAartists(iCount, 2).ToUpper > firstnameUp) Then
                        '
                        ' This case should set the found row to the index of the.
                        ' row which contains the value closest to but greater than the provided first name.
                        '
                        foundRow = iCount
                    End If
                ElseIf (gAartists(iCount, 1).ToUpper > lastnameUp) Then
                    ' Once a same-last-name row has been seen, nearestname equals that name, so
                    ' later, greater last names replace foundRow only while no row is found.
                    If (nearestname > gAartists(iCount, 1).ToUpper) Or foundRow = -1 Then
                        '
                        ' This will make foundRow equal to the index of the row
                        ' which contains the last name that is closest to but 
                        ' greater than lastnameUp.
                        '
                        nearestname = gAartists(iCount, 1).ToUpper
                        foundRow = iCount
                    End If
                End If
            End If
        Next
        If foundRow >= 0 Then
            ' With no match, the current selection is left untouched.
            gAartists.UnSelect(gAartists.CurrentRowIndex)
            incell = New DataGridCell(foundRow, 0)
            gAartists.CurrentCell = incell
            gAartists.CurrentRowIndex = foundRow
        End If

    End Sub
End Class
