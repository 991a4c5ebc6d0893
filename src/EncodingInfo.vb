''' <summary>
''' Exposes the process's default text encoding, either as the Encoding object or by its WebName.
''' </summary>
Friend NotInheritable Class EncodingInfo

    Friend Shared Function DefaultEncodingName() As String
        Return System.Text.Encoding.Default.WebName
    End Function

    Friend Shared Function DefaultEncoding() As System.Text.Encoding
        Return System.Text.Encoding.Default
    End Function

End Class
