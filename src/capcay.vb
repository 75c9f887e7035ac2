Imports System.Security.Cryptography

Public Class capcay

    Public Function EncryptString(ByVal text As String) As String
    End Function
End Class
