''' <summary>
''' The browser's text-size step, which FocusManager reads to enable larger and smaller text.
''' </summary>
Friend NotInheritable Class PositionState
    Friend Shared Position As Integer
    Friend Shared LowerLimit As Integer
    Friend Shared UpperLimit As Integer
End Class
