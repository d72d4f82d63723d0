Imports System.Data.SqlClient

''' <summary>
''' Asks for the user and password and checks them against SOLDEVO_USER on the chosen server. A
''' match fills the login values of Configuration and sets AuthenStatus.
''' </summary>
Public Class LoginForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbxUser As System.Windows.Forms.TextBox
    Friend WithEvents TbxPassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TbxUser = New System.Windows.Forms.TextBox
        Me.TbxPassword = New System.Windows.Forms.TextBox
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.Label1.Location = New System.Drawing.Point(16, 19)
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "ชื่อผู้ใช้"
        Me.Label2.Location = New System.Drawing.Point(16, 51)
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.Text = "รหัสผ่าน"
        Me.TbxUser.Location = New System.Drawing.Point(104, 16)
        Me.TbxUser.Size = New System.Drawing.Size(160, 20)
        Me.TbxPassword.Location = New System.Drawing.Point(104, 48)
        Me.TbxPassword.Size = New System.Drawing.Size(160, 20)
        Me.TbxPassword.PasswordChar = "*"c
        Me.BtnOK.Location = New System.Drawing.Point(104, 84)
        Me.BtnOK.Size = New System.Drawing.Size(75, 24)
        Me.BtnOK.Text = "ตกลง"
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(189, 84)
        Me.BtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.BtnCancel.Text = "ยกเลิก"
        Me.AcceptButton = Me.BtnOK
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(284, 124)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.TbxUser, Me.TbxPassword, Me.BtnOK, Me.BtnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "เข้าสู่ระบบ"
    End Sub

#End Region

    ''' <summary>
    ''' Looks up one SOLDEVO_USER row by user ID and password through query parameters. On a match
    ''' it fills the login values, sets AuthenStatus and closes the form. With no match it only
    ''' clears the password box, so the user can try again.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Dim sqlconn As New SqlConnection(GetSqlConnString())
        Try
            sqlconn.Open()
            Dim comm As SqlCommand = sqlconn.CreateCommand
            comm.CommandText = "SELECT USER_ID, USER_NAME, USER_LEVEL, MANAGER_FLAG, ACCOUNT_FLAG, DEPARTMENT_ID FROM SOLDEVO_USER" _
            & " WHERE USER_ID = @USER_ID AND PASSWORD = @PASSWORD"
            ' The user ID is trimmed but the password is sent as typed, so leading or trailing
            ' spaces in the password count.
            comm.Parameters.AddWithValue("@USER_ID", TbxUser.Text.Trim)
            comm.Parameters.AddWithValue("@PASSWORD", TbxPassword.Text)
            Dim reader As SqlDataReader = comm.ExecuteReader
            If reader.Read Then
                LoginUser = reader("USER_ID").ToString
                LoginName = reader("USER_NAME").ToString
                LoginLevel = reader("USER_LEVEL").ToString
                ' Any flag other than "*", NULL included, is stored as an empty string.
                ManagerFlag = IIf(reader("MANAGER_FLAG").ToString = "*", "*", "")
                AccountFlag = IIf(reader("ACCOUNT_FLAG").ToString = "*", "*", "")
                Department = reader("DEPARTMENT_ID").ToString
                AuthenStatus = True
                ' Closing a form shown with ShowDialog this way leaves DialogResult as Cancel, so
                ' callers learn of success only from AuthenStatus.
                Me.Close()
            Else
                MsgBox("ชื่อผู้ใช้หรือรหัสผ่านไม่ถูกต้อง")
                TbxPassword.Text = ""
                TbxPassword.Focus()
            End If
        Catch ex As Exception
            ' A failed connection or query shows the error and leaves the form open with
            ' AuthenStatus unchanged.
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

End Class
