Module DateFunction
    ' en-US fixes the Gregorian calendar whatever the machine culture is.
    Private ReadOnly DateCulture As New Globalization.CultureInfo("en-US")

    Public Function THDateNow() As String
        Return Date.Now.ToString("dd/MM/yyyy", DateCulture)
    End Function

    ' dd/MM/yyyy to yyyy-MM-dd, the text CONVERT(VARCHAR(10), date, 20) gives.
    Public Function ThDate2DBDate(ByVal ThDate As String) As String
        Dim part() As String = ThDate.Trim.Split("/"c)
        Return part(2) & "-" & part(1) & "-" & part(0)
    End Function
End Module
