Partial Friend NotInheritable Class NameRecord
    ''' <summary>
    ''' Whether a substitution variable's values may repeat across e-mails.
    ''' </summary>
    Friend Enum Account
        comRepeticoes
        semRepeticoes
    End Enum
End Class
