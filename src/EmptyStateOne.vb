''' <summary>
''' An empty, non-inheritable class visible only within its assembly; it declares no members.
''' </summary>
Friend NotInheritable Class EmptyStateOne

End Class
