Namespace My

    Partial Friend Class MyApplication

        ' MainForm's field initializers build connection strings from CFUser and CFPasswd, so both
        ' are read before the main form is created.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            GlobalFunction.CFUser = GetEncryptedUser()
            GlobalFunction.CFPasswd = GetEncryptedPassword()
        End Sub
    End Class
End Namespace
