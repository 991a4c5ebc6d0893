Imports System.Threading

Friend NotInheritable Class ExceptionHandlers

#Region "Methods"

#Region "Make the last error handler in the app domain"

    '------------------------------------------------------------------------------
    ' Methods
    '------------------------------------------------------------------------------
    Friend Shared Sub Register()
        ' Add the handlers for unhandled and UI thread exceptions.
        ' Both handlers are empty. UI thread exceptions are silently dropped and the form keeps
        ' running. An unhandled exception on another thread still ends the process.
        AddHandler AppDomain.CurrentDomain.UnhandledException, New UnhandledExceptionEventHandler(AddressOf OnUnhandledException)
        AddHandler Application.ThreadException, New ThreadExceptionEventHandler(AddressOf OnThreadException)
    End Sub

#End Region

#Region "Handle UnhandledExceptions"
    Friend Shared Sub OnUnhandledException(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)
    End Sub
#End Region

#Region "Handle ThreadExceptions"
    Friend Shared Sub OnThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
    End Sub

#End Region

#End Region

End Class
