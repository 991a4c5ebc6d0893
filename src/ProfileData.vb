''' <summary>
''' A sender profile: seven values, each with a getter function and a same-named setter sub.
''' </summary>
Friend NotInheritable Class ProfileData
    Private _SmtpServer As String
    Private _FromName As String
    Private _SmtpUser As String
    Private _FromAddress As String
    Private _Password As String
    Private _UseSsl As Boolean
    Private _ReplyAddress As String

    ''' <summary>
    ''' Argument order (from address, from name, SMTP server, SMTP user, password, SSL, reply
    ''' address) differs from field order, so positional calls must follow this list.
    ''' </summary>
    Friend Sub New(ByVal fromAddress As String, ByVal fromName As String, ByVal smtpServer As String, ByVal smtpUser As String, ByVal password As String, ByVal useSsl As Boolean, ByVal replyAddress As String)
        _FromAddress = fromAddress
        _FromName = fromName
        _SmtpServer = smtpServer
        _SmtpUser = smtpUser
        _Password = password
        _UseSsl = useSsl
        _ReplyAddress = replyAddress
    End Sub

    Friend Function SmtpServer() As String
        Return _SmtpServer
    End Function

    Friend Sub SmtpServer(ByVal value As String)
        _SmtpServer = value
    End Sub

    Friend Function FromName() As String
        Return _FromName
    End Function

    Friend Sub FromName(ByVal value As String)
        _FromName = value
    End Sub

    Friend Function SmtpUser() As String
        Return _SmtpUser
    End Function

    Friend Sub SmtpUser(ByVal value As String)
        _SmtpUser = value
    End Sub

    Friend Function FromAddress() As String
        Return _FromAddress
    End Function

    Friend Sub FromAddress(ByVal value As String)
        _FromAddress = value
    End Sub

    Friend Function Password() As String
        Return _Password
    End Function

    Friend Sub Password(ByVal value As String)
        _Password = value
    End Sub

    Friend Function UseSsl() As Boolean
        Return _UseSsl
    End Function

    Friend Sub UseSsl(ByVal value As Boolean)
        _UseSsl = value
    End Sub

    Friend Function ReplyAddress() As String
        Return _ReplyAddress
    End Function

    Friend Sub ReplyAddress(ByVal value As String)
        _ReplyAddress = value
    End Sub

End Class
