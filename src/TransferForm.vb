' Lets a user filter the asset list by asset group and department, choose an asset in a grid and
' transfer it out through a stored procedure. On load, the shared sqlconn gets its connection
' string and both lookup edits are filled. Leaving either lookup reruns ShowTable, which rebuilds
' the grid's table from the current lookup texts. Grid focus and row changes enable the transfer
' button only for rows whose CANCEL_FLAG is not "*", and each refresh or transfer disables it
' again. Every handler opens the one shared connection and closes it in Finally.
Imports System.Data.SqlClient

Public Class TransferForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Loads every asset group into LueAssetGroup. The group code is both displayed and used as the
    ''' value, so LueAssetGroup.Text is the code that ShowTable filters on. Errors are shown in a
    ''' message box and leave the lookup unbound.
    ''' </summary>
    Private Sub BindAssetGroup() 'Binding AssetGroupTable
        Try
            sqlconn.Open()
            Dim comm As SqlClient.SqlCommand
            Dim SelectTable As DataTable = New DataTable()
            Dim Adapter As SqlDataAdapter
            comm = sqlconn.CreateCommand()
            comm.CommandText = "select asset_group, asset_group_desc from soldevo_group "
            Adapter = New SqlDataAdapter()
            Adapter.SelectCommand = comm
            Adapter.Fill(SelectTable)
            LueAssetGroup.Properties.DataSource = SelectTable
            ' Columns 0 and 1 must already exist on the lookup, since only their field names are
            ' set here.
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
    ''' Loads departments into LueDepartCode the same way, with the department id as both display
    ''' and value.
    ''' </summary>
    Private Sub BindDepartment() 'Binding Department
        Try
            sqlconn.Open()
            Dim comm As SqlClient.SqlCommand
            Dim SelectTable As DataTable = New DataTable()
            Dim Adapter As SqlDataAdapter
            Dim NewRow As DataRow
            comm = sqlconn.CreateCommand()
            comm.CommandText = "select department_id, department_name from soldevo_department"
            Adapter = New SqlDataAdapter()
            Adapter.SelectCommand = comm
            Adapter.Fill(SelectTable)
            '----------------Add [Null] to first item - Lookupedit-----------------
            NewRow = SelectTable.NewRow
            NewRow("department_id") = ""
            NewRow("department_name") = "[Null]"
            SelectTable.Rows.InsertAt(NewRow, 0)
            '----------------------------------------------------------------------
            LueDepartCode.Properties.DataSource = SelectTable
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

    ''' <summary>
    ''' Picks one of four queries by which lookup texts are empty, fills DataTable1 and returns True
    ''' when at least one row came back. An empty text means no filter on that field; for example,
    ''' group 'A01' with an empty department runs only the second query. Every query joins items to
    ''' groups on characters 10 to 15 of ASSET_CODE, formats the four dates as dd/mm/yyyy (style
    ''' 103) and sorts by code in descending order.
    ''' </summary>
    Private Function ShowTable() As Boolean
        Dim comm As SqlClient.SqlCommand = sqlconn.CreateCommand()
        Dim adap As SqlDataAdapter = New SqlDataAdapter()
        Dim ast_grp As String = LueAssetGroup.Text
        Dim depart As String = LueDepartCode.Text

        If ast_grp = "" And depart = "" Then
            comm.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, CONVERT(VARCHAR(20),END_DATE,103) END_DATE, AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE,AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, AI.CANCEL_FLAG  FROM SOLDEVO_ITEM AI, SOLDEVO_GROUP AG WHERE SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP ORDER BY AI.ASSET_CODE DESC"
        ElseIf ast_grp <> "" And depart = "" Then
            comm.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, CONVERT(VARCHAR(20),END_DATE,103) END_DATE,  AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE,AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, AI.CANCEL_FLAG  FROM SOLDEVO_ITEM  AI, SOLDEVO_GROUP AG WHERE SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP AND AI.ASSET_GROUP = @ASSET_GROUP ORDER BY AI.ASSET_CODE DESC"
            comm.Parameters.AddWithValue("@ASSET_GROUP", ast_grp)
        ElseIf ast_grp = "" And depart <> "" Then
            ' Department is matched against characters 6 to 8 of ASSET_CODE rather than a column,
            ' so a code whose 6th to 8th characters are 'ABC' matches department 'ABC'.
            comm.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, CONVERT(VARCHAR(20),END_DATE,103) END_DATE,  AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE,AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, AI.CANCEL_FLAG  FROM SOLDEVO_ITEM  AI, SOLDEVO_GROUP AG WHERE SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP AND SUBSTRING(AI.ASSET_CODE,6,3) = @DEPARTMENT ORDER BY AI.ASSET_CODE DESC"
            comm.Parameters.AddWithValue("@DEPARTMENT", depart)
        Else
            comm.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, CONVERT(VARCHAR(20),END_DATE,103) END_DATE,  AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE,AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, AI.CANCEL_FLAG  FROM SOLDEVO_ITEM  AI, SOLDEVO_GROUP AG WHERE SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP AND AI.ASSET_GROUP = @ASSET_GROUP AND SUBSTRING(AI.ASSET_CODE,6,3) = @DEPARTMENT ORDER BY AI.ASSET_CODE DESC"
            comm.Parameters.AddWithValue("@ASSET_GROUP", ast_grp)
            comm.Parameters.AddWithValue("@DEPARTMENT", depart)
        End If
        adap.SelectCommand = comm
        DataSet1.Clear()
        adap.Fill(DataTable1)
        If DataTable1.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The connection string must be set before the two bind calls, because each one opens sqlconn.
    ''' </summary>
    Private Sub TransferForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        BindAssetGroup()
        BindDepartment()
    End Sub

    ''' <summary>
    ''' Opens sqlconn so that ShowTable's Fill runs on an open connection. The transfer button is
    ''' disabled because the grid now holds new rows and none has been chosen yet. Query errors are
    ''' reported in a message box rather than thrown.
    ''' </summary>
    Private Sub LueAssetGroup_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LueAssetGroup.Leave
        Try
            sqlconn.Open()
            ShowTable()
            BtnTransOut.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same refresh as the asset group lookup, so either filter takes effect as soon as
    ''' focus leaves its lookup.
    ''' </summary>
    Private Sub LueDepartCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LueDepartCode.Leave
        Try
            sqlconn.Open()
            ShowTable()
            BtnTransOut.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Acts only while the grid itself has focus, so row changes caused by reloading the table
        ' do not enable the button.
        If GridControl1.IsFocused Then
            If GridView1.RowCount > 0 Then
                Dim value As String = GridView1.GetFocusedRowCellValue("CANCEL_FLAG").ToString()
                ' Rows with '*' in CANCEL_FLAG keep the transfer button disabled; any other value,
                ' including an empty one, enables it.
                If value = "*" Then
                    BtnTransOut.Enabled = False
                Else
                    BtnTransOut.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the same check on entering the grid, so the button matches the row that is already
    ''' focused.
    ''' </summary>
    Private Sub GridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.GotFocus
        If GridView1.RowCount > 0 Then
            Dim value As String = GridView1.GetFocusedRowCellValue("CANCEL_FLAG").ToString()
            If value = "*" Then
                BtnTransOut.Enabled = False
            Else
                BtnTransOut.Enabled = True
            End If
        End If
    End Sub


    Private Sub BtnTransOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTransOut.Click
        ' The confirmation uses No as its default button, so pressing Enter does not start a
        ' transfer.
        If MessageBox.Show("ต้องการโอนทรัพย์สินนี้ออกหรือไม่", "ยืนยันการโอนออก", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Try
                sqlconn.Open()
                Dim comm As SqlClient.SqlCommand = sqlconn.CreateCommand()
                comm.CommandType = CommandType.StoredProcedure
                comm.CommandText = "[ASSET_TRANSFER]"
                ' The asset code comes from the focused grid row. The destination is the text box
                ' value prefixed with 'TRANSFERD TO ', so 'Branch 2' is sent as 'TRANSFERD TO
                ' Branch 2'.
                comm.Parameters.Add("@P_ASSET_CODE", GridView1.GetFocusedRowCellValue("ASSET_CODE").ToString)
                comm.Parameters.Add("@P_TRANSFER_TO", "TRANSFERD TO " & TbxOutTo.Text)
                comm.Parameters.Add("@P_USER_ID", LoginUser)
                comm.ExecuteNonQuery()
                ' Reloads the grid on the still-open connection so it reflects what the procedure
                ' changed. The button is then disabled until a row is chosen again.
                ShowTable()
                MsgBox("โอนออกเรียบร้อยแล้ว")
                BtnTransOut.Enabled = False
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        End If
    End Sub
End Class
