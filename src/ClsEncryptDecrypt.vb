' Reversible cipher for the passwords the program keeps in settings rows and in the INI file:
' AES (framework) with a key held in the program, cipher text as Base64.
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypt and Decrypt each build the same AES setup through wf_CreateAes (SHA-256 key, MD5 IV,
''' CBC, PKCS7), so Encrypt's output decrypts back to its input.
''' </summary>
Public Class ClsEncryptDecrypt

    ''' <summary>
    ''' Changing this phrase changes both key and IV, so cipher texts already stored no longer
    ''' decrypt.
    ''' </summary>
    Private Const wc_KeyPhrase As String = "QuotationTracker.Settings.Key"

    Private Shared Function wf_CreateAes() As Aes
        Dim lo_Aes As Aes = Aes.Create()
        Using lo_Sha As SHA256 = SHA256.Create()
            ' SHA-256 gives 32 bytes, so AES runs with a 256-bit key.
            lo_Aes.Key = lo_Sha.ComputeHash(Encoding.UTF8.GetBytes(wc_KeyPhrase))
        End Using
        Using lo_Md5 As MD5 = MD5.Create()
            ' MD5 gives exactly the 16 bytes an AES IV needs.
            lo_Aes.IV = lo_Md5.ComputeHash(Encoding.UTF8.GetBytes(wc_KeyPhrase & ".IV"))
        End Using
        lo_Aes.Mode = CipherMode.CBC
        lo_Aes.Padding = PaddingMode.PKCS7
        Return lo_Aes
    End Function

    Public Shared Function Encrypt(ByVal ps_Text As String) As String
        ' Nothing is encrypted as an empty string; PKCS7 still pads it to one 16-byte block.
        Dim lb_Plain As Byte() = Encoding.UTF8.GetBytes(If(ps_Text, ""))
        Using lo_Aes As Aes = wf_CreateAes()
            Using lo_Enc As ICryptoTransform = lo_Aes.CreateEncryptor()
                Return Convert.ToBase64String(lo_Enc.TransformFinalBlock(lb_Plain, 0, lb_Plain.Length))
            End Using
        End Using
    End Function

    Public Shared Function Decrypt(ByVal ps_Cipher As String) As String
        If String.IsNullOrEmpty(ps_Cipher) Then Return ""
        ' Text that is not Base64 throws here.
        Dim lb_Cipher As Byte() = Convert.FromBase64String(ps_Cipher)
        Using lo_Aes As Aes = wf_CreateAes()
            Using lo_Dec As ICryptoTransform = lo_Aes.CreateDecryptor()
                Return Encoding.UTF8.GetString(lo_Dec.TransformFinalBlock(lb_Cipher, 0, lb_Cipher.Length))
            End Using
        End Using
    End Function

End Class
