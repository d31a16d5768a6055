Imports System.Data.SqlClient

''' <summary>
''' A form for editing a scale transaction: leaving the number box loads that transaction's plate,
''' times and weights, and Save sends both weights to a stored procedure and then reloads the row.
''' </summary>
Public Class TS004

	''' <summary>
	''' Shared by every method here; each opens it inside Try and closes it in Finally.
	''' </summary>
	Private sqlconn As New SqlConnection(GetSqlConnString)

	Private Sub ClearControl()

		' The number is left as it is, because the Leave handler clears the fields before looking
		' that number up.
		TbxLICENSE_PLATE.Text = ""
		TbxIN_DATE.Text = ""
		TbxIN_TIME.Text = ""
		TbxOUT_DATE.Text = ""
		TbxOUT_TIME.Text = ""
		TbxTRUCK_WT.EditValue = 0
		TbxLOADED_WT.EditValue = 0
		TbxNET_WT.EditValue = 0

	End Sub

	Private Sub LoadData()

		Try
			sqlconn.Open()

			Dim cmd As SqlCommand = sqlconn.CreateCommand

			' CONVERT style 103 gives dd/mm/yyyy and style 108 gives hh:mi:ss, so one datetime
			' column fills the separate date and time boxes.
			cmd.CommandText = " SELECT TRANS_NO, LICENSE_PLATE, CONVERT(VARCHAR(10),IN_DATE,103) IN_DATE, CONVERT(VARCHAR(10),IN_DATE,108) IN_TIME " & vbCrLf & _
					 " " & vbTab & vbTab & ", CONVERT(VARCHAR(10),OUT_DATE,103) OUT_DATE, CONVERT(VARCHAR(10),OUT_DATE,108) OUT_TIME, TRUCK_WT, LOADED_WT, NET_WT " & vbCrLf & _
					 " FROM CSTS_SCALE_TRANS " & vbCrLf & _
					 " WHERE TRANS_NO = @TRANS_NO "

			' The typed number goes in as a parameter and is never joined into the SQL text.
			cmd.Parameters.AddWithValue("@TRANS_NO", TbxTRANS_NO.Text.Trim)

			Dim dr As SqlDataReader = cmd.ExecuteReader
			' Only the first row is read; if no row matches, the fields stay as ClearControl left
			' them.
			If dr.Read Then
				TbxTRANS_NO.Text = dr.Item("TRANS_NO").ToString
				TbxLICENSE_PLATE.Text = dr.Item("LICENSE_PLATE").ToString
				TbxIN_DATE.Text = dr.Item("IN_DATE").ToString
				TbxIN_TIME.Text = dr.Item("IN_TIME").ToString
				TbxOUT_DATE.Text = dr.Item("OUT_DATE").ToString
				TbxOUT_TIME.Text = dr.Item("OUT_TIME").ToString
				TbxTRUCK_WT.EditValue = dr.Item("TRUCK_WT")
				TbxLOADED_WT.EditValue = dr.Item("LOADED_WT")
				TbxNET_WT.EditValue = dr.Item("NET_WT")
			End If

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical)
		Finally
			' Runs on both success and failure, so the shared connection is closed before any
			' other method opens it again, which would otherwise throw.
			sqlconn.Close()
		End Try

	End Sub

	Private Function ValidateSave() As Boolean

		If TbxTRANS_NO.Text.Trim = "" Then
			MsgBox("Please Fill [Transaction No] before Save Data.", MsgBoxStyle.Exclamation)
			TbxTRANS_NO.Focus()
			Return False
		End If

		Return True

	End Function

	Private Sub TS004_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' The main form's button is enabled again when this form closes.
		My.Forms.MainForm.BtnEditTrans.Enabled = True
	End Sub

	''' <summary>
	''' Fires whenever focus leaves the box, even if the number has not changed, so the row is read
	''' again and unsaved weight edits are replaced.
	''' </summary>
	Private Sub TbxTRANS_NO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxTRANS_NO.Leave

		ClearControl()
		If Me.TbxTRANS_NO.Text.Trim() <> "" Then
			LoadData()
		End If

	End Sub

	Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click

		ClearControl()
		TbxTRANS_NO.Text = ""
		TbxTRANS_NO.Focus()

	End Sub

	Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

		If ValidateSave() Then
			Dim bSave As Boolean = False

			Try
				sqlconn.Open()

				Dim cmd As SqlCommand = sqlconn.CreateCommand

				' The procedure stores both weights and the net weight worked out from them.
				cmd.CommandType = CommandType.StoredProcedure
				cmd.CommandText = "[CSTS004_SAVE]"

				cmd.Parameters.AddWithValue("@p_TRANS_NO", TbxTRANS_NO.Text.Trim)
				' The weights are sent as the editors' displayed Text through ParamText, not as
				' EditValue.
				cmd.Parameters.AddWithValue("@p_TRUCK_WT", ParamText(TbxTRUCK_WT.Text))
				cmd.Parameters.AddWithValue("@p_LOADED_WT", ParamText(TbxLOADED_WT.Text))
				cmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)

				cmd.ExecuteNonQuery()
				' Set only once the procedure returns without error, so a failed save skips the
				' reload and leaves the typed weights on screen.
				bSave = True

				MsgBox("Save Data Completed.", MsgBoxStyle.OkOnly)

			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Critical)
			Finally
				sqlconn.Close()
			End Try

			' Update Display
			If bSave Then
				' Runs after Finally has closed the connection, so LoadData can open it again and
				' show the net weight the procedure worked out.
				LoadData()
			End If

		End If

	End Sub

End Class
