''' <summary>
''' The program's own My: its forms (the main window is Forms.MainForm), application and computer.
''' </summary>
Friend Module AppHost
    Friend ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.Forms
        End Get
    End Property

    Friend Function GetApplication() As My.MyApplication
        Return My.Application
    End Function

    Friend Function amz() As Microsoft.VisualBasic.Devices.Computer
        Return My.Computer
    End Function
End Module
