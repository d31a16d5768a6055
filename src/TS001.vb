' Maintains truck records in CSTS_TRUCK. On load it fills the customer and license plate combo
' boxes. When the plate box loses focus, it reads that truck's fields into the editors. Saves,
' cancellations and reuses are sent to stored procedures. Every database routine opens the shared
' sqlconn field and closes it in Finally, so these routines cannot be nested. The cancel-flag
' checkbox decides what BtnCancel does, and a successful save rebuilds the plate list and reloads
' the record.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports DevExpress.XtraEditors

Public Class TS001

	''' <summary>
	''' One connection is reused by every query on the form; each routine opens it at the start and
	''' closes it in its Finally block.
	''' </summary>
	Private sqlconn As New SqlConnection(GetSqlConnString)

	''' <summary>
	''' Fills the customer combo with codes whose CANCEL_FLAG is null, sorted by code. Unlike
	''' GenLicensePlateCbo it does not clear the list first, so it runs only from Load.
	''' </summary>
	Private Sub InitControl()

		Try
			sqlconn.Open()

			Dim cmd As SqlCommand = sqlconn.CreateCommand

			cmd.CommandText = "SELECT CUST_CODE FROM CS_CUSTOMER WHERE CANCEL_FLAG IS NULL ORDER BY CUST_CODE"

			Dim dr As SqlDataReader = cmd.ExecuteReader

			While dr.Read()
				CboCUST_CODE.Properties.Items.Add(dr.Item("CUST_CODE").ToString)
			End While


		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical)
		Finally
			sqlconn.Close()
		End Try

	End Sub

	''' <summary>
	''' Lists every truck plate, cancelled ones included. The list is cleared before reading, so
	''' calling this again after a save adds no duplicates.
	''' </summary>
	Private Sub GenLicensePlateCbo()

		Try
			sqlconn.Open()

			Dim cmd As SqlCommand = sqlconn.CreateCommand

			cmd.CommandText = "SELECT LICENSE_PLATE " & _
					 "FROM CSTS_TRUCK " & _
					 "ORDER BY LICENSE_PLATE"
			Dim dr As SqlDataReader = cmd.ExecuteReader

			CboLICENSE_PLATE.Properties.Items().Clear()

			While dr.Read()
				CboLICENSE_PLATE.Properties.Items.Add(dr.Item("LICENSE_PLATE").ToString)
			End While

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical)

		Finally
			sqlconn.Close()
		End Try

	End Sub

	''' <summary>
	''' Resets the editors to defaults: truck type 10W, weight 0 and blanks elsewhere. The plate box
	''' is left untouched so the Leave handler can clear the form and still look up the typed plate.
	''' BtnCancel stays disabled until LoadData finds a record.
	''' </summary>
	Private Sub ClearControl()

		' Init Data
		CboTRUCK_TYPE.EditValue = "10W"
		TbxTRUCK_WT.EditValue = 0
		TbxCOMPANY_NAME.Text = ""
		TbxCOMPANY_CODE.Text = ""
		CboCUST_CODE.Text = ""
		TbxDRIVER_CODE.Text = ""
		TbxDRIVER_NAME.Text = ""
		TbxDRIVER_PHONE.Text = ""
		TbxUSER_ID.Text = ""
		TbxUPDATE_TIME.Text = ""

		BtnCancel.Enabled = False
		ChkCANCEL_FLAG.Checked = False

	End Sub

	''' <summary>
	''' Looks up the trimmed plate as a parameter. If no row matches, nothing changes, so the form
	''' stays cleared with BtnCancel disabled, which is how a new truck is entered.
	''' </summary>
	Private Sub LoadData()

		Try
			sqlconn.Open()

			Dim cmd As SqlCommand = sqlconn.CreateCommand

			cmd.CommandText = " SELECT LICENSE_PLATE, TRUCK_TYPE, TRUCK_WT, COMPANY_CODE, COMPANY_NAME, CUST_CODE " & vbCrLf & _
					 " " & vbTab & vbTab & ", DRIVER_CODE, DRIVER_NAME, DRIVER_PHONE, CANCEL_FLAG, [USER_ID], UPDATE_TIME " & vbCrLf & _
					 " FROM CSTS_TRUCK " & vbCrLf & _
					 " WHERE LICENSE_PLATE = @LICENSE_PLATE "

			cmd.Parameters.AddWithValue("@LICENSE_PLATE", CboLICENSE_PLATE.Text.Trim)

			Dim dr As SqlDataReader = cmd.ExecuteReader
			If dr.Read Then

				' Get Data
				CboLICENSE_PLATE.Text = dr.Item("LICENSE_PLATE").ToString
				CboTRUCK_TYPE.EditValue = dr.Item("TRUCK_TYPE")
				TbxTRUCK_WT.EditValue = dr.Item("TRUCK_WT")
				TbxCOMPANY_NAME.Text = dr.Item("COMPANY_NAME").ToString
				TbxCOMPANY_CODE.Text = dr.Item("COMPANY_CODE").ToString
				CboCUST_CODE.Text = dr.Item("CUST_CODE").ToString
				TbxDRIVER_CODE.Text = dr.Item("DRIVER_CODE").ToString
				TbxDRIVER_NAME.Text = dr.Item("DRIVER_NAME").ToString
				TbxDRIVER_PHONE.Text = dr.Item("DRIVER_PHONE").ToString
				TbxUSER_ID.Text = dr.Item("USER_ID").ToString
				TbxUPDATE_TIME.Text = dr.Item("UPDATE_TIME").ToString

				' A stored flag of "*" marks a cancelled truck; any other value, null included,
				' counts as active. The Else branch leaves the checkbox as it is, relying on it
				' having been unchecked earlier.
				If dr.Item("CANCEL_FLAG").ToString = "*" Then
					ChkCANCEL_FLAG.Checked = True
					BtnCancel.Text = "Reuse"
				Else
					BtnCancel.Text = "Cancel"
				End If
				BtnCancel.Enabled = True
			End If

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical)
		Finally
			sqlconn.Close()
		End Try

	End Sub

	''' <summary>
	''' Checks plate, type and driver name in that order and stops at the first blank one, which
	''' gets a message and focus. Text of only spaces counts as blank.
	''' </summary>
	Private Function ValidateSave() As Boolean

		If CboLICENSE_PLATE.Text.Trim = "" Then
			MsgBox("Please Fill [Truck License Plate] before Save Data.", MsgBoxStyle.Exclamation)
			CboLICENSE_PLATE.Focus()
			Return False
		End If

		If CboTRUCK_TYPE.Text.Trim = "" Then
			MsgBox("Please Fill [Truck Type] before Save Data.", MsgBoxStyle.Exclamation)
			CboTRUCK_TYPE.Focus()
			Return False
		End If

		If TbxDRIVER_NAME.Text.Trim = "" Then
			MsgBox("Please Fill [Driver Name] before Save Data.", MsgBoxStyle.Exclamation)
			TbxDRIVER_NAME.Focus()
			Return False
		End If

		Return True

	End Function

	''' <summary>
	''' Re-enables the main form's button when this form closes.
	''' </summary>
	Private Sub TS001_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		My.Forms.MainForm.BtnTruckData.Enabled = True
	End Sub

	Private Sub TS001_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

		InitControl()
		GenLicensePlateCbo()
		ClearControl()

	End Sub

	''' <summary>
	''' Always clears the other editors first so values from the previous truck do not linger, then
	''' loads only when a plate was typed.
	''' </summary>
	Private Sub CboLICENSE_PLATE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboLICENSE_PLATE.Leave

		ClearControl()
		If Me.CboLICENSE_PLATE.Text.Trim() <> "" Then
			LoadData()
		End If

	End Sub

	Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click

		ClearControl()
		CboLICENSE_PLATE.Text = ""
		CboLICENSE_PLATE.Focus()

	End Sub

	Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

		If ValidateSave() Then
			Dim bSave As Boolean = False

			Try
				sqlconn.Open()

				Dim cmd As SqlCommand = sqlconn.CreateCommand

				cmd.CommandType = CommandType.StoredProcedure
				cmd.CommandText = "[CSTS001_SAVE]"

				' The plate is trimmed directly, while the other editor values pass through
				' ParamText and the user comes from LoginUser.
				cmd.Parameters.AddWithValue("@p_LICENSE_PLATE", CboLICENSE_PLATE.Text.Trim)
				cmd.Parameters.AddWithValue("@p_TRUCK_TYPE", ParamText(CboTRUCK_TYPE.Text))
				cmd.Parameters.AddWithValue("@p_TRUCK_WT", ParamText(TbxTRUCK_WT.Text))
				cmd.Parameters.AddWithValue("@p_COMPANY_CODE", ParamText(TbxCOMPANY_CODE.Text))
				cmd.Parameters.AddWithValue("@p_COMPANY_NAME", ParamText(TbxCOMPANY_NAME.Text))
				cmd.Parameters.AddWithValue("@p_CUST_CODE", ParamText(CboCUST_CODE.Text))
				cmd.Parameters.AddWithValue("@p_DRIVER_CODE", ParamText(TbxDRIVER_CODE.Text))
				cmd.Parameters.AddWithValue("@p_DRIVER_NAME", ParamText(TbxDRIVER_NAME.Text))
				cmd.Parameters.AddWithValue("@p_DRIVER_PHONE", ParamText(TbxDRIVER_PHONE.Text))
				cmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)

				cmd.ExecuteNonQuery()
				' Set only after ExecuteNonQuery returns, so a failed call skips the refresh
				' below.
				bSave = True

				MsgBox("Save Data Completed.", MsgBoxStyle.OkOnly)

			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Critical)

			Finally
				sqlconn.Close()
			End Try

			' Update Display
			If bSave Then
				' Runs after Finally has closed the connection, because both routines open it
				' themselves and opening an already open connection throws.
				GenLicensePlateCbo()
				LoadData()
			End If

		End If

	End Sub

	''' <summary>
	''' The checkbox chooses the action: unchecked calls CSTS001_CANCEL and checked calls
	''' CSTS001_REUSE. On success the checkbox and caption flip, so the next click does the
	''' opposite.
	''' </summary>
	Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

		' Cancel Data
		If ChkCANCEL_FLAG.Checked = False Then
			Try
				sqlconn.Open()

				Dim cmd As SqlCommand = sqlconn.CreateCommand

				cmd.CommandType = CommandType.StoredProcedure
				cmd.CommandText = "[CSTS001_CANCEL]"

				cmd.Parameters.AddWithValue("@p_LICENSE_PLATE", CboLICENSE_PLATE.Text.Trim)
				cmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)

				cmd.ExecuteNonQuery()

				ChkCANCEL_FLAG.Checked = True
				BtnCancel.Text = "Reuse"
				MsgBox("Cancel Data Completed.", MsgBoxStyle.OkOnly)

			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Critical)
			Finally
				sqlconn.Close()
			End Try

			' Stops the reuse block from running right after a cancel.
			Return

		End If

		' Reuse Data
		Try
			sqlconn.Open()

			Dim cmd As SqlCommand = sqlconn.CreateCommand

			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[CSTS001_REUSE]"

			cmd.Parameters.AddWithValue("@p_LICENSE_PLATE", CboLICENSE_PLATE.Text.Trim)
			cmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)

			cmd.ExecuteNonQuery()

			ChkCANCEL_FLAG.Checked = False
			BtnCancel.Text = "Cancel"
			MsgBox("Call Back Data Completed.", MsgBoxStyle.OkOnly)

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical)
		Finally
			sqlconn.Close()
		End Try

	End Sub

End Class
