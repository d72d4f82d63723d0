' Saves every row of DataTable1 through the ASSET_SAVE stored procedure inside one transaction on
' the shared sqlconn connection, then reloads the grid and puts focus back on the asset that was
' focused before. Control runs from the click through building one command per row and a single
' commit, then ShowTable and FindGridRow after a successful save. The handler opens and closes
' sqlconn itself, so the connection must be closed when the click arrives.
Imports System.Data.sqlClient
Imports DevExpress.XtraEditors
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub btnSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAll.Click
        ' Stays "" unless exactly one row is selected, in which case the refocus step after
        ' reloading is skipped.
        Dim FocusedCode As String = ""
        If GridView1.SelectedRowsCount = 1 Then
            FocusedCode = GridView1.GetFocusedRowCellValue("ASSET_CODE").ToString
        End If
        Dim myRow As DataRow
        Dim SavedComplete As Boolean
        SavedComplete = False
        Dim mytransaction As SqlTransaction
        Try
            sqlconn.Open()
            ' Every row's command joins this one transaction, so an exception on any row skips
            ' Commit and no row is committed.
            mytransaction = sqlconn.BeginTransaction
            If DataTable1.Rows.Count > 0 Then
                For Each myRow In DataTable1.Rows
                    Dim myCommand As SqlCommand = sqlconn.CreateCommand
                    myCommand.CommandType = CommandType.StoredProcedure
                    myCommand.Transaction = mytransaction
                    myCommand.CommandText = "[ASSET_SAVE]"

                    myCommand.Parameters.Add("@ASSET_GROUP", LueAssetGroup.Text)
                    ' One-based index of the selected tab: the third tab (index 2) sends "3".
                    myCommand.Parameters.Add("@ASSET_TYPE", (XtraTabControl1.SelectedTabPageIndex + 1).ToString)

                    ' Blank cell text is sent as NULL; other text is sent unchanged. The same
                    ' pattern is used for the columns below.
                    myCommand.Parameters.Add("@AC_CODE", IIf(myRow("AC_CODE").ToString = "", DBNull.Value, myRow("AC_CODE").ToString))

                    myCommand.Parameters.Add("@ASSET_CODE", myRow("ASSET_CODE").ToString)
                    myCommand.Parameters.Add("@PURCHASE_CODE", IIf(myRow("PURCHASE_CODE").ToString = "", DBNull.Value, myRow("PURCHASE_CODE").ToString))
                    ' The DESCRIPTION parameter is filled from the ASSET_GROUP_DESC column.
                    myCommand.Parameters.Add("@DESCRIPTION", IIf(myRow("ASSET_GROUP_DESC").ToString = "", DBNull.Value, myRow("ASSET_GROUP_DESC").ToString))
                    myCommand.Parameters.Add("@MODEL", IIf(myRow("MODEL").ToString = "", DBNull.Value, myRow("MODEL").ToString))
                    myCommand.Parameters.Add("@QTY", IIf(myRow("QTY").ToString = "", DBNull.Value, myRow("QTY").ToString))
                    myCommand.Parameters.Add("@PRICE", IIf(myRow("PRICE").ToString = "", DBNull.Value, myRow("PRICE").ToString))
                    myCommand.Parameters.Add("@REF", IIf(myRow("REF").ToString = "", DBNull.Value, myRow("REF").ToString))
                    ' Non-blank date text is passed through ThaiDate2DBDate, and blank text
                    ' becomes NULL.
                    myCommand.Parameters.Add("@BUY_DATE", IIf(myRow("BUY_DATE").ToString = "", DBNull.Value, ThaiDate2DBDate(myRow("BUY_DATE").ToString)))
                    myCommand.Parameters.Add("@BEGIN_DATE", IIf(myRow("BEGIN_DATE").ToString = "", DBNull.Value, ThaiDate2DBDate(myRow("BEGIN_DATE").ToString)))
                    myCommand.Parameters.Add("@LIFE", IIf(myRow("LIFE").ToString = "", DBNull.Value, myRow("LIFE").ToString))
                    myCommand.Parameters.Add("@EXPIRE_DATE", IIf(myRow("EXPIRE_DATE").ToString = "", DBNull.Value, ThaiDate2DBDate(myRow("EXPIRE_DATE").ToString)))
                    myCommand.Parameters.Add("@END_DATE", IIf(myRow("END_DATE").ToString = "", DBNull.Value, ThaiDate2DBDate(myRow("END_DATE").ToString)))
                    myCommand.Parameters.Add("@REMARK", IIf(myRow("REMARK").ToString = "", DBNull.Value, myRow("REMARK").ToString))
                    myCommand.Parameters.Add("@TRANS_FLAG", "")
                    ' Only an exact "*" is passed on. Any other value, blank included, becomes
                    ' NULL.
                    myCommand.Parameters.Add("@REPORT_DP_FLAG", IIf(myRow("REPORT_DP_FLAG").ToString = "*", "*", DBNull.Value))
                    myCommand.Parameters.Add("@LOCATION", IIf(myRow("LOCATION").ToString = "", DBNull.Value, myRow("LOCATION").ToString))

                    myCommand.Parameters.Add("@USER_ID", LoginUser)
                    myCommand.ExecuteNonQuery()

                Next
            End If
            mytransaction.Commit()
            SavedComplete = True
        Catch ex As Exception
            ' Any failure, including from Open, shows its message and skips the reload below.
            SavedComplete = False
            MsgBox(ex.Message)
        Finally
            ' Runs whether or not Commit was reached, so sqlconn is closed for the next click.
            sqlconn.Close()
        End Try

        If SavedComplete = True Then
            MsgBox("All data has been saved.")
            ' ShowTable reloads the grid and can move focus, so the asset is looked up again by
            ' its code.
            ShowTable()
            If FocusedCode <> "" Then
                Dim gRowIndex As Integer = FindGridRow(GridControl1, GridView1, "ASSET_CODE", FocusedCode)
                ' GridControl.InvalidRowHandle is the not-found result; focus then stays where ShowTable left it.
                If gRowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                    GridView1.FocusedRowHandle = gRowIndex
                End If
            End If
        End If
    End Sub

End Class
