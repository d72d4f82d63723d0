' One test for each job of the other windows (groups, transfer, search, stickers, reports).
Imports CrystalDecisions.Windows.Forms

''' <summary>
''' Each test opens one window and checks its messages, its lists or report rows, and the stored
''' rows through Sql.
''' </summary>
Public Class FormsTests
    Inherits ProgramTest

    ''' <summary>
    ''' Reads the rows bound to the viewer's only DataGridView child. Single throws if there is none
    ''' or more than one.
    ''' </summary>
    Private Shared Function ViewerRows(ByVal Viewer As CrystalReportViewer) As DataRow()
        Dim Grid As DataGridView = Viewer.Controls.OfType(Of DataGridView).Single
        Return CType(Grid.DataSource, DataTable).Rows.Cast(Of DataRow).ToArray
    End Function

    ''' <summary>
    ''' Returns the text of the viewer's only Label child, which Single requires to exist alone.
    ''' </summary>
    Private Shared Function ViewerText(ByVal Viewer As CrystalReportViewer) As String
        Return Viewer.Controls.OfType(Of Label).Single.Text
    End Function

    <Fact>
    Public Sub AssetGroupManagerAddsChangesAndRemovesGroupsOfAType()
        ' LoginUser is set before the window opens, since mgr is the role that edits groups.
        LoginUser = "mgr"
        Dim F As AssetGroupManager = Open(Of AssetGroupManager)()
        Using Modals As New ModalAnswers
            ' Saving before a type is picked gives the first expected message. Index 4 is type 5,
            ' which lists two groups.
            Run(F, "BtnSave_Click")
            F.CboAssetType.SelectedIndex = 4
            Assert.Equal(2, F.DataTable1.Rows.Count)
            ' CAR001 already belongs to another type, so this save is refused with the second
            ' message, and the row is removed again.
            F.DataTable1.Rows.Add("CAR001", "ซ้ำกับประเภท 7")
            Run(F, "BtnSave_Click")
            F.DataTable1.Rows(F.DataTable1.Rows.Count - 1).Delete()
            ' A description typed into the grid, still in edit when เพิ่ม appends a row.
            Dim Grid As DataGridView = F.GridControl1.Controls.OfType(Of DataGridView).Single
            ' The current cell is put on PRN001's description and left in edit while the add
            ' button appends a row. No DataError may be raised, and the typed text must reach the
            ' stored row.
            Grid.CurrentCell = Grid(1, F.GridView1.LocateByValue(0, F.GridView1.Columns("ASSET_GROUP"), "PRN001"))
            Dim Errors As New List(Of Exception)
            AddHandler Grid.DataError, Sub(G As Object, E As DataGridViewDataErrorEventArgs) Errors.Add(E.Exception)
            Grid.BeginEdit(True)
            Grid.EditingControl.Text = "เครื่องพิมพ์ทุกชนิด"
            F.GridControl1.Controls.OfType(Of ToolStrip).Single.Items.Cast(Of ToolStripItem).First(Function(B) B.Text = "เพิ่ม").PerformClick()
            Assert.Empty(Errors)
            Dim Added As DataRow = F.DataTable1.Rows(F.DataTable1.Rows.Count - 1)
            ' A new row with a description but no group code is refused with the [] message.
            ' PRN001 still has its earlier description afterwards, so the refused save stored
            ' nothing.
            Added("ASSET_GROUP_DESC") = "สแกนเนอร์"
            Run(F, "BtnSave_Click")
            Assert.Equal("เครื่องพิมพ์", Sql("SELECT ASSET_GROUP_DESC FROM SOLDEVO_GROUP WHERE ASSET_GROUP = 'PRN001'"))
            ' Once the code is filled and CMP001 is deleted, the save goes through. It stores type
            ' 5 and the user mgr and leaves two groups listed.
            Added("ASSET_GROUP") = "SCN001"
            F.DataTable1.Select("ASSET_GROUP = 'CMP001'")(0).Delete()
            Run(F, "BtnSave_Click")
            Assert.Equal(New String() {"กรุณาเลือกประเภททรัพย์สินก่อน", _
                "หมายเลขหมวดทรัพย์สิน [CAR001] นี้มีอยู่ในประเภททรัพย์สินอื่นแล้ว ไม่อนุญาติให้กรอกซ้ำ", _
                "หมายเลขหมวดทรัพย์สิน [] นี้มีอยู่ในประเภททรัพย์สินอื่นแล้ว ไม่อนุญาติให้กรอกซ้ำ", _
                "บันทึกข้อมูลเรียบร้อยแล้ว"}, Modals.Texts.ToArray)
        End Using
        Assert.Equal("เครื่องพิมพ์ทุกชนิด|5|mgr", Sql("SELECT ASSET_GROUP_DESC || '|' || ASSET_TYPE || '|' || USER_ID FROM SOLDEVO_GROUP WHERE ASSET_GROUP = 'PRN001'"))
        Assert.Equal("5", Sql("SELECT ASSET_TYPE FROM SOLDEVO_GROUP WHERE ASSET_GROUP = 'SCN001'"))
        Assert.Equal(0, Sql("SELECT COUNT(*) FROM SOLDEVO_GROUP WHERE ASSET_GROUP = 'CMP001'"))
        Assert.Equal(2, F.DataTable1.Rows.Count)
    End Sub

    <Fact>
    Public Sub TransferFormFiltersAndTransfersAnActiveAssetOut()
        LoginUser = "pur"
        Dim F As TransferForm = Open(Of TransferForm)()
        ' Group PRN001 shows four rows, the transferred WA001 among them, and department H01
        ' leaves three. Transfer out stays off until a row gets focus.
        F.LueAssetGroup.Text = "PRN001"
        Run(F, "LueAssetGroup_Leave")
        Assert.Equal(4, F.DataTable1.Rows.Count)
        F.LueDepartCode.Text = "H01"
        Run(F, "LueDepartCode_Leave")
        Assert.Equal(3, F.DataTable1.Rows.Count)
        Assert.False(F.BtnTransOut.Enabled)

        F.GridView1.FocusedRowHandle = F.GridView1.LocateByValue(0, F.GridView1.Columns("ASSET_CODE"), "6401-H01-PRN001-0002")
        Run(F, "GridView1_GotFocus")
        Assert.True(F.BtnTransOut.Enabled)
        F.TbxOutTo.Text = "สาขาลำปาง"
        ' A Yes transfers the focused asset: it is marked cancelled, with the destination in its
        ' remark and the user pur. Focusing it again leaves transfer out off.
        Using Modals As New ModalAnswers(Reply:=DialogResult.Yes)
            Run(F, "BtnTransOut_Click")
            Assert.Equal("โอนออกเรียบร้อยแล้ว", Modals.Texts.Last)
        End Using
        Assert.Equal("*|TRANSFERD TO สาขาลำปาง|pur", Sql("SELECT CANCEL_FLAG || '|' || REMARK || '|' || USER_ID FROM SOLDEVO_ITEM WHERE ASSET_CODE = '6401-H01-PRN001-0002'"))
        F.GridView1.FocusedRowHandle = F.GridView1.LocateByValue(0, F.GridView1.Columns("ASSET_CODE"), "6401-H01-PRN001-0002")
        Run(F, "GridView1_GotFocus")
        Assert.False(F.BtnTransOut.Enabled)
    End Sub

    <Fact>
    Public Sub SearchFormListsTheAssetsOfAType()
        Dim F As SearchForm = Open(Of SearchForm)()
        ' Eight asset types are offered. Type 5 fills its description and lists five assets.
        Assert.Equal(8, CType(F.LueAssetType.Properties.DataSource, DataTable).Rows.Count)
        F.LueAssetType.Text = "5"
        Run(F, "LueAssetType_Leave")
        Assert.Equal("เครื่องใช้ อุปกรณ์สำนักงาน", F.TbxDesc.Text)
        Assert.Equal(5, F.DataTable1.Rows.Count)
    End Sub

    <Fact>
    Public Sub PrintFormPreviewsStickersAndBuildsABatch()
        Dim F As PrintForm = Open(Of PrintForm)()
        Dim Pages As New List(Of Integer)
        ' Every preview window is counted for picture boxes and then closed, so Pages holds one
        ' count per preview, in order.
        Using Modals As New ModalAnswers(Sub(W As Form)
                                             Pages.Add(CountPictures(W))
                                             W.Close()
                                         End Sub)
            ' The three expected messages come from printing with no group, the unknown group
            ' NONE01, and printing the batch after Clear.
            Run(F, "BtnPrintA4_Click")
            F.LueAssetGroup.Text = "NONE01"
            Run(F, "LueAssetGroup_Leave")
            F.LueAssetGroup.Text = "PRN001"
            Run(F, "LueAssetGroup_Leave")
            Assert.Equal("เครื่องพิมพ์", F.TbxDesc.Text)
            F.LueDepartCode.Text = "H01"
            Run(F, "BtnPreview_Click")
            Dim Rows As DataRow() = ViewerRows(F.CrystalReportViewer1)
            Assert.Equal(3, Rows.Length)
            ' The barcode column starts with ChrW(204), the start character Code128 puts first,
            ' followed by the 20-character code.
            Assert.Equal(ChrW(204) & "6401-H01-PRN001-0002", Rows.First(Function(R) R("ASSET_CODE") = "6401-H01-PRN001-0002")("ASSET_CODE_BARCODE").ToString.Substring(0, 21))

            F.NudSkip.Value = 23
            Run(F, "BtnPrintA4_Click")
            Run(F, "BtnPreviewDefault_Click")
            ' Two adds batch the three listed stickers twice, six in all. A page count of 0.25
            ' fits 24 places a sheet, which also spills 23 skipped plus 3 stickers onto a second
            ' sheet.
            Run(F, "BtnAddPrint_Click")
            Run(F, "BtnAddPrint_Click")
            Assert.Equal("6|0.25", F.LblStickerCount.Text & "|" & F.LblPageCount.Text)
            Run(F, "BtnPrintA4Cont_Click")
            Run(F, "BtnClear_Click")
            Assert.Equal("0|0", F.LblStickerCount.Text & "|" & F.LblPageCount.Text)
            Run(F, "BtnPrintA4Cont_Click")
            Assert.Equal(New String() {"กรุณาระบุหมวดทรัพย์สินที่ต้องการก่อน", "ไม่พบหมวดทรัพย์สินนี้", "ยังไม่ได้กำหนดรายการที่ต้องการพิมพ์"}, Modals.Texts.ToArray)
        End Using
        ' 23 skipped places and 3 stickers fill two A4 sheets; the default sticker is one a page.
        Assert.Equal(New Integer() {2, 3, 1}, Pages.ToArray)
    End Sub

    ''' <summary>
    ''' Counts PictureBox controls at every depth below C, not only its direct children.
    ''' </summary>
    Private Shared Function CountPictures(ByVal C As Control) As Integer
        Return C.Controls.OfType(Of PictureBox).Count + C.Controls.Cast(Of Control).Sum(Function(Child) CountPictures(Child))
    End Function

    <Fact>
    Public Sub ReportFormShowsTheRegisterAndTheGroupsOfAType()
        Dim F As New ReportForm With {.UserDEP = "account"}
        Opened.Add(F)
        F.Show()
        F.TbxAssetType.Text = "5"
        Run(F, "BtnPreview_Click")
        ' The type 5 register lists the four PRN001 codes, the transferred WA001 included, and
        ' they are compared after sorting.
        Dim Codes As String() = ViewerRows(F.CrystalReportViewer1).Select(Function(R) R("ASSET_CODE").ToString).OrderBy(Function(C) C).ToArray
        Assert.Equal(New String() {"6401-H01-PRN001-0001", "6401-H01-PRN001-0002", "6401-H01-PRN001-WA001", "6402-B33-PRN001-0001"}, Codes)
        ' Buy dates from 01/01/2022 to 30/04/2022 in H01 leave only 0002, and the from-date
        ' appears in the report's label.
        F.TbxBuyDateFrom.Text = "01/01/2022"
        F.TbxBuyDateTo.Text = "30/04/2022"
        F.LueDepartCode.Text = "H01"
        Run(F, "BtnPreview_Click")
        Assert.Equal("6401-H01-PRN001-0002", ViewerRows(F.CrystalReportViewer1).Single()("ASSET_CODE"))
        Assert.Contains("01/01/2022", ViewerText(F.CrystalReportViewer1))
        ' The second report lists the groups of type 5, two of them.
        F.tbxAssetType3.Text = "5"
        Run(F, "BtnPreview2_Click")
        Assert.Equal(2, ViewerRows(F.CrystalReportViewer1).Length)
    End Sub

End Class
