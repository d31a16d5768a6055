' Stand-in for the Encrpytion library's RijndaelEnhanced: its key is withheld, so Decrypt decodes
' nothing and gives back an empty string.
Namespace Encrpytion
    Public Class RijndaelEnhanced
        Public Sub New(ByVal passPhrase As String, ByVal initVector As String)
        End Sub

        Public Function Decrypt(ByVal cipherText As String) As String
            Return ""
        End Function
    End Class
End Namespace
