Friend NotInheritable Class IntParser
    ''' <summary>The text as a whole number, -1 where it is none.</summary>
    Friend Shared Function ToInteger(ByVal text As String) As Integer
        Dim value As Integer
        If Integer.TryParse(text, value) Then Return value
        Return -1
    End Function

    ''' <summary>The text as a Boolean: "true" or "1" in any case is True.</summary>
    Friend Shared Function ToBoolean(ByVal text As String) As Boolean
        Return text.Trim().ToLower() = "true" OrElse text.Trim() = "1"
    End Function
End Class
