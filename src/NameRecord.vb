Partial Friend NotInheritable Class NameRecord
    Private _Name As String
    Private _Values As String
    Private _Repetition As Account

    ''' <summary>
    ''' Holds a substitution variable's name, its values and whether they may repeat. Each value has
    ''' a getter function and a setter sub of the same name, told apart only by the argument.
    ''' </summary>
    Friend Sub New(ByVal nameText As String, ByVal valuesText As String, ByVal repetition As Account)
        _Name = nameText
        _Values = valuesText
        _Repetition = repetition
    End Sub

    Friend Function Name() As String
        Return _Name
    End Function

    Friend Sub Name(ByVal value As String)
        _Name = value
    End Sub

    Friend Function Values() As String
        Return _Values
    End Function

    Friend Sub Values(ByVal value As String)
        _Values = value
    End Sub

    Friend Function Repetition() As Account
        Return _Repetition
    End Function

    Friend Sub Repetition(ByVal value As Account)
        _Repetition = value
    End Sub

End Class
