Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.colCANCEL_FLAG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage
        Me.Label25 = New System.Windows.Forms.Label
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDELETE_FLAG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.colASSET_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAC_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPURCHASE_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDESCRIPTION = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMODEL = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colQTY = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPRICE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colREF = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colBUYDATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colBEGIN_DATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLIFE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colEXPIREDATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colEND_DATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colREMARK = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colREPORT_DP_FLAG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.BtnDel = New DevExpress.XtraEditors.SimpleButton
        Me.BtnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.TbxRemark = New DevExpress.XtraEditors.TextEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.TbxREF = New DevExpress.XtraEditors.TextEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.TbxPrice = New DevExpress.XtraEditors.TextEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.TbxQty = New DevExpress.XtraEditors.TextEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.TbxModel = New DevExpress.XtraEditors.TextEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.TbxDesc = New DevExpress.XtraEditors.TextEdit
        Me.TbxPurchaseCode = New DevExpress.XtraEditors.TextEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TbxAssetCode = New DevExpress.XtraEditors.TextEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.TbxACCode = New DevExpress.XtraEditors.TextEdit
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        Me.DataSet1 = New System.Data.DataSet
        Me.Label17 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.BtnOption = New DevExpress.XtraEditors.SimpleButton
        Me.OptionPanel = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CbxOption1 = New System.Windows.Forms.CheckBox
        Me.CbxOption2 = New System.Windows.Forms.CheckBox
        Me.CbxOption3 = New System.Windows.Forms.CheckBox
        Me.CbxOption4 = New System.Windows.Forms.CheckBox
        Me.CbxOption5 = New System.Windows.Forms.CheckBox
        Me.BtnCloseOption = New DevExpress.XtraEditors.SimpleButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.TbxBuyDate = New DevExpress.XtraEditors.TextEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.TbxLife = New DevExpress.XtraEditors.TextEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.TbxExpireDate = New DevExpress.XtraEditors.TextEdit
        Me.LblVersion = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton
        Me.BtnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.BtnReport = New DevExpress.XtraEditors.SimpleButton
        Me.LblServer = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TbxFirstUsedate = New DevExpress.XtraEditors.TextEdit
        Me.Label24 = New System.Windows.Forms.Label
        Me.TbxEndDate = New DevExpress.XtraEditors.TextEdit
        Me.LueAssetGroup = New DevExpress.XtraEditors.LookUpEdit
        Me.BtnEditAssetGroup = New DevExpress.XtraEditors.SimpleButton
        Me.CbxTransfered = New System.Windows.Forms.CheckBox
        Me.LueDepartCode = New DevExpress.XtraEditors.LookUpEdit
        Me.BtnTransOut = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.BtnSearch = New DevExpress.XtraEditors.SimpleButton
        Me.CbxIsReportDisplay = New System.Windows.Forms.CheckBox
        Me.btnSaveAll = New DevExpress.XtraEditors.SimpleButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.tbxLocation = New DevExpress.XtraEditors.TextEdit
        Me.DataColumn18 = New System.Data.DataColumn
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        Me.XtraTabPage6.SuspendLayout()
        Me.XtraTabPage7.SuspendLayout()
        Me.XtraTabPage8.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxREF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxModel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxPurchaseCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAssetCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxACCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxLife.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxExpireDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxFirstUsedate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LueAssetGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LueDepartCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colCANCEL_FLAG
        '
        Me.colCANCEL_FLAG.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.colCANCEL_FLAG.AppearanceHeader.Options.UseFont = True
        Me.colCANCEL_FLAG.AppearanceHeader.Options.UseTextOptions = True
        Me.colCANCEL_FLAG.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCANCEL_FLAG.Caption = "ยกเลิกแล้ว"
        Me.colCANCEL_FLAG.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colCANCEL_FLAG.FieldName = "CANCEL_FLAG"
        Me.colCANCEL_FLAG.Name = "colCANCEL_FLAG"
        Me.colCANCEL_FLAG.OptionsColumn.AllowEdit = False
        Me.colCANCEL_FLAG.Visible = True
        Me.colCANCEL_FLAG.VisibleIndex = 16
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEdit1.ValueChecked = "*"
        Me.RepositoryItemCheckEdit1.ValueGrayed = ""
        Me.RepositoryItemCheckEdit1.ValueUnchecked = Nothing
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("DilleniaUPC", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.Controls.Add(Me.XtraTabPage1)
        Me.XtraTabControl1.Controls.Add(Me.XtraTabPage2)
        Me.XtraTabControl1.Controls.Add(Me.XtraTabPage3)
        Me.XtraTabControl1.Controls.Add(Me.XtraTabPage4)
        Me.XtraTabControl1.Controls.Add(Me.XtraTabPage5)
        Me.XtraTabControl1.Controls.Add(Me.XtraTabPage6)
        Me.XtraTabControl1.Controls.Add(Me.XtraTabPage7)
        Me.XtraTabControl1.Controls.Add(Me.XtraTabPage8)
        Me.XtraTabControl1.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl1.Location = New System.Drawing.Point(8, 64)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(1000, 96)
        Me.XtraTabControl1.TabIndex = 20
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage6, Me.XtraTabPage7, Me.XtraTabPage8})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage1.Controls.Add(Me.Label1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(996, 62)
        Me.XtraTabPage1.Text = "1. ที่ดินและส่วนปรับปรุงที่ดิน"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("IrisUPC", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(944, 56)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "1. ที่ดิน และ ส่วนปรับปรุงที่ดิน (Land && Land improvment)"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage2.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage2.Controls.Add(Me.Label2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(996, 62)
        Me.XtraTabPage2.Text = "2. อาคารโรงงานและสิ่งปลูกสร้าง"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("IrisUPC", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(944, 56)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "2. อาคารโรงงาน-สำนักงานและสิ่งปลูกสร้าง (Building && Structure)"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage3.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage3.Controls.Add(Me.Label3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(996, 62)
        Me.XtraTabPage3.Text = "3. เครื่องจักร "
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("IrisUPC", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(944, 48)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "3. เครื่องจักร (Machineries)"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage4.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage4.Controls.Add(Me.Label4)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(996, 62)
        Me.XtraTabPage4.Text = "4. อุปกรณ์ เครื่องใช้ในโรงงาน"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("IrisUPC", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(944, 56)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "4. อุปกรณ์ - เครื่องมือ เครื่องใช้ในโรงงาน (Tools and Equipment)"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage5.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage5.Controls.Add(Me.Label5)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(996, 62)
        Me.XtraTabPage5.Text = "5. เครื่องใช้ อุปกรณ์สำนักงาน"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("IrisUPC", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(944, 56)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "5. เครื่องใช้สำนักงาน - อุปกรณ์สำนักงาน (Office Equipment)"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage6.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage6.Controls.Add(Me.Label6)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(996, 62)
        Me.XtraTabPage6.Text = "6. เครื่องตกแต่ง เฟอร์นิเจอร์"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("IrisUPC", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(944, 48)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "6. เครื่องตกแต่ง - เฟอร์นิเจอร์ (Furniture && Fixture)"
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage7.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage7.Controls.Add(Me.Label7)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(996, 62)
        Me.XtraTabPage7.Text = "7. รถยนต์และรถบรรทุก"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("IrisUPC", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(944, 56)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "7. รถยนต์ และ รถบรรทุก (Vehicles)"
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage8.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage8.Controls.Add(Me.Label25)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.Size = New System.Drawing.Size(996, 62)
        Me.XtraTabPage8.Text = "8. โปรแกรมคอมพิวเตอร์"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("IrisUPC", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(16, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(944, 56)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "8. โปรแกรมคอมพิวเตอร์ (Computer system)"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataSource = Me.DataTable1
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(8, 352)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit2, Me.RepositoryItemCheckEdit3, Me.RepositoryItemCheckEdit4})
        Me.GridControl1.Size = New System.Drawing.Size(1000, 328)
        Me.GridControl1.TabIndex = 19
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18})
        Me.DataTable1.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"ASSET_CODE"}, True)})
        Me.DataTable1.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn2}
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "AC_CODE"
        '
        'DataColumn2
        '
        Me.DataColumn2.AllowDBNull = False
        Me.DataColumn2.ColumnName = "ASSET_CODE"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "PURCHASE_CODE"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "ASSET_GROUP_DESC"
        Me.DataColumn4.ColumnName = "ASSET_GROUP_DESC"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "MODEL"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "QTY"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "PRICE"
        Me.DataColumn7.DataType = GetType(Decimal)
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "REF"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "REMARK"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "BUY_DATE"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "LIFE"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "EXPIRE_DATE"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "BEGIN_DATE"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "END_DATE"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "CANCEL_FLAG"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "DELETE_FLAG"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "REPORT_DP_FLAG"
        '
        'GridView1
        '
        Me.GridView1.ActiveFilterEnabled = False
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDELETE_FLAG, Me.colASSET_CODE, Me.colAC_CODE, Me.colPURCHASE_CODE, Me.colDESCRIPTION, Me.colMODEL, Me.colQTY, Me.colPRICE, Me.colREF, Me.colBUYDATE, Me.colBEGIN_DATE, Me.colLIFE, Me.colEXPIREDATE, Me.colEND_DATE, Me.colREMARK, Me.colCANCEL_FLAG, Me.colREPORT_DP_FLAG})
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        StyleFormatCondition1.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.DarkGray
        StyleFormatCondition1.Appearance.Options.UseBackColor = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colCANCEL_FLAG
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = "*"
        Me.GridView1.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "QTY", Nothing, "#")})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.RowHeight = 24
        Me.GridView1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colAC_CODE, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colDELETE_FLAG
        '
        Me.colDELETE_FLAG.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.colDELETE_FLAG.AppearanceHeader.Options.UseFont = True
        Me.colDELETE_FLAG.AppearanceHeader.Options.UseTextOptions = True
        Me.colDELETE_FLAG.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDELETE_FLAG.Caption = "ลบ"
        Me.colDELETE_FLAG.ColumnEdit = Me.RepositoryItemCheckEdit3
        Me.colDELETE_FLAG.FieldName = "DELETE_FLAG"
        Me.colDELETE_FLAG.Name = "colDELETE_FLAG"
        Me.colDELETE_FLAG.Visible = True
        Me.colDELETE_FLAG.VisibleIndex = 0
        Me.colDELETE_FLAG.Width = 60
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.RepositoryItemCheckEdit3.LookAndFeel.UseWindowsXPTheme = False
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        Me.RepositoryItemCheckEdit3.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEdit3.ValueChecked = "*"
        Me.RepositoryItemCheckEdit3.ValueUnchecked = Nothing
        '
        'colASSET_CODE
        '
        Me.colASSET_CODE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colASSET_CODE.AppearanceHeader.Options.UseFont = True
        Me.colASSET_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.colASSET_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colASSET_CODE.Caption = "รหัสทรัพย์สินบริษัท"
        Me.colASSET_CODE.FieldName = "ASSET_CODE"
        Me.colASSET_CODE.Name = "colASSET_CODE"
        Me.colASSET_CODE.OptionsColumn.AllowEdit = False
        Me.colASSET_CODE.Visible = True
        Me.colASSET_CODE.VisibleIndex = 2
        Me.colASSET_CODE.Width = 136
        '
        'colAC_CODE
        '
        Me.colAC_CODE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colAC_CODE.AppearanceHeader.Options.UseFont = True
        Me.colAC_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.colAC_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAC_CODE.Caption = "A/C CODE"
        Me.colAC_CODE.FieldName = "AC_CODE"
        Me.colAC_CODE.Name = "colAC_CODE"
        Me.colAC_CODE.OptionsColumn.AllowEdit = False
        Me.colAC_CODE.OptionsColumn.AllowFocus = False
        Me.colAC_CODE.Visible = True
        Me.colAC_CODE.VisibleIndex = 3
        Me.colAC_CODE.Width = 101
        '
        'colPURCHASE_CODE
        '
        Me.colPURCHASE_CODE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colPURCHASE_CODE.AppearanceHeader.Options.UseFont = True
        Me.colPURCHASE_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.colPURCHASE_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPURCHASE_CODE.Caption = "รหัสของจัดซื้อ"
        Me.colPURCHASE_CODE.FieldName = "PURCHASE_CODE"
        Me.colPURCHASE_CODE.Name = "colPURCHASE_CODE"
        Me.colPURCHASE_CODE.OptionsColumn.AllowEdit = False
        Me.colPURCHASE_CODE.Visible = True
        Me.colPURCHASE_CODE.VisibleIndex = 4
        Me.colPURCHASE_CODE.Width = 132
        '
        'colDESCRIPTION
        '
        Me.colDESCRIPTION.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colDESCRIPTION.AppearanceHeader.Options.UseFont = True
        Me.colDESCRIPTION.AppearanceHeader.Options.UseTextOptions = True
        Me.colDESCRIPTION.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDESCRIPTION.Caption = "รายการ"
        Me.colDESCRIPTION.FieldName = "ASSET_GROUP_DESC"
        Me.colDESCRIPTION.Name = "colDESCRIPTION"
        Me.colDESCRIPTION.OptionsColumn.AllowEdit = False
        Me.colDESCRIPTION.Visible = True
        Me.colDESCRIPTION.VisibleIndex = 5
        Me.colDESCRIPTION.Width = 202
        '
        'colMODEL
        '
        Me.colMODEL.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colMODEL.AppearanceHeader.Options.UseFont = True
        Me.colMODEL.AppearanceHeader.Options.UseTextOptions = True
        Me.colMODEL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMODEL.Caption = "ขนาด/ยี่ห้อ/รุ่น"
        Me.colMODEL.FieldName = "MODEL"
        Me.colMODEL.Name = "colMODEL"
        Me.colMODEL.OptionsColumn.AllowEdit = False
        Me.colMODEL.Visible = True
        Me.colMODEL.VisibleIndex = 6
        Me.colMODEL.Width = 163
        '
        'colQTY
        '
        Me.colQTY.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colQTY.AppearanceHeader.Options.UseFont = True
        Me.colQTY.AppearanceHeader.Options.UseTextOptions = True
        Me.colQTY.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQTY.Caption = "จำนวน"
        Me.colQTY.DisplayFormat.FormatString = "n0"
        Me.colQTY.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colQTY.FieldName = "QTY"
        Me.colQTY.Name = "colQTY"
        Me.colQTY.OptionsColumn.AllowEdit = False
        Me.colQTY.Visible = True
        Me.colQTY.VisibleIndex = 7
        Me.colQTY.Width = 98
        '
        'colPRICE
        '
        Me.colPRICE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colPRICE.AppearanceHeader.Options.UseFont = True
        Me.colPRICE.AppearanceHeader.Options.UseTextOptions = True
        Me.colPRICE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPRICE.Caption = "ราคา"
        Me.colPRICE.DisplayFormat.FormatString = "n"
        Me.colPRICE.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPRICE.FieldName = "PRICE"
        Me.colPRICE.Name = "colPRICE"
        Me.colPRICE.OptionsColumn.AllowEdit = False
        Me.colPRICE.Visible = True
        Me.colPRICE.VisibleIndex = 8
        Me.colPRICE.Width = 91
        '
        'colREF
        '
        Me.colREF.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colREF.AppearanceHeader.Options.UseFont = True
        Me.colREF.AppearanceHeader.Options.UseTextOptions = True
        Me.colREF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colREF.Caption = "ผู้เบิก/ทะเบียนรถ"
        Me.colREF.FieldName = "REF"
        Me.colREF.Name = "colREF"
        Me.colREF.OptionsColumn.AllowEdit = False
        Me.colREF.Visible = True
        Me.colREF.VisibleIndex = 9
        Me.colREF.Width = 126
        '
        'colBUYDATE
        '
        Me.colBUYDATE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colBUYDATE.AppearanceHeader.Options.UseFont = True
        Me.colBUYDATE.AppearanceHeader.Options.UseTextOptions = True
        Me.colBUYDATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBUYDATE.Caption = "วันที่ซื้อ"
        Me.colBUYDATE.FieldName = "BUY_DATE"
        Me.colBUYDATE.Name = "colBUYDATE"
        Me.colBUYDATE.OptionsColumn.AllowEdit = False
        Me.colBUYDATE.Visible = True
        Me.colBUYDATE.VisibleIndex = 10
        Me.colBUYDATE.Width = 100
        '
        'colBEGIN_DATE
        '
        Me.colBEGIN_DATE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colBEGIN_DATE.AppearanceHeader.Options.UseFont = True
        Me.colBEGIN_DATE.AppearanceHeader.Options.UseTextOptions = True
        Me.colBEGIN_DATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBEGIN_DATE.Caption = "วันที่เริ่มใช้"
        Me.colBEGIN_DATE.FieldName = "BEGIN_DATE"
        Me.colBEGIN_DATE.Name = "colBEGIN_DATE"
        Me.colBEGIN_DATE.OptionsColumn.AllowEdit = False
        Me.colBEGIN_DATE.Visible = True
        Me.colBEGIN_DATE.VisibleIndex = 11
        Me.colBEGIN_DATE.Width = 90
        '
        'colLIFE
        '
        Me.colLIFE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colLIFE.AppearanceHeader.Options.UseFont = True
        Me.colLIFE.AppearanceHeader.Options.UseTextOptions = True
        Me.colLIFE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLIFE.Caption = "อายุใช้งาน"
        Me.colLIFE.FieldName = "LIFE"
        Me.colLIFE.Name = "colLIFE"
        Me.colLIFE.OptionsColumn.AllowEdit = False
        Me.colLIFE.Visible = True
        Me.colLIFE.VisibleIndex = 12
        Me.colLIFE.Width = 71
        '
        'colEXPIREDATE
        '
        Me.colEXPIREDATE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colEXPIREDATE.AppearanceHeader.Options.UseFont = True
        Me.colEXPIREDATE.AppearanceHeader.Options.UseTextOptions = True
        Me.colEXPIREDATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEXPIREDATE.Caption = "วันที่หมดอายุ"
        Me.colEXPIREDATE.FieldName = "EXPIRE_DATE"
        Me.colEXPIREDATE.Name = "colEXPIREDATE"
        Me.colEXPIREDATE.OptionsColumn.AllowEdit = False
        Me.colEXPIREDATE.Visible = True
        Me.colEXPIREDATE.VisibleIndex = 13
        Me.colEXPIREDATE.Width = 102
        '
        'colEND_DATE
        '
        Me.colEND_DATE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colEND_DATE.AppearanceHeader.Options.UseFont = True
        Me.colEND_DATE.AppearanceHeader.Options.UseTextOptions = True
        Me.colEND_DATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEND_DATE.Caption = "วันที่ขาย/โอน"
        Me.colEND_DATE.FieldName = "END_DATE"
        Me.colEND_DATE.Name = "colEND_DATE"
        Me.colEND_DATE.OptionsColumn.AllowEdit = False
        Me.colEND_DATE.Visible = True
        Me.colEND_DATE.VisibleIndex = 14
        '
        'colREMARK
        '
        Me.colREMARK.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.colREMARK.AppearanceHeader.Options.UseFont = True
        Me.colREMARK.AppearanceHeader.Options.UseTextOptions = True
        Me.colREMARK.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colREMARK.Caption = "หมายเหตุ"
        Me.colREMARK.FieldName = "REMARK"
        Me.colREMARK.Name = "colREMARK"
        Me.colREMARK.OptionsColumn.AllowEdit = False
        Me.colREMARK.Visible = True
        Me.colREMARK.VisibleIndex = 15
        Me.colREMARK.Width = 325
        '
        'colREPORT_DP_FLAG
        '
        Me.colREPORT_DP_FLAG.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colREPORT_DP_FLAG.AppearanceHeader.Options.UseFont = True
        Me.colREPORT_DP_FLAG.AppearanceHeader.Options.UseTextOptions = True
        Me.colREPORT_DP_FLAG.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colREPORT_DP_FLAG.Caption = "No RPT"
        Me.colREPORT_DP_FLAG.ColumnEdit = Me.RepositoryItemCheckEdit4
        Me.colREPORT_DP_FLAG.FieldName = "REPORT_DP_FLAG"
        Me.colREPORT_DP_FLAG.Name = "colREPORT_DP_FLAG"
        Me.colREPORT_DP_FLAG.Visible = True
        Me.colREPORT_DP_FLAG.VisibleIndex = 1
        '
        'RepositoryItemCheckEdit4
        '
        Me.RepositoryItemCheckEdit4.AutoHeight = False
        Me.RepositoryItemCheckEdit4.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.RepositoryItemCheckEdit4.LookAndFeel.UseWindowsXPTheme = False
        Me.RepositoryItemCheckEdit4.Name = "RepositoryItemCheckEdit4"
        Me.RepositoryItemCheckEdit4.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEdit4.ValueChecked = "*"
        Me.RepositoryItemCheckEdit4.ValueUnchecked = Nothing
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.Appearance.ForeColor = System.Drawing.Color.Brown
        Me.BtnDel.Appearance.Options.UseForeColor = True
        Me.BtnDel.Location = New System.Drawing.Point(816, 288)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(96, 23)
        Me.BtnDel.TabIndex = 17
        Me.BtnDel.Text = "ลบ"
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.Location = New System.Drawing.Point(912, 288)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(96, 23)
        Me.BtnEdit.TabIndex = 18
        Me.BtnEdit.Text = "บันทึกส่วนที่แก้ไข"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(800, 224)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(208, 32)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "หมายเหตุ *"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxRemark
        '
        Me.TbxRemark.EditValue = ""
        Me.TbxRemark.Location = New System.Drawing.Point(800, 256)
        Me.TbxRemark.Name = "TbxRemark"
        Me.TbxRemark.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxRemark.Properties.Appearance.Options.UseFont = True
        Me.TbxRemark.Size = New System.Drawing.Size(208, 22)
        Me.TbxRemark.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(208, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 32)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "ผู้เบิก/ทะเบียนรถ"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxREF
        '
        Me.TbxREF.EditValue = ""
        Me.TbxREF.EnterMoveNextControl = True
        Me.TbxREF.Location = New System.Drawing.Point(208, 256)
        Me.TbxREF.Name = "TbxREF"
        Me.TbxREF.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxREF.Properties.Appearance.Options.UseFont = True
        Me.TbxREF.Size = New System.Drawing.Size(136, 22)
        Me.TbxREF.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(104, 224)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 32)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "ราคา"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxPrice
        '
        Me.TbxPrice.EditValue = ""
        Me.TbxPrice.EnterMoveNextControl = True
        Me.TbxPrice.Location = New System.Drawing.Point(104, 256)
        Me.TbxPrice.Name = "TbxPrice"
        Me.TbxPrice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxPrice.Properties.Appearance.Options.UseFont = True
        Me.TbxPrice.Properties.Mask.EditMask = "f"
        Me.TbxPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxPrice.Size = New System.Drawing.Size(104, 22)
        Me.TbxPrice.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(8, 224)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 32)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "จำนวน"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxQty
        '
        Me.TbxQty.EditValue = ""
        Me.TbxQty.EnterMoveNextControl = True
        Me.TbxQty.Location = New System.Drawing.Point(8, 256)
        Me.TbxQty.Name = "TbxQty"
        Me.TbxQty.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxQty.Properties.Appearance.Options.UseFont = True
        Me.TbxQty.Properties.Mask.EditMask = "d"
        Me.TbxQty.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxQty.Size = New System.Drawing.Size(96, 22)
        Me.TbxQty.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(800, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(208, 32)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "ขนาด/ยี่ห้อ/รุ่น"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxModel
        '
        Me.TbxModel.EditValue = ""
        Me.TbxModel.EnterMoveNextControl = True
        Me.TbxModel.Location = New System.Drawing.Point(800, 200)
        Me.TbxModel.Name = "TbxModel"
        Me.TbxModel.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxModel.Properties.Appearance.Options.UseFont = True
        Me.TbxModel.Size = New System.Drawing.Size(208, 22)
        Me.TbxModel.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(424, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 32)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "รหัสของจัดซื้อ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxDesc
        '
        Me.TbxDesc.EditValue = ""
        Me.TbxDesc.EnterMoveNextControl = True
        Me.TbxDesc.Location = New System.Drawing.Point(576, 200)
        Me.TbxDesc.Name = "TbxDesc"
        Me.TbxDesc.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbxDesc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxDesc.Properties.Appearance.Options.UseBackColor = True
        Me.TbxDesc.Properties.Appearance.Options.UseFont = True
        Me.TbxDesc.Properties.ReadOnly = True
        Me.TbxDesc.Size = New System.Drawing.Size(224, 22)
        Me.TbxDesc.TabIndex = 5
        Me.TbxDesc.TabStop = False
        '
        'TbxPurchaseCode
        '
        Me.TbxPurchaseCode.EditValue = ""
        Me.TbxPurchaseCode.EnterMoveNextControl = True
        Me.TbxPurchaseCode.Location = New System.Drawing.Point(424, 200)
        Me.TbxPurchaseCode.Name = "TbxPurchaseCode"
        Me.TbxPurchaseCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxPurchaseCode.Properties.Appearance.Options.UseFont = True
        Me.TbxPurchaseCode.Size = New System.Drawing.Size(152, 22)
        Me.TbxPurchaseCode.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(576, 168)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(224, 32)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "รายการ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(176, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 32)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "รหัสทรัพย์สินบริษัท"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxAssetCode
        '
        Me.TbxAssetCode.EditValue = "0611-H01-000025-0001"
        Me.TbxAssetCode.EnterMoveNextControl = True
        Me.TbxAssetCode.Location = New System.Drawing.Point(176, 200)
        Me.TbxAssetCode.Name = "TbxAssetCode"
        Me.TbxAssetCode.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TbxAssetCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxAssetCode.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAssetCode.Properties.Appearance.Options.UseFont = True
        Me.TbxAssetCode.Properties.Mask.EditMask = "(\d\d[01]\d)-([HBN](01|02|03|04|05|06|07|08|09|10|11|12|13|14|15|16|17|18|19|20|21|2" & _
            "2|23|24|25|26|27|28|29|30|31|32|33|34|35|36|50))-([A-Z0-9]{6})-(\d\d\d\d)"
        Me.TbxAssetCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAssetCode.Properties.Mask.ShowPlaceHolders = False
        Me.TbxAssetCode.Size = New System.Drawing.Size(168, 22)
        Me.TbxAssetCode.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(344, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 32)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "A/C CODE"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxACCode
        '
        Me.TbxACCode.EditValue = "10010"
        Me.TbxACCode.EnterMoveNextControl = True
        Me.TbxACCode.Location = New System.Drawing.Point(344, 200)
        Me.TbxACCode.Name = "TbxACCode"
        Me.TbxACCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxACCode.Properties.Appearance.Options.UseFont = True
        Me.TbxACCode.Size = New System.Drawing.Size(80, 22)
        Me.TbxACCode.TabIndex = 3
        '
        'sqlconn
        '
        Me.sqlconn.ConnectionString = "workstation id=workstation.example;packet size=4096;data source" & _
            "=dbserver.example;persist security info=False;initial catalog=CS_ACCOUNT"
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(256, 328)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(265, 17)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "*การกด Enter ที่ช่องหมายเหตุ จะเป็นการเพิ่มข้อมูลทันที"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1016, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'BtnOption
        '
        Me.BtnOption.Location = New System.Drawing.Point(640, 288)
        Me.BtnOption.Name = "BtnOption"
        Me.BtnOption.Size = New System.Drawing.Size(72, 23)
        Me.BtnOption.TabIndex = 21
        Me.BtnOption.Text = "OPTION"
        '
        'OptionPanel
        '
        Me.OptionPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionPanel.Controls.Add(Me.GroupBox1)
        Me.OptionPanel.Controls.Add(Me.BtnCloseOption)
        Me.OptionPanel.Location = New System.Drawing.Point(8, 448)
        Me.OptionPanel.Name = "OptionPanel"
        Me.OptionPanel.Size = New System.Drawing.Size(1000, 136)
        Me.OptionPanel.TabIndex = 22
        Me.OptionPanel.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CbxOption1)
        Me.GroupBox1.Controls.Add(Me.CbxOption2)
        Me.GroupBox1.Controls.Add(Me.CbxOption3)
        Me.GroupBox1.Controls.Add(Me.CbxOption4)
        Me.GroupBox1.Controls.Add(Me.CbxOption5)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(984, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Option"
        '
        'CbxOption1
        '
        Me.CbxOption1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CbxOption1.Location = New System.Drawing.Point(688, 40)
        Me.CbxOption1.Name = "CbxOption1"
        Me.CbxOption1.Size = New System.Drawing.Size(272, 24)
        Me.CbxOption1.TabIndex = 3
        Me.CbxOption1.Text = "สามารถค้นหาข้อมูลจากการป้อนรหัสทรัพย์สินได้"
        Me.CbxOption1.Visible = False
        '
        'CbxOption2
        '
        Me.CbxOption2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CbxOption2.Location = New System.Drawing.Point(688, 64)
        Me.CbxOption2.Name = "CbxOption2"
        Me.CbxOption2.Size = New System.Drawing.Size(288, 24)
        Me.CbxOption2.TabIndex = 4
        Me.CbxOption2.Text = "ล้างช่องกรอกข้อมูลเมื่อค้นหาตามรหัสทรัพย์สินไม่พบ"
        Me.CbxOption2.Visible = False
        '
        'CbxOption3
        '
        Me.CbxOption3.Checked = True
        Me.CbxOption3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbxOption3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CbxOption3.Location = New System.Drawing.Point(16, 16)
        Me.CbxOption3.Name = "CbxOption3"
        Me.CbxOption3.Size = New System.Drawing.Size(456, 24)
        Me.CbxOption3.TabIndex = 0
        Me.CbxOption3.Text = "เพิ่มเลข Running ในช่องกรอกรหัสทรัพย์สินบริษัทให้อัตโนมัติหลังจากเพิ่มข้อมูลใหม่"
        '
        'CbxOption4
        '
        Me.CbxOption4.Checked = True
        Me.CbxOption4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbxOption4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CbxOption4.Location = New System.Drawing.Point(16, 40)
        Me.CbxOption4.Name = "CbxOption4"
        Me.CbxOption4.Size = New System.Drawing.Size(520, 24)
        Me.CbxOption4.TabIndex = 1
        Me.CbxOption4.Text = "เพิ่มเลข Running ในช่องกรอกรหัสทรัพย์สินบริษัทให้อัตโนมัติหลังจากกรอกหมวดทรัพย์สิ" & _
            "นถูกต้อง"
        '
        'CbxOption5
        '
        Me.CbxOption5.Checked = True
        Me.CbxOption5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbxOption5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CbxOption5.Location = New System.Drawing.Point(16, 64)
        Me.CbxOption5.Name = "CbxOption5"
        Me.CbxOption5.Size = New System.Drawing.Size(424, 24)
        Me.CbxOption5.TabIndex = 2
        Me.CbxOption5.Text = "สามารถ กด Ctrl+Right ที่ช่องรหัสทรัพย์สิน เพื่อกระโดดมายังช่องหมายเหตุได้"
        '
        'BtnCloseOption
        '
        Me.BtnCloseOption.Location = New System.Drawing.Point(0, 112)
        Me.BtnCloseOption.Name = "BtnCloseOption"
        Me.BtnCloseOption.Size = New System.Drawing.Size(72, 23)
        Me.BtnCloseOption.TabIndex = 0
        Me.BtnCloseOption.Text = "ปิด OPTION"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(344, 224)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 32)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "วันที่ซื้อ"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxBuyDate
        '
        Me.TbxBuyDate.EditValue = ""
        Me.TbxBuyDate.EnterMoveNextControl = True
        Me.TbxBuyDate.Location = New System.Drawing.Point(344, 256)
        Me.TbxBuyDate.Name = "TbxBuyDate"
        Me.TbxBuyDate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxBuyDate.Properties.Appearance.Options.UseFont = True
        Me.TbxBuyDate.Properties.Mask.EditMask = "[0-3][0-9]/(01|02|03|04|05|06|07|08|09|10|11|12)/\d\d\d\d"
        Me.TbxBuyDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxBuyDate.Properties.Mask.ShowPlaceHolders = False
        Me.TbxBuyDate.Size = New System.Drawing.Size(96, 22)
        Me.TbxBuyDate.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label19.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(536, 224)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 32)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "อายุใช้งาน (ปี)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxLife
        '
        Me.TbxLife.EditValue = ""
        Me.TbxLife.EnterMoveNextControl = True
        Me.TbxLife.Location = New System.Drawing.Point(536, 256)
        Me.TbxLife.Name = "TbxLife"
        Me.TbxLife.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxLife.Properties.Appearance.Options.UseFont = True
        Me.TbxLife.Properties.Mask.EditMask = "d"
        Me.TbxLife.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxLife.Size = New System.Drawing.Size(88, 22)
        Me.TbxLife.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label20.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(624, 224)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 32)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "วันที่หมดอายุ"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxExpireDate
        '
        Me.TbxExpireDate.EditValue = ""
        Me.TbxExpireDate.EnterMoveNextControl = True
        Me.TbxExpireDate.Location = New System.Drawing.Point(624, 256)
        Me.TbxExpireDate.Name = "TbxExpireDate"
        Me.TbxExpireDate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxExpireDate.Properties.Appearance.Options.UseFont = True
        Me.TbxExpireDate.Properties.Mask.EditMask = "[0-3][0-9]/(01|02|03|04|05|06|07|08|09|10|11|12)/\d\d\d\d"
        Me.TbxExpireDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxExpireDate.Properties.Mask.ShowPlaceHolders = False
        Me.TbxExpireDate.Size = New System.Drawing.Size(88, 22)
        Me.TbxExpireDate.TabIndex = 13
        '
        'LblVersion
        '
        Me.LblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Location = New System.Drawing.Point(840, 688)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(168, 16)
        Me.LblVersion.TabIndex = 23
        Me.LblVersion.Text = "Version 1.2.3.4"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(8, 168)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 32)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "หมวดทรัพย์สิน"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(712, 288)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(96, 23)
        Me.BtnClear.TabIndex = 16
        Me.BtnClear.Text = "CLEAR"
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Appearance.ForeColor = System.Drawing.Color.DodgerBlue
        Me.BtnPrint.Appearance.Options.UseForeColor = True
        Me.BtnPrint.Location = New System.Drawing.Point(904, 104)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(96, 24)
        Me.BtnPrint.TabIndex = 39
        Me.BtnPrint.Text = "PRINT STICKER"
        '
        'BtnReport
        '
        Me.BtnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnReport.Appearance.ForeColor = System.Drawing.Color.LimeGreen
        Me.BtnReport.Appearance.Options.UseForeColor = True
        Me.BtnReport.Location = New System.Drawing.Point(904, 128)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(96, 24)
        Me.BtnReport.TabIndex = 40
        Me.BtnReport.Text = "PRINT REPORT"
        '
        'LblServer
        '
        Me.LblServer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblServer.AutoSize = True
        Me.LblServer.BackColor = System.Drawing.Color.Transparent
        Me.LblServer.Location = New System.Drawing.Point(8, 687)
        Me.LblServer.Name = "LblServer"
        Me.LblServer.Size = New System.Drawing.Size(101, 16)
        Me.LblServer.TabIndex = 23
        Me.LblServer.Text = "Connected Server : "
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(104, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 32)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "หน่วยงาน"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label23.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(440, 224)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 32)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "วันที่เริ่มใช้"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxFirstUsedate
        '
        Me.TbxFirstUsedate.EditValue = ""
        Me.TbxFirstUsedate.EnterMoveNextControl = True
        Me.TbxFirstUsedate.Location = New System.Drawing.Point(440, 256)
        Me.TbxFirstUsedate.Name = "TbxFirstUsedate"
        Me.TbxFirstUsedate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxFirstUsedate.Properties.Appearance.Options.UseFont = True
        Me.TbxFirstUsedate.Properties.Mask.EditMask = "[0-3][0-9]/(01|02|03|04|05|06|07|08|09|10|11|12)/\d\d\d\d"
        Me.TbxFirstUsedate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxFirstUsedate.Properties.Mask.ShowPlaceHolders = False
        Me.TbxFirstUsedate.Size = New System.Drawing.Size(96, 22)
        Me.TbxFirstUsedate.TabIndex = 11
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(712, 224)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 32)
        Me.Label24.TabIndex = 37
        Me.Label24.Text = "วันที่ขาย/โอน"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxEndDate
        '
        Me.TbxEndDate.EditValue = ""
        Me.TbxEndDate.EnterMoveNextControl = True
        Me.TbxEndDate.Location = New System.Drawing.Point(712, 256)
        Me.TbxEndDate.Name = "TbxEndDate"
        Me.TbxEndDate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxEndDate.Properties.Appearance.Options.UseFont = True
        Me.TbxEndDate.Properties.Mask.EditMask = "[0-3][0-9]/(01|02|03|04|05|06|07|08|09|10|11|12)/\d\d\d\d"
        Me.TbxEndDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxEndDate.Properties.Mask.ShowPlaceHolders = False
        Me.TbxEndDate.Size = New System.Drawing.Size(88, 22)
        Me.TbxEndDate.TabIndex = 14
        '
        'LueAssetGroup
        '
        Me.LueAssetGroup.EnterMoveNextControl = True
        Me.LueAssetGroup.Location = New System.Drawing.Point(8, 200)
        Me.LueAssetGroup.Name = "LueAssetGroup"
        Me.LueAssetGroup.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.LueAssetGroup.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.LueAssetGroup.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LueAssetGroup.Properties.Appearance.Options.UseBackColor = True
        Me.LueAssetGroup.Properties.Appearance.Options.UseFont = True
        Me.LueAssetGroup.Properties.AutoSearchColumnIndex = 1
        Me.LueAssetGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 10, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.LueAssetGroup.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "Asset Group", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "Asset Group Name", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None)})
        Me.LueAssetGroup.Properties.HeaderClickMode = DevExpress.XtraEditors.Controls.HeaderClickMode.AutoSearch
        Me.LueAssetGroup.Properties.NullText = ""
        Me.LueAssetGroup.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LueAssetGroup.Size = New System.Drawing.Size(96, 22)
        Me.LueAssetGroup.TabIndex = 0
        '
        'BtnEditAssetGroup
        '
        Me.BtnEditAssetGroup.Appearance.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.BtnEditAssetGroup.Appearance.Options.UseForeColor = True
        Me.BtnEditAssetGroup.Location = New System.Drawing.Point(640, 312)
        Me.BtnEditAssetGroup.Name = "BtnEditAssetGroup"
        Me.BtnEditAssetGroup.Size = New System.Drawing.Size(168, 23)
        Me.BtnEditAssetGroup.TabIndex = 16
        Me.BtnEditAssetGroup.Text = "แก้ไขหมวดทรัพย์สิน"
        Me.BtnEditAssetGroup.Visible = False
        '
        'CbxTransfered
        '
        Me.CbxTransfered.BackColor = System.Drawing.Color.Transparent
        Me.CbxTransfered.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CbxTransfered.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.CbxTransfered.Location = New System.Drawing.Point(256, 280)
        Me.CbxTransfered.Name = "CbxTransfered"
        Me.CbxTransfered.Size = New System.Drawing.Size(168, 24)
        Me.CbxTransfered.TabIndex = 17
        Me.CbxTransfered.Text = "ทำรายการทรัพย์สินที่โอนมา"
        '
        'LueDepartCode
        '
        Me.LueDepartCode.EnterMoveNextControl = True
        Me.LueDepartCode.Location = New System.Drawing.Point(104, 200)
        Me.LueDepartCode.Name = "LueDepartCode"
        Me.LueDepartCode.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.LueDepartCode.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.LueDepartCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LueDepartCode.Properties.Appearance.Options.UseBackColor = True
        Me.LueDepartCode.Properties.Appearance.Options.UseFont = True
        Me.LueDepartCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 10, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.LueDepartCode.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "Department ID", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "Department Name", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None)})
        Me.LueDepartCode.Properties.NullText = ""
        Me.LueDepartCode.Size = New System.Drawing.Size(72, 22)
        Me.LueDepartCode.TabIndex = 1
        '
        'BtnTransOut
        '
        Me.BtnTransOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnTransOut.Appearance.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.BtnTransOut.Appearance.Options.UseForeColor = True
        Me.BtnTransOut.Location = New System.Drawing.Point(816, 312)
        Me.BtnTransOut.Name = "BtnTransOut"
        Me.BtnTransOut.Size = New System.Drawing.Size(96, 23)
        Me.BtnTransOut.TabIndex = 16
        Me.BtnTransOut.Text = "ทำรายการโอนออก"
        Me.BtnTransOut.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.LimeGreen
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(904, 35)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(96, 24)
        Me.SimpleButton2.TabIndex = 42
        Me.SimpleButton2.Text = "PRINT REPORT"
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(0, 64)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(1000, 96)
        Me.PopupContainerControl1.TabIndex = 43
        Me.PopupContainerControl1.Text = "PopupContainerControl1"
        '
        'BtnSearch
        '
        Me.BtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch.Appearance.ForeColor = System.Drawing.Color.DodgerBlue
        Me.BtnSearch.Appearance.Options.UseForeColor = True
        Me.BtnSearch.Location = New System.Drawing.Point(904, 8)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(96, 24)
        Me.BtnSearch.TabIndex = 44
        Me.BtnSearch.Text = "SEARCH ASSET"
        '
        'CbxIsReportDisplay
        '
        Me.CbxIsReportDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbxIsReportDisplay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CbxIsReportDisplay.Location = New System.Drawing.Point(256, 304)
        Me.CbxIsReportDisplay.Name = "CbxIsReportDisplay"
        Me.CbxIsReportDisplay.Size = New System.Drawing.Size(264, 24)
        Me.CbxIsReportDisplay.TabIndex = 5
        Me.CbxIsReportDisplay.Text = "ไม่ให้แสดงรายการทรัพย์สินนี้บนรายงาน"
        '
        'btnSaveAll
        '
        Me.btnSaveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAll.Location = New System.Drawing.Point(912, 312)
        Me.btnSaveAll.Name = "btnSaveAll"
        Me.btnSaveAll.Size = New System.Drawing.Size(96, 23)
        Me.btnSaveAll.TabIndex = 45
        Me.btnSaveAll.Text = "บันทึกทั้งหมด"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label26.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(8, 280)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(224, 24)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "สถานที่เก็บ"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbxLocation
        '
        Me.tbxLocation.EditValue = ""
        Me.tbxLocation.Location = New System.Drawing.Point(8, 304)
        Me.tbxLocation.Name = "tbxLocation"
        Me.tbxLocation.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxLocation.Properties.Appearance.Options.UseFont = True
        Me.tbxLocation.Size = New System.Drawing.Size(224, 22)
        Me.tbxLocation.TabIndex = 47
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "LOCATION"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 703)
        Me.Controls.Add(Me.tbxLocation)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.btnSaveAll)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.OptionPanel)
        Me.Controls.Add(Me.LueAssetGroup)
        Me.Controls.Add(Me.BtnReport)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.LblServer)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TbxRemark)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TbxREF)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TbxPrice)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TbxQty)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TbxModel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TbxDesc)
        Me.Controls.Add(Me.TbxPurchaseCode)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TbxAssetCode)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TbxACCode)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.BtnOption)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TbxBuyDate)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TbxLife)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TbxExpireDate)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TbxFirstUsedate)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TbxEndDate)
        Me.Controls.Add(Me.BtnEditAssetGroup)
        Me.Controls.Add(Me.CbxTransfered)
        Me.Controls.Add(Me.LueDepartCode)
        Me.Controls.Add(Me.BtnTransOut)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.CbxIsReportDisplay)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(1024, 730)
        Me.Name = "Form1"
        Me.Text = "ZALVETIA ASSET"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        Me.XtraTabPage6.ResumeLayout(False)
        Me.XtraTabPage7.ResumeLayout(False)
        Me.XtraTabPage8.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxREF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxModel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxPurchaseCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAssetCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxACCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionPanel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.TbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxLife.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxExpireDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxFirstUsedate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LueAssetGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LueDepartCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
