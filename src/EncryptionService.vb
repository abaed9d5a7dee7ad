Imports System.Security.Cryptography
Imports System.Text

Public Class EncryptionService
    Private ReadOnly _key As Byte()
    Private Shared ReadOnly Salt As Byte() = Encoding.UTF8.GetBytes("MyStaticSalt123!")

    ' Constructor: Deriva la clave a partir de la contraseña maestra
    Public Sub New(masterPassword As String)
        ' The salt and the 10000 iteration count are fixed, so the same master password yields the
        ' same 32-byte key. Text encrypted by one instance therefore decrypts with another built
        ' from that password.
        Using derive As New Rfc2898DeriveBytes(masterPassword, Salt, 10000)
            _key = derive.GetBytes(32) ' 256 bits para AES
        End Using
    End Sub

    ' Desencriptar un texto Base64 a cadena
    Public Function Decrypt(cipherText As String) As String
        Dim fullCipher As Byte() = Convert.FromBase64String(cipherText)
        Dim iv(15) As Byte
        ' The ciphertext is everything after the 16-byte IV prefix that Encrypt writes. For a
        ' 48-byte decoded input, iv takes bytes 0 to 15 and cipher gets the remaining 32, from an
        ' upper bound of 48 - 17 = 31.
        Dim cipher(fullCipher.Length - 17) As Byte
        Buffer.BlockCopy(fullCipher, 0, iv, 0, iv.Length)
        Buffer.BlockCopy(fullCipher, iv.Length, cipher, 0, cipher.Length)

        Using aes As Aes = Aes.Create()
            aes.Key = _key
            aes.IV = iv
            aes.Mode = CipherMode.CBC
            aes.Padding = PaddingMode.PKCS7
            Using decryptor As ICryptoTransform = aes.CreateDecryptor()
                Dim plainBytes As Byte() = decryptor.TransformFinalBlock(cipher, 0, cipher.Length)
                Return Encoding.UTF8.GetString(plainBytes)
            End Using
        End Using
    End Function

    ' Encriptar una cadena a Base64
    Public Function Encrypt(plainText As String) As String
        Using aes As Aes = Aes.Create()
            aes.Key = _key
            ' A fresh IV on each call makes repeated encryptions of the same text differ. It is
            ' stored with the output so Decrypt can recover it.
            aes.GenerateIV()
            aes.Mode = CipherMode.CBC
            aes.Padding = PaddingMode.PKCS7
            Dim iv As Byte() = aes.IV

            Using encryptor As ICryptoTransform = aes.CreateEncryptor()
                Dim plainBytes As Byte() = Encoding.UTF8.GetBytes(plainText)
                Dim cipherBytes As Byte() = encryptor.TransformFinalBlock(plainBytes, 0, plainBytes.Length)
                ' The IV is followed by the ciphertext. For example, 5 UTF-8 bytes pad to one
                ' 16-byte block, which gives 32 bytes and 44 Base64 characters.
                Dim fullCipher As Byte() = New Byte(iv.Length + cipherBytes.Length - 1) {}
                Buffer.BlockCopy(iv, 0, fullCipher, 0, iv.Length)
                Buffer.BlockCopy(cipherBytes, 0, fullCipher, iv.Length, cipherBytes.Length)
                Return Convert.ToBase64String(fullCipher)
            End Using
        End Using
    End Function
End Class
