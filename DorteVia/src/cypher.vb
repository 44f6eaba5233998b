Imports System.Security.Cryptography
Imports System.Text

' Symmetric text cipher used for passwords, keys and card numbers kept in the databases.
' AES: the key is the SHA-256 of the key string, the IV the MD5 of the iv string, so strings of any
' length work. The cipher text is Base64, which fits in an SQL string literal.
Public Class cypher

    Public Function EncryptString(ByVal text As String, ByVal key As String, ByVal iv As String) As String
        Using theAes As Aes = makeAes(key, iv)
            Dim plain() As Byte = Encoding.UTF8.GetBytes(If(text, ""))
            Return Convert.ToBase64String(theAes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length))
        End Using
    End Function

    ' Text that is not this cipher's output under this key and iv (or is empty) gives "".
    Public Function DecryptString(ByVal text As String, ByVal key As String, ByVal iv As String) As String
        Try
            Dim secret() As Byte = Convert.FromBase64String(text)
            Using theAes As Aes = makeAes(key, iv)
                Return New UTF8Encoding(False, True).GetString(theAes.CreateDecryptor().TransformFinalBlock(secret, 0, secret.Length))
            End Using
        Catch
            Return ""
        End Try
    End Function

    Private Function makeAes(ByVal key As String, ByVal iv As String) As Aes
        Dim theAes As Aes = Aes.Create()
        theAes.Key = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(If(key, "")))
        theAes.IV = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(If(iv, "")))
        Return theAes
    End Function
End Class
