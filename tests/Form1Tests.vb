' One test for each job of the main window (Form1), through its own handlers, against the stand-in.
Imports System.IO

''' <summary>
''' Each test opens the main window under a login name and checks its controls and, through Sql, the
''' stored rows. The codes and counts expected below rest on the rows the database holds when a test
''' starts, which the delete test puts at six SOLDEVO_ITEM rows.
''' </summary>
Public Class Form1Tests
    Inherits ProgramTest

    ''' <summary>Logs in as User and lists the office-equipment tab (type 5) for group and department.</summary>
    Private Function Listed(ByVal User As String, ByVal Group As String, ByVal Dept As String) As Form1
        Dim F As Form1 = OpenMain(User)
        ' The tab is chosen before the group and department are typed because changing tab rebinds
        ' the group list and empties LueAssetGroup.Text, as the tab-change test expects. In the
        ' other order the list would be built with no group.
        F.XtraTabControl1.SelectedTabPage = F.XtraTabPage5
        F.LueAssetGroup.Text = Group
        F.LueDepartCode.Text = Dept
        ' ShowTable fills DataTable1, which Codes and the assertions read back.
        Run(F, "ShowTable")
        Return F
    End Function

    ''' <summary>
    ''' Returns each row's ASSET_CODE in the table's own order, so callers that don't assert an
    ''' order sort both sides first.
    ''' </summary>
    Private Shared Function Codes(ByVal F As Form1) As String()
        Return F.DataTable1.Rows.Cast(Of DataRow).Select(Function(R) R("ASSET_CODE").ToString).ToArray
    End Function

    <Fact>
    Public Sub ChoosingAServerThroughTheListWhenSeveralMatchThisMachine()
        ' A fresh folder named by a GUID keeps this INI apart from any other run.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        ' The path is read without its first two characters. The existing section is renamed
        ' DATABASE_02 so that a new DATABASE_01 can be numbered ahead of it.
        Dim Ini As String = File.ReadAllText(StandInServer.IniPath.Substring(2)).Replace("[DATABASE_01]", "[DATABASE_02]")
        ' With the count raised to 2 and an empty IPFORMAT on the new section, both sections match
        ' this machine, and that is what brings up the server list. The configuration loader test
        ' shows an empty prefix matching.
        File.WriteAllText(Path.Combine(Folder, "CFG_MULTISERVER.INI"), Ini.Replace("DATABASE_COUNT=1", "DATABASE_COUNT=2") & _
            vbLf & "[DATABASE_01]" & vbLf & "DESCRIPTION=First" & vbLf & "IPFORMAT=" & vbLf & "DATASOURCE=127.0.0.1,1" & vbLf)
        Dim Home As String = Directory.GetCurrentDirectory
        ' Form1 is opened with the temp folder as the current directory, where the new
        ' CFG_MULTISERVER.INI lies. The Finally restores the old directory even when an assert
        ' fails, so later tests read the usual configuration.
        Directory.SetCurrentDirectory(Folder)
        Try
            Dim Shown As New List(Of String)
            ' The callback sees each modal window. For the server list it records the entries,
            ' picks the second one (DATABASE_02) and clicks OK. Login is reached for every window,
            ' the server list included.
            Using Modals As New ModalAnswers(Sub(W As Form)
                                                 If TypeOf W Is SelectServerForm Then
                                                     Dim S As SelectServerForm = CType(W, SelectServerForm)
                                                     Shown.AddRange(S.LstServer.Items.Cast(Of String))
                                                     S.LstServer.SelectedIndex = 1
                                                     S.BtnOK.PerformClick()
                                                 End If
                                                 Login(W, "usr", "pw")
                                             End Sub)
                Dim F As Form1 = Open(Of Form1)()
                ' Entries are expected in section order, DATABASE_01 then DATABASE_02, and the
                ' label names the one picked.
                Assert.Equal(New String() {"First", "Local SOLDEVO (SQL Server stand-in)"}, Shown.ToArray)
                Assert.Equal("Connected Server : Local SOLDEVO (SQL Server stand-in)", F.LblServer.Text)
            End Using
        Finally
            Directory.SetCurrentDirectory(Home)
        End Try
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndForm1LoadGivesEachRoleItsButtons()
        ' AuthenStatus is cleared first so that the False after the wrong password can't be left
        ' over from an earlier login.
        AuthenStatus = False
        Dim L As New LoginForm
        Opened.Add(L)
        L.Show()
        ' A wrong password must give exactly one message and leave the login form open.
        Using Modals As New ModalAnswers
            L.TbxUser.Text = "usr"
            L.TbxPassword.Text = "wrong"
            L.BtnOK.PerformClick()
            Assert.Equal(New String() {"ชื่อผู้ใช้หรือรหัสผ่านไม่ถูกต้อง"}, Modals.Texts.ToArray)
            Assert.False(AuthenStatus)
            Assert.True(L.Visible)
        End Using
        ' The same form then accepts the right password, and usr logs in as department H01 with
        ' login name User.
        L.TbxPassword.Text = "pw"
        L.BtnOK.PerformClick()
        Assert.True(AuthenStatus)
        Assert.Equal("H01", Department)
        Assert.Equal("User", LoginName)

        ' Each login name gets its role in UserDEP and its own buttons. acc may delete and
        ' transfer out but not edit groups, and mgr only edits groups. pur transfers out and
        ' starts on B33, while usr starts on H01 with neither delete nor transfer out.
        Dim Account As Form1 = OpenMain("acc")
        Assert.Equal("account", Field(Account, "UserDEP"))
        Assert.True(Account.BtnDel.Visible And Account.BtnTransOut.Visible)
        Assert.False(Account.BtnEditAssetGroup.Visible)
        Dim Manager As Form1 = OpenMain("mgr")
        Assert.True(Manager.BtnEditAssetGroup.Visible)
        Assert.False(Manager.BtnDel.Visible Or Manager.BtnTransOut.Visible)
        Dim Purchase As Form1 = OpenMain("pur")
        Assert.Equal("purchase", Field(Purchase, "UserDEP"))
        Assert.Equal("B33", Purchase.LueDepartCode.Text)
        Assert.True(Purchase.BtnTransOut.Visible)
        Dim Normal As Form1 = OpenMain("usr")
        Assert.Equal("normal", Field(Normal, "UserDEP"))
        Assert.Equal("H01", Normal.LueDepartCode.Text)
        Assert.False(Normal.BtnTransOut.Visible Or Normal.BtnDel.Visible)
    End Sub

    <Fact>
    Public Sub ShowTableListsATabByGroupDepartmentAndTransferAndATabChangeRebindsGroups()
        ' With no group and no department, acc sees four active codes across PRN001 and CMP001,
        ' and only the set is checked.
        Dim F As Form1 = Listed("acc", "", "")
        Assert.Equal(New String() {"6402-B33-PRN001-0001", "6401-H01-PRN001-0002", "6401-H01-PRN001-0001", "6403-H01-CMP001-0001"}.OrderBy(Function(C) C), Codes(F).OrderBy(Function(C) C))
        F.LueAssetGroup.Text = "PRN001"
        Run(F, "ShowTable")
        Assert.Equal(3, F.DataTable1.Rows.Count)
        ' Group PRN001 left three rows. Adding H01 leaves two, expected with 0002 before 0001.
        F.LueDepartCode.Text = "H01"
        Run(F, "ShowTable")
        Assert.Equal(New String() {"6401-H01-PRN001-0002", "6401-H01-PRN001-0001"}, Codes(F))
        ' Ticking CbxTransfered lists only the transferred WA001 row and neither of the two just
        ' listed.
        F.CbxTransfered.Checked = True
        Run(F, "ShowTable")
        Assert.Equal(New String() {"6401-H01-PRN001-WA001"}, Codes(F))

        ' Selecting another tab alone empties the list and the group. It also rebinds the group
        ' lookup to that tab's type, whose only group is CAR001.
        F.XtraTabControl1.SelectedTabPage = F.XtraTabPage7
        Assert.Equal(0, F.DataTable1.Rows.Count)
        Assert.Equal("", F.LueAssetGroup.Text)
        Dim Groups As DataTable = F.LueAssetGroup.Properties.DataSource
        Assert.Equal("CAR001", Groups.Rows.Cast(Of DataRow).Single()("asset_group"))
    End Sub

    <Fact>
    Public Sub PickingAGroupOrDepartmentSuggestsTheNextRunningNumber()
        Dim F As Form1 = Listed("acc", "PRN001", "")
        ' With no department typed, the suggestion is 6402-B33-PRN001-0002, one past the only B33
        ' code. Model and buy date are filled too while CbxOption4 is ticked.
        F.CbxOption4.Checked = True
        Run(F, "LueAssetGroup_Leave")
        Assert.Equal("6402-B33-PRN001-0002", F.TbxAssetCode.Text)
        Assert.Equal("LB-3", F.TbxModel.Text)
        Assert.Equal("10/06/2022", F.TbxBuyDate.Text)
        ' H01 already has 0001 and 0002, so leaving the department suggests 0003 under the 6401
        ' prefix.
        F.LueDepartCode.Text = "H01"
        Run(F, "LueDepartCode_Leave")
        Assert.Equal("6401-H01-PRN001-0003", F.TbxAssetCode.Text)
        ' Ticking CbxTransfered, with no handler run by the test, moves the suggestion to the WA
        ' series: WA001 exists, so WA002 follows.
        F.CbxTransfered.Checked = True
        Assert.Equal("6401-H01-PRN001-WA002", F.TbxAssetCode.Text)
        ' The edit mask allows only the department codes it names. After the group, the running
        ' part must be W, N or S, then a capital letter and three digits.
        Assert.Contains("-(H01|B33|N01|H02)-", F.TbxAssetCode.Properties.Mask.EditMask)
        Assert.EndsWith("([WNS][A-Z]\d\d\d)", F.TbxAssetCode.Properties.Mask.EditMask)
    End Sub

    <Fact>
    Public Sub LeavingTheCodeOrACCodeLooksThemUp()
        Dim F As Form1 = Listed("usr", "PRN001", "")
        ' An existing code fills its fields and locks the price. An unknown code unlocks price, AC
        ' code and buy date so a new asset can be typed in.
        F.TbxAssetCode.Text = "6401-H01-PRN001-0002"
        Run(F, "TbxAssetCode_Leave")
        Assert.Equal("CP-2", F.TbxModel.Text)
        Assert.False(F.TbxPrice.Enabled)
        F.TbxAssetCode.Text = "6401-H01-PRN001-0099"
        Run(F, "TbxAssetCode_Leave")
        Assert.True(F.TbxPrice.Enabled And F.TbxACCode.Enabled And F.TbxBuyDate.Enabled)

        ' With CbxOption1 ticked, a CAR001 code is found even though the listed group is PRN001.
        ' With CbxOption2 ticked, an unknown code clears the model.
        F.CbxOption1.Checked = True
        F.TbxAssetCode.Text = "6405-N01-CAR001-0001"
        Run(F, "TbxAssetCode_Leave")
        Assert.Equal("TRUCK", F.TbxModel.Text)
        Assert.Equal("05/05/2020", F.TbxBuyDate.Text)
        F.CbxOption2.Checked = True
        F.TbxAssetCode.Text = "6405-N01-CAR001-0099"
        Run(F, "TbxAssetCode_Leave")
        Assert.Equal("", F.TbxModel.Text)

        F.TbxACCode.Focus()
        ' A known AC code gives no message and an unknown one gives a single message, so only one
        ' text is expected.
        Using Modals As New ModalAnswers
            F.TbxACCode.Text = "15100"
            Run(F, "TbxACCode_Leave")
            F.TbxACCode.Text = "99999"
            Run(F, "TbxACCode_Leave")
            Assert.Equal(New String() {"ไม่พบหมายเลขบัญชีทรัพย์สินนี้"}, Modals.Texts.ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub EnterInTheRemarkAddsAnAssetAndRefusesBadInput()
        Dim F As Form1 = Listed("acc", "PRN001", "")
        ' One Enter event is reused for every attempt, and each Enter in the remark box is an add.
        Dim Enter As New KeyEventArgs(Keys.Enter)
        F.TbxRemark.Focus()
        F.CbxOption3.Checked = True
        F.TbxAssetCode.Text = "6404-N01-PRN001-0001"
        F.TbxDesc.Text = "เครื่องพิมพ์ใหม่"
        F.TbxBuyDate.Text = "01/04/2024"
        F.TbxPrice.Text = "4500"
        Using Modals As New ModalAnswers
            ' A valid add shows no message and lists the new code. It stores the buy date as
            ' year-month-day (01/04/2024 becomes 2024-04-01) and suggests 0002 next.
            Run(F, "TbxRemark_KeyDown", F.TbxRemark, Enter)
            Assert.Empty(Modals.Texts)
            Assert.Contains("6404-N01-PRN001-0001", Codes(F))
            Assert.Equal("2024-04-01", Sql("SELECT BUY_DATE FROM SOLDEVO_ITEM WHERE ASSET_CODE = @p0", "6404-N01-PRN001-0001"))
            Assert.Equal("6404-N01-PRN001-0002", F.TbxAssetCode.Text)

            ' Five bad inputs follow, each expected to give one message in this order: the
            ' duplicate code, a code whose group part CMP001 differs from PRN001, a code cut short
            ' (same group message), an empty code, and an empty group.
            F.TbxAssetCode.Text = "6404-N01-PRN001-0001"
            Run(F, "TbxRemark_KeyDown", F.TbxRemark, Enter)
            F.TbxAssetCode.Text = "6404-N01-CMP001-0001"
            Run(F, "TbxRemark_KeyDown", F.TbxRemark, Enter)
            F.TbxAssetCode.Text = "6404-N01-PRN"
            Run(F, "TbxRemark_KeyDown", F.TbxRemark, Enter)
            F.TbxAssetCode.Text = ""
            Run(F, "TbxRemark_KeyDown", F.TbxRemark, Enter)
            F.LueAssetGroup.Text = ""
            Run(F, "TbxRemark_KeyDown", F.TbxRemark, Enter)
            Assert.Equal(New String() {"กรอกข้อมูลซ้ำ", "กรอกหมวดทรัพย์สินในรหัสทรัพย์สินไม่ถูกต้อง", "กรอกหมวดทรัพย์สินในรหัสทรัพย์สินไม่ถูกต้อง", _
                "ยังไม่ได้ระบุ รหัสทรัพย์สินบริษัท ที่ต้องการเพิ่ม", "ยังไม่ได้ระบุ หมวดทรัพย์สิน ที่ต้องการเพิ่ม"}, Modals.Texts.ToArray)
        End Using
        ' A buy date cut short is shown as an error, and no row is saved with a date in its place.
        F.LueAssetGroup.Text = "PRN001"
        F.TbxAssetCode.Text = "6404-N01-PRN001-0003"
        F.TbxBuyDate.Text = "1/04/2024"
        Using Modals As New ModalAnswers
            Run(F, "TbxRemark_KeyDown", F.TbxRemark, Enter)
            Assert.Single(Modals.Texts)
        End Using
        ' Only the add at the start of this test is stored under the 6404 prefix.
        Assert.Equal(1, Sql("SELECT COUNT(*) FROM SOLDEVO_ITEM WHERE ASSET_CODE LIKE '6404-%'"))
    End Sub

    <Fact>
    Public Sub EditSavesTheAssetAndKeepsOtherDepartmentsOut()
        Dim F As Form1 = Listed("acc", "PRN001", "")
        ' Leaving the code box loads the asset. Edit then stores the changed model and keeps the
        ' grid focus on that asset.
        F.TbxAssetCode.Focus()
        F.TbxAssetCode.Text = "6401-H01-PRN001-0001"
        Run(F, "TbxAssetCode_Leave")
        F.TbxModel.Text = "LP-1X"
        F.BtnEdit.PerformClick()
        Assert.Equal("LP-1X", Sql("SELECT MODEL FROM SOLDEVO_ITEM WHERE ASSET_CODE = '6401-H01-PRN001-0001'"))
        Assert.Equal("6401-H01-PRN001-0001", F.GridView1.GetFocusedRowCellValue("ASSET_CODE"))
        ' A code that is not listed leaves the focused row as it was, and a click into the grid reads it.
        Using Modals As New ModalAnswers
            F.TbxAssetCode.Text = "6401-H01-PRN001-0099"
            F.GridControl1.Focus()
            Assert.Empty(Modals.Windows)
        End Using
        Assert.Equal("6401-H01-PRN001-0001", F.TbxAssetCode.Text)
        Using Modals As New ModalAnswers
            ' A code cut off before its group part is refused with the group message.
            F.TbxAssetCode.Text = "6401-H01"
            F.BtnEdit.PerformClick()
            Assert.Equal(New String() {"กรอกหมวดทรัพย์สินในรหัสทรัพย์สินไม่ถูกต้อง"}, Modals.Texts.ToArray)
        End Using

        ' Each user edits an asset of the other department: usr (H01) edits a B33 code and pur
        ' (B33) an H01 code. Both are refused, and the final count shows neither model was stored.
        For Each User As String In New String() {"usr", "pur"}
            Dim Other As Form1 = Listed(User, "PRN001", "")
            Other.TbxAssetCode.Text = IIf(User = "usr", "6402-B33-PRN001-0001", "6401-H01-PRN001-0002")
            Run(Other, "TbxAssetCode_Leave")
            Other.TbxModel.Text = "CHANGED"
            Using Modals As New ModalAnswers
                Other.BtnEdit.PerformClick()
                Assert.Equal(New String() {"ไม่อนุญาติให้แก้ไขทรัพย์สินของแผนกอื่น"}, Modals.Texts.ToArray)
            End Using
        Next
        Assert.Equal(0, Sql("SELECT COUNT(*) FROM SOLDEVO_ITEM WHERE MODEL = 'CHANGED'"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheTickedRowsOnlyAfterYes()
        Dim F As Form1 = Listed("acc", "PRN001", "")
        ' A * in DELETE_FLAG marks rows 0 and 2. Row 1, 6401-H01-PRN001-0002, is the one expected
        ' to stay.
        F.DataTable1.Rows(0)("DELETE_FLAG") = "*"
        F.DataTable1.Rows(2)("DELETE_FLAG") = "*"
        F.TbxAssetCode.Text = F.DataTable1.Rows(0)("ASSET_CODE")
        ' Answering No leaves all six rows. Yes deletes the two marked rows, so six becomes four,
        ' and the last message is the done message.
        Using Modals As New ModalAnswers(Reply:=DialogResult.No)
            F.BtnDel.PerformClick()
        End Using
        Assert.Equal(6, Sql("SELECT COUNT(*) FROM SOLDEVO_ITEM"))
        Using Modals As New ModalAnswers(Reply:=DialogResult.Yes)
            F.BtnDel.PerformClick()
            Assert.Equal("ลบข้อมูลเรียบร้อยแล้ว", Modals.Texts.Last)
        End Using
        Assert.Equal(New String() {"6401-H01-PRN001-0002"}, Codes(F))
        Assert.Equal(4, Sql("SELECT COUNT(*) FROM SOLDEVO_ITEM"))
    End Sub

    <Fact>
    Public Sub SaveAllCommitsEveryListedRowInOneTransaction()
        ' BEGIN_DATE is set on 0001 before listing so the test can check that the save leaves it
        ' alone.
        Sql("UPDATE SOLDEVO_ITEM SET BEGIN_DATE = @p0 WHERE ASSET_CODE = @p1", "2021-02-01", "6401-H01-PRN001-0001")
        Dim F As Form1 = Listed("acc", "PRN001", "H01")
        For Each R As DataRow In F.DataTable1.Rows
            R("REPORT_DP_FLAG") = "*"
            ' Substring(16) skips the 16 characters of 6401-H01-PRN001-, so 6401-H01-PRN001-0002
            ' gets STORE 0002.
            R("LOCATION") = "STORE " & R("ASSET_CODE").ToString.Substring(16)
        Next
        Using Modals As New ModalAnswers
            F.btnSaveAll.PerformClick()
            Assert.Equal(New String() {"All data has been saved."}, Modals.Texts.ToArray)
        End Using
        Assert.Equal("STORE 0002", Sql("SELECT LOCATION FROM SOLDEVO_ITEM WHERE ASSET_CODE = '6401-H01-PRN001-0002'"))
        ' Only the two H01 rows were listed and flagged, so exactly two PRN001 rows carry the
        ' flag.
        Assert.Equal(2, Sql("SELECT COUNT(*) FROM SOLDEVO_ITEM WHERE REPORT_DP_FLAG = '*' AND ASSET_GROUP = 'PRN001'"))
        ' The save leaves the dates alone: 0001 keeps its buy date and the BEGIN_DATE set above,
        ' and 0002's BEGIN_DATE stays null.
        Assert.Equal("2021-01-15|2021-02-01", Sql("SELECT BUY_DATE || '|' || BEGIN_DATE FROM SOLDEVO_ITEM WHERE ASSET_CODE = '6401-H01-PRN001-0001'"))
        Assert.Equal(DBNull.Value, Sql("SELECT BEGIN_DATE FROM SOLDEVO_ITEM WHERE ASSET_CODE = '6401-H01-PRN001-0002'"))
    End Sub

    <Fact>
    Public Sub LifeGivesTheExpiryDateFromTheBuyDate()
        Dim F As Form1 = OpenMain("acc")
        ' 2025 has no 29 February, so five years on from 29/02/2020 the expected expiry is
        ' 28/02/2025.
        F.TbxBuyDate.Text = "29/02/2020"
        F.TbxLife.Text = "5"
        Run(F, "TbxLife_Leave")
        Assert.Equal("28/02/2025", F.TbxExpireDate.Text)
        ' An impossible buy date gives one message and leaves the earlier expiry in place.
        F.TbxBuyDate.Text = "31/02/2020"
        Using Modals As New ModalAnswers
            Run(F, "TbxLife_Leave")
            Assert.Single(Modals.Texts)
        End Using
        Assert.Equal("28/02/2025", F.TbxExpireDate.Text)
    End Sub

    <Fact>
    Public Sub OptionsPanelCtrlRightAndClear()
        Dim F As Form1 = Listed("usr", "PRN001", "H01")
        F.BtnOption.PerformClick()
        Assert.True(F.OptionPanel.Visible)
        F.BtnCloseOption.PerformClick()
        Assert.False(F.OptionPanel.Visible)

        ' With CbxOption5 ticked, Ctrl+Right in the code box moves focus straight to the remark
        ' box.
        F.CbxOption5.Checked = True
        F.TbxAssetCode.Focus()
        Run(F, "TbxAssetCode_KeyDown", F.TbxAssetCode, New KeyEventArgs(Keys.Control Or Keys.Right))
        Assert.Same(F.TbxRemark, F.ActiveControl)

        F.TbxModel.Text = "X"
        ' Clear empties the list, the typed fields and the group, but keeps the department (H01
        ' for usr).
        F.BtnClear.PerformClick()
        Assert.Equal(0, F.DataTable1.Rows.Count)
        Assert.Equal("", F.TbxModel.Text & F.LueAssetGroup.Text)
        Assert.Equal("H01", F.LueDepartCode.Text)
    End Sub

End Class
