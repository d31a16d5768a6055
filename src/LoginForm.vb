Public Class LoginForm

    ''' <summary>
    ''' A good login sets LoginUser and closes with OK; a wrong or empty entry is refused and the
    ''' form stays. Cancel closes with Cancel through the button's DialogResult.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        If TbxUserID.Text.Trim = "" Or TbxPassword.Text = "" Then
            MsgBox("Please Fill [User ID] and [Password].", MsgBoxStyle.Exclamation)
            TbxUserID.Focus()
            Return
        End If

        Dim sqlconn As New SqlClient.SqlConnection(GetSqlConnString())
        Try
            sqlconn.Open()
            Dim sqlCmd As SqlClient.SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandText = "SELECT USER_ID FROM CSTS_USER WHERE USER_ID = @USER_ID AND PASSWORD = @PASSWORD"
            sqlCmd.Parameters.AddWithValue("@USER_ID", TbxUserID.Text.Trim)
            sqlCmd.Parameters.AddWithValue("@PASSWORD", TbxPassword.Text)
            Dim dataRdr As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
            If dataRdr.Read Then
                LoginUser = dataRdr("USER_ID").ToString
                Me.DialogResult = DialogResult.OK
            Else
                MsgBox("Wrong [User ID] or [Password].", MsgBoxStyle.Exclamation)
                TbxPassword.Text = ""
                TbxPassword.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            sqlconn.Close()
        End Try
    End Sub

End Class
