Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' 128-bit AES for the licence record's CompNo, Status and Code. The key is derived from the
''' password with a random salt; the text written is Base64 of salt, IV and cipher, so it is never
''' empty or "0".
''' </summary>
Module modEncryption

    Private Const SALT_SIZE As Integer = 16
    Private Const ITERATIONS As Integer = 1000

    Friend Function EncryptString128Bit(ByVal sPlainText As String, ByVal sPassword As String) As String
        Dim abSalt(SALT_SIZE - 1) As Byte
        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            rng.GetBytes(abSalt)
        End Using

        Using aes As Aes = CreateAes(sPassword, abSalt)
            aes.GenerateIV()
            Dim abPlain() As Byte = Encoding.UTF8.GetBytes(sPlainText)
            Dim abCipher() As Byte
            Using enc As ICryptoTransform = aes.CreateEncryptor()
                abCipher = enc.TransformFinalBlock(abPlain, 0, abPlain.Length)
            End Using

            'salt, IV and cipher travel together
            Dim abOut(abSalt.Length + aes.IV.Length + abCipher.Length - 1) As Byte
            abSalt.CopyTo(abOut, 0)
            aes.IV.CopyTo(abOut, abSalt.Length)
            abCipher.CopyTo(abOut, abSalt.Length + aes.IV.Length)
            Return Convert.ToBase64String(abOut)
        End Using
    End Function

    ''' <summary>
    ''' Reverses EncryptString128Bit. A wrong password or damaged text throws
    ''' (CryptographicException or FormatException).
    ''' </summary>
    Friend Function DecryptString128Bit(ByVal sCipherText As String, ByVal sPassword As String) As String
        Dim abIn() As Byte = Convert.FromBase64String(sCipherText)
        Dim abSalt(SALT_SIZE - 1) As Byte
        Array.Copy(abIn, 0, abSalt, 0, SALT_SIZE)

        Using aes As Aes = CreateAes(sPassword, abSalt)
            Dim abIV(aes.BlockSize \ 8 - 1) As Byte
            Array.Copy(abIn, SALT_SIZE, abIV, 0, abIV.Length)
            aes.IV = abIV
            Dim iStart As Integer = SALT_SIZE + abIV.Length
            Using dec As ICryptoTransform = aes.CreateDecryptor()
                Return Encoding.UTF8.GetString(dec.TransformFinalBlock(abIn, iStart, abIn.Length - iStart))
            End Using
        End Using
    End Function

    'AES with a 128-bit key derived from the password and salt
    Private Function CreateAes(ByVal sPassword As String, ByVal abSalt() As Byte) As Aes
        Dim aes As Aes = Aes.Create()
        aes.KeySize = 128
        aes.Mode = CipherMode.CBC
        aes.Padding = PaddingMode.PKCS7
        Using kdf As New Rfc2898DeriveBytes(sPassword, abSalt, ITERATIONS)
            aes.Key = kdf.GetBytes(16)
        End Using
        Return aes
    End Function

End Module
