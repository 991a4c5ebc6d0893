Partial Friend NotInheritable Class NameRecord
    Private _Name As String
    Private _Alias As String
    Private _Owner As Account

    ''' <summary>
    ''' Holds a name, its alias and the owning account. Each value has a getter function and a
    ''' setter sub of the same name, told apart only by the argument.
    ''' </summary>
    Friend Sub New(ByVal nameText As String, ByVal aliasText As String, ByVal ownerAccount As Account)
        _Name = nameText
        _Alias = aliasText
        _Owner = ownerAccount
    End Sub

    Friend Function Name() As String
        Return _Name
    End Function

    Friend Sub Name(ByVal value As String)
        _Name = value
    End Sub

    Friend Function [Alias]() As String
        Return _Alias
    End Function

    Friend Sub [Alias](ByVal value As String)
        _Alias = value
    End Sub

    Friend Function Owner() As Account
        Return _Owner
    End Function

    Friend Sub Owner(ByVal value As Account)
        _Owner = value
    End Sub

End Class
