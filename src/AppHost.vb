''' <summary>
''' The program's forms (the main window is Forms.MainForm), as My.Forms holds them.
''' </summary>
Friend Module AppHost
    Friend ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.Forms
        End Get
    End Property
End Module
