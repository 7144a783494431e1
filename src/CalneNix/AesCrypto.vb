Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' AES-256-CBC with PKCS7 padding; the key is the SHA-256 of the key text and the IV the first
''' 16 bytes of the SHA-256 of the IV text. Nothing selects the class's own default key and IV.
''' Base64 out.
''' </summary>
Public Class AesCrypto
    Private Const DefaultKey As String = "CalneNix"
    Private Const DefaultIV As String = "CalneNixIV"

    Public Shared Function AesEncrypt(ByVal text As String, ByVal key As String, ByVal iv As String) As String
        Using hash As SHA256 = SHA256.Create(), cipher As Aes = Aes.Create()
            cipher.Key = hash.ComputeHash(Encoding.UTF8.GetBytes(If(key, DefaultKey)))
            cipher.IV = hash.ComputeHash(Encoding.UTF8.GetBytes(If(iv, DefaultIV))).Take(16).ToArray()
            Dim plain() As Byte = Encoding.UTF8.GetBytes(text)
            Using enc As ICryptoTransform = cipher.CreateEncryptor()
                Return Convert.ToBase64String(enc.TransformFinalBlock(plain, 0, plain.Length))
            End Using
        End Using
    End Function
End Class
