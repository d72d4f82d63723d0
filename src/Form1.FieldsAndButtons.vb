' Event handlers for the asset-entry form. They fill the entry fields of one asset record from
' SOLDEVO_ITEM, from the grid's focused row, or from the first row of DataTable1, and they decide
' which fields can be edited. Each handler that touches the database opens the shared sqlconn
' itself and closes it in a Finally block, and any error is shown in a message box. Leaving the
' asset-group or department picker, or toggling CbxTransfered, copies DataTable1's first row into
' the fields. When CbxOption4 is set, it then raises that code's trailing run number by one to
' suggest the next code. CbxTransfered also switches TbxAssetCode between two masks whose lengths
' differ by one, matching the 20/21 length check in TbxAssetCode_Leave, and the buttons open the
' option panel or the print, report, transfer, search and group forms.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.Data.Filtering
Imports System.Globalization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the fields for the code in TbxAssetCode, first from the database when CbxOption1 is
    ''' set and the length fits, then from the grid, and sets field editability by UserDEP. A
    ''' database hit falls through to the grid search; a miss exits right after ShowTable. An error
    ''' in the database step is shown, and the grid search still runs afterwards.
    ''' </summary>
    Private Sub TbxAssetCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxAssetCode.Leave

        ' The database lookup only runs for a code of the mask's full length, 20 characters or 21
        ' for a transferred code. Any other length skips it and goes straight to the grid search
        ' below.
        If CbxOption1.Checked = True And Me.TbxAssetCode.Text.Length = IIf(CbxTransfered.Checked, 21, 20) Then

            Try
                sqlconn.Open()
                Dim sql As SqlClient.SqlCommand = sqlconn.CreateCommand()
                ' The four dates come back as dd/mm/yyyy text through style 103, and the trailing
                ' * returns those columns again in their raw form. Reading by name picks the first
                ' column of that name, so the boxes get the converted text.
                sql.CommandText = " SELECT CONVERT(VARCHAR(20),BUY_DATE,103) BUY_DATE, CONVERT(VARCHAR(20),EXPIRE_DATE,103) EXPIRE_DATE, CONVERT(VARCHAR(20),BEGIN_DATE,103) BEGIN_DATE, CONVERT(VARCHAR(20),END_DATE,103) END_DATE, LOCATION, REPORT_DP_FLAG, *  FROM SOLDEVO_ITEM WHERE ASSET_CODE = @AssetCode"
                ' The code is sent as a parameter; stripping single quotes also means a code
                ' containing them is looked up without them.
                sql.Parameters.AddWithValue("@AssetCode", TbxAssetCode.Text.Replace("'", ""))
                Dim sdr As SqlClient.SqlDataReader

                sdr = sql.ExecuteReader

                ' DataSet1 is emptied whenever this lookup runs, found or not, before ShowTable is
                ' called.
                DataSet1.Clear()

                If sdr.Read Then

                    ' Only the first row of the result is used, and TbxAssetCode is rewritten with
                    ' the code as stored.
                    Me.TbxACCode.Text = sdr("AC_CODE").ToString
                    Me.TbxAssetCode.Text = sdr("ASSET_CODE").ToString
                    Me.TbxPurchaseCode.Text = sdr("PURCHASE_CODE").ToString
                    Me.TbxDesc.Text = sdr("ASSET_GROUP_DESC").ToString
                    Me.TbxModel.Text = sdr("MODEL").ToString
                    Me.TbxQty.Text = sdr("QTY").ToString
                    Me.TbxPrice.Text = sdr("PRICE").ToString
                    Me.TbxREF.Text = sdr("REF").ToString
                    Me.TbxBuyDate.Text = sdr("BUY_DATE").ToString
                    Me.TbxFirstUsedate.Text = sdr("BEGIN_DATE").ToString
                    Me.TbxLife.Text = sdr("LIFE").ToString
                    Me.TbxExpireDate.Text = sdr("EXPIRE_DATE").ToString
                    Me.TbxEndDate.Text = sdr("END_DATE").ToString
                    Me.TbxRemark.Text = sdr("REMARK").ToString
                    Me.tbxLocation.Text = sdr("LOCATION").ToString
                    ' Only a value of exactly "*" ticks the box; anything else, including a null
                    ' that reads as an empty string, clears it.
                    If sdr("REPORT_DP_FLAG").ToString = "*" Then
                        Me.CbxIsReportDisplay.Checked = True
                    Else
                        Me.CbxIsReportDisplay.Checked = False
                    End If
                    ' The reader is closed before ShowTable, so no reader is left open on sqlconn
                    ' while ShowTable runs.
                    sdr.Close()

                    ShowTable()

                Else

                    ' On a miss the fields are cleared only when CbxOption2 is set; otherwise the
                    ' values shown before stay in place.
                    If CbxOption2.Checked = True Then
                        TbxACCode.Text = ""
                        TbxPurchaseCode.Text = ""
                        TbxDesc.Text = ""
                        TbxModel.Text = ""
                        TbxQty.Text = ""
                        TbxPrice.Text = ""
                        TbxREF.Text = ""
                        TbxBuyDate.Text = ""
                        TbxFirstUsedate.Text = ""
                        TbxLife.Text = ""
                        TbxExpireDate.Text = ""
                        TbxEndDate.Text = ""
                        TbxRemark.Text = ""
                        tbxLocation.Text = ""
                        CbxIsReportDisplay.Checked = False
                    End If

                    sdr.Close()

                    ShowTable()

                    ' Exit Sub skips the grid search and the field locking below, while Finally
                    ' still closes the connection.
                    Exit Sub

                End If

            Catch ex As Exception
                ' After the message, control goes on to the grid search, since nothing here exits.
                MsgBox(ex.Message)
            Finally
                sqlconn.Close()
            End Try

        End If

        Dim r As Integer

        ' GridControl.InvalidRowHandle means no row matched. The values below come from the grid's
        ' focused row, not from r.
        r = FindGridRow(Me.GridControl1, Me.GridView1, "ASSET_CODE", TbxAssetCode.Text)

        If r <> GridControl.InvalidRowHandle Then

            Me.TbxACCode.Text = Me.GridView1.GetFocusedRowCellValue("AC_CODE").ToString
            Me.TbxAssetCode.Text = Me.GridView1.GetFocusedRowCellValue("ASSET_CODE").ToString
            Me.TbxPurchaseCode.Text = Me.GridView1.GetFocusedRowCellValue("PURCHASE_CODE").ToString
            Me.TbxDesc.Text = Me.GridView1.GetFocusedRowCellValue("ASSET_GROUP_DESC").ToString
            Me.TbxModel.Text = Me.GridView1.GetFocusedRowCellValue("MODEL").ToString
            Me.TbxQty.Text = Me.GridView1.GetFocusedRowCellValue("QTY").ToString
            Me.TbxPrice.Text = Me.GridView1.GetFocusedRowCellValue("PRICE").ToString
            Me.TbxREF.Text = Me.GridView1.GetFocusedRowCellValue("REF").ToString
            Me.TbxBuyDate.Text = Me.GridView1.GetFocusedRowCellValue("BUY_DATE").ToString
            Me.TbxFirstUsedate.Text = Me.GridView1.GetFocusedRowCellValue("BEGIN_DATE").ToString
            Me.TbxLife.Text = Me.GridView1.GetFocusedRowCellValue("LIFE").ToString
            Me.TbxExpireDate.Text = Me.GridView1.GetFocusedRowCellValue("EXPIRE_DATE").ToString
            Me.TbxEndDate.Text = Me.GridView1.GetFocusedRowCellValue("END_DATE").ToString
            Me.TbxRemark.Text = Me.GridView1.GetFocusedRowCellValue("REMARK").ToString
            Me.tbxLocation.Text = Me.GridView1.GetFocusedRowCellValue("LOCATION").ToString
            Me.CbxIsReportDisplay.Checked = (Me.GridView1.GetFocusedRowCellValue("REPORT_DP_FLAG").ToString = "*")

            ' Normal and purchase users keep MODEL, REF and REMARK editable and lose the rest, and
            ' tbxLocation is not touched. Account users get the code and date fields unlocked,
            ' while the other fields keep their earlier state. Any other UserDEP value changes
            ' nothing.
            If UserDEP = "normal" Or UserDEP = "purchase" Then

                Me.TbxACCode.Enabled = False
                Me.TbxPurchaseCode.Enabled = False
                Me.TbxModel.Enabled = True
                Me.TbxQty.Enabled = False
                Me.TbxPrice.Enabled = False
                Me.TbxREF.Enabled = True
                Me.TbxBuyDate.Enabled = False
                Me.TbxFirstUsedate.Enabled = False
                Me.TbxEndDate.Enabled = False
                Me.TbxLife.Enabled = False
                Me.TbxExpireDate.Enabled = False
                Me.TbxRemark.Enabled = True

            ElseIf UserDEP = "account" Then

                Me.TbxACCode.Enabled = True
                Me.TbxPurchaseCode.Enabled = True
                Me.TbxBuyDate.Enabled = True
                Me.TbxFirstUsedate.Enabled = True
                Me.TbxEndDate.Enabled = True
                Me.TbxLife.Enabled = True
                Me.TbxExpireDate.Enabled = True

            End If

            ' BtnEdit is enabled only when a grid row matched; the no-match branch leaves it as it
            ' was.
            Me.BtnEdit.Enabled = True

        Else
            ' No matching row, so every field, location included, is unlocked for a new entry
            ' whatever UserDEP is.
            Me.TbxACCode.Enabled = True
            Me.TbxPurchaseCode.Enabled = True
            Me.TbxModel.Enabled = True
            Me.TbxQty.Enabled = True
            Me.TbxPrice.Enabled = True
            Me.TbxREF.Enabled = True
            Me.TbxBuyDate.Enabled = True
            Me.TbxFirstUsedate.Enabled = True
            Me.TbxEndDate.Enabled = True
            Me.TbxLife.Enabled = True
            Me.TbxExpireDate.Enabled = True
            Me.TbxRemark.Enabled = True
            Me.tbxLocation.Enabled = True

        End If

    End Sub

    Private Sub BtnOption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOption.Click
        ' The panel gets the same fixed position and size every time it opens.
        Me.OptionPanel.Location = New Point(8, 168)
        Me.OptionPanel.Size = New Size(1000, 136)
        Me.OptionPanel.Visible = True
    End Sub

    Private Sub BtnCloseOption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCloseOption.Click
        Me.OptionPanel.Visible = False
    End Sub

    ''' <summary>
    ''' Recalculates TbxExpireDate as the buy date plus TbxLife whole years, only when both boxes
    ''' have text.
    ''' </summary>
    Private Sub TbxLife_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxLife.Leave

        If Not (Me.TbxBuyDate.Text = "") And Not (Me.TbxLife.Text = "") Then

            Try
                ' The buy date goes through ThaiDate2DBDate and is then parsed with en-US rules. A
                ' date that does not exist, such as 31/02/2020, shows the error and changes nothing.
                Dim BuyDate As DateTime = DateTime.Parse(ThaiDate2DBDate(Me.TbxBuyDate.Text), New CultureInfo("en-US"))

                ' Val reads only the leading number, so "5 years" gives 5 and "abc" gives 0, which
                ' leaves the expire date equal to the buy date. CInt rounds halves to even, so 2.5
                ' gives 2. Example: buy date 15 March 2020 with life 5 gives 15/03/2025, and 29
                ' February 2020 plus 1 gives 28/02/2021.
                Me.TbxExpireDate.Text = BuyDate.AddYears(CInt(Val(Me.TbxLife.Text))).ToString("dd/MM/yyyy", New CultureInfo("en-US"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Resets the form for a new entry and rebinds the asset groups for the tab that is showing.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClear.Click

        Me.DataSet1.Clear()
        ClearTbx()

        ' The zero-based tab index plus one is passed as text, so the first tab binds group "1".
        BindAssetGroup((XtraTabControl1.SelectedTabPageIndex + 1).ToString)

        Me.LueAssetGroup.ClosePopup()
        Me.LueDepartCode.ClosePopup()

        ' Focus goes back to the group picker, whose Leave handler does the lookup once the user
        ' moves on.
        Me.LueAssetGroup.Focus()

    End Sub

    Private Sub TbxAssetCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbxAssetCode.KeyDown

        ' Ctrl+Right jumps from the code straight to the remark box only while CbxOption5 is set;
        ' other keys are not handled.
        If Me.CbxOption5.Checked = True Then

            If e.Control = True And e.KeyCode = Keys.Right Then
                Me.TbxRemark.Focus()

            End If

        End If


    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click

        ' ShowDialog blocks Form1 until the print form is closed.
        Dim PrintForm As New PrintForm

        PrintForm.ShowDialog()

    End Sub

    Private Sub BtnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReport.Click

        Dim ReportForm As New ReportForm

        ' UserDEP is handed over before ShowDialog so the report form has it when it opens.
        ReportForm.UserDEP = UserDEP
        ReportForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Looks up the chosen group's description, then copies DataTable1's first row into the fields
    ''' as a template and unlocks them for editing.
    ''' </summary>
    Private Sub LueAssetGroup_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LueAssetGroup.Leave

        ' An empty group text exits before the connection is opened.
        If Me.LueAssetGroup.Text = "" Then Exit Sub

        Try
            sqlconn.Open()
            Dim sql As SqlClient.SqlCommand = sqlconn.CreateCommand()
            sql.CommandText = "SELECT ASSET_GROUP_DESC FROM SOLDEVO_GROUP WHERE ASSET_GROUP = @AssetGroup"
            sql.Parameters.AddWithValue("@AssetGroup", Me.LueAssetGroup.Text)
            Dim sdr As SqlClient.SqlDataReader

            sdr = sql.ExecuteReader

            If sdr.Read Then
                ' TbxDesc set here is overwritten by the first row's ASSET_GROUP_DESC below
                ' whenever DataTable1 has rows.
                TbxDesc.Text = sdr("ASSET_GROUP_DESC")
            End If

            sdr.Close()

            ' The code below reads DataTable1, so it depends on the rows present once ShowTable
            ' returns.
            ShowTable()

            If DataTable1.Rows.Count > 0 Then

                ' The first row serves as the template for the next entry.
                Me.TbxAssetCode.Text = DataTable1.Rows(0).Item("ASSET_CODE").ToString
                Me.TbxACCode.Text = DataTable1.Rows(0).Item("AC_CODE").ToString
                Me.TbxPurchaseCode.Text = DataTable1.Rows(0).Item("PURCHASE_CODE").ToString
                Me.TbxDesc.Text = DataTable1.Rows(0).Item("ASSET_GROUP_DESC").ToString
                Me.TbxModel.Text = DataTable1.Rows(0).Item("MODEL").ToString
                Me.TbxQty.Text = DataTable1.Rows(0).Item("QTY").ToString
                Me.TbxPrice.Text = DataTable1.Rows(0).Item("PRICE").ToString
                Me.TbxREF.Text = DataTable1.Rows(0).Item("REF").ToString
                Me.TbxBuyDate.Text = DataTable1.Rows(0).Item("BUY_DATE").ToString
                Me.TbxFirstUsedate.Text = DataTable1.Rows(0).Item("BEGIN_DATE").ToString
                Me.TbxLife.Text = DataTable1.Rows(0).Item("LIFE").ToString
                Me.TbxExpireDate.Text = DataTable1.Rows(0).Item("EXPIRE_DATE").ToString
                Me.TbxEndDate.Text = DataTable1.Rows(0).Item("END_DATE").ToString
                Me.TbxRemark.Text = DataTable1.Rows(0).Item("REMARK").ToString
                Me.tbxLocation.Text = DataTable1.Rows(0).Item("LOCATION").ToString

                If DataTable1.Rows(0).Item("REPORT_DP_FLAG").ToString = "*" Then
                    Me.CbxIsReportDisplay.Checked = True
                Else
                    Me.CbxIsReportDisplay.Checked = False
                End If

                ' The copied code's trailing run number is raised by one. For a 20-character code
                ' ending 0041, Val gives 41, plus one is 42, and the code ends 0042. At 9999 the
                ' result 10000 has five digits, so the code grows by one character. A shorter code
                ' makes Substring throw, and the error goes to the message box.
                If CbxOption4.Checked = True And Not (Me.TbxAssetCode.Text = "") Then
                    Dim RunNumber As Integer

                    If CbxTransfered.Checked = True Then
                        ' In a 21-character transferred code the run number is the last three
                        ' digits, after the two letters.
                        RunNumber = Val(Me.TbxAssetCode.Text.Substring(18, 3)) + 1
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text.Remove(18, 3)
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text & RunNumber.ToString("000")
                    Else
                        RunNumber = Val(Me.TbxAssetCode.Text.Substring(16, 4)) + 1
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text.Remove(16, 4)
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text & RunNumber.ToString("0000")
                    End If
                End If
            Else
                ' With no rows, the fields are cleared but TbxDesc keeps the description read
                ' above.
                Me.TbxACCode.Text = ""
                Me.TbxAssetCode.Text = ""
                Me.TbxPurchaseCode.Text = ""
                Me.TbxModel.Text = ""
                Me.TbxQty.Text = ""
                Me.TbxPrice.Text = ""
                Me.TbxREF.Text = ""
                Me.TbxBuyDate.Text = ""
                Me.TbxFirstUsedate.Text = ""
                Me.TbxLife.Text = ""
                Me.TbxExpireDate.Text = ""
                Me.TbxEndDate.Text = ""
                Me.TbxRemark.Text = ""
                Me.tbxLocation.Text = ""
            End If

            ' These fields are unlocked whatever UserDEP is; tbxLocation and BtnEdit keep their
            ' state.
            Me.TbxACCode.Enabled = True
            Me.TbxPurchaseCode.Enabled = True
            Me.TbxModel.Enabled = True
            Me.TbxQty.Enabled = True
            Me.TbxPrice.Enabled = True
            Me.TbxREF.Enabled = True
            Me.TbxBuyDate.Enabled = True
            Me.TbxFirstUsedate.Enabled = True
            Me.TbxEndDate.Enabled = True
            Me.TbxLife.Enabled = True
            Me.TbxExpireDate.Enabled = True
            Me.TbxRemark.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Does the same template and run-number step as LueAssetGroup_Leave, without the description
    ''' lookup. It also selects the run number so the user can type over it. The guard tests the
    ''' group picker, so leaving the department picker does nothing until a group is chosen.
    ''' </summary>
    Private Sub LueDepartCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LueDepartCode.Leave

        If Me.LueAssetGroup.Text = "" Then Exit Sub

        Dim RunNumber As Integer

        Try

            ' The connection is opened before ShowTable and closed in Finally, even when ShowTable
            ' or the slicing below throws.
            sqlconn.Open()

            ShowTable()

            If DataTable1.Rows.Count > 0 Then

                Me.TbxAssetCode.Text = DataTable1.Rows(0).Item("ASSET_CODE").ToString
                Me.TbxACCode.Text = DataTable1.Rows(0).Item("AC_CODE").ToString
                Me.TbxPurchaseCode.Text = DataTable1.Rows(0).Item("PURCHASE_CODE").ToString
                Me.TbxDesc.Text = DataTable1.Rows(0).Item("ASSET_GROUP_DESC").ToString
                Me.TbxModel.Text = DataTable1.Rows(0).Item("MODEL").ToString
                Me.TbxQty.Text = DataTable1.Rows(0).Item("QTY").ToString
                Me.TbxPrice.Text = DataTable1.Rows(0).Item("PRICE").ToString
                Me.TbxREF.Text = DataTable1.Rows(0).Item("REF").ToString
                Me.TbxBuyDate.Text = DataTable1.Rows(0).Item("BUY_DATE").ToString
                Me.TbxFirstUsedate.Text = DataTable1.Rows(0).Item("BEGIN_DATE").ToString
                Me.TbxLife.Text = DataTable1.Rows(0).Item("LIFE").ToString
                Me.TbxExpireDate.Text = DataTable1.Rows(0).Item("EXPIRE_DATE").ToString
                Me.TbxEndDate.Text = DataTable1.Rows(0).Item("END_DATE").ToString
                Me.TbxRemark.Text = DataTable1.Rows(0).Item("REMARK").ToString
                Me.tbxLocation.Text = DataTable1.Rows(0).Item("LOCATION").ToString

                If DataTable1.Rows(0).Item("REPORT_DP_FLAG").ToString = "*" Then
                    Me.CbxIsReportDisplay.Checked = True
                Else
                    Me.CbxIsReportDisplay.Checked = False
                End If

                If CbxOption4.Checked = True And Not (Me.TbxAssetCode.Text = "") Then

                    If CbxTransfered.Checked = True Then
                        RunNumber = Val(Me.TbxAssetCode.Text.Substring(18, 3)) + 1
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text.Remove(18, 3)
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text & RunNumber.ToString("000")
                        ' Selects characters 19 to 21 of the suggested code, the run number.
                        TbxAssetCode.Select(18, 3)
                    Else
                        RunNumber = Val(Me.TbxAssetCode.Text.Substring(16, 4)) + 1
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text.Remove(16, 4)
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text & RunNumber.ToString("0000")
                        ' Selects characters 17 to 20 of the suggested code, the run number.
                        TbxAssetCode.Select(16, 4)
                    End If

                End If

            Else

                Me.TbxACCode.Text = ""
                Me.TbxAssetCode.Text = ""
                Me.TbxPurchaseCode.Text = ""
                Me.TbxModel.Text = ""
                Me.TbxQty.Text = ""
                Me.TbxPrice.Text = ""
                Me.TbxREF.Text = ""
                Me.TbxBuyDate.Text = ""
                Me.TbxFirstUsedate.Text = ""
                Me.TbxLife.Text = ""
                Me.TbxExpireDate.Text = ""
                Me.TbxEndDate.Text = ""
                Me.TbxRemark.Text = ""
                Me.tbxLocation.Text = ""

            End If

            Me.TbxACCode.Enabled = True
            Me.TbxPurchaseCode.Enabled = True
            Me.TbxModel.Enabled = True
            Me.TbxQty.Enabled = True
            Me.TbxPrice.Enabled = True
            Me.TbxREF.Enabled = True
            Me.TbxBuyDate.Enabled = True
            Me.TbxFirstUsedate.Enabled = True
            Me.TbxEndDate.Enabled = True
            Me.TbxLife.Enabled = True
            Me.TbxExpireDate.Enabled = True
            Me.TbxRemark.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub

    Private Sub BtnEditAssetGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditAssetGroup.Click

        ' Show is modeless, so this returns at once and Form1 stays usable while the group manager
        ' is open.
        Dim AssetGroupManager As New AssetGroupManager

        AssetGroupManager.Show()

    End Sub

    ''' <summary>
    ''' Rebuilds TbxAssetCode's mask from the department list for the new transferred state, then
    ''' refills the fields from DataTable1's first row as the picker handlers do.
    ''' </summary>
    Private Sub CbxTransfered_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbxTransfered.CheckedChanged

        Dim DepartmentIds As String = ""

        Try
            sqlconn.Open()
            Dim sql As SqlClient.SqlCommand = sqlconn.CreateCommand()
            sql.CommandText = "select department_id, department_name from soldevo_department"
            Dim sdr As SqlClient.SqlDataReader
            sdr = sql.ExecuteReader
            While sdr.Read
                ' Ids are joined with a bar, so ids A and B give "A|B|"; the trailing bar is
                ' removed below, leaving the alternation used in the mask.
                DepartmentIds = DepartmentIds & sdr("department_id") & "|"
            End While
            ' With no department rows the string is empty, so Remove raises an error; the message
            ' shows and the mask is still built with an empty department group.
            DepartmentIds = DepartmentIds.Remove(DepartmentIds.Length - 1, 1)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

        ' Both masks are regular expressions sharing the first three groups. The transferred one
        ' ends in W, N or S, an uppercase letter and three digits, which is one character longer
        ' than the four-digit ending of the other.
        If CbxTransfered.Checked = True Then
            Me.TbxAssetCode.Properties.Mask.EditMask = "(\d\d[01]\d)-(" & DepartmentIds & ")-([A-Z0-9]{6})-([WNS][A-Z]\d\d\d)"
        Else
            Me.TbxAssetCode.Properties.Mask.EditMask = "(\d\d[01]\d)-(" & DepartmentIds & ")-([A-Z0-9]{6})-(\d\d\d\d)"
        End If

        ' The mask changes even when no group is chosen; only the refill below needs one.
        If Me.LueAssetGroup.Text = "" Then Exit Sub

        Dim RunNumber As Integer

        Try

            ' The first Finally closed the connection, so it is reopened for ShowTable.
            sqlconn.Open()

            ShowTable()

            If DataTable1.Rows.Count > 0 Then

                ' Unlike the two picker handlers, this refill leaves CbxIsReportDisplay as it was.
                Me.TbxAssetCode.Text = DataTable1.Rows(0).Item("ASSET_CODE").ToString
                Me.TbxACCode.Text = DataTable1.Rows(0).Item("AC_CODE").ToString
                Me.TbxPurchaseCode.Text = DataTable1.Rows(0).Item("PURCHASE_CODE").ToString
                Me.TbxDesc.Text = DataTable1.Rows(0).Item("ASSET_GROUP_DESC").ToString
                Me.TbxModel.Text = DataTable1.Rows(0).Item("MODEL").ToString
                Me.TbxQty.Text = DataTable1.Rows(0).Item("QTY").ToString
                Me.TbxPrice.Text = DataTable1.Rows(0).Item("PRICE").ToString
                Me.TbxREF.Text = DataTable1.Rows(0).Item("REF").ToString
                Me.TbxBuyDate.Text = DataTable1.Rows(0).Item("BUY_DATE").ToString
                Me.TbxFirstUsedate.Text = DataTable1.Rows(0).Item("BEGIN_DATE").ToString
                Me.TbxLife.Text = DataTable1.Rows(0).Item("LIFE").ToString
                Me.TbxExpireDate.Text = DataTable1.Rows(0).Item("EXPIRE_DATE").ToString
                Me.TbxEndDate.Text = DataTable1.Rows(0).Item("END_DATE").ToString
                Me.TbxRemark.Text = DataTable1.Rows(0).Item("REMARK").ToString
                Me.tbxLocation.Text = DataTable1.Rows(0).Item("LOCATION").ToString

                ' The run number is sliced according to the new CbxTransfered state, so the row's
                ' code needs the length of that mode or Substring throws into the message box.
                If CbxOption4.Checked = True And Not (Me.TbxAssetCode.Text = "") Then

                    If CbxTransfered.Checked = True Then
                        RunNumber = Val(Me.TbxAssetCode.Text.Substring(18, 3)) + 1
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text.Remove(18, 3)
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text & RunNumber.ToString("000")
                        TbxAssetCode.Select(18, 3)
                    Else
                        RunNumber = Val(Me.TbxAssetCode.Text.Substring(16, 4)) + 1
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text.Remove(16, 4)
                        Me.TbxAssetCode.Text = Me.TbxAssetCode.Text & RunNumber.ToString("0000")
                        TbxAssetCode.Select(16, 4)
                    End If


                End If

            Else

                Me.TbxACCode.Text = ""
                Me.TbxAssetCode.Text = ""
                Me.TbxPurchaseCode.Text = ""
                Me.TbxModel.Text = ""
                Me.TbxQty.Text = ""
                Me.TbxPrice.Text = ""
                Me.TbxREF.Text = ""
                Me.TbxBuyDate.Text = ""
                Me.TbxFirstUsedate.Text = ""
                Me.TbxLife.Text = ""
                Me.TbxExpireDate.Text = ""
                Me.TbxEndDate.Text = ""
                Me.TbxRemark.Text = ""
                Me.tbxLocation.Text = ""

            End If

            Me.TbxACCode.Enabled = True
            Me.TbxPurchaseCode.Enabled = True
            Me.TbxModel.Enabled = True
            Me.TbxQty.Enabled = True
            Me.TbxPrice.Enabled = True
            Me.TbxREF.Enabled = True
            Me.TbxBuyDate.Enabled = True
            Me.TbxFirstUsedate.Enabled = True
            Me.TbxEndDate.Enabled = True
            Me.TbxLife.Enabled = True
            Me.TbxExpireDate.Enabled = True
            Me.TbxRemark.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub

    Private Sub BtnTransOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTransOut.Click

        Dim TransferForm As New TransferForm

        ' Form1 waits until the transfer form is closed.
        TransferForm.ShowDialog()

    End Sub
    Private Sub BtnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        Dim SearchForm As New SearchForm

        SearchForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Works like BtnReport_Click: it opens a modal report form that carries the current UserDEP.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        Dim ReportForm As New ReportForm

        ReportForm.UserDEP = UserDEP

        ReportForm.ShowDialog()

    End Sub

End Class
