''' <summary>
''' Holds a list of strings, which starts empty, and a separate count; the count is kept exactly as
''' set and is never derived from the list's length.
''' </summary>
Friend NotInheritable Class StringListHolder
    Private _Items As New List(Of String)
    Private _Count As Integer

    Friend Function Items() As List(Of String)
        Return _Items
    End Function

    Friend Sub Items(ByVal value As List(Of String))
        _Items = value
    End Sub

    Friend Function Count() As Integer
        Return _Count
    End Function

    Friend Sub Count(ByVal value As Integer)
        _Count = value
    End Sub

End Class
