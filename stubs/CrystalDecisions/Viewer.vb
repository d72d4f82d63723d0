' Stand-in for the Crystal Reports viewer: shows a report's title, parameter values and rows in a read-only grid.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Control

        Private _source As Object
        Private ReadOnly _label As New Label With {.Dock = DockStyle.Top, .AutoSize = True}
        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

        Public Property ActiveViewIndex() As Integer
        ''' <summary>
        ''' These three settings are stored but ignored here; the Crystal Reports viewer uses them
        ''' to show or hide its group tree, toolbar and refresh button.
        ''' </summary>
        Public Property DisplayGroupTree() As Boolean = True
        Public Property DisplayToolbar() As Boolean = True
        Public Property ShowRefreshButton() As Boolean = True
        Public Property ParameterFieldInfo() As ParameterFields
        Public ReadOnly Property LogOnInfo() As New List(Of TableLogOnInfo)

        Public Sub New()
            Controls.Add(_grid)
            Controls.Add(_label)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                LogOnInfo.Clear()
                If value IsNot Nothing Then LogOnInfo.Add(New TableLogOnInfo)
                ShowReport()
            End Set
        End Property

        Public Overrides Sub Refresh()
            ShowReport()
            MyBase.Refresh()
        End Sub

        Private Sub ShowReport()
            Dim report As ReportDocument = TryCast(_source, ReportDocument)
            _grid.DataSource = Nothing
            _label.ForeColor = ForeColor
            _label.Text = ""
            If report Is Nothing Then Return
            Try
                report.Load()
                _label.Text = report.Title
                Dim command As New SqlCommand(Regex.Replace(report.Sql, "\{\?(\w+)\}", "@$1"))
                For Each field As IParameterField In report.DataDefinition.ParameterFields
                    Dim name As String = field.ParameterFieldName
                    Dim given As ParameterField = Nothing
                    If ParameterFieldInfo IsNot Nothing Then given = ParameterFieldInfo.Find(Function(p) String.Equals(p.ParameterFieldName, name, StringComparison.OrdinalIgnoreCase) AndAlso p.CurrentValues.Count > 0)
                    ' A parameter with no value ends the report with a red message here, where the
                    ' Crystal Reports viewer would prompt the user for it.
                    If given Is Nothing Then Throw New ArgumentException("ไม่ได้ระบุค่าพารามิเตอร์ " & name)
                    Dim value As Object = given.CurrentValues(0).Value
                    _label.Text &= vbCrLf & name & ": " & CStr(value)
                    command.Parameters.AddWithValue("@" & name, If(value, DBNull.Value))
                Next
                If report.DataSource IsNot Nothing Then
                    _grid.DataSource = report.DataSource.Tables(Math.Max(0, report.DataSource.Tables.IndexOf(report.TableName)))
                ElseIf report.Sql <> "" Then
                    Dim info As ConnectionInfo = LogOnInfo(0).ConnectionInfo
                    If info.ServerName = "" Then Throw New InvalidOperationException("ยังไม่ได้ระบุการเชื่อมต่อฐานข้อมูล")
                    Dim builder As New SqlConnectionStringBuilder
                    builder.DataSource = info.ServerName
                    builder.InitialCatalog = info.DatabaseName
                    builder.UserID = info.UserID
                    builder.Password = info.Password
                    Dim table As New DataTable
                    Using connection As New SqlConnection(builder.ConnectionString)
                        command.Connection = connection
                        Call New SqlDataAdapter(command).Fill(table)
                    End Using
                    _grid.DataSource = table
                End If
            Catch ex As Exception
                _label.ForeColor = Color.Red
                _label.Text = (_label.Text & vbCrLf & ex.Message).Trim()
            End Try
        End Sub
    End Class

End Namespace
