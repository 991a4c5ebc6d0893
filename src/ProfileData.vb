''' <summary>
''' Mutable record of seven values. Each has a getter function and a same-named setter sub.
''' </summary>
Friend NotInheritable Class ProfileData
    Private _Label As String
    Private _Text As String
    Private _Tag As String
    Private _Source As String
    Private _Hint As String
    Private _IsEnabled As Boolean
    Private _Notes As String

    ''' <summary>
    ''' Argument order (source, body, label, tag, hint, enabled, notes) differs from field order, so
    ''' positional calls must follow this list.
    ''' </summary>
    Friend Sub New(ByVal sourceText As String, ByVal bodyText As String, ByVal labelText As String, ByVal tagText As String, ByVal hintText As String, ByVal enabled As Boolean, ByVal notesText As String)
        _Source = sourceText
        _Text = bodyText
        _Label = labelText
        _Tag = tagText
        _Hint = hintText
        _IsEnabled = enabled
        _Notes = notesText
    End Sub

    Friend Function Label() As String
        Return _Label
    End Function

    Friend Sub Label(ByVal value As String)
        _Label = value
    End Sub

    Friend Function Text() As String
        Return _Text
    End Function

    Friend Sub Text(ByVal value As String)
        _Text = value
    End Sub

    Friend Function Tag() As String
        Return _Tag
    End Function

    Friend Sub Tag(ByVal value As String)
        _Tag = value
    End Sub

    Friend Function Source() As String
        Return _Source
    End Function

    Friend Sub Source(ByVal value As String)
        _Source = value
    End Sub

    Friend Function Hint() As String
        Return _Hint
    End Function

    Friend Sub Hint(ByVal value As String)
        _Hint = value
    End Sub

    Friend Function IsEnabled() As Boolean
        Return _IsEnabled
    End Function

    Friend Sub IsEnabled(ByVal value As Boolean)
        _IsEnabled = value
    End Sub

    Friend Function Notes() As String
        Return _Notes
    End Function

    Friend Sub Notes(ByVal value As String)
        _Notes = value
    End Sub

End Class
