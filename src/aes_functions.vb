Imports System.Security.Cryptography
Imports System.Text

Module aes_functions
    ' Each value is encrypted with AES under the SHA-256 hash of pass, behind a fresh IV, and
    ' kept as Base64 text so that it fits on one line of the list file.
    Public Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
        Using aes_engine As Aes = Aes.Create(), hasher As SHA256 = SHA256.Create()
            aes_engine.Key = hasher.ComputeHash(Encoding.UTF8.GetBytes(pass))
            Dim plain As Byte() = Encoding.UTF8.GetBytes(input)
            Dim cipher As Byte() = aes_engine.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
            Return Convert.ToBase64String(aes_engine.IV.Concat(cipher).ToArray())
        End Using
    End Function

    ' Throws, or gives back other text, when pass is not the one the input was encrypted with.
    Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        Dim data As Byte() = Convert.FromBase64String(input)
        Using aes_engine As Aes = Aes.Create(), hasher As SHA256 = SHA256.Create()
            aes_engine.Key = hasher.ComputeHash(Encoding.UTF8.GetBytes(pass))
            aes_engine.IV = data.Take(16).ToArray()
            Return Encoding.UTF8.GetString(aes_engine.CreateDecryptor().TransformFinalBlock(data, 16, data.Length - 16))
        End Using
    End Function
End Module
