Imports System.Data.SqlClient

''' <summary>The Bidders and Payments tabs and the bidder checkout.</summary>
Public Class BidderTests
    Inherits ProgramTest

    Private Sub Exec(ByVal sql As String, ParamArray ByVal values As Object())
        Using cn As SqlConnection = Harness.Connect(Db)
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Bidders B0001 Smith, B0002 Jones, B0007 Adams; artist A001 with pieces 1 and 2 sold to
    ' B0002 (100 and 50) and piece 3 sold to B0007 (40).
    Private Sub SeedBidders()
        Exec("INSERT INTO dbo.bidders (bidderid, lastname, firstname, city) VALUES ('B0001', 'Smith', 'Ann', 'Oslo')")
        Exec("INSERT INTO dbo.bidders (bidderid, lastname, firstname, city) VALUES ('B0002', 'Jones', 'Bob', 'Rome')")
        Exec("INSERT INTO dbo.bidders (bidderid, lastname, firstname, city) VALUES ('B0007', 'Adams', 'Cy', 'Lima')")
        ' This artist gets ainfoid 1 only when artinfo starts empty with ids from 1, which the
        ' literal 1 passed to sp_add_artist below assumes.
        Exec("INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES (@p0, @p1, 'F', 0, 0)", "Painter", "Pat")
        Exec("EXEC sp_add_artist 1")
        ' Each array holds piece number, buyer and sold price, bound to @p0, @p2 and @p3, with the
        ' description "Piece n" in @p1. Every piece starts in state 'S'.
        For Each p As Object() In {New Object() {1, "B0002", 100}, New Object() {2, "B0002", 50}, New Object() {3, "B0007", 40}}
            Exec("INSERT INTO dbo.pieces (artistid, pieceno, description, minafterauction, state, buyerid, sold) VALUES ('A001', @p0, @p1, 'N', 'S', @p2, @p3)", p(0), "Piece " & p(0), p(1), p(2))
        Next
        ' The Bidders tab is entered only after all rows exist, so what it loads includes them.
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Bidders
        Pump()
    End Sub

    ' Types into a box and leaves it, which raises Validating (the bound row takes the text).
    Private Sub TypeAndValidate(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        ' OnValidating is protected, so it is called through reflection with a fresh
        ' CancelEventArgs to raise Validating as leaving the box would. Whether a handler cancels
        ' is not checked.
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {New System.ComponentModel.CancelEventArgs})
    End Sub

    ''' <summary>
    ''' Search matches last names regardless of case ("jon" finds Jones) and bidder numbers in short
    ''' form ("b7" finds B0007).
    ''' </summary>
    <Test>
    Public Sub BidderListAndSearchByNameOrNumber()
        SeedBidders()
        ' All three seeded bidders are listed.
        Assert.AreEqual(3, Form.gBbnames.BindingContext(Form.gBbnames.DataSource, Form.gBbnames.DataMember).Count)
        Form.tBsearch.Text = "jon"
        Pump()
        Assert.AreEqual("B0002", Form.tBbidderid.Text)
        Form.tBsearch.Text = "b7"
        Pump()
        Assert.AreEqual("B0007", Form.tBbidderid.Text)
        Assert.AreEqual("Adams", Form.tBlastname.Text)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' The test does not assume the grid's row order. It finds the row by bidder id in column 0 and
    ''' makes a cell in column 1 current, as a click would. B0002 bought pieces 1 and 2, hence a
    ''' piece count of 2.
    ''' </summary>
    <Test>
    Public Sub SelectingABidderShowsFieldsAndPiecesBought()
        SeedBidders()
        Dim row As Integer = -1
        For i As Integer = 0 To 2
            If Form.gBbnames.Item(i, 0).ToString() = "B0002" Then row = i
        Next
        Form.gBbnames.CurrentCell = New DataGridCell(row, 1)
        Pump()
        Assert.AreEqual("B0002", Form.tBbidderid.Text)
        Assert.AreEqual("Bob", Form.tBfirstname.Text)
        Assert.AreEqual("Rome", Form.tBcity.Text)
        Assert.AreEqual("2", Form.tBpiececnt.Text)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Ids follow the order of creation, not of names: Zed gets B0001 and Abe B0002. The selection
    ''' stays on the bidder just saved, and a search for "zed" moves it to B0001.
    ''' </summary>
    <Test>
    Public Sub AddNewBidderGetsTheNextIdAndIsSelected()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Bidders
        Pump()
        ' The first bidder goes into an empty list; the second sorts before the one shown.
        For Each name As String() In {New String() {"Zed", "Zoe"}, New String() {"Abe", "Al"}}
            CallHandler("bBaddnew_Click")
            TypeAndValidate(Form.tBlastname, name(0))
            TypeAndValidate(Form.tBfirstname, name(1))
            CallHandler("bBupdate_Click")
        Next
        Assert.AreEqual("Zed", Scalar("SELECT lastname FROM dbo.bidders WHERE bidderid = 'B0001'"))
        Assert.AreEqual("Al", Scalar("SELECT firstname FROM dbo.bidders WHERE bidderid = 'B0002'"))
        Assert.AreEqual("B0002", Form.tBbidderid.Text)
        Assert.AreEqual("B0002", Form.gBbnames.Item(Form.gBbnames.CurrentRowIndex, 0))
        Form.tBsearch.Text = "zed"
        Pump()
        Assert.AreEqual("B0001", Form.gBbnames.Item(Form.gBbnames.CurrentRowIndex, 0))
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' The boxes are typed and validated, so the bound row holds the new city and email before the
    ''' update. The bidder stays selected afterwards.
    ''' </summary>
    <Test>
    Public Sub UpdateBidderSavesTheFields()
        SeedBidders()
        Form.tBsearch.Text = "Smith"
        Pump()
        TypeAndValidate(Form.tBcity, "Bergen")
        TypeAndValidate(Form.tBemail, "ann@example.org")
        CallHandler("bBupdate_Click")
        Assert.AreEqual("B0001", Form.tBbidderid.Text)
        Assert.AreEqual("Bergen", Scalar("SELECT city FROM dbo.bidders WHERE bidderid = 'B0001'"))
        Assert.AreEqual("ann@example.org", Scalar("SELECT email FROM dbo.bidders WHERE bidderid = 'B0001'"))
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Only files that did not exist before this test are counted. A plain click prints B0002's
    ''' receipt alone, with the report name, a tax rate of 7.50, the name first name first and
    ''' B0002's pieces, but no other bidder.
    ''' </summary>
    <Test>
    Public Sub BidderReceiptPrintsOneAllOrPreviews()
        SeedBidders()
        Form.tBsearch.Text = "B2"
        Pump()
        Dim before As String() = Harness.Printed()
        CallHandler("bBreceipt_Click")
        Dim printed As String() = Array.FindAll(Harness.Printed(), Function(f) Array.IndexOf(before, f) < 0)
        Assert.AreEqual(1, printed.Length)
        Dim text As String = IO.File.ReadAllText(printed(0))
        StringAssert.Contains("crBidderReceipt", text)
        StringAssert.Contains("taxrate = 7.50", text)
        StringAssert.Contains("Bob Jones", text)
        StringAssert.Contains("Piece 2", text)
        StringAssert.DoesNotContain("Adams", text)

        ' With Alt held, the click asks for confirmation and, on Yes, prints all receipts as one
        ' more file that also names the other bidders.
        HoldKeys(Keys.Alt)
        Answer(Function(f) Reply(f, DialogResult.Yes))
        CallHandler("bBreceipt_Click")
        StringAssert.StartsWith("Are you sure you want print all Bidder Receipts?", Messages(0))
        printed = Array.FindAll(Harness.Printed(), Function(f) Array.IndexOf(before, f) < 0)
        Assert.AreEqual(2, printed.Length)
        text = IO.File.ReadAllText(printed(1))
        StringAssert.Contains("Cy Adams", text)
        StringAssert.Contains("Ann Smith", text)

        ' With Shift held, the click previews the selected bidder's receipt in a viewer titled
        ' with the bidder id and prints nothing further.
        HoldKeys(Keys.Shift)
        CallHandler("bBreceipt_Click")
        Assert.AreEqual(before.Length + 2, Harness.Printed().Length)
        Dim viewer As frmReportViewer = Application.OpenForms.OfType(Of frmReportViewer)().Single()
        StringAssert.Contains("B0002 Bidder Receipt", viewer.Text)
        StringAssert.Contains("Bob Jones", viewer.rvRptViewer.Controls(0).Text)
        viewer.Dispose()
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' B0002 owes 150 for pieces 1 and 2. Tax at 7.5 percent is 11.25, and after the 20 already
    ''' paid, 141.25 is due and filled in as the amount collected. The answers are used in the order
    ''' the forms appear: the checkout with the teller cleared, the refusal message, then the
    ''' checkout again with teller T7 and payment type index 2.
    ''' </summary>
    <Test>
    Public Sub CheckoutShowsAmountsRefusesNoTellerAndRecordsPayment()
        SeedBidders()
        Exec("INSERT INTO dbo.buyer_payments (teller, buyerid, amount, type) VALUES ('T1', 'B0002', 20, 'Cash')")
        Form.tBsearch.Text = "B2"
        Pump()
        Dim shown As String = ""
        Answer(Function(f)
                   Dim c As frmBidderCheckout = CType(f, frmBidderCheckout)
                   shown = String.Join("|", c.tArtTotal.Text, c.tTax.Text, c.tPrevPaid.Text, c.tAmountDue.Text, c.tAmountCollected.Text, c.tCurrentPieces.Text)
                   c.tTellerID.Text = ""
                   ' BeginInvoke defers the OK click until the checkout is showing and its message
                   ' loop runs, so the handler acts on the live dialog.
                   c.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", c)))
                   Return True
               End Function)
        Answer(Function(f) Reply(f, DialogResult.OK))
        Answer(Function(f)
                   Dim c As frmBidderCheckout = CType(f, frmBidderCheckout)
                   c.tTellerID.Text = "T7"
                   c.cbPaymentType.SelectedIndex = 2
                   c.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", c)))
                   Return True
               End Function)
        CallHandler("bBcheckout_Click")
        ' The longer Pump gives the deferred clicks and dialogs time to finish before the asserts.
        Pump(500)
        Assert.AreEqual("$150.00|$11.25|$20.00|$141.25|$141.25|2", shown)
        Assert.AreEqual("Please enter Teller ID.", Messages(0))
        ' Payment type index 2 is saved as 'Credit Card'. The payment lists its pieces as
        ' artist-piece pairs, and only the paying bidder's pieces move to state 'P'.
        Assert.AreEqual(141.25D, Scalar("SELECT amount FROM dbo.buyer_payments WHERE teller = 'T7' AND buyerid = 'B0002' AND type = 'Credit Card'"))
        Assert.AreEqual("A001-1,A001-2", Scalar("SELECT pieces FROM dbo.buyer_payments WHERE teller = 'T7'"))
        Assert.AreEqual(2, Scalar("SELECT COUNT(*) FROM dbo.pieces WHERE buyerid = 'B0002' AND state = 'P'"))
        Assert.AreEqual("S", Scalar("SELECT state FROM dbo.pieces WHERE buyerid = 'B0007'"))

        ' The next checkout starts with the teller and payment type; Quicksale marks Q.
        Form.tBsearch.Text = "B7"
        Pump()
        Dim prefilled As String = ""
        Answer(Function(f)
                   Dim c As frmBidderCheckout = CType(f, frmBidderCheckout)
                   ' This is read before anything is changed, so it shows what the second checkout
                   ' starts with.
                   prefilled = c.tTellerID.Text & "|" & c.cbPaymentType.Text
                   c.chkQuicksale.Checked = True
                   c.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", c)))
                   Return True
               End Function)
        CallHandler("bBcheckout_Click")
        Pump(300)
        Assert.AreEqual("T7|Credit Card", prefilled)
        Assert.AreEqual("Q", Scalar("SELECT state FROM dbo.pieces WHERE buyerid = 'B0007'"))
        Assert.IsEmpty(Errors)
    End Sub

    ' A checkout whose save fails records nothing, keeps the saved preferences and stays open; one
    ' whose receipt cannot be read closes.
    <Test>
    Public Sub CheckoutThatFailsRecordsNothing()
        SeedBidders()
        Form.tBsearch.Text = "B2"
        Pump()
        Dim result As DialogResult = DialogResult.Abort
        ' Dropping the table once the dialog is up lets the checkout open normally but makes its
        ' save fail. The DialogResult after OK is captured, then the dialog is closed with Cancel
        ' so the test can go on.
        Answer(Function(f)
                   Dim c As frmBidderCheckout = CType(f, frmBidderCheckout)
                   Exec("DROP TABLE dbo.pieces")
                   c.tTellerID.Text = "T9"
                   c.BeginInvoke(New MethodInvoker(Sub()
                                                       CallHandler("bOK_Click", c)
                                                       result = c.DialogResult
                                                       c.DialogResult = DialogResult.Cancel
                                                   End Sub))
                   Return True
               End Function)
        Answer(Function(f) Reply(f, DialogResult.OK))
        CallHandler("bBcheckout_Click")
        Pump(300)
        ' None means the OK click did not close the dialog, and pTellerID must not have taken the
        ' T9 typed.
        Assert.AreEqual(DialogResult.None, result)
        StringAssert.StartsWith("Caught exception", Messages(0))
        Assert.AreEqual(0, Scalar("SELECT COUNT(*) FROM dbo.buyer_payments"))
        Assert.AreNotEqual("T9", Form.pTellerID)

        ' Only a message reply is queued for this second checkout, and its exception report is the
        ' second message recorded.
        Answer(Function(f) Reply(f, DialogResult.OK))
        CallHandler("bBcheckout_Click")
        Pump(300)
        StringAssert.StartsWith("Caught exception", Messages(1))
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' There are three payments for B0001 and one with no buyer. All amounts differ, so PaymentRow
    ''' can find each row by its amount.
    ''' </summary>
    Private Sub SeedPayments()
        Exec("INSERT INTO dbo.bidders (bidderid, lastname, firstname) VALUES ('B0001', 'Smith', 'Ann')")
        Exec("INSERT INTO dbo.buyer_payments (teller, buyerid, amount, type) VALUES ('T1', 'B0001', 10, 'Cash')")
        Exec("INSERT INTO dbo.buyer_payments (teller, buyerid, amount, type) VALUES ('T1', 'B0001', 5.5, 'Cash')")
        Exec("INSERT INTO dbo.buyer_payments (teller, buyerid, amount, type) VALUES ('T1', 'B0001', 7, 'Check')")
        Exec("INSERT INTO dbo.buyer_payments (teller, buyerid, amount, type) VALUES ('T2', NULL, 3, 'Credit Card')")
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Payments
        Pump()
    End Sub

    ''' <summary>
    ''' Returns the first row whose column 3, the amount, equals the value given, or -1 when none
    ''' does.
    ''' </summary>
    Private Function PaymentRow(ByVal amount As Decimal) As Integer
        For i As Integer = 0 To Form.gBPpayments.BindingContext(Form.gBPpayments.DataSource, Form.gBPpayments.DataMember).Count - 1
            If CDec(Form.gBPpayments.Item(i, 3)) = amount Then Return i
        Next
        Return -1
    End Function

    ' Types into a cell of the payments grid and moves to another row, which commits the row.
    Private Sub TypeInto(ByVal row As Integer, ByVal mapping As String, ByVal text As String)
        ' The column is found by its mapping name in the first table style. Making the cell
        ' current opens its edit box, the text goes in, and moving to another row (row 1 when
        ' editing row 0, else row 0) commits the edit. The grid therefore needs at least two rows.
        Dim cs As GridColumnStylesCollection = Form.gBPpayments.TableStyles(0).GridColumnStyles
        Form.gBPpayments.CurrentCell = New DataGridCell(row, cs.IndexOf(cs(mapping)))
        Pump()
        CType(cs(mapping), DataGridTextBoxColumn).TextBox.Text = text
        Form.gBPpayments.CurrentCell = New DataGridCell(If(row = 0, 1, 0), 0)
        Pump()
    End Sub

    ''' <summary>
    ''' The payment with no buyer shows DBNull in the last-name column, which its NullText draws as
    ''' "Printshop". Amount 7 becomes 8 and is saved by the update.
    ''' </summary>
    <Test>
    Public Sub PaymentsGridEditUpdateAndDelete()
        SeedPayments()
        Dim cm As CurrencyManager = Form.gBPpayments.BindingContext(Form.gBPpayments.DataSource, Form.gBPpayments.DataMember)
        Assert.AreEqual(4, cm.Count)
        Assert.AreEqual("Smith", Form.gBPpayments.Item(PaymentRow(7), 1))
        Assert.IsTrue(IsDBNull(Form.gBPpayments.Item(PaymentRow(3), 1)))
        Assert.AreEqual("Printshop", Form.gBPpayments.TableStyles(0).GridColumnStyles("lastname").NullText)

        TypeInto(PaymentRow(7), "amount", "8")
        CallHandler("bBPupdate_Click")
        Assert.AreEqual(1, Scalar("SELECT COUNT(*) FROM dbo.buyer_payments WHERE amount = 8 AND type = 'Check'"))

        ' The row is now found by its new amount 8. The teller edit is saved just by leaving the
        ' tab, without pressing update.
        TypeInto(PaymentRow(8), "teller", "T9")
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Bidders
        Pump()
        Assert.AreEqual("T9", Scalar("SELECT teller FROM dbo.buyer_payments WHERE amount = 8"))

        Form.tabArtshow.SelectedTab = Form.tabArtshow_Payments
        Pump()
        ' A row removed through the CurrencyManager is deleted from the database only when update
        ' is pressed.
        cm.RemoveAt(PaymentRow(3))
        CallHandler("bBPupdate_Click")
        Assert.AreEqual(0, Scalar("SELECT COUNT(*) FROM dbo.buyer_payments WHERE buyerid IS NULL"))
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Turning off the delete right on Configuration and updating makes the payments view refuse
    ''' deletes. RemoveAt then throws, and an update still finds all four rows.
    ''' </summary>
    <Test>
    Public Sub PaymentDeleteIsRefusedWithoutTheRight()
        SeedPayments()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Configuration
        Pump()
        Form.cbCallowdeletepayment.Checked = False
        CallHandler("bCupdate_Click")
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Payments
        Pump()
        Assert.IsFalse(Form.dvBuyerPayments.AllowDelete)
        Dim cm As CurrencyManager = Form.gBPpayments.BindingContext(Form.gBPpayments.DataSource, Form.gBPpayments.DataMember)
        Assert.Catch(Sub() cm.RemoveAt(0))
        CallHandler("bBPupdate_Click")
        Assert.AreEqual(4, Scalar("SELECT COUNT(*) FROM dbo.buyer_payments"))
    End Sub

    ''' <summary>
    ''' Cash is 10 plus 5.5 over two payments. The credit total includes the payment with no buyer.
    ''' </summary>
    <Test>
    Public Sub PaymentTotalsByType()
        SeedPayments()
        Assert.AreEqual("2", Form.tBPcashCount.Text)
        Assert.AreEqual("$15.50", Form.tBPcashTotal.Text)
        Assert.AreEqual("1", Form.tBPcheckCount.Text)
        Assert.AreEqual("$7.00", Form.tBPcheckTotal.Text)
        Assert.AreEqual("1", Form.tBPcreditCount.Text)
        Assert.AreEqual("$3.00", Form.tBPcreditTotal.Text)
        Assert.IsEmpty(Errors)
    End Sub
End Class
