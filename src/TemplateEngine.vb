Friend NotInheritable Class TemplateEngine
    ''' <summary>Replaces every occurrence of find, ignoring case.</summary>
    Friend Shared Function ReplaceText(ByVal source As String, ByVal find As String, ByVal replacement As String) As String
        Return Strings.Replace(source, find, replacement, 1, -1, CompareMethod.Text)
    End Function
End Class
