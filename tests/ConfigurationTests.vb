Imports System.Data.SqlClient

''' <summary>The start with a saved data location, and the Configuration tab's jobs.</summary>
Public Class ConfigurationTests
    Inherits ProgramTest

    Private Shared Sub Exec(ByVal database As String, ByVal sql As String, ByVal ParamArray values As Object())
        Using cn As SqlConnection = Harness.Connect(database)
            Dim cmd As New SqlCommand(sql, cn)
            ' With no values the loop never runs and the SQL runs as given, as the UPDATE in
            ' AddArtist does.
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Inserts an artinfo row, then passes the highest ainfoid to sp_add_artist, so the row just
    ''' inserted must hold the largest id.
    ''' </summary>
    Private Sub AddArtist(ByVal database As String, ByVal last As String)
        Exec(database, "INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES (@p0, 'Ann', 'F', 0, 0)", last)
        ' The MAX is read through Harness.Scalar on its own connection, after Exec has closed the
        ' insert's connection.
        Exec(database, "EXEC dbo.sp_add_artist @p0", CInt(Harness.Scalar(database, "SELECT MAX(ainfoid) FROM dbo.artinfo")))
        ' The UPDATE has no WHERE, so every artist in the database gets print shop on and 2
        ' panels, not just the new one. This is why PrintshopArtists holds a row in the start
        ' test.
        Exec(database, "UPDATE dbo.artists SET printshop = 1, panels = 2")
    End Sub

    ''' <summary>The database list as the grid shows it: name, convention, locked.</summary>
    Private Function Listed() As List(Of String)
        ' Builds one "dbname|conname|locked" string per DatabaseList row, so tests can check a
        ' whole row with one Contains. A Boolean locked value converts to "True" or "False".
        Dim rows As New List(Of String)
        For Each r As DataRow In Form.dsArtshow.DatabaseList.Rows
            rows.Add(r("dbname") & "|" & r("conname") & "|" & r("locked"))
        Next
        Return rows
    End Function

    Private Sub SelectDatabase(ByVal name As String)
        ' Compares column 0 of each bound row with the name, and the last match becomes current.
        ' With no match the current row stays as it was, and the assertion below fails.
        For i As Integer = 0 To Form.gCMDatabases.BindingContext(Form.dsArtshow.DatabaseList).Count - 1
            If CStr(Form.gCMDatabases.Item(i, 0)) = name Then Form.gCMDatabases.CurrentRowIndex = i
        Next
        ' Pumping lets the grid's row-change handling run, including the enabling of the database
        ' buttons, before anything is checked.
        Pump()
        Assert.AreEqual(name, Form.gCMDatabases.Item(Form.gCMDatabases.CurrentRowIndex, 0))
    End Sub

    Private Sub ShowConfiguration()
        ' The pump lets the tab's entry handling fill the configuration fields before a test reads
        ' them.
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Configuration
        Pump()
    End Sub

    <Test>
    Public Sub StartWithSavedLocationOpensArtistInfoWithEveryTabLoaded()
        ' Seeds one artist and one bidder before a new form is built, so the load at start must
        ' find them.
        AddArtist(Db, "Smith")
        Exec(Db, "INSERT INTO dbo.bidders (bidderid, lastname, firstname) VALUES (@p0, 'Jones', 'Bob')", "B0001")
        ' The harness's form is replaced so the start path, which reads the saved data location,
        ' runs again from the beginning.
        Form.Dispose()
        Form = New frmArtshow
        Form.Show()
        Pump()
        ' The splash is up until the timer ticks. Calling Timer1_Tick directly drives the rest of
        ' the start without waiting for the timer.
        Assert.IsTrue(Field(Of Form)("frmSplash").Visible)
        CallHandler("Timer1_Tick")
        Assert.IsTrue(Form.Visible)
        Assert.IsTrue(Field(Of Form)("frmSplash").IsDisposed)
        Assert.AreSame(Form.tabArtshow_ArtistInfo, Form.tabArtshow.SelectedTab)
        StringAssert.StartsWith("Art Show - Artshow [", Form.Text)
        ' One row in each names table matches the single seeded artist and bidder, and
        ' tSnumartists shows that count as "1".
        Assert.AreEqual(1, Form.dsArtshow.ArtistNames.Rows.Count)
        Assert.AreEqual(1, Form.dsArtshow.ArtistShowNames.Rows.Count)
        Assert.AreEqual(1, Form.dsArtshow.PrintshopArtists.Rows.Count)
        Assert.AreEqual(1, Form.dsArtshow.BidderNames.Rows.Count)
        Assert.AreEqual("1", Form.tSnumartists.Text)
        Assert.AreEqual("Art Show", Form.tCconname.Text)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub ConfigurationTabShowsRowOne()
        ShowConfiguration()
        Assert.AreEqual("Art Show", Form.tCconname.Text)
        ' The expected values are those of configuration row one in a newly created database. Fees
        ' are shown as currency and rates as percentages, for example 7.50% and 10.00%.
        Assert.AreEqual("8", Form.tCnumbids.Text)
        Assert.AreEqual("1", Form.tCnumcontrol.Text)
        Assert.AreEqual("1", Form.tCnumreceipt.Text)
        Assert.AreEqual("$10.00", Form.tCpanelfee.Text)
        Assert.AreEqual("$5.00", Form.tCmailinfee.Text)
        Assert.AreEqual("$1.00", Form.tCprintfee.Text)
        Assert.AreEqual("7.50%", Form.tCtaxrate.Text)
        Assert.AreEqual("10.00%", Form.tCcommission.Text)
        ' And, unlike AndAlso, evaluates every operand; the assertion holds only when all four
        ' boxes are checked.
        Assert.IsTrue(Form.cbCshowmedium.Checked And Form.cbCshowprintshop.Checked And Form.cbCshowartistalley.Checked And Form.cbCallowdeleteartist.Checked)
        Assert.IsTrue(Form.grpCfees.Enabled And Form.grpCoptions.Enabled And Form.bCupdate.Enabled And Form.grpCprintshop.Enabled)
        Assert.AreEqual("Lock", Form.bClockcfg.Text)
        Assert.AreEqual("*"c, Form.tCpassword.PasswordChar)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub UpdateSavesAndTheTabsFollowTheOptions()
        ShowConfiguration()
        ' Values are typed in the shown formats: "$12.50" must be stored as 12.5 and "8.25%" as
        ' 0.0825, as the queries below check.
        Form.tCconname.Text = "Worldcon"
        Form.tCnumbids.Text = "10"
        Form.tCpanelfee.Text = "$12.50"
        Form.tCtaxrate.Text = "8.25%"
        Form.cbCshowprintshop.Checked = False
        Form.cbCshowmedium.Checked = False
        Form.cbCshowquicksale.Checked = False
        Form.cbCallowdeleteartist.Checked = False
        ' Unchecking the print-shop option disables its group at once, before any update is made.
        Assert.IsFalse(Form.grpCprintshop.Enabled)
        CallHandler("bCupdate_Click")
        Assert.AreEqual("Worldcon", Scalar("SELECT conname FROM dbo.artshow_config WHERE configid = 1"))
        Assert.AreEqual(10, Scalar("SELECT numbids FROM dbo.artshow_config"))
        Assert.AreEqual(12.5D, Scalar("SELECT panelfee FROM dbo.artshow_config"))
        ' The stored rate is converted to Double and compared within 0.000001.
        Assert.AreEqual(0.0825, CDbl(Scalar("SELECT taxrate FROM dbo.artshow_config")), 0.000001)
        Assert.AreEqual(False, Scalar("SELECT showprintshop FROM dbo.artshow_config"))
        Assert.AreEqual("$12.50", Form.tCpanelfee.Text)
        StringAssert.StartsWith("Worldcon - Artshow", Form.Text)
        ' After the update the Print Shop tab is removed, artist delete is disabled, and the
        ' pieces grid drops its medium and quicksale columns but keeps printno.
        Assert.IsFalse(Form.tabArtshow.TabPages.Contains(Form.tabArtshow_PrintShop))
        Assert.IsFalse(Form.bAIdelete.Enabled)
        Dim cols As New List(Of String)
        ' Collects the mapping names of the pieces grid's first table style, which decide which
        ' columns are shown.
        For Each c As DataGridColumnStyle In Form.gPpieces.TableStyles(0).GridColumnStyles
            cols.Add(c.MappingName)
        Next
        Assert.IsFalse(cols.Contains("medium") Or cols.Contains("quicksale"))
        Assert.IsTrue(cols.Contains("printno"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub LockNeedsMatchingPasswordsAndUnlockTheSamePassword()
        ShowConfiguration()
        ' Receives the lock dialog's message on its second appearance, for the check after the
        ' click.
        Dim shown As String = Nothing
        ' Answers are queued in the order the dialogs open. The first answer types a password and
        ' a verify entry that differ.
        Answer(Function(f)
                   Dim d As frmLockUnlock = CType(f, frmLockUnlock)
                   d.tPassword.Text = "pw"
                   d.tVerify.Text = "px"
                   ' The OK click is posted to the dialog's own message loop, so it runs after
                   ' this handler has returned.
                   d.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", d)))
                   Return True
               End Function)
        ' The mismatch reopens the dialog with a message. Only the verify box is corrected this
        ' time.
        Answer(Function(f)
                   Dim d As frmLockUnlock = CType(f, frmLockUnlock)
                   shown = d.lMessage.Text
                   d.tVerify.Text = "pw"
                   d.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", d)))
                   Return True
               End Function)
        ' One click drives both dialog rounds. Afterwards lock_key holds the password, the edit
        ' controls are disabled and the button reads Unlock.
        CallHandler("bClockcfg_Click")
        Assert.AreEqual("Passwords don't match.", shown)
        Assert.AreEqual("pw", Scalar("SELECT lock_key FROM dbo.artshow_config"))
        Assert.IsFalse(Form.grpCfees.Enabled Or Form.grpCoptions.Enabled Or Form.bCupdate.Enabled)
        Assert.AreEqual("Unlock", Form.bClockcfg.Text)

        ' A wrong password is tried, then the right one. p copies the loop variable so each lambda
        ' keeps its own value.
        For Each pwd As String In {"bad", "pw"}
            Dim p As String = pwd
            Answer(Function(f)
                       Dim d As frmLockUnlock = CType(f, frmLockUnlock)
                       ' In unlock mode the verify box is hidden, so only one password is asked
                       ' for.
                       Assert.IsFalse(d.tVerify.Visible)
                       d.tPassword.Text = p
                       d.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", d)))
                       Return True
                   End Function)
            ' Only the wrong password raises a message box, so only that pass queues an OK for it.
            If p = "bad" Then Answer(Function(f) Reply(f, DialogResult.OK))
            CallHandler("bClockcfg_Click")
            If p = "bad" Then
                ' A failed unlock leaves the key stored and the controls disabled.
                Assert.AreEqual("Incorrect password.", Messages.Last)
                Assert.AreEqual("pw", Scalar("SELECT lock_key FROM dbo.artshow_config"))
                Assert.IsFalse(Form.bCupdate.Enabled)
            End If
        Next
        ' A successful unlock stores NULL, which reads back as DBNull rather than an empty string.
        Assert.IsInstanceOf(Of DBNull)(Scalar("SELECT lock_key FROM dbo.artshow_config"))
        Assert.IsTrue(Form.grpCfees.Enabled And Form.grpCoptions.Enabled And Form.bCupdate.Enabled)
        Assert.AreEqual("Lock", Form.bClockcfg.Text)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub ChangeDataLocationReconnectsReloadsAndIsSaved()
        ' A second show database with its own show name and one artist, to switch to.
        Dim other As String = Harness.CreateDatabase()
        Exec(other, "UPDATE dbo.artshow_config SET conname = @p0", "Second Show")
        AddArtist(other, "Brown")
        ShowConfiguration()
        ' The location is typed into tCdatabase and applied by bCDBupdate_Click.
        Form.tCdatabase.Text = other
        CallHandler("bCDBupdate_Click")
        Assert.AreEqual("Second Show", Form.tCconname.Text)
        StringAssert.StartsWith("Second Show - Artshow", Form.Text)
        Assert.AreEqual(1, Form.dsArtshow.ArtistNames.Rows.Count)
        ' The new location is written to the VB settings store under Artshow/DataEnv/Database, and
        ' the open connection now points at it.
        Assert.AreEqual(other, GetSetting("Artshow", "DataEnv", "Database"))
        Assert.AreEqual(other, Form.cnArtshow.Database)
        Assert.IsEmpty(Errors)
    End Sub

    ' A database with no artists or bidders shows nothing of the one before
    <Test>
    Public Sub ConnectToAnEmptyDatabaseKeepsNoDetailsOfTheOneBefore()
        AddArtist(Db, "Brown")
        ' Fills the detail tables with rows keyed to artist A001 and bidder B0001.
        Exec(Db, "INSERT INTO dbo.payments (artistid, amount, type, received) VALUES ('A001', 7, 'Cash', GETDATE()); " & _
             "INSERT INTO dbo.pieces (artistid, pieceno, description, minafterauction, state) VALUES ('A001', 1, 'Fox', 'N', 'D'); " & _
             "INSERT INTO dbo.prints (artistid, printno, description, numberofcopies, numbersold) VALUES ('A001', 1, 'Gull', 5, 0); " & _
             "INSERT INTO dbo.bidders (bidderid, lastname) VALUES ('B0001', 'Jones')")
        ' Entering each tab loads its detail tables. Artist Info comes last, so it is the selected
        ' tab at the switch.
        For Each page As TabPage In {Form.tabArtshow_Pieces, Form.tabArtshow_PrintShop, Form.tabArtshow_Bidders, Form.tabArtshow_ArtistInfo}
            Form.tabArtshow.SelectedTab = page
            Pump()
        Next
        Dim details As DataTable() = {Form.dsArtshow.ArtistInfo, Form.dsArtshow.ArtistShowInfo, Form.dsArtshow.ArtistPayments, _
            Form.dsArtshow.ArtistPieces, Form.dsArtshow.ArtistPrints, Form.dsArtshow.BidderInfo, Form.dsArtshow.BidderPieceCnt}
        ' Every detail table must be non-empty first, so the zero counts later show clearing
        ' rather than tables that never loaded.
        Assert.IsFalse(Array.Exists(details, Function(t) t.Rows.Count = 0))
        ShowConfiguration()
        ' A newly created database has no artists or bidders to load.
        Form.tCdatabase.Text = Harness.CreateDatabase()
        CallHandler("bCDBupdate_Click")
        For Each t As DataTable In details
            ' The table name is the failure message, so a failure names the table that kept its
            ' rows.
            Assert.AreEqual(0, t.Rows.Count, t.TableName)
        Next
        ' The joined text is empty only if all four boxes are empty.
        Assert.AreEqual("", Form.tAIlastname.Text & Form.tAIartistid.Text & Form.tAIpaid.Text & Form.tBlastname.Text)
        Assert.IsFalse(Form.cbAIprintshop.Checked)
        Assert.IsEmpty(Errors)
    End Sub

    ' A data location that does not open keeps the one in use
    <Test>
    Public Sub WrongDataLocationKeepsTheOneInUse()
        ShowConfiguration()
        ' A wrong password makes the new connection fail; the error box that follows is answered
        ' OK.
        Form.tCpassword.Text = "wrong"
        Answer(Function(f) Reply(f, DialogResult.OK))
        CallHandler("bCDBupdate_Click")
        StringAssert.StartsWith("Error updating Data Location", Messages(0))
        ' The connection stays open and the saved password is unchanged, so the failed location is
        ' neither used nor saved.
        Assert.AreEqual(ConnectionState.Open, Form.cnArtshow.State)
        Assert.AreEqual(Harness.Password, GetSetting("Artshow", "DataEnv", "Password"))
        Assert.IsEmpty(Errors)
    End Sub

    ' A database with no configuration shows its errors and keeps the configuration in use
    <Test>
    Public Sub ConnectToADatabaseWithoutConfigurationKeepsTheOneInUse()
        ' A database with none of the program's tables, so loading its configuration throws.
        Exec(Db, "CREATE DATABASE [NoConfig]")
        ShowConfiguration()
        Form.tCdatabase.Text = "NoConfig"
        ' Queues an OK answer for each error box the failed load shows.
        For i As Integer = 1 To 40
            Answer(Function(f) Reply(f, DialogResult.OK))
        Next
        CallHandler("bCDBupdate_Click")
        StringAssert.StartsWith("Caught exception", Messages(0))
        ' pConName still holds the name of the show in use.
        Assert.AreEqual("Art Show", Form.pConName)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub DatabaseListShowsShowDatabasesWithLockStateAndSelectsTheOneInUse()
        ' One show database with a lock key and its own name, plus PlainDb, which has no show
        ' tables.
        Dim locked As String = Harness.CreateDatabase()
        Exec(locked, "UPDATE dbo.artshow_config SET lock_key = @p0, conname = @p1", "k", "Locked Show")
        Exec(Db, "CREATE DATABASE [PlainDb]")
        ShowConfiguration()
        Dim rows As List(Of String) = Listed()
        ' locked is True only where lock_key is set. PlainDb is not listed because it is not a
        ' show database.
        CollectionAssert.Contains(rows, Db & "|Art Show|False")
        CollectionAssert.Contains(rows, locked & "|Locked Show|True")
        Assert.IsFalse(rows.Exists(Function(r) r.StartsWith("PlainDb|")))
        ' After the tab opens, the current row is the database in use.
        Assert.AreEqual(Db, Form.gCMDatabases.Item(Form.gCMDatabases.CurrentRowIndex, 0))
        Assert.IsEmpty(Errors)
    End Sub

    ' Create and delete
    <Test>
    Public Sub CreateAndDeleteADatabase()
        ShowConfiguration()
        ' The first answer fills the create dialog; the second dismisses the completion message.
        Answer(Function(f)
                   CType(f, frmCreateDB).tDBName.Text = "zzzNewShow"
                   Return Reply(f, DialogResult.OK)
               End Function)
        Answer(Function(f) Reply(f, DialogResult.OK))
        Form.bCMCreateDB.PerformClick()
        Assert.AreEqual("Creation of zzzNewShow completed.", Messages.Last)
        CollectionAssert.Contains(Listed(), "zzzNewShow|Art Show|False")
        ' A created database starts with the default show name "Art Show".
        Assert.AreEqual("Art Show", Harness.Scalar("zzzNewShow", "SELECT conname FROM dbo.artshow_config"))

        ' Delete acts on the selected row, so the new database is selected first.
        SelectDatabase("zzzNewShow")
        Answer(Function(f) Reply(f, DialogResult.OK))
        Form.bCMDeleteDB.PerformClick()
        Assert.AreEqual("Deletion of zzzNewShow completed.", Messages.Last)
        Assert.IsFalse(Listed().Exists(Function(r) r.StartsWith("zzzNewShow|")))
        ' Clicks the first cell after the list has shrunk; the click must raise no error.
        Dim cell As Drawing.Rectangle = Form.gCMDatabases.GetCellBounds(0, 0)
        ' The point is packed as y in the high 16 bits and x in the low 16; a cell at (40, 20)
        ' gives y 22 and x 45.
        Click(Form.gCMDatabases, ((cell.Y + 2) << 16) Or (cell.X + 5))
        Assert.IsEmpty(Errors)
    End Sub

    ' Export one database and import it into another
    <Test>
    Public Sub ExportAndImportADatabase()
        Dim target As String = Harness.CreateDatabase()
        Exec(Db, "UPDATE dbo.artshow_config SET conname = @p0", "Exported Show")
        ShowConfiguration()
        SelectDatabase(Db)
        ' Export acts on the selected database, and its completion message names that database.
        Answer(Function(f) Reply(f, DialogResult.OK))
        Form.bCMExportDB.PerformClick()
        Assert.AreEqual("Export of " & Db & " completed.", Messages.Last)

        ' Import goes into the selected database. The dialog's dataset box starts with the
        ' target's name and is replaced with the source.
        SelectDatabase(target)
        Dim prefilled As String = Nothing
        Answer(Function(f)
                   Dim d As frmImportDB = CType(f, frmImportDB)
                   prefilled = d.tDataset.Text
                   d.tDataset.Text = Db
                   Return Reply(f, DialogResult.OK)
               End Function)
        Answer(Function(f) Reply(f, DialogResult.OK))
        Form.bCMImportDB.PerformClick()
        Assert.AreEqual(target, prefilled)
        Assert.AreEqual("Import of " & target & " from " & Db & " completed.", Messages.Last)
        ' The target now carries the source's configuration, and the list shows its new show name.
        Assert.AreEqual("Exported Show", Harness.Scalar(target, "SELECT conname FROM dbo.artshow_config"))
        CollectionAssert.Contains(Listed(), target & "|Exported Show|False")
        Assert.IsEmpty(Errors)
    End Sub

    ' Which buttons UpdateCMButtons enables
    <Test>
    Public Sub DatabaseButtonsFollowHostNameDatabaseInUseAndLock()
        ' other is a plain show database and locked has a key, so the button rules can be checked
        ' against each.
        Dim other As String = Harness.CreateDatabase()
        Dim locked As String = Harness.CreateDatabase()
        Exec(locked, "UPDATE dbo.artshow_config SET lock_key = @p0", "k")
        ShowConfiguration()
        SelectDatabase(other)
        ' For an unlocked database that is not in use, all three buttons are enabled.
        Assert.IsTrue(Form.bCMCreateDB.Enabled And Form.bCMDeleteDB.Enabled And Form.bCMImportDB.Enabled)
        SelectDatabase(Db)
        Assert.IsTrue(Form.bCMCreateDB.Enabled)
        ' For the database in use, only Create stays enabled.
        Assert.IsFalse(Form.bCMDeleteDB.Enabled Or Form.bCMImportDB.Enabled)
        SelectDatabase(locked)
        Assert.IsFalse(Form.bCMDeleteDB.Enabled Or Form.bCMImportDB.Enabled)
        ' With the data source set to "localhost", even the plain database gets none of the three
        ' buttons.
        Form.pDataSource = "localhost"
        SelectDatabase(other)
        Assert.IsFalse(Form.bCMCreateDB.Enabled Or Form.bCMDeleteDB.Enabled Or Form.bCMImportDB.Enabled)
        Assert.IsEmpty(Errors)
    End Sub

    ' The Delete key on the last row leaves the new last row current, with its buttons
    <Test>
    Public Sub DeleteKeyOnTheLastDatabaseRowMakesTheRowAboveCurrent()
        ' The zz database is expected to be the last row, with the zy one just above it.
        Harness.RunTool("createdb", "zy" & Db)
        Harness.RunTool("createdb", "zz" & Db)
        ' The row above is locked, so when it becomes current its Delete and Import buttons must
        ' be disabled.
        Exec("zy" & Db, "UPDATE dbo.artshow_config SET lock_key = @p0", "k")
        ShowConfiguration()
        SelectDatabase("zz" & Db)
        Dim g As DataGrid = Form.gCMDatabases, r As Drawing.Rectangle = g.GetCellBounds(g.CurrentRowIndex, 0)
        ' x lies 5 pixels left of the first cell, in the row header, so the click selects the
        ' whole row before Delete.
        Click(g, ((r.Y + 2) << 16) Or (r.X - 5))
        ' The key goes through PreProcessControlMessage, as the message loop would hand it, and
        ' the pump then runs what it queued.
        g.PreProcessControlMessage(Message.Create(g.Handle, &H100, New IntPtr(Keys.Delete), IntPtr.Zero))
        Pump()
        ' After the delete the row above is current, and the buttons follow its locked state.
        Assert.AreEqual("zy" & Db, g(g.CurrentRowIndex, 0))
        Assert.IsFalse(Form.bCMDeleteDB.Enabled Or Form.bCMImportDB.Enabled)
        Assert.IsEmpty(Errors)
    End Sub

    ' A name the command interpreter would read is refused
    <Test>
    Public Sub CreateRefusesANameWithShellCharacters()
        ShowConfiguration()
        Answer(Function(f)
                   ' The & in the name is a separator for a command interpreter, so the name is
                   ' refused before any database is made.
                   CType(f, frmCreateDB).tDBName.Text = "a&b"
                   Return Reply(f, DialogResult.OK)
               End Function)
        Answer(Function(f) Reply(f, DialogResult.OK))
        Form.bCMCreateDB.PerformClick()
        Assert.AreEqual("Invalid database name.", Messages.Last)
        ' No listed name starts with "a", so nothing was created.
        Assert.IsFalse(Listed().Exists(Function(r) r.StartsWith("a")))
    End Sub
End Class
