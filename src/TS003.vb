' Loads the CSTS_DIFF rows into DataTable1 for editing in GridView1, checks edits in the grid, and
' writes them back through three stored procedures. Loading the form fills the table.
' ValidatingEditor checks the sign of each MIN_DIFF or MAX_DIFF cell as it is edited, and
' ValidateRow requires all five value columns before a row is left. Save binds insert, update and
' delete commands to the table's columns, pushes the changed rows, then reloads. Every command
' shares the one sqlconn, which the adapter opens and closes around Fill and Update.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls

Public Class TS003

    Private sqlconn As New SqlConnection(GetSqlConnString()) ' ประกาศการต่อกับ Database

    Private Sub LoadTable()
        Try
            Dim adp As New SqlDataAdapter

            adp.SelectCommand = sqlconn.CreateCommand

            ' Style 103 turns UPDATE_TIME into dd/mm/yyyy text, so the grid shows it as a string;
            ' no save command reads it.
            adp.SelectCommand.CommandText = " SELECT CUST_CODE, MIN_DIFF, MAX_DIFF, WT_MIN, WT_MAX, USER_ID, CONVERT(VARCHAR(10), [UPDATE_TIME], 103) UPDATE_TIME  " & vbCrLf & _
            " FROM CSTS_DIFF " & vbCrLf & _
            " ORDER BY CUST_CODE "
            ' Clearing first makes the table hold only what this query returns, instead of adding
            ' the results to rows already loaded.
            DataTable1.Clear()
            adp.Fill(DataTable1)


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    Private Sub TS003_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Re-enables the main form's button so it can be used again once this form is gone.
        MainForm.BtnDefineDiff.Enabled = True

    End Sub

    Private Sub TS003_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTable()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim adp As New SqlDataAdapter
            'UPDATE-------------------------------------
            adp.UpdateCommand = sqlconn.CreateCommand
            adp.UpdateCommand.CommandType = CommandType.StoredProcedure
            adp.UpdateCommand.CommandText = "TS003_UPDATE"
            ' The user id is a fixed value bound to no column, so each row saved in one Update
            ' call sends the same id.
            adp.UpdateCommand.Parameters.AddWithValue("@p_USER_ID", LoginUser)
            adp.UpdateCommand.Parameters.Add("@P_CUST_CODE", SqlDbType.VarChar, 50)
            adp.UpdateCommand.Parameters.Add("@p_ORI_CUST_CODE", SqlDbType.VarChar, 50)
            adp.UpdateCommand.Parameters.Add("@P_MIN_DIFF", SqlDbType.Decimal)
            adp.UpdateCommand.Parameters.Add("@P_MAX_DIFF", SqlDbType.Decimal)
            adp.UpdateCommand.Parameters.Add("@P_WT_MIN", SqlDbType.Int)
            adp.UpdateCommand.Parameters.Add("@P_WT_MAX", SqlDbType.Int)

            adp.UpdateCommand.Parameters("@P_CUST_CODE").SourceColumn = "CUST_CODE"
            ' Current and Original let the procedure find a row whose code was itself edited: if a
            ' row loaded as "A" is changed to "B", @P_CUST_CODE gets "B" and @p_ORI_CUST_CODE gets
            ' "A".
            adp.UpdateCommand.Parameters("@P_CUST_CODE").SourceVersion = DataRowVersion.Current
            adp.UpdateCommand.Parameters("@p_ORI_CUST_CODE").SourceColumn = "CUST_CODE"
            adp.UpdateCommand.Parameters("@p_ORI_CUST_CODE").SourceVersion = DataRowVersion.Original

            adp.UpdateCommand.Parameters("@P_MIN_DIFF").SourceColumn = "MIN_DIFF"
            adp.UpdateCommand.Parameters("@P_MAX_DIFF").SourceColumn = "MAX_DIFF"
            adp.UpdateCommand.Parameters("@P_WT_MIN").SourceColumn = "WT_MIN"
            adp.UpdateCommand.Parameters("@P_WT_MAX").SourceColumn = "WT_MAX"

            'INSERT-------------------------------------
            adp.InsertCommand = sqlconn.CreateCommand
            adp.InsertCommand.CommandType = CommandType.StoredProcedure
            adp.InsertCommand.CommandText = "TS003_INSERT"
            adp.InsertCommand.Parameters.AddWithValue("@p_USER_ID", LoginUser)
            adp.InsertCommand.Parameters.Add("@P_CUST_CODE", SqlDbType.VarChar, 50)
            adp.InsertCommand.Parameters.Add("@P_MIN_DIFF", SqlDbType.Decimal)
            adp.InsertCommand.Parameters.Add("@P_MAX_DIFF", SqlDbType.Decimal)
            adp.InsertCommand.Parameters.Add("@P_WT_MIN", SqlDbType.Int)
            adp.InsertCommand.Parameters.Add("@P_WT_MAX", SqlDbType.Int)

            adp.InsertCommand.Parameters("@P_CUST_CODE").SourceColumn = "CUST_CODE"
            adp.InsertCommand.Parameters("@P_MIN_DIFF").SourceColumn = "MIN_DIFF"
            adp.InsertCommand.Parameters("@P_MAX_DIFF").SourceColumn = "MAX_DIFF"
            adp.InsertCommand.Parameters("@P_WT_MIN").SourceColumn = "WT_MIN"
            adp.InsertCommand.Parameters("@P_WT_MAX").SourceColumn = "WT_MAX"

            'DELETE-------------------------------------
            adp.DeleteCommand = sqlconn.CreateCommand
            adp.DeleteCommand.CommandType = CommandType.StoredProcedure
            adp.DeleteCommand.CommandText = "TS003_DELETE"
            adp.DeleteCommand.Parameters.AddWithValue("@p_USER_ID", LoginUser)
            adp.DeleteCommand.Parameters.Add("@P_CUST_CODE", SqlDbType.VarChar, 50)
            ' Deletes are keyed on CUST_CODE alone, besides the user id.
            adp.DeleteCommand.Parameters("@P_CUST_CODE").SourceColumn = "CUST_CODE"


            ' Update runs one procedure call per changed row, chosen by RowState: Added rows
            ' insert, Modified rows update and Deleted rows delete. If a call throws, the rows
            ' after it are not sent, and the error shows in the catch.
            adp.Update(DataTable1)
            DataTable1.AcceptChanges()

            MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Runs even after an error, so the grid is refilled from the database and any edits that
        ' were not saved are dropped.
        LoadTable()
    End Sub

    Private Sub GridView1_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView1.ValidateRow
        ' The cast assumes the grid is bound to a DataTable, so each row reaches this handler as a
        ' DataRowView.
        Dim rowView As DataRowView = CType(e.Row, DataRowView) 'row focused กำลังแก้ไขอยู่
        ' condition for validate

        If rowView.Row("CUST_CODE").ToString = "" Then
            e.ErrorText = "[CUST CODE] ห้ามเป็นค่าว่าง "
            e.Valid = False
        ElseIf rowView.Row("MIN_DIFF").ToString = "" Then
            e.ErrorText = "[ค่ามาตรฐาน -] ห้ามเป็นค่าว่าง "
            e.Valid = False
        ElseIf rowView.Row("MAX_DIFF").ToString = "" Then
            e.ErrorText = "[ค่ามาตรฐาน +] ห้ามเป็นค่าว่าง "
            e.Valid = False
        ElseIf rowView.Row("WT_MIN").ToString = "" Then
            e.ErrorText = "[ค่าน้ำหนักน้อยสุด] ห้ามเป็นค่าว่าง "
            e.Valid = False
        ElseIf rowView.Row("WT_MAX").ToString = "" Then
            e.ErrorText = "[ค่าน้ำหนักมากสุด] ห้ามเป็นค่าว่าง "
            e.Valid = False
        End If
    End Sub

    Private Sub GridView1_ValidatingEditor(ByVal sender As Object, ByVal e As BaseContainerValidateEditorEventArgs) Handles GridView1.ValidatingEditor
        If GridView1.FocusedColumn Is GridView1.Columns("MIN_DIFF") Then 'column focused กำลังแก้ไขอยู่ เช็คเฉพาะ column นี้
            ' Val reads only the leading number, and text with none gives 0. Zero passes, so -0.5
            ' and 0 are accepted but 0.5 is rejected.
            If Val(e.Value.ToString) > 0 Then        '-------condition
                e.ErrorText = "เป็นค่ามาตรฐานลบ [ต้องกรอกเป็นค่าติดลบ]" '-------condition
                e.Valid = False
            End If
        End If

        If GridView1.FocusedColumn Is GridView1.Columns("MAX_DIFF") Then 'column focused กำลังแก้ไขอยู่ เช็คเฉพาะ column นี้
            ' Mirrors the MIN_DIFF rule: 0 and 1.2 pass, while -1 is rejected.
            If Val(e.Value.ToString) < 0 Then        '-------condition
                e.ErrorText = "เป็นค่ามาตรฐานบวก [ต้องกรอกมากกว่า 0]" '-------condition
                e.Valid = False
            End If
        End If
    End Sub


End Class
