''' <summary>
''' Encrypts the password that SetConnection sends when the Encrypted setting is on. The server
''' holds the same key and reverses it: AES with the SHA-256 hash of the key, a fresh IV in front
''' of the cipher text, all in Base64.
''' </summary>
Public Class IWebEncryption

    Public Function Encryption(ByVal text As String, ByVal key As String) As String
        Using aes As Security.Cryptography.Aes = Security.Cryptography.Aes.Create()
            Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
                aes.Key = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(key))
            End Using
            Dim plain As Byte() = System.Text.Encoding.UTF8.GetBytes(text)
            Using encryptor As Security.Cryptography.ICryptoTransform = aes.CreateEncryptor()
                Dim cipher As Byte() = encryptor.TransformFinalBlock(plain, 0, plain.Length)
                Return Convert.ToBase64String(aes.IV.Concat(cipher).ToArray())
            End Using
        End Using
    End Function
End Class
