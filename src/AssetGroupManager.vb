' This form keeps the asset groups of the soldevo_group table, one asset type at a time. Choosing
' a type in CboAssetType loads that type's rows into DataTable1. Saving first rejects any added or
' changed group code already used under another type. It then writes every pending row change
' through a data adapter and reloads the table. The shared sqlconn gets its connection string on
' Load, and each method opens and closes it itself, so no method may run while another holds it
' open.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Public Class AssetGroupManager

    Public Sub New()
        MyBase.New()


        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub LoadAssetGroup(ByVal AssetType As String)
        ' An empty type returns at once and leaves DataTable1 as it was.
        If AssetType = "" Then Return
        Try
            Me.sqlconn.Open()
            Dim Adp As New SqlClient.SqlDataAdapter
            Adp.SelectCommand = Me.sqlconn.CreateCommand
            Adp.SelectCommand.CommandText = "select * from soldevo_group where asset_type = @asset_type"
            Adp.SelectCommand.Parameters.Add("@asset_type", AssetType)
            ' Fill appends rows, so the table is cleared first to drop the rows of the previously
            ' chosen type.
            Me.DataTable1.Clear()
            Adp.Fill(DataTable1)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the code is found under any type other than ExceptType. A blank code also
    ''' counts as existing, so blank codes are refused on save. After a query error, the message is
    ''' shown and the function returns False.
    ''' </summary>
    Private Function IsExist(ByVal AssetGroup As String, ByVal ExceptType As String) As Boolean
        If AssetGroup = "" Then Return True
        Try
            Me.sqlconn.Open()
            Dim Cmd As SqlClient.SqlCommand = Me.sqlconn.CreateCommand
            Cmd.CommandText = "select asset_group from soldevo_group where asset_group = @asset_group and asset_type <> @asset_type"
            Cmd.Parameters.Add("@asset_group", AssetGroup)
            Cmd.Parameters.Add("@asset_type", ExceptType)
            Dim Rd As SqlClient.SqlDataReader
            Rd = Cmd.ExecuteReader
            ' Returning inside Try still runs Finally, so the connection is closed on this path
            ' too.
            If Rd.Read Then
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.sqlconn.Close()
        End Try
        Return False
    End Function

    Private Sub CboAssetType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboAssetType.SelectedIndexChanged
        ' The stored type is the item position plus one, so the first item gives "1".
        LoadAssetGroup((CboAssetType.SelectedIndex + 1).ToString)
    End Sub

    Private Sub AssetGroupManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.sqlconn.ConnectionString = Configuration.GetSqlConnString
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim AssetType As String = (CboAssetType.SelectedIndex + 1).ToString
        ' With nothing selected, SelectedIndex is -1, giving "0".
        If AssetType = "0" Then
            MsgBox("กรุณาเลือกประเภททรัพย์สินก่อน")
            Return
        End If
        For Each r As DataRow In Me.DataTable1.Rows
            ' Deleted rows are not checked, since they add no code.
            If r.RowState = DataRowState.Added Or _
                r.RowState = DataRowState.Modified Then
                ' IsExist opens and closes sqlconn itself, so every check runs before the
                ' connection is opened below, because opening a connection that is already open
                ' throws.
                If IsExist(r("asset_group").ToString, AssetType) Then
                    MsgBox("หมายเลขหมวดทรัพย์สิน [" & r("asset_group") & _
                    "] นี้มีอยู่ในประเภททรัพย์สินอื่นแล้ว ไม่อนุญาติให้กรอกซ้ำ")
                    Return
                End If
            End If
        Next
        Try
            Me.sqlconn.Open()
            Dim Apt As New SqlClient.SqlDataAdapter
            Apt.UpdateCommand = Me.sqlconn.CreateCommand
            Apt.UpdateCommand.CommandText = "update soldevo_group set asset_group = @asset_group," + _
            " asset_group_desc = @asset_group_desc, user_id = @user_id, update_date = getdate() where asset_group = @original_asset_group"
            Apt.UpdateCommand.Parameters.Add("@asset_group", SqlDbType.NVarChar, 50, "ASSET_GROUP")
            Apt.UpdateCommand.Parameters.Add("@asset_group_desc", SqlDbType.NVarChar, 255, "ASSET_GROUP_DESC")
            Apt.UpdateCommand.Parameters.Add("@user_id", Configuration.LoginUser)
            ' This parameter reads the row's original value, so a renamed code still finds its
            ' stored row. For example, editing A1 to A2 sets asset_group to A2 where asset_group
            ' is A1.
            Apt.UpdateCommand.Parameters.Add("@original_asset_group", SqlDbType.NVarChar, 50, "ASSET_GROUP").SourceVersion = DataRowVersion.Original
            Apt.InsertCommand = Me.sqlconn.CreateCommand
            Apt.InsertCommand.CommandText = "insert into soldevo_group(asset_group, asset_group_desc, asset_type, user_id, update_date)" + _
            " values (@asset_group, @asset_group_desc, @asset_type, @user_id, getdate())"
            Apt.InsertCommand.Parameters.Add("@asset_group", SqlDbType.NVarChar, 50, "ASSET_GROUP")
            Apt.InsertCommand.Parameters.Add("@asset_group_desc", SqlDbType.NVarChar, 255, "ASSET_GROUP_DESC")
            ' New rows take the type selected now, which is the type whose rows were loaded.
            Apt.InsertCommand.Parameters.Add("@asset_type", AssetType)
            Apt.InsertCommand.Parameters.Add("@user_id", Configuration.LoginUser)
            Apt.DeleteCommand = Me.sqlconn.CreateCommand
            Apt.DeleteCommand.CommandText = "delete from soldevo_group where asset_group = @asset_group"
            Apt.DeleteCommand.Parameters.Add("@asset_group", SqlDbType.NVarChar, 50, "ASSET_GROUP")
            ' This query is used only for the reload after the update.
            Apt.SelectCommand = Me.sqlconn.CreateCommand
            Apt.SelectCommand.CommandText = "select * from soldevo_group where asset_type = @asset_type"
            Apt.SelectCommand.Parameters.Add("@asset_type", AssetType)
            ' Update sends each row through the insert, update or delete command that matches its
            ' state. Any error jumps to Catch before the reload.
            Apt.Update(DataTable1)
            MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
            ' The table is reloaded so the grid shows the rows as stored, including the new
            ' update_date values.
            Me.DataTable1.Clear()
            Apt.Fill(DataTable1)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.sqlconn.Close()
        End Try
    End Sub
End Class
