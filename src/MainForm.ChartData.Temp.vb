Partial Friend NotInheritable Class MainForm
    ' TEMPORARY (issue 5): SettingsSerializer reads these three, which MainForm.vb holds; it is not
    ' in this branch's build. Delete this file when MainForm.vb comes into the build.
    Friend Function GetValues() As List(Of Double)
        Return _valueHistory
    End Function

    Friend Function GetLabels() As List(Of String)
        Return _emailQueue
    End Function

    Friend Function GetDataValues() As Double()
        Return _chartValues
    End Function
End Class
