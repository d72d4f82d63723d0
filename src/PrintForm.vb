' Lets the user pick an asset group, a department and a running-number range, then turns the
' matching asset codes into sticker reports. On load it sets the connection string on the shared
' connection sqlconn and fills both lookups; every later query reuses that same connection and
' opens and closes it around its own work. Preview builds a Crystal report whose barcode field
' holds the text returned by barcode.Code128. The A4 and default buttons fill report tables and
' open preview dialogs. BtnAddPrint collects rows into DataTable1 over several clicks,
' BtnPrintA4Cont prints them and BtnClear empties them. Filters rely on fixed positions in
' ASSET_CODE: the department sits in characters 6–8 and the running number in characters 17–20.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class PrintForm

    ''' <summary>
    ''' Fills the asset group lookup from soldevo_group. The lookup must already define at least two
    ''' columns, because Columns(0) and Columns(1) are only renamed here. Any error is shown in a
    ''' message box, and Finally closes sqlconn either way.
    ''' </summary>
    Private Sub BindAssetGroup()
        Try
            sqlconn.Open()
            Dim comm As SqlCommand = sqlconn.CreateCommand
            comm.CommandText = "select asset_group, asset_group_desc from soldevo_group "

            Dim table As New DataTable
            Dim adt As New SqlDataAdapter
            adt.SelectCommand = comm
            adt.Fill(table)

            LueAssetGroup.Properties.DataSource = table
            LueAssetGroup.Properties.Columns(0).FieldName = "asset_group"
            LueAssetGroup.Properties.Columns(1).FieldName = "asset_group_desc"
            LueAssetGroup.Properties.DisplayMember = "asset_group"
            LueAssetGroup.Properties.ValueMember = "asset_group"

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Follows the same pattern as BindAssetGroup, but adds one extra row before binding.
    ''' </summary>
    Private Sub BindDepartment()
        Try
            sqlconn.Open()
            Dim comm As SqlCommand = sqlconn.CreateCommand
            comm.CommandText = "select department_id, department_name from soldevo_department"

            Dim table As New DataTable
            Dim adt As New SqlDataAdapter
            adt.SelectCommand = comm
            adt.Fill(table)
            ' maybe you would like to add an header
            Dim row As DataRow = table.NewRow
            ' The row inserted at index 0 has an empty department_id. Choosing it leaves
            ' LueDepartCode.Text empty, so every query below then skips the department filter.
            row("department_id") = ""
            row("department_name") = "[Null]"
            table.Rows.InsertAt(row, 0)

            LueDepartCode.Properties.DataSource = table
            LueDepartCode.Properties.Columns(0).FieldName = "department_id"
            LueDepartCode.Properties.Columns(1).FieldName = "department_name"
            LueDepartCode.Properties.DisplayMember = "department_id"
            LueDepartCode.Properties.ValueMember = "department_id"

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()

        End Try

    End Sub
    Private Sub PrintForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string has to be set before the two Bind calls, because both of them open
        ' sqlconn.
        sqlconn.ConnectionString = Configuration.GetSqlConnString()
        Call BindAssetGroup()
        Call BindDepartment()


    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click

        Try
            Dim sqladapter As New SqlDataAdapter
            sqladapter.SelectCommand = sqlconn.CreateCommand
            ' Each filter is optional inside one fixed SQL text: when its parameter is '', the
            ' left side of its OR is true. For example, with department "", from "0005" and to "",
            ' the query keeps codes whose characters 17–20 are at least "0005". The comparison is
            ' textual, so running numbers need equal width: "9" sorts above "0010".
            sqladapter.SelectCommand.CommandText = "" _
            & "SELECT AI.ASSET_CODE, AI.ASSET_CODE ASSET_CODE_BARCODE, AC_CODE FROM SOLDEVO_ITEM AI " _
            & "LEFT JOIN SOLDEVO_GROUP AG ON AI.ASSET_GROUP = AG.ASSET_GROUP " _
            & " WHERE AI.ASSET_GROUP = @ASSET_GROUP " _
            & " and ('' = @DEPARTMENT or SUBSTRING(AI.ASSET_CODE,6,3) = @DEPARTMENT) " _
            & " and ('' = @RUNNING_FROM or SUBSTRING(AI.ASSET_CODE,17,4) >= @RUNNING_FROM) " _
            & " and ('' = @RUNNING_TO or SUBSTRING(AI.ASSET_CODE,17,4) <= @RUNNING_TO)"
            ' Inputs are trimmed here, which keeps a blank-looking box equal to '' in the SQL
            ' above.
            sqladapter.SelectCommand.Parameters.Add("@ASSET_GROUP", LueAssetGroup.Text.Trim())
            sqladapter.SelectCommand.Parameters.Add("@DEPARTMENT", LueDepartCode.Text.Trim())
            sqladapter.SelectCommand.Parameters.Add("@RUNNING_FROM", TbxRunningStart.Text.Trim())
            sqladapter.SelectCommand.Parameters.Add("@RUNNING_TO", TbxRunningStop.Text.Trim())


            Dim dataset As New DataSet
            Dim barcode As New BarcodeConvertData
            ' Fill opens and closes sqlconn itself because it is closed at this point. The DataSet
            ' is new, so Tables(0) is the "Sticker" table just filled.
            sqladapter.Fill(dataset, "Sticker")
            For Each row As DataRow In dataset.Tables(0).Rows
                ' ASSET_CODE_BARCODE starts as a copy of ASSET_CODE through the alias in the
                ' SELECT and is overwritten here with the encoded text.
                row("ASSET_CODE_BARCODE") = barcode.Code128(CStr(row("ASSET_CODE")), 0)
            Next
            Dim report As ReportDocument
            report = New BarCodeSticker
            report.SetDataSource(dataset)
            ' The report shown before is closed, so each preview releases the one it replaces.
            If CrystalReportViewer1.ReportSource IsNot Nothing Then CType(CrystalReportViewer1.ReportSource, ReportDocument).Close()
            CrystalReportViewer1.ReportSource = report

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Runs when focus leaves the group lookup and shows the description of whatever group was
    ''' typed or chosen.
    ''' </summary>
    Private Sub LueAssetGroup_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LueAssetGroup.Leave
        If LueAssetGroup.Text = "" Then
            TbxDesc.Text = ""
            Exit Sub
        End If

        Try
            sqlconn.Open()
            Dim comm As SqlCommand = sqlconn.CreateCommand
            comm.CommandText = "select asset_group, asset_group_desc from soldevo_group where asset_group = @ASSET_GROUP"
            comm.Parameters.Add("@ASSET_GROUP", LueAssetGroup.Text)
            Dim reader As SqlDataReader = comm.ExecuteReader
            ' When no group matches, the description is cleared, a message is shown and focus
            ' returns to the lookup, so the user can correct the entry before moving on.
            If reader.Read = True Then
                TbxDesc.Text = reader("asset_group_desc").ToString
            Else
                TbxDesc.Text = ""
                MsgBox("ไม่พบหมวดทรัพย์สินนี้")
                LueAssetGroup.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            LueAssetGroup.Focus()
        Finally
            sqlconn.Close()

        End Try
    End Sub

    Private Sub BtnPrintA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintA4.Click

        ' An asset group is required, because every query filters on it with equality.
        If LueAssetGroup.Text = "" Then
            MsgBox("กรุณาระบุหมวดทรัพย์สินที่ต้องการก่อน")
            Exit Sub
        End If

        Dim stickera4 As New AssetStickerA4

        Try
            sqlconn.Open()
            Dim comm As SqlCommand = sqlconn.CreateCommand
            ' The query starts with the mandatory group condition and appends an AND clause plus
            ' its parameter only for each non-empty box. Text is not trimmed here, so a box
            ' holding only spaces still adds a filter.
            comm.CommandText = "SELECT AI.ASSET_CODE,AC_CODE FROM SOLDEVO_ITEM AI" _
            & " LEFT JOIN SOLDEVO_GROUP AG ON AI.ASSET_GROUP = AG.ASSET_GROUP " _
            & " WHERE AI.ASSET_GROUP = @ASSET_GROUP"
            comm.Parameters.Add("@ASSET_GROUP", LueAssetGroup.Text)
            If Not LueDepartCode.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,6,3) = @DEPARTMENT"
                comm.Parameters.Add("@DEPARTMENT", LueDepartCode.Text)
            End If
            If Not TbxRunningStart.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,17,4) >= @RUNNING_FROM"
                comm.Parameters.Add("@RUNNING_FROM", TbxRunningStart.Text)
            End If
            If Not TbxRunningStop.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,17,4) <= @RUNNING_TO"
                comm.Parameters.Add("@RUNNING_TO", TbxRunningStop.Text)
            End If

            Dim adapter As New SqlDataAdapter
            adapter.SelectCommand = comm
            adapter.Fill(stickera4.DataTable1)

            Dim row As DataRow
            ' Blank rows put at the front push the first real sticker down by NudSkip places, so a
            ' sheet whose top labels are already used can be fed again. NudSkip stops at 23.
            For i As Integer = 1 To Convert.ToInt32(NudSkip.Value)
                row = stickera4.DataTable1.NewRow
                stickera4.DataTable1.Rows.InsertAt(row, 0)
            Next

            ' These are the same margins BtnPrintA4Cont applies, so both A4 paths place labels
            ' alike.
            stickera4.Margins.Left = 59
            stickera4.Margins.Right = 61
            stickera4.Margins.Top = 10
            stickera4.Margins.Bottom = 0

            ' The count includes the blank skip rows. With NudSkip at 3 and no matching asset, the
            ' table holds 3 rows, so an empty preview opens instead of the message.
            If stickera4.DataTable1.Rows.Count > 0 Then
                stickera4.ShowPreviewDialog()
            Else
                MsgBox("ไม่มีทรัพย์สินใดๆ ตามข้อมูลที่ระบุ")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()

        End Try


    End Sub

    ''' <summary>
    ''' Prints the rows collected by BtnAddPrint in the form's DataTable1 instead of running a
    ''' query.
    ''' </summary>
    Private Sub BtnPrintA4Cont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintA4Cont.Click
        Dim stickera4 As New AssetStickerA4
        For Each row As DataRow In DataTable1.Rows
            stickera4.DataTable1.ImportRow(row)
        Next

        stickera4.DataTable1 = DataTable1
        stickera4.Margins.Left = 59
        stickera4.Margins.Right = 61
        stickera4.Margins.Top = 10
        stickera4.Margins.Bottom = 0
        ' An empty collection, such as right after BtnClear, shows a message instead of a preview.
        If stickera4.DataTable1.Rows.Count > 0 Then
            stickera4.ShowPreviewDialog()
        Else
            MsgBox("ยังไม่ได้กำหนดรายการที่ต้องการพิมพ์")
        End If

    End Sub

    ''' <summary>
    ''' Runs the same filtered query as BtnPrintA4 but fills the form-level DataTable1 without
    ''' clearing it first. Each click adds the rows found to those already collected, so several
    ''' groups or ranges can go onto one print run.
    ''' </summary>
    Private Sub BtnAddPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPrint.Click
        If LueAssetGroup.Text = "" Then
            MsgBox("กรุณาระบุหมวดทรัพย์สินที่ต้องการก่อน")
            Exit Sub
        End If

        Try
            sqlconn.Open()
            Dim comm As SqlCommand = sqlconn.CreateCommand
            comm.CommandText = "SELECT AI.ASSET_CODE,AC_CODE FROM SOLDEVO_ITEM AI" _
            & " LEFT JOIN SOLDEVO_GROUP AG ON AI.ASSET_GROUP = AG.ASSET_GROUP " _
            & " WHERE AI.ASSET_GROUP = @ASSET_GROUP"
            comm.Parameters.Add("@ASSET_GROUP", LueAssetGroup.Text)
            If Not LueDepartCode.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,6,3) = @DEPARTMENT"
                comm.Parameters.Add("@DEPARTMENT", LueDepartCode.Text)
            End If
            If Not TbxRunningStart.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,17,4) >= @RUNNING_FROM"
                comm.Parameters.Add("@RUNNING_FROM", TbxRunningStart.Text)
            End If
            If Not TbxRunningStop.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,17,4) <= @RUNNING_TO"
                comm.Parameters.Add("@RUNNING_TO", TbxRunningStop.Text)
            End If

            Dim adapter As New SqlDataAdapter
            adapter.SelectCommand = comm
            adapter.Fill(DataTable1)
            LblStickerCount.Text = DataTable1.Rows.Count.ToString
            ' Pages are counted at 24 stickers each, and VB's "/" gives a Double. For example, 30
            ' rows give "1.25", meaning the last sheet is a quarter used.
            LblPageCount.Text = (DataTable1.Rows.Count / 24).ToString("0.00")

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()

        End Try


    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' Clearing DataSet1 is what empties the collected list, and both labels go back to zero to
        ' match.
        DataSet1.Clear()
        LblStickerCount.Text = "0"
        LblPageCount.Text = "0"
    End Sub

    ''' <summary>
    ''' Fills the AssetSticker layout using the same optional filters and opens its preview whatever
    ''' the row count; it adds no blank skip rows and sets no margins.
    ''' </summary>
    Private Sub BtnPreviewDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreviewDefault.Click

        Dim sticker As New AssetSticker
        Try
            sqlconn.Open()
            Dim comm As SqlCommand = sqlconn.CreateCommand
            comm.CommandText = "SELECT AI.ASSET_CODE,AC_CODE FROM SOLDEVO_ITEM AI" _
            & " LEFT JOIN SOLDEVO_GROUP AG ON AI.ASSET_GROUP = AG.ASSET_GROUP " _
            & " WHERE AI.ASSET_GROUP = @ASSET_GROUP"
            comm.Parameters.Add("@ASSET_GROUP", LueAssetGroup.Text)
            If Not LueDepartCode.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,6,3) = @DEPARTMENT"
                comm.Parameters.Add("@DEPARTMENT", LueDepartCode.Text)
            End If
            If Not TbxRunningStart.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,17,4) >= @RUNNING_FROM"
                comm.Parameters.Add("@RUNNING_FROM", TbxRunningStart.Text)
            End If
            If Not TbxRunningStop.Text = "" Then
                comm.CommandText &= "" _
                & "   and SUBSTRING(AI.ASSET_CODE,17,4) <= @RUNNING_TO"
                comm.Parameters.Add("@RUNNING_TO", TbxRunningStop.Text)
            End If

            Dim adapter As New SqlDataAdapter
            adapter.SelectCommand = comm
            ' Fill adds to the report's own DataTable1. That table is new on each click, so
            ' nothing carries over from earlier previews.
            adapter.Fill(sticker.DataTable1)

            sticker.ShowPreviewDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()

        End Try

    End Sub
End Class
