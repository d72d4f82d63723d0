Option Explicit On

''' <summary>
''' The asset sticker on A4 label sheets: 24 stickers a sheet, 3 across and 8 down, each laid out as
''' AssetSticker's (barcode, asset code, A/C code). Sizes are in tenths of a millimetre; PrintForm
''' sets the margins.
''' </summary>
Public Class AssetStickerA4
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' InitializeComponent creates the empty Table1 with the AC_CODE and ASSET_CODE columns and
    ''' binds the barcode and both labels to it, so rows added to DataTable1 become stickers.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private _DataTable1 As System.Data.DataTable

    ''' <summary>
    ''' The rows the stickers are printed from (AC_CODE, ASSET_CODE). Setting another table makes the
    ''' report read that one.
    ''' </summary>
    Public Property DataTable1() As System.Data.DataTable
        Get
            Return _DataTable1
        End Get
        Set(ByVal value As System.Data.DataTable)
            _DataTable1 = value
            ' The field and DataSource are set together, so the report reads the same table the
            ' property returns.
            Me.DataSource = value
        End Set
    End Property

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    ''' <summary>
    ''' Draws ASSET_CODE as Code 128 with its text hidden, and XrLAssetCode prints the same code
    ''' beneath it.
    ''' </summary>
    Friend WithEvents XrBarCode1 As DevExpress.XtraReports.UI.XRBarCode
    Friend WithEvents XrLAssetCode As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLACCode As DevExpress.XtraReports.UI.XRLabel

    Private Sub InitializeComponent()
        Dim XrCode128Generator1 As New DevExpress.XtraReports.UI.BarCode.XRCode128Generator
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrBarCode1 = New DevExpress.XtraReports.UI.XRBarCode
        Me.XrLAssetCode = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLACCode = New DevExpress.XtraReports.UI.XRLabel
        Me.DataTable1 = New System.Data.DataTable("Table1")
        Me.DataTable1.Columns.Add("AC_CODE")
        Me.DataTable1.Columns.Add("ASSET_CODE")
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrBarCode1, Me.XrLAssetCode, Me.XrLACCode})
        Me.Detail.Dpi = 254
        Me.Detail.Height = 370
        Me.Detail.MultiColumn.Mode = DevExpress.XtraReports.UI.MultiColumnMode.UseColumnCount
        Me.Detail.MultiColumn.ColumnCount = 3
        Me.Detail.Name = "Detail"
        '
        'XrBarCode1
        '
        Me.XrBarCode1.Alignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrBarCode1.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", Me.DataTable1, "ASSET_CODE", ""))
        Me.XrBarCode1.Dpi = 254
        Me.XrBarCode1.Location = New System.Drawing.Point(20, 40)
        Me.XrBarCode1.Module = 2.0!
        Me.XrBarCode1.ShowText = False
        Me.XrBarCode1.Size = New System.Drawing.Size(620, 170)
        Me.XrBarCode1.Symbology = XrCode128Generator1
        '
        'XrLAssetCode
        '
        Me.XrLAssetCode.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", Me.DataTable1, "ASSET_CODE", ""))
        Me.XrLAssetCode.Dpi = 254
        Me.XrLAssetCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XrLAssetCode.Location = New System.Drawing.Point(20, 220)
        Me.XrLAssetCode.Size = New System.Drawing.Size(620, 50)
        Me.XrLAssetCode.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLACCode
        '
        Me.XrLACCode.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", Me.DataTable1, "AC_CODE", ""))
        Me.XrLACCode.Dpi = 254
        Me.XrLACCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XrLACCode.Location = New System.Drawing.Point(20, 280)
        Me.XrLACCode.Size = New System.Drawing.Size(620, 50)
        Me.XrLACCode.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'AssetStickerA4
        '
        Me.Bands.Add(Me.Detail)
        Me.Dpi = 254
        Me.Margins = New System.Drawing.Printing.Margins(59, 61, 10, 0)
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
    End Sub

End Class
