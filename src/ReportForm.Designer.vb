Partial Class ReportForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TbxAssetType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnPreview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TbxACCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TbxBuyDateFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbxBuyDateTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LueAssetGroup As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TbxACCodeTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LueDepartCode As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TbxAssetType2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnPreview2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbxAssetName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tbxAssetType3 As DevExpress.XtraEditors.TextEdit
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ReportForm))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TbxAssetType = New DevExpress.XtraEditors.TextEdit()
        Me.BtnPreview = New DevExpress.XtraEditors.SimpleButton()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TbxACCode = New DevExpress.XtraEditors.TextEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TbxBuyDateFrom = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TbxBuyDateTo = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LueAssetGroup = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sqlconn = New System.Data.SqlClient.SqlConnection()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbxACCodeTo = New DevExpress.XtraEditors.TextEdit()
        Me.LueDepartCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.TbxAssetType2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnPreview2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbxAssetName = New DevExpress.XtraEditors.TextEdit()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tbxAssetType3 = New DevExpress.XtraEditors.TextEdit()
        CType(Me.TbxAssetType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxACCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxBuyDateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxBuyDateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LueAssetGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxACCodeTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LueDepartCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAssetType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAssetName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.tbxAssetType3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(920, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("IrisUPC", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(8, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 32)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "ประเภททรัพย์สิน (1-8)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxAssetType
        '
        Me.TbxAssetType.EditValue = "1"
        Me.TbxAssetType.EnterMoveNextControl = True
        Me.TbxAssetType.Location = New System.Drawing.Point(8, 48)
        Me.TbxAssetType.Name = "TbxAssetType"
        Me.TbxAssetType.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxAssetType.Properties.Appearance.Options.UseFont = True
        Me.TbxAssetType.Properties.Mask.EditMask = "1|2|3|4|5|6|7|8"
        Me.TbxAssetType.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAssetType.Properties.Mask.ShowPlaceHolders = False
        Me.TbxAssetType.Size = New System.Drawing.Size(104, 24)
        Me.TbxAssetType.TabIndex = 1
        '
        'BtnPreview
        '
        Me.BtnPreview.Location = New System.Drawing.Point(816, 16)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(80, 56)
        Me.BtnPreview.TabIndex = 14
        Me.BtnPreview.Text = "View Report"
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.DisplayGroupTree = False
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(8, 256)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ReportSource = Nothing
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(904, 488)
        Me.CrystalReportViewer1.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("IrisUPC", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(280, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 32)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "ตั้งแต่ A/C CODE"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxACCode
        '
        Me.TbxACCode.EditValue = ""
        Me.TbxACCode.EnterMoveNextControl = True
        Me.TbxACCode.Location = New System.Drawing.Point(280, 48)
        Me.TbxACCode.Name = "TbxACCode"
        Me.TbxACCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxACCode.Properties.Appearance.Options.UseFont = True
        Me.TbxACCode.Size = New System.Drawing.Size(88, 24)
        Me.TbxACCode.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(456, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 32)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "วันที่ซื้อ ตั้งแต่"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxBuyDateFrom
        '
        Me.TbxBuyDateFrom.EditValue = ""
        Me.TbxBuyDateFrom.EnterMoveNextControl = True
        Me.TbxBuyDateFrom.Location = New System.Drawing.Point(456, 48)
        Me.TbxBuyDateFrom.Name = "TbxBuyDateFrom"
        Me.TbxBuyDateFrom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxBuyDateFrom.Properties.Appearance.Options.UseFont = True
        Me.TbxBuyDateFrom.Properties.Mask.EditMask = "[0-3][0-9]/(01|02|03|04|05|06|07|08|09|10|11|12)/\d\d\d\d"
        Me.TbxBuyDateFrom.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxBuyDateFrom.Properties.Mask.ShowPlaceHolders = False
        Me.TbxBuyDateFrom.Size = New System.Drawing.Size(88, 24)
        Me.TbxBuyDateFrom.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(544, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 32)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "ถึงวันที่"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxBuyDateTo
        '
        Me.TbxBuyDateTo.EditValue = ""
        Me.TbxBuyDateTo.EnterMoveNextControl = True
        Me.TbxBuyDateTo.Location = New System.Drawing.Point(544, 48)
        Me.TbxBuyDateTo.Name = "TbxBuyDateTo"
        Me.TbxBuyDateTo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxBuyDateTo.Properties.Appearance.Options.UseFont = True
        Me.TbxBuyDateTo.Properties.Mask.EditMask = "[0-3][0-9]/(01|02|03|04|05|06|07|08|09|10|11|12)/\d\d\d\d"
        Me.TbxBuyDateTo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxBuyDateTo.Properties.Mask.ShowPlaceHolders = False
        Me.TbxBuyDateTo.Size = New System.Drawing.Size(88, 24)
        Me.TbxBuyDateTo.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(384, 17)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "หมายเหตุ * หากช่องใดไม่กรอกข้อมูล รายงานจะดึงข้อมูลทั้งหมดในช่องนั้นมาแสดง"
        '
        'LueAssetGroup
        '
        Me.LueAssetGroup.EnterMoveNextControl = True
        Me.LueAssetGroup.Location = New System.Drawing.Point(112, 48)
        Me.LueAssetGroup.Name = "LueAssetGroup"
        Me.LueAssetGroup.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.LueAssetGroup.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.LueAssetGroup.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LueAssetGroup.Properties.Appearance.Options.UseBackColor = True
        Me.LueAssetGroup.Properties.Appearance.Options.UseFont = True
        Me.LueAssetGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 10, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.LueAssetGroup.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "Asset Group", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "Asset Group Name", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None)})
        Me.LueAssetGroup.Properties.NullText = ""
        Me.LueAssetGroup.Size = New System.Drawing.Size(88, 24)
        Me.LueAssetGroup.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(200, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 32)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "หน่วยงาน"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(104, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "หมวดทรัพย์สิน"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sqlconn
        '
        Me.sqlconn.ConnectionString = "workstation id=client.example;packet size=4096;data source" & _
            "=dbserver.example;persist security info=False;initial catalog=CS_ACCOUNT"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("IrisUPC", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(368, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 32)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "ถึง A/C CODE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxACCodeTo
        '
        Me.TbxACCodeTo.EditValue = ""
        Me.TbxACCodeTo.EnterMoveNextControl = True
        Me.TbxACCodeTo.Location = New System.Drawing.Point(368, 48)
        Me.TbxACCodeTo.Name = "TbxACCodeTo"
        Me.TbxACCodeTo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxACCodeTo.Properties.Appearance.Options.UseFont = True
        Me.TbxACCodeTo.Size = New System.Drawing.Size(88, 24)
        Me.TbxACCodeTo.TabIndex = 9
        '
        'LueDepartCode
        '
        Me.LueDepartCode.EnterMoveNextControl = True
        Me.LueDepartCode.Location = New System.Drawing.Point(200, 48)
        Me.LueDepartCode.Name = "LueDepartCode"
        Me.LueDepartCode.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.LueDepartCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LueDepartCode.Properties.Appearance.Options.UseFont = True
        Me.LueDepartCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 10, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.LueDepartCode.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "Department ID", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "Department Name", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None)})
        Me.LueDepartCode.Properties.NullText = ""
        Me.LueDepartCode.Size = New System.Drawing.Size(72, 24)
        Me.LueDepartCode.TabIndex = 5
        '
        'TbxAssetType2
        '
        Me.TbxAssetType2.EditValue = "1"
        Me.TbxAssetType2.EnterMoveNextControl = True
        Me.TbxAssetType2.Location = New System.Drawing.Point(1072, 80)
        Me.TbxAssetType2.Name = "TbxAssetType2"
        Me.TbxAssetType2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxAssetType2.Properties.Appearance.Options.UseFont = True
        Me.TbxAssetType2.Properties.Mask.EditMask = "1|2|3|4|5|6|7|8"
        Me.TbxAssetType2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAssetType2.Properties.Mask.ShowPlaceHolders = False
        Me.TbxAssetType2.Size = New System.Drawing.Size(32, 24)
        Me.TbxAssetType2.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("IrisUPC", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 24)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "ประเภททรัพย์สิน (1-8)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(8, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(192, 23)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "พิมพ์รายงาน หมวดทรัพย์สิน ตามประเภท"
        '
        'BtnPreview2
        '
        Me.BtnPreview2.Location = New System.Drawing.Point(112, 128)
        Me.BtnPreview2.Name = "BtnPreview2"
        Me.BtnPreview2.Size = New System.Drawing.Size(80, 48)
        Me.BtnPreview2.TabIndex = 18
        Me.BtnPreview2.Text = "View Report"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("IrisUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(632, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 32)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "รายการ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbxAssetName
        '
        Me.tbxAssetName.EditValue = ""
        Me.tbxAssetName.EnterMoveNextControl = True
        Me.tbxAssetName.Location = New System.Drawing.Point(632, 48)
        Me.tbxAssetName.Name = "tbxAssetName"
        Me.tbxAssetName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAssetName.Properties.Appearance.Options.UseFont = True
        Me.tbxAssetName.Size = New System.Drawing.Size(184, 24)
        Me.tbxAssetName.TabIndex = 22
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.tbxAssetType3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.BtnPreview2)
        Me.Panel1.Controls.Add(Me.LueAssetGroup)
        Me.Panel1.Controls.Add(Me.LueDepartCode)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.TbxAssetType)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TbxACCodeTo)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.tbxAssetName)
        Me.Panel1.Controls.Add(Me.BtnPreview)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TbxACCode)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.TbxBuyDateFrom)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TbxBuyDateTo)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(8, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(904, 184)
        Me.Panel1.TabIndex = 23
        '
        'tbxAssetType3
        '
        Me.tbxAssetType3.EditValue = "1"
        Me.tbxAssetType3.EnterMoveNextControl = True
        Me.tbxAssetType3.Location = New System.Drawing.Point(8, 152)
        Me.tbxAssetType3.Name = "tbxAssetType3"
        Me.tbxAssetType3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAssetType3.Properties.Appearance.Options.UseFont = True
        Me.tbxAssetType3.Properties.Mask.EditMask = "1|2|3|4|5|6|7|8"
        Me.tbxAssetType3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxAssetType3.Properties.Mask.ShowPlaceHolders = False
        Me.tbxAssetType3.Size = New System.Drawing.Size(104, 24)
        Me.tbxAssetType3.TabIndex = 23
        '
        'ReportForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(920, 753)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TbxAssetType2)
        Me.MinimumSize = New System.Drawing.Size(624, 512)
        Me.Name = "ReportForm"
        Me.Text = "ReportForm"
        CType(Me.TbxAssetType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxACCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxBuyDateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxBuyDateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LueAssetGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxACCodeTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LueDepartCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAssetType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAssetName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.tbxAssetType3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
