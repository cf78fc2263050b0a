''' <summary>The start: splash, the saved data location, the Data Location dialog; the close.</summary>
Public Class StartTests
    Inherits ProgramTest

    ''' <summary>
    ''' Application keeps its ThreadException handlers in this private static field. It is read and
    ''' written by reflection so that the handlers Main attaches can be removed after each test.
    ''' </summary>
    Private Shared ReadOnly threadExceptionField As Reflection.FieldInfo = GetType(Application).GetField("ThreadException", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
    Private threadExceptionHandlers As Object

    ''' <summary>
    ''' Unlike the base start, this only clears messages and responders and creates a database,
    ''' leaving each test to start the program its own way. The handlers in place at this point are
    ''' saved for the teardown below.
    ''' </summary>
    Public Overrides Sub StartProgram()
        Messages.Clear()
        responders.Clear()
        Db = Harness.CreateDatabase()
        threadExceptionHandlers = threadExceptionField.GetValue(Nothing)
    End Sub

    ' Main's handler for exceptions stays with the run it started, so other tests collect theirs.
    <TearDown>
    Public Sub RemoveMainsHandlers()
        threadExceptionField.SetValue(Nothing, threadExceptionHandlers)
    End Sub

    <Test>
    Public Sub WithoutDataLocationTheDialogComesUpAndCancelEnds()
        Try
            ' DeleteSetting throws ArgumentException when the Artshow settings do not exist, so
            ' that case is ignored and the test starts with no data location either way.
            DeleteSetting("Artshow")
        Catch ex As ArgumentException
        End Try
        Dim shown As Form = Nothing
        Answer(Function(f)
                   shown = f
                   Return Reply(f, DialogResult.Cancel)
               End Function)
        ' With no saved location, Main shows the Data Location dialog. The responder cancels it,
        ' and the default NONE below shows that no location was saved.
        frmArtshow.Main()
        Pump()
        Assert.IsInstanceOf(Of frmDataConfig)(shown)
        Assert.AreEqual("*"c, CType(shown, frmDataConfig).tPassword.PasswordChar)
        Assert.AreEqual("NONE", GetSetting("Artshow", "DataEnv", "DataSource", "NONE"))
    End Sub

    <Test>
    Public Sub WrongPasswordKeepsTheDialogAndRightValuesAreSaved()
        ' The saved location has a wrong password, so opening it fails first.
        Harness.SaveLocation(Db, "wrong")
        Dim tries As Integer = 0
        ' Each showing of the dialog enters a password, wrong on the first try and right on the
        ' second. It then clicks OK through BeginInvoke so the click happens once the dialog is
        ' running.
        Dim fill As Func(Of Form, Boolean) =
            Function(f)
                Dim dc As frmDataConfig = CType(f, frmDataConfig)
                tries += 1
                dc.tPassword.Text = If(tries = 1, "still wrong", Harness.Password)
                dc.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", dc)))
                Return True
            End Function
        ' Responders are queued in order: the first dialog, then the error message, then the
        ' second dialog.
        Answer(fill)
        Answer(Function(f) Reply(f, DialogResult.OK))
        Answer(fill)
        Form = New frmArtshow
        Form.Show()
        Pump()
        StringAssert.StartsWith("Error opening Data Location", Messages(0))
        Assert.AreEqual(2, tries)
        Assert.AreEqual(Harness.Password, GetSetting("Artshow", "DataEnv", "Password"))
        ' Start-up may still be waiting on Timer1. Running its tick by hand makes the form visible
        ' on the Artist Info tab.
        Assert.IsTrue(Form.Visible Or Form.Timer1.Enabled)
        CallHandler("Timer1_Tick")
        Assert.IsTrue(Form.Visible)
        Assert.AreSame(Form.tabArtshow_ArtistInfo, Form.tabArtshow.SelectedTab)
    End Sub

    <Test>
    Public Sub ClosingOnANewShowEndsWithoutAsking()
        MyBase.StartProgram()
        Answer(Function(f) Reply(f, DialogResult.OK))
        Form.Close()
        Pump()
        ' Messages must stay empty, so closing a new show puts no question before the form is
        ' disposed.
        Assert.IsEmpty(Messages)
        Assert.IsTrue(Form.IsDisposed)
    End Sub

    ' An exception that escapes a handler (Update with a fee that is not a number) is shown in the
    ' exception dialog, nothing is saved, and the program goes on.
    <Test>
    Public Sub AnErrorInAHandlerIsShownAndTheProgramGoesOn()
        Harness.SaveLocation(Db)
        Dim shown As Form = Nothing
        Dim afterError As Object = Nothing
        Answer(Function(f)
                   shown = f
                   Return Reply(f, DialogResult.Ignore)
               End Function)
        ' Main runs the message loop and returns only when the form closes, so the steps run from
        ' this timer inside that loop. The timer polls every 200 ms until the main form is found
        ' and visible.
        Dim steps As New Timer With {.Interval = 200}
        AddHandler steps.Tick, Sub()
                                   If Form Is Nothing Then Form = CType(Application.OpenForms("frmArtshow"), frmArtshow)
                                   If Form Is Nothing OrElse Not Form.Visible Then Return
                                   steps.Stop()
                                   Form.tabArtshow.SelectedTab = Form.tabArtshow_Configuration
                                   Form.tCconname.Text = "ShouldNotSave"
                                   ' A table fee of abc makes Update throw out of its handler, and
                                   ' the ThreadExceptionDialog is answered Ignore. The con name
                                   ' read next is still Art Show, so nothing from that Update was
                                   ' saved.
                                   Form.tCtablefee.Text = "abc"
                                   Click(Form.bCupdate)
                                   afterError = Scalar("SELECT conname FROM dbo.artshow_config")
                                   ' With a valid fee, the same Update saves both fields, and
                                   ' closing the form lets Main return.
                                   Form.tCtablefee.Text = "20"
                                   Click(Form.bCupdate)
                                   Form.Close()
                               End Sub
        steps.Start()
        frmArtshow.Main()
        Assert.IsInstanceOf(Of ThreadExceptionDialog)(shown)
        Assert.AreEqual("Art Show", afterError)
        Assert.AreEqual("ShouldNotSave", Scalar("SELECT conname FROM dbo.artshow_config"))
        Assert.AreEqual(20D, Scalar("SELECT tablefee FROM dbo.artshow_config"))
    End Sub
End Class
