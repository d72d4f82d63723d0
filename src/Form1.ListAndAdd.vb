' Runs a Windows Forms screen for entering and listing asset records in a SQL Server database, one
' asset type per tab. On load it picks a server, logs in and sets the user's role. It then fills
' the group and department lookups and clears the inputs. Pressing Enter in the remark box checks
' the entry, saves it through a stored procedure and reloads the grid, which takes its filters
' from the same lookups. All methods share one connection, sqlconn. The methods that open it also
' close it in Finally, so each one expects the connection to be closed when it starts.
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub ClearTbx()
        ' Normal and purchase users keep their department in the lookup, because Form1_Load puts
        ' their own Department there and ShowTable uses it to limit the rows to that department.
        ' Other roles get it cleared with the rest of the form. At load this runs before UserDEP
        ' is assigned.
        If Not (UserDEP = "normal" Or UserDEP = "purchase") Then
            LueDepartCode.Text = ""
        End If

        LueAssetGroup.Text = ""
        TbxACCode.Text = ""
        TbxAssetCode.Text = ""
        TbxPurchaseCode.Text = ""
        TbxDesc.Text = ""
        TbxModel.Text = ""
        TbxQty.Text = ""
        TbxPrice.Text = ""
        TbxREF.Text = ""
        TbxBuyDate.Text = ""
        TbxFirstUsedate.Text = ""
        TbxEndDate.Text = ""
        TbxLife.Text = ""
        TbxExpireDate.Text = ""
        TbxRemark.Text = ""
        CbxIsReportDisplay.Checked = False
        tbxLocation.Text = ""
    End Sub

    ''' <summary>
    ''' Reloads the grid's table for the current tab and returns True when at least one row matches.
    ''' The WHERE clause always joins items to groups on characters 10 to 15 of the asset code, and
    ''' matches TRANS_FLAG to the Transferred box. Four branches add the optional filters: an empty
    ''' group or department text means no filter on that field.
    ''' </summary>
    Private Function ShowTable() As Boolean

        Dim myCommand As SqlClient.SqlCommand = sqlconn.CreateCommand()
        Dim myAdapter As New SqlClient.SqlDataAdapter

        Dim AssetType, AssetDept, AssetGroup As String

        ' Asset type is the tab position plus one, so the first tab gives "1". AddRow, IsExist and
        ' BindAssetGroup use the same mapping.
        AssetType = (XtraTabControl1.SelectedTabPageIndex + 1).ToString
        AssetGroup = LueAssetGroup.Text
        AssetDept = LueDepartCode.Text

        ' Both variants end in "and", so the string is put straight after WHERE and before the
        ' join condition.
        Dim strTransfered As String = IIf(CbxTransfered.Checked, "TRANS_FLAG = '*' and ", "TRANS_FLAG is null and ")

        If AssetGroup = "" And AssetDept = "" Then

            ' Style 103 in CONVERT gives dd/mm/yyyy text, the same layout that ThaiDate2DBDate
            ' reads back.
            myCommand.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, " & _
                                    "CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, " & _
                                    "CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, " & _
                                    "CONVERT(VARCHAR(20),END_DATE,103) END_DATE, " & _
                                    "AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE," & _
                                    "AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, " & _
                                    "AI.CANCEL_FLAG, AI.REPORT_DP_FLAG, AI.LOCATION " & _
                                    " FROM SOLDEVO_ITEM AI, SOLDEVO_GROUP AG " & _
                                    "WHERE " + strTransfered + " SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP AND AI.ASSET_TYPE = '" & AssetType & "'" & _
                                    " ORDER BY AI.ASSET_CODE DESC"

        ElseIf AssetGroup <> "" And AssetDept = "" Then

            myCommand.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, " & _
                                    "CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, " & _
                                    "CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, " & _
                                    "CONVERT(VARCHAR(20),END_DATE,103) END_DATE, " & _
                                    " AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE," & _
                                    "AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, " & _
                                    "AI.CANCEL_FLAG, AI.REPORT_DP_FLAG, AI.LOCATION " & _
                                    " FROM SOLDEVO_ITEM  AI, SOLDEVO_GROUP AG " & _
                                    "WHERE " + strTransfered + " SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP AND " & _
                                    " AI.ASSET_TYPE = '" & AssetType & "'" & _
                                    " AND AI.ASSET_GROUP = @ASSET_GROUP" & _
                                    " ORDER BY AI.ASSET_CODE DESC"
            myCommand.Parameters.Add("@ASSET_GROUP", AssetGroup)

        ElseIf AssetGroup = "" And AssetDept <> "" Then

            ' SQL SUBSTRING is 1-based, so the department is characters 6 to 8 of the asset code.
            ' For example, a code whose characters 6 to 8 are the department_id picked in
            ' LueDepartCode passes this filter.
            myCommand.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, " & _
                                    "CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, " & _
                                    "CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, " & _
                                    "CONVERT(VARCHAR(20),END_DATE,103) END_DATE, " & _
                                    " AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE," & _
                                    "AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, " & _
                                    "AI.CANCEL_FLAG, AI.REPORT_DP_FLAG, AI.LOCATION " & _
                                    " FROM SOLDEVO_ITEM  AI, SOLDEVO_GROUP AG " & _
                                    "WHERE " + strTransfered + " SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP AND " & _
                                    " AI.ASSET_TYPE = '" & AssetType & "'" & _
                                    " AND SUBSTRING(AI.ASSET_CODE,6,3) = @ASSET_DEPT" & _
                                    " ORDER BY AI.ASSET_CODE DESC"
            myCommand.Parameters.Add("@ASSET_DEPT", AssetDept)

        Else

            myCommand.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, " & _
                                    "CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, " & _
                                    "CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, " & _
                                    "CONVERT(VARCHAR(20),END_DATE,103) END_DATE, " & _
                                    " AI.ASSET_CODE, AI.ASSET_GROUP, AI.ASSET_TYPE, AI.AC_CODE,AG.ASSET_GROUP_DESC,AI.PURCHASE_CODE," & _
                                    "AI.MODEL,AI.QTY,AI.PRICE,AI.REF,AI.LIFE,AI.REMARK, " & _
                                    "AI.CANCEL_FLAG, AI.REPORT_DP_FLAG, AI.LOCATION " & _
                                    " FROM SOLDEVO_ITEM  AI, SOLDEVO_GROUP AG " & _
                                    "WHERE " + strTransfered + " SUBSTRING(AI.ASSET_CODE,10,6) = AG.ASSET_GROUP AND " & _
                                    " AI.ASSET_TYPE = '" & AssetType & "'" & _
                                    " AND AI.ASSET_GROUP = @ASSET_GROUP" & _
                                    " AND SUBSTRING(AI.ASSET_CODE,6,3) = @ASSET_DEPT" & _
                                    " ORDER BY AI.ASSET_CODE DESC"
            myCommand.Parameters.Add("@ASSET_GROUP", AssetGroup)
            myCommand.Parameters.Add("@ASSET_DEPT", AssetDept)

        End If

        myAdapter.SelectCommand = myCommand
        ' DataSet1 is cleared before Fill, because Fill adds rows to a table that already has
        ' some. The adapter opens the connection itself if it is closed, and leaves it as it found
        ' it.
        DataSet1.Clear()
        myAdapter.Fill(DataTable1)

        If DataTable1.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reports whether this type and code already exist with the same transfer state as the
    ''' checkbox. The same code can therefore be entered once as transferred and once as not
    ''' transferred. If the query fails, it shows the error and returns False, which callers read as
    ''' "not a duplicate".
    ''' </summary>
    Private Function IsExist(ByVal AssetType As String, ByVal RunningAssetCode As String) As Boolean

        IsExist = False

        Dim strTransfered As String = IIf(CbxTransfered.Checked, "and TRANS_FLAG = '*'", "and TRANS_FLAG is null")

        Try
            sqlconn.Open()
            Dim myCommand As SqlClient.SqlCommand = sqlconn.CreateCommand()
            myCommand.CommandText = " SELECT ASSET_TYPE, ASSET_CODE FROM SOLDEVO_ITEM " & _
                                    " WHERE ASSET_TYPE = @ASSET_TYPE    and ASSET_CODE = @ASSET_CODE " & strTransfered

            myCommand.Parameters.Add("@ASSET_TYPE", AssetType)
            myCommand.Parameters.Add("@ASSET_CODE", RunningAssetCode)

            Dim myreader As SqlClient.SqlDataReader = myCommand.ExecuteReader

            ' Returning inside Try still runs Finally, so the connection is closed on every path.
            If myreader.Read Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            sqlconn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Saves the form through the ASSET_SAVE stored procedure and refreshes the grid. It returns
    ''' False without touching the database when group or code is empty, and also when the call
    ''' throws. In that case the error message is shown and nothing further runs.
    ''' </summary>
    Private Function AddRow() As Boolean

        If LueAssetGroup.Text = "" Or TbxAssetCode.Text = "" Then
            Return False
        Else
            Try
                sqlconn.Open()
                Dim myCommand As SqlClient.SqlCommand = sqlconn.CreateCommand()
                myCommand.CommandType = CommandType.StoredProcedure
                myCommand.CommandText = "[ASSET_SAVE]"

                myCommand.Parameters.Add("@ASSET_GROUP", LueAssetGroup.Text)
                myCommand.Parameters.Add("@ASSET_TYPE", (XtraTabControl1.SelectedTabPageIndex + 1).ToString)
                ' An empty box is sent as DBNull, except PRICE, which becomes 0, and LOCATION,
                ' which is always sent as typed.
                myCommand.Parameters.Add("@AC_CODE", IIf(TbxACCode.Text = "", DBNull.Value, TbxACCode.Text))
                myCommand.Parameters.Add("@ASSET_CODE", TbxAssetCode.Text)
                myCommand.Parameters.Add("@PURCHASE_CODE", IIf(TbxPurchaseCode.Text = "", DBNull.Value, TbxPurchaseCode.Text))
                myCommand.Parameters.Add("@DESCRIPTION", IIf(TbxDesc.Text = "", DBNull.Value, TbxDesc.Text))
                myCommand.Parameters.Add("@MODEL", IIf(TbxModel.Text = "", DBNull.Value, TbxModel.Text))
                myCommand.Parameters.Add("@QTY", IIf(TbxQty.Text = "", DBNull.Value, TbxQty.Text))
                myCommand.Parameters.Add("@PRICE", IIf(TbxPrice.Text = "", 0, TbxPrice.Text))
                myCommand.Parameters.Add("@REF", IIf(TbxREF.Text = "", DBNull.Value, TbxREF.Text))
                ' VB's IIf evaluates both branches, so ThaiDate2DBDate runs even for an empty box.
                ' It returns "" for empty input, and that is what keeps this line from throwing. A
                ' badly formed date does throw, and the Catch below turns it into a message and a
                ' False result.
                myCommand.Parameters.Add("@BUY_DATE", IIf(TbxBuyDate.Text = "", DBNull.Value, ThaiDate2DBDate(TbxBuyDate.Text)))
                myCommand.Parameters.Add("@BEGIN_DATE", IIf(TbxFirstUsedate.Text = "", DBNull.Value, ThaiDate2DBDate(TbxFirstUsedate.Text)))
                myCommand.Parameters.Add("@LIFE", IIf(TbxLife.Text = "", DBNull.Value, TbxLife.Text))
                myCommand.Parameters.Add("@EXPIRE_DATE", IIf(TbxExpireDate.Text = "", DBNull.Value, ThaiDate2DBDate(TbxExpireDate.Text)))
                myCommand.Parameters.Add("@END_DATE", IIf(TbxEndDate.Text = "", DBNull.Value, ThaiDate2DBDate(TbxEndDate.Text)))
                myCommand.Parameters.Add("@REMARK", IIf(TbxRemark.Text = "", DBNull.Value, TbxRemark.Text))
                myCommand.Parameters.Add("@TRANS_FLAG", IIf(CbxTransfered.Checked, "*", DBNull.Value))
                myCommand.Parameters.Add("@REPORT_DP_FLAG", IIf(CbxIsReportDisplay.Checked, "*", DBNull.Value))
                myCommand.Parameters.Add("@LOCATION", tbxLocation.Text)

                ' LoginUser is sent with every save, alongside the transfer and report flags,
                ' which use "*" for set and DBNull for clear.
                myCommand.Parameters.Add("@USER_ID", LoginUser)

                myCommand.ExecuteNonQuery()

                ' ShowTable runs while the connection is still open here. Its adapter leaves it
                ' open, and Finally closes it.
                ShowTable()
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            Finally
                sqlconn.Close()
            End Try

            Return True
        End If

    End Function

    ''' <summary>
    ''' The input is read by fixed position: day at 0, month at 3, year at 6. The separators are not
    ''' checked. Input shorter than ten characters makes Substring throw, and the error goes to the
    ''' caller, so no date is saved in its place.
    ''' </summary>
    Private Function ThaiDate2DBDate(ByVal ThDate As String) As String

        ' The empty-string check lets AddRow pass blank date boxes through IIf without an
        ' exception.
        If ThDate = "" Then Return ""

        Dim Day, Month, Year As String

        Try
            Day = ThDate.Substring(0, 2)
            Month = ThDate.Substring(3, 2)
            Year = ThDate.Substring(6, 4)
            ' Rebuilds the text as yyyy-mm-dd from dd/mm/yyyy input.
            Return Year & "-" & Month & "-" & Day
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Converts yyyy-mm-dd text back to dd/mm/yyyy by fixed positions: year at 0, month at 5, day
    ''' at 8. Unlike ThaiDate2DBDate, input shorter than ten characters gives "" instead of an
    ''' error.
    ''' </summary>
    Private Function DBDate2ThaiDate(ByVal DBDate As String) As String

        If DBDate = "" Then Return ""

        Dim Day, Month, Year As String

        Try
            Day = DBDate.Substring(8, 2)
            Month = DBDate.Substring(5, 2)
            Year = DBDate.Substring(0, 4)
            Return Day & "/" & Month & "/" & Year
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Loads the groups for the selected tab's asset type into LueAssetGroup. Both the display and
    ''' value members are the group code, so LueAssetGroup.Text holds the code that ShowTable,
    ''' AddRow and the code-segment check compare against.
    ''' </summary>
    Private Sub BindAssetGroup(ByVal AssetType As String)

        Try
            sqlconn.Open()
            Dim myCommand As SqlClient.SqlCommand = sqlconn.CreateCommand()
            myCommand.CommandText = "select asset_group, asset_group_desc " & _
                                    "from soldevo_group " & _
                                    "where ASSET_TYPE = @ASSET_TYPE"

            myCommand.Parameters.Add("@ASSET_TYPE", (XtraTabControl1.SelectedTabPageIndex + 1).ToString)

            Dim myDataTable As New DataTable
            Dim myAdapter As New SqlClient.SqlDataAdapter

            myAdapter.SelectCommand = myCommand
            myAdapter.Fill(myDataTable)

            LueAssetGroup.Properties.DataSource = myDataTable
            ' Columns(0) and Columns(1) must already exist on the lookup. Otherwise the index
            ' throws, and the Catch shows it as a message.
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
    ''' Loads every department into LueDepartCode, showing and keeping department_id. ShowTable
    ''' matches that id against characters 6 to 8 of the asset code.
    ''' </summary>
    Private Sub BindDepartment()

        Try
            sqlconn.Open()
            Dim myCommand As SqlClient.SqlCommand = sqlconn.CreateCommand()
            myCommand.CommandText = "select department_id, department_name from soldevo_department"

            Dim myDataTable As New DataTable
            Dim myAdapter As New SqlClient.SqlDataAdapter

            myAdapter.SelectCommand = myCommand
            myAdapter.Fill(myDataTable)

            LueDepartCode.Properties.DataSource = myDataTable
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
    ''' Searches the grid's main view from row 0 for a cell equal to SearchText and focuses that
    ''' row. It returns the row handle, or 0 if the column lookup throws.
    ''' </summary>
    Private Function FindGridRow(ByVal GridCtr As DevExpress.XtraGrid.GridControl, _
                                 ByVal GridViewCtr As DevExpress.XtraGrid.Views.Grid.GridView, _
                                 ByVal ColumnName As String, _
                                 ByVal SearchText As String) As Integer
        Dim myView As DevExpress.XtraGrid.Views.Base.ColumnView = CType(GridCtr.MainView, DevExpress.XtraGrid.Views.Base.ColumnView)
        FindGridRow = 0
        Try
            Dim myColumn As DevExpress.XtraGrid.Columns.GridColumn = myView.Columns(ColumnName)

            FindGridRow = myView.LocateByValue(0, myColumn, SearchText)

            ' if Value not found, LocateByValue method will return with Value = -2147483648
            GridViewCtr.FocusedRowHandle = FindGridRow
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Startup order matters: server choice, then login, then the connection string, and only then
    ''' the database calls that fill the lookups. If login fails, End stops the application before
    ''' any of that.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim LstServer As ArrayList = ConfigLoader(INIPATH)

        Me.Hide()
        ' The server dialog appears only when the config yields zero servers or more than one.
        ' With exactly one, it is used directly.
        If LstServer.Count = 0 Or LstServer.Count > 1 Then
            FormSelectServer.inipath = INIPATH
            FormSelectServer.FilteredServerList = LstServer
            FormSelectServer.ShowDialog()
        End If
        Login_Form.ShowDialog()

        If Not AuthenStatus Then End
        Me.Show()

        LblServer.Text = "Connected Server : " & CFDescription.ToString
        LblVersion.Text = "Version : " & Application.ProductVersion
        Me.Text = ("ZALVETIA Asset Manager [" & CFDescription.ToString & "]")
        sqlconn.ConnectionString = GetSqlConnString()

        DataSet1.Clear()

        Call ClearTbx()
        Call Me.BindAssetGroup((XtraTabControl1.SelectedTabPageIndex + 1).ToString)
        Call Me.BindDepartment()

        ' The account check below always sets UserDEP in one of its branches, so "manager" never
        ' survives past it. The manager flag only decides whether the group-edit button is shown.
        If ManagerFlag.ToString = "*" Then
            UserDEP = "manager"
            BtnEditAssetGroup.Visible = True
        End If

        If AccountFlag.ToString = "*" Then
            UserDEP = "account"
            BtnTransOut.Visible = True
            BtnDel.Visible = True
        Else
            BtnDel.Visible = False

            ' Users in one of these three department codes get the purchase role and the
            ' transfer-out button. Everyone else who is not accounting is "normal". Both roles
            ' have the lookup fixed to their own department.
            If Department = "B33" Or Department = "N05" Or Department = "H04" Then
                UserDEP = "purchase"
                Me.LueDepartCode.Text = Department.ToString
                BtnTransOut.Visible = True
            Else
                UserDEP = "normal"
                Me.LueDepartCode.Text = Department.ToString
            End If
        End If

        LueAssetGroup.Focus()

    End Sub

    ''' <summary>
    ''' When the account code box loses focus, it checks the code against SOLDEVO. A blank box is
    ''' skipped. If no match is found, focus is sent back to the box after a message.
    ''' </summary>
    Private Sub TbxACCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxACCode.Leave
        If TbxACCode.Text = "" Then Exit Sub

        Try
            sqlconn.Open()
            Dim myCommand As SqlClient.SqlCommand = sqlconn.CreateCommand()
            myCommand.CommandText = " SELECT CODE,NAME_T FROM SOLDEVO WHERE CODE = @CODE"
            ' Quotes are stripped before the lookup. The box then takes the CODE exactly as stored
            ' in SOLDEVO.
            myCommand.Parameters.Add("@CODE", TbxACCode.Text.Replace("'", ""))
            Dim myreader As SqlClient.SqlDataReader = myCommand.ExecuteReader
            If myreader.Read Then
                TbxACCode.Text = myreader("CODE").ToString
            Else
                MsgBox("ไม่พบหมายเลขบัญชีทรัพย์สินนี้")
                TbxACCode.Focus()
                ' Exit Sub inside Try still runs Finally, so the connection is closed.
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Enter in the remark box is the save action. The checks run in order: duplicate code, then
    ''' group, then code, then the group segment inside the code. Only after all of them pass does
    ''' AddRow run.
    ''' </summary>
    Private Sub TbxRemark_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbxRemark.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' The duplicate check runs before the empty-field checks, and uses the current
            ' transfer state.
            If Me.IsExist((XtraTabControl1.SelectedTabPageIndex + 1).ToString, TbxAssetCode.Text) Then

                MsgBox("กรอกข้อมูลซ้ำ")
                TbxAssetCode.Focus()

            Else

                If LueAssetGroup.Text = "" Then
                    MsgBox("ยังไม่ได้ระบุ หมวดทรัพย์สิน ที่ต้องการเพิ่ม")
                    LueAssetGroup.Focus()
                    Exit Sub
                ElseIf TbxAssetCode.Text = "" Then
                    MsgBox("ยังไม่ได้ระบุ รหัสทรัพย์สินบริษัท ที่ต้องการเพิ่ม")
                    TbxAssetCode.Focus()
                    Exit Sub
                Else

                    ' Characters 10 to 15 of the asset code must equal the chosen group, because
                    ' ShowTable joins on that segment. A shorter code is refused the same way.
                    If TbxAssetCode.Text.Length < 15 OrElse TbxAssetCode.Text.Substring(9, 6) <> LueAssetGroup.Text Then
                        MsgBox("กรอกหมวดทรัพย์สินในรหัสทรัพย์สินไม่ถูกต้อง")
                        TbxAssetCode.Focus()
                        TbxAssetCode.Select(9, 6)
                        Exit Sub
                    End If

                End If

                ' After a successful save, with CbxOption3 ticked, the running number in the asset
                ' code is moved up by one so the next item can be entered at once.
                If AddRow() Then

                    Dim RunNumber As Integer
                    TbxAssetCode.Focus()

                    If Me.CbxOption3.Checked Then

                        If CbxTransfered.Checked Then
                            ' Transferred codes carry a 3-digit number at index 18, others a
                            ' 4-digit number at index 16. For example, "0041" gives Val 41, then
                            ' 42, then "0042". Val of non-digits gives 0, so the next number is 1.
                            ' The old digits are removed and the new ones appended at the end,
                            ' which puts them back in place when the number ends the code. 9999
                            ' becomes "10000", five digits.
                            RunNumber = Val(TbxAssetCode.Text.Substring(18, 3)) + 1
                            TbxAssetCode.Text = TbxAssetCode.Text.Remove(18, 3)
                            TbxAssetCode.Text += RunNumber.ToString("000")
                        Else
                            RunNumber = Val(TbxAssetCode.Text.Substring(16, 4)) + 1
                            TbxAssetCode.Text = TbxAssetCode.Text.Remove(16, 4)
                            TbxAssetCode.Text += RunNumber.ToString("0000")
                        End If

                    End If

                    ' Selects the running number (3 digits at index 18 when transferred, else 4
                    ' digits at index 16) so the next number can be typed over.
                    TbxAssetCode.Select(IIf(CbxTransfered.Checked, 18, 16), IIf(CbxTransfered.Checked, 3, 4))

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Switching tabs changes the asset type. The grid and inputs are cleared, and the group list
    ''' is reloaded for the new type, so no group from the previous type stays selectable.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged

        DataSet1.Clear()

        Call ClearTbx()
        Call Me.BindAssetGroup((XtraTabControl1.SelectedTabPageIndex + 1).ToString)

        ' Any lookup popup left open from the previous tab is closed before focus returns to the
        ' group lookup.
        LueAssetGroup.ClosePopup()
        LueDepartCode.ClosePopup()

        LueAssetGroup.Focus()

    End Sub

End Class
