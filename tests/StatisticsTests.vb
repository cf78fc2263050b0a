Imports System.IO
Imports System.Data.SqlClient

''' <summary>The Statistics tab: its counts and amounts, its two grids and its two reports.</summary>
Public Class StatisticsTests
    Inherits ProgramTest

    ' Two artists, three bidders, pieces in each state, payments of each kind and a print.
    Private Sub SeedShow()
        ' Artist IDs A001 and A002 follow the order of the sp_add_artist calls, each made on the
        ' artinfo row just inserted.
        Using cn As SqlConnection = Harness.Connect(Db)
            For Each n As String() In {New String() {"Smith", "John"}, New String() {"Adams", "Ann"}}
                Exec(cn, "INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES (@l, @f, 'F', 0, 0)", "@l", n(0), "@f", n(1))
                Exec(cn, "EXEC dbo.sp_add_artist @i", "@i", New SqlCommand("SELECT MAX(ainfoid) FROM dbo.artinfo", cn).ExecuteScalar())
            Next
            ' Across this update and the next, panels add to 2 + 1 = 3, tables to 1 and prints to
            ' 3. Mail-in, power, lights, double wide, print shop and alley are each set for only
            ' one of the two artists, which gives the 1s counted on the Statistics tab.
            Exec(cn, "UPDATE dbo.artists SET panels = @p, tables = @t, prints = @pr, alley = @al, fees = @fe, retpostage = @rp, award = @aw, mailin = @m, wantpower = @pw, wantlights = @li, wantdoublewide = @dw, printshop = @ps WHERE artistid = @a",
                 "@a", "A001", "@p", 2, "@t", 1, "@pr", 3, "@al", 0, "@fe", 30D, "@rp", 5D, "@aw", 20D, "@m", 1, "@pw", 1, "@li", 0, "@dw", 1, "@ps", 1)
            ' A002 is given no return postage or award, so those totals are A001's 5 and 20.
            Exec(cn, "UPDATE dbo.artists SET panels = @p, tables = @t, prints = @pr, alley = @al, fees = @fe, mailin = @m, wantpower = @pw, wantlights = @li, wantdoublewide = @dw, printshop = @ps WHERE artistid = @a",
                 "@a", "A002", "@p", 1, "@t", 0, "@pr", 0, "@al", 1, "@fe", 20D, "@m", 0, "@pw", 0, "@li", 1, "@dw", 0, "@ps", 0)
            ' B0001 and B0002 buy pieces below and B0003 buys nothing, which gives 3 bidders and 2
            ' buyers.
            For Each b As String() In {New String() {"B0001", "Baker", "Bea"}, New String() {"B0002", "Cole", "Cy"}, New String() {"B0003", "Dunn", "Di"}}
                Exec(cn, "INSERT INTO dbo.bidders (bidderid, lastname, firstname) VALUES (@b, @l, @f)", "@b", b(0), "@l", b(1), "@f", b(2))
            Next
            ' artist, piece, state, after auction, buyer, sold, auction sequence
            For Each p As Object() In {New Object() {"A001", 1, "D", "Y", Nothing, Nothing, Nothing},
                                       New Object() {"A001", 2, "S", "N", "B0001", 100D, 1},
                                       New Object() {"A001", 3, "P", "N", "B0002", 50D, Nothing},
                                       New Object() {"A002", 1, "D", "N", Nothing, Nothing, Nothing},
                                       New Object() {"A002", 2, "Q", "N", "B0002", 40D, Nothing},
                                       New Object() {"A002", 3, "N", "N", Nothing, Nothing, Nothing},
                                       New Object() {"A002", 4, "B", "N", Nothing, Nothing, Nothing},
                                       New Object() {"A002", 5, "M", "N", Nothing, Nothing, Nothing},
                                       New Object() {"A002", 6, "W", "N", Nothing, Nothing, Nothing},
                                       New Object() {"A002", 7, "R", "N", Nothing, Nothing, Nothing}}
                ' State D appears twice and eight other states once each, so the displayed count
                ' is 2 and every other state count is 1. Only A001-2 has an auction sequence. The
                ' sold amounts 100, 50 and 40 add up to the 190 sales total.
                Exec(cn, "INSERT INTO dbo.pieces (artistid, pieceno, description, minafterauction, state, buyerid, sold, auctionseq) VALUES (@a, @n, 'Piece', @aa, @s, @b, @so, @q)",
                     "@a", p(0), "@n", p(1), "@s", p(2), "@aa", p(3), "@b", p(4), "@so", p(5), "@q", p(6))
            Next
            ' The artist payment is 25, and the buyer payments of 50 cash, 40 check and 10 credit
            ' card add up to 100.
            Exec(cn, "INSERT INTO dbo.payments (artistid, amount, type, received) VALUES (@a, @m, 'Check', GETDATE())", "@a", "A001", "@m", 25D)
            For Each bp As Object() In {New Object() {"B0002", 50D, "Cash"}, New Object() {"B0002", 40D, "Check"}, New Object() {"B0001", 10D, "Credit Card"}}
                Exec(cn, "INSERT INTO dbo.buyer_payments (buyerid, amount, type) VALUES (@b, @m, @t)", "@b", bp(0), "@m", bp(1), "@t", bp(2))
            Next
            ' Ten copies of one print, 4 sold at 15, give print shop sales of 60. Its 4.50 tax and
            ' 6.00 commission are the same 7.5% and 10% that give 14.25 and 19.00 on the 190 of
            ' piece sales.
            Exec(cn, "INSERT INTO dbo.prints (artistid, printno, description, numberofcopies, numbersold, price) VALUES (@a, 1, 'Print', 10, 4, @p)", "@a", "A001", "@p", 15D)
        End Using
    End Sub

    ''' <summary>
    ''' Arguments come in name, value pairs. A Nothing value is sent as DBNull, so the null entries
    ''' in the seed tables become NULL columns, while 0 stays 0.
    ''' </summary>
    Private Sub Exec(ByVal cn As SqlConnection, ByVal sql As String, ByVal ParamArray args As Object())
        Dim c As New SqlCommand(sql, cn)
        For i As Integer = 0 To args.Length - 1 Step 2
            c.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), DBNull.Value))
        Next
        c.ExecuteNonQuery()
    End Sub

    Private Sub OpenStatistics()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Statistics
        Pump()
    End Sub

    <Test>
    Public Sub StatisticsShowTheCountsAndAmountsAndRefreshReloadsThem()
        SeedShow()
        OpenStatistics()
        Dim f As frmArtshow = Form
        Dim shown As String() = {f.tSnumartists.Text, f.tSnumpanels.Text, f.tSnumtables.Text, f.tSnummailin.Text, f.tSnumpower.Text,
            f.tSnumlights.Text, f.tSnumdwide.Text, f.tSnumprintshop.Text, f.tSnumprints.Text, f.tSnumalley.Text}
        Assert.AreEqual({"2", "3", "1", "1", "1", "1", "1", "1", "3", "1"}, shown, "artists")
        shown = {f.tSnumbidders.Text, f.tSnumbuyers.Text, f.tSnumcollected.Text, f.tSnumuncollected.Text}
        Assert.AreEqual({"3", "2", "1", "1"}, shown, "bidders")
        shown = {f.tSnumpieces.Text, f.tSnumdisplayed.Text, f.tSnumnfs.Text, f.tSnumbroken.Text, f.tSnummissing.Text, f.tSnumwithdrawn.Text,
            f.tSnumreturned.Text, f.tSnumquicksale.Text, f.tSnumsold.Text, f.tSnumpaid.Text, f.tSnumauction.Text}
        Assert.AreEqual({"10", "2", "1", "1", "1", "1", "1", "1", "1", "1", "1"}, shown, "pieces")
        shown = {f.tSnumpsartists.Text, f.tSnumpsprints.Text, f.tSnumpsdistinct.Text, f.tSnumpssold.Text}
        Assert.AreEqual({"1", "10", "1", "4"}, shown, "print shop")
        shown = {f.tSamtapayments.Text, f.tSamtafees.Text, f.tSamtretpostage.Text, f.tSamtawards.Text, f.tSamtsales.Text, f.tSamtauction.Text,
            f.tSamtquicksale.Text, f.tSamttaxcoll.Text, f.tSamtcommission.Text}
        Assert.AreEqual({"$25.00", "$50.00", "$5.00", "$20.00", "$190.00", "$100.00", "$40.00", "$14.25", "$19.00"}, shown, "artist amounts")
        shown = {f.tSamtbpayments.Text, f.tSamtbcash.Text, f.tSamtbcheck.Text, f.tSamtbccard.Text, f.tSamtpssales.Text, f.tSamtpstaxcoll.Text, f.tSamtpscommission.Text}
        Assert.AreEqual({"$100.00", "$50.00", "$40.00", "$10.00", "$60.00", "$4.50", "$6.00"}, shown, "buyer and print shop amounts")

        Using cn As SqlConnection = Harness.Connect(Db)
            ' A fourth bidder added outside the form shows only after Refresh reloads the counts.
            Exec(cn, "INSERT INTO dbo.bidders (bidderid, lastname) VALUES (@b, @l)", "@b", "B0004", "@l", "Eve")
        End Using
        CallHandler("bSrefresh_Click")
        Assert.AreEqual("4", f.tSnumbidders.Text)
        Assert.IsEmpty(Errors)
        Assert.IsEmpty(Messages)
    End Sub
    ''' <summary>
    ''' Reads cols cells of each bound row and joins them with spaces. Convert.ToString turns a
    ''' DBNull cell into an empty string.
    ''' </summary>
    Private Function Rows(ByVal g As DataGrid, ByVal cols As Integer) As String()
        Dim list As New List(Of String)
        For i As Integer = 0 To g.BindingContext(g.DataSource, g.DataMember).Count - 1
            Dim cells As New List(Of String)
            For c As Integer = 0 To cols - 1
                cells.Add(Convert.ToString(g.Item(i, c)))
            Next
            list.Add(String.Join(" ", cells))
        Next
        Return list.ToArray()
    End Function

    <Test>
    Public Sub GridsShowDisplayedArtistsAndUncollectedBuyers()
        SeedShow()
        OpenStatistics()
        ' Adams comes before Smith, and each has one displayed piece. Only B0001 is listed as an
        ' uncollected buyer, with one piece.
        Assert.AreEqual({"A002 Ann Adams 1 No No", "A001 John Smith 1 Yes Yes"}, Rows(Form.gSdisplayedartists, 6))
        Assert.AreEqual({"B0001 Bea Baker 1"}, Rows(Form.gSuncollectedbuyers, 4))
        Assert.IsEmpty(Errors)
        Assert.IsEmpty(Messages)
    End Sub

    <Test>
    Public Sub TabClickWithAnArtistSelectedFindsItAndGridsShowTheirRows()
        SeedShow()
        Form.Dispose()
        Form = New frmArtshow
        Form.Show()
        Pump()
        CallHandler("Timer1_Tick")
        Form.tAIsearch.Text = "Smith"
        Pump()
        Dim r As Drawing.Rectangle = Form.tabArtshow.GetTabRect(Form.tabArtshow.TabPages.IndexOf(Form.tabArtshow_Statistics))
        ' Calls TabControl's protected OnMouseDown at a point 5 pixels inside the Statistics tab
        ' header, so the tab is reached by the click path rather than by setting SelectedTab.
        GetType(TabControl).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.tabArtshow, New Object() {New MouseEventArgs(MouseButtons.Left, 1, r.X + 5, r.Y + 5, 0)})
        Pump()
        Assert.AreSame(Form.tabArtshow_Statistics, Form.tabArtshow.SelectedTab)
        ' With Smith found on the Artist Info tab, the grid selects row 1, where A001 sits after
        ' Adams.
        Assert.AreEqual(1, Form.gSdisplayedartists.CurrentRowIndex)
        Assert.AreEqual({2, 1}, {Form.gSdisplayedartists.VisibleRowCount, Form.gSuncollectedbuyers.VisibleRowCount})
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub ReportsPrintAndControlClickPreviews()
        SeedShow()
        OpenStatistics()
        ' The count is taken first because earlier files may remain. Each report adds one file,
        ' found again by the report name at its start.
        Dim before As Integer = Harness.Printed().Length
        CallHandler("bSstatreport_Click")
        CallHandler("bStreasreport_Click")
        Dim files As String() = Harness.Printed()
        Assert.AreEqual(before + 2, files.Length)
        Dim texts As String() = Array.ConvertAll(files, AddressOf File.ReadAllText)
        Dim stat As String = Array.Find(texts, Function(t) t.StartsWith("crStatisticsReport"))
        Dim treas As String = Array.Find(texts, Function(t) t.StartsWith("crTreasurerReport"))
        ' The printed text holds parameter lines as name = value, then each table's name, a
        ' tab-separated header and its rows. The row 2, 3, 1 is artists, panels and tables.
        StringAssert.Contains("conname = Art Show", stat)
        StringAssert.Contains("showartistalley = True", stat)
        StringAssert.Contains(vbCrLf & "ArtshowStats" & vbCrLf & "numartists" & vbTab, stat)
        StringAssert.Contains(vbCrLf & "2" & vbTab & "3" & vbTab & "1" & vbTab, stat)
        StringAssert.Contains("showquicksale = True", treas)
        StringAssert.Contains(vbCrLf & "ArtistControl" & vbCrLf, treas)
        StringAssert.Contains(vbCrLf & "ArtshowStats" & vbCrLf, treas)
        ' Each artist's line in the treasurer report ends with 199 for Smith and 16 for Adams,
        ' allowing trailing decimal zeros.
        StringAssert.IsMatch("John Smith\t.*\tA001\t.*\t199(\.0+)?\r", treas)
        StringAssert.IsMatch("Ann Adams\t.*\tA002\t.*\t16(\.0+)?\r", treas)

        ' With Control held, both reports open in viewers instead of printing, so no file is
        ' added. Each viewer title joins the con name and the report name.
        HoldKeys(Keys.Control)
        CallHandler("bSstatreport_Click")
        CallHandler("bStreasreport_Click")
        Assert.AreEqual(before + 2, Harness.Printed().Length)
        Dim viewers As New List(Of frmReportViewer)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmReportViewer Then viewers.Add(CType(f, frmReportViewer))
        Next
        Assert.AreEqual({"Art Show - Artshow Statistics", "Art Show - Treasurer's Report"}, viewers.ConvertAll(Function(v) v.Text).ToArray())
        StringAssert.StartsWith("crTreasurerReport", viewers(1).rvRptViewer.Controls(0).Text)
        viewers.ForEach(Sub(v) v.Dispose())
        Assert.IsEmpty(Errors)
        Assert.IsEmpty(Messages)
    End Sub
End Class
