Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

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
        Dim lastnameStart As Object
        Dim iCount As Integer
        Dim incell As DataGridCell

        If lastname = "" Then
            Exit Sub
        End If

        iCount = 0
        foundRow = -1
        ' Upper bound for the nearest-greater last name. A last name sorting at or after "ZZZZZ"
        ' is never picked as nearest.
        lastnameStart = "ZZZZZ"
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

                    lastnameStart = gAartists(iCount, 1).ToUpper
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
                    ' Once a same-last-name row has been seen, lastnameStart equals that name, so
                    ' later, greater last names replace foundRow only while no row is found.
                    If (lastnameStart > gAartists(iCount, 1).ToUpper) Or foundRow = -1 Then
                        '
                        ' This will make foundRow equal to the index of the row
                        ' which contains the last name that is closest to but 
                        ' greater than lastnameUp.
                        '
                        lastnameStart = gAartists(iCount, 1).ToUpper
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

    ''' <summary>
    ''' Builds the pieces grid style from the current p* display flags and reloads piece states and
    ''' artist names. Pass True only once. A second True call would add a duplicate ArtistShowNames
    ''' style and a second search handler.
    ''' </summary>
    Private Sub InitPiecesPage(ByVal bInit As Boolean)

        Dim cboColumn As DataGridComboBoxColumn
        Dim txttablestyle As DataGridTableStyle
        Dim textcolumn As DataGridTextBoxColumn

        'Create a DataGridTableStyle object named ArtistShowNames.
        If bInit Then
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

        ' Rebuilt on every call, so toggling a display flag takes effect when this runs again.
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

        ' The title widens by each hidden column's width, keeping the row width steady. With all
        ' three hidden, the width is 170 + 150 + 70 + 50 = 440.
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
        textcolumn.Format = "c00"
        ' Each call makes new column objects, so handlers attach to new text boxes rather than
        ' stacking on old ones.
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
        ' Shows either the after-auction amount or a yes/no choice bound to minafterauction, never
        ' both.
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

        ' Sets the row height to the combo box height so the state dropdown fits within a row.
        txttablestyle.PreferredRowHeight = cboColumn.ColumnComboBox.Height
        txttablestyle.GridColumnStyles.Add(cboColumn)

        'Create a dataColumnstyle object named BuyerId.
        textcolumn = New DataGridTextBoxColumn()
        textcolumn.MappingName = "buyerid"
        textcolumn.HeaderText = "Buyer"
        textcolumn.Width = 50
        textcolumn.NullText = ""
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

        ' An ArgumentException from Clear is ignored, so the new style is still added.
        Try
            gPpieces.TableStyles.Clear()
        Catch e As System.ArgumentException

        End Try
        gPpieces.TableStyles.Add(txttablestyle)

        ' Deleting piece rows through the view follows pAllowDeletePiece.
        dvArtistPieces.AllowDelete = pAllowDeletePiece

        ' Load the data for the first time
        Dim iCount As Integer

        For iCount = 1 To 5

            Try

                ' Cleared first so a reload drops rows no longer returned. PieceStates must hold
                ' its rows before the State combo can show names.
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
        gPsnames.DataSource = dvArtistShowNames

    End Sub
    Private Sub LoadArtistPieces()
        Dim iCount As Integer
        ' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
        gPsnames.DataSource = Nothing

        For iCount = 1 To 5
            Try
                ' Not cleared first, so Fill merges into the existing rows. Without a primary key,
                ' it would append duplicates.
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

        ' Column 0 is the artist id. The pieces grid is refreshed for the highlighted artist.
        If gPsnames.CurrentRowIndex >= 0 And gPsnames.BindingContext(gPsnames.DataSource, gPsnames.DataMember).Count > 0 Then
            UpdatePGrid(gPsnames(gPsnames.CurrentRowIndex, 0))
            gPsnames.Select(gPsnames.CurrentRowIndex)
        End If

        If Not bInitializing Then FindPieceArtist(sCurrentArtistLast, sCurrentArtistFirst)
    End Sub
    Private Sub UpdateArtistPieces()
        If bPInUpdate Then Exit Sub
        Try
            bPInUpdate = True

            Dim cm As CurrencyManager
            Dim iRowsChanged As Integer
            Dim iCount As Integer

            For iCount = 1 To 5
                Try

                    cm = CType(Me.BindingContext.Item(dsArtshow, "ArtistPieces"), CurrencyManager)
                    ' Commits the in-progress cell before Update, so the edited piece value is
                    ' included.
                    cm.EndCurrentEdit()

                    iRowsChanged = daArtistPieces.Update(dsArtshow.ArtistPieces)

                    ' The message box text is cleared only after a successful save.
                    tPmessage.Text = ""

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
            bPInUpdate = False
        End Try

        ' save off the highlighted ArtistLast
        If Not bInitializing Then
            If (gPsnames.CurrentRowIndex < 0 Or gPsnames.BindingContext(gPsnames.DataSource, gPsnames.DataMember).Count = 0) Then
                sCurrentArtistLast = ""
                sCurrentArtistFirst = ""
            Else
                ' In this grid, column 1 is the first name and column 2 the last name, the reverse
                ' of gAartists. With no current row, both names are cleared.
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
End Class
