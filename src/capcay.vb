Imports System.Security.Cryptography

''' <summary>
''' The encryption of the SPT's CSV file (csv.createCSVLapor): Triple DES over the UTF-8 text,
''' written as Base64. The key and IV come from the program's own secret, so the tax office's
''' reader decrypts with the same secret.
''' </summary>
Public Class capcay
    Private Const SECRET As String = "eSPT PPN 1111 DM"

    Public Function EncryptString(ByVal text As String) As String
        Using tdes As New TripleDESCryptoServiceProvider
            Using sha As New SHA256Managed
                Dim hash() As Byte = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(SECRET))
                tdes.Key = hash.Take(24).ToArray
                tdes.IV = hash.Skip(24).Take(8).ToArray
            End Using
            Dim plain() As Byte = System.Text.Encoding.UTF8.GetBytes(text)
            Using enc As ICryptoTransform = tdes.CreateEncryptor()
                Return Convert.ToBase64String(enc.TransformFinalBlock(plain, 0, plain.Length))
            End Using
        End Using
    End Function
End Class
