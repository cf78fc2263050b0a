' Stand-in for Microsoft SQL Server: SqlServer [port [folder [user [password]]]] listens on
' 127.0.0.1 and keeps each database as the SQLite file <folder>/<name>.db.
Module Program
    Public Folder, User, Pass As String
    Public ReadOnly DbLock As New Object   ' serializes all database work
    Private ReadOnly Dbs As New Dictionary(Of String, SqliteConnection)(StringComparer.OrdinalIgnoreCase)

    Sub Main(a As String())
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        CultureInfo.DefaultThreadCurrentCulture = CultureInfo.InvariantCulture
        Dim port = If(a.Length > 0, CInt(a(0)), 1433)
        Folder = Path.GetFullPath(If(a.Length > 1, a(1), "."))
        User = If(a.Length > 2, a(2), "sa")
        Pass = If(a.Length > 3, a(3), "")
        Directory.CreateDirectory(Folder)
        Db("master", True)
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Do
            Dim s As New Session(l.AcceptTcpClient())
            Dim th As New Thread(AddressOf s.Run) With {.IsBackground = True}
            th.Start()
        Loop
    End Sub

    ' The file of database n (names ignore case), or Nothing.
    Function DbFile(n As String) As String
        Return Directory.GetFiles(Folder, "*.db").FirstOrDefault(Function(f) Path.GetFileNameWithoutExtension(f).Equals(n, StringComparison.OrdinalIgnoreCase))
    End Function

    Function NoDb(n As String) As SqlErr
        Return New SqlErr(911, "Database '" & n & "' does not exist. Make sure that the name is entered correctly.")
    End Function

    ' The open connection to database n; create makes a missing one.
    Function Db(n As String, Optional create As Boolean = False) As SqliteConnection
        Dim c As SqliteConnection = Nothing
        If Dbs.TryGetValue(n, c) Then Return c
        Dim f = DbFile(n)
        If f Is Nothing AndAlso Not create Then Throw NoDb(n)
        c = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = If(f, Path.Combine(Folder, n & ".db")), .Pooling = False}.ToString())
        c.Open()
        ' NOCASE folds all letters, not only ASCII, as SQL Server's CI collation does
        c.CreateCollation("NOCASE", Function(x, y) String.CompareOrdinal(x.ToLowerInvariant(), y.ToLowerInvariant()))
        c.CreateFunction(Of Object, Object, Object)("tadd", AddressOf Add)
        c.CreateFunction(Of String, Integer, String)("sleft", Function(s, k) s?.Substring(0, Math.Min(k, s.Length)))
        c.CreateFunction(Of String, Integer, String)("sright", Function(s, k) s?.Substring(s.Length - Math.Min(k, s.Length)))
        c.CreateFunction(Of String, Object)("slen", Function(s) If(s Is Nothing, Nothing, CObj(s.TrimEnd().Length)))
        c.CreateFunction("getdate", Function() Fmt(Date.Now))
        Using cmd = c.CreateCommand()
            ' stored procedures and functions, kept as T-SQL text
            cmd.CommandText = "CREATE TABLE IF NOT EXISTS __procs (name TEXT PRIMARY KEY COLLATE NOCASE, kind TEXT, text TEXT)"
            cmd.ExecuteNonQuery()
        End Using
        Dbs(n) = c
        Return c
    End Function

    Sub CloseDb(n As String)
        Dim c As SqliteConnection = Nothing
        If Dbs.Remove(n, c) Then c.Dispose()
    End Sub

    ' T-SQL "+": concatenates strings, adds numbers, NULL with a NULL operand.
    Function Add(a As Object, b As Object) As Object
        If a Is Nothing OrElse b Is Nothing Then Return Nothing
        If TypeOf a Is String OrElse TypeOf b Is String Then Return Convert.ToString(a) & Convert.ToString(b)
        If TypeOf a Is Long AndAlso TypeOf b Is Long Then Return CLng(a) + CLng(b)
        Return Convert.ToDouble(a) + Convert.ToDouble(b)
    End Function

    ' datetime: days since 1900-01-01 and 1/300 s since midnight, as TDS sends it.
    Function ToTds(d As Date) As (Integer, Integer)
        Dim t = CInt((d.TimeOfDay.Ticks * 3 + 50000) \ 100000)
        Dim days = CInt((d.Date - New Date(1900, 1, 1)).TotalDays)
        Return If(t >= 25920000, (days + 1, 0), (days, t))
    End Function

    Function FromTds(days As Integer, t As Integer) As Date
        Return New Date(1900, 1, 1).AddDays(days).AddMilliseconds((t * 10L + 1) \ 3)
    End Function

    ' A datetime as stored: text, on the 1/300 s grid.
    Function Fmt(d As Date) As String
        Dim x = ToTds(d)
        Return FromTds(x.Item1, x.Item2).ToString("yyyy-MM-dd HH:mm:ss.fff")
    End Function
End Module

Class SqlErr
    Inherits Exception
    Public ReadOnly Number As Integer
    Sub New(n As Integer, m As String)
        MyBase.New(m)
        Number = n
    End Sub
End Class
