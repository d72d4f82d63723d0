' Saves edits to the asset shown in the form, deletes the asset rows flagged in the grid, and
' fills the form's fields from the grid's focused row. Saving and deleting each open the shared
' connection sqlconn, call a stored procedure, reload the grid through ShowTable and close the
' connection in a Finally block, so neither handler leaves it open. The selected tab of
' XtraTabControl1 is sent as the asset type, so the current tab decides which assets a save or
' delete affects. The two grid handlers copy the same cells into the text boxes and choose which
' boxes are editable from the user's department value.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors.Controls

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in a fixed order, and each failure shows a message and returns before the
    ''' connection is opened. Only when all of them pass is ASSET_SAVE called. After that, the saved
    ''' row is focused again in the reloaded grid.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        If LueAssetGroup.Text = "" Then
            MsgBox("ยังไม่ได้ระบุ หมวดทรัพย์สิน ที่ต้องการเพิ่ม")
            LueAssetGroup.Focus()
            Exit Sub
        End If
        If TbxAssetCode.Text = "" Then
            MsgBox("ยังไม่ได้ระบุ รหัสทรัพย์สินบริษัท ที่ต้องการเพิ่ม")
            TbxAssetCode.Focus()
            Exit Sub
        End If
        ' Characters 10 to 15 of the asset code (index 9, length 6) must equal the chosen group
        ' text, and codes shorter than 15 characters are refused the same way. On a mismatch, that
        ' six-character span is selected so the user sees what to correct.
        If TbxAssetCode.Text.Length < 15 OrElse TbxAssetCode.Text.Substring(9, 6) <> LueAssetGroup.Text Then
            MsgBox("กรอกหมวดทรัพย์สินในรหัสทรัพย์สินไม่ถูกต้อง")
            TbxAssetCode.Focus()
            TbxAssetCode.Select(9, 6)
            Exit Sub
        End If
        ' The code has already been proven to be at least 15 characters long, so Substring(5, 3)
        ' reads characters 6 to 8 without running past the end. Only "purchase" and "normal" users
        ' are held to their own Department; any other department value skips this check.
        If (UserDEP = "purchase" Or UserDEP = "normal") And Department <> TbxAssetCode.Text.Substring(5, 3) Then
            MsgBox("ไม่อนุญาติให้แก้ไขทรัพย์สินของแผนกอื่น")
            Exit Sub
        End If
        Dim Finding As String
        Dim Findrow As Integer
        ' The trimmed code is kept before saving because ShowTable rebuilds the grid, and the row
        ' has to be found again by this value afterwards.
        Finding = TbxAssetCode.Text.Trim
        Try
            Dim cmd As SqlCommand
            sqlconn.Open()
            cmd = sqlconn.CreateCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "[ASSET_SAVE]"
            cmd.Parameters.Add("@ASSET_GROUP", LueAssetGroup.Text)
            ' SelectedTabPageIndex is zero-based, so the first tab sends "1", the second "2", and
            ' so on.
            cmd.Parameters.Add("@ASSET_TYPE", (XtraTabControl1.SelectedTabPageIndex + 1).ToString)
            ' Each optional text box that is left empty is sent as DBNull, so the procedure
            ' receives NULL rather than an empty string.
            cmd.Parameters.Add("@AC_CODE", IIf(TbxACCode.Text = "", DBNull.Value, TbxACCode.Text))
            cmd.Parameters.Add("@ASSET_CODE", TbxAssetCode.Text)
            cmd.Parameters.Add("@PURCHASE_CODE", IIf(TbxPurchaseCode.Text = "", DBNull.Value, TbxPurchaseCode.Text))
            cmd.Parameters.Add("@DESCRIPTION", IIf(TbxDesc.Text = "", DBNull.Value, TbxDesc.Text))
            cmd.Parameters.Add("@MODEL", IIf(TbxModel.Text = "", DBNull.Value, TbxModel.Text))
            cmd.Parameters.Add("@QTY", IIf(TbxQty.Text = "", DBNull.Value, TbxQty.Text))
            cmd.Parameters.Add("@PRICE", IIf(TbxPrice.Text = "", DBNull.Value, TbxPrice.Text))
            cmd.Parameters.Add("@REF", IIf(TbxREF.Text = "", DBNull.Value, TbxREF.Text))
            ' Dates are typed in the boxes in the form ThaiDate2DBDate accepts and are converted
            ' before being sent. Empty date boxes send NULL.
            cmd.Parameters.Add("@BUY_DATE", IIf(TbxBuyDate.Text = "", DBNull.Value, ThaiDate2DBDate(TbxBuyDate.Text)))
            cmd.Parameters.Add("@BEGIN_DATE", IIf(TbxFirstUsedate.Text = "", DBNull.Value, ThaiDate2DBDate(TbxFirstUsedate.Text)))
            cmd.Parameters.Add("@LIFE", IIf(TbxLife.Text = "", DBNull.Value, TbxLife.Text))
            cmd.Parameters.Add("@EXPIRE_DATE", IIf(TbxExpireDate.Text = "", DBNull.Value, ThaiDate2DBDate(TbxExpireDate.Text)))
            cmd.Parameters.Add("@END_DATE", IIf(TbxEndDate.Text = "", DBNull.Value, ThaiDate2DBDate(TbxEndDate.Text)))
            cmd.Parameters.Add("@REMARK", IIf(TbxRemark.Text = "", DBNull.Value, TbxRemark.Text))
            ' A ticked box is sent as "*" and an unticked one as NULL. "*" is the same marker the
            ' grid handler compares REPORT_DP_FLAG against.
            cmd.Parameters.Add("@TRANS_FLAG", IIf(CbxTransfered.Checked, "*", DBNull.Value))
            cmd.Parameters.Add("@REPORT_DP_FLAG", IIf(CbxIsReportDisplay.Checked, "*", DBNull.Value))
            cmd.Parameters.Add("@LOCATION", IIf(tbxLocation.Text = "", DBNull.Value, tbxLocation.Text))
            cmd.Parameters.Add("@USER_ID", LoginUser)
            cmd.ExecuteNonQuery()
            ' ShowTable runs only if the procedure call did not throw. On an error the message is
            ' shown instead and the grid keeps its old contents.
            ShowTable()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
        ' Runs after the connection is closed whether or not the save succeeded. A result of
        ' GridControl.InvalidRowHandle means no match, and the focus is left where the reload put it.
        Findrow = FindGridRow(GridControl1, GridView1, "ASSET_CODE", Finding)
        If Findrow <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            GridView1.FocusedRowHandle = Findrow
        End If
    End Sub

    ''' <summary>
    ''' The asset code box only has to be non-empty. Which rows are deleted is decided by the
    ''' DELETE_FLAG column of DataTable1, not by the code in the box. The confirmation dialog
    ''' defaults to No (Button2).
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If TbxAssetCode.Text = "" Then
            MsgBox("ยังไม่ได้ระบุ รหัสทรัพย์สิน ที่ต้องการลบ")
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่", "ยืนยันการลบข้อมูล", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim cmd As SqlCommand
                sqlconn.Open()
                ' Each row flagged "*" gets its own ASSET_DELETE call over the one open
                ' connection, with the current tab as the type. If one call throws, the rows
                ' already deleted stay deleted and the remaining flagged rows are not attempted.
                For Each R As DataRow In DataTable1.Rows
                    If R.Item("DELETE_FLAG").ToString = "*" Then
                        cmd = sqlconn.CreateCommand
                        cmd.CommandType = CommandType.StoredProcedure
                        cmd.CommandText = "[ASSET_DELETE]"
                        cmd.Parameters.Add("@ASSET_TYPE", (XtraTabControl1.SelectedTabPageIndex + 1).ToString)
                        cmd.Parameters.Add("@ASSET_CODE", R.Item("ASSET_CODE").ToString)
                        cmd.Parameters.Add("@USER_ID", LoginUser)
                        cmd.ExecuteNonQuery()
                    End If
                Next
                ' The grid is reloaded before the confirmation message appears and reloaded again
                ' after the user dismisses it.
                ShowTable()
                MsgBox("ลบข้อมูลเรียบร้อยแล้ว")
                ShowTable()
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The handler does nothing unless the grid control itself has focus. Focus changes made in
    ''' code while a button has focus, such as after a save, therefore leave the form's fields
    ''' untouched.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If Not GridControl1.IsFocused Then Exit Sub
        If GridView1.RowCount > 0 Then
            ' ToString turns a DBNull cell into an empty string, so missing values show as blank
            ' boxes.
            TbxACCode.Text = GridView1.GetFocusedRowCellValue("AC_CODE").ToString
            TbxAssetCode.Text = GridView1.GetFocusedRowCellValue("ASSET_CODE").ToString
            TbxPurchaseCode.Text = GridView1.GetFocusedRowCellValue("PURCHASE_CODE").ToString
            TbxDesc.Text = GridView1.GetFocusedRowCellValue("ASSET_GROUP_DESC").ToString
            TbxModel.Text = GridView1.GetFocusedRowCellValue("MODEL").ToString
            TbxQty.Text = GridView1.GetFocusedRowCellValue("QTY").ToString
            TbxPrice.Text = GridView1.GetFocusedRowCellValue("PRICE").ToString
            TbxREF.Text = GridView1.GetFocusedRowCellValue("REF").ToString
            TbxBuyDate.Text = GridView1.GetFocusedRowCellValue("BUY_DATE").ToString
            TbxFirstUsedate.Text = GridView1.GetFocusedRowCellValue("BEGIN_DATE").ToString
            TbxLife.Text = GridView1.GetFocusedRowCellValue("LIFE").ToString
            TbxExpireDate.Text = GridView1.GetFocusedRowCellValue("EXPIRE_DATE").ToString
            TbxEndDate.Text = GridView1.GetFocusedRowCellValue("END_DATE").ToString
            TbxRemark.Text = GridView1.GetFocusedRowCellValue("REMARK").ToString
            tbxLocation.Text = GridView1.GetFocusedRowCellValue("LOCATION").ToString
            CbxIsReportDisplay.Checked = (GridView1.GetFocusedRowCellValue("REPORT_DP_FLAG").ToString = "*")
            ' For "normal" and "purchase" users, only model, REF and remark stay editable among
            ' these boxes. For "account" users, the accounting and date fields are enabled, and
            ' the boxes not listed keep their earlier state. Any other department value changes no
            ' Enabled setting.
            If UserDEP = "normal" Or UserDEP = "purchase" Then
                TbxACCode.Enabled = False
                TbxPurchaseCode.Enabled = False
                TbxModel.Enabled = True
                TbxQty.Enabled = False
                TbxPrice.Enabled = False
                TbxREF.Enabled = True
                TbxBuyDate.Enabled = False
                TbxFirstUsedate.Enabled = False
                TbxEndDate.Enabled = False
                TbxLife.Enabled = False
                TbxExpireDate.Enabled = False
                TbxRemark.Enabled = True

            ElseIf UserDEP = "account" Then
                TbxACCode.Enabled = True
                TbxPurchaseCode.Enabled = True
                TbxBuyDate.Enabled = True
                TbxFirstUsedate.Enabled = True
                TbxEndDate.Enabled = True
                TbxLife.Enabled = True
                TbxExpireDate.Enabled = True

            End If
            ' The Edit button becomes available only once a row's values have been loaded into the
            ' form.
            BtnEdit.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' This repeats the copy done on a row change so that clicking back into the grid on the row
    ''' that is already focused, which raises no row change, still refreshes the form. Unlike the
    ''' row-change handler, it does not test whether the grid control has focus and does not set
    ''' CbxIsReportDisplay.
    ''' </summary>
    Private Sub GridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.GotFocus
        If GridView1.RowCount > 0 Then
            TbxACCode.Text = GridView1.GetFocusedRowCellValue("AC_CODE").ToString
            TbxAssetCode.Text = GridView1.GetFocusedRowCellValue("ASSET_CODE").ToString
            TbxPurchaseCode.Text = GridView1.GetFocusedRowCellValue("PURCHASE_CODE").ToString
            TbxDesc.Text = GridView1.GetFocusedRowCellValue("ASSET_GROUP_DESC").ToString
            TbxModel.Text = GridView1.GetFocusedRowCellValue("MODEL").ToString
            TbxQty.Text = GridView1.GetFocusedRowCellValue("QTY").ToString
            TbxPrice.Text = GridView1.GetFocusedRowCellValue("PRICE").ToString
            TbxREF.Text = GridView1.GetFocusedRowCellValue("REF").ToString
            TbxBuyDate.Text = GridView1.GetFocusedRowCellValue("BUY_DATE").ToString
            TbxFirstUsedate.Text = GridView1.GetFocusedRowCellValue("BEGIN_DATE").ToString
            TbxLife.Text = GridView1.GetFocusedRowCellValue("LIFE").ToString
            TbxExpireDate.Text = GridView1.GetFocusedRowCellValue("EXPIRE_DATE").ToString
            TbxEndDate.Text = GridView1.GetFocusedRowCellValue("END_DATE").ToString
            TbxRemark.Text = GridView1.GetFocusedRowCellValue("REMARK").ToString
            tbxLocation.Text = GridView1.GetFocusedRowCellValue("LOCATION").ToString
            ' The same department rules are applied as in the row-change handler, so both paths
            ' leave the boxes in the same editable state.
            If UserDEP = "normal" Or UserDEP = "purchase" Then
                TbxACCode.Enabled = False
                TbxPurchaseCode.Enabled = False
                TbxModel.Enabled = True
                TbxQty.Enabled = False
                TbxPrice.Enabled = False
                TbxREF.Enabled = True
                TbxBuyDate.Enabled = False
                TbxFirstUsedate.Enabled = False
                TbxEndDate.Enabled = False
                TbxLife.Enabled = False
                TbxExpireDate.Enabled = False
                TbxRemark.Enabled = True

            ElseIf UserDEP = "account" Then
                TbxACCode.Enabled = True
                TbxPurchaseCode.Enabled = True
                TbxBuyDate.Enabled = True
                TbxFirstUsedate.Enabled = True
                TbxEndDate.Enabled = True
                TbxLife.Enabled = True
                TbxExpireDate.Enabled = True

            End If
            BtnEdit.Enabled = True
        End If
    End Sub
End Class
