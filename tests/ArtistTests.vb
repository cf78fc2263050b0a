Imports System.Data.SqlClient

''' <summary>The Artist Info and Artist Show tabs.</summary>
Public Class ArtistTests
    Inherits ProgramTest

    ''' <summary>Adds an artist (and with inShow, puts the artist in the show); returns the ainfoid.</summary>
    Private Function NewArtist(ByVal last As String, ByVal first As String, Optional ByVal inShow As Boolean = False) As Integer
        ' Each call opens its own connection, so the rows it writes are in the database before the
        ' form next loads. Every artist gets type 'F' and both release flags 0; only the names
        ' vary.
        Using cn As SqlConnection = Harness.Connect(Db)
            Dim cmd As New SqlCommand("INSERT INTO dbo.artinfo (lastname, firstname, type, releaseaddr, releaseinet) VALUES (@last, @first, 'F', 0, 0)", cn)
            cmd.Parameters.AddWithValue("@last", last)
            cmd.Parameters.AddWithValue("@first", first)
            cmd.ExecuteNonQuery()
            ' The new row's id is read back as the largest ainfoid. That is right only when each
            ' insert takes a higher id than any row before it.
            Dim id As Integer = CInt(New SqlCommand("SELECT MAX(ainfoid) FROM dbo.artinfo", cn).ExecuteScalar())
            If inShow Then
                ' sp_add_artist puts the artist in the show. The tests below expect artist ids to
                ' be handed out in order: A001 to the first artist added this way and A002 to the
                ' next.
                cmd = New SqlCommand("EXEC sp_add_artist @ainfoid", cn)
                cmd.Parameters.AddWithValue("@ainfoid", id)
                cmd.ExecuteNonQuery()
            End If
            Return id
        End Using
    End Function

    ''' <summary>Leaves the Artist Info tab and comes back, which reloads it.</summary>
    Private Sub ReloadInfo()
        ' The Artist Info tab reloads when it is entered, so a detour through Statistics forces a
        ' reload. Each Pump lets the tab change events run before the next step.
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Statistics
        Pump()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_ArtistInfo
        Pump()
    End Sub

    ''' <summary>
    ''' Joins the last names in the view's current order, so one assert checks both which artists
    ''' are listed and how they are sorted, as in "Adams,Baker".
    ''' </summary>
    Private Function Names() As String
        Dim s As New List(Of String)
        For Each r As DataRowView In Form.dvArtistNames
            s.Add(CStr(r("lastname")))
        Next
        Return String.Join(",", s)
    End Function

    ''' <summary>Types into a bound box and leaves it, as a user does.</summary>
    Private Sub TypeInto(ByVal box As Control, ByVal text As String)
        ' Setting Text alone leaves the bound row unchanged. WriteValue on the box's first binding
        ' pushes the text into the row, as leaving the box would, so the box must have at least
        ' one binding.
        box.Text = text
        box.DataBindings(0).WriteValue()
    End Sub

    ''' <summary>Selects the artist of this last name in the names grid, as a click does.</summary>
    Private Sub SelectArtist(ByVal last As String)
        ' Every row whose last name matches becomes current in turn, so with duplicate names the
        ' last one wins. With no match the selection stays where it was and the assert below
        ' fails.
        For i As Integer = 0 To Form.dvArtistNames.Count - 1
            If CStr(Form.dvArtistNames(i)("lastname")) = last Then Form.gAIanames.CurrentRowIndex = i
        Next
        Pump()
        ' The detail boxes follow the grid selection, so the last name box confirms that the
        ' selection took.
        Assert.AreEqual(last, Form.tAIlastname.Text)
    End Sub

    ''' <summary>
    ''' Baker is in the show and Adams is not. The button caption names the list a click switches
    ''' to: "Show" while all artists are listed and "All" while only those in the show are.
    ''' </summary>
    <Test>
    Public Sub ListShowsAllArtistsOrThoseInTheShow()
        NewArtist("Baker", "Ann", True)
        NewArtist("Adams", "Bob")
        ReloadInfo()
        Assert.AreEqual("Adams,Baker", Names())
        Assert.AreEqual("Show", Form.bAInameFilter.Text)
        CallHandler("bAInameFilter_Click")
        Assert.AreEqual("Baker", Names())
        Assert.AreEqual("All", Form.bAInameFilter.Text)
        ' Filtering to the show moves the selection onto an artist still in the list.
        Assert.AreEqual("Baker", Form.tAIlastname.Text)
        CallHandler("bAInameFilter_Click")
        Assert.AreEqual("Adams,Baker", Names())
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Typing the start of a last name, such as "Ca", selects that artist both in the detail boxes
    ''' and in column 2 of the names grid, which holds the last name. A full name such as "Davis"
    ''' works too.
    ''' </summary>
    <Test>
    Public Sub SearchSelectsTheNearestArtist()
        NewArtist("Adams", "Bob")
        NewArtist("Carter", "Cy")
        NewArtist("Davis", "Dee")
        ReloadInfo()
        Form.tAIsearch.Text = "Ca"
        Pump()
        Assert.AreEqual("Carter", Form.tAIlastname.Text)
        Assert.AreEqual("Carter", Form.gAIanames(Form.gAIanames.CurrentRowIndex, 2))
        Form.tAIsearch.Text = "Davis"
        Pump()
        Assert.AreEqual("Dee", Form.tAIfirstname.Text)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Baker's stored fees are 48 with mail-in set. The form shows 43 as fees and 5 as the mail-in
    ''' fee, which add back to 48. The expected balance of 10 equals the 4 award plus the 60 paid,
    ''' less the 48 fees and the 6 return postage.
    ''' </summary>
    <Test>
    Public Sub SelectingAnArtistInTheShowShowsFeesPaymentsAndBalance()
        Dim id As Integer = NewArtist("Baker", "Ann", True)
        NewArtist("Adams", "Bob")
        Using cn As SqlConnection = Harness.Connect(Db)
            ' The payment is tied to Baker through artistid A001, the id Baker got as the only
            ' artist in the show.
            Dim cmd As New SqlCommand("UPDATE dbo.artists SET panels = 2, tables = 1, prints = 3, alley = 1, mailin = 1, fees = 48, award = 4, retpostage = 6 WHERE ainfoid = @id; " &
                                      "INSERT INTO dbo.payments (artistid, amount, type, received) VALUES ('A001', 60, 'Cash', @now)", cn)
            cmd.Parameters.AddWithValue("@id", id)
            cmd.Parameters.AddWithValue("@now", Now)
            cmd.ExecuteNonQuery()
        End Using
        ReloadInfo()
        ' Names are sorted, so row 0 is Adams, who is not in the show. Show fields such as panels
        ' are hidden for him and the button offers to add him.
        Form.gAIanames.CurrentRowIndex = 0
        Pump()
        Assert.AreEqual("Adams", Form.tAIlastname.Text)
        Assert.IsFalse(Form.tAIpanels.Visible)
        Assert.AreEqual("Add Artist to Show", Form.bAIaddshow.Text)
        Form.gAIanames.CurrentRowIndex = 1
        Pump()
        Assert.AreEqual("Baker", Form.tAIlastname.Text)
        Assert.AreEqual("A001", Form.tAIartistid.Text)
        Assert.AreEqual("2", Form.tAIpanels.Text)
        Assert.AreEqual((43D).ToString("c"), Form.tAIfees.Text)
        Assert.AreEqual((5D).ToString("c"), Form.tAImailinfee.Text)
        Assert.AreEqual(1, Form.dsArtshow.ArtistPayments.Count)
        Assert.AreEqual((60D).ToString("c"), Form.tAIpaid.Text)
        Assert.AreEqual((10D).ToString("c"), Form.tAIbalance.Text)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Adams and Young sort on either side of Miller, so after the save the grid's current row has
    ''' to follow the new row into the middle of the list rather than stay at an end.
    ''' </summary>
    <Test>
    Public Sub AddNewArtistIsSavedAndSelected()
        NewArtist("Adams", "Bob")
        NewArtist("Young", "Yul")
        ReloadInfo()
        CallHandler("bAIaddnew_Click")
        TypeInto(Form.tAIlastname, "Miller")
        TypeInto(Form.tAIfirstname, "Mia")
        TypeInto(Form.tAIcity, "Springfield")
        CallHandler("bAIupdate_Click")
        Assert.AreEqual("Springfield", Scalar("SELECT city FROM dbo.artinfo WHERE lastname = 'Miller' AND firstname = 'Mia'"))
        Assert.AreEqual("Miller", Form.gAIanames(Form.gAIanames.CurrentRowIndex, 2))
        Assert.AreEqual("Miller", Form.tAIlastname.Text)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Brook is added to the show before any update is pressed, so that click must also save the
    ''' new artinfo row. It gets the ainfoid after Zephyr's and becomes A001, and the selection
    ''' follows Brook, who sorts ahead of Zephyr.
    ''' </summary>
    <Test>
    Public Sub NewArtistSortingFirstGoesIntoTheShowWithItsDatabaseId()
        Dim zephyr As Integer = NewArtist("Zephyr", "Anna")
        ReloadInfo()
        ' PerformClick goes through the button itself, unlike the tests that call the handler by
        ' name.
        Form.bAIaddnew.PerformClick()
        TypeInto(Form.tAIlastname, "Brook")
        TypeInto(Form.tAIfirstname, "Carl")
        Form.bAIaddshow.PerformClick()
        Pump()
        Assert.AreEqual(zephyr + 1, Scalar("SELECT ainfoid FROM dbo.artists WHERE artistid = 'A001'"))
        Assert.AreEqual("Brook", Scalar("SELECT lastname FROM dbo.artinfo WHERE ainfoid = " & (zephyr + 1)))
        Assert.AreEqual("A001", Form.tAIartistid.Text)
        Assert.AreEqual("Brook", Form.gAIanames(Form.gAIanames.CurrentRowIndex, 2))
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' With the list filtered to the show, Zephyr already holds A001. Brook therefore gets A002 and
    ''' must appear in the filtered list, sorted ahead of Zephyr.
    ''' </summary>
    <Test>
    Public Sub NewArtistGoesIntoTheShowFromTheListOfTheShow()
        NewArtist("Zephyr", "Anna", True)
        ReloadInfo()
        Form.bAInameFilter.PerformClick()
        Form.bAIaddnew.PerformClick()
        TypeInto(Form.tAIlastname, "Brook")
        TypeInto(Form.tAIfirstname, "Carl")
        Form.bAIaddshow.PerformClick()
        Pump()
        Assert.AreEqual("A002", Scalar("SELECT a.artistid FROM dbo.artists a JOIN dbo.artinfo i ON i.ainfoid = a.ainfoid WHERE i.lastname = 'Brook'"))
        Assert.AreEqual("Brook,Zephyr", Names())
        Assert.AreEqual("Brook", Form.gAIanames(Form.gAIanames.CurrentRowIndex, 2))
        Assert.AreEqual("A002", Form.tAIartistid.Text)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Validating panels and tables recomputes the fees box, giving 50 for 3 panels and 2 tables.
    ''' The update then writes the artinfo and artists fields together. With nothing paid, the
    ''' balance is the 7 award less the 50 fees.
    ''' </summary>
    <Test>
    Public Sub UpdateSavesAddressAndShowFields()
        NewArtist("Baker", "Ann", True)
        ReloadInfo()
        TypeInto(Form.tAIaddress1, "1 Main St")
        TypeInto(Form.tAIpanels, "3")
        ' For a valid number the panels handler does not cancel, so focus could leave the box.
        Assert.IsFalse(CType(CallHandler("tAIpanels_Validating"), System.ComponentModel.CancelEventArgs).Cancel)
        TypeInto(Form.tAItables, "2")
        CallHandler("tAItables_Validating")
        Assert.AreEqual((50D).ToString("c"), Form.tAIfees.Text)
        TypeInto(Form.tAIaward, "7")
        CallHandler("tAIaward_Validating")
        CallHandler("bAIupdate_Click")
        Assert.AreEqual("1 Main St", Scalar("SELECT address1 FROM dbo.artinfo"))
        Assert.AreEqual(3, Scalar("SELECT panels FROM dbo.artists"))
        Assert.AreEqual(2, Scalar("SELECT tables FROM dbo.artists"))
        Assert.AreEqual(50D, Scalar("SELECT fees FROM dbo.artists"))
        Assert.AreEqual(7D, Scalar("SELECT award FROM dbo.artists"))
        Assert.AreEqual((7D - 50).ToString("c"), Form.tAIbalance.Text)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Each of the seven show boxes in turn gets "x1": its Validating handler shows the message,
    ''' which is answered OK, and cancels. Each box is set back to "1" before the next one, so the
    ''' final update meets only valid numbers.
    ''' </summary>
    <Test>
    Public Sub NonNumericShowValuesAreRefused()
        NewArtist("Baker", "Ann", True)
        ReloadInfo()
        Dim boxes As TextBox() = {Form.tAIpanels, Form.tAItables, Form.tAIprints, Form.tAIalley, Form.tAIaward, Form.tAIretpostage, Form.tAIadjust}
        Dim handlers As String() = {"tAIpanels_Validating", "tAItables_Validating", "tAIprints_Validating", "tAIalley_Validating", "tAIaward_Validating", "tAIretpostage_Validating", "tAIfeeadjust_Validating"}
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = "x1"
            ' Each refusal shows one message box, so a fresh OK reply is registered before every
            ' handler runs.
            Answer(Function(f) Reply(f, DialogResult.OK))
            Assert.IsTrue(CType(CallHandler(handlers(i)), System.ComponentModel.CancelEventArgs).Cancel, handlers(i))
            boxes(i).Text = "1"
        Next
        ' There is exactly one message per box, all with the same text.
        Assert.AreEqual(7, Messages.Count)
        Assert.That(Messages, Has.All.EqualTo("Please enter a valid number"))
        CallHandler("bAIupdate_Click")
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Opening the Pieces tab first loads its artist list, which lets the test check that adding
    ''' Adams refills it. Afterwards it holds two show artists, Baker as A001 and Adams as A002, and
    ''' the Pieces grid still accepts row 1.
    ''' </summary>
    <Test>
    Public Sub AddToShowAndDropFromShow()
        NewArtist("Adams", "Bob")
        NewArtist("Baker", "Ann", True)
        Form.tabArtshow.SelectedTab = Form.tabArtshow_Pieces
        Pump()
        ReloadInfo()
        SelectArtist("Adams")
        Assert.AreEqual("Add Artist to Show", Form.bAIaddshow.Text)
        CallHandler("bAIaddshow_Click")
        Assert.AreEqual("A002", Scalar("SELECT artistid FROM dbo.artists a JOIN dbo.artinfo i ON i.ainfoid = a.ainfoid WHERE i.lastname = 'Adams'"))
        Assert.AreEqual("A002", Form.tAIartistid.Text)
        Assert.AreEqual("Drop Artist from Show", Form.bAIaddshow.Text)
        ' The Pieces tab's artist list is refilled, and its grid still takes a selection.
        Assert.AreEqual(2, Form.dsArtshow.ArtistShowNames.Count)
        Form.gPsnames.CurrentRowIndex = 1
        Assert.AreEqual(1, Form.gPsnames.CurrentRowIndex)
        ' Dropping asks for confirmation and names the artist first name first. Answering Yes
        ' removes Adams's artists row, and the button goes back to offering to add him.
        Answer(Function(f) Reply(f, DialogResult.Yes))
        CallHandler("bAIaddshow_Click")
        StringAssert.StartsWith("Are you sure you want to drop Bob Adams", Messages(0))
        Assert.AreEqual(0, Scalar("SELECT COUNT(*) FROM dbo.artists a JOIN dbo.artinfo i ON i.ainfoid = a.ainfoid WHERE i.lastname = 'Adams'"))
        Assert.AreEqual("Add Artist to Show", Form.bAIaddshow.Text)
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Answering No leaves both artinfo rows in place. Answering Yes removes Adams from artinfo
    ''' along with his artists row, the only one, which leaves Baker alone in the names list.
    ''' </summary>
    <Test>
    Public Sub DeleteArtistAsksFirst()
        NewArtist("Adams", "Bob", True)
        NewArtist("Baker", "Ann")
        ReloadInfo()
        SelectArtist("Adams")
        Answer(Function(f) Reply(f, DialogResult.No))
        CallHandler("bAIdelete_Click")
        Assert.AreEqual(2, Scalar("SELECT COUNT(*) FROM dbo.artinfo"))
        Answer(Function(f) Reply(f, DialogResult.Yes))
        CallHandler("bAIdelete_Click")
        Assert.AreEqual(0, Scalar("SELECT COUNT(*) FROM dbo.artinfo WHERE lastname = 'Adams'"))
        Assert.AreEqual(0, Scalar("SELECT COUNT(*) FROM dbo.artists"))
        Assert.AreEqual("Baker", Names())
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Adams is in the show, so the add/show button means drop here. With pAllowDeleteArtist off,
    ''' both drop and delete only show a refusal message, in that order, and the artists row stays.
    ''' </summary>
    <Test>
    Public Sub DropAndDeleteNeedTheDeleteRight()
        NewArtist("Adams", "Bob", True)
        ReloadInfo()
        Form.pAllowDeleteArtist = False
        Answer(Function(f) Reply(f, DialogResult.OK))
        CallHandler("bAIaddshow_Click")
        Answer(Function(f) Reply(f, DialogResult.OK))
        CallHandler("bAIdelete_Click")
        Assert.AreEqual(New String() {"Drop Artist from Show not allowed", "Delete Artist not allowed"}, Messages.ToArray())
        Assert.AreEqual(1, Scalar("SELECT COUNT(*) FROM dbo.artists"))
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' The add-payment button puts one new row in the payments grid. Amount goes in column 0 and
    ''' type in column 1, and EndCurrentEdit commits the row so paid and balance are recomputed.
    ''' With no fees, the 25 paid is also the balance, and the update saves it under artistid A001.
    ''' </summary>
    <Test>
    Public Sub AddPaymentUpdatesPaidAndBalanceAndIsSaved()
        NewArtist("Baker", "Ann", True)
        ReloadInfo()
        CallHandler("bAIaddpayment_Click")
        Assert.AreEqual(1, Form.gAIpayments.BindingContext(Form.gAIpayments.DataSource, Form.gAIpayments.DataMember).Count)
        Form.gAIpayments(0, 0) = 25D
        Form.gAIpayments(0, 1) = "Cash"
        Form.BindingContext(Form.dvArtistPayments).EndCurrentEdit()
        Pump()
        Assert.AreEqual((25D).ToString("c"), Form.tAIpaid.Text)
        Assert.AreEqual((25D).ToString("c"), Form.tAIbalance.Text)
        CallHandler("bAIupdate_Click")
        Assert.AreEqual(25D, Scalar("SELECT amount FROM dbo.payments WHERE artistid = 'A001' AND type = 'Cash'"))
        Assert.IsEmpty(Errors)
    End Sub

    <Test>
    Public Sub DeletedPaymentIsLeftOutOfPaid()
        NewArtist("Baker", "Ann", True)
        Using cn As SqlConnection = Harness.Connect(Db)
            Dim cmd As New SqlCommand("INSERT INTO dbo.payments (artistid, amount, type, received) VALUES ('A001', 25, 'Cash', @now)", cn)
            cmd.Parameters.AddWithValue("@now", Now)
            cmd.ExecuteNonQuery()
        End Using
        ReloadInfo()
        Assert.AreEqual((25D).ToString("c"), Form.tAIpaid.Text)
        ' DataView.Delete only marks the loaded row deleted, so the paid total has to skip it.
        ' Clicking add payment afterwards recomputes paid as 0, and the update then removes the
        ' row from the database.
        Form.dvArtistPayments.Delete(0)
        CallHandler("bAIaddpayment_Click")
        Assert.AreEqual((0D).ToString("c"), Form.tAIpaid.Text)
        CallHandler("bAIupdate_Click")
        Assert.AreEqual(0, Scalar("SELECT COUNT(*) FROM dbo.payments WHERE amount = 25"))
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' Both artists are in the show, with Baker as A002. The Artist Show grid opens on the artist
    ''' chosen on Artist Info. The columns used are 1 last name, 3 panels, 7 fees, 9 mail-in, 16
    ''' location and 17 comment.
    ''' </summary>
    <Test>
    Public Sub ArtistShowGridEditsAreSaved()
        NewArtist("Adams", "Bob", True)
        NewArtist("Baker", "Ann", True)
        ReloadInfo()
        SelectArtist("Baker")
        Form.tabArtshow.SelectedTab = Form.tabArtshow_ArtistShow
        Pump()
        Assert.AreEqual(2, Form.dvArtistGrid.Count)
        Dim row As Integer = Form.gAartists.CurrentRowIndex
        Assert.AreEqual("Baker", Form.gAartists(row, 1))
        Form.gAartists(row, 3) = 4
        Form.gAartists(row, 7) = 40D
        Form.gAartists(row, 9) = True
        Form.gAartists(row, 16) = "Hall B, second row"
        Form.BindingContext(Form.dvArtistGrid).EndCurrentEdit()
        CallHandler("bAupdate_Click")
        Assert.AreEqual(4, Scalar("SELECT panels FROM dbo.artists WHERE artistid = 'A002'"))
        Assert.AreEqual(40D, Scalar("SELECT fees FROM dbo.artists WHERE artistid = 'A002'"))
        Assert.AreEqual(True, Scalar("SELECT mailin FROM dbo.artists WHERE artistid = 'A002'"))
        Assert.AreEqual("Hall B, second row", Scalar("SELECT location FROM dbo.artists WHERE artistid = 'A002'"))
        ' This edit is committed to the view but not updated, so leaving the tab for Artist Info
        ' must save it.
        Form.gAartists(row, 17) = "late"
        Form.BindingContext(Form.dvArtistGrid).EndCurrentEdit()
        Form.tabArtshow.SelectedTab = Form.tabArtshow_ArtistInfo
        Pump()
        Assert.AreEqual("late", Scalar("SELECT comment FROM dbo.artists WHERE artistid = 'A002'"))
        Assert.IsEmpty(Errors)
    End Sub

    ''' <summary>
    ''' A plain click prints one new file whose text starts with the report name crArtistList. With
    ''' Shift held, the same click opens a preview instead, prints nothing more and leaves exactly
    ''' one viewer open.
    ''' </summary>
    <Test>
    Public Sub ArtistListIsPrintedOrPreviewedWithShift()
        NewArtist("Baker", "Ann", True)
        Form.tabArtshow.SelectedTab = Form.tabArtshow_ArtistShow
        Pump()
        Dim before As Integer = Harness.Printed().Length
        CallHandler("bAartistlist_Click")
        Dim printed As String() = Harness.Printed()
        Assert.AreEqual(before + 1, printed.Length)
        Dim text As String = IO.File.ReadAllText(printed(printed.Length - 1))
        StringAssert.StartsWith("crArtistList", text)
        StringAssert.Contains("Baker", text)
        HoldKeys(Keys.Shift)
        CallHandler("bAartistlist_Click")
        Assert.AreEqual(before + 1, Harness.Printed().Length)
        Dim viewer As frmReportViewer = Application.OpenForms.OfType(Of frmReportViewer)().Single()
        StringAssert.Contains("Baker", viewer.rvRptViewer.Controls(0).Text)
        ' Disposing the viewer removes it from the open forms.
        viewer.Dispose()
        Assert.IsEmpty(Errors)
    End Sub
End Class
