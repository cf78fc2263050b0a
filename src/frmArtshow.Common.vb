Option Strict Off
Option Explicit On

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

        Return Double.Parse(text, Globalization.NumberStyles.Number) / 100
    End Function
End Class
