Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq

''' <summary>The Print Shop tab and the print sale.</summary>
Public Class PrintShopTests
    Inherits ProgramTest

    ' Adams (A001, prints 1 and 2), Baker (A002, print 1) and Cole (A003, no print) are in the print shop; Dunn (A004) is not.
    Private Sub SeedArtists()
        ' Each artist takes two steps, an artinfo row and then sp_add_artist on that row's id, so
        ' the IDs A001 to A004 named above follow this loop's order. The print shop flag is set by
        ' the single update after the loop.
        Using cn As SqlConnection = Harness.Connect(Db)
            For Each a As String() In {New String() {"Adams", "Ann", "1"}, New String() {"Baker", "Bob", "1"}, New String() {"Cole", "Cy", "1"}, New String() {"Dunn", "Di", "0"}}
                Dim c As New SqlCommand("insert into dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) values (@l, @f, 'F', 0, 0)", cn)
                c.Parameters.AddWithValue("@l", a(0))
                c.Parameters.AddWithValue("@f", a(1))
                c.ExecuteNonQuery()
                c = New SqlCommand("exec dbo.sp_add_artist @id", cn)
                ' The highest ainfoid is taken to be the row just inserted on this connection, so
                ' the artists are added one at a time in this order.
                c.Parameters.AddWithValue("@id", CInt(New SqlCommand("select max(ainfoid) from dbo.artinfo", cn).ExecuteScalar()))
                c.ExecuteNonQuery()
            Next
            Call New SqlCommand("update dbo.artists set printshop = 1 where artistid <> 'A004'", cn).ExecuteNonQuery()
            ' Prices 20, 30 and 15 feed the sale test, where Castle (30) plus Ship (15) gives its
            ' 45 art total. Each print starts with 5 copies and none sold, so any numbersold above
            ' 0 comes from a sale.
            For Each p As Object() In {New Object() {"A001", 1, "Dragon", 20D}, New Object() {"A001", 2, "Castle", 30D}, New Object() {"A002", 1, "Ship", 15D}}
                Dim c As New SqlCommand("insert into dbo.prints (artistid, printno, description, medium, numberofcopies, numbersold, price) values (@a, @n, @d, 'Ink', 5, 0, @p)", cn)
                c.Parameters.AddWithValue("@a", p(0))
                c.Parameters.AddWithValue("@n", p(1))
                c.Parameters.AddWithValue("@d", p(2))
                c.Parameters.AddWithValue("@p", p(3))
                c.ExecuteNonQuery()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Pump lets the form handle the tab change, which fills the artist and print grids, before any
    ''' assertion reads them.
    ''' </summary>
    Private Sub OpenTab()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_PrintShop
        Pump()
    End Sub

    ''' <summary>
    ''' Counts through the grid's binding manager for its DataSource and DataMember, so the result
    ''' is the number of rows in the bound list, not how many fit on screen.
    ''' </summary>
    Private Function Rows(ByVal g As DataGrid) As Integer
        Return g.BindingContext(g.DataSource, g.DataMember).Count
    End Function

    ' The text of the report files printed since the given list of files.
    Private Function NewPrints(ByVal before As String()) As String()
        ' Except drops every path already in the earlier list, leaving only reports printed in
        ' between. Each one is read as text so a test can look for report names and descriptions
        ' in it.
        Return Harness.Printed().Except(before).Select(Function(p) File.ReadAllText(p)).ToArray()
    End Function

    <Test>
    Public Sub ListsPrintShopArtistsAndSearchesByNameOrId()
        SeedArtists()
        ' An artist with no last name is passed over by the search.
        Harness.Scalar(Db, "insert into dbo.artinfo (firstname, type, releaseaddr, releaseinet) values ('Ed', 'F', 0, 0); exec dbo.sp_add_artist 5; update dbo.artists set printshop = 1 where artistid = 'A005'")
        OpenTab()
        ' Four rows: A001, A002, A003 and A005. Dunn (A004) has no print shop flag.
        Assert.AreEqual(4, Rows(Form.gPSpsnames))
        ' The lower-case text still finds Baker, and the print grid follows the selected artist:
        ' Baker's only print, Ship, is in column 1.
        Form.tPSsearch.Text = "baker"
        Pump()
        Assert.AreEqual("A002", Form.gPSpsnames(Form.gPSpsnames.CurrentRowIndex, 0))
        Assert.AreEqual("Ship", Form.gPSprints(0, 1))
        ' A1 selects A001, so the search also matches artist IDs, and Adams brings both of its
        ' prints.
        Form.tPSsearch.Text = "A1"
        Pump()
        Assert.AreEqual("A001", Form.gPSpsnames(Form.gPSpsnames.CurrentRowIndex, 0))
        Assert.AreEqual(2, Rows(Form.gPSprints))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub AddsEditsSavesAndDeletesPrints()
        SeedArtists()
        OpenTab()
        Form.tPSsearch.Text = "Cole"
        Pump()
        ' Cole has no prints, so the new row is number 1 and the cursor lands on its description
        ' cell, column 1.
        CallHandler("bPSaddprint_Click")
        Assert.AreEqual(1, Rows(Form.gPSprints))
        Assert.AreEqual(New DataGridCell(0, 1), Form.gPSprints.CurrentCell)
        ' Moving to another artist stores Cole's new print without Update being clicked, as the
        ' count below shows.
        Form.tPSsearch.Text = "Adams"
        Pump()
        Assert.AreEqual(1, Scalar("select count(*) from dbo.prints where artistid = 'A003' and printno = 1"))
        CallHandler("bPSaddprint_Click")
        Assert.AreEqual(3, Rows(Form.gPSprints))
        ' The new row is third, after Adams's two prints, and the cursor again sits on its
        ' description.
        Assert.AreEqual(New DataGridCell(2, 1), Form.gPSprints.CurrentCell)
        Form.gPSprints.Focus()
        Form.gPSprints(2, 1) = "Griffin"
        Form.bPSupdate.Focus() ' as the click does: the grid's Leave ends the row's edit
        CallHandler("bPSupdate_Click")
        Assert.AreEqual("Griffin", Scalar("select description from dbo.prints where artistid = 'A001' and printno = 3"))
        ' The new print is number 3 and takes a price of 30, the same as Castle's in the row above
        ' it.
        Assert.AreEqual(30D, Scalar("select price from dbo.prints where artistid = 'A001' and printno = 3"))
        ' An edit left pending when the tab changes is still saved: leaving for the Bidders tab
        ' writes Red Dragon without Update.
        Form.gPSprints(0, 1) = "Red Dragon"
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Bidders
        Pump()
        Assert.AreEqual("Red Dragon", Scalar("select description from dbo.prints where artistid = 'A001' and printno = 1"))
        OpenTab()
        Form.tPSsearch.Text = "Adams"
        Pump()
        ' Deleting view row 1 removes Castle (number 2). The print added next is numbered 4, one
        ' past the highest remaining number 3, rather than 3 from the row count. Update then
        ' writes both changes, leaving prints 1, 3 and 4.
        Form.dvArtistPrints.Delete(1)
        CallHandler("bPSaddprint_Click")
        CallHandler("bPSupdate_Click")
        Assert.AreEqual(3, Scalar("select count(*) from dbo.prints where artistid = 'A001'"))
        Assert.AreEqual(0, Scalar("select count(*) from dbo.prints where artistid = 'A001' and printno = 2"))
        Assert.AreEqual(1, Scalar("select count(*) from dbo.prints where artistid = 'A001' and printno = 4"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub PrintDeleteNeedsTheDeleteRight()
        ' The form is rebuilt so that it starts with allowdelpiece already 0, and Timer1_Tick
        ' finishes that start before the tab is opened.
        Scalar("update dbo.artshow_config set allowdelpiece = 0")
        SeedArtists()
        Form.Dispose()
        Form = New frmArtshow
        Form.Show()
        Pump()
        CallHandler("Timer1_Tick")
        OpenTab()
        Form.tPSsearch.Text = "Adams"
        Pump()
        ' With deletes off, the view rejects the row removal with a DataException, and the
        ' following Update leaves both of Adams's prints in place.
        Assert.Throws(Of DataException)(Sub() Form.dvArtistPrints.Delete(0))
        CallHandler("bPSupdate_Click")
        Assert.AreEqual(2, Scalar("select count(*) from dbo.prints where artistid = 'A001'"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub PrintsOrPreviewsControlSheets()
        SeedArtists()
        OpenTab()
        Form.tPSsearch.Text = "Baker"
        Pump()
        Dim before As String() = Harness.Printed()
        ' A plain click prints one control sheet for the selected artist only: Baker's Ship is on
        ' it and Adams's Dragon is not.
        CallHandler("bPScontrolsheet_Click")
        Dim sheets As String() = NewPrints(before)
        Assert.AreEqual(1, sheets.Length)
        StringAssert.StartsWith("crPrintshopControl", sheets(0))
        StringAssert.Contains("Ship", sheets(0))
        StringAssert.DoesNotContain("Dragon", sheets(0))
        ' With Control held and the question answered Yes, the sheet covers every print shop
        ' artist, so Adams's Dragon appears beside Ship.
        HoldKeys(Keys.Control)
        Answer(Function(f) Reply(f, DialogResult.Yes))
        before = Harness.Printed()
        CallHandler("bPScontrolsheet_Click")
        sheets = NewPrints(before)
        StringAssert.Contains("Ship", sheets(0))
        StringAssert.Contains("Dragon", sheets(0))
        ' Holding Shift opens the report in a viewer instead of printing. Exactly one viewer must
        ' be open, and its first control holds the report text.
        HoldKeys(Keys.Shift)
        CallHandler("bPScontrolsheet_Click")
        Dim viewer As frmReportViewer = Application.OpenForms.OfType(Of frmReportViewer)().Single()
        StringAssert.Contains("Ship", viewer.rvRptViewer.Controls(0).Text)
        viewer.Dispose()
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub PrintsDisplaySheets()
        SeedArtists()
        OpenTab()
        Form.tPSsearch.Text = "Adams"
        Pump()
        Dim before As String() = Harness.Printed()
        CallHandler("bPSdisplaysheets_Click")
        Dim sheets As String() = NewPrints(before)
        Assert.AreEqual(1, sheets.Length)
        ' Display sheets follow the selected artist: Adams's Castle is printed and Baker's Ship is
        ' not.
        StringAssert.StartsWith("crPrintshopDisplaySheet", sheets(0))
        StringAssert.Contains("Castle", sheets(0))
        StringAssert.DoesNotContain("Ship", sheets(0))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub SellsPrints()
        SeedArtists()
        OpenTab()
        Dim before As String() = Harness.Printed()
        Dim total As String = Nothing
        ' The responder runs when the sale dialog is shown. BeginInvoke posts the steps so that
        ' they run later on the dialog's message loop, while the dialog is up.
        Answer(Function(f)
                   Dim s As frmPrintshopSale = CType(f, frmPrintshopSale)
                   s.BeginInvoke(New MethodInvoker(
                       Sub()
                           ' Row 0 of the names grid is Adams and print row 1 is Castle (30).
                           ' Baker's Ship (15) is then added twice and the duplicate in item row 2
                           ' removed, leaving 45.
                           s.gPSnames.CurrentRowIndex = 0
                           Pump()
                           s.gPrints.CurrentRowIndex = 1
                           CallHandler("bAddPrint_Click", s)
                           s.gPSnames.CurrentRowIndex = 1
                           Pump()
                           s.gPrints.CurrentRowIndex = 0
                           CallHandler("bAddPrint_Click", s)
                           CallHandler("bAddPrint_Click", s)
                           s.gPrintshopItems.CurrentRowIndex = 2
                           CallHandler("bDelPrint_Click", s)
                           ' Captured before OK, as the dialog shows it: 45 art, 3.375 tax (7.5%
                           ' of 45) and 48.375 in all.
                           total = s.tArtTotal.Text & "|" & s.tTax.Text & "|" & s.tTotalAmount.Text
                           ' Payment type index 1 is the one stored as Check in the assertion
                           ' below.
                           s.cbPaymentType.SelectedIndex = 1
                           s.tTellerID.Text = "T1"
                           CallHandler("bReceipt_Click", s)
                           CallHandler("bOK_Click", s)
                       End Sub))
                   Return True
               End Function)
        ' The assertions below rely on this call returning only after the posted steps have
        ' clicked OK.
        CallHandler("bPSsellprints_Click")
        Assert.AreEqual(Format(45D, "Currency") & "|" & Format(3.375D, "Currency") & "|" & Format(48.375D, "Currency"), total)
        ' Each sold item raises numbersold by one, and Dragon, never added, stays at 0.
        Assert.AreEqual(1, Scalar("select numbersold from dbo.prints where artistid = 'A001' and printno = 2"))
        Assert.AreEqual(1, Scalar("select numbersold from dbo.prints where artistid = 'A002' and printno = 1"))
        Assert.AreEqual(0, Scalar("select numbersold from dbo.prints where artistid = 'A001' and printno = 1"))
        Using cn As SqlConnection = Harness.Connect(Db)
            ' One payment row for the fixed buyer PSHOP holds the teller, the amount (48.375,
            ' shown to two places as 48.38), the type, and artist-print pairs for the items sold.
            Dim r As SqlDataReader = New SqlCommand("select teller, amount, type, pieces from dbo.buyer_payments where buyerid = 'PSHOP'", cn).ExecuteReader()
            Assert.IsTrue(r.Read())
            Assert.AreEqual("T1|48.38|Check|A001-2,A002-1", r(0) & "|" & CDec(r(1)).ToString("0.00") & "|" & r(2) & "|" & r(3))
            Assert.IsFalse(r.Read())
        End Using
        Dim receipt As String() = NewPrints(before)
        ' The receipt printed by bReceipt_Click lists Castle.
        StringAssert.StartsWith("crPrintshopReceipt", receipt(0))
        StringAssert.Contains("Castle", receipt(0))
        Assert.IsEmpty(Errors)
    End Sub

    ' A sale whose payment cannot be saved keeps the dialog open; Delete Print with no print in
    ' the sale does nothing.
    <Test>
    Public Sub SaleThatCannotBeSavedStaysOpen()
        SeedArtists()
        OpenTab()
        ' Dropping buyer_payments makes the payment save fail inside OK.
        Harness.Scalar(Db, "drop table dbo.buyer_payments")
        Dim result As DialogResult = DialogResult.Abort
        InSaleDialog(Sub(s)
                         ' Delete runs first while the sale holds nothing and must raise no
                         ' message, so Messages(0) below is the save failure.
                         CallHandler("bDelPrint_Click", s)
                         CallHandler("bAddPrint_Click", s)
                         s.tTellerID.Text = "T1"
                         Answer(Function(m) Reply(m, DialogResult.OK))
                         CallHandler("bOK_Click", s)
                         result = s.DialogResult
                     End Sub)
        ' DialogResult stays None, so the dialog has not closed, and the failure was shown as a
        ' caught exception message.
        Assert.AreEqual(DialogResult.None, result)
        StringAssert.StartsWith("Caught exception", Messages(0))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub SaleWithoutTellerIsRefused()
        SeedArtists()
        OpenTab()
        Answer(Function(f)
                   Dim s As frmPrintshopSale = CType(f, frmPrintshopSale)
                   s.BeginInvoke(New MethodInvoker(
                       Sub()
                           CallHandler("bAddPrint_Click", s)
                           ' An empty teller ID stops OK with a message, and Cancel then closes
                           ' the dialog.
                           s.tTellerID.Text = ""
                           Answer(Function(m) Reply(m, DialogResult.OK))
                           CallHandler("bOK_Click", s)
                           CallHandler("bCancel_Click", s)
                       End Sub))
                   Return True
               End Function)
        CallHandler("bPSsellprints_Click")
        ' Only the teller message appears, and neither a payment nor any print sale is recorded.
        Assert.AreEqual({"Please enter Teller ID."}, Messages.ToArray())
        Assert.AreEqual(0, Scalar("select count(*) from dbo.buyer_payments"))
        Assert.AreEqual(0, Scalar("select sum(numbersold) from dbo.prints"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub TabWithNoPrintShopArtistOpensAndCloses()
        ' No artists are seeded, so the grid is empty.
        OpenTab()
        Assert.AreEqual(0, Rows(Form.gPSpsnames))
        ' Moving away from the empty tab and on again must raise no error, and tpPreviousTab ends
        ' as the last tab selected.
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Bidders
        Pump()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Payments
        Pump()
        Assert.AreSame(Form.tabArtshow_Payments, Field(Of TabPage)("tpPreviousTab"))
        Assert.IsEmpty(Errors)
    End Sub
End Class
