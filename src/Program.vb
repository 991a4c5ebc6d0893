''' <summary>
''' The program's start: registers the last-chance exception handlers and runs the main window.
''' </summary>
Friend Module Program
    <STAThread()> _
    Friend Sub Main()
        ExceptionHandlers.Register()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(AppHost.Forms.MainForm)
    End Sub
End Module
