Imports System.Text.RegularExpressions

''' <summary>
''' E-mail address patterns and the Regex calls that apply them.
''' </summary>
Friend NotInheritable Class EmailValidator
    ''' <summary>An address anywhere in a text.</summary>
    Friend Shared Function EmailPattern() As String
        Return "[a-z0-9!#$%&'*+/=?^_`{|}~-]+(?:\.[a-z0-9!#$%&'*+/=?^_`{|}~-]+)*@(?:[a-z0-9](?:[a-z0-9-]*[a-z0-9])?\.)+[a-z0-9](?:[a-z0-9-]*[a-z0-9])?"
    End Function

    ''' <summary>A text that is one address and nothing else.</summary>
    Friend Shared Function StrictPattern() As String
        Return "^" & EmailPattern() & "$"
    End Function

    Friend Shared ReadOnly Property Expessão_Validadora_Email As String
        Get
            Return StrictPattern()
        End Get
    End Property

    Friend Shared Function IsMatch(ByVal input As String, ByVal pattern As String, ByVal options As RegexOptions) As Boolean
        Return Regex.IsMatch(input, pattern, options)
    End Function

    Friend Shared Function GetMatches(ByVal input As String, ByVal pattern As String, ByVal options As RegexOptions) As List(Of String)
        Dim found As New List(Of String)
        For Each m As Match In Regex.Matches(input, pattern, options)
            found.Add(m.Value)
        Next
        Return found
    End Function
End Class
