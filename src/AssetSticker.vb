Option Explicit On 


''' <summary>
''' Sizes are in tenths of a millimetre, so the 999 x 200 page is 99.9 mm x 20 mm with zero margins,
''' and the 199-high Detail band fits on it.
''' </summary>
Public Class AssetSticker
    Inherits DevExpress.XtraReports.UI.XtraReport

#Region " Designer generated code "

    ''' <summary>
    ''' Calls the parameterless constructor first, so the layout and bindings exist before the
    ''' report is added to the container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the XtraReport designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Designer components are disposed only on an explicit dispose; when disposing is False,
    ''' control passes straight to the base class.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLACCode As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Bindings read AC_CODE and ASSET_CODE from Table1, so loaded data must keep those column
    ''' names.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    ''' <summary>
    ''' Prints ASSET_CODE as text under the barcode, because XrBarCode1 has ShowText False; both
    ''' span x 212 to 995, inside the 999 page width.
    ''' </summary>
    Friend WithEvents XrLAssetCode As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Encodes the same ASSET_CODE column as Code 128 with module 2.6, so the barcode and the text
    ''' under it always match.
    ''' </summary>
    Friend WithEvents XrBarCode1 As DevExpress.XtraReports.UI.XRBarCode

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim XrCode128Generator1 As DevExpress.XtraReports.UI.BarCode.XRCode128Generator = New DevExpress.XtraReports.UI.BarCode.XRCode128Generator
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrBarCode1 = New DevExpress.XtraReports.UI.XRBarCode
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.XrLAssetCode = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLACCode = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.DataSet1 = New System.Data.DataSet
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrBarCode1, Me.XrLAssetCode, Me.XrLACCode, Me.XrLabel1})
        Me.Detail.Dpi = 254
        Me.Detail.Height = 199
        Me.Detail.Name = "Detail"
        '
        'XrBarCode1
        '
        Me.XrBarCode1.Alignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrBarCode1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DataTable1, "ASSET_CODE", "")})
        Me.XrBarCode1.Dpi = 254
        Me.XrBarCode1.Location = New System.Drawing.Point(212, 21)
        Me.XrBarCode1.Module = 2.6!
        Me.XrBarCode1.Name = "XrBarCode1"
        Me.XrBarCode1.Padding = 12
        Me.XrBarCode1.ShowText = False
        Me.XrBarCode1.Size = New System.Drawing.Size(783, 127)
        Me.XrBarCode1.Symbology = XrCode128Generator1
        Me.XrBarCode1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "AC_CODE"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ASSET_CODE"
        '
        'XrLAssetCode
        '
        Me.XrLAssetCode.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DataTable1, "ASSET_CODE", "")})
        Me.XrLAssetCode.Dpi = 254
        Me.XrLAssetCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLAssetCode.Location = New System.Drawing.Point(212, 148)
        Me.XrLAssetCode.Name = "XrLAssetCode"
        Me.XrLAssetCode.ParentStyleUsing.UseFont = False
        Me.XrLAssetCode.Size = New System.Drawing.Size(783, 42)
        Me.XrLAssetCode.Text = "AC CODE"
        Me.XrLAssetCode.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLACCode
        '
        Me.XrLACCode.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DataTable1, "AC_CODE", "")})
        Me.XrLACCode.Dpi = 254
        Me.XrLACCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLACCode.Location = New System.Drawing.Point(16, 148)
        Me.XrLACCode.Name = "XrLACCode"
        Me.XrLACCode.ParentStyleUsing.UseFont = False
        Me.XrLACCode.Size = New System.Drawing.Size(190, 42)
        Me.XrLACCode.Text = "AC CODE"
        Me.XrLACCode.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254
        Me.XrLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel1.Location = New System.Drawing.Point(16, 127)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.ParentStyleUsing.UseFont = False
        Me.XrLabel1.Size = New System.Drawing.Size(190, 42)
        Me.XrLabel1.Text = "AC CODE"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'AssetSticker
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail})
        Me.DataSource = Me.DataSet1
        Me.Dpi = 254
        Me.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        Me.PageHeight = 200
        Me.PageWidth = 999
        Me.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

   
End Class
