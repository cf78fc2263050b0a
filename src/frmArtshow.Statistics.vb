' Runs the Statistics tab of the art show form. It sets up the grid column styles and currency
' formatting once, then fills three dataset tables from the database with a retry loop. It rebinds
' the grids and reselects the artist and bidder that were current before the reload.
' UpdateStatistics saves those keys into the shared fields sCurrentArtistLast, sCurrentArtistFirst
' and sCurrentBidderID, and LoadStatistics reads them back through the two Find methods unless
' bInitializing is set. The two report buttons refill a separate report dataset, then print it or,
' with Ctrl held, preview it.
Imports System.Data.SqlClient
Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

#Region " Statistics page event handlers "

    ' Shared variables common to more than one tab page

    Private Sub InitStatisticsPage(ByVal bInit As Boolean)

        ' The styles and Format handlers are added only when bInit is True, so the page must be
        ' initialized that way once before any later call with False. A second call with True
        ' would add a second style with the same mapping name to each grid and a second handler to
        ' each binding.
        If bInit Then

            ' A DataGridTableStyle belongs to one grid only, so a fresh style object is created
            ' for the second grid below rather than reusing this one.
            Dim tsStyle As New DataGridTableStyle
            Dim ColumnStyle As DataGridTextBoxColumn

            ' ----------------------------------------------------------------------------------------------------

            ' Setup datagrid display tables
            tsStyle.MappingName = "DisplayedArtists"
            ' The style applies only while the grid is showing a list whose name matches
            ' MappingName; any other list is drawn with default columns.
            tsStyle.RowHeaderWidth = 15
            tsStyle.GridLineColor = SystemColors.ControlDarkDark

            ColumnStyle = New DataGridTextBoxColumn
            ' Column order sets the index used by DataGrid.Item: first name is column 1 and last
            ' name is column 2, which UpdateStatistics and FindDisplayedArtist read. Reordering
            ' these columns would change which values those methods compare.
            ColumnStyle.MappingName = "artistid"
            ColumnStyle.HeaderText = "Artist ID"
            ColumnStyle.Width = 55
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ColumnStyle = New DataGridTextBoxColumn
            ColumnStyle.MappingName = "firstname"
            ColumnStyle.HeaderText = "First Name"
            ColumnStyle.Width = 88
            ' NullText of "" shows a database null as a blank cell instead of the grid's default
            ' null text. The artist ID column above does not set it.
            ColumnStyle.NullText = ""
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ColumnStyle = New DataGridTextBoxColumn
            ColumnStyle.MappingName = "lastname"
            ColumnStyle.HeaderText = "Last Name"
            ColumnStyle.Width = 90
            ColumnStyle.NullText = ""
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ColumnStyle = New DataGridTextBoxColumn
            ColumnStyle.MappingName = "numpieces"
            ColumnStyle.HeaderText = "# Pieces"
            ColumnStyle.Width = 50
            ColumnStyle.NullText = ""
            ColumnStyle.Alignment = HorizontalAlignment.Center
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ColumnStyle = New DataGridTextBoxColumn
            ColumnStyle.MappingName = "mailin"
            ColumnStyle.HeaderText = "Mailin"
            ColumnStyle.Width = 50
            ColumnStyle.NullText = ""
            ColumnStyle.Alignment = HorizontalAlignment.Center
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ColumnStyle = New DataGridTextBoxColumn
            ColumnStyle.MappingName = "availaa"
            ColumnStyle.HeaderText = "Avail AA"
            ColumnStyle.Width = 50
            ColumnStyle.NullText = ""
            ColumnStyle.Alignment = HorizontalAlignment.Center
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ' Attaching the style is what makes the grid show only these columns, with these
            ' widths, once the DataView is bound in LoadStatistics.
            gSdisplayedartists.TableStyles.Add(tsStyle)

            ' ----------------------------------------------------------------------------------------------------

            ' Setup datagrid uncollected buyers table
            tsStyle = New DataGridTableStyle
            tsStyle.MappingName = "UncollectedBuyers"
            tsStyle.RowHeaderWidth = 15
            tsStyle.GridLineColor = SystemColors.ControlDarkDark

            ColumnStyle = New DataGridTextBoxColumn
            ' The bidder ID is column 0 of this grid, the index that UpdateStatistics and
            ' FindUncollectedBuyer read.
            ColumnStyle.MappingName = "bidderid"
            ColumnStyle.HeaderText = "Bidder ID"
            ColumnStyle.Width = 55
            ColumnStyle.NullText = ""
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ColumnStyle = New DataGridTextBoxColumn
            ColumnStyle.MappingName = "firstname"
            ColumnStyle.HeaderText = "First Name"
            ColumnStyle.Width = 88
            ColumnStyle.NullText = ""
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ColumnStyle = New DataGridTextBoxColumn
            ColumnStyle.MappingName = "lastname"
            ColumnStyle.HeaderText = "Last Name"
            ColumnStyle.NullText = ""
            ColumnStyle.Width = 90
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            ColumnStyle = New DataGridTextBoxColumn
            ColumnStyle.MappingName = "numpieces"
            ColumnStyle.HeaderText = "# Pieces"
            ColumnStyle.Width = 50
            ColumnStyle.NullText = ""
            ColumnStyle.Alignment = HorizontalAlignment.Center
            tsStyle.GridColumnStyles.Add(ColumnStyle)

            gSuncollectedbuyers.TableStyles.Add(tsStyle)

            ' ----------------------------------------------------------------------------------------------------

            ' Setup conversion of money to currency strings as displayed in text boxes

            Dim myBinding As Binding

            ' DataBindings(0) needs each text box to already have at least one binding. Format
            ' fires whenever the bound value is pushed to the control, so only the displayed text
            ' changes and the stored decimal stays as it is.
            myBinding = tSamtapayments.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtafees.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtretpostage.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtawards.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtsales.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtauction.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtquicksale.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamttaxcoll.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtcommission.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtbpayments.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtbcash.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtbcheck.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtbccard.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtpssales.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtpstaxcoll.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString
            myBinding = tSamtpscommission.DataBindings(0)
            AddHandler myBinding.Format, AddressOf DecimalToCurrencyString

        End If

        ' -----------------------------------------------------------------------------------------------------------

        ' Load data into the datagrids
        lblSnumprintshop.Enabled = pShowPrintshop
        ' These Enabled settings run on every call, not only the first, so a changed
        ' show-printshop, artist-alley or quicksale flag takes effect the next time the page is
        ' initialized.
        tSnumprintshop.Enabled = pShowPrintshop
        lblSnumprints.Enabled = pShowPrintshop
        tSnumprints.Enabled = pShowPrintshop
        grpSprintshop.Enabled = pShowPrintshop
        grpSfinprintshop.Enabled = pShowPrintshop
        lblSnumalley.Enabled = pShowArtistAlley
        tSnumalley.Enabled = pShowArtistAlley
        lblSnumquicksale.Enabled = pShowQuicksale
        tSnumquicksale.Enabled = pShowQuicksale
        lblSamtquicksale.Enabled = pShowQuicksale
        tSamtquicksale.Enabled = pShowQuicksale

        LoadStatistics()

    End Sub

    ''' <summary>
    ''' Reloads the statistics, displayed-artist and uncollected-buyer tables, rebinds the two grids
    ''' to their views, and then restores the previous selection.
    ''' </summary>
    Private Sub LoadStatistics()

        ' -----------------------------------------------------------------------------------------------------------

        Dim i As Integer

        ' Load data into statistics page

        ' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
        ' the lists are cleared while bound, which unselects them.
        dsArtshow.DisplayedArtists.Clear()
        dsArtshow.UncollectedBuyers.Clear()
        ' Mono's DataGrid breaks on a Fill into its list; both grids are bound again after the Fill.
        gSdisplayedartists.DataSource = Nothing
        gSuncollectedbuyers.DataSource = Nothing
        ' Up to five attempts. A SqlException with Class 20 or higher is retried until the fifth
        ' attempt; a lower class is reported at once. Other exception types are not caught here
        ' and leave the grids unbound.
        For i = 1 To 5
            Try
                ' Only parameters 1 to 3 are set here; parameter 0 keeps whatever value it already
                ' holds.
                daArtshowStats.SelectCommand.Parameters(1).Value = pTaxRate
                daArtshowStats.SelectCommand.Parameters(2).Value = pCommission
                daArtshowStats.SelectCommand.Parameters(3).Value = pPrintshopCommission
                ' Each table is cleared right before its Fill, so rows left by an earlier failed
                ' attempt are not kept alongside the new ones.
                dsArtshow.ArtshowStats.Clear()
                daArtshowStats.Fill(dsArtshow.ArtshowStats)
                dsArtshow.DisplayedArtists.Clear()
                daDisplayedArtists.Fill(dsArtshow.DisplayedArtists)
                dsArtshow.UncollectedBuyers.Clear()
                daUncollectedBuyers.Fill(dsArtshow.UncollectedBuyers)
                ' Leaving the loop only after all three fills means a failure in any one of them
                ' repeats the whole set.
                Exit For
            Catch ex As SqlException
                ' For example, Class 20 on attempts 1 to 4 loops again, and on attempt 5 shows the
                ' message. After a reported failure the loop ends and the grids are rebound to
                ' whatever the tables hold.
                If ex.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " + ex.Message + vbCrLf + ex.StackTrace)
                    Exit For
                End If
            End Try
        Next
        ' The grids are bound to the DataViews over the refreshed tables, not to the tables
        ' themselves.
        gSdisplayedartists.DataSource = dvDisplayedArtists
        gSuncollectedbuyers.DataSource = dvUncollectedBuyers

        ' While the form is initializing the saved keys are not applied; afterwards the grids move
        ' to the previously current artist and bidder, or to the nearest following row.
        If Not bInitializing Then
            FindDisplayedArtist(sCurrentArtistLast, sCurrentArtistFirst)
            FindUncollectedBuyer(sCurrentBidderID)
        End If

    End Sub

    ''' <summary>
    ''' Saves the current row's keys of both grids into the shared fields that LoadStatistics uses
    ''' to restore the selection after a reload.
    ''' </summary>
    Private Sub UpdateStatistics()

        If Not bInitializing Then

            ' The Count check keeps Item from reading an empty list. Because And evaluates both
            ' sides, BindingContext is looked up even when CurrentRowIndex is negative.
            If gSdisplayedartists.CurrentRowIndex >= 0 And gSdisplayedartists.BindingContext(gSdisplayedartists.DataSource, gSdisplayedartists.DataMember).Count > 0 Then
                ' A null last or first name is saved as "", which FindDisplayedArtist treats as no
                ' name: an empty last name skips the search.
                If gSdisplayedartists.Item(gSdisplayedartists.CurrentRowIndex, 2).GetType() Is GetType(System.DBNull) Then
                    sCurrentArtistLast = ""
                Else
                    sCurrentArtistLast = gSdisplayedartists.Item(gSdisplayedartists.CurrentRowIndex, 2)
                End If
                If gSdisplayedartists.Item(gSdisplayedartists.CurrentRowIndex, 1).GetType() Is GetType(System.DBNull) Then
                    sCurrentArtistFirst = ""
                Else
                    sCurrentArtistFirst = gSdisplayedartists.Item(gSdisplayedartists.CurrentRowIndex, 1)
                End If
            End If

            If gSuncollectedbuyers.CurrentRowIndex >= 0 And gSuncollectedbuyers.BindingContext(gSuncollectedbuyers.DataSource, gSuncollectedbuyers.DataMember).Count > 0 Then
                ' The bidder ID is read without a DBNull check, unlike the name columns above.
                sCurrentBidderID = gSuncollectedbuyers.Item(gSuncollectedbuyers.CurrentRowIndex, 0)
            End If

        End If

    End Sub

    Private Sub bSrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSrefresh.Click
        LoadStatistics()
    End Sub

    Private Sub bSstatreport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSstatreport.Click

        Dim myKeys As Keys
        Dim rptdsStats As dsReportData
        Dim i As Integer

        ' The modifier keys are captured at the click, so holding Ctrl then chooses the preview
        ' window instead of the printer.
        myKeys = ModifierKeys

        ' Fill up datasets for report
        rptdsStats = New dsReportData

        ' Same retry rule as LoadStatistics, filling a new dsReportData so the on-screen dataset
        ' and grids are not touched.
        For i = 1 To 5
            Try
                daArtshowStats.SelectCommand.Parameters(1).Value = pTaxRate
                daArtshowStats.SelectCommand.Parameters(2).Value = pCommission
                daArtshowStats.SelectCommand.Parameters(3).Value = pPrintshopCommission
                ' After a reported failure no report is built.
                daArtshowStats.Fill(rptdsStats.ArtshowStats)
                Exit For
            Catch ex As SqlException
                If ex.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " + ex.Message + vbCrLf + ex.StackTrace)
                    Exit Sub
                End If
            End Try
        Next

        ' Setup and print report
        Dim rptSreport As New crStatisticsReport
        rptSreport.SetDataSource(rptdsStats)
        ' The convention name and the three show flags are passed as report parameters; the names
        ' must match those defined in the report.
        rptSreport.SetParameterValue("conname", pConName)
        rptSreport.SetParameterValue("showprintshop", pShowPrintshop)
        rptSreport.SetParameterValue("showartistalley", pShowArtistAlley)
        rptSreport.SetParameterValue("showquicksale", pShowQuicksale)
        rptSreport.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

        ' With Ctrl held, the report opens in a viewer window. Otherwise it prints one uncollated
        ' copy to the default printer; start and end pages of 0 print every page.
        If (myKeys And Keys.Control) <> 0 Then
            Dim nfrmReportViewer As New frmReportViewer

            ' Set size to this forms size
            nfrmReportViewer.Size = Me.Size
            ' The viewer opens over this form at the same size and position.
            nfrmReportViewer.DesktopLocation = Me.DesktopLocation
            nfrmReportViewer.Text = pConName + " - Artshow Statistics"
            nfrmReportViewer.rvRptViewer.DisplayGroupTree = False
            nfrmReportViewer.rvRptViewer.ReportSource = rptSreport
            nfrmReportViewer.Show()
        Else
            rptSreport.PrintToPrinter(1, False, 0, 0)
        End If

    End Sub

    ''' <summary>
    ''' Builds the treasurer's report from two tables, the artist control rows and the show
    ''' statistics, using the same retry rule and the same print-or-preview choice as the statistics
    ''' report.
    ''' </summary>
    Private Sub bStreasreport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bStreasreport.Click

        Dim myKeys As Keys
        Dim rptdsArtist As dsReportData
        Dim i As Integer

        myKeys = ModifierKeys

        ' Fill up datasets for report
        rptdsArtist = New dsReportData

        For i = 1 To 5
            Try
                ' Parameter 1 gets "%", which matches any string when the command compares it with
                ' LIKE.
                daArtistControl.SelectCommand.Parameters(1).Value = "%"
                daArtistControl.SelectCommand.Parameters(2).Value = pCommission
                daArtistControl.SelectCommand.Parameters(3).Value = pPrintshopCommission
                ' Clearing the whole report dataset on each attempt empties both tables, so a
                ' retry after a partial fill of either one starts fresh.
                rptdsArtist.Clear()
                daArtistControl.Fill(rptdsArtist.ArtistControl)
                daArtshowStats.SelectCommand.Parameters(1).Value = pTaxRate
                daArtshowStats.SelectCommand.Parameters(2).Value = pCommission
                daArtshowStats.SelectCommand.Parameters(3).Value = pPrintshopCommission
                daArtshowStats.Fill(rptdsArtist.ArtshowStats)
                Exit For
            Catch ex As SqlException
                If ex.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " + ex.Message + vbCrLf + ex.StackTrace)
                    Exit Sub
                End If
            End Try
        Next

        ' Setup and print the treasurers's report
        Dim rptSreport As New crTreasurerReport
        rptSreport.SetDataSource(rptdsArtist)
        rptSreport.SetParameterValue("conname", pConName)
        rptSreport.SetParameterValue("showprintshop", pShowPrintshop)
        rptSreport.SetParameterValue("showquicksale", pShowQuicksale)
        rptSreport.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

        If (myKeys And Keys.Control) <> 0 Then
            Dim nfrmReportViewer As New frmReportViewer

            ' Set size to this forms size
            nfrmReportViewer.Size = Me.Size
            nfrmReportViewer.DesktopLocation = Me.DesktopLocation
            nfrmReportViewer.Text = pConName + " - Treasurer's Report"
            nfrmReportViewer.rvRptViewer.DisplayGroupTree = False
            nfrmReportViewer.rvRptViewer.ReportSource = rptSreport
            nfrmReportViewer.Show()
        Else
            rptSreport.PrintToPrinter(1, False, 0, 0)
        End If

    End Sub

    ''' <summary>
    ''' Finds the row whose last and first names equal the given ones, ignoring case. Failing that,
    ''' it takes a row with the same last name and a later first name, or the row with the lowest
    ''' last name after the given one.
    ''' </summary>
    Private Sub FindDisplayedArtist(ByVal lastname As String, Optional ByVal firstname As String = "")

        If lastname = "" Then
            Exit Sub
        End If

        Dim i As Integer = 0
        Dim foundrowindex As Integer = -1
        ' The "ZZZZZ" starting bound means a last name that sorts above it is never picked as the
        ' nearest following row.
        Dim lowest As Object = "ZZZZZ"
        Dim sLastname As String = lastname.ToUpper
        Dim sFirstname As String = firstname.ToUpper

        ' Rows are read through the grid's Item, so the index found is a grid row position usable
        ' as CurrentRowIndex.
        For i = 0 To gSdisplayedartists.BindingContext(dsArtshow.DisplayedArtists).Count - 1

            ' Rows with a null last name are skipped by the empty Then branch.
            If gSdisplayedartists.Item(i, 2).GetType() Is GetType(System.DBNull) Then
            Else
                If gSdisplayedartists.Item(i, 2).ToUpper() = sLastname Then
                    ' Setting lowest to the matched last name stops any later row with a greater
                    ' last name from replacing a same-last-name candidate. For example, searching
                    ' SMITH, ANN with row 3 SMITH, BOB picks row 3, and a later TAYLOR row does
                    ' not displace it.
                    lowest = gSdisplayedartists.Item(i, 2).ToUpper()
                    If gSdisplayedartists.Item(i, 1).GetType() Is GetType(System.DBNull) Then
                        If sFirstname.Length = 0 Then
                            foundrowindex = i
                            Exit For
                        End If
                    Else
                        If gSdisplayedartists.Item(i, 1).ToUpper = sFirstname Then
                            foundrowindex = i
                            Exit For
                        ElseIf foundrowindex = -1 And gSdisplayedartists.Item(i, 1).ToUpper > sFirstname Then
                            foundrowindex = i
                        End If
                    End If
                ElseIf gSdisplayedartists.Item(i, 2).ToUpper() > sLastname Then
                    If lowest > gSdisplayedartists.Item(i, 2).ToUpper Then
                        lowest = gSdisplayedartists.Item(i, 2).ToUpper()
                        foundrowindex = i
                    End If
                End If
            End If

        Next

        If foundrowindex >= 0 Then
            ' The old row is unselected before the move so its highlight does not stay on the
            ' grid.
            gSdisplayedartists.UnSelect(gSdisplayedartists.CurrentRowIndex)
            gSdisplayedartists.CurrentRowIndex = foundrowindex
        End If

    End Sub

    ''' <summary>
    ''' Selects the row whose bidder ID equals the given one, ignoring case; otherwise the row with
    ''' the smallest ID that sorts after it.
    ''' </summary>
    Private Sub FindUncollectedBuyer(ByVal bidderid As String)

        If bidderid = "" Then
            Exit Sub
        End If

        Dim i As Integer = 0
        Dim foundrowindex As Integer = -1
        Dim lowest As String = "ZZZZZ"

        ' IDs are compared as strings, not numbers. Searching 12 among 100, 13 and 2: 100 sorts
        ' before 12 and is skipped, 13 sorts after 12 and is taken, and 2 sorts after 13, so 13 is
        ' selected.
        bidderid = bidderid.ToUpper()

        For i = 0 To gSuncollectedbuyers.BindingContext(dsArtshow.UncollectedBuyers).Count - 1

            If gSuncollectedbuyers.Item(i, 0).GetType() Is GetType(System.DBNull) Then
            Else
                If gSuncollectedbuyers.Item(i, 0).ToUpper() = bidderid Then
                    foundrowindex = i
                    Exit For
                ElseIf gSuncollectedbuyers.Item(i, 0).ToUpper() > bidderid AndAlso lowest > gSuncollectedbuyers.Item(i, 0).ToUpper() Then
                    lowest = gSuncollectedbuyers.Item(i, 0).ToUpper()
                    foundrowindex = i
                End If
            End If

        Next

        If foundrowindex >= 0 Then
            gSuncollectedbuyers.UnSelect(gSuncollectedbuyers.CurrentRowIndex)
            gSuncollectedbuyers.CurrentRowIndex = foundrowindex
        End If

    End Sub

#End Region

End Class
