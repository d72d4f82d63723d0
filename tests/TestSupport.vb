' Shared set-up of the tests: the SQL Server stand-in on the port that CFG_MULTISERVER.INI names,
' with a fresh database from db/schema.sql and the rows of seed.sql, and the answering of the
' modal windows (message boxes, dialogs, previews) that the program's handlers open.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("Program", DisableParallelization:=True)>
Public Class ProgramCollection
    Implements ICollectionFixture(Of StandInServer)
End Class

Public Class StandInServer
    Implements IDisposable

    Public Shared ReadOnly Root As String = FindRoot()
    Private ReadOnly Server As Process
    Private ReadOnly DbFile As String = Path.Combine(Path.GetTempPath(), "soldevo-tests-" & Guid.NewGuid.ToString("N") & ".db")

    ''' <summary>The path Form1 reads, from the test's output folder (MONO_IOMAP=all).</summary>
    Public Const IniPath As String = ".\CFG_MULTISERVER.INI"

    Public Sub New()
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        ConfigLoader(IniPath)
        Dim Port As String = CStr(CFDataSource).Split(","c)(1)
        Dim Dll As String = Directory.GetFiles(Path.Combine(Root, "stubs", "SqlServer", "bin"), "SqlServer.dll", SearchOption.AllDirectories)(0)
        Dim Info As New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --db ""{2}"" --init ""{3}""", Dll, Port, DbFile, Path.Combine(Root, "db", "schema.sql")))
        Info.UseShellExecute = False
        Info.RedirectStandardOutput = True
        Server = Process.Start(Info)
        Dim Line As String
        Do
            Line = Server.StandardOutput.ReadLine()
            If Line Is Nothing Then Throw New Exception("the SQL Server stand-in did not start")
        Loop Until Line.Contains("listening")
    End Sub

    Private Shared Function FindRoot() As String
        Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(Dir, "db", "schema.sql"))
            Dir = Path.GetDirectoryName(Dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Dir
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
        File.Delete(DbFile)
    End Sub
End Class

''' <summary>Base of the tests that run the program against the stand-in: each starts from seed.sql.</summary>
<Collection("Program")>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly Opened As New List(Of Form)

    Protected Sub New()
        ConfigLoader(StandInServer.IniPath)
        Sql(File.ReadAllText(Path.Combine(StandInServer.Root, "tests", "seed.sql")))
    End Sub

    ''' <summary>Runs SQL on the stand-in; with a result, returns its first column of the first row.</summary>
    Protected Shared Function Sql(ByVal Text As String, ParamArray Values() As Object) As Object
        Using Conn As New SqlConnection(GetSqlConnString())
            Conn.Open()
            Dim Cmd As SqlCommand = Conn.CreateCommand
            Cmd.CommandText = Text
            For i As Integer = 0 To Values.Length - 1
                Cmd.Parameters.AddWithValue("@p" & i, IIf(Values(i) Is Nothing, DBNull.Value, Values(i)))
            Next
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Creates a form of the program and shows it, so that its Load handler runs.</summary>
    Protected Function Open(Of T As {Form, New})() As T
        Dim F As New T
        Opened.Add(F)
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    ''' <summary>Logs in through Form1_Load as the program does, answering the login as User.</summary>
    Protected Function OpenMain(ByVal User As String) As Form1
        Using Modals As New ModalAnswers(Sub(F As Form) Login(F, User, "pw"))
            Return Open(Of Form1)()
        End Using
    End Function

    Protected Shared Sub Login(ByVal F As Form, ByVal User As String, ByVal Password As String)
        If TypeOf F Is LoginForm Then
            Dim L As LoginForm = CType(F, LoginForm)
            L.TbxUser.Text = User
            L.TbxPassword.Text = Password
            L.BtnOK.PerformClick()
        End If
    End Sub

    ''' <summary>Calls a handler or private member of the program by name.</summary>
    Protected Shared Function Run(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Dim M As MethodInfo = Target.GetType.GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If Args.Length = 0 AndAlso M.GetParameters.Length = 2 Then Args = New Object() {Target, EventArgs.Empty}
        Try
            Return M.Invoke(Target, Args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Protected Shared Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Target)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Opened
            F.Dispose()
        Next
    End Sub
End Class

''' <summary>
''' While in use, answers each modal window the handlers open: a message box with Reply (its text
''' is kept in Texts), any other window through Answer or else by closing it.
''' </summary>
Public Class ModalAnswers
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public ReadOnly Windows As New List(Of Form)
    Private ReadOnly Answer As Action(Of Form)
    Private ReadOnly Reply As DialogResult
    Private WithEvents Clock As New Timer With {.Interval = 20}

    Public Sub New(Optional ByVal Answer As Action(Of Form) = Nothing, Optional ByVal Reply As DialogResult = DialogResult.OK)
        Me.Answer = Answer
        Me.Reply = Reply
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToArray
            If Not F.Modal OrElse Windows.Contains(F) Then Continue For
            Windows.Add(F)
            Dim Text As FieldInfo = F.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If Text IsNot Nothing Then
                Texts.Add(CStr(Text.GetValue(F)))
                F.DialogResult = Reply
            ElseIf Answer IsNot Nothing Then
                Answer(F)
            Else
                F.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class
