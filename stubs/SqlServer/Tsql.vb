' Stand-in for Microsoft SQL Server: T-SQL text as tokens, and its translation to SQLite.
Module Tsql
    ' Words that are no operand of an expression.
    Private ReadOnly Keys As New HashSet(Of String)(("SELECT FROM WHERE AND OR NOT IS IN LIKE BETWEEN AS ON JOIN INNER LEFT RIGHT OUTER " &
        "CROSS GROUP ORDER BY HAVING SET VALUES INTO WHEN THEN ELSE END CASE ASC DESC DISTINCT UNION ALL INSERT UPDATE DELETE EXISTS DEFAULT").Split(" "c), StringComparer.OrdinalIgnoreCase)
    ' T-SQL functions and their SQLite names (sleft, sright, slen: see Program.Db).
    Private ReadOnly Ren As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"isnull", "ifnull"}, {"left", "sleft"}, {"right", "sright"}, {"len", "slen"}}

    ' Tokens: words, "names" ([x] too), 'strings' (N'x' too), numbers, @variables (lower case), operators.
    Function Tokens(s As String) As List(Of String)
        Dim r As New List(Of String), i = 0
        While i < s.Length
            Dim c = s(i), j = i + 1
            If Char.IsWhiteSpace(c) Then
            ElseIf c = "-"c AndAlso j < s.Length AndAlso s(j) = "-"c Then
                j = s.IndexOf(ChrW(10), i)
                If j < 0 Then j = s.Length
            ElseIf c = "/"c AndAlso j < s.Length AndAlso s(j) = "*"c Then
                j = s.IndexOf("*/", j) + 2
                If j < 2 Then j = s.Length
            ElseIf "'[""".Contains(c) OrElse "Nn".Contains(c) AndAlso j < s.Length AndAlso s(j) = "'"c Then
                If "Nn".Contains(c) Then c = "'"c : j += 1
                Dim e = If(c = "["c, "]"c, c), b As New StringBuilder
                While j < s.Length AndAlso (s(j) <> e OrElse j + 1 < s.Length AndAlso s(j + 1) = e)
                    b.Append(s(j))
                    j += If(s(j) = e, 2, 1)
                End While
                j += 1
                r.Add(If(c = "'"c, "'" & b.Replace("'", "''").ToString() & "'", Q(b.ToString())))
            ElseIf Char.IsDigit(c) OrElse c = "."c AndAlso j < s.Length AndAlso Char.IsDigit(s(j)) Then
                ' Only digits and dots make a number, so 1E5 or a 0x binary literal splits into a
                ' number and a word, where SQL Server reads one literal.
                While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c)
                    j += 1
                End While
                r.Add(s.Substring(i, j - i))
            ElseIf Char.IsLetter(c) OrElse "_@#".Contains(c) Then
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".Contains(s(j)))
                    j += 1
                End While
                r.Add(If(c = "@"c, s.Substring(i, j - i).ToLowerInvariant(), s.Substring(i, j - i)))
            Else
                If j < s.Length AndAlso "<>!".Contains(c) AndAlso "=>".Contains(s(j)) Then j += 1
                r.Add(s.Substring(i, j - i))
            End If
            i = j
        End While
        Return r
    End Function

    Function Q(n As String) As String
        Return """" & n.Replace("""", """""") & """"
    End Function

    ' A name or string without its quotes.
    Function Unq(x As String) As String
        If x.Length > 1 AndAlso (x(0) = """"c OrElse x(0) = "'"c) Then Return x.Substring(1, x.Length - 2).Replace(x(0) & x(0), x(0))
        Return x
    End Function

    Function Kw(x As String, ParamArray k As String()) As Boolean
        Return k.Any(Function(y) String.Equals(x, y, StringComparison.OrdinalIgnoreCase))
    End Function

    ' The last part of the dotted name at i; i moves past it.
    Function DotName(t As List(Of String), ByRef i As Integer) As String
        Dim n = Unq(t(i))
        i += 1
        While i + 1 < t.Count AndAlso t(i) = "."
            n = Unq(t(i + 1))
            i += 2
        End While
        Return n
    End Function

    ' Index of word w outside parentheses, or -1.
    Function Top(t As List(Of String), w As String) As Integer
        Dim d = 0
        For i = 0 To t.Count - 1
            d += If(t(i) = "(", 1, If(t(i) = ")", -1, 0))
            If d = 0 AndAlso Kw(t(i), w) Then Return i
        Next
        Return -1
    End Function

    ' Parts between commas outside parentheses.
    Function SplitTop(t As List(Of String)) As List(Of List(Of String))
        Dim r As New List(Of List(Of String)) From {New List(Of String)}, d = 0
        For Each x In t
            d += If(x = "(", 1, If(x = ")", -1, 0))
            If x = "," AndAlso d = 0 Then r.Add(New List(Of String)) Else r.Last.Add(x)
        Next
        Return r
    End Function

    ' Index of the ")" or END that closes t(i).
    Private Function Close(t As List(Of String), i As Integer) As Integer
        Dim o = t(i), c = If(o = "(", ")", "END"), d = 0
        For j = i To t.Count - 1
            If Kw(t(j), o) Then d += 1
            If Kw(t(j), c) Then d -= 1
            If d = 0 Then Return j
        Next
        Throw New SqlErr(102, "Incorrect syntax near '" & o & "'.")
    End Function

    ' Statements of a batch: split at ";" and where a new statement begins. CREATE PROCEDURE,
    ' FUNCTION and VIEW take the whole batch.
    Function Stmts(t As List(Of String)) As List(Of List(Of String))
        Dim r As New List(Of List(Of String)), c As New List(Of String), d = 0
        If t.Count > 1 AndAlso Kw(t(0), "CREATE") AndAlso Kw(t(1), "PROCEDURE", "PROC", "FUNCTION", "VIEW") Then
            r.Add(t)
            Return r
        End If
        For Each x In t
            d += If(x = "(", 1, If(x = ")", -1, 0))
            If d = 0 AndAlso c.Count > 0 AndAlso (x = ";" OrElse Begins(x, c)) Then
                r.Add(c)
                c = New List(Of String)
            End If
            If x <> ";" Then c.Add(x)
        Next
        If c.Count > 0 Then r.Add(c)
        Return r
    End Function

    Private Function Begins(x As String, c As List(Of String)) As Boolean
        If Kw(x, "SELECT") Then Return Not Kw(c.Last, "UNION", "ALL") AndAlso Not (Kw(c(0), "INSERT") AndAlso Not c.Exists(Function(y) Kw(y, "VALUES", "SELECT")))
        If Kw(x, "SET") Then Return Not Kw(c(0), "UPDATE")
        Return Kw(x, "INSERT", "UPDATE", "DELETE", "EXEC", "EXECUTE", "USE", "CREATE", "DROP", "BACKUP", "RESTORE") AndAlso Not Kw(c.Last, "ON")
    End Function

    ' CREATE TABLE: T-SQL column types kept as declared (lower case, text ones COLLATE NOCASE),
    ' IDENTITY as INTEGER PRIMARY KEY AUTOINCREMENT.
    Function CreateTable(t As List(Of String)) As List(Of String)
        Dim o = t.IndexOf("("), r = t.GetRange(0, o + 1)
        For Each d In SplitTop(t.GetRange(o + 1, t.Count - o - 2))
            d.RemoveAll(Function(x) Kw(x, "CLUSTERED", "NONCLUSTERED"))
            If Kw(d(0), "CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                r.AddRange(d)
            Else
                Dim e = If(d.Count > 2 AndAlso d(2) = "(", d.IndexOf(")", 2) + 1, 2)
                Dim ty = String.Concat(d.GetRange(1, e - 1)).ToLowerInvariant(), rest = d.Skip(e).ToList()
                Dim k = rest.FindIndex(Function(x) Kw(x, "IDENTITY"))
                r.Add(d(0))
                If k >= 0 Then
                    ' The IDENTITY seed and increment are dropped and the column becomes integer,
                    ' so numbering starts at 1 and steps by 1, unlike SQL Server's IDENTITY(seed,
                    ' increment).
                    rest.RemoveRange(k, If(k + 1 < rest.Count AndAlso rest(k + 1) = "(", rest.IndexOf(")", k) - k + 1, 1))
                    k = rest.FindIndex(Function(x) Kw(x, "PRIMARY"))
                    If k >= 0 Then rest.RemoveRange(k, 2)
                    r.AddRange({"integer", "PRIMARY", "KEY", "AUTOINCREMENT"})
                Else
                    r.Add(If(ty = "real", "float4", ty)) ' "real" would read back as SQLite's REAL
                    ' SQLite's NOCASE folds only ASCII letters, so accented or non-Latin letters
                    ' still compare case-sensitively, unlike SQL Server's case-insensitive
                    ' collations.
                    If ty.Contains("char") OrElse ty.Contains("text") Then r.AddRange({"COLLATE", "NOCASE"})
                End If
                r.AddRange(Expr(rest))
            End If
            r.Add(",")
        Next
        r(r.Count - 1) = ")"
        Return r
    End Function

    ' Translates an expression or statement: function names, CAST/CONVERT, user functions f
    ' inlined, and "+" as tadd(a, b) (strings concatenate, numbers add).
    Function Expr(t As List(Of String), Optional f As Dictionary(Of String, List(Of String)()) = Nothing) As List(Of String)
        Dim a As New List(Of List(Of String)), i = 0
        While i < t.Count
            Dim x = t(i)
            If x = "(" OrElse Kw(x, "CASE") Then
                Dim e = Close(t, i), inner = t.GetRange(i + 1, e - i - 1), g As List(Of String)
                Dim pv = If(x = "(" AndAlso a.Count > 0 AndAlso a.Last().Count = 1, a.Last()(0), " ")
                Dim fn = If(Char.IsLetter(pv(0)) OrElse pv(0) = "_"c, pv, "")
                If Kw(fn, "CAST") Then
                    Dim k = Top(inner, "AS")
                    g = CastTo(Expr(inner.GetRange(0, k), f), inner.Skip(k + 1).ToList())
                ElseIf Kw(fn, "CONVERT") Then
                    Dim ps = SplitTop(inner)
                    ' CONVERT's optional style argument is ignored, so date and number formatting
                    ' styles have no effect here, unlike SQL Server.
                    g = CastTo(Expr(ps(1), f), ps(0))
                ElseIf f IsNot Nothing AndAlso f.ContainsKey(fn) Then ' body with each parameter replaced by its argument
                    Dim ps = SplitTop(inner)
                    g = New List(Of String) From {"("}
                    For Each y In f(fn)(1)
                        Dim k = f(fn)(0).IndexOf(y)
                        If k < 0 Then g.Add(y) Else g.Add("(") : g.AddRange(ps(k)) : g.Add(")")
                    Next
                    g.Add(")")
                    g = Expr(g, f)
                Else
                    g = Expr(inner, f)
                    g.Insert(0, x)
                    g.Add(t(e))
                    ' Functions that are not renamed reach SQLite unchanged, so a T-SQL function
                    ' such as GETDATE works only if SQLite has a function of that name.
                    If Ren.ContainsKey(fn) Then g.Insert(0, Ren(fn)) Else If fn <> "" AndAlso Not Keys.Contains(fn) Then g.Insert(0, fn) Else fn = ""
                End If
                If fn <> "" Then a.RemoveAt(a.Count - 1)
                a.Add(g)
                i = e + 1
            ElseIf Kw(x, "@@IDENTITY") Then ' the last identity value inserted, as SQLite's rowid
                ' last_insert_rowid gives the last rowid inserted on the connection, even for a
                ' table without an identity column, where SQL Server's @@IDENTITY gives NULL.
                a.Add(New List(Of String) From {"last_insert_rowid", "(", ")"})
                i += 1
            ElseIf x = "." AndAlso a.Count > 0 AndAlso i + 1 < t.Count Then
                a.Last.AddRange({".", t(i + 1)})
                i += 2
            Else
                a.Add(New List(Of String) From {x})
                i += 1
            End If
        End While
        ' Runs of operands and arithmetic operators, "+" and "-" left to right after * / %.
        Dim r As New List(Of String), m = 0
        While m < a.Count
            Dim j = Operand(a, m)
            If j < 0 Then
                r.AddRange(a(m))
                m += 1
                Continue While
            End If
            Dim acc = a.GetRange(m, j - m).SelectMany(Function(y) y).ToList(), op As String = Nothing, term As List(Of String) = Nothing
            While j < a.Count AndAlso a(j).Count = 1 AndAlso Array.IndexOf({"+", "-", "*", "/", "%"}, a(j)(0)) >= 0
                Dim k = Operand(a, j + 1)
                If k < 0 Then Exit While
                Dim o = a.GetRange(j + 1, k - j - 1).SelectMany(Function(y) y).ToList()
                If a(j)(0) = "+" OrElse a(j)(0) = "-" Then
                    If op IsNot Nothing Then acc = Combine(acc, op, term)
                    op = a(j)(0)
                    term = o
                ElseIf op Is Nothing Then
                    acc.Add(a(j)(0)) : acc.AddRange(o)
                Else
                    term.Add(a(j)(0)) : term.AddRange(o)
                End If
                j = k
            End While
            If op IsNot Nothing Then acc = Combine(acc, op, term)
            r.AddRange(acc)
            m = j
        End While
        Return r
    End Function

    Private Function Combine(a As List(Of String), op As String, b As List(Of String)) As List(Of String)
        If op = "-" Then Return a.Concat({"-"}).Concat(b).ToList()
        Return {"tadd", "("}.Concat(a).Concat({","}).Concat(b).Concat({")"}).ToList()
    End Function

    ' End of the operand (with a sign) that starts at atom i, or -1.
    Private Function Operand(a As List(Of List(Of String)), i As Integer) As Integer
        If i >= a.Count Then Return -1
        If (a(i)(0) = "-" OrElse a(i)(0) = "+") AndAlso a(i).Count = 1 Then Return If(Operand(a, i + 1) < 0, -1, i + 2)
        Dim x = a(i)(0)
        If a(i).Count > 1 OrElse "'""@".Contains(x(0)) OrElse Char.IsDigit(x(0)) OrElse x.Length > 1 AndAlso x(0) = "."c Then Return i + 1
        Return If((Char.IsLetter(x(0)) OrElse x(0) = "_"c) AndAlso Not Keys.Contains(x), i + 1, -1)
    End Function

    ' CAST(e AS type) in SQLite; money and decimal(p, s) round to their scale.
    Private Function CastTo(e As List(Of String), ty As List(Of String)) As List(Of String)
        Dim n = ty(0).ToLowerInvariant(), sa = If(n.Contains("char") OrElse n.Contains("text") OrElse n.Contains("date"), "TEXT", If(n.Contains("int") OrElse n = "bit", "INTEGER", "REAL"))
        ' A character type is cast without its length, so CAST('abcdef' AS varchar(3)) keeps all
        ' six letters, while SQL Server gives abc; date types become unchecked text.
        Dim r = {"CAST", "("}.Concat(e).Concat({"AS", sa, ")"}).ToList()
        If n.Contains("money") Then Return {"ROUND", "("}.Concat(r).Concat({",", "4", ")"}).ToList()
        If n = "decimal" OrElse n = "numeric" Then Return {"ROUND", "("}.Concat(r).Concat({",", If(ty.Count > 4, ty(4), "0"), ")"}).ToList()
        Return r
    End Function
End Module
