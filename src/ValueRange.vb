''' <summary>
''' The largest and smallest of a set of values.
''' </summary>
Friend NotInheritable Class ValueRange
    Private ReadOnly _values As Double()

    Friend Sub New(ByVal values As IEnumerable(Of Double))
        _values = values.ToArray()
    End Sub

    Friend Function Maximum() As Double
        Return _values.Max()
    End Function

    Friend Function Minimum() As Double
        Return _values.Min()
    End Function
End Class
