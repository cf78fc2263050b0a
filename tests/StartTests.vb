''' <summary>The start: splash, the saved data location, the Data Location dialog; the close.</summary>
Public Class StartTests
    Inherits ProgramTest

    Public Overrides Sub StartProgram()
        Messages.Clear()
        responders.Clear()
        Db = Harness.CreateDatabase()
    End Sub

    <Test>
    Public Sub WithoutDataLocationTheDialogComesUpAndCancelEnds()
        Try
            DeleteSetting("Artshow")
        Catch ex As ArgumentException
        End Try
        Dim shown As Form = Nothing
        Answer(Function(f)
                   shown = f
                   Return Reply(f, DialogResult.Cancel)
               End Function)
        frmArtshow.Main()
        Pump()
        Assert.IsInstanceOf(Of frmDataConfig)(shown)
        Assert.AreEqual("NONE", GetSetting("Artshow", "DataEnv", "DataSource", "NONE"))
    End Sub

    <Test>
    Public Sub WrongPasswordKeepsTheDialogAndRightValuesAreSaved()
        Harness.SaveLocation(Db, "wrong")
        Dim tries As Integer = 0
        Dim fill As Func(Of Form, Boolean) =
            Function(f)
                Dim dc As frmDataConfig = CType(f, frmDataConfig)
                tries += 1
                dc.tPassword.Text = If(tries = 1, "still wrong", Harness.Password)
                dc.BeginInvoke(New MethodInvoker(Sub() CallHandler("bOK_Click", dc)))
                Return True
            End Function
        Answer(fill)
        Answer(Function(f) Reply(f, DialogResult.OK))
        Answer(fill)
        Form = New frmArtshow
        Form.Show()
        Pump()
        StringAssert.StartsWith("Error opening Data Location", Messages(0))
        Assert.AreEqual(2, tries)
        Assert.AreEqual(Harness.Password, GetSetting("Artshow", "DataEnv", "Password"))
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
        Assert.IsEmpty(Messages)
        Assert.IsTrue(Form.IsDisposed)
    End Sub
End Class
