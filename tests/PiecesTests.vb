Imports System.Data.SqlClient

''' <summary>The Pieces tab and the artist checkout.</summary>
Public Class PiecesTests
    Inherits ProgramTest

    ''' <summary>Puts a new artist in the show; returns the artist id.</summary>
    Private Function NewArtist(ByVal last As String, ByVal first As String) As String
        ' Each helper opens its own connection through Harness.Connect and closes it at End Using.
        ' Each test starts on a freshly created database, so MAX(ainfoid) and MAX(artistid) pick
        ' the rows this call just made. Successive calls yield A001, then A002, which is what
        ' Piece and the viewer titles rely on.
        Using cn As SqlConnection = Harness.Connect(Db)
            ' Only the names vary. The other columns get fixed values so that every artist made
            ' here has the same settings.
            Dim cmd As New SqlCommand("INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES (@last, @first, 'F', 0, 0)", cn)
            cmd.Parameters.AddWithValue("@last", last)
            cmd.Parameters.AddWithValue("@first", first)
            cmd.ExecuteNonQuery()
            cmd = New SqlCommand("EXEC sp_add_artist @ainfoid", cn)
            ' The info row must be inserted before this lookup, because sp_add_artist is handed
            ' the highest ainfoid, which is the one just inserted.
            cmd.Parameters.AddWithValue("@ainfoid", CInt(New SqlCommand("SELECT MAX(ainfoid) FROM dbo.artinfo", cn).ExecuteScalar()))
            cmd.ExecuteNonQuery()
            ' MAX compares the ids as text, which orders zero-padded ids correctly, for example
            ' A002 above A001.
            Return CStr(New SqlCommand("SELECT MAX(artistid) FROM dbo.artists", cn).ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Nothing for minbid, buyer or seq is stored as NULL. state defaults to "D", which the state
    ''' combo shows as "Displayed".
    ''' </summary>
    Private Sub NewPiece(ByVal aid As String, ByVal no As Integer, ByVal title As String, ByVal minbid As Object, Optional ByVal state As String = "D", Optional ByVal buyer As Object = Nothing, Optional ByVal seq As Object = Nothing)
        Using cn As SqlConnection = Harness.Connect(Db)
            Dim cmd As New SqlCommand("INSERT INTO dbo.pieces (artistid, pieceno, description, medium, minbid, minafterauction, state, buyerid, sold, auctionseq) VALUES (@aid, @no, @title, 'Oil', @minbid, 'N', @state, @buyer, @sold, @seq)", cn)
            cmd.Parameters.AddWithValue("@aid", aid)
            cmd.Parameters.AddWithValue("@no", no)
            cmd.Parameters.AddWithValue("@title", title)
            ' The two-argument If returns minbid itself unless it is Nothing, so 0 is kept as 0
            ' and only a missing value becomes NULL.
            cmd.Parameters.AddWithValue("@minbid", If(minbid, DBNull.Value))
            cmd.Parameters.AddWithValue("@state", state)
            cmd.Parameters.AddWithValue("@buyer", If(buyer, DBNull.Value))
            ' sold is filled only for a piece with a buyer, and then equals its minimum bid.
            ' NewPiece(aid, 1, "Moon", 20, "S", "B0001") stores sold 20, while the same piece
            ' without a buyer stores NULL.
            cmd.Parameters.AddWithValue("@sold", If(buyer Is Nothing, DBNull.Value, If(minbid, DBNull.Value)))
            cmd.Parameters.AddWithValue("@seq", If(seq, DBNull.Value))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub NewBidder(ByVal last As String)
        Using cn As SqlConnection = Harness.Connect(Db)
            ' The id is built from the current row count: with no bidders, COUNT(*)+1 = 1,
            ' '000'+'1' = '0001', giving B0001; the next call gives B0002. Tests therefore know
            ' each bidder's id from the order they add them.
            Dim cmd As New SqlCommand("INSERT INTO dbo.bidders (bidderid, lastname) SELECT 'B' + RIGHT('000' + CAST(COUNT(*) + 1 AS varchar(4)), 4), @last FROM dbo.bidders", cn)
            cmd.Parameters.AddWithValue("@last", last)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Goes to the Pieces tab by way of the Bidders tab (which reloads the bidder names).</summary>
    Private Sub OpenPieces()
        ' Pumping between the two selections lets the Bidders tab's handlers finish before the
        ' Pieces tab is entered.
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Bidders
        Pump()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Pieces
        Pump()
    End Sub

    ''' <summary>
    ''' Builds the "pieceno:description" list in the order of the view the grid shows, for example
    ''' "1:Moon" or "1:Moon,2:Sunrise". Assertions compare against that string.
    ''' </summary>
    Private Function Titles() As String
        Dim s As New List(Of String)
        For Each r As DataRowView In Form.dvArtistPieces
            s.Add(r("pieceno") & ":" & r("description"))
        Next
        Return String.Join(",", s)
    End Function

    ''' <summary>Index of the pieces grid column bound to a field.</summary>
    Private Function Col(ByVal mapping As String) As Integer
        ' The column style is found by its mapping name, and its position in the collection is the
        ' column number that DataGridCell expects.
        Dim cs As GridColumnStylesCollection = Form.gPpieces.TableStyles("ArtistPieces").GridColumnStyles
        Return cs.IndexOf(cs(mapping))
    End Function

    ''' <summary>A field of a piece of artist A001 in the database.</summary>
    Private Function Piece(ByVal no As Integer, ByVal field As String) As Object
        ' The artist is fixed at A001, so this reads pieces of the first artist a test creates.
        ' field is spliced into the SQL text and must be a column name.
        Using cn As SqlConnection = Harness.Connect(Db)
            Dim cmd As New SqlCommand("SELECT " & field & " FROM dbo.pieces WHERE artistid = 'A001' AND pieceno = @no", cn)
            cmd.Parameters.AddWithValue("@no", no)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Types text into a text cell of the pieces grid.</summary>
    Private Function TypeInto(ByVal row As Integer, ByVal mapping As String, ByVal text As String) As DataGridTextBox
        ' Making the cell current first attaches the column's edit box to that row; the pump lets
        ' the grid start editing it. Setting Text alone leaves the row unchanged until callers
        ' move the current cell or press a key.
        Form.gPpieces.CurrentCell = New DataGridCell(row, Col(mapping))
        Pump()
        ' The column owns a single TextBox that it reuses for every row. The returned box
        ' therefore also serves later cells of the same column, as the buyer tests do when they
        ' type into row 1 with the box from row 0.
        Dim tb As DataGridTextBox = CType(CType(Form.gPpieces.TableStyles("ArtistPieces").GridColumnStyles(mapping), DataGridTextBoxColumn).TextBox, DataGridTextBox)
        tb.Text = text
        Return tb
    End Function

    ''' <summary>
    ''' Keeps the printer files absent from the earlier snapshot. The result is empty when nothing
    ''' was printed, and stays in Printed's sorted order.
    ''' </summary>
    Private Function NewPrints(ByVal before As String()) As String()
        Return Array.FindAll(Harness.Printed(), Function(f) Array.IndexOf(before, f) < 0)
    End Function

    ''' <summary>Clicks a piece row's header and presses Delete, as the message loop hands the key to the grid.</summary>
    Private Sub DeleteRow(ByVal row As Integer)
        ' A negative offset lands in the row header, which selects the whole row; Delete works on
        ' the selected row, so the click must come first. The key goes through
        ' PreProcessControlMessage rather than Send, so the grid's command-key handling sees it.
        ClickPieces(row, -5)
        Form.gPpieces.PreProcessControlMessage(Message.Create(Form.gPpieces.Handle, &H100, New IntPtr(Keys.Delete), IntPtr.Zero))
        Pump()
    End Sub

    ''' <summary>Clicks the pieces grid at x pixels right of the row's first cell (its header where negative).</summary>
    Private Sub ClickPieces(ByVal row As Integer, ByVal x As Integer)
        ' The point is 2 pixels below the top of the row's first cell, so it stays inside that
        ' row. x = -5 falls in the header and x = 5 inside the first cell. OnMouseDown is
        ' protected, so it is reached by reflection, and no mouse-up follows.
        Dim r As Drawing.Rectangle = Form.gPpieces.GetCellBounds(row, 0)
        GetType(DataGrid).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.gPpieces, New Object() {New MouseEventArgs(MouseButtons.Left, 1, r.X + x, r.Y + 2, 0)})
    End Sub

    <Test>
    Public Sub ArtistListAndSearchByNameOrId()
        Dim smith As String = NewArtist("Smith", "Sam")
        Dim jones As String = NewArtist("Jones", "Jo")
        NewPiece(smith, 1, "Sunrise", 50)
        NewPiece(jones, 1, "Moon", 20)
        ' Restarting builds a new form on the same saved location after both artists exist in the
        ' database.
        Restart()
        OpenPieces()
        Assert.AreEqual(2, Form.dvArtistShowNames.Count)
        ' With no search, the current artist is the one the names grid puts first, and Titles
        ' shows only that artist's pieces. Column 2 of the names grid holds the last name and
        ' column 0 the id.
        Assert.AreEqual("Jones", Form.gPsnames(Form.gPsnames.CurrentRowIndex, 2))
        Assert.AreEqual("1:Moon", Titles())
        Form.tPsearch.Text = "Smi"
        Pump()
        Assert.AreEqual(smith, Form.gPsnames(Form.gPsnames.CurrentRowIndex, 0))
        Assert.AreEqual("1:Sunrise", Titles())
        ' Searching by id accepts the short form: "A2" finds A002.
        Form.tPsearch.Text = "A2"
        Pump()
        Assert.AreEqual("A002", Form.gPsnames(Form.gPsnames.CurrentRowIndex, 0))
        Assert.AreEqual("1:Moon", Titles())
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub PiecesGridChoosesStateAndAfterAuctionMinimumFromLists()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Configuration
        Pump()
        Form.cbCshowafterauction.Checked = False
        CallHandler("bCupdate_Click")
        Dim aid As String = NewArtist("Smith", "Sam")
        NewPiece(aid, 1, "Sunrise", 50)
        OpenPieces()
        Dim state As DataGridComboBoxColumn = Form.gPpieces.TableStyles("ArtistPieces").GridColumnStyles("state")
        Dim after As DataGridComboBoxColumn = Form.gPpieces.TableStyles("ArtistPieces").GridColumnStyles("minafterauction")
        ' Entering the state cell shows the column's combo box, which displays the text for the
        ' stored code, "Displayed" for D.
        Form.gPpieces.CurrentCell = New DataGridCell(0, Col("state"))
        Pump()
        Assert.IsTrue(state.ColumnComboBox.Visible)
        Assert.AreEqual("Displayed", state.ColumnComboBox.Text)
        state.ColumnComboBox.SelectedValue = "W"
        ' Assigning SelectedValue in code does not raise SelectionChangeCommitted, which WinForms
        ' raises only for user choices. The protected raiser is called by reflection so the
        ' column's commit handling runs.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(state.ColumnComboBox, New Object() {EventArgs.Empty})
        Form.gPpieces.CurrentCell = New DataGridCell(0, Col("minafterauction"))
        Pump()
        Assert.AreEqual("No", after.ColumnComboBox.Text)
        after.ColumnComboBox.SelectedValue = "Y"
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(after.ColumnComboBox, New Object() {EventArgs.Empty})
        ' Leaving the combo cells puts both choices into the row before the update writes it.
        Form.gPpieces.CurrentCell = New DataGridCell(0, Col("description"))
        Pump()
        CallHandler("bPupdate_Click")
        Assert.AreEqual("W", Piece(1, "state"))
        Assert.AreEqual("Y", Piece(1, "minafterauction"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub AddPieceTakesTheNextNumberAndTheLastPiecesSettings()
        Dim aid As String = NewArtist("Smith", "Sam")
        ' Piece 2 is inserted before piece 1, so the settings copied must come from the
        ' highest-numbered piece (50, "N"), not the latest inserted (20, "D"). The new number is
        ' 3.
        NewPiece(aid, 2, "Sunrise", 50, "N")
        NewPiece(aid, 1, "Moon", 20)
        OpenPieces()
        CallHandler("bPaddpiece_Click")
        ' Column 0 of the pieces grid is the piece number.
        Assert.AreEqual(3, Form.gPpieces(Form.gPpieces.CurrentRowIndex, 0))
        CallHandler("bPupdate_Click")
        Assert.AreEqual("Oil", Piece(3, "medium"))
        Assert.AreEqual(50D, Piece(3, "minbid"))
        Assert.AreEqual("N", Piece(3, "state"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub FirstPieceIsNumberOneAndDisplayed()
        NewArtist("Smith", "Sam")
        OpenPieces()
        ' With no existing pieces, the new piece gets number 1, state D and after-auction minimum
        ' N.
        CallHandler("bPaddpiece_Click")
        CallHandler("bPupdate_Click")
        Assert.AreEqual("D", Piece(1, "state"))
        Assert.AreEqual("N", Piece(1, "minafterauction"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub AddPieceAfterDeletingTheLastOne()
        Dim aid As String = NewArtist("Smith", "Sam")
        NewPiece(aid, 1, "Moon", 20)
        NewPiece(aid, 2, "Sunrise", 50)
        OpenPieces()
        ' Removing row 1 from the view drops piece 2 without saving. The next number is taken from
        ' the remaining rows and comes out as 2 again, and its description is saved as an empty
        ' string.
        Form.dvArtistPieces.Delete(1)
        CallHandler("bPaddpiece_Click")
        Assert.AreEqual(2, Form.gPpieces(Form.gPpieces.CurrentRowIndex, 0))
        CallHandler("bPupdate_Click")
        Assert.AreEqual("", Piece(2, "description"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub EditedPiecesAreSavedByUpdateAndOnLeavingTheTab()
        Dim aid As String = NewArtist("Smith", "Sam")
        NewPiece(aid, 1, "Moon", 20)
        NewPiece(aid, 2, "Sunrise", 50)
        OpenPieces()
        ' The first edit is saved by moving off row 0 and then clicking Update.
        TypeInto(0, "description", "Full Moon")
        Form.gPpieces.CurrentCell = New DataGridCell(1, Col("description"))
        Pump()
        CallHandler("bPupdate_Click")
        Assert.AreEqual("Full Moon", Piece(1, "description"))
        ' The currency text "$75" is stored as 75. This edit is saved only by leaving the tab,
        ' with no Update click.
        TypeInto(1, "minbid", "$75")
        Form.gPpieces.CurrentCell = New DataGridCell(0, Col("description"))
        Pump()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Bidders
        Pump()
        Assert.AreEqual(75D, Piece(2, "minbid"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub ShortBuyerIdIsPaddedAndSellsThePieceAtItsMinimumBid()
        Dim aid As String = NewArtist("Smith", "Sam")
        NewPiece(aid, 1, "Moon", 20)
        NewPiece(aid, 2, "Sun", 30)
        NewBidder("Reader")
        NewBidder("Writer")
        OpenPieces()
        ' The box is cleared, and then each character is sent as its own message so the program's
        ' key handling sees the typing.
        Dim tb As DataGridTextBox = TypeInto(0, "buyerid", "")
        ' "b1" is completed to B0001. After Tab commits it, the message line starts with that id.
        TypeKeys(tb, "b1")
        PressKey(tb, Keys.Tab)
        StringAssert.StartsWith("B0001: ", Form.tPmessage.Text)
        Form.gPpieces.CurrentCell = New DataGridCell(1, Col("buyerid"))
        Pump()
        ' The box returned for row 0 is reused here, because the column's single edit box now sits
        ' on row 1. "b02" pads to B0002, and Down commits it.
        TypeKeys(tb, "b02")
        PressKey(tb, Keys.Down)
        CallHandler("bPupdate_Click")
        Assert.AreEqual("B0001", Piece(1, "buyerid"))
        Assert.AreEqual("S", Piece(1, "state"))
        ' Each sold piece takes its minimum bid as the price: 20 for piece 1 and 30 for piece 2.
        Assert.AreEqual(20D, Piece(1, "sold"))
        Assert.AreEqual("B0002", Piece(2, "buyerid"))
        Assert.AreEqual(30D, Piece(2, "sold"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub UnknownBuyerIsRefusedAndPieceWithoutMinimumBidSellsWithoutPrice()
        Dim aid As String = NewArtist("Smith", "Sam")
        NewPiece(aid, 1, "Moon", Nothing)
        NewBidder("Reader")
        OpenPieces()
        Dim tb As DataGridTextBox = TypeInto(0, "buyerid", "")
        ' "B9" pads to B0009, which no bidder has. The cell is refused and the row keeps a NULL
        ' buyer.
        TypeKeys(tb, "B9")
        PressKey(tb, Keys.Tab)
        Assert.AreEqual("Bidder B0009 not found.", Form.tPmessage.Text)
        Assert.AreEqual(DBNull.Value, Form.dsArtshow.ArtistPieces(0)("buyerid"))
        Form.gPpieces.CurrentCell = New DataGridCell(0, Col("buyerid"))
        Pump()
        TypeKeys(tb, "B1")
        PressKey(tb, Keys.Down)
        CallHandler("bPupdate_Click")
        Assert.AreEqual("B0001", Piece(1, "buyerid"))
        ' Piece 1 has no minimum bid, so it gets a buyer but no sold price.
        Assert.AreEqual(DBNull.Value, Piece(1, "sold"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub DeletePieceWithTheRight()
        Dim aid As String = NewArtist("Smith", "Sam")
        NewPiece(aid, 1, "Moon", 20)
        NewPiece(aid, 2, "Sunrise", 50)
        OpenPieces()
        DeleteRow(1)
        ' Clicking inside row 0 moves the grid off the deleted row before Update runs.
        ClickPieces(0, 5)
        CallHandler("bPupdate_Click")
        Assert.AreEqual(1, Scalar("SELECT COUNT(*) FROM dbo.pieces"))
        Assert.AreEqual("Moon", Piece(1, "description"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub DeletePieceWithoutTheRightKeepsIt()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Configuration
        Pump()
        ' With piece deletion turned off and saved, the Delete key leaves both the view and the
        ' table unchanged.
        Form.cbCallowdeletepiece.Checked = False
        CallHandler("bCupdate_Click")
        Dim aid As String = NewArtist("Smith", "Sam")
        NewPiece(aid, 1, "Moon", 20)
        OpenPieces()
        DeleteRow(0)
        Assert.AreEqual("1:Moon", Titles())
        CallHandler("bPupdate_Click")
        Assert.AreEqual(1, Scalar("SELECT COUNT(*) FROM dbo.pieces"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub ControlSheetPrintsForTheArtistAltForAllShiftPreviews()
        Dim smith As String = NewArtist("Smith", "Sam")
        Dim jones As String = NewArtist("Jones", "Jo")
        NewPiece(smith, 1, "Sunrise", 50)
        NewPiece(jones, 1, "Moon", 20)
        OpenPieces()
        ' The search selects the artist with the Sunrise piece, so a plain click prints only that
        ' artist's sheet. The printed file begins with the report's name.
        Form.tPsearch.Text = "Smith"
        Pump()
        Dim before As String() = Harness.Printed()
        CallHandler("bPcontrolsheet_Click")
        Dim printed As String() = NewPrints(before)
        Assert.AreEqual(1, printed.Length)
        Dim text As String = IO.File.ReadAllText(printed(0))
        StringAssert.StartsWith("crArtistControl", text)
        StringAssert.Contains("Sam Smith", text)
        StringAssert.Contains("Sunrise", text)
        StringAssert.DoesNotContain("Moon", text)
        ' With Alt held, a confirmation box appears first. The queued Yes answers it, and sheets
        ' for all artists print. answerTimer records the box's text in Messages.
        HoldKeys(Keys.Alt)
        Answer(Function(f) Reply(f, DialogResult.Yes))
        before = Harness.Printed()
        CallHandler("bPcontrolsheet_Click")
        ' Messages is cleared at setup, so index 0 is this test's first box.
        StringAssert.StartsWith("Are you sure you want print all Control Sheets", Messages(0))
        text = IO.File.ReadAllText(NewPrints(before)(0))
        StringAssert.Contains("Sunrise", text)
        StringAssert.Contains("Moon", text)
        ' HoldKeys rewrites all three modifier entries on each call, so holding Shift also
        ' releases Alt. With Shift, the sheet opens in a viewer instead of printing.
        HoldKeys(Keys.Shift)
        before = Harness.Printed()
        CallHandler("bPcontrolsheet_Click")
        Assert.IsEmpty(NewPrints(before))
        Dim viewer As frmReportViewer = Nothing
        ' The viewer is not modal, so answerTimer leaves it alone. The test finds it among the
        ' open forms and disposes it.
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmReportViewer Then viewer = f
        Next
        Assert.IsNotNull(viewer)
        StringAssert.Contains("A001 Control Sheet", viewer.Text)
        viewer.Dispose()
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub AltControlSheetAnsweredNoPrintsNothing()
        NewArtist("Smith", "Sam")
        OpenPieces()
        HoldKeys(Keys.Alt)
        ' Answering No still counts as one box shown, but nothing is printed.
        Answer(Function(f) Reply(f, DialogResult.No))
        Dim before As String() = Harness.Printed()
        CallHandler("bPcontrolsheet_Click")
        Assert.AreEqual(1, Messages.Count)
        Assert.IsEmpty(NewPrints(before))
    End Sub

    <Test>
    Public Sub BidSheetsPrintForTheArtistAltForAllShiftPreviews()
        Dim smith As String = NewArtist("Smith", "Sam")
        Dim jones As String = NewArtist("Jones", "Jo")
        NewPiece(smith, 1, "Sunrise", 50)
        NewPiece(jones, 1, "Moon", 20)
        OpenPieces()
        ' With no search, the current artist is the one first in the names list, the artist with
        ' Moon (A002), so only Moon appears.
        Dim before As String() = Harness.Printed()
        CallHandler("bPbidsheet_Click")
        Dim text As String = IO.File.ReadAllText(NewPrints(before)(0))
        StringAssert.StartsWith("crBidsheet", text)
        StringAssert.Contains("Moon", text)
        StringAssert.DoesNotContain("Sunrise", text)
        HoldKeys(Keys.Alt)
        Answer(Function(f) Reply(f, DialogResult.Yes))
        before = Harness.Printed()
        CallHandler("bPbidsheet_Click")
        text = IO.File.ReadAllText(NewPrints(before)(0))
        StringAssert.Contains("Sunrise", text)
        StringAssert.Contains("Moon", text)
        HoldKeys(Keys.Shift)
        before = Harness.Printed()
        CallHandler("bPbidsheet_Click")
        Assert.IsEmpty(NewPrints(before))
        Dim viewer As frmReportViewer = Nothing
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmReportViewer Then viewer = f
        Next
        StringAssert.Contains("A002 Bid Sheets", viewer.Text)
        viewer.Dispose()
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub AuctionListHasThePiecesWithAnAuctionNumber()
        Dim smith As String = NewArtist("Smith", "Sam")
        Dim jones As String = NewArtist("Jones", "Jo")
        ' Only pieces with an auction number are listed, in number order. Moon (1) comes before
        ' Sunrise (2) although Sunrise's artist was created first, and Noon has no number.
        NewPiece(smith, 1, "Sunrise", 50, seq:=2)
        NewPiece(smith, 2, "Noon", 50)
        NewPiece(jones, 1, "Moon", 20, seq:=1)
        OpenPieces()
        Dim before As String() = Harness.Printed()
        CallHandler("bPauctionlist_Click")
        Dim text As String = IO.File.ReadAllText(NewPrints(before)(0))
        StringAssert.StartsWith("crAuctionList", text)
        StringAssert.DoesNotContain("Noon", text)
        StringAssert.Contains("Moon", text)
        Assert.Less(text.IndexOf("Moon"), text.IndexOf("Sunrise"), "in auction order")
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub CheckoutShowsTheCountsAndReturnsTheUnsoldPieces()
        Dim aid As String = NewArtist("Smith", "Sam")
        NewBidder("Reader")
        ' The states are S (sold, with buyer), D (twice) and B. The box is expected to count 1
        ' sold, 1 in B and the 2 D pieces as returned.
        NewPiece(aid, 1, "Moon", 20, "S", "B0001")
        NewPiece(aid, 2, "Noon", 20)
        NewPiece(aid, 3, "Dusk", 20, "B")
        NewPiece(aid, 4, "Dawn", 20)
        OpenPieces()
        Dim shown As frmArtistCheckout = Nothing
        ' The responder runs on the UI thread inside the box's modal loop. A failing assertion
        ' there escapes the timer tick into Errors, which the last line checks.
        Answer(Function(f)
                   shown = CType(f, frmArtistCheckout)
                   Assert.AreEqual("Sam Smith", shown.tArtistName.Text)
                   Assert.AreEqual("1", shown.tNumSold.Text)
                   Assert.AreEqual("1", shown.tNumBroken.Text)
                   Assert.AreEqual("2", shown.tNumReturned.Text)
                   ' BeginInvoke defers the OK click until the responder has returned, so the box
                   ' is closed through its own handler.
                   f.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", f)))
                   Return True
               End Function)
        CallHandler("bPcheckout_Click")
        Assert.IsNotNull(shown)
        Assert.AreEqual("S", Piece(1, "state"))
        Assert.AreEqual("R", Piece(2, "state"))
        Assert.AreEqual("B", Piece(3, "state"))
        ' Piece 4 is checked in the program's in-memory table rather than in the database.
        Assert.AreEqual("R", Form.dsArtshow.ArtistPieces.FindByartistidpieceno(aid, 4).state)
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub CheckoutOfAnArtistGoneFromTheShowShowsNoCounts()
        NewArtist("Smith", "Sam")
        OpenPieces()
        ' Harness.Scalar serves only to run the procedure; its result is ignored. The artist
        ' leaves the show after the tab has already loaded it.
        Harness.Scalar(Db, "EXEC sp_drop_artist 'A001'")
        Dim shown As String = Nothing
        Answer(Function(f)
                   shown = CType(f, frmArtistCheckout).tArtistName.Text & CType(f, frmArtistCheckout).tNumSold.Text
                   Return Reply(f, DialogResult.Cancel)
               End Function)
        CallHandler("bPcheckout_Click")
        ' The name and sold count are joined, so an empty result means both boxes stayed empty.
        Assert.AreEqual("", shown)
        Assert.IsEmpty(Errors)
    End Sub
End Class
