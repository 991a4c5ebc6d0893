Friend NotInheritable Class HashUtil
    ''' <summary>The MD5 hash of the text's UTF-8 bytes, as lower-case hex.</summary>
    Friend Shared Function ComputeHash(ByVal text As String) As String
        Using md5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
            Return BitConverter.ToString(md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))).Replace("-", String.Empty).ToLowerInvariant()
        End Using
    End Function
End Class
