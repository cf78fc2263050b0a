Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>Grids worked by clicks and keys that reach the DataGrid as window messages.</summary>
Public Class GridTests
    Inherits ProgramTest

    ''' <summary>Clicks a cell of a grid with the left button (the row's header where col is -1, the column's where row is -1).</summary>
    Private Shared Sub ClickCell(ByVal g As DataGrid, ByVal row As Integer, ByVal col As Integer)
        ' The private cells_area field, read by reflection, is the rectangle of the data cells,
        ' without the headers.
        Dim area As Drawing.Rectangle = CType(GetType(DataGrid).GetField("cells_area", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(g), Drawing.Rectangle)
        ' When col is -1, x lies 5 pixels left of the cells, in the row header. Otherwise x starts
        ' 4 pixels inside the first column and adds the widths of the columns before col; with
        ' widths 100 and 75, col 2 gives area.X + 179.
        Dim x As Integer = area.X + If(col < 0, -5, 4)
        For i As Integer = 0 To col - 1
            x += g.TableStyles(0).GridColumnStyles(i).Width
        Next
        ' When row is -1, y lies 5 pixels above the cells, in the column header. Otherwise y is
        ' the middle of the row, (2·row+1)·RowHeight\2 below the cell area's top; row 1 with
        ' RowHeight 18 gives area.Y + 27.
        Dim y As Integer = If(row < 0, area.Y - 5, area.Y + (row * 2 + 1) * CInt(GetType(DataGrid).GetProperty("RowHeight", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(g)) \ 2)
        ' A shown cell editor gets the click, as X11 gives it to the topmost window.
        Dim c As Control = g.GetChildAtPoint(New Drawing.Point(x, y))
        ' Without a visible child at the point, the grid itself takes the click.
        If c Is Nothing OrElse Not c.Visible Then c = g
        ' The point is moved into the child's own coordinates.
        If c IsNot g Then x -= c.Left : y -= c.Top
        ' Sends a press and then a release at the same point, packed with y in the high 16 bits
        ' and x in the low 16.
        Send(c, &H201, 1, (y << 16) Or x)
        Send(c, &H202, 0, (y << 16) Or x)
    End Sub

    ''' <summary>Presses a key, as the message loop hands it first to the form's and the grid's key handling, then types text, in the grid's control that has the focus.</summary>
    Private Shared Sub PressAndType(ByVal g As DataGrid, ByVal key As Keys, Optional ByVal text As String = "")
        ' Keys.None skips the key and only types. Focused(g) is looked up again at each use, so if
        ' the key moves the focus, the text goes to the new editor.
        If key <> Keys.None AndAlso Focused(g).PreProcessControlMessage(Message.Create(Focused(g).Handle, &H100, New IntPtr(key), IntPtr.Zero)) <> PreProcessControlState.MessageProcessed Then PressKey(Focused(g), key)
        ' The empty default types nothing.
        TypeKeys(Focused(g), text)
    End Sub

    Private Shared Function Focused(ByVal g As DataGrid) As Control
        ' Returns the grid's child that has the focus, such as a cell editor, or the grid itself
        ' when no child has it.
        For Each c As Control In g.Controls
            If c.Focused Then Return c
        Next
        Return g
    End Function

    ''' <summary>Runs SQL on the test's database, then opens a tab.</summary>
    Private Sub Given(ByVal sql As String, ByVal tab As TabPage)
        ' The SQL may hold several statements separated by semicolons, run as one batch.
        Using cn As SqlConnection = Harness.Connect(Db)
            Dim cmd As New SqlCommand(sql, cn)
            cmd.ExecuteNonQuery()
        End Using
        ' Leaving for Statistics first makes the entry handling of the chosen tab run even when it
        ' was already selected, so it reloads what the SQL changed.
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Statistics
        Pump()
        Form.tabArtshow.SelectedTab = tab
        Pump()
    End Sub

    ''' <summary>
    ''' A single artist, which the tests refer to as A001.
    ''' </summary>
    Private Const Baker As String = "INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES ('Baker', 'Ann', 'F', 0, 0); EXEC sp_add_artist 1; "

    <Test>
    Public Sub FirstPaymentRowIsTypedIntoAtOnce()
        Given(Baker, Form.tabArtshow_ArtistInfo)
        ' Adds a payment row, types the amount, tabs to the type, then tabs out of the row; the
        ' paid total must already count 25.
        CallHandler("bAIaddpayment_Click")
        ClickCell(Form.gAIpayments, 0, 0)
        PressAndType(Form.gAIpayments, Keys.None, "25")
        PressAndType(Form.gAIpayments, Keys.Tab, "Cash")
        PressAndType(Form.gAIpayments, Keys.Tab)
        PressAndType(Form.gAIpayments, Keys.Tab)
        ' The "c" format makes the expected text follow the current culture's currency format.
        Assert.AreEqual((25D).ToString("c"), Form.tAIpaid.Text)
        CallHandler("bAIaddpayment_Click")
        ' The second new payment is row 1. After the update the total is 25 + 5 = 30.
        ClickCell(Form.gAIpayments, 1, 0)
        PressAndType(Form.gAIpayments, Keys.None, "5")
        PressAndType(Form.gAIpayments, Keys.Tab, "Check")
        Click(Form.bAIupdate)
        Assert.AreEqual((30D).ToString("c"), Form.tAIpaid.Text)
        Assert.AreEqual(5D, Scalar("SELECT amount FROM dbo.payments WHERE type = 'Check'"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub PaymentSavedInTheSessionIsChangedOnUpdate()
        Given(Baker, Form.tabArtshow_ArtistInfo)
        ' The first update saves the new payment; the second must change it in place, so the saved
        ' amount reads 30.
        CallHandler("bAIaddpayment_Click")
        ClickCell(Form.gAIpayments, 0, 0)
        PressAndType(Form.gAIpayments, Keys.None, "25")
        Click(Form.bAIupdate)
        ClickCell(Form.gAIpayments, 0, 0)
        PressAndType(Form.gAIpayments, Keys.None, "30")
        Click(Form.bAIupdate)
        Assert.AreEqual(30D, Scalar("SELECT amount FROM dbo.payments"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub LoadedPaymentsAreEditedInTheRowClicked()
        ' Two loaded payments. Clicking row 1 edits the Check payment, so the total becomes 25 + 9
        ' = 34.
        Given(Baker & "INSERT INTO dbo.payments (artistid, amount, type, received) VALUES ('A001', 25, 'Cash', '2026-01-01 00:00:00.000'), ('A001', 5, 'Check', '2026-01-02 00:00:00.000')", Form.tabArtshow_ArtistInfo)
        ClickCell(Form.gAIpayments, 1, 0)
        PressAndType(Form.gAIpayments, Keys.None, "9")
        Click(Form.bAIupdate)
        Assert.AreEqual(9D, Scalar("SELECT amount FROM dbo.payments WHERE type = 'Check'"))
        Assert.AreEqual((34D).ToString("c"), Form.tAIpaid.Text)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub FirstPieceRowIsTypedIntoAtOnce()
        Given(Baker, Form.tabArtshow_Pieces)
        Click(Form.bPaddpiece)
        ' Column 1 of the pieces grid takes the description, and Tab moves on to the medium.
        ClickCell(Form.gPpieces, 0, 1)
        PressAndType(Form.gPpieces, Keys.None, "Sunrise")
        PressAndType(Form.gPpieces, Keys.Tab, "Oil")
        Click(Form.bPupdate)
        Assert.AreEqual("Oil", Scalar("SELECT medium FROM dbo.pieces WHERE pieceno = 1 AND description = 'Sunrise'"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub NamesListsTakeAClickAfterConfigurationUpdate()
        ' Two artists and two bidders. After a configuration update, a click on row 1 of either
        ' names grid must still choose the second entry.
        Given(Baker & "INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES ('Carter', 'Cal', 'F', 0, 0); EXEC sp_add_artist 2; INSERT INTO dbo.bidders (bidderid, lastname) VALUES ('B0001', 'Jones'), ('B0002', 'Kent')", Form.tabArtshow_Configuration)
        Click(Form.bCupdate)
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Pieces
        Pump()
        ClickCell(Form.gPsnames, 1, 1)
        Click(Form.bPaddpiece)
        ClickCell(Form.gPpieces, 0, 1)
        PressAndType(Form.gPpieces, Keys.None, "Where Am I")
        Click(Form.bPupdate)
        ' The new piece belongs to the second artist chosen on the names grid.
        Assert.AreEqual("A002", Scalar("SELECT artistid FROM dbo.pieces WHERE description = 'Where Am I'"))
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Bidders
        Pump()
        ClickCell(Form.gBbnames, 1, 1)
        Assert.AreEqual("Kent", Form.tBlastname.Text)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub SaleItemsGridTakesAClickAfterItsLastRowIsDeleted()
        ' Two prints for the one artist, with print shop on, for the sale dialog.
        Given(Baker & "UPDATE dbo.artists SET printshop = 1; INSERT INTO dbo.prints (artistid, printno, description, medium, numberofcopies, numbersold, price) VALUES ('A001', 1, 'Ship', 'Ink', 5, 0, 15), ('A001', 2, 'Sea', 'Ink', 5, 0, 15)", Form.tabArtshow_PrintShop)
        InSaleDialog(Sub(s)
                         ' Adds items, deletes the second, then clicks the only row left; none of
                         ' this may raise an error.
                         Click(s.bAddPrint)
                         ClickCell(s.gPrints, 1, 0)
                         Click(s.bAddPrint)
                         ClickCell(s.gPrintshopItems, 1, 0)
                         Click(s.bDelPrint)
                         ClickCell(s.gPrintshopItems, 0, 0)
                     End Sub)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' A second artist with print shop on. A001 has prints at 10 and 20, and A002 has one at 40.
    ''' </summary>
    Private Const TwoPrintArtists As String = "INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES ('Carter', 'Cal', 'F', 0, 0); EXEC sp_add_artist 2; UPDATE dbo.artists SET printshop = 1; INSERT INTO dbo.prints (artistid, printno, description, medium, numberofcopies, numbersold, price) VALUES ('A001', 1, 'Harbor', 'Ink', 5, 0, 10), ('A001', 2, 'Gull', 'Ink', 5, 0, 20), ('A002', 1, 'Lone', 'Ink', 5, 0, 40)"

    <Test>
    Public Sub SalePrintsListTakesAClickAfterAnArtistWithFewerPrints()
        Given(Baker & TwoPrintArtists, Form.tabArtshow_PrintShop)
        Dim total As String = Nothing
        InSaleDialog(Sub(s)
                         ' Adds A001's second print (20), switches to A002, whose list is shorter,
                         ' and adds its only print (40), giving a total of 60.
                         ClickCell(s.gPrints, 1, 0)
                         Click(s.bAddPrint)
                         ClickCell(s.gPSnames, 1, 0)
                         ClickCell(s.gPrints, 0, 1)
                         Click(s.bAddPrint)
                         total = s.tArtTotal.Text
                     End Sub)
        Assert.IsEmpty(Errors)
        Assert.AreEqual((60D).ToString("c"), total)
    End Sub

    <Test>
    Public Sub SaleItemsGridTakesNoMovingOrDeleteKey()
        Given(Baker & TwoPrintArtists, Form.tabArtshow_PrintShop)
        Dim items As Integer
        InSaleDialog(Sub(s)
                         ' Tab in the empty items grid must do nothing. After two adds, a
                         ' row-header click and Delete must leave both items.
                         ClickCell(s.gPrintshopItems, 0, 0)
                         PressAndType(s.gPrintshopItems, Keys.Tab)
                         Click(s.bAddPrint)
                         ClickCell(s.gPrints, 1, 0)
                         Click(s.bAddPrint)
                         ClickCell(s.gPrintshopItems, 0, -1)
                         PressAndType(s.gPrintshopItems, Keys.Delete)
                         items = s.dsPrintshop.PrintsSold.Count
                     End Sub)
        Assert.IsEmpty(Errors)
        Assert.AreEqual(2, items)
    End Sub

    <Test>
    Public Sub RowHeaderClickEndsTheEditInItsOwnRow()
        Given(Baker & "INSERT INTO dbo.payments (artistid, amount, type, received) VALUES ('A001', 8, 'Check', '2026-01-01 00:00:00.000'), ('A001', 4, 'Cash', '2026-01-02 00:00:00.000'), ('A001', 2, 'Card', '2026-01-03 00:00:00.000')", Form.tabArtshow_ArtistInfo)
        ' Edits row 0 and then clicks its own row header. The Check payment saves as 9 and the sum
        ' 9 + 4 + 2 = 15 shows no other row took the edit.
        ClickCell(Form.gAIpayments, 0, 0)
        PressAndType(Form.gAIpayments, Keys.None, "9")
        ClickCell(Form.gAIpayments, 0, -1)
        Click(Form.bAIupdate)
        Assert.AreEqual(9D, Scalar("SELECT amount FROM dbo.payments WHERE type = 'Check'"))
        Assert.AreEqual(15D, Scalar("SELECT SUM(amount) FROM dbo.payments"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub ColumnHeaderClickEndsTheEditInItsOwnRow()
        Given(Baker & "INSERT INTO dbo.pieces (artistid, pieceno, description, minafterauction, state) VALUES ('A001', 1, 'Cat', 'N', 'D'), ('A001', 2, 'Bat', 'N', 'D'), ('A001', 3, 'Ant', 'N', 'D')", Form.tabArtshow_Pieces)
        ClickCell(Form.gPpieces, 0, 1)
        PressAndType(Form.gPpieces, Keys.None, "Ape")
        ' The column-header click sorts by description; Ant, Ape, Bat puts the edited piece at row
        ' 1.
        ClickCell(Form.gPpieces, -1, 1)
        Assert.AreEqual("Ape", Form.gPpieces(1, 1))
        ClickCell(Form.gPpieces, 2, 0)
        Click(Form.bPupdate)
        ' The edit is saved to piece 1 and piece 3 keeps its description.
        Assert.AreEqual("Ape", Scalar("SELECT description FROM dbo.pieces WHERE pieceno = 1"))
        Assert.AreEqual("Ant", Scalar("SELECT description FROM dbo.pieces WHERE pieceno = 3"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub DeletedUnsavedPaymentLeavesPaid()
        Given(Baker & "INSERT INTO dbo.payments (artistid, amount, type, received) VALUES ('A001', 30, 'Check', '2026-01-01 00:00:00.000')", Form.tabArtshow_ArtistInfo)
        ' Adds an unsaved 15 Cash payment, then deletes it by row header and Delete before saving.
        ' The total stays 30 and one row remains.
        Click(Form.bAIaddpayment)
        ClickCell(Form.gAIpayments, 1, 0)
        PressAndType(Form.gAIpayments, Keys.None, "15")
        PressAndType(Form.gAIpayments, Keys.Tab, "Cash")
        PressAndType(Form.gAIpayments, Keys.Tab)
        ClickCell(Form.gAIpayments, 1, -1)
        PressAndType(Form.gAIpayments, Keys.Delete)
        Click(Form.bAIupdate)
        Assert.AreEqual((30D).ToString("c"), Form.tAIpaid.Text)
        Assert.AreEqual(1, Scalar("SELECT COUNT(*) FROM dbo.payments"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub NamesGridClickAfterAShorterListChoosesTheArtist()
        ' Three artinfo rows but only two artists are added. Row 2 chooses the third name; after
        ' the filter shortens the list, row 1 must choose the second name.
        Given("INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES ('Baker', 'Ann', 'F', 0, 0), ('Cole', 'Bo', 'F', 0, 0), ('Dunn', 'Cy', 'F', 0, 0); EXEC sp_add_artist 1; EXEC sp_add_artist 2", Form.tabArtshow_ArtistInfo)
        ClickCell(Form.gAIanames, 2, 0)
        Assert.AreEqual("Dunn", Form.tAIlastname.Text)
        Click(Form.bAInameFilter)
        ClickCell(Form.gAIanames, 1, 0)
        Assert.IsEmpty(Errors)
        Assert.AreEqual("Cole", Form.tAIlastname.Text)
    End Sub

    <Test>
    Public Sub ArtistGridsTakeAClickAfterAnArtistWithFewerRows()
        Given(Baker & TwoPrintArtists & ", ('A001', 3, 'Tern', 'Ink', 5, 0, 30); INSERT INTO dbo.pieces (artistid, pieceno, description, minafterauction, state) VALUES ('A001', 1, 'One', 'N', 'D'), ('A001', 2, 'Two', 'N', 'D'), ('A001', 3, 'Three', 'N', 'D'), ('A002', 1, 'Solo', 'N', 'D'); INSERT INTO dbo.payments (artistid, amount, type, received) VALUES ('A001', 8, 'Check', '2026-01-01 00:00:00.000'), ('A001', 4, 'Cash', '2026-01-02 00:00:00.000'), ('A001', 5, 'Cash', '2026-01-03 00:00:00.000'), ('A002', 2, 'Card', '2026-01-04 00:00:00.000')", Form.tabArtshow_Pieces)
        ' Each pair is a names grid and its detail grid. A001 has three detail rows and A002 has
        ' one.
        For Each grids As DataGrid() In {New DataGrid() {Form.gPsnames, Form.gPpieces}, New DataGrid() {Form.gPSpsnames, Form.gPSprints}, New DataGrid() {Form.gAIanames, Form.gAIpayments}}
            Form.tabArtshow.SelectedTab = CType(grids(0).Parent, TabPage)
            Pump()
            ' The row-2 header click is made while A001 is shown; the detail grid must then take a
            ' click and a Tab after the switch to A002.
            ClickCell(grids(1), 2, -1)
            ClickCell(grids(0), 1, 0)
            ClickCell(grids(1), 0, 1)
            PressAndType(grids(1), Keys.Tab)
        Next
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub RowsGoneFromTheDatabaseAreGoneWhenTheirTabIsEnteredAgain()
        ' Visiting the two tabs loads their rows. The second Given then deletes A002's rows and
        ' B0002's payment and re-enters Artist Show.
        Given(Baker & TwoPrintArtists & "; INSERT INTO dbo.buyer_payments (teller, buyerid, amount, type) VALUES ('T1', 'B0001', 10, 'Cash'), ('T1', 'B0002', 5, 'Cash')", Form.tabArtshow_ArtistShow)
        For Each t As TabPage In {Form.tabArtshow_PrintShop, Form.tabArtshow_Payments}
            Form.tabArtshow.SelectedTab = t
            Pump()
        Next
        Given("DELETE FROM dbo.prints WHERE artistid = 'A002'; DELETE FROM dbo.artists WHERE artistid = 'A002'; DELETE FROM dbo.buyer_payments WHERE buyerid = 'B0002'", Form.tabArtshow_ArtistShow)
        ' Each view drops the deleted rows when its tab is entered again.
        Assert.AreEqual(1, Form.dvArtistGrid.Count)
        Form.tabArtshow.SelectedTab = Form.tabArtshow_PrintShop
        Pump()
        Assert.AreEqual(1, Form.dvPrintshopArtists.Count)
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Payments
        Pump()
        Assert.AreEqual(1, Form.dvBuyerPayments.Count)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub FirstArtistsInShowRowDrawsItsTickBox()
        ' Both artists are set to mail-in, so both rows should draw the same tick.
        Given(Baker & "INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES ('Carter', 'Cal', 'F', 0, 0); EXEC sp_add_artist 2; UPDATE dbo.artists SET mailin = 1", Form.tabArtshow_ArtistShow)
        Dim g As DataGrid = Form.gAartists
        ' Index of the mailin column in the grid's first table style.
        Dim col As Integer = g.TableStyles(0).GridColumnStyles.IndexOf(g.TableStyles(0).GridColumnStyles("mailin"))
        Using b As New Drawing.Bitmap(g.Width, g.Height)
            g.DrawToBitmap(b, New Drawing.Rectangle(0, 0, g.Width, g.Height))
            Dim ticked As Integer = Ink(b, g.GetCellBounds(1, col))
            Assert.Greater(ticked, 0)
            ' Row 0 must draw as much ink as row 1.
            Assert.AreEqual(ticked, Ink(b, g.GetCellBounds(0, col)))
        End Using
    End Sub

    ''' <summary>Counts the black pixels of a cell as drawn, such as a tick's.</summary>
    Private Shared Function Ink(ByVal b As Drawing.Bitmap, ByVal cell As Drawing.Rectangle) As Integer
        ' The function's own name is its counter, which starts at zero. Right and Bottom are
        ' outside the cell, hence the - 1.
        For x As Integer = cell.Left To cell.Right - 1
            For y As Integer = cell.Top To cell.Bottom - 1
                If b.GetPixel(x, y).GetBrightness() < 0.1 Then Ink += 1
            Next
        Next
    End Function

    <Test>
    Public Sub MovingKeysInAnEmptyGridDoNothing()
        ' An empty payments grid. Tab and End must leave the current column at 0.
        Given("DELETE FROM dbo.buyer_payments", Form.tabArtshow_Payments)
        ClickCell(Form.gBPpayments, 0, 0)
        PressAndType(Form.gBPpayments, Keys.Tab)
        PressAndType(Form.gBPpayments, Keys.End)
        Assert.AreEqual(0, Form.gBPpayments.CurrentCell.ColumnNumber)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub AddPieceAfterTheOnlyPieceIsDeletedTakesTyping()
        Given(Baker & "INSERT INTO dbo.pieces (artistid, pieceno, description, minafterauction, state) VALUES ('A001', 1, 'Solo', 'N', 'D')", Form.tabArtshow_Pieces)
        ' Deletes the only piece and saves. The new row must then take typing with no click.
        ClickCell(Form.gPpieces, 0, -1)
        PressAndType(Form.gPpieces, Keys.Delete)
        Click(Form.bPupdate)
        Click(Form.bPaddpiece)
        PressAndType(Form.gPpieces, Keys.None, "Solo Again")
        Click(Form.bPupdate)
        Assert.AreEqual("Solo Again", Scalar("SELECT description FROM dbo.pieces"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub DeletingTheLastPaymentKeepsTheOneAbove()
        Given(Baker & "INSERT INTO dbo.payments (artistid, amount, type, received) VALUES ('A001', 30, 'Check', '2026-01-01 00:00:00.000'), ('A001', 15, 'Cash', '2026-01-02 00:00:00.000')", Form.tabArtshow_ArtistInfo)
        ClickCell(Form.gAIpayments, 1, 0)
        ' Keeps the amount editor before the Tab moves the focus away from it.
        Dim amount As Control = Focused(Form.gAIpayments)
        PressAndType(Form.gAIpayments, Keys.None, "16")
        PressAndType(Form.gAIpayments, Keys.Tab)
        ' X11 hands the Tab's character to the editor that had the focus when the key went down.
        TypeKeys(amount, vbTab)
        Click(Form.bAIupdate)
        ' Deletes the saved second row, so only the 30 Check payment remains and the total shows
        ' 30.
        ClickCell(Form.gAIpayments, 1, -1)
        PressAndType(Form.gAIpayments, Keys.Delete)
        Click(Form.bAIupdate)
        Assert.AreEqual(30D, Scalar("SELECT amount FROM dbo.payments"))
        Assert.AreEqual(1, Scalar("SELECT COUNT(*) FROM dbo.payments"))
        Assert.AreEqual((30D).ToString("c"), Form.tAIpaid.Text)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub DeleteKeyOnADatabaseRowAboveTheOneInUseDisablesItsButtons()
        Harness.RunTool("createdb", "dka" & Db)
        Harness.RunTool("createdb", "dkb" & Db)
        ' dkb is saved as the location and the restart opens it, so the row above it is dka.
        Harness.SaveLocation("dkb" & Db)
        Restart()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Configuration
        Pump()
        Dim g As DataGrid = Form.gCMDatabases
        Dim r As Integer = g.CurrentRowIndex
        ClickCell(g, r - 1, -1)
        ' dka is neither in use nor locked, so Delete is enabled while it is selected.
        Assert.IsTrue(Form.bCMDeleteDB.Enabled)
        PressAndType(g, Keys.Delete)
        Pump()
        ' After the Delete key the current row is the database in use again, whose Delete and
        ' Import buttons are disabled.
        Assert.AreEqual("dkb" & Db, g(g.CurrentRowIndex, 0))
        Assert.IsFalse(Form.bCMDeleteDB.Enabled Or Form.bCMImportDB.Enabled)
        Assert.IsEmpty(Errors)
    End Sub
End Class
