''' <summary>
''' Lists the DATABASE_nn sections of the INI file by their DESCRIPTION and sets the CF values of
''' Configuration from the one chosen. An empty FilteredServerList lists every section from 1 to
''' GENERAL/DATABASE_COUNT.
''' </summary>
Public Class SelectServerForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form loads, since Load opens it; a missing file makes every lookup
    ''' return its default.
    ''' </summary>
    Public inipath As String
    ''' <summary>
    ''' Section numbers to offer; each item must convert to Integer, as Load and BtnOK_Click read
    ''' them that way.
    ''' </summary>
    Public FilteredServerList As New ArrayList

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LstServer As System.Windows.Forms.ListBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.LstServer = New System.Windows.Forms.ListBox
        Me.BtnOK = New System.Windows.Forms.Button
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Size = New System.Drawing.Size(260, 20)
        Me.Label1.Text = "เลือกเซิร์ฟเวอร์ที่ต้องการเชื่อมต่อ"
        Me.LstServer.Location = New System.Drawing.Point(12, 32)
        Me.LstServer.Size = New System.Drawing.Size(260, 108)
        Me.BtnOK.Location = New System.Drawing.Point(197, 148)
        Me.BtnOK.Size = New System.Drawing.Size(75, 24)
        Me.BtnOK.Text = "ตกลง"
        Me.AcceptButton = Me.BtnOK
        Me.ClientSize = New System.Drawing.Size(284, 184)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.LstServer, Me.BtnOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "เลือกเซิร์ฟเวอร์"
    End Sub

#End Region

    ''' <summary>
    ''' Servers(i) holds the section number for LstServer item i; BtnOK_Click relies on this
    ''' one-to-one order.
    ''' </summary>
    Private Servers As New ArrayList
    Private Objini As IniFile

    Private Sub SelectServerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Objini = New IniFile(inipath)
        Servers.Clear()
        LstServer.Items.Clear()
        If FilteredServerList.Count > 0 Then
            Servers.AddRange(FilteredServerList)
        Else
            ' With no DATABASE_COUNT key, the default lists sections 1 to 5; a value Val cannot
            ' read gives 0, and then no section is listed.
            For i As Integer = 1 To Val(Objini.GetString("GENERAL", "DATABASE_COUNT", "5"))
                Servers.Add(i)
            Next
        End If
        For Each Number As Integer In Servers
            ' Numbers are padded to two digits, so 3 reads section DATABASE_03; a section without
            ' DESCRIPTION shows as a blank entry.
            LstServer.Items.Add(Objini.GetString("DATABASE_" & Number.ToString("00"), "DESCRIPTION", ""))
        Next
        If LstServer.Items.Count > 0 Then LstServer.SelectedIndex = 0
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click, LstServer.DoubleClick
        ' With nothing selected, no value is set and the form stays open.
        If LstServer.SelectedIndex < 0 Then Exit Sub
        Dim Section As String = "DATABASE_" & CInt(Servers(LstServer.SelectedIndex)).ToString("00")
        CFDescription = Objini.GetString(Section, "DESCRIPTION", "")
        CFDataSource = Objini.GetString(Section, "DATASOURCE", "DBSERVER01")
        CFDatabase = Objini.GetString(Section, "DATABASE_ACCOUNT", "CS_ACCOUNT")
        CFUser = Objini.GetString(Section, "SQLUSER", "sa")
        CFPasswd = Objini.GetString(Section, "SQLPASSWD", "<password>")
        Me.Close()
    End Sub

End Class
