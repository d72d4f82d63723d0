' Stand-in for SQL Server: one client session in TDS 7.4, its T-SQL run on SQLite.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Public Class Session
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private ReadOnly Db As SqliteConnection
    Private ReadOnly Output As New MemoryStream
    Private ReadOnly W As New BinaryWriter(Output)
    Private Net As Stream
    Private PacketSize As Integer = 4096
    Private InTran As Boolean
    Private TranId As Long

    Public Sub New(file As String)
        Db = New SqliteConnection("Data Source=" & file & ";Pooling=False")
        Db.Open()
        ' Only a two-argument CHARINDEX is registered, so a call with a start position fails here,
        ' although SQL Server accepts that third argument.
        Db.CreateFunction(Of Object, Object, Object)("CHARINDEX", Function(n, h) If(n Is Nothing OrElse h Is Nothing OrElse IsDBNull(n) OrElse IsDBNull(h), DBNull.Value, If(CStr(n) = "", 0L, CStr(h).IndexOf(CStr(n), StringComparison.OrdinalIgnoreCase) + 1L)))
    End Sub

    Public Shared Function NoParams() As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    End Function

    Public Sub Close()
        Db.Close()
    End Sub

    Public Sub Serve(client As TcpClient)
        Net = client.GetStream()
        Try
            Do
                Dim type, status As Integer
                Dim m = ReadMessage(type, status)
                If m Is Nothing Then Exit Do
                If (status And &H18) = 8 AndAlso InTran Then NonQuery("ROLLBACK") : InTran = False
                Select Case type
                    Case &H12 : Prelogin()
                    Case &H10 : Login(m)
                    Case 1 : Batch(Encoding.Unicode.GetString(m, Skip(m), m.Length - Skip(m)))
                    Case 3 : Rpc(m)
                    Case &HE : Tran(m)
                    Case 6 : Done(&HFD, &H20, 0, 0)
                End Select
                Send()
            Loop
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        Finally
            client.Close()
            Db.Close()
        End Try
    End Sub

    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim body As New MemoryStream
        Do
            Dim h = ReadBytes(8)
            If h Is Nothing Then Return Nothing
            If body.Length = 0 Then status = h(1)
            type = h(0)
            Dim b = ReadBytes(h(2) * 256 + h(3) - 8)
            If b Is Nothing Then Return Nothing
            body.Write(b, 0, b.Length)
            If (h(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadBytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim k = Net.Read(b, got, n - got)
            If k = 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Private Sub Send()
        Dim data = Output.ToArray(), pos = 0, id = 1
        Output.SetLength(0)
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim h As Byte() = {4, If(pos + n = data.Length, 1, 0), (n + 8) >> 8, (n + 8) And 255, 0, 0, id And 255, 0}
            Net.Write(h, 0, 8)
            Net.Write(data, pos, n)
            pos += n : id += 1
        Loop While pos < data.Length
    End Sub

    Private Shared Function Skip(m As Byte()) As Integer
        Return BitConverter.ToInt32(m, 0)
    End Function

    Private Sub Prelogin()
        ' VERSION and ENCRYPTION (2: not supported), then the terminator.
        W.Write(New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 11, 0, 0, 0, 0, 0, 2})
    End Sub

    Private Sub Login(m As Byte())
        PacketSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
        ' The database name is only echoed back in the reply, and every session works on the file
        ' given at start-up. SQL Server switches to the database the client names.
        Dim dbName = Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, 68), BitConverter.ToUInt16(m, 70) * 2)
        Env(1, dbName, dbName)
        W.Write(CByte(&HE3)) : W.Write(CUShort(8)) : W.Write(CByte(7)) : W.Write(CByte(5)) : W.Write(Collation) : W.Write(CByte(0))
        Dim prog = "SQLite stand-in"
        W.Write(CByte(&HAD)) : W.Write(CUShort(10 + prog.Length * 2)) : W.Write(CByte(1))
        W.Write(New Byte() {&H74, 0, 0, 4}) : BVar(prog) : W.Write(New Byte() {11, 0, 0, 0})
        Env(4, PacketSize.ToString, PacketSize.ToString)
        Done(&HFD, 0, 0, 0)
    End Sub

    Private Sub Env(type As Byte, newValue As String, oldValue As String)
        W.Write(CByte(&HE3)) : W.Write(CUShort(3 + (newValue.Length + oldValue.Length) * 2)) : W.Write(type)
        BVar(newValue) : BVar(oldValue)
    End Sub

    Private Sub BVar(s As String)
        s = Left(s, 128)
        W.Write(CByte(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub Done(token As Byte, status As Integer, cmd As Integer, count As Long)
        W.Write(token) : W.Write(CUShort(status)) : W.Write(CUShort(cmd)) : W.Write(count)
    End Sub

    Private Sub [Error](ex As Exception)
        ' Every error goes out with the same fixed fields apart from its message, while SQL Server
        ' sends each error's own number.
        Dim msg = Left(ex.Message, 4000)
        W.Write(CByte(&HAA)) : W.Write(CUShort(14 + msg.Length * 2))
        W.Write(50000) : W.Write(CByte(1)) : W.Write(CByte(16))
        W.Write(CUShort(msg.Length)) : W.Write(Encoding.Unicode.GetBytes(msg))
        BVar("") : BVar("") : W.Write(0)
    End Sub

    Private Sub Batch(sql As String)
        Dim status = 0
        Try
            Exec(sql, NoParams(), &HFD)
        Catch ex As Exception
            [Error](ex) : status = 2
        End Try
        Done(&HFD, status, 0, 0)
    End Sub

    Private Sub Rpc(m As Byte())
        Dim p = Skip(m), name As String = Nothing
        Dim n As Integer = BitConverter.ToUInt16(m, p)
        If n = &HFFFF Then p += 4 Else name = Encoding.Unicode.GetString(m, p + 2, n * 2) : p += 2 + n * 2
        p += 2
        Dim args As New List(Of KeyValuePair(Of String, Object))
        While p < m.Length
            Dim pname = Encoding.Unicode.GetString(m, p + 1, m(p) * 2)
            p += 2 + m(p) * 2
            args.Add(New KeyValuePair(Of String, Object)(pname, Value(m, p)))
        End While
        Dim status = 0
        Try
            If name Is Nothing OrElse name.ToLower = "sp_executesql" Then
                Dim pars = NoParams()
                For Each a In args.Skip(2)
                    pars(a.Key) = a.Value
                Next
                Exec(CStr(args(0).Value), pars, &HFF)
            Else
                CallProc(name, args)
            End If
            W.Write(CByte(&H79)) : W.Write(0)
        Catch ex As Exception
            [Error](ex) : status = 2
        End Try
        Done(&HFE, status, 0, 0)
    End Sub

    ' One RPC parameter value of the types SqlClient sends: integers, bit, float, datetime, decimal, text.
    Private Shared Function Value(m As Byte(), ByRef p As Integer) As Object
        Dim t = m(p), n As Integer, at As Integer
        p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6F
                n = m(p + 1) : at = p + 2 : p = at + n
                If n = 0 Then Return DBNull.Value
                If t = &H6D Then Return If(n = 4, CDbl(BitConverter.ToSingle(m, at)), BitConverter.ToDouble(m, at))
                If t = &H6F Then
                    Dim d = If(n = 4, New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, at)).AddMinutes(BitConverter.ToUInt16(m, at + 2)),
                        New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(m, at)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, at + 4) * 10 / 3)))
                    Return d.ToString(If(d.TimeOfDay.Ticks = 0, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), CultureInfo.InvariantCulture)
                End If
                Return If(n = 1, CLng(m(at)), If(n = 2, CLng(BitConverter.ToInt16(m, at)), If(n = 4, CLng(BitConverter.ToInt32(m, at)), BitConverter.ToInt64(m, at))))
            Case &H6A, &H6C
                Dim scale = m(p + 2)
                n = m(p + 3) : at = p + 4 : p = at + n
                If n = 0 Then Return DBNull.Value
                Dim v As Double = 0
                For i = n - 1 To 1 Step -1
                    v = v * 256 + m(at + i)
                Next
                Return If(m(at) = 0, -1, 1) * v / 10 ^ scale
            Case &HE7, &HEF, &HA7, &HAF, &H63, &H23
                Dim enc = If(t = &HE7 OrElse t = &HEF OrElse t = &H63, Encoding.Unicode, Encoding.Latin1)
                If t = &H63 OrElse t = &H23 Then
                    n = BitConverter.ToInt32(m, p + 9) : p += 13
                    If n = -1 Then Return DBNull.Value
                ElseIf BitConverter.ToUInt16(m, p) = &HFFFF Then
                    p += 7
                    If BitConverter.ToInt64(m, p) = -1 Then p += 8 : Return DBNull.Value
                    p += 8
                    Dim buf As New MemoryStream
                    Do
                        n = BitConverter.ToInt32(m, p) : p += 4
                        If n = 0 Then Return enc.GetString(buf.ToArray())
                        buf.Write(m, p, n) : p += n
                    Loop
                Else
                    n = BitConverter.ToUInt16(m, p + 7) : p += 9
                    If n = &HFFFF Then Return DBNull.Value
                End If
                p += n
                Return enc.GetString(m, p - n, n)
        End Select
        Throw New NotSupportedException("Parameter type 0x" & Hex(t) & " is not supported.")
    End Function

    Private Sub Tran(m As Byte())
        Dim status = 0, desc = BitConverter.GetBytes(TranId)
        Try
            Select Case BitConverter.ToUInt16(m, Skip(m))
                Case 5
                    NonQuery("BEGIN IMMEDIATE") : InTran = True
                    TranId += 1 : desc = BitConverter.GetBytes(TranId)
                    TranEnv(8, desc, {})
                Case 7
                    NonQuery("COMMIT") : InTran = False : TranEnv(9, {}, desc)
                Case 8
                    If InTran Then NonQuery("ROLLBACK")
                    InTran = False : TranEnv(10, {}, desc)
            End Select
        Catch ex As Exception
            [Error](ex) : status = 2
        End Try
        Done(&HFD, status, 0, 0)
    End Sub

    Private Sub TranEnv(type As Byte, newValue As Byte(), oldValue As Byte())
        W.Write(CByte(&HE3)) : W.Write(CUShort(3 + newValue.Length + oldValue.Length)) : W.Write(type)
        W.Write(CByte(newValue.Length)) : W.Write(newValue) : W.Write(CByte(oldValue.Length)) : W.Write(oldValue)
    End Sub

    ''' <summary>
    ''' Only these three rewrites are made. For example, CONVERT(VARCHAR(10), d, 103) becomes
    ''' strftime('%d/%m/%Y',d). Any other T-SQL reaches SQLite unchanged, so syntax SQLite lacks,
    ''' such as SELECT TOP, fails here where SQL Server accepts it.
    ''' </summary>
    Private Shared Function Translate(sql As String) As String
        sql = Regex.Replace(sql, "CONVERT\s*\(\s*N?VARCHAR\s*\(\s*\d+\s*\)\s*,\s*([^,()]+?)\s*,\s*103\s*\)", "strftime('%d/%m/%Y',$1)", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "GETDATE\s*\(\s*\)", "datetime('now','localtime')", RegexOptions.IgnoreCase)
        Return Regex.Replace(sql, "(?<![\w'])N'", "'")
    End Function

    ' Runs a batch; CREATE PROCEDURE keeps the procedure in the database file, EXEC runs one.
    Public Sub Exec(sql As String, pars As Dictionary(Of String, Object), doneToken As Byte)
        sql = Translate(sql)
        Dim m = Regex.Match(sql, "^\s*CREATE\s+PROC(?:EDURE)?\s+(?:dbo\.)?\[?(\w+)\]?(.*?)\bAS\b(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If m.Success Then
            Dim def = NoParams()
            def("@n") = m.Groups(1).Value
            def("@p") = String.Join(",", Regex.Matches(m.Groups(2).Value, "@\w+").Select(Function(x) x.Value))
            def("@b") = m.Groups(3).Value
            ' INSERT OR REPLACE lets a second CREATE PROCEDURE with the same name, compared
            ' without case, overwrite the first. SQL Server refuses to create a procedure that
            ' already exists.
            Run("INSERT OR REPLACE INTO _PROCEDURES VALUES (@n, @p, @b)", def, doneToken)
            Return
        End If
        m = Regex.Match(sql, "^\s*EXEC(?:UTE)?\s+([\w.\[\]]+)(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If m.Success Then
            Dim args As New List(Of KeyValuePair(Of String, Object))
            ' Only named arguments written as @name = value are read, and positional arguments are
            ' ignored. SQL Server binds positional arguments in declared order.
            For Each a As Match In Regex.Matches(m.Groups(2).Value, "(@\w+)\s*=\s*('(?:[^']|'')*'|[^,]+)")
                args.Add(New KeyValuePair(Of String, Object)(a.Groups(1).Value, Command("SELECT " & a.Groups(2).Value, pars).ExecuteScalar()))
            Next
            CallProc(m.Groups(1).Value, args)
            W.Write(CByte(&H79)) : W.Write(0)
            Done(&HFE, 1, 0, 0)
            Return
        End If
        Run(sql, pars, doneToken)
    End Sub

    Private Sub CallProc(name As String, args As List(Of KeyValuePair(Of String, Object)))
        name = Regex.Replace(name, "^.*\.", "").Trim("["c, "]"c)
        Dim key = NoParams()
        key("@n") = name
        Dim params As String, body As String
        Using r = Command("SELECT PARAMS, BODY FROM _PROCEDURES WHERE NAME = @n", key).ExecuteReader()
            If Not r.Read() Then Throw New Exception("Could not find stored procedure '" & name & "'.")
            params = r.GetString(0) : body = r.GetString(1)
        End Using
        Dim pars = NoParams(), given As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        ' Only parameter names were stored, so each declared parameter starts as NULL. A missing
        ' argument therefore runs as NULL and declared defaults are lost, while SQL Server uses
        ' the default or raises an error when a parameter without one is missing.
        For Each p In params.Split(","c).Where(Function(x) x <> "")
            pars(p) = DBNull.Value
        Next
        For Each a In args
            If Not pars.ContainsKey(a.Key) Then Throw New Exception(a.Key & " is not a parameter for procedure " & name & ".")
            If Not given.Add(a.Key) Then Throw New Exception("Parameter '" & a.Key & "' was supplied multiple times.")
            pars(a.Key) = a.Value
        Next
        Run(body, pars, &HFF)
    End Sub

    Private Function Command(sql As String, pars As Dictionary(Of String, Object)) As SqliteCommand
        Dim c = Db.CreateCommand()
        c.CommandText = sql
        For Each name In Regex.Matches(sql, "@\w+").Select(Function(x) x.Value).Distinct()
            If pars.ContainsKey(name) Then c.Parameters.AddWithValue(name, If(pars(name), DBNull.Value))
        Next
        Return c
    End Function

    Public Sub NonQuery(sql As String)
        Command(sql, NoParams()).ExecuteNonQuery()
    End Sub

    Private Sub Run(sql As String, pars As Dictionary(Of String, Object), doneToken As Byte)
        Using r = Command(sql, pars).ExecuteReader()
            Do
                If r.FieldCount > 0 Then Result(r, doneToken)
            Loop While r.NextResult()
            If r.RecordsAffected >= 0 Then Done(doneToken, &H11, 0, r.RecordsAffected)
        End Using
    End Sub

    ' Column kinds: 0 nvarchar, 1 float, 4 int, 8 bigint; from the declared type and the values.
    Private Sub Result(r As SqliteDataReader, doneToken As Byte)
        Dim n = r.FieldCount, decl(n - 1) As String, kinds(n - 1) As Integer, rows As New List(Of Object())
        For i = 0 To n - 1
            Try
                decl(i) = r.GetDataTypeName(i).ToUpperInvariant()
            Catch
                decl(i) = ""
            End Try
        Next
        While r.Read()
            Dim v(n - 1) As Object
            r.GetValues(v)
            rows.Add(v)
        End While
        W.Write(CByte(&H81)) : W.Write(CUShort(n))
        For i = 0 To n - 1
            kinds(i) = Kind(decl(i), rows, i)
            W.Write(0) : W.Write(CUShort(1))
            Select Case kinds(i)
                Case 0 : W.Write(CByte(&HE7)) : W.Write(CUShort(8000)) : W.Write(Collation)
                Case 1 : W.Write(CByte(&H6D)) : W.Write(CByte(8))
                Case Else : W.Write(CByte(&H26)) : W.Write(CByte(kinds(i)))
            End Select
            BVar(r.GetName(i))
        Next
        For Each v In rows
            W.Write(CByte(&HD1))
            For i = 0 To n - 1
                If IsDBNull(v(i)) Then
                    If kinds(i) = 0 Then W.Write(&HFFFFUS) Else W.Write(CByte(0))
                    Continue For
                End If
                Select Case kinds(i)
                    Case 0
                        Dim b = Encoding.Unicode.GetBytes(Convert.ToString(v(i), CultureInfo.InvariantCulture))
                        W.Write(CUShort(b.Length)) : W.Write(b)
                    Case 1 : W.Write(CByte(8)) : W.Write(CDbl(v(i)))
                    Case 4 : W.Write(CByte(4)) : W.Write(CInt(v(i)))
                    Case 8 : W.Write(CByte(8)) : W.Write(CLng(v(i)))
                End Select
            Next
        Next
        Done(doneToken, &H11, &HC1, rows.Count)
    End Sub

    Private Shared Function Kind(decl As String, rows As List(Of Object()), i As Integer) As Integer
        ' Decimal and money columns go out as float, and dates held as text go out as nvarchar.
        ' SQL Server keeps their decimal, money and datetime types.
        Dim k = If(decl.Contains("INT"), 8, If(Regex.IsMatch(decl, "REAL|FLOA|DOUB|DEC|NUM|MONEY"), 1, -1))
        For Each v In rows
            If TypeOf v(i) Is String OrElse TypeOf v(i) Is Byte() Then Return 0
            If TypeOf v(i) Is Double Then k = 1
            If TypeOf v(i) Is Long AndAlso k = -1 Then k = 8
        Next
        If k = 8 AndAlso rows.All(Function(v) Not TypeOf v(i) Is Long OrElse Math.Abs(CLng(v(i))) <= Integer.MaxValue) Then k = 4
        Return Math.Max(k, 0)
    End Function
End Class
