Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The main form stays hidden behind the splash until Timer1 fires. If the connection cannot be
    ''' opened and the settings dialog is cancelled, the form closes and nothing else in Load runs.
    ''' </summary>
    Private Sub frmArtshow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim dberror As SqlClient.SqlException
        Dim dc As frmDataConfig

        'used by splash screen
        Me.Visible = False
        Me.frmSplash = New frmSplash
        Me.frmSplash.TopMost = True
        Me.frmSplash.Show()

        pPaymentType = 0
        pQuicksale = False

        'read in database name, etc from registry.  should be stored here since key may not be readable (and cause)
        'database security error prior to opening database
        pDataSource = GetSetting("Artshow", "DataEnv", "DataSource", "NONE")
        pDatabase = GetSetting("Artshow", "DataEnv", "Database", "Artshow")
        pUsername = GetSetting("Artshow", "DataEnv", "UserName", "artshow")
        pPassword = GetSetting("Artshow", "DataEnv", "Password", "PASSWORD_PLACEHOLDER")

        Try
            cnArtshow.ConnectionString = "data source=" & pDataSource & ";initial catalog=" & pDatabase & ";user id=" & pUsername & ";password=" & pPassword & ";persist security info=True;workstation id=WORKSTATION1;packet size=4096"
            cnArtshow.Open()
            ' This flag is set only after a successful Open. Until then, the Closed state is not
            ' treated as a lost connection by cnArtshow_StateChange.
            fDBConnectionOpen = True
        Catch dberror
            'setup dialog to get datasource, database, username, and password
            dc = New frmDataConfig
            dc.pDatasource = pDataSource
            dc.pDatabase = pDatabase
            dc.pUsername = pUsername
            dc.pPassword = pPassword
            If dc.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                pDataSource = dc.pDatasource
                pDatabase = dc.pDatabase
                pUsername = dc.pUsername
                pPassword = dc.pPassword
                dc.Dispose()
                cnArtshow.ConnectionString = "data source=" & pDataSource & ";initial catalog=" & pDatabase & ";user id=" & pUsername & ";password=" & pPassword & ";persist security info=True;workstation id=WORKSTATION1;packet size=4096"
                ' The settings are written back only after this Open succeeds with the dialog
                ' values, so a set that fails to connect is not stored for the next start. A set
                ' that fails here closes the program, as Cancel does.
                Try
                    cnArtshow.Open()
                Catch dberror
                    MsgBox("Error opening Data Location:" & vbCrLf & vbCrLf & dberror.Message)
                    Me.BeginInvoke(New MethodInvoker(AddressOf Application.Exit))
                    Exit Sub
                End Try
                fDBConnectionOpen = True
                'save setting for next time
                SaveSetting("Artshow", "DataEnv", "DataSource", pDataSource)
                SaveSetting("Artshow", "DataEnv", "Database", pDatabase)
                SaveSetting("Artshow", "DataEnv", "UserName", pUsername)
                SaveSetting("Artshow", "DataEnv", "Password", pPassword)

            Else
                Me.BeginInvoke(New MethodInvoker(AddressOf Application.Exit))
                Exit Sub
            End If

        End Try

        'initialize dataset
        Me.dsArtshow.YesNo.AddYesNoRow("Y", "Yes")
        Me.dsArtshow.YesNo.AddYesNoRow("N", "No")
        Me.dsArtshow.PaymentTypes.AddPaymentTypesRow("Cash")
        Me.dsArtshow.PaymentTypes.AddPaymentTypesRow("Check")
        Me.dsArtshow.PaymentTypes.AddPaymentTypesRow("Credit Card")

        'init all data pages
        ' Mono creates a hidden form's child windows late, and its DataGrid refuses a current row until then.
        Dim hGrid As IntPtr = gAIanames.Handle
        InitTabPages(True)

        'setup event handler for tabcontrol
        Me.tabArtshow.SelectedTab = Me.tabArtshow_ArtistInfo
        tpPreviousTab = Me.tabArtshow_ArtistInfo
        ' The handler is attached only after the first tab and tpPreviousTab are set, so that
        ' initial selection does not trigger a save or load.
        AddHandler Me.tabArtshow.SelectedIndexChanged, AddressOf tabArtshow_SelectedIndexChanged
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled first so this handler runs only once.
        Timer1.Enabled = False
        Me.frmSplash.Hide()
        Me.frmSplash.Close()
        Me.frmSplash.Dispose()
        Me.Visible = True
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ' Mono validates every child control when the window closes, where Windows validates the active
    ' one, so the blank, hidden show fields would keep the program from closing.
    Private fExiting As Boolean
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = &H10 And Not fExiting Then
            fExiting = True
            Application.Exit()
        Else
            MyBase.WndProc(m)
        End If
    End Sub
    ' Mono's DataGrid removes its selected rows on Delete even where its view does not allow
    ' deleting (Windows' DataGrid refuses the key then), so such a grid's rows are unselected first.
    ' Where it removes rows, the key also reaches the hidden cell editor that keeps the focus, and an
    ' editor left in edit mode writes its text into the row made current next, so every editor is
    ' put back in navigate mode. Where it removes its current last row, its current row stays past
    ' the end and breaks the grid, so it is bound again. The row now at the current place (the new
    ' last row, if any) is then made current, raising CurrentCellChanged as Windows does.
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim c As Control = Control.FromHandle(msg.HWnd)
        Dim g As DataGrid = If(c Is Nothing, Nothing, TryCast(If(TypeOf c Is DataGrid, c, c.Parent), DataGrid))
        If keyData = Keys.Delete AndAlso g IsNot Nothing Then
            Dim src As Object = g.DataSource
            Dim dv As DataView = CType(CType(g.BindingContext(src, g.DataMember), CurrencyManager).List, DataView)
            If Not dv.AllowDelete Then
                For i As Integer = 0 To dv.Count - 1
                    g.UnSelect(i)
                Next
            Else
                Dim n As Integer = dv.Count
                BeginInvoke(New MethodInvoker(
                    Sub()
                        If dv.Count = n Then Exit Sub
                        Dim i As Integer = Math.Min(g.CurrentRowIndex, dv.Count - 1)
                        For Each cs As DataGridColumnStyle In g.TableStyles(0).GridColumnStyles
                            If TypeOf cs Is DataGridTextBoxColumn Then CType(CType(cs, DataGridTextBoxColumn).TextBox, DataGridTextBox).IsInEditOrNavigateMode = True
                        Next
                        If g.CurrentRowIndex >= dv.Count Then g.DataSource = Nothing : g.DataSource = src
                        If i >= 0 Then g.CurrentRowIndex = i
                    End Sub))
            End If
        End If
        ' Mono's DataGrid moves its current cell on Tab and the arrow and paging keys in a grid with
        ' no rows, and breaks there.
        Dim k As Keys = keyData And Keys.KeyCode
        If (k = Keys.Tab Or (k >= Keys.PageUp And k <= Keys.Down)) AndAlso g IsNot Nothing AndAlso g.BindingContext(g.DataSource, g.DataMember).Count = 0 Then Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ' Mono's DataGrid drops the edit of a cell when a row header is clicked, and sorts on a column
    ' header click with the edit still open; either way the edit can then reach another row, so the
    ' edit is ended first, as Tab ends it. Before a sort the row's edit is ended too, so the sort
    ' places the row by its new values.
    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles gAIpayments.MouseDown, gAartists.MouseDown, gPpieces.MouseDown, gPSprints.MouseDown, gBPpayments.MouseDown
        Dim g As DataGrid = CType(sender, DataGrid)
        Dim hit As DataGrid.HitTestType = g.HitTest(e.X, e.Y).Type
        If (hit = DataGrid.HitTestType.RowHeader Or hit = DataGrid.HitTestType.ColumnHeader) AndAlso g.BindingContext(g.DataSource, g.DataMember).Count > 0 Then
            g.EndEdit(g.TableStyles(0).GridColumnStyles(g.CurrentCell.ColumnNumber), g.CurrentRowIndex, False)
            If hit = DataGrid.HitTestType.ColumnHeader Then g.BindingContext(g.DataSource, g.DataMember).EndCurrentEdit()
        End If
    End Sub
    Private Sub cnArtshow_StateChange(ByVal sender As System.Object, ByVal e As System.Data.StateChangeEventArgs) Handles cnArtshow.StateChange
        ' While the flag is True, every change to Closed reopens the connection, including a
        ' deliberate Close.
        If fDBConnectionOpen And e.CurrentState = ConnectionState.Closed Then
            'reopen connection
            cnArtshow.Open()
        End If
    End Sub


    Private Sub InitTabPages(ByVal bInit As Boolean)
        ' While this is True, LoadArtistInfo does not try to reselect the current artist.
        bInitializing = True

        InitConfigurationPage(bInit)

        InitArtistInfoPage(bInit)
        InitArtistShowPage(bInit)
        InitPiecesPage(bInit)
        InitPrintShopPage(bInit)
        InitBiddersPage(bInit)
        InitPaymentsPage(bInit)
        InitStatisticsPage(bInit)

        bInitializing = False
    End Sub
    Private Sub tabArtshow_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        Dim selectedPage As TabPage

        selectedPage = tabArtshow.SelectedTab

        ' The page being left is saved before the new page loads, so the new page reads data that
        ' has already been written. Leaving Configuration saves nothing.
        If tpPreviousTab Is Me.tabArtshow_ArtistInfo Then
            UpdateArtistInfo()
        ElseIf tpPreviousTab Is Me.tabArtshow_ArtistShow Then
            UpdateArtistGrid()
        ElseIf tpPreviousTab Is Me.tabArtshow_Pieces Then
            UpdateArtistPieces()
        ElseIf tpPreviousTab Is Me.tabArtshow_PrintShop Then
            UpdateArtistPrints()
        ElseIf tpPreviousTab Is Me.tabArtshow_Bidders Then
            UpdateBidderInfo()
        ElseIf tpPreviousTab Is Me.tabArtshow_Payments Then
            UpdatePaymentsInfo()
        ElseIf tpPreviousTab Is Me.tabArtshow_Statistics Then
            UpdateStatistics()
        End If

        If selectedPage Is Me.tabArtshow_ArtistInfo Then
            LoadArtistInfo()
        ElseIf selectedPage Is Me.tabArtshow_ArtistShow Then
            LoadArtistGrid()
        ElseIf selectedPage Is Me.tabArtshow_Pieces Then
            LoadArtistPieces()
        ElseIf selectedPage Is Me.tabArtshow_PrintShop Then
            LoadArtistPrints()
        ElseIf selectedPage Is Me.tabArtshow_Bidders Then
            LoadBidderInfo()
        ElseIf selectedPage Is Me.tabArtshow_Payments Then
            LoadPaymentsInfo()
        ElseIf selectedPage Is Me.tabArtshow_Statistics Then
            LoadStatistics()
        ElseIf selectedPage Is Me.tabArtshow_Configuration Then
            LoadDatabaseList()
        End If

        tpPreviousTab = selectedPage
    End Sub

    'Common functions used throughout Data Display apps

    Private Sub DecimalToCurrencyString(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        'The method converts only to string type. Test this using the DesiredType.
        If cevent.DesiredType IsNot GetType(String) Then Exit Sub

        'Use the ToString method to format the value as currency ("c").
        If cevent.Value Is DBNull.Value Then
            ' A null value is shown as zero in the current culture's currency format, for example
            ' $0.00 in en-US.
            cevent.Value = Decimal.Zero.ToString("c")
        Else
            cevent.Value = CType(cevent.Value, Decimal).ToString("c")
        End If
    End Sub
    Private Sub CurrencyStringToDecimal(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        'The method converts back to decimal type only.
        If cevent.DesiredType IsNot GetType(Decimal) Then Exit Sub

        ' Currency style accepts a currency symbol, thousands separators and parenthesised
        ' negatives in the current culture. For example, "($1,234.50)" becomes -1234.50 in en-US.
        cevent.Value = Decimal.Parse(cevent.Value.ToString(), System.Globalization.NumberStyles.Currency, Nothing)
    End Sub

    ''' <summary>
    ''' Everything from the first % on is dropped, and a trailing % is optional. "12.5%" and "12.5"
    ''' both return 0.125. Non-numeric text throws, and Nothing throws on EndsWith.
    ''' </summary>
    Private Function ParsePercent(ByVal text As String) As Double
        If (text.EndsWith("%")) Then
            text = text.Substring(0, text.IndexOf("%"))
        End If

        Dim value As Double = Double.Parse(text, Globalization.NumberStyles.Number) / 100
        Return value
    End Function

    Private Sub InitArtistInfoPage(ByVal bInit As Boolean)
        Dim bnd As Binding
        Dim col As DataGridTextBoxColumn
        Dim ts As DataGridTableStyle
        Dim iRetry As Integer

        If bInit Then
            'artist names grid
            ts = New DataGridTableStyle
            ts.MappingName = "ArtistNames"
            ts.RowHeaderWidth = 15
            ts.GridLineColor = System.Drawing.SystemColors.ControlDarkDark

            col = New DataGridTextBoxColumn
            col.MappingName = "ainfoid"
            col.HeaderText = "Artist Info ID"
            ' Width 0 hides the id column but keeps it as column 0. LoadArtistInfo reads the id by
            ' that index, and UpdateArtistInfo reads first and last name as columns 1 and 2.
            col.Width = 0
            col.NullText = ""
            ts.GridColumnStyles.Add(col)

            col = New DataGridTextBoxColumn
            col.MappingName = "firstname"
            col.HeaderText = "First Name"
            col.Width = 92
            col.NullText = ""
            ts.GridColumnStyles.Add(col)

            col = New DataGridTextBoxColumn
            col.MappingName = "lastname"
            col.HeaderText = "Last Name"
            col.NullText = ""
            col.Width = 95
            ts.GridColumnStyles.Add(col)

            gAIanames.TableStyles.Add(ts)

            'artist payments grid
            ts = New DataGridTableStyle
            ts.MappingName = "ArtistPayments"
            ts.RowHeaderWidth = 15
            ts.GridLineColor = System.Drawing.SystemColors.ControlDarkDark

            col = New DataGridTextBoxColumn
            col.MappingName = "amount"
            col.HeaderText = "Amount"
            col.Alignment = HorizontalAlignment.Right
            col.Format = "c"
            col.NullText = ""
            col.Width = 75
            ts.GridColumnStyles.Add(col)

            col = New DataGridTextBoxColumn
            col.MappingName = "type"
            col.HeaderText = "Payment Type"
            col.NullText = ""
            col.Width = 100
            ts.GridColumnStyles.Add(col)

            col = New DataGridTextBoxColumn
            col.MappingName = "received"
            col.HeaderText = "Received"
            col.Format = "g"
            col.NullText = ""
            col.Width = 120
            ts.GridColumnStyles.Add(col)

            gAIpayments.TableStyles.Add(ts)

            'currency formatting of bound text boxes
            bnd = tAIretpostage.DataBindings(0)
            AddHandler bnd.Format, AddressOf DecimalToCurrencyString
            AddHandler bnd.Parse, AddressOf CurrencyStringToDecimal
            bnd = tAIaward.DataBindings(0)
            AddHandler bnd.Format, AddressOf DecimalToCurrencyString
            AddHandler bnd.Parse, AddressOf CurrencyStringToDecimal
            bnd = tAIadjust.DataBindings(0)
            AddHandler bnd.Format, AddressOf DecimalToCurrencyString
            AddHandler bnd.Parse, AddressOf CurrencyStringToDecimal

            AddHandler Me.dsArtshow.ArtistPayments.RowChanged, AddressOf UpdateTotalPayments
            ' A payment removed before it was saved raises no RowChanged.
            AddHandler Me.dsArtshow.ArtistPayments.RowDeleted, AddressOf UpdateTotalPayments
            AddHandler tAIsearch.TextChanged, AddressOf tAIsearch_TextChanged
        End If

        bAIdelete.Enabled = pAllowDeleteArtist
        dvArtistPayments.AllowDelete = pAllowDeletePayment
        ' With delete rights the list starts with all artists, otherwise only artists in the show.
        ' The button text names the mode a click will switch to.
        If pAllowDeleteArtist Then
            fAInameFilter = False
            bAInameFilter.Text = "Show"
        Else
            fAInameFilter = True
            bAInameFilter.Text = "All"
        End If

        ' There are up to five attempts. Errors below severity 20 are shown once and end the loop.
        ' Severity 20 and above are fatal errors that usually drop the connection. StateChange
        ' reopens it and the loop retries silently. The fifth such failure is shown too.
        For iRetry = 1 To 5
            Try
                Me.dsArtshow.ArtistType.Clear()
                daArtistType.Fill(Me.dsArtshow.ArtistType)
                Exit For
            Catch sqlerror As SqlException
                If sqlerror.Class < 20 Or iRetry = 5 Then
                    MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                    Exit For
                End If
            End Try
        Next

        UpdateArtistNames()
    End Sub

    Private Sub LoadArtistInfo()
        Dim iRetry As Integer
        ' Mono's DataGrid breaks on a Fill into its empty list, so then it is bound again after the Fill.
        Dim fEmpty As Boolean = (Me.dsArtshow.ArtistNames.Count = 0)

        If fEmpty Then gAIanames.DataSource = Nothing
        For iRetry = 1 To 5
            Try
                If fAInameFilter Then
                    daArtistNamesInShow.Fill(Me.dsArtshow.ArtistNames)
                Else
                    daArtistNames.Fill(Me.dsArtshow.ArtistNames)
                End If
                Exit For
            Catch sqlerror As SqlException
                If sqlerror.Class < 20 Or iRetry = 5 Then
                    MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                    Exit For
                End If
            End Try
        Next
        If fEmpty Then gAIanames.DataSource = dvArtistNames

        ' CurrentRowIndex is -1 when the grid has no rows.
        If gAIanames.CurrentRowIndex >= 0 And gAIanames.BindingContext(gAIanames.DataSource, gAIanames.DataMember).Count > 0 Then
            UpdateAIFields(CInt(gAIanames(gAIanames.CurrentRowIndex, 0)))
            gAIanames.Select(gAIanames.CurrentRowIndex)
        End If

        ' This reselects the artist whose names were captured at the end of the last
        ' UpdateArtistInfo.
        If Not bInitializing Then
            FindInfoArtist(sCurrentArtistLast, sCurrentArtistFirst)
        End If
    End Sub

    Private Sub UpdateArtistInfo()
        Dim cm As CurrencyManager
        Dim cmd As SqlCommand
        Dim iRows As Integer
        Dim iRetry As Integer
        Dim fMatch As Boolean
        Dim fEmpty As Boolean
        Dim i As Integer

        ' A reentrant call returns at once. The flag is cleared in Finally even when a
        ' DataException ends the update.
        If bAIInUpdate Then Exit Sub

        Try
            bAIInUpdate = True

            For iRetry = 1 To 5
                Try
                    ' EndCurrentEdit pushes an edit still in progress in a bound control into the
                    ' row. Without it, that edit would not reach Update.
                    cm = CType(Me.BindingContext(Me.dsArtshow, "ArtistInfo"), CurrencyManager)
                    cm.EndCurrentEdit()
                    iRows = daArtistInfo.Update(Me.dsArtshow.ArtistInfo)
                    cm = CType(Me.BindingContext(Me.dsArtshow, "ArtistShowInfo"), CurrencyManager)
                    cm.EndCurrentEdit()
                    iRows = iRows + daArtistShowInfo.Update(Me.dsArtshow.ArtistShowInfo)
                    iRows = iRows + daArtistPayments.Update(Me.dsArtshow.ArtistPayments)
                    ' The names list is refilled so that a new or renamed artist is present for
                    ' the match below. Mono's DataGrid breaks on a Fill into its empty list, and
                    ' a new artist's row moves its current row while the Fill's reader is open, so
                    ' then it is bound again after the Fill.
                    fEmpty = (Me.dsArtshow.ArtistNames.Count = 0) Or bAIAddingArtist
                    If fEmpty Then gAIanames.DataSource = Nothing
                    If fAInameFilter Then
                        daArtistNamesInShow.Fill(Me.dsArtshow.ArtistNames)
                    Else
                        daArtistNames.Fill(Me.dsArtshow.ArtistNames)
                    End If
                    If fEmpty Then gAIanames.DataSource = dvArtistNames
                    ' A list of the show lacks a new artist, so then its database id is read by name.
                    If bAIAddingArtist And fAInameFilter Then
                        cmd = cnArtshow.CreateCommand()
                        cmd.CommandText = "SELECT MAX(ainfoid) FROM dbo.artinfo WHERE lastname = @lastname AND firstname = @firstname"
                        cmd.Parameters.AddWithValue("@lastname", Me.dsArtshow.ArtistInfo(0).lastname)
                        cmd.Parameters.AddWithValue("@firstname", Me.dsArtshow.ArtistInfo(0).firstname)
                        UpdateAIFields(cmd.ExecuteScalar())
                    End If
                    Exit For
                Catch sqlerror As SqlException
                    If sqlerror.Class < 20 Or iRetry = 5 Then
                        MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                        Exit For
                    End If
                End Try
            Next

            'select the newly added artist in the names grid
            If bAIAddingArtist Then
                ' ArtistInfo holds the single artist being edited as row 0. A null name matches
                ' only a null name. With duplicate names, the first matching row is selected. If
                ' ArtistInfo is empty, row 0 is selected.
                fMatch = False
                i = 0
                For i = 0 To gAIanames.BindingContext(Me.dsArtshow.ArtistNames).Count - 1
                    If Me.dsArtshow.ArtistInfo.Rows.Count = 0 Then
                        gAIanames.CurrentRowIndex = i
                        Exit For
                    End If
                    If gAIanames(i, 1).GetType() Is GetType(DBNull) Then
                        fMatch = Me.dsArtshow.ArtistInfo(0).IsfirstnameNull()
                    ElseIf Not Me.dsArtshow.ArtistInfo(0).IsfirstnameNull() Then
                        fMatch = (gAIanames(i, 1) = Me.dsArtshow.ArtistInfo(0).firstname)
                    End If
                    If fMatch Then
                        If gAIanames(i, 2).GetType() Is GetType(DBNull) Then
                            fMatch = Me.dsArtshow.ArtistInfo(0).IslastnameNull()
                        ElseIf Not Me.dsArtshow.ArtistInfo(0).IslastnameNull() Then
                            fMatch = (gAIanames(i, 2) = Me.dsArtshow.ArtistInfo(0).lastname)
                        Else
                            fMatch = False
                        End If
                    End If
                    If fMatch Then
                        gAIanames.CurrentRowIndex = i
                        Exit For
                    End If
                Next
                bAIAddingArtist = False
            End If
        Catch dataerror As DataException
            MsgBox("Update Failed: " & dataerror.Message)
        Finally
            bAIInUpdate = False
        End Try

        ' These are taken from the text boxes after the save and used by LoadArtistInfo to find
        ' the artist again.
        sCurrentArtistLast = tAIlastname.Text
        sCurrentArtistFirst = tAIfirstname.Text
    End Sub

    Private Sub bAInameFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAInameFilter.Click
        If bAInameFilter.Text = "Show" Then
            fAInameFilter = True
            bAInameFilter.Text = "All"
        Else
            fAInameFilter = False
            bAInameFilter.Text = "Show"
        End If
        UpdateArtistNames()
    End Sub

    Private Sub bAIaddnew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAIaddnew.Click
        Dim cm As CurrencyManager

        ' The current artist is saved before the single-row ArtistInfo table is cleared for the
        ' blank entry.
        UpdateArtistInfo()
        Me.dsArtshow.ArtistInfo.Clear()
        Me.dsArtshow.ArtistInfo.AddArtistInfoRow("", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "F", False, False)
        cm = CType(Me.BindingContext(Me.dsArtshow, "ArtistInfo"), CurrencyManager)
        cm.Refresh()
        ShowAIShowFields(False)
        ' This makes the next UpdateArtistInfo select the newly saved artist in the names grid.
        bAIAddingArtist = True
    End Sub

    Private Sub bAIaddshow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAIaddshow.Click
        UpdateArtistInfo()

        ' The id is read after the save, so a new artist has its database id here.
        Dim ainfoid As Integer = Me.dsArtshow.ArtistInfo(0).ainfoid
        Dim cmd As SqlCommand
        Dim iResult As Integer
        Dim iRetry As Integer

        ' The button caption decides between adding and dropping. Dropping needs delete rights and
        ' a confirmation.
        If bAIaddshow.Text = "Add Artist to Show" Then
            cmd = cnArtshow.CreateCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "sp_add_artist"
            cmd.Parameters.Add("@ainfoid", ainfoid)
        Else
            If Not pAllowDeleteArtist Then
                MsgBox("Drop Artist from Show not allowed", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            iResult = MsgBox("Are you sure you want to drop " & tAIfirstname.Text & " " & tAIlastname.Text & " from the Show?", MsgBoxStyle.YesNo)
            If iResult = MsgBoxResult.No Then Exit Sub
            cmd = cnArtshow.CreateCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "sp_drop_artist"
            cmd.Parameters.Add("@artistid", Me.dsArtshow.ArtistShowInfo(0).artistid)
        End If

        ' The same command object is reused on every attempt. After it succeeds, the artist's
        ' fields and the show names list are reloaded.
        For iRetry = 1 To 5
            Try
                iResult = cmd.ExecuteNonQuery()
                UpdateAIFields(ainfoid)
                ' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter
                ' list; the list is cleared while bound, which unselects them.
                Me.dsArtshow.ArtistShowNames.Clear()
                ' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
                gPsnames.DataSource = Nothing
                daArtistShowNames.Fill(Me.dsArtshow.ArtistShowNames)
                gPsnames.DataSource = dvArtistShowNames
                ' A list of the show gets the added artist, and stays on the artist.
                If fAInameFilter Then
                    gAIanames.DataSource = Nothing
                    daArtistNamesInShow.Fill(Me.dsArtshow.ArtistNames)
                    gAIanames.DataSource = dvArtistNames
                    FindInfoArtist(tAIlastname.Text, tAIfirstname.Text)
                End If
                Exit For
            Catch sqlerror As SqlException
                If sqlerror.Class < 20 Or iRetry = 5 Then
                    MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                    Exit For
                End If
            End Try
        Next
    End Sub

    Private Sub bAIdelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAIdelete.Click
        If Not pAllowDeleteArtist Then
            MsgBox("Delete Artist not allowed", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim ainfoid As Integer = Me.dsArtshow.ArtistInfo(0).ainfoid
        Dim iResult As Integer
        Dim iRetry As Integer
        Dim cmd As SqlCommand

        iResult = MsgBox("Are you sure you want to delete " & tAIfirstname.Text & " " & tAIlastname.Text & "?", MsgBoxStyle.YesNo)
        If iResult = MsgBoxResult.No Then Exit Sub

        For iRetry = 1 To 5
            Try
                ' Here the command is built fresh on each attempt.
                cmd = cnArtshow.CreateCommand()
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "sp_delete_artist"
                cmd.Parameters.Add("@ainfoid", ainfoid)
                iResult = cmd.ExecuteNonQuery()
                Exit For
            Catch sqlerror As SqlException
                If sqlerror.Class < 20 Or iRetry = 5 Then
                    MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                    Exit For
                End If
            End Try
        Next

        ' The deleted artist's rows are dropped, so that reselecting an artist saves nothing for them
        ' (under Mono the bound current row counts as changed).
        Me.dsArtshow.ArtistInfo.Clear()
        Me.dsArtshow.ArtistShowInfo.Clear()
        Me.dsArtshow.ArtistPayments.Clear()
        UpdateArtistNames()
    End Sub

    Private Sub bAIupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAIupdate.Click
        UpdateArtistInfo()
    End Sub

    Private Sub bAIaddpayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAIaddpayment.Click
        ' The new payment starts at zero with an empty type and the current time. It reaches the
        ' database on the next UpdateArtistInfo.
        ' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
        gAIpayments.DataSource = Nothing
        Me.dsArtshow.ArtistPayments.AddArtistPaymentsRow(Me.dsArtshow.ArtistShowInfo(0).artistid, Decimal.Zero, "", Now)
        gAIpayments.DataSource = dvArtistPayments
    End Sub

    ' The given INSERT does not read back the new payment's id, so the row kept its temporary id and
    ' a later UPDATE or DELETE of it matched no row; the row takes the id from @@IDENTITY.
    Private Sub daArtistPayments_RowUpdated(ByVal sender As Object, ByVal e As SqlRowUpdatedEventArgs) Handles daArtistPayments.RowUpdated
        If e.StatementType <> StatementType.Insert Or e.Status <> UpdateStatus.Continue Then Exit Sub
        Me.dsArtshow.ArtistPayments.paymentidColumn.ReadOnly = False
        e.Row("paymentid") = New SqlCommand("SELECT @@IDENTITY", cnArtshow).ExecuteScalar()
        Me.dsArtshow.ArtistPayments.paymentidColumn.ReadOnly = True
    End Sub

    Private Sub tAIpanels_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIpanels.Validating
        ' Cancelling keeps focus in the box with its text selected, and fees are recalculated only
        ' for numeric input.
        If Not IsNumeric(tAIpanels.Text) Then
            MsgBox("Please enter a valid number")
            tAIpanels.SelectionStart = 0
            tAIpanels.SelectionLength = Len(tAIpanels.Text)
            eventArgs.Cancel = True
        Else
            UpdateAIFees()
        End If
    End Sub

    Private Sub tAItables_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAItables.Validating
        If Not IsNumeric(tAItables.Text) Then
            MsgBox("Please enter a valid number")
            tAItables.SelectionStart = 0
            tAItables.SelectionLength = Len(tAItables.Text)
            eventArgs.Cancel = True
        Else
            UpdateAIFees()
        End If
    End Sub

    Private Sub tAIprints_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIprints.Validating
        If Not IsNumeric(tAIprints.Text) Then
            MsgBox("Please enter a valid number")
            tAIprints.SelectionStart = 0
            tAIprints.SelectionLength = Len(tAIprints.Text)
            eventArgs.Cancel = True
        Else
            UpdateAIFees()
        End If
    End Sub

    Private Sub tAIalley_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIalley.Validating
        If Not IsNumeric(tAIalley.Text) Then
            MsgBox("Please enter a valid number")
            tAIalley.SelectionStart = 0
            tAIalley.SelectionLength = Len(tAIalley.Text)
            eventArgs.Cancel = True
        Else
            UpdateAIFees()
        End If
    End Sub

    Private Sub cbAImailin_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles cbAImailin.Validating
        UpdateAIFees()
    End Sub

    Private Sub tAIaward_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIaward.Validating
        ' This field feeds the fee balance, not the fees, so UpdateFeeBalance is called instead of
        ' UpdateAIFees.
        If Not IsNumeric(tAIaward.Text) Then
            MsgBox("Please enter a valid number")
            tAIaward.SelectionStart = 0
            tAIaward.SelectionLength = Len(tAIaward.Text)
            eventArgs.Cancel = True
        Else
            UpdateFeeBalance()
        End If
    End Sub


End Class
