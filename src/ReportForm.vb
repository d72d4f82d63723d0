' Shows asset reports in a Crystal Reports viewer, filtered by values typed or picked on the form.
' On load the form points the shared SQL connection at the configured database and fills the
' asset-group and department lookups from their tables. Each lookup list starts with a blank
' "[Null]" row so that no filter can be chosen. Each preview button builds a fresh set of report
' parameters from the form's controls and closes the report currently shown. It then loads a new
' report into the viewer and sets the viewer's database logon from the shared settings before
' refreshing it.
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine

Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read once in the form's Load handler. Any value other than "normal" must be set before the
    ''' form loads, or the department lookup stays locked.
    ''' </summary>
    Public UserDEP As String = "normal"

    ''' <summary>
    ''' Reorders a fixed-position day/month/year string into year-month-day text, for example
    ''' "05/03/2020" becomes "2020-03-05". The separators at positions 2 and 5 are skipped, not
    ''' checked. Text shorter than ten characters throws inside Substring, and the Catch turns that
    ''' into "", the same result as empty input.
    ''' </summary>
    Private Function ThaiDate2DBDate(ByVal ThDate As String) As String
        If ThDate = "" Then
            Return ""
        Else
            Dim D, M, Y As String
            Try
                D = ThDate.Substring(0, 2)
                M = ThDate.Substring(3, 2)
                Y = ThDate.Substring(6, 4)
                Return Y & "-" & M & "-" & D

            Catch ex As Exception
                Return ""
            End Try
        End If
    End Function

    ''' <summary>
    ''' Opens the shared connection, so the connection string must already be set, as Load does
    ''' before calling this. Errors are shown in a message box, and Finally closes the connection
    ''' whether or not the fill succeeded.
    ''' </summary>
    Private Sub BindAssetGroup()
        Try
            sqlconn.Open()
            Dim cmd1 As System.Data.SqlClient.SqlCommand = sqlconn.CreateCommand
            cmd1.CommandText = "select asset_group, asset_group_desc " & _
                                      "from soldevo_group "

            Dim tmp = New DataTable
            Dim da = New SqlClient.SqlDataAdapter
            da.SelectCommand = cmd1
            da.Fill(tmp)
            ' Adds a blank code row at the top of the list. Choosing it leaves the lookup text
            ' empty, which the preview turns into "0".
            Dim newRow1 As DataRow = tmp.NewRow()
            newRow1("asset_group") = ""
            newRow1("asset_group_desc") = "[Null]"
            tmp.Rows.InsertAt(newRow1, 0)
            Me.LueAssetGroup.Properties.DataSource = tmp
            Me.LueAssetGroup.Properties.Columns(0).FieldName = "asset_group"
            Me.LueAssetGroup.Properties.Columns(1).FieldName = "asset_group_desc"
            ' Both the displayed text and the value are the group code. The preview reads
            ' LueAssetGroup.Text, so it sends the code and not the description.
            Me.LueAssetGroup.Properties.DisplayMember = "asset_group"
            Me.LueAssetGroup.Properties.ValueMember = "asset_group"
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as BindAssetGroup, for departments. It has the same blank first row and the
    ''' same need for an already-set connection string.
    ''' </summary>
    Private Sub BindDepartment()
        Try
            sqlconn.Open()
            Dim cmd1 As System.Data.SqlClient.SqlCommand = sqlconn.CreateCommand
            cmd1.CommandText = "select department_id, department_name from soldevo_department"


            Dim tmp = New DataTable
            Dim da = New SqlClient.SqlDataAdapter
            da.SelectCommand = cmd1
            da.Fill(tmp)
            Dim newRow1 As DataRow = tmp.NewRow()
            newRow1("department_id") = ""
            newRow1("department_name") = "[Null]"
            tmp.Rows.InsertAt(newRow1, 0)
            Me.LueDepartCode.Properties.DataSource = tmp
            Me.LueDepartCode.Properties.Columns(0).FieldName = "department_id"
            Me.LueDepartCode.Properties.Columns(1).FieldName = "department_name"
            Me.LueDepartCode.Properties.DisplayMember = "department_id"
            Me.LueDepartCode.Properties.ValueMember = "department_id"
            ' Leaving the Try through Return still runs the Finally block, so the connection is
            ' closed here too.
            Return
        Catch exc As Exception
            MsgBox(exc.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each parameter name must match a parameter defined in the report. Most text filters send "0"
    ''' when left empty, so the report receives a value for each of them.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim _paramFields As CrystalDecisions.Shared.ParameterFields = New CrystalDecisions.Shared.ParameterFields()

        Dim objParams(20) As CrystalDecisions.Shared.ParameterField

        Dim objValues(20) As CrystalDecisions.Shared.ParameterDiscreteValue

        Dim objReport As New asset_report()

        objParams(0) = New CrystalDecisions.Shared.ParameterField
        objParams(0).ParameterFieldName = "AssetType"
        objValues(0) = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' IIf evaluates both branches, which is harmless here because both are plain strings.
        objValues(0).Value = IIf(TbxAssetType.Text = "", "0", TbxAssetType.Text)
        objParams(0).CurrentValues.Add(objValues(0))
        _paramFields.Add(objParams(0))

        objParams(1) = New CrystalDecisions.Shared.ParameterField
        objParams(1).ParameterFieldName = "AcCode"
        objValues(1) = New CrystalDecisions.Shared.ParameterDiscreteValue
        objValues(1).Value = IIf(TbxACCode.Text = "", "0", TbxACCode.Text)
        objParams(1).CurrentValues.Add(objValues(1))
        _paramFields.Add(objParams(1))

        objParams(2) = New CrystalDecisions.Shared.ParameterField
        objParams(2).ParameterFieldName = "AssetCode"
        objValues(2) = New CrystalDecisions.Shared.ParameterDiscreteValue
        objValues(2).Value = IIf(LueAssetGroup.Text = "", "0", LueAssetGroup.Text)
        objParams(2).CurrentValues.Add(objValues(2))
        _paramFields.Add(objParams(2))

        objParams(3) = New CrystalDecisions.Shared.ParameterField
        objParams(3).ParameterFieldName = "BDate"
        objValues(3) = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' BDate and EDate receive the reordered year-month-day form of the buy dates. BeginDate
        ' and EndDate below receive the same dates exactly as typed. Unparseable or empty dates
        ' become "", not "0".
        objValues(3).Value = ThaiDate2DBDate(TbxBuyDateFrom.Text)
        objParams(3).CurrentValues.Add(objValues(3))
        _paramFields.Add(objParams(3))

        objParams(4) = New CrystalDecisions.Shared.ParameterField
        objParams(4).ParameterFieldName = "EDate"
        objValues(4) = New CrystalDecisions.Shared.ParameterDiscreteValue
        objValues(4).Value = ThaiDate2DBDate(TbxBuyDateTo.Text)
        objParams(4).CurrentValues.Add(objValues(4))
        _paramFields.Add(objParams(4))

        objParams(5) = New CrystalDecisions.Shared.ParameterField
        objParams(5).ParameterFieldName = "DepartmentCode"
        objValues(5) = New CrystalDecisions.Shared.ParameterDiscreteValue
        objValues(5).Value = IIf(LueDepartCode.Text = "", "0", LueDepartCode.Text)
        objParams(5).CurrentValues.Add(objValues(5))
        _paramFields.Add(objParams(5))

        objParams(6) = New CrystalDecisions.Shared.ParameterField
        objParams(6).ParameterFieldName = "AcCodeTo"
        objValues(6) = New CrystalDecisions.Shared.ParameterDiscreteValue
        objValues(6).Value = IIf(TbxACCodeTo.Text = "", "0", TbxACCodeTo.Text)
        objParams(6).CurrentValues.Add(objValues(6))
        _paramFields.Add(objParams(6))

        objParams(7) = New CrystalDecisions.Shared.ParameterField
        objParams(7).ParameterFieldName = "AssetName"
        objValues(7) = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The asset name is passed unchanged, even when it is empty.
        objValues(7).Value = tbxAssetName.Text
        objParams(7).CurrentValues.Add(objValues(7))
        _paramFields.Add(objParams(7))

        objParams(8) = New CrystalDecisions.Shared.ParameterField
        objParams(8).ParameterFieldName = "BeginDate"
        objValues(8) = New CrystalDecisions.Shared.ParameterDiscreteValue
        objValues(8).Value = TbxBuyDateFrom.Text
        objParams(8).CurrentValues.Add(objValues(8))
        _paramFields.Add(objParams(8))

        objParams(9) = New CrystalDecisions.Shared.ParameterField
        objParams(9).ParameterFieldName = "EndDate"
        objValues(9) = New CrystalDecisions.Shared.ParameterDiscreteValue
        objValues(9).Value = TbxBuyDateTo.Text
        objParams(9).CurrentValues.Add(objValues(9))
        _paramFields.Add(objParams(9))

        ' The parameters are attached before the report is assigned, so the new report picks them
        ' up.
        CrystalReportViewer1.ParameterFieldInfo = _paramFields
        ' The report shown before is closed, so each preview releases the one it replaces.
        If CrystalReportViewer1.ReportSource IsNot Nothing Then CType(CrystalReportViewer1.ReportSource, ReportDocument).Close()
        CrystalReportViewer1.ReportSource = objReport

        ' The credentials go to the first logon entry, which exists only after ReportSource has
        ' been set above. Refresh then runs the report with these settings.
        CrystalReportViewer1.LogOnInfo(0).ConnectionInfo.ServerName = CFDataSource
        CrystalReportViewer1.LogOnInfo(0).ConnectionInfo.DatabaseName = CFDatabase
        CrystalReportViewer1.LogOnInfo(0).ConnectionInfo.UserID = CFUser
        CrystalReportViewer1.LogOnInfo(0).ConnectionInfo.Password = CFPasswd
        CrystalReportViewer1.Refresh()
    End Sub

    ''' <summary>
    ''' The connection string must be in place before the two bind calls open the connection.
    ''' </summary>
    Private Sub ReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        BindAssetGroup()
        BindDepartment()

        ' With the default "normal" value, the department filter is fixed to the current
        ' Department value and cannot be changed by the user.
        If UserDEP = "normal" Then
            LueDepartCode.Text = Department.ToString()
            LueDepartCode.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Uses the same steps as BtnPreview_Click for the asset-group report, but with a single
    ''' AssetType parameter taken from its own text box. It also sends "0" when that text box is
    ''' empty.
    ''' </summary>
    Private Sub BtnPreview2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview2.Click
        Dim _paramFields As CrystalDecisions.Shared.ParameterFields = New CrystalDecisions.Shared.ParameterFields()

        Dim objParams(1) As CrystalDecisions.Shared.ParameterField

        Dim objValues(1) As CrystalDecisions.Shared.ParameterDiscreteValue

        Dim objReport As New Report_AssetGroup()

        objParams(0) = New CrystalDecisions.Shared.ParameterField
        objParams(0).ParameterFieldName = "AssetType"
        objValues(0) = New CrystalDecisions.Shared.ParameterDiscreteValue
        objValues(0).Value = IIf(tbxAssetType3.Text = "", "0", tbxAssetType3.Text)
        objParams(0).CurrentValues.Add(objValues(0))
        _paramFields.Add(objParams(0))

        CrystalReportViewer1.ParameterFieldInfo = _paramFields
        ' The report shown before is closed, so each preview releases the one it replaces.
        If CrystalReportViewer1.ReportSource IsNot Nothing Then CType(CrystalReportViewer1.ReportSource, ReportDocument).Close()
        CrystalReportViewer1.ReportSource = objReport

        ' The logon is set again for the new report source. The earlier report's settings are not
        ' reused after it is closed.
        CrystalReportViewer1.LogOnInfo(0).ConnectionInfo.ServerName = CFDataSource
        CrystalReportViewer1.LogOnInfo(0).ConnectionInfo.DatabaseName = CFDatabase
        CrystalReportViewer1.LogOnInfo(0).ConnectionInfo.UserID = CFUser
        CrystalReportViewer1.LogOnInfo(0).ConnectionInfo.Password = CFPasswd
        CrystalReportViewer1.Refresh()
    End Sub
End Class
