' Lets the user pick an asset type, then shows that type's description and its asset items. On
' load, the shared connection sqlconn gets its connection string and the type lookup is filled
' from soldevo_type. Leaving the lookup reads the type's Thai description into TbxDesc, then
' ShowTable reloads DataTable1 with matching items joined to their group. Each handler opens
' sqlconn itself and closes it in Finally, and errors appear only as a message box.
Imports System.data
Imports System.Data.SqlClient
Partial Public Class SearchForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Function ShowTable() As Boolean

        Dim AssetType As String
        Dim sqlcmd As SqlCommand = sqlconn.CreateCommand
        Dim da As New SqlDataAdapter

        AssetType = LueAssetType.Text

        ' Dates come back as dd/mm/yyyy text (style 103). An item's group is the six characters
        ' starting at position 10 of its asset code, and rows are ordered by descending asset
        ' code.
        sqlcmd.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, CONVERT(VARCHAR(20),END_DATE,103) END_DATE, AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE,AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, AI.CANCEL_FLAG  FROM SOLDEVO_ITEM AI, SOLDEVO_GROUP AG WHERE  SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP AND AI.ASSET_TYPE = @ASSET_TYPE ORDER BY AI.ASSET_CODE DESC"
        sqlcmd.Parameters.Add(New SqlParameter("@ASSET_TYPE", AssetType))

        da.SelectCommand = sqlcmd
        ' Clearing the dataset first stops the previous type's rows from piling up, because Fill
        ' adds to the rows a table already holds.
        DataSet1.Clear()
        da.Fill(DataTable1)
        ' True only when the chosen type has at least one item.
        If DataTable1.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub LueAssetType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LueAssetType.Leave

        ' When no type is entered nothing is queried, and the description and grid keep their
        ' earlier contents.
        If LueAssetType.Text = "" Then
            Exit Sub
        End If

        Try
            sqlconn.Open()
            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandText = "SELECT desc_thai FROM SOLDEVO_TYPE WHERE ASSET_TYPE = @ASSET_TYPE"
            sqlCmd.Parameters.Add(New SqlParameter("@ASSET_TYPE", LueAssetType.Text))
            Dim sqlReader As SqlDataReader = sqlCmd.ExecuteReader
            If sqlReader.Read Then TbxDesc.Text = CStr(sqlReader.Item("desc_thai"))
            ' The reader must be closed before ShowTable runs another command on the same open
            ' connection.
            sqlReader.Close()
            ShowTable()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub

    Private Sub BindAssetGroup()

        Dim sqlCmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As New DataTable

        Try
            'เปิด การ เชื่อมต่อ กับ ฐาน ข้อ มูล 
            sqlconn.Open()
            ' สร้าง command
            sqlCmd = sqlconn.CreateCommand
            'กำหนดชื่อ field ของ field ที่ต้องการ จำนวน 2 Field ที่ ต้องการ 
            sqlCmd.CommandText = "select asset_type, desc_thai from soldevo_type"
            'สร้าง dataadapter
            da = New SqlDataAdapter
            'ให้ command ที่ สร้างขึ้น ใส่ เข้า dataadapter
            da.SelectCommand = sqlCmd
            'ดึง ข้อมูล จาก dataadapter มา ใส่ ไว้ใน datatable
            da.Fill(dt)
            'กำหนดให้ lookupedit มี datasource เป็น datatable 
            LueAssetType.Properties.DataSource = dt
            'กำหนดให้Field ที่ แสดงข้อมูล 
            LueAssetType.Properties.Columns.Item(0).FieldName = "asset_type"
            LueAssetType.Properties.Columns.Item(1).FieldName = "desc_thai"
            LueAssetType.Properties.DisplayMember = "asset_type"
            ' Display and value are both asset_type, so the lookup's Text is the type code that
            ' the Leave handler queries with.
            LueAssetType.Properties.ValueMember = "asset_type"
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    Private Sub SearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This must be set before BindAssetGroup opens the connection.
        sqlconn.ConnectionString = Configuration.GetSqlConnString()
        BindAssetGroup()

    End Sub
End Class
