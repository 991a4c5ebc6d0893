''' <summary>
''' The update check's version rule.
''' </summary>
Friend Module VersionCheck
    ''' <summary>
    ''' True when the hosted version is newer than the installed one, compared part by part.
    ''' </summary>
    Friend Function IsNewerVersion(ByVal hostedVersion As String, ByVal installedVersion As String) As Boolean
        Return New Version(hostedVersion.Trim()) > New Version(installedVersion.Trim())
    End Function
End Module
