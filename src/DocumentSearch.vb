Friend NotInheritable Class DocumentSearch
    Inherits Form
End Class
