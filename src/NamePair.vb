''' <summary>
''' Holds a mutable pair of strings; each is read by a parameterless function and written by a
''' same-named sub that takes the new value.
''' </summary>
Friend NotInheritable Class NamePair
    Private _Key As String
    Private _Value As String

    Friend Sub New(ByVal keyText As String, ByVal valueText As String)
        _Key = keyText
        _Value = valueText
    End Sub

    Friend Function Key() As String
        Return _Key
    End Function

    Friend Sub Key(ByVal value As String)
        _Key = value
    End Sub

    Friend Function Value() As String
        Return _Value
    End Function

    Friend Sub Value(ByVal value As String)
        _Value = value
    End Sub

End Class
