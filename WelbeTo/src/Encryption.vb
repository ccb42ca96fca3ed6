Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts what is sent to the backend: the object as JSON (UTF-8), encrypted with AES-256-CBC
''' under the SHA-256 of the passphrase, with the random IV written before the encrypted bytes, all
''' in Base64. In a URL the Base64 text is escaped.
''' </summary>
Public Class Encryption

    Private Const Passphrase As String = "YOUR_ENCRYPTION_PASSPHRASE"

    Public Shared Function EncryptSerializedObject(Of T)(obj As T, inUrl As Boolean) As String
        Dim plain As Byte() = Encoding.UTF8.GetBytes(Newtonsoft.Json.JsonConvert.SerializeObject(obj))

        Using aesAlg As Aes = Aes.Create(), sha As SHA256 = SHA256.Create()
            aesAlg.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(Passphrase))
            aesAlg.GenerateIV()
            Using encryptor As ICryptoTransform = aesAlg.CreateEncryptor()
                Dim text As String = Convert.ToBase64String(aesAlg.IV.Concat(encryptor.TransformFinalBlock(plain, 0, plain.Length)).ToArray())
                Return If(inUrl, Uri.EscapeDataString(text), text)
            End Using
        End Using
    End Function

End Class
