' Stand-in for Microsoft SQL Server: one client connection speaking TDS 7.x (PRELOGIN, LOGIN7,
' SQL batches, RPC requests, transaction requests) and the tokens of its answers.
Partial Class Session
    Private ReadOnly C As TcpClient, S As NetworkStream
    Private ReadOnly Out As New MemoryStream, W As BinaryWriter
    Private Shared LastId As Integer = 50
    Private ReadOnly Id As Integer
    Private Ver As UInteger, V72 As Boolean, PSize As Integer = 4096
    Private DbName As String
    Private Shared ReadOnly Coll As Byte() = {9, 4, &HD0, 0, &H34}   ' Latin1 CI_AS, code page 1252

    Sub New(c As TcpClient)
        Me.C = c
        S = c.GetStream()
        W = New BinaryWriter(Out)
        Id = Interlocked.Increment(LastId)
    End Sub

    Sub Run()
        Try
            Do
                Dim typ As Byte, d = ReadMsg(typ), ok = True
                If d Is Nothing Then Exit Do
                ' All sessions' requests run under one shared lock, so requests from different
                ' connections never overlap in this stub, unlike SQL Server, which runs sessions
                ' concurrently.
                SyncLock DbLock
                    Select Case typ
                        Case &H12 ' PRELOGIN: version 14.0.1000, ENCRYPT_NOT_SUP, no instance, no MARS
                            W.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 14, 0, 3, &HE8, 0, 0, 2, 0, 0})
                        Case &H10 : ok = Login(d)
                        Case 1 : Batch(Encoding.Unicode.GetString(d, Hdr(d), d.Length - Hdr(d)))
                        Case 3 : Rpc(d)
                        Case 6 : Done(&HFD, &H20, 0, 0) ' attention
                        Case 14 : Tm(BitConverter.ToUInt16(d, Hdr(d)))
                    End Select
                End SyncLock
                Send()
                If Not ok Then Exit Do
            Loop
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        Finally
            If InTx Then
                SyncLock DbLock
                    Tm(8)
                End SyncLock
            End If
            C.Close()
        End Try
    End Sub

    ' One message: the payloads of its packets up to the one marked last.
    Private Function ReadMsg(ByRef typ As Byte) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte
        Do
            If Not Fill(h) Then Return Nothing
            typ = h(0)
            Dim b((h(2) * 256 + h(3)) - 9) As Byte
            If Not Fill(b) Then Return Nothing
            ms.Write(b, 0, b.Length)
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function Fill(b As Byte()) As Boolean
        Dim o = 0
        While o < b.Length
            Dim k = S.Read(b, o, b.Length - o)
            If k <= 0 Then Return False
            o += k
        End While
        Return True
    End Function

    ' Sends the written tokens as one response message.
    Private Sub Send()
        Dim d = Out.ToArray(), o = 0, pk = 1
        Out.SetLength(0)
        Do
            Dim n = Math.Min(PSize - 8, d.Length - o)
            S.Write(New Byte() {4, If(o + n >= d.Length, 1, 0), (n + 8) >> 8, (n + 8) And 255, Id >> 8, Id And 255, pk And 255, 0}, 0, 8)
            S.Write(d, o, n)
            o += n
            pk += 1
        Loop While o < d.Length
    End Sub

    ' Length of ALL_HEADERS before a batch or RPC (TDS 7.2 and later).
    Private Function Hdr(d As Byte()) As Integer
        Return If(V72, BitConverter.ToInt32(d, 0), 0)
    End Function

    Private Function Login(d As Byte()) As Boolean
        Ver = BitConverter.ToUInt32(d, 4)
        V72 = Ver >= &H72000000UI
        PSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(d, 8)))
        Dim po = BitConverter.ToUInt16(d, 44)
        For i = po To po + BitConverter.ToUInt16(d, 46) * 2 - 1  ' password: XOR A5, nibbles swapped
            Dim x = d(i) Xor &HA5
            d(i) = CByte(((x << 4) Or (x >> 4)) And 255)
        Next
        Dim loginText = Function(o As Integer) Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, o), BitConverter.ToUInt16(d, o + 2) * 2)
        Dim db = loginText(68)
        ' When the login names no database, this stub falls back to master, while SQL Server opens
        ' the login's own default database.
        If db = "" Then db = "master"
        Try
            If Not loginText(40).Equals(User, StringComparison.OrdinalIgnoreCase) OrElse loginText(44) <> Pass Then Throw New SqlErr(18456, "Login failed for user '" & loginText(40) & "'.")
            If DbFile(db) Is Nothing Then Throw New SqlErr(4060, "Cannot open database """ & db & """ requested by the login. The login failed.")
        Catch ex As SqlErr
            Fault(ex, 14)
            Done(&HFD, 2, 0, 0)
            Return False
        End Try
        DbName = db
        Env(1, db, "master")
        W.Write(New Byte() {&HE3, 8, 0, 7, 5}) : W.Write(Coll) : W.Write(CByte(0))
        W.Write(CByte(&HAD)) : W.Write(CUShort(50)) : W.Write(CByte(1))
        W.Write(New Byte() {Ver >> 24, (Ver >> 16) And 255, (Ver >> 8) And 255, Ver And 255})
        BVar("Microsoft SQL Server") : W.Write(New Byte() {14, 0, 3, &HE8})
        Env(4, PSize.ToString(), "4096")
        Done(&HFD, 0, 0, 0)
        Return True
    End Function

    Private Sub Rpc(d As Byte())
        Dim p = Hdr(d), n As Integer = BitConverter.ToUInt16(d, p), nm As String, st = 0
        Try
            If n = &HFFFF Then ' by ProcID: 10 is sp_executesql
                ' This stub recognizes only ProcID 10; SQL Server also runs its other fixed
                ' procedure IDs, such as those of sp_prepare and sp_execute.
                nm = If(BitConverter.ToUInt16(d, p + 2) = 10, "sp_executesql", "?")
                p += 4
            Else
                Dim i = 0
                nm = DotName(Tokens(Encoding.Unicode.GetString(d, p + 2, n * 2)), i)
                p += 2 + n * 2
            End If
            p += 2
            Dim args As New List(Of KeyValuePair(Of String, Object))
            ' Parameter status flags are skipped, so output parameters never come back as
            ' RETURNVALUE tokens, and a further RPC after the 0xFF separator is not run, unlike
            ' SQL Server.
            While p < d.Length AndAlso d(p) <> &HFF
                Dim k = Encoding.Unicode.GetString(d, p + 1, d(p) * 2).ToLowerInvariant()
                p += 2 + d(p) * 2
                args.Add(New KeyValuePair(Of String, Object)(k, Val(d, p)))
            End While
            If Kw(nm, "sp_executesql") Then
                Dim v As New Dictionary(Of String, Object)
                For Each a In args.Skip(2)
                    v(a.Key) = a.Value
                Next
                RunAll(Stmts(Tokens(CStr(args(0).Value))), v, &HFF)
                W.Write(CByte(&H79)) : W.Write(0)
            Else
                CallProc(nm, args)
            End If
        Catch ex As Exception
            Fault(ex)
            st = 2
        End Try
        Done(&HFE, st, 0, 0)
    End Sub

    ' A parameter value (TYPE_INFO and data): integers and bits as Long, money, decimal and
    ' float as Double, datetime as stored text, strings; NULL as Nothing.
    Private Function Val(d As Byte(), ByRef p As Integer) As Object
        Dim t = d(p), n = 0, sc = 0
        p += 1
        Select Case t
            Case &H30, &H32 : n = 1
            Case &H34 : n = 2
            Case &H38, &H3A, &H3B, &H7A : n = 4
            Case &H3C, &H3D, &H3E, &H7F : n = 8
            Case &H1F : Return Nothing
            Case &H26, &H68, &H6D, &H6E, &H6F : n = d(p + 1) : p += 2
            Case &H6A, &H6C : sc = d(p + 2) : n = d(p + 3) : p += 4
            Case &HA7, &HAF, &HE7, &HEF
                If BitConverter.ToUInt16(d, p) = &HFFFF Then Throw New SqlErr(8016, "(max) parameters are not supported.")
                n = BitConverter.ToUInt16(d, p + 7)
                p += 9
                If n = &HFFFF Then Return Nothing
                p += n
                Return If(t >= &HE7, Encoding.Unicode, Encoding.GetEncoding(1252)).GetString(d, p - n, n)
            ' Parameter types such as uniqueidentifier, datetime2 or varbinary end here with an
            ' error, though SQL Server accepts them.
            Case Else : Throw New SqlErr(8016, "Unsupported parameter type 0x" & t.ToString("X2") & ".")
        End Select
        If n = 0 Then Return Nothing
        Dim o = p
        p += n
        Select Case t
            Case &H32, &H68 : Return If(d(o) <> 0, 1L, 0L)
            Case &H3B, &H3E, &H6D : Return If(n = 4, BitConverter.ToSingle(d, o), BitConverter.ToDouble(d, o))
            Case &H3C, &H7A, &H6E : Return CDbl(If(n = 4, BitConverter.ToInt32(d, o), (CLng(BitConverter.ToInt32(d, o)) << 32) Or BitConverter.ToUInt32(d, o + 4)) / 10000D)
            Case &H3A, &H3D, &H6F
                If n = 4 Then Return Fmt(New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, o)).AddMinutes(BitConverter.ToUInt16(d, o + 2)))
                Return Fmt(FromTds(BitConverter.ToInt32(d, o), BitConverter.ToInt32(d, o + 4)))
            Case &H6A, &H6C
                Dim b(15) As Byte
                Array.Copy(d, o + 1, b, 0, n - 1)
                Return CDbl(New Decimal(BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4), BitConverter.ToInt32(b, 8), d(o) = 0, sc))
        End Select
        Dim x(7) As Byte
        Array.Copy(d, o, x, 0, n)
        Dim l = BitConverter.ToInt64(x, 0)
        Return If(n < 8 AndAlso n > 1, l << (64 - 8 * n) >> (64 - 8 * n), l)   ' sign of short and int
    End Function

    ' COLMETADATA and ROW tokens of a result set, then its DONE token.
    Private Sub Result(r As Res, tok As Byte)
        If r.Names.Count > 0 Then
            Dim ks = r.Types.Select(Function(ty, i) Kind(ty, r.Rows, i)).ToArray()
            W.Write(CByte(&H81)) : W.Write(CUShort(ks.Length))
            For i = 0 To ks.Length - 1
                ' Every column is announced as nullable whatever its definition, while SQL Server
                ' reports each column's real nullability.
                If V72 Then W.Write(0) Else W.Write(0S)
                W.Write(1S) ' nullable
                Select Case ks(i)
                    ' String columns always go out as nvarchar with one fixed maximum length and
                    ' this collation, whatever length or collation was declared.
                    Case "s" : W.Write(New Byte() {&HE7, &H40, &H1F}) : W.Write(Coll)
                    Case "b" : W.Write(New Byte() {&H68, 1})
                    ' Decimal and numeric columns are sent as money, so Value rounds them to four
                    ' decimal places instead of keeping the declared precision and scale as SQL
                    ' Server does.
                    Case "m" : W.Write(New Byte() {&H6E, 8})
                    Case "t" : W.Write(New Byte() {&H6F, 8})
                    Case "r" : W.Write(New Byte() {&H6D, 4})
                    Case "f" : W.Write(New Byte() {&H6D, 8})
                    Case Else : W.Write(New Byte() {&H26, CByte(ks(i))})
                End Select
                BVar(r.Names(i))
            Next
            For Each row In r.Rows
                W.Write(CByte(&HD1))
                For i = 0 To ks.Length - 1
                    Value(ks(i), row(i))
                Next
            Next
            Done(tok, &H11, &HC1, r.Rows.Count)
        Else
            Done(tok, If(r.Cmd = 0, 1, &H11), r.Cmd, r.Count)
        End If
    End Sub

    ' TDS type of a column: from its declared type (lower case), else from its values.
    Private Shared Function Kind(ty As String, rows As List(Of Object()), i As Integer) As String
        Select Case ty
            Case "int", "integer" : Return "4"
            Case "smallint" : Return "2"
            Case "tinyint" : Return "1"
            Case "bigint" : Return "8"
            Case "bit" : Return "b"
            Case "money", "smallmoney", "decimal", "numeric" : Return "m"
            Case "float" : Return "f"
            Case "float4" : Return "r"
            Case "datetime", "smalldatetime", "date" : Return "t"
        End Select
        Dim vs = rows.Select(Function(x) x(i)).Where(Function(x) x IsNot Nothing)
        If ty.Contains("char") OrElse ty.Contains("text") OrElse vs.Any(Function(x) TypeOf x Is String) Then Return "s"
        If vs.Any(Function(x) TypeOf x Is Double) Then Return "f"
        Return If(vs.Any(Function(x) Math.Abs(CLng(x)) > Integer.MaxValue), "8", "4")
    End Function

    Private Sub Value(k As String, x As Object)
        If x Is Nothing Then
            If k = "s" Then W.Write(&HFFFFUS) Else W.Write(CByte(0))
            Return
        End If
        Select Case k
            Case "s"
                Dim b = Encoding.Unicode.GetBytes(Convert.ToString(x))
                W.Write(CUShort(b.Length)) : W.Write(b)
            Case "b" : W.Write(CByte(1)) : W.Write(CByte(If(Convert.ToInt64(x) <> 0, 1, 0)))
            Case "r" : W.Write(CByte(4)) : W.Write(Convert.ToSingle(x))
            Case "f" : W.Write(CByte(8)) : W.Write(Convert.ToDouble(x))
            Case "m"
                Dim m = CLng(Math.Round(Convert.ToDecimal(x) * 10000D))
                W.Write(CByte(8)) : W.Write(CInt(m >> 32)) : W.Write(CUInt(m And &HFFFFFFFFL))
            Case "t"
                Dim d = ToTds(Date.Parse(CStr(x), CultureInfo.InvariantCulture))
                W.Write(CByte(8)) : W.Write(d.Item1) : W.Write(d.Item2)
            Case Else
                W.Write(CByte(k)) : W.Write(BitConverter.GetBytes(Convert.ToInt64(x)), 0, CInt(k))
        End Select
    End Sub

    ' ERROR token; the caller ends with a DONE that carries the error flag.
    Private Sub Fault(ex As Exception, Optional cls As Byte = 16)
        Dim e = TryCast(ex, SqlErr), m = ex.Message
        W.Write(CByte(&HAA)) : W.Write(CUShort(m.Length * 2 + If(V72, 14, 12)))
        W.Write(If(e Is Nothing, 50000, e.Number)) : W.Write(CByte(1)) : W.Write(cls)
        W.Write(CUShort(m.Length)) : W.Write(Encoding.Unicode.GetBytes(m)) : BVar("") : BVar("")
        If V72 Then W.Write(1) Else W.Write(1S)
    End Sub

    ' DONE (FD), DONEPROC (FE) or DONEINPROC (FF): status 1 more, 2 error, 10 count, 20 attention.
    Private Sub Done(tok As Byte, st As Integer, cmd As Integer, n As Long)
        W.Write(tok) : W.Write(CUShort(st)) : W.Write(CUShort(cmd))
        If V72 Then W.Write(n) Else W.Write(CInt(n))
    End Sub

    ' A transaction manager request: begin (5), commit (7) or roll back (8) the session's
    ' transaction on its database file; the answer names it by the session id.
    Private InTx As Boolean
    Private Sub Tm(k As Integer)
        Dim st = 0
        Try
            Using cmd = Cn.CreateCommand()
                ' Any request type other than begin and commit, such as a save or a promote, runs
                ' here as a rollback, while SQL Server handles each kind separately.
                cmd.CommandText = If(k = 5, "BEGIN", If(k = 7, "COMMIT", "ROLLBACK"))
                cmd.ExecuteNonQuery()
            End Using
            InTx = (k = 5)
            W.Write(CByte(&HE3)) : W.Write(CUShort(11)) : W.Write(CByte(If(k = 5, 8, k + 2)))
            If k = 5 Then W.Write(CByte(8)) : W.Write(CLng(Id)) : W.Write(CByte(0)) Else W.Write(CByte(0)) : W.Write(CByte(8)) : W.Write(CLng(Id))
        Catch ex As Exception
            Fault(ex)
            st = 2
        End Try
        Done(&HFD, st, 0, 0)
    End Sub

    Private Sub Env(ty As Byte, nv As String, ov As String)
        W.Write(CByte(&HE3)) : W.Write(CUShort(3 + 2 * (nv.Length + ov.Length))) : W.Write(ty)
        BVar(nv) : BVar(ov)
    End Sub

    Private Sub BVar(s As String)
        W.Write(CByte(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub
End Class

' A statement's outcome: result columns (names, declared types) and rows, or rows affected.
Class Res
    Public Names As New List(Of String), Types As New List(Of String), Rows As New List(Of Object())
    Public Count As Integer, Cmd As Integer
End Class
