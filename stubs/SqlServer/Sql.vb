' Stand-in for Microsoft SQL Server: runs T-SQL statements of batches, procedures and RPC calls
' on the SQLite file of the connection's database.
Partial Class Session
    Private ReadOnly Property Cn As SqliteConnection
        Get
            Return Db(DbName)
        End Get
    End Property

    Private Sub Batch(text As String)
        Dim st = 0
        Try
            RunAll(Stmts(Tokens(text)), New Dictionary(Of String, Object), &HFD)
        Catch ex As Exception
            Fault(ex)
            st = 2
        End Try
        Done(&HFD, st, 0, 0)
    End Sub

    ' Runs statements with variables v; tok is the DONE token of each statement.
    Private Sub RunAll(ss As List(Of List(Of String)), v As Dictionary(Of String, Object), tok As Byte)
        For Each t In ss
            Dim n = If(t.Count > 2, Unq(t(2)), "")
            If Kw(t(0), "SET") Then ' session options: nothing to do
            ElseIf Kw(t(0), "USE") Then
                n = Unq(t(1))
                If DbFile(n) Is Nothing Then Throw NoDb(n)
                Env(1, n, DbName)
                DbName = n
            ElseIf Kw(t(0), "EXEC", "EXECUTE") Then ' positional arguments
                Dim i = 1, nm = DotName(t, i)
                Dim vs = If(i < t.Count, Eval(SplitTop(t.GetRange(i, t.Count - i)), v), New Object() {})
                CallProc(nm, vs.Select(Function(x) New KeyValuePair(Of String, Object)("", x)).ToList())
                Done(&HFE, 1, 0, 0)
            ElseIf Kw(t(0), "CREATE") AndAlso Kw(t(1), "DATABASE") Then
                If DbFile(n) IsNot Nothing Then Throw New SqlErr(1801, "Database '" & n & "' already exists. Choose a different database name.")
                Db(n, True)
            ElseIf Kw(t(0), "CREATE") AndAlso Kw(t(1), "PROCEDURE", "PROC", "FUNCTION") Then
                Dim i = 2
                Run(Tokens("INSERT INTO __procs VALUES (@n, @k, @t)"), New Dictionary(Of String, Object) From {
                    {"@n", DotName(t, i)}, {"@k", If(Kw(t(1), "FUNCTION"), "F", "P")}, {"@t", String.Join(" ", t)}})
            ElseIf Kw(t(0), "DROP") AndAlso Kw(t(1), "DATABASE") Then
                Dim f = DbFile(n)
                If f Is Nothing Then Throw New SqlErr(3701, "Cannot drop the database '" & n & "', because it does not exist or you do not have permission.")
                ' The database is closed and its file deleted even when it is the session's
                ' current database, which SQL Server refuses because the database is in use.
                CloseDb(n)
                File.Delete(f)
            ElseIf Kw(t(0), "BACKUP") Then ' BACKUP DATABASE n TO DISK = 'file': a copy of the file
                Dim f = DbFile(n)
                If f Is Nothing Then Throw NoDb(n)
                File.Copy(f, Path.Combine(Folder, Unq(t(6))), True)
            ElseIf Kw(t(0), "RESTORE") Then ' RESTORE DATABASE n FROM DISK = 'file' [WITH REPLACE]
                CloseDb(n)
                File.Copy(Path.Combine(Folder, Unq(t(6))), If(DbFile(n), Path.Combine(Folder, n & ".db")), True)
            Else
                Result(Exec(t, v), tok)
            End If
        Next
    End Sub

    ' A stored procedure (or sp_helpdb) with named or positional arguments; ends with RETURNSTATUS 0.
    Private Sub CallProc(nm As String, args As List(Of KeyValuePair(Of String, Object)))
        If Kw(nm, "sp_helpdb") Then
            Dim h As New Res
            ' Only a name column is returned, unlike SQL Server's sp_helpdb, which also reports
            ' size, owner, id, creation date, status and compatibility level.
            h.Names.Add("name") : h.Types.Add("nvarchar")
            For Each f In Directory.GetFiles(Folder, "*.db").OrderBy(Function(x) x)
                h.Rows.Add(New Object() {Path.GetFileNameWithoutExtension(f)})
            Next
            Result(h, &HFF)
        Else
            Dim rows = Run(Tokens("SELECT text FROM __procs WHERE kind = 'P' AND name = @n"), New Dictionary(Of String, Object) From {{"@n", nm}}).Rows
            If rows.Count = 0 Then Throw New SqlErr(2812, "Could not find stored procedure '" & nm & "'.")
            ' CREATE PROCEDURE name @a type, ... AS [BEGIN] statements [END]
            Dim t = Tokens(CStr(rows(0)(0))), a = Top(t, "AS"), v As New Dictionary(Of String, Object)
            Dim ps = t.GetRange(0, a).Where(Function(x) x.StartsWith("@")).ToList()
            ' Defaults written in the parameter list are not applied, and an unsupplied parameter
            ' raises no error here: it stays unset and fails with error 137 only if a statement
            ' uses it, whereas SQL Server applies the default or reports the missing parameter.
            For k = 0 To ps.Count - 1
                Dim pn = ps(k), j = args.FindIndex(Function(x) x.Key = pn)
                If j < 0 AndAlso k < args.Count AndAlso args(k).Key = "" Then j = k
                If j >= 0 Then v(pn) = args(j).Value
            Next
            Dim b = t.GetRange(a + 1, t.Count - a - 1)
            If Kw(b(0), "BEGIN") Then b = b.GetRange(1, b.Count - 2)
            RunAll(Stmts(b), v, &HFF)
        End If
        W.Write(CByte(&H79)) : W.Write(0)
    End Sub

    ' Values of expressions (one SELECT).
    Private Function Eval(es As List(Of List(Of String)), v As Dictionary(Of String, Object)) As Object()
        Dim q As New List(Of String) From {"SELECT"}
        For Each e In es
            q.AddRange(e) : q.Add(",")
        Next
        q.RemoveAt(q.Count - 1)
        Return Exec(q, v).Rows(0)
    End Function

    ' Translates a T-SQL statement and runs it.
    Private Function Exec(t As List(Of String), v As Dictionary(Of String, Object)) As Res
        Dim att As New List(Of String)
        Try
            t = ResolveNames(t, att)
            Return Run(If(Kw(t(0), "CREATE") AndAlso Kw(t(1), "TABLE"), CreateTable(t), Expr(t, Funcs())), v)
        Finally
            For Each n In att
                Run(Tokens("DETACH DATABASE " & Q(n)), v)
            Next
        End Try
    End Function

    ' Runs SQLite tokens; the @names in them are bound from v.
    Private Function Run(q As List(Of String), v As Dictionary(Of String, Object)) As Res
        Dim r As New Res
        Using cmd = Cn.CreateCommand()
            cmd.CommandText = String.Join(" ", q)
            For Each p In q.Where(Function(x) x.StartsWith("@")).Distinct()
                If Not v.ContainsKey(p) Then Throw New SqlErr(137, "Must declare the scalar variable """ & p & """.")
                cmd.Parameters.AddWithValue(p, If(v(p), DBNull.Value))
            Next
            Using rd = cmd.ExecuteReader()
                For i = 0 To rd.FieldCount - 1
                    r.Names.Add(rd.GetName(i))
                    r.Types.Add(rd.GetDataTypeName(i).Trim())
                Next
                While rd.Read()
                    Dim a(rd.FieldCount - 1) As Object
                    rd.GetValues(a)
                    r.Rows.Add(a.Select(Function(x) If(x Is DBNull.Value, Nothing, x)).ToArray())
                End While
                r.Count = rd.RecordsAffected
            End Using
        End Using
        Dim k = Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, q(0).ToUpperInvariant())
        r.Cmd = If(k < 0, 0, &HC3 + k)  ' the DONE token's command code
        Return r
    End Function

    ' Drops "dbo."; a name db.dbo.x or db..x of another database attaches its file as db.
    Private Function ResolveNames(t As List(Of String), att As List(Of String)) As List(Of String)
        Dim r As New List(Of String), i = 0
        While i < t.Count
            If i + 3 < t.Count AndAlso t(i + 1) = "." AndAlso (t(i + 2) = "." OrElse Kw(t(i + 2), "dbo") AndAlso t(i + 3) = ".") Then
                Dim n = Unq(t(i)), f = DbFile(n)
                i += If(t(i + 2) = ".", 3, 4)
                If Not Kw(n, DbName) Then
                    If f Is Nothing Then Throw NoDb(n)
                    If Not att.Contains(n) Then
                        Run(Tokens("ATTACH DATABASE @f AS " & Q(n)), New Dictionary(Of String, Object) From {{"@f", f}})
                        att.Add(n)
                    End If
                    r.Add(Q(n)) : r.Add(".")
                End If
            ElseIf Kw(t(i), "dbo") AndAlso i + 1 < t.Count AndAlso t(i + 1) = "." Then
                i += 2
            Else
                r.Add(t(i))
                i += 1
            End If
        End While
        Return r
    End Function

    ' User functions of the database: parameter names and the expression they return.
    Private Function Funcs() As Dictionary(Of String, List(Of String)())
        Dim f As New Dictionary(Of String, List(Of String)())(StringComparer.OrdinalIgnoreCase)
        For Each row In Run(Tokens("SELECT name, text FROM __procs WHERE kind = 'F'"), New Dictionary(Of String, Object)).Rows
            Dim t = Tokens(CStr(row(1))), k = t.FindIndex(Function(x) Kw(x, "RETURN"))
            f(CStr(row(0))) = {t.GetRange(0, k).Where(Function(x) x.StartsWith("@")).ToList(), t.GetRange(k + 1, t.Count - k - 2)}
        Next
        Return f
    End Function
End Class
