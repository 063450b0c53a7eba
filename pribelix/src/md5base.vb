''' <summary>
''' MD5 digest of a text, as 32 hexadecimal digits.
''' </summary>
Public Class md5base
    Public Shared Function MD5(ByVal text As String) As String
        Using hasher As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            Dim hash As Byte() = hasher.ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))
            Return BitConverter.ToString(hash).Replace("-", "")
        End Using
    End Function
End Class
