' Code behind the form's configuration tab: it shows and edits the single-row convention settings,
' locks or unlocks them with a password, switches the database connection, and manages databases
' on the server. LoadConfiguration copies the config row into the form's p-prefixed fields,
' InitConfigurationPage copies those fields into the controls, and bCupdate_Click and
' SaveConfiguration carry edits back through the same fields to the row and then to
' daConfiguration. Each database call retries on SqlException of severity 20 or higher for up to
' five attempts. LoadDatabaseList fills the database grid, and UpdateCMButtons sets which grid
' actions are allowed for the selected row.
Imports System.Data.SqlClient

Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' With bInit True it also fills the connection fields and adds the grid's table style. Those
    ''' steps run on the first call only, while later calls with False just reload and redisplay the
    ''' settings. It always calls LoadConfiguration first, so the controls show what the database
    ''' holds, not any unsaved edits.
    ''' </summary>
    Private Sub InitConfigurationPage(ByVal bInit As Boolean)
        'Sub to initialize the configuration tab in the tabControl.
        Dim ver As FileVersionInfo
        If bInit Then
            tCdatasource.Text = pDataSource
            tCdatabase.Text = pDatabase
            tCusername.Text = pUsername
            tCpassword.Text = pPassword

            ' Set up columns
            Dim tsl As DataGridTableStyle
            ' The mapping name must match the DataTable bound to gCMDatabases
            ' (dsArtshow.DatabaseList), or these column styles are not applied.
            tsl = New DataGridTableStyle
            tsl.MappingName = "DatabaseList"
            tsl.RowHeaderWidth = 15
            tsl.GridLineColor = System.Drawing.SystemColors.ControlDarkDark

            Dim cts As DataGridTextBoxColumn
            cts = New DataGridTextBoxColumn
            cts.MappingName = "dbname"
            cts.HeaderText = "Database Name"
            cts.Width = 100
            cts.NullText = ""
            tsl.GridColumnStyles.Add(cts)

            cts = New DataGridTextBoxColumn
            cts.MappingName = "conname"
            cts.HeaderText = "Convention Name"
            cts.Width = 150
            cts.NullText = ""
            tsl.GridColumnStyles.Add(cts)

            cts = New DataGridTextBoxColumn
            cts.MappingName = "locked"
            cts.HeaderText = "Locked"
            cts.NullText = ""
            cts.Width = 50
            tsl.GridColumnStyles.Add(cts)

            gCMDatabases.TableStyles.Add(tsl)

        End If
        LoadConfiguration()
        tCconname.Text = pConName
        tCnumbids.Text = CType(pNumberBids, String)
        tCnumcontrol.Text = CType(pNumPrintControls, String)
        tCnumreceipt.Text = CType(pNumPrintReceipts, String)
        ' The "Currency" named format shows money in the current culture, such as 2.5 as "$2.50".
        ' bCupdate_Click parses it back with NumberStyles.Currency.
        tCpanelfee.Text = Format(pPanelFee, "Currency")
        tCtablefee.Text = Format(pTableFee, "Currency")
        tCmailinfee.Text = Format(pMailinFee, "Currency")
        tCprintfee.Text = Format(pPrintFee, "Currency")
        tCalleyfee.Text = Format(pAlleyFee, "Currency")
        ' The "Percent" named format multiplies by 100, so a stored rate of 0.07 displays as
        ' "7.00%".
        tCtaxrate.Text = Format(pTaxRate, "Percent")
        tCcommission.Text = Format(pCommission, "Percent")
        tCpscommission.Text = Format(pPrintshopCommission, "Percent")
        cbCshowmedium.Checked = pShowMedium
        cbCshowprtinfo.Checked = pShowPrintInfo
        cbCshowquicksale.Checked = pShowQuicksale
        cbCshowafterauction.Checked = pShowAfterAuction
        cbCshowprintshop.Checked = pShowPrintshop
        cbCshowartistalley.Checked = pShowArtistAlley
        cbCallowdeleteartist.Checked = pAllowDeleteArtist
        cbCallowdeletepayment.Checked = pAllowDeletePayment
        cbCallowdeletepiece.Checked = pAllowDeletePiece

        ver = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' For a convention name "X" and file version 2.1, the title becomes "X - Artshow [2.1]".
        Me.Text = pConName & " - Artshow [" & ver.FileMajorPart & "." & ver.FileMinorPart & "]"

        ' Fees, options and the save button are usable only while unlocked, that is, while
        ' lock_key is null.
        grpCfees.Enabled = pConfigUnlocked
        grpCoptions.Enabled = pConfigUnlocked
        bCupdate.Enabled = pConfigUnlocked
        If pConfigUnlocked Then
            bClockcfg.Text = "Lock"
        Else
            bClockcfg.Text = "Unlock"
        End If

        ' The print shop group and the alley fee need both the unlock and their own show flag. The
        ' CheckedChanged handlers below keep these in step when the boxes are toggled.
        grpCprintshop.Enabled = pConfigUnlocked And pShowPrintshop
        lblCartistalley.Enabled = pConfigUnlocked And pShowArtistAlley
        tCalleyfee.Enabled = pConfigUnlocked And pShowArtistAlley

    End Sub
    Private Sub LoadConfiguration()
        'Sub to load the global configuration from the database
        'and place it into member variables.
        Dim dr As dsArtshow.ArtshowConfigRow
        Dim i As Integer

        ' Retry the database query 5 times if it fails due to deadlock
        For i = 1 To 5
            ' A SqlException below severity 20 is shown once and not retried, because it falls
            ' through to Exit For. Severity 20 or higher on attempts 1 to 4 jumps to the next
            ' attempt, and on attempt 5 it is shown. Other exception types are not caught and
            ' leave the sub.
            Try
                dsArtshow.ArtshowConfig.Clear()
                daConfiguration.Fill(dsArtshow.ArtshowConfig)
            Catch sqlExcept As SqlException
                If sqlExcept.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " & sqlExcept.Message & ControlChars.CrLf & sqlExcept.StackTrace)
                Else
                    Continue For
                End If
            End Try
            Exit For
        Next

        ' The configuration is a single row. The table is cleared before each Fill, so row 0
        ' exists only if a Fill succeeded; otherwise the settings loaded before stay.
        If dsArtshow.ArtshowConfig.Rows.Count = 0 Then Exit Sub
        dr = CType(dsArtshow.ArtshowConfig.Rows(0), dsArtshow.ArtshowConfigRow)
        ' The lock state is not a separate column: a null lock_key means unlocked, and any stored
        ' key means locked.
        pConfigUnlocked = dr.Islock_keyNull
        pConName = dr.conname
        ' numbids is narrowed to Short to match pNumberBids.
        pNumberBids = CType(dr.numbids, Short)
        pNumPrintControls = dr.numprtcontrol
        pNumPrintReceipts = dr.numprtreceipt
        pPanelFee = dr.panelfee
        pTableFee = dr.tablefee
        pMailinFee = dr.mailinfee
        pPrintFee = dr.printfee
        pAlleyFee = dr.alleyfee
        pTaxRate = dr.taxrate
        pCommission = dr.commission
        pPrintshopCommission = dr.pscommission
        pShowMedium = dr.showmedium
        pShowPrintInfo = dr.showprtinfo
        pShowQuicksale = dr.showquicksale
        pShowAfterAuction = dr.showafterauction
        pShowPrintshop = dr.showprintshop
        pShowArtistAlley = dr.showartistalley
        pAllowDeleteArtist = dr.allowdelartist
        pAllowDeletePayment = dr.allowdelpayment
        pAllowDeletePiece = dr.allowdelpiece

    End Sub
    Private Sub SaveConfiguration()
        ' Sub to save the global configuration from 
        ' member variables to the database.
        Dim dr As dsArtshow.ArtshowConfigRow
        Dim nUpdated As Integer
        Dim i As Integer

        ' Requires the config row loaded by LoadConfiguration. Rows(0) raises an exception when
        ' the table is empty.
        dr = CType(dsArtshow.ArtshowConfig.Rows(0), dsArtshow.ArtshowConfigRow)
        dr.conname = pConName
        dr.numbids = pNumberBids
        dr.numprtcontrol = pNumPrintControls
        dr.numprtreceipt = pNumPrintReceipts
        dr.panelfee = pPanelFee
        dr.tablefee = pTableFee
        dr.mailinfee = pMailinFee
        dr.printfee = pPrintFee
        dr.alleyfee = pAlleyFee
        ' The rate columns hold Single, so the rates are narrowed here. Digits past Single
        ' precision are lost.
        dr.taxrate = CType(pTaxRate, Single)
        dr.commission = CType(pCommission, Single)
        dr.pscommission = CType(pPrintshopCommission, Single)
        dr.showmedium = pShowMedium
        dr.showprtinfo = pShowPrintInfo
        dr.showquicksale = pShowQuicksale
        dr.showafterauction = pShowAfterAuction
        dr.showprintshop = pShowPrintshop
        dr.showartistalley = pShowArtistAlley
        dr.allowdelartist = pAllowDeleteArtist
        dr.allowdelpayment = pAllowDeletePayment
        dr.allowdelpiece = pAllowDeletePiece

        ' Retry the database query 5 times if it fails due to deadlock
        For i = 1 To 5
            Try
                ' Update writes only rows whose state changed, using the adapter's update command.
                ' The retry loop matches LoadConfiguration's.
                nUpdated = daConfiguration.Update(dsArtshow.ArtshowConfig)
            Catch sqlExcept As SqlException
                If sqlExcept.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " & sqlExcept.Message & ControlChars.CrLf & sqlExcept.StackTrace)
                Else
                    Continue For
                End If
            End Try
            Exit For
        Next
    End Sub

    Private Sub bCDBupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCDBupdate.Click
        'Button to change connection settings; updates connection and restarts the program context.
        Try
            ' The flag is cleared while the connection is closed and being reopened, and set again
            ' only after Open succeeds.
            fDBConnectionOpen = False
            cnArtshow.Close()
            cnArtshow.ConnectionString = "data source=" & tCdatasource.Text & _
                ";initial catalog=" & tCdatabase.Text & _
                ";user id=" & tCusername.Text & _
                ";password=" & tCpassword.Text & _
                ";persist security info=True;workstation id=ws1.example;packet size=4096"
            ' If Open fails, the p-fields still hold the old settings, because they are assigned
            ' only after success. The Catch block reconnects with them.
            cnArtshow.Open()
            fDBConnectionOpen = True
            ' The detail lists of the database before are dropped: the pages refill them only from
            ' a names list with rows, so nothing of that database is shown or saved into this one.
            Me.dsArtshow.ArtistInfo.Clear()
            Me.dsArtshow.ArtistShowInfo.Clear()
            Me.dsArtshow.ArtistPayments.Clear()
            Me.dsArtshow.ArtistPieces.Clear()
            Me.dsArtshow.ArtistPrints.Clear()
            Me.dsArtshow.BidderInfo.Clear()
            Me.dsArtshow.BidderPieceCnt.Clear()
            ' Under Mono, InitPrintShopPage's new tabs load each page, Bidders before its names list
            ' is refilled, which would fill the bidder's fields from the list before.
            Me.dsArtshow.BidderNames.Clear()
            ' Mono's bindings draw nothing for an emptied list, so the bound fields and the sums
            ' are set empty here, and the show button reads as on a start with no artist.
            For Each table As String In New String() {"ArtistInfo", "ArtistShowInfo", "BidderInfo", "BidderPieceCnt"}
                ' Each binding on these four tables is blanked by hand. Checkboxes are unchecked,
                ' and every other control gets empty text.
                For Each bnd As Binding In BindingContext(Me.dsArtshow, table).Bindings
                    If TypeOf bnd.Control Is CheckBox Then CType(bnd.Control, CheckBox).Checked = False Else bnd.Control.Text = ""
                Next
            Next
            tAIfees.Text = ""
            tAImailinfee.Text = ""
            tAIpaid.Text = ""
            tAIbalance.Text = ""
            bAIaddshow.Text = "Add Artist to Show"
            ' Rebuilds the tab pages against the new connection before the new settings are saved.
            InitTabPages(False)
            pDataSource = tCdatasource.Text
            pDatabase = tCdatabase.Text
            pUsername = tCusername.Text
            pPassword = tCpassword.Text
            ' The settings persist through SaveSetting under application "Artshow", section
            ' "DataEnv", and are read back as pDataSource and the other fields.
            SaveSetting("Artshow", "DataEnv", "DataSource", pDataSource)
            SaveSetting("Artshow", "DataEnv", "Database", pDatabase)
            SaveSetting("Artshow", "DataEnv", "UserName", pUsername)
            SaveSetting("Artshow", "DataEnv", "Password", pPassword)
        Catch sqlexcept As SqlException
            MsgBox("Error updating Data Location:" + ControlChars.CrLf + ControlChars.CrLf + sqlexcept.Message)
            ' Rebuilt from the unchanged p-fields, so the form returns to the database it used
            ' before the failed switch.
            cnArtshow.ConnectionString = "data source=" & pDataSource & _
                ";initial catalog=" & pDatabase & _
                ";user id=" & pUsername & _
                ";password=" & pPassword & _
                ";persist security info=True;workstation id=ws1.example;packet size=4096"
            cnArtshow.Open()
            fDBConnectionOpen = True
        End Try
    End Sub
    ''' <summary>
    ''' Each field is converted before any save. Text that does not convert, such as letters in the
    ''' bids box, raises an exception here, so SaveConfiguration is not reached and nothing is
    ''' written.
    ''' </summary>
    Private Sub bCupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCupdate.Click
        ' Sub to save the configuration settings in the database, for the bCupdate button.
        pConName = tCconname.Text
        pNumberBids = CType(tCnumbids.Text, Short)
        pNumPrintControls = CType(tCnumcontrol.Text, Integer)
        pNumPrintReceipts = CType(tCnumreceipt.Text, Integer)
        ' NumberStyles.Currency accepts the symbol and separators that the "Currency" format added
        ' on display.
        pPanelFee = Decimal.Parse(tCpanelfee.Text, System.Globalization.NumberStyles.Currency)
        pTableFee = Decimal.Parse(tCtablefee.Text, System.Globalization.NumberStyles.Currency)
        pMailinFee = Decimal.Parse(tCmailinfee.Text, System.Globalization.NumberStyles.Currency)
        pPrintFee = Decimal.Parse(tCprintfee.Text, System.Globalization.NumberStyles.Currency)
        pAlleyFee = Decimal.Parse(tCalleyfee.Text, System.Globalization.NumberStyles.Currency)
        pTaxRate = ParsePercent(tCtaxrate.Text)
        pCommission = ParsePercent(tCcommission.Text)
        pPrintshopCommission = ParsePercent(tCpscommission.Text)
        pShowMedium = cbCshowmedium.Checked
        pShowPrintInfo = cbCshowprtinfo.Checked
        pShowQuicksale = cbCshowquicksale.Checked
        pShowAfterAuction = cbCshowafterauction.Checked
        pShowPrintshop = cbCshowprintshop.Checked
        pShowArtistAlley = cbCshowartistalley.Checked
        pAllowDeleteArtist = cbCallowdeleteartist.Checked
        pAllowDeletePayment = cbCallowdeletepayment.Checked
        pAllowDeletePiece = cbCallowdeletepiece.Checked
        SaveConfiguration()
        ' Rebuilds the tabs so that the changed show and delete flags take effect in the other
        ' pages.
        InitTabPages(False)
    End Sub

    ''' <summary>
    ''' While unlocked, the dialog's password becomes lock_key, which locks the config. While
    ''' locked, the entered password must equal lock_key, and the key is then set to null. After the
    ''' save, InitConfigurationPage(False) reloads the row from the database, so pConfigUnlocked and
    ''' the control states follow what was actually stored.
    ''' </summary>
    Private Sub bClockcfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClockcfg.Click
        ' Sub to lock or unlock the configuration tab, and to set or remove the lock password
        ' on the artshow_config table.  Implements the bCunlock button.
        Dim LockDlg As New frmLockUnlock
        Dim dr As dsArtshow.ArtshowConfigRow
        Dim nUpdated As Integer
        Dim i As Integer

        LockDlg.pConfigUnlocked = pConfigUnlocked
        If LockDlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        dr = CType(dsArtshow.ArtshowConfig.Rows(0), dsArtshow.ArtshowConfigRow)
        If pConfigUnlocked Then
            dr.lock_key = LockDlg.pPassword
        Else
            ' A mismatch leaves the row unchanged and skips the save.
            If LockDlg.pPassword <> dr.lock_key Then
                MsgBox("Incorrect password.")
                Exit Sub
            Else
                dr.Setlock_keyNull()
            End If
        End If

        ' Retry the database query 5 times if it fails due to deadlock
        For i = 1 To 5
            Try
                nUpdated = daConfiguration.Update(dsArtshow.ArtshowConfig)
            Catch sqlExcept As SqlException
                If sqlExcept.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " & sqlExcept.Message & ControlChars.CrLf & sqlExcept.StackTrace)
                Else
                    Continue For
                End If
            End Try
            Exit For
        Next

        ' LoadConfiguration clears the table before it refills it. If the save failed, any pending
        ' change to the key is dropped and the stored state is shown.
        InitConfigurationPage(False)

    End Sub

    Private Sub cbCshowprintshop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCshowprintshop.CheckedChanged
        ' Print shop option is enabled if the global showprintshop flag is on,
        ' and the configuration is unlocked.
        grpCprintshop.Enabled = pConfigUnlocked And cbCshowprintshop.Checked
    End Sub

    Private Sub cbCshowartistalley_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCshowartistalley.CheckedChanged
        ' Same rule as the print shop group, applied to the alley label and fee box.
        lblCartistalley.Enabled = pConfigUnlocked And cbCshowartistalley.Checked
        tCalleyfee.Enabled = pConfigUnlocked And cbCshowartistalley.Checked
    End Sub

    ''' <summary>
    ''' Returns False when the text contains any of &amp; | &lt; &gt; ^ " or %. A Nothing argument
    ''' returns True.
    ''' </summary>
    Private Function IsShellSafe(ByVal sArg As String) As Boolean
        ' Reject characters that the command interpreter treats specially.
        If sArg Is Nothing Then
            Return True
        End If
        Return sArg.IndexOfAny("&|<>^""%".ToCharArray()) < 0
    End Function

    Private Sub bCMCreateDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCMCreateDB.Click
        Dim CreateDlg As New frmCreateDB
        If CreateDlg.ShowDialog(Me) <> DialogResult.OK Then
            Exit Sub
        End If
        If Not IsShellSafe(CreateDlg.tDBName.Text) Then
            MsgBox("Invalid database name.")
            Exit Sub
        End If
        ' Passing True for Wait blocks the form until the command exits, so the list reload below
        ' sees the result. The outer quotes wrap the whole command for cmd /c.
        Shell("cmd.exe /c ""createdb " & CreateDlg.tDBName.Text & """", AppWinStyle.MinimizedFocus, True)
        MsgBox("Creation of " + CreateDlg.tDBName.Text + " completed.")
        LoadDatabaseList()
    End Sub

    Private Sub bCMDeleteDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCMDeleteDB.Click
        Dim dbname As String
        ' Column 0 of the grid is dbname, read from the current row.
        dbname = CType(gCMDatabases.Item(gCMDatabases.CurrentRowIndex, 0), String)
        If Not IsShellSafe(dbname) Then
            MsgBox("Invalid database name.")
            Exit Sub
        End If
        Shell("cmd.exe /c ""destroydb " & dbname & """", AppWinStyle.MinimizedFocus, True)
        MsgBox("Deletion of " + dbname + " completed.")
        LoadDatabaseList()
    End Sub

    Private Sub bCMExportDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCMExportDB.Click
        Dim dbname As String
        dbname = CType(gCMDatabases.Item(gCMDatabases.CurrentRowIndex, 0), String)
        ' Both the name and the server name go on the command line, so both are checked.
        If Not (IsShellSafe(dbname) And IsShellSafe(pDataSource)) Then
            MsgBox("Invalid database name.")
            Exit Sub
        End If
        Shell("cmd.exe /c ""exportdb " & dbname & " -S " & pDataSource & """", AppWinStyle.MinimizedFocus, True)
        MsgBox("Export of " + dbname + " completed.")
    End Sub

    Private Sub bCMImportDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCMImportDB.Click
        Dim dbname As String
        dbname = CType(gCMDatabases.Item(gCMDatabases.CurrentRowIndex, 0), String)
        Dim ImportDlg As New frmImportDB
        ' The dialog starts with the selected name, and the user may change it. The command gets
        ' the selected database and then the dialog's text.
        ImportDlg.tDataset.Text = dbname
        If ImportDlg.ShowDialog(Me) <> DialogResult.OK Then
            Exit Sub
        End If
        If Not (IsShellSafe(dbname) And IsShellSafe(ImportDlg.tDataset.Text)) Then
            MsgBox("Invalid database name.")
            Exit Sub
        End If
        Shell("cmd.exe /c ""importdb " & dbname & " " & ImportDlg.tDataset.Text & """", AppWinStyle.MinimizedFocus, True)
        MsgBox("Import of " & dbname & " from " & ImportDlg.tDataset.Text & " completed.")
        LoadDatabaseList()
    End Sub

    Private Sub gCMDatabases_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gCMDatabases.CurrentCellChanged
        UpdateCMButtons()
    End Sub

    ''' <summary>
    ''' Lists every database that sp_helpdb reports. It then reads conname and lock_key from
    ''' artshow_config row 1 in each one. A database where that query fails, for example one without
    ''' the table, raises a SqlException that is swallowed, so it is left out of the grid. A
    ''' database whose query returns no row is also left out.
    ''' </summary>
    Private Sub LoadDatabaseList()
        Dim cmdS As SqlCommand
        Dim rdrS As SqlDataReader
        Dim cmdT As SqlCommand
        Dim curDB As String
        Dim rdrT As SqlDataReader
        Dim DBList As New ArrayList
        ' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
        ' the list is cleared while bound, which unselects them.
        dsArtshow.DatabaseList.Clear()
        ' Mono's DataGrid breaks on rows added one by one to its list; it is bound again after.
        gCMDatabases.DataSource = Nothing
        Dim DBListRow As dsArtshow.DatabaseListRow

        ' Retry the database query 5 times if it fails due to deadlock
        Dim i As Integer
        For i = 1 To 5
            Try
                cmdS = cnArtshow.CreateCommand
                cmdS.CommandType = CommandType.Text
                cmdS.CommandText = "exec sp_helpdb"
                rdrS = cmdS.ExecuteReader()

                While rdrS.Read()
                    DBList.Add(rdrS("name"))
                End While
                rdrS.Close()

                For Each curDB In DBList
                    cmdT = cnArtshow.CreateCommand
                    cmdT.CommandType = CommandType.Text
                    ' A name is escaped for brackets by doubling "]", so a]b becomes [a]]b].
                    cmdT.CommandText = "select conname,lock_key from [" & curDB.Replace("]", "]]") & "].dbo.artshow_config where configid = 1"

                    Try
                        rdrT = cmdT.ExecuteReader(CommandBehavior.SingleRow)
                        If rdrT.Read() Then
                            DBListRow = CType(dsArtshow.DatabaseList.NewRow, dsArtshow.DatabaseListRow)
                            DBListRow.dbname = curDB
                            DBListRow.conname = CType(rdrT("conname"), String)
                            ' Column 1 is lock_key, and the same rule as pConfigUnlocked applies:
                            ' a non-null key shows the database as locked.
                            DBListRow.locked = Not rdrT.IsDBNull(1)
                            dsArtshow.DatabaseList.AddDatabaseListRow(DBListRow)
                        End If
                    Catch sqlexcept As SqlException
                    End Try
                    If rdrT IsNot Nothing Then
                        rdrT.Close()
                    End If

                Next
            Catch sqlExcept As SqlException
                If sqlExcept.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " & sqlExcept.Message & ControlChars.CrLf & sqlExcept.StackTrace)
                Else
                    Continue For
                End If
            End Try

            Exit For

        Next

        ' Rebinding after all rows are added gives the grid the finished list in one step.
        gCMDatabases.DataSource = dsArtshow.DatabaseList
        If Not bInitializing Then
            ' Update row selection
            Dim nRow As Integer
            Dim nSelRow As Integer
            nRow = 0
            nSelRow = -1
            ' Finds the current database by a case-insensitive name match. Exit For leaves nRow
            ' equal to nSelRow, so nRow is the matched row below.
            For nRow = 0 To Me.gCMDatabases.BindingContext(dsArtshow.DatabaseList).Count - 1
                If gCMDatabases.Item(nRow, 0).ToUpper = pDatabase.ToUpper Then
                    nSelRow = nRow
                    Exit For
                End If
            Next
            If nSelRow >= 0 Then
                gCMDatabases.UnSelect(gCMDatabases.CurrentRowIndex)
                gCMDatabases.CurrentRowIndex = nRow
                gCMDatabases.Select(nRow)
            End If
        End If

        UpdateCMButtons()

    End Sub


    ''' <summary>
    ''' Create, delete and import are allowed only when pDataSource names this machine, compared
    ''' case-insensitively with the host name. Delete and import also need a selected database that
    ''' is neither the one in use nor locked. For example, with host "ARTPC", data source "artpc"
    ''' and the current database selected, create is enabled while delete and import are disabled.
    ''' Export is not changed here.
    ''' </summary>
    Public Sub UpdateCMButtons()
        ' Update the enabled/disabled state of the create/delete/import/export buttons
        ' based on the current row and data source name

        Dim nRow As Integer
        Dim sDB As String
        Dim fLocked As Boolean

        Dim sCurDSN As String

        nRow = gCMDatabases.CurrentRowIndex
        sDB = CType(gCMDatabases.Item(nRow, 0), String)
        ' Column 2 is the locked flag filled by LoadDatabaseList.
        fLocked = CType(gCMDatabases.Item(nRow, 2), Boolean)

        gCMDatabases.Select(nRow)

        ' Check the current data source.

        sCurDSN = System.Net.Dns.GetHostName
        If sCurDSN.ToUpper <> pDataSource.ToUpper Then
            bCMCreateDB.Enabled = False
            bCMDeleteDB.Enabled = False
            bCMImportDB.Enabled = False
        Else
            Dim fCanDrop As Boolean
            fCanDrop = (sDB.ToUpper <> pDatabase.ToUpper) And Not fLocked
            bCMCreateDB.Enabled = True
            bCMDeleteDB.Enabled = fCanDrop
            bCMImportDB.Enabled = fCanDrop
        End If

    End Sub

End Class
