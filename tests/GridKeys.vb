Imports System.Reflection

''' <summary>
''' Keys sent as real messages through Mono's message queue, so they reach a control (a grid's edit
''' box) the way the keyboard's do: WM_CHAR for typed text, WM_KEYDOWN for Tab, Enter and arrows.
''' </summary>
Public Module GridKeys
    Private Sub Post(ByVal c As Control, ByVal msg As Integer, ByVal code As Integer)
        Dim xplat As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim m As MethodInfo = xplat.GetMethod("PostMessage", BindingFlags.NonPublic Or BindingFlags.Static, Nothing, New Type() {GetType(IntPtr), GetType(Form).Assembly.GetType("System.Windows.Forms.Msg"), GetType(IntPtr), GetType(IntPtr)}, Nothing)
        m.Invoke(Nothing, New Object() {c.Handle, [Enum].ToObject(m.GetParameters()(1).ParameterType, msg), New IntPtr(code), IntPtr.Zero})
    End Sub

    Public Sub TypeKeys(ByVal c As Control, ByVal text As String)
        For Each ch As Char In text
            Post(c, &H102, AscW(ch))
        Next
        PumpKeys()
    End Sub

    Public Sub PressKey(ByVal c As Control, ByVal key As Keys)
        Post(c, &H100, key)
        PumpKeys()
    End Sub

    Private Sub PumpKeys()
        Dim until As Date = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub
End Module
