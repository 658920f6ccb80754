''' <summary>
''' MD5 digests for frm_Login's licence check.
''' </summary>
Public Module MD5_Crypt

    ''' <summary>
    ''' The MD5 digest of the text's UTF-8 bytes as 32 upper-case hex digits.
    ''' </summary>
    Public Function DigestStrToHexStr(ByVal sIn As String) As String
        Using oHash As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            Dim aDigest() As Byte = oHash.ComputeHash(System.Text.Encoding.UTF8.GetBytes(If(sIn, "")))
            Return BitConverter.ToString(aDigest).Replace("-", "")
        End Using
    End Function

End Module
