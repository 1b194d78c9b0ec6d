Imports System.Security.Cryptography

Public NotInheritable Class EncryptionClass
    ''' <summary>
    ''' Both providers are shared across all calls, and Encrypt and Decrypt each reset Key and Mode
    ''' on the same DES instance before use rather than relying on earlier state.
    ''' </summary>
    Private Shared DES As New TripleDESCryptoServiceProvider()
    Private Shared MD5 As New MD5CryptoServiceProvider()

    Public Shared Function MD5Hash(value As String) _
    As Byte()

        Return MD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(value))

    End Function

    Public Shared Function Encrypt(toEncrypt As String, key As String) _
    As String

        ' The 16-byte MD5 digest of the key text becomes the TripleDES key, so the same key string
        ' always yields the same cipher key.
        DES.Key = MD5Hash(key)

        DES.Mode = CipherMode.ECB

        Dim buffer As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(toEncrypt)

        ' Output is Base64 so it can be stored as text, such as a settings value later read by
        ' Decrypt.
        Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))

    End Function

    Public Shared Function Decrypt(encrypted As String, key As String) _
    As String

        Try
            ' Set the secret key for the tripleDES algorithm
            DES.Key = EncryptionClass.MD5Hash(key)

            ' Mode of operation. there are other 4 modes.
            ' We choose ECB(Electronic code Book)
            DES.Mode = System.Security.Cryptography.CipherMode.ECB

            ' Invalid Base64, a wrong key or bad padding throws and lands in the Catch, which
            ' returns "False".
            Dim buffer As Byte() = System.Convert.FromBase64String(encrypted)

            Return System.Text.ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))

        Catch
            Return "False"
        End Try
    End Function
End Class
