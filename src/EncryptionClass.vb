Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts the stored account passwords: AES with a key and IV derived from the pass phrase,
''' the result in Base64 so that it fits a text column and a list cell.
''' </summary>
Public Class EncryptionClass
    Private Shared ReadOnly Salt As Byte() = Encoding.UTF8.GetBytes("AccountStoreSalt")

    Private Shared Function CreateAes(ByVal key As String) As Aes
        Dim aesalg As Aes = Aes.Create()
        Using derive As New Rfc2898DeriveBytes(key, Salt, 1000)
            aesalg.Key = derive.GetBytes(32)
            aesalg.IV = derive.GetBytes(16)
        End Using
        Return aesalg
    End Function

    Public Shared Function Encrypt(ByVal plaintext As String, ByVal key As String) As String
        Using aesalg As Aes = CreateAes(key), enc As ICryptoTransform = aesalg.CreateEncryptor()
            Dim data As Byte() = Encoding.UTF8.GetBytes(plaintext)
            Return Convert.ToBase64String(enc.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    Public Shared Function Decrypt(ByVal ciphertext As String, ByVal key As String) As String
        Using aesalg As Aes = CreateAes(key), dec As ICryptoTransform = aesalg.CreateDecryptor()
            Dim data As Byte() = Convert.FromBase64String(ciphertext)
            Return Encoding.UTF8.GetString(dec.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function
End Class
