' Stand-in for DevExpress written for SOLDEVO: reports laid out into page bitmaps and shown in a preview window; printing is not rebuilt.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI.BarCode

Namespace DevExpress.XtraPrinting

    ''' <summary>The value Mod 3 is the horizontal place (near, centre, far), the value \ 3 the vertical one.</summary>
    Public Enum TextAlignment
        ''' <summary>
        ''' MiddleCenter 4 gives 4 Mod 3 = 1 (centre) and 4 \ 3 = 1 (middle). DevExpress numbers
        ''' these members as bit flags starting at TopLeft 1, so the same integer means a different
        ''' alignment in each.
        ''' </summary>
        TopLeft = 0
        TopCenter = 1
        MiddleCenter = 4
    End Enum

End Namespace

Namespace DevExpress.XtraReports.UI.BarCode

    ''' <summary>Marks a bar code as Code 128; ZXing.Net gives the bar pattern.</summary>
    Public Class XRCode128Generator
    End Class

End Namespace

Namespace DevExpress.XtraReports.UI

    Public Enum ReportUnit
        HundredthsOfAnInch
        TenthsOfAMillimeter
    End Enum

    Public Enum MultiColumnMode
        None
        UseColumnCount
    End Enum

    ''' <summary>With UseColumnCount, ColumnCount Detail bands share the page width side by side.</summary>
    Public Class MultiColumn
        Public Property Mode As MultiColumnMode
        Public Property ColumnCount As Integer = 1
    End Class

    ''' <summary>Binds a control's Text to a column of the report's rows.</summary>
    Public Class XRBinding
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property DataMember As String
        Public ReadOnly Property FormatString As String

        ''' <summary>
        ''' The dataSource argument is dropped. Value reads whatever row the report hands it, while
        ''' a DevExpress binding takes its values from the data source it is given.
        ''' </summary>
        Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal formatString As String)
            Me.PropertyName = propertyName
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub

        Friend Function Value(ByVal row As DataRow) As String
            If row Is Nothing OrElse Not row.Table.Columns.Contains(DataMember) Then Return ""
            If String.IsNullOrEmpty(FormatString) Then Return Convert.ToString(row(DataMember))
            Return String.Format(FormatString, row(DataMember))
        End Function
    End Class

    Public Class StyleUsing
        ''' <summary>
        ''' UseFont is never read, so each control draws with its own Font. In DevExpress a true
        ''' value makes the control take its parent's font instead.
        ''' </summary>
        Public Property UseFont As Boolean = True
    End Class

    ''' <summary>Location and Size are in report units.</summary>
    Public MustInherit Class XRControl
        Public Property Dpi As Single
        Public Property Location As Point
        Public Property Size As Size
        Public Property Name As String
        Public Property Font As New Font("Times New Roman", 9.75!)
        Public Property Text As String = ""
        Public Property TextAlignment As TextAlignment
        Public ReadOnly Property DataBindings As New List(Of XRBinding)
        Public ReadOnly Property ParentStyleUsing As New StyleUsing

        Friend Function TextFor(ByVal row As DataRow) As String
            Dim b As XRBinding = DataBindings.Find(Function(x) x.PropertyName = "Text")
            Return If(b Is Nothing, Text, b.Value(row))
        End Function

        Friend Shared Function Layout(ByVal a As TextAlignment) As StringFormat
            Return New StringFormat With {.Alignment = CType(a Mod 3, StringAlignment), .LineAlignment = CType(a \ 3, StringAlignment)}
        End Function

        ''' <summary>Draws into r, in pixels of XtraReport.PreviewDpi; scale is pixels per report unit.</summary>
        Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal r As RectangleF, ByVal scale As Single, ByVal row As DataRow)

        Friend Function FontHeight() As Single
            Return Font.SizeInPoints * XtraReport.PreviewDpi / 72
        End Function

        Friend Sub DrawText(ByVal g As Graphics, ByVal text As String, ByVal r As RectangleF)
            Using f As New Font(Font.FontFamily, FontHeight(), Font.Style, GraphicsUnit.Pixel), sf As StringFormat = Layout(TextAlignment)
                g.DrawString(text, f, Brushes.Black, r, sf)
            End Using
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal r As RectangleF, ByVal scale As Single, ByVal row As DataRow)
            DrawText(g, TextFor(row), r)
        End Sub
    End Class

    ''' <summary>The Code 128 bars of its text, Module report units each, placed by Alignment inside Padding.</summary>
    Public Class XRBarCode
        Inherits XRControl

        Public Property Alignment As TextAlignment
        Public Property [Module] As Single = 2
        Public Property Padding As Integer
        Public Property ShowText As Boolean = True
        Public Property Symbology As XRCode128Generator

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal r As RectangleF, ByVal scale As Single, ByVal row As DataRow)
            Dim text As String = TextFor(row)
            If String.IsNullOrEmpty(text) Then Return
            r.Inflate(-Padding * scale, -Padding * scale)
            If ShowText Then
                Dim textHeight As Single = FontHeight() * 1.3!
                DrawText(g, text, New RectangleF(r.X, r.Bottom - textHeight, r.Width, textHeight))
                r.Height -= textHeight
            End If
            Dim bars As Boolean() = New ZXing.OneD.Code128Writer().encode(text)
            Dim m As Single = Math.Min([Module] * scale, r.Width / bars.Length)
            Dim x As Single = r.X + (r.Width - m * bars.Length) * (Alignment Mod 3) / 2
            For i As Integer = 0 To bars.Length - 1
                If bars(i) Then
                    Dim left As Integer = CInt(x + i * m)
                    g.FillRectangle(Brushes.Black, left, r.Y, CInt(x + (i + 1) * m) - left, r.Height)
                End If
            Next
        End Sub
    End Class

    Public Class Band
        Public ReadOnly Property Controls As New List(Of XRControl)
        Public Property Dpi As Single
        Public Property Height As Integer
        Public Property Name As String
    End Class

    Public Class DetailBand
        Inherits Band

        Public ReadOnly Property MultiColumn As New MultiColumn
    End Class

    ''' <summary>
    ''' One Detail band per row of DataSource (a DataSet's first table, or a DataTable), placed across
    ''' the columns, then down, then onto new pages. Sizes are in ReportUnit.
    ''' </summary>
    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Friend Const PreviewDpi As Single = 200
        Public ReadOnly Property Bands As New List(Of Band)
        Public Property DataSource As Object
        Public Property Dpi As Single = 100
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property PaperKind As PaperKind = PaperKind.Letter
        Public Property ReportUnit As ReportUnit

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Shows the pages modally in a window titled with the report's class name, one PictureBox per page.</summary>
        Public Sub ShowPreviewDialog()
            Dim pages As List(Of Bitmap) = CreatePages()
            Using f As New Form(), panel As New FlowLayoutPanel()
                f.Text = [GetType]().Name
                f.Size = New Size(900, 700)
                f.StartPosition = FormStartPosition.CenterScreen
                panel.Dock = DockStyle.Fill
                panel.AutoScroll = True
                panel.FlowDirection = FlowDirection.TopDown
                panel.WrapContents = False
                panel.BackColor = Color.Gray
                For Each page As Bitmap In pages
                    Dim shown As Size = New Size(CInt(page.Width * 96 / PreviewDpi), CInt(page.Height * 96 / PreviewDpi))
                    panel.Controls.Add(New PictureBox With {.Image = page, .Size = shown, .SizeMode = PictureBoxSizeMode.Zoom, .Margin = New Padding(10)})
                Next
                f.Controls.Add(panel)
                f.ShowDialog()
            End Using
            For Each page As Bitmap In pages
                page.Dispose()
            Next
        End Sub

        Private Function CreatePages() As List(Of Bitmap)
            Dim unitsPerInch As Single = If(ReportUnit = ReportUnit.TenthsOfAMillimeter, 254, 100)
            Dim s As Single = PreviewDpi / unitsPerInch
            Dim size As SizeF = New SizeF(8.5! * unitsPerInch, 11 * unitsPerInch)
            ' Any PaperKind other than A4 and Custom is laid out at Letter size here, whereas
            ' DevExpress gives each paper kind its own size. For example, A4 in hundredths of an
            ' inch comes to about 826.8 by 1169.3 units.
            If PaperKind = PaperKind.A4 Then size = New SizeF(210 / 25.4! * unitsPerInch, 297 / 25.4! * unitsPerInch)
            If PaperKind = PaperKind.Custom Then size = New SizeF(PageWidth, PageHeight)
            Dim usableWidth As Single = size.Width - Margins.Left - Margins.Right
            Dim usableHeight As Single = size.Height - Margins.Top - Margins.Bottom
            ' Only the first DetailBand is laid out, and any other band in Bands is never drawn.
            ' DevExpress prints every band of the report, such as headers and footers.
            Dim detail As DetailBand = Bands.OfType(Of DetailBand)().FirstOrDefault()
            If detail Is Nothing Then detail = New DetailBand()
            Dim columns As Integer = If(detail.MultiColumn.Mode = MultiColumnMode.UseColumnCount, Math.Max(1, detail.MultiColumn.ColumnCount), 1)
            Dim columnWidth As Single = usableWidth / columns

            Dim table As DataTable = TryCast(DataSource, DataTable)
            Dim ds As DataSet = TryCast(DataSource, DataSet)
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then table = ds.Tables(0)
            Dim rows As IEnumerable(Of DataRow) = If(table Is Nothing, New DataRow() {Nothing}, table.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted))

            Dim pages As New List(Of Bitmap)
            Dim g As Graphics = Nothing
            Dim newPage As Action = Sub()
                                        If g IsNot Nothing Then g.Dispose()
                                        Dim page As New Bitmap(CInt(size.Width * s), CInt(size.Height * s), Imaging.PixelFormat.Format24bppRgb)
                                        page.SetResolution(PreviewDpi, PreviewDpi)
                                        pages.Add(page)
                                        g = Graphics.FromImage(page)
                                        g.Clear(Color.White)
                                    End Sub
            Dim column As Integer = 0
            Dim y As Single = 0
            For Each row As DataRow In rows
                If g Is Nothing OrElse (column = 0 AndAlso y > 0 AndAlso y + detail.Height > usableHeight + 1) Then
                    newPage()
                    y = 0
                End If
                Dim left As Single = Margins.Left + column * columnWidth
                Dim top As Single = Margins.Top + y
                For Each c As XRControl In detail.Controls
                    c.Draw(g, New RectangleF((left + c.Location.X) * s, (top + c.Location.Y) * s, c.Size.Width * s, c.Size.Height * s), s, row)
                Next
                column += 1
                If column = columns Then
                    column = 0
                    y += detail.Height
                End If
            Next
            If g Is Nothing Then newPage()
            g.Dispose()
            Return pages
        End Function
    End Class

End Namespace
