''' <summary>
''' Stand-in for the program's hidden strings. The real texts are not part of this source, so
''' every key gives String.Empty; what needs one of these texts works without it or fails.
''' </summary>
Friend NotInheritable Class StringLookup
    Friend Shared Function GetString(ByVal key As Integer) As String
        Return String.Empty
    End Function
End Class
