''' <summary>
''' Flags that the change watcher raises once per session.
''' </summary>
Friend NotInheritable Class FeatureFlags
    Friend Shared DoubleTaskWinOpen As Boolean
    Friend Shared BoolConfirmDados As Boolean
End Class
