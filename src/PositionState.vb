''' <summary>
''' The browser's place in its history, which FocusManager reads to enable back and forward.
''' </summary>
Friend NotInheritable Class PositionState
    Friend Shared Position As Integer
    Friend Shared LowerLimit As Integer
    Friend Shared UpperLimit As Integer
End Class
