''' <summary>
''' TripleDES over the UTF-8 bytes of a text, written as Base64, so that Decrypt(Encrypt(x)) = x.
''' The program's registry values are stored in this form.
''' </summary>
Public Class cTripleDES
    Private des As New System.Security.Cryptography.TripleDESCryptoServiceProvider

    Public Sub New(ByVal key() As Byte, ByVal iv() As Byte)
        des.Key = key
        des.IV = iv
    End Sub

    Public Function Encrypt(ByVal plainText As String) As String
        Dim input() As Byte = System.Text.Encoding.UTF8.GetBytes(plainText)
        Return Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(input, 0, input.Length))
    End Function

    Public Function Decrypt(ByVal encryptedText As String) As String
        Dim input() As Byte = Convert.FromBase64String(encryptedText)
        Return System.Text.Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(input, 0, input.Length))
    End Function
End Class
