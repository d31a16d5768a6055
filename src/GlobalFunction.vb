' Shared helpers that turn entered text into database parameter values, split size strings of the
' form thickness X width X length into their parts, and total a DataTable column. They also read a
' login from a two-line encrypted file. GetEncryptedUser and GetEncryptedPassword each reopen that
' file and decrypt both lines, but each returns only one of them.
Option Strict Off
Imports System.IO

Module GlobalFunction
    Public CFUser As String
    Public CFPasswd As String

    Public Function ParamText(ByVal t As String) As Object
        ' Blank or whitespace-only text becomes DBNull, so the parameter is stored as a database
        ' null; any other text is passed on trimmed.
        If t.Trim = "" Then Return DBNull.Value
        Return t.Trim
    End Function

    Public Function ParamNum(ByVal t As String) As String
        ' Blank text becomes "0", so a numeric parameter never receives an empty string.
        If t.Trim = "" Then Return "0"
        Return t.Trim
    End Function
    Public Function GetThick(ByVal Size As String) As Decimal
        If Size.Trim = "" Then Return 0
        Try
            ' Example: "10x120x2400" is upper-cased to "10X120X2400" and split into "10", "120"
            ' and "2400", giving a thickness of 10; Val returns 0 when the first part does not
            ' start with a number.
            Dim sizeArr() As String = Size.ToUpper.Split(New Char() {"X"})
            Return Val(sizeArr(0))
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function GetWidth(ByVal Size As String) As Decimal
        If Size.Trim = "" Then Return 0
        Try
            Dim sizeArr() As String = Size.ToUpper.Split(New Char() {"X"})
            ' If there is no second part, the index throws and the catch returns 0.
            Return Val(sizeArr(1))
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function GetLength(ByVal Size As String) As String
        If Size.Trim = "" Then Return ""
        Try
            Dim sizeArr() As String = Size.ToUpper.Split(New Char() {"X"})
            ' The length is returned as raw text, not converted to a number; if there is no third
            ' part, the result is "".
            Return sizeArr(2)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function SummaryColumn(ByVal dt As DataTable, ByVal ColumnName As String) As Decimal
        Dim Sum As Decimal = 0
        For Each dr As DataRow In dt.Rows
            ' Null or non-numeric cells convert to text that Val reads as 0, so they add nothing
            ' to the sum.
            Sum += Val(dr(ColumnName).ToString)
        Next
        Return Sum
    End Function

    Public Function GetEncryptedUser()

        Dim uname As String
        Dim pawd As String
        Dim xmlFileName As String = "DBConfig2.xml"
        Dim sr As New StreamReader(xmlFileName)
        Dim xmlRead As String = Nothing
        Dim i As Integer = 1
        Dim EncryptionKey As String = "<ENCRYPTION_KEY>"
        Dim IV As String = "<ENCRYPTION_IV>"
        Dim rijndaelObject As New Encrpytion.RijndaelEnhanced(EncryptionKey, IV)
        uname = ""
        pawd = ""
        While sr.Peek() <> -1
            xmlRead = sr.ReadLine
            If i = 1 Then
                uname = rijndaelObject.Decrypt(xmlRead)
            ElseIf i = 2 Then
                pawd = rijndaelObject.Decrypt(xmlRead)
            End If
            i = i + 1
        End While
        sr.Close()
        Return uname
    End Function

    Public Function GetEncryptedPassword()

        Dim uname As String
        Dim pawd As String
        Dim xmlFileName As String = "DBConfig2.xml"
        Dim sr As New StreamReader(xmlFileName)
        Dim xmlRead As String = Nothing
        Dim i As Integer = 1
        Dim EncryptionKey As String = "<ENCRYPTION_KEY>"
        Dim IV As String = "<ENCRYPTION_IV>"
        Dim rijndaelObject As New Encrpytion.RijndaelEnhanced(EncryptionKey, IV)
        uname = ""
        pawd = ""
        ' Reads the file the same way as GetEncryptedUser, but only the decrypted second line is
        ' returned.
        While sr.Peek() <> -1
            xmlRead = sr.ReadLine
            If i = 1 Then
                uname = rijndaelObject.Decrypt(xmlRead)
            ElseIf i = 2 Then
                pawd = rijndaelObject.Decrypt(xmlRead)
            End If
            i = i + 1
        End While
        sr.Close()
        Return pawd
    End Function


End Module
