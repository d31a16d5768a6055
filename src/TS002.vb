' A form lists weighing transactions whose in-date falls in a chosen date range, with each
' transaction's DO sheet numbers, and saves edited customer and vendor values back. LoadData fills
' DT_TRANS and DT_DO from two queries that share the same date filter, so both tables cover the
' same transactions. SaveData sends every modified DT_TRANS row to a stored procedure inside one
' transaction. After the commit it accepts those rows so they are not sent again. The grid's
' focused row decides whether the print button is enabled.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class TS002
    Dim sqlconn As New System.Data.SqlClient.SqlConnection(Configuration.GetSqlConnString)

    Private Sub LoadData()
        Try
            ' The clear also drops any unsaved edits, so reloading after a change without saving
            ' loses that change.
            DataSet1.Clear()
            Dim sqlda As New SqlDataAdapter
            sqlda.SelectCommand = sqlconn.CreateCommand

            ' Style 103 gives dd/mm/yyyy and 108 gives hh:mi:ss, so IN_DATE and OUT_DATE come back
            ' as text. Style 20 cut to 10 characters gives yyyy-mm-dd. This compares whole days as
            ' strings, so both range ends are inclusive: a morning and an evening entry on the end
            ' date both match.
            sqlda.SelectCommand.CommandText = _
                " SELECT TRANS_NO, LICENSE_PLATE, CONVERT(VARCHAR(10),IN_DATE,103) + ' ' + CONVERT(VARCHAR(10),IN_DATE,108) IN_DATE " & vbCrLf & _
                " " & vbTab & ", CONVERT(VARCHAR(10),OUT_DATE,103) + ' ' + CONVERT(VARCHAR(10),OUT_DATE,108) OUT_DATE " & vbCrLf & _
                " " & vbTab & ", TRUCK_WT, LOADED_WT, NET_WT, DO_WT, DIFF_WT, DIFF_PERCENT, CUT_STOCK_FLAG, CUSTOMER, VENDER, [USER_ID], UPDATE_TIME " & vbCrLf & _
                " FROM CSTS_SCALE_TRANS " & vbCrLf & _
                " WHERE CONVERT(VARCHAR(10), IN_DATE, 20) >= @BDATE AND CONVERT(VARCHAR(10), IN_DATE, 20) <= @EDATE " & vbCrLf & _
                " ORDER BY TRANS_NO DESC "
            sqlda.SelectCommand.Parameters.AddWithValue("@BDATE", DateFunction.ThDate2DBDate(TbxR1_DateFrom.Text))
            sqlda.SelectCommand.Parameters.AddWithValue("@EDATE", DateFunction.ThDate2DBDate(TbxR1_DateTo.Text))
            ' The adapter opens and closes the connection itself because it is closed here.
            sqlda.Fill(DT_TRANS)

            Dim sqlda2 As New SqlDataAdapter
            sqlda2.SelectCommand = sqlconn.CreateCommand

            ' The LEFT JOIN keeps a transaction that has no DO rows, with null DO columns. A
            ' transaction with three DOs yields three rows.
            sqlda2.SelectCommand.CommandText = _
                " SELECT T.TRANS_NO, D.DO_MASTER_SHEET_NO, D.DO_NO " & vbCrLf & _
                " FROM CSTS_SCALE_TRANS T LEFT JOIN CSTS_DO_LIST D ON T.TRANS_NO = D.TRANS_NO " & vbCrLf & _
                " WHERE CONVERT(VARCHAR(10), IN_DATE, 20) >= @BDATE AND CONVERT(VARCHAR(10), IN_DATE, 20) <= @EDATE "

            sqlda2.SelectCommand.Parameters.AddWithValue("@BDATE", DateFunction.ThDate2DBDate(TbxR1_DateFrom.Text))
            sqlda2.SelectCommand.Parameters.AddWithValue("@EDATE", DateFunction.ThDate2DBDate(TbxR1_DateTo.Text))
            sqlda2.Fill(DT_DO)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub SaveData()
        Dim SaveComplete As Boolean = False

        Try

            sqlconn.Open()
            Dim SqlTrans As SqlClient.SqlTransaction
            SqlTrans = sqlconn.BeginTransaction

            Dim scmd As SqlCommand

            scmd = sqlconn.CreateCommand
            scmd.Transaction = SqlTrans
            scmd.CommandType = CommandType.StoredProcedure
            scmd.CommandText = "[CSTS002_SAVE]"

            ' The parameters are created once, and only their values change per row in the loop
            ' below.
            scmd.Parameters.Add("@p_TRANS_NO", SqlDbType.VarChar, 50)
            scmd.Parameters.Add("@p_CUSTOMER", SqlDbType.VarChar, 50)
            scmd.Parameters.Add("@p_VENDER", SqlDbType.VarChar, 50)
            ' The user is fixed for the whole save, so every updated row is stamped with the same
            ' login.
            scmd.Parameters.AddWithValue("@p_USER_ID", Configuration.LoginUser)

            For Each mRow As DataRow In DT_TRANS.Rows
                ' Rows are accepted after the commit, so a second Save sends only rows edited
                ' since.
                If mRow.RowState = DataRowState.Modified Then
                    scmd.Parameters("@p_TRANS_NO").Value = mRow("TRANS_NO")
                    scmd.Parameters("@p_CUSTOMER").Value = mRow("CUSTOMER")
                    scmd.Parameters("@p_VENDER").Value = mRow("VENDER")

                    scmd.ExecuteNonQuery()
                End If
            Next

            ' Every row update commits together or not at all.
            SqlTrans.Commit()
            For Each mRow As DataRow In DT_TRANS.Select("", "", DataViewRowState.ModifiedCurrent)
                mRow.AcceptChanges()
            Next
            MsgBox("Save Data Completed.", MsgBoxStyle.OkOnly)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The connection is closed even if the save fails, so the next LoadData or SaveData
            ' finds it closed.
            sqlconn.Close()
        End Try

    End Sub

    Private Sub TS002_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form enables MainForm's history button again.
        My.Forms.MainForm.BtnHistory.Enabled = True
    End Sub

    Private Sub TS002_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both ends default to today, so the first load shows only today's transactions.
        TbxR1_DateFrom.Text = DateFunction.THDateNow
        TbxR1_DateTo.Text = DateFunction.THDateNow

        LoadData()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        LoadData()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Nothing means no row is focused, and then no report opens.
        Dim mTransNo As Object = GridView1.GetFocusedRowCellValue("TRANS_NO")

        If mTransNo IsNot Nothing Then
            My.Forms.TSR001.ViewReport(mTransNo.ToString)
        End If
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Printing is enabled only for transactions that have an OUT_DATE.
        If GridView1.GetFocusedRowCellValue("OUT_DATE") IsNot DBNull.Value Then
            BtnPrint.Enabled = True
        Else
            BtnPrint.Enabled = False
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' With nothing loaded, no connection or transaction is opened.
        If DT_TRANS.Rows.Count > 0 Then
            SaveData()
        End If
    End Sub
End Class
