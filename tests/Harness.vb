Imports System.IO
Imports System.Reflection
Imports System.Data.SqlClient

''' <summary>
''' Starts the SQL Server stand-in once for the run, with an empty data folder, on this machine's
''' host name (the data source the Configuration tab's database tools need).
''' </summary>
<SetUpFixture>
Public Class Harness
    Public Shared Root As String
    Public Shared PrinterDir As String
    Public Shared Port As String
    Public Shared DataSource As String
    Public Const User As String = "artshow"
    Public Const Password As String = "secret"
    Private Shared server As Process
    Private Shared dbCount As Integer

    <OneTimeSetUp>
    Public Sub StartServer()
        Root = If(Environment.GetEnvironmentVariable("ARTSHOW_ROOT"), Path.GetFullPath(Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..")))
        Port = If(Environment.GetEnvironmentVariable("ARTSHOW_SQL_PORT"), "1433")
        DataSource = System.Net.Dns.GetHostName() & If(Port = "1433", "", "," & Port)
        Dim dataDir As String = Path.Combine(Path.GetTempPath(), "artshow-data-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(dataDir)
        PrinterDir = Path.Combine(Path.GetTempPath(), "artshow-printer-" & Process.GetCurrentProcess().Id)
        Environment.SetEnvironmentVariable("ARTSHOW_PRINTER_DIR", PrinterDir)
        Environment.SetEnvironmentVariable("ARTSHOW_SQL_USER", User)
        Environment.SetEnvironmentVariable("ARTSHOW_SQL_PORT", Port)
        Environment.SetEnvironmentVariable("ARTSHOW_SQL_PASSWORD", Password)
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Root, "stubs") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim dll As String = Directory.GetFiles(Path.Combine(Root, "stubs", "SqlServer", "bin"), "SqlServer.dll", SearchOption.AllDirectories)(0)
        server = Process.Start(New ProcessStartInfo("dotnet", """" & dll & """ " & Port & " """ & dataDir & """ " & User & " " & Password) With {.UseShellExecute = False})
        For i As Integer = 1 To 100
            Try
                Using c As New System.Net.Sockets.TcpClient("127.0.0.1", CInt(Port))
                End Using
                Exit For
            Catch ex As System.Net.Sockets.SocketException
                Threading.Thread.Sleep(200)
            End Try
        Next
    End Sub

    <OneTimeTearDown>
    Public Sub StopServer()
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
    End Sub

    ''' <summary>Creates a new show database with db/createdb, as the Configuration tab does.</summary>
    Public Shared Function CreateDatabase() As String
        dbCount += 1
        Dim name As String = "Test" & dbCount
        RunTool("createdb", name)
        Return name
    End Function

    Public Shared Sub RunTool(ByVal tool As String, ByVal args As String)
        Dim p As Process = Process.Start(New ProcessStartInfo(Path.Combine(Root, "db", tool), args) With {.UseShellExecute = False})
        p.WaitForExit()
        Assert.AreEqual(0, p.ExitCode, tool & " " & args)
    End Sub

    ''' <summary>Saves the data location as the Data Location dialog does, for the next start.</summary>
    Public Shared Sub SaveLocation(ByVal database As String, Optional ByVal pwd As String = Password)
        SaveSetting("Artshow", "DataEnv", "DataSource", DataSource)
        SaveSetting("Artshow", "DataEnv", "Database", database)
        SaveSetting("Artshow", "DataEnv", "UserName", User)
        SaveSetting("Artshow", "DataEnv", "Password", pwd)
    End Sub

    Public Shared Function Connect(ByVal database As String) As SqlConnection
        Dim cn As New SqlConnection("data source=" & DataSource & ";initial catalog=" & database & ";user id=" & User & ";password=" & Password)
        cn.Open()
        Return cn
    End Function

    ''' <summary>Runs SQL against the database and returns the first column of the first row.</summary>
    Public Shared Function Scalar(ByVal database As String, ByVal sql As String) As Object
        Using cn As SqlConnection = Connect(database)
            Return New SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    Public Shared Function Printed() As String()
        If Not Directory.Exists(PrinterDir) Then Return New String() {}
        Dim files As String() = Directory.GetFiles(PrinterDir)
        Array.Sort(files)
        Return files
    End Function
End Class

''' <summary>
''' The program as Sub Main starts it, on a database of its own, with modal boxes answered by
''' responders that the test queues.
''' </summary>
Public MustInherit Class ProgramTest
    Protected Db As String
    Friend Form As frmArtshow
    Protected Shared Messages As New List(Of String)
    Protected Shared responders As New Queue(Of Func(Of Form, Boolean))
    Private Shared WithEvents answerTimer As Timer

    ' <summary>Exceptions that the program's event handlers let escape to the message loop.</summary>
    Protected Shared Errors As New List(Of Exception)

    Shared Sub New()
        AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
    End Sub

    <SetUp>
    Public Overridable Sub StartProgram()
        Messages.Clear()
        Errors.Clear()
        responders.Clear()
        Db = Harness.CreateDatabase()
        Harness.SaveLocation(Db)
        Form = New frmArtshow
        Form.Show()
        Pump()
        Assert.IsEmpty(Errors)
        CallHandler("Timer1_Tick")
    End Sub

    <TearDown>
    Public Sub CloseProgram()
        HoldKeys(Keys.None)
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then
            Form.Dispose()
        End If
        Pump()
    End Sub

    ''' <summary>Starts the program again, on the data location saved last.</summary>
    Protected Sub Restart()
        Form.Dispose()
        Form = New frmArtshow
        Form.Show()
        Pump()
        CallHandler("Timer1_Tick")
    End Sub

    ''' <summary>Queues an answer for the next modal box; it returns True when it handled it.</summary>
    Protected Shared Sub Answer(ByVal responder As Func(Of Form, Boolean))
        If answerTimer Is Nothing Then
            answerTimer = New Timer With {.Interval = 50}
            answerTimer.Start()
        End If
        responders.Enqueue(responder)
    End Sub

    ''' <summary>Closes a modal box with the given result.</summary>
    Protected Shared Function Reply(ByVal f As Form, ByVal result As DialogResult) As Boolean
        f.DialogResult = result
        Return True
    End Function

    Private Shared Sub answerTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerTimer.Tick
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then top = f
        Next
        If top Is Nothing OrElse responders.Count = 0 Then Return
        Dim text As FieldInfo = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(top)))
        responders.Dequeue()(top)
    End Sub

    ' <summary>
    ' Holds Shift, Control and Alt as Control.ModifierKeys reads them under Mono (its X11 keyboard's
    ' key state table), or releases them with Keys.None.
    ' </summary>
    Protected Shared Sub HoldKeys(ByVal held As Keys)
        Dim x11 As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim board As Object = x11.GetField("Keyboard", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim table As Byte() = CType(board.GetType().GetField("key_state_table", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(board), Byte())
        table(&H10) = If((held And Keys.Shift) <> 0, CByte(&H80), CByte(0))
        table(&H11) = If((held And Keys.Control) <> 0, CByte(&H80), CByte(0))
        table(&H12) = If((held And Keys.Alt) <> 0, CByte(&H80), CByte(0))
    End Sub

    ''' <summary>Sends a window message to a control as X11 delivers it (exceptions go to ThreadException).</summary>
    Protected Shared Sub Send(ByVal c As Control, ByVal msg As Integer, ByVal w As Integer, ByVal l As Integer)
        Dim swf As Assembly = GetType(Control).Assembly
        Dim m As Type = swf.GetType("System.Windows.Forms.Msg")
        swf.GetType("System.Windows.Forms.XplatUI").GetMethod("SendMessage", BindingFlags.NonPublic Or BindingFlags.Static, Nothing, New Type() {GetType(IntPtr), m, GetType(IntPtr), GetType(IntPtr)}, Nothing).Invoke(Nothing, New Object() {c.Handle, [Enum].ToObject(m, msg), New IntPtr(w), New IntPtr(l)})
        Pump()
    End Sub

    Protected Shared Sub Click(ByVal c As Control, Optional ByVal at As Integer = &H50005)
        Send(c, &H201, 1, at)
        Send(c, &H202, 0, at)
    End Sub

    ''' <summary>Types text into a control, as WM_CHAR messages.</summary>
    Protected Shared Sub TypeKeys(ByVal c As Control, ByVal text As String)
        For Each ch As Char In text
            Send(c, &H102, AscW(ch), 0)
        Next
    End Sub

    Protected Shared Sub PressKey(ByVal c As Control, ByVal key As Keys)
        Send(c, &H100, key, 0)
    End Sub

    Protected Shared Sub Pump(Optional ByVal ms As Integer = 100)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>Calls one of the form's private event handlers, as a click or change would.</summary>
    Protected Function CallHandler(ByVal name As String, Optional ByVal target As Object = Nothing) As Object
        If target Is Nothing Then target = Form
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Dim args As Object() = If(m.GetParameters().Length = 0, New Object() {}, New Object() {target, EventArgs.Empty})
        If m.GetParameters().Length = 2 AndAlso m.GetParameters()(1).ParameterType Is GetType(System.ComponentModel.CancelEventArgs) Then args(1) = New System.ComponentModel.CancelEventArgs
        Dim result As Object = m.Invoke(target, args)
        Pump()
        Return If(m.GetParameters().Length = 2, args(1), result)
    End Function

    ''' <summary>Opens Sell Prints, works the dialog, and cancels the sale.</summary>
    Protected Sub InSaleDialog(ByVal work As Action(Of frmPrintshopSale))
        Answer(Function(f)
                   Dim s As frmPrintshopSale = CType(f, frmPrintshopSale)
                   s.BeginInvoke(New MethodInvoker(Sub()
                                                       Try
                                                           work(s)
                                                       Finally
                                                           CallHandler("bCancel_Click", s)
                                                       End Try
                                                   End Sub))
                   Return True
               End Function)
        CallHandler("bPSsellprints_Click")
    End Sub

    Protected Function Field(Of T)(ByVal name As String, Optional ByVal target As Object = Nothing) As T
        If target Is Nothing Then target = Form
        Return CType(target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(target), T)
    End Function

    Protected Function Scalar(ByVal sql As String) As Object
        Return Harness.Scalar(Db, sql)
    End Function
End Class
