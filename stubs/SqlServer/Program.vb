' Stand-in for SQL Server: command line, start-up scripts and the TCP listener.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Dim port = 14330, db = "soldevo.db", inits As New List(Of String)
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--db" : db = args(i + 1)
                Case "--init" : inits.Add(args(i + 1))
            End Select
        Next
        Dim boot As New Session(db)
        Try
            boot.NonQuery("CREATE TABLE IF NOT EXISTS _PROCEDURES (NAME TEXT PRIMARY KEY COLLATE NOCASE, PARAMS TEXT, BODY TEXT)")
            For Each f In inits
                ' Scripts are cut into batches at lines holding only GO, as sqlcmd does. SQL
                ' Server itself rejects GO inside a batch.
                For Each b In Regex.Split(File.ReadAllText(f), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    If b.Trim <> "" Then boot.Exec(b, Session.NoParams(), &HFD)
                Next
            Next
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        Finally
            boot.Close()
        End Try
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Call New Session(db).Serve(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Function
End Module
