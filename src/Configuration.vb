Module Configuration
    ' Set by LoginForm after a good login and stamped on every save.
    Public LoginUser As String = ""
    Public CFDataSource As String = My.Settings.DATA_SOURCE

    ' Timer1_Tick keeps the last raw weight and how many ticks in a row it has stayed the same.
    Public BufferWt As Integer = 0
    Public TimeCounter As Integer = 0

    Public Function GetSqlConnString() As String
        Return "packet size=4096;user id=" & CFUser & ";password=" & CFPasswd & ";data source=" & CFDataSource & ";persist security info=False;initial catalog=" & My.Settings.CATALOG
    End Function
End Module
