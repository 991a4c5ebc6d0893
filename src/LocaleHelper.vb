''' <summary>
''' Reads the current culture's decimal separator from how 1.5 formats as text.
''' </summary>
Friend NotInheritable Class LocaleHelper
    Friend Shared Function GetDecimalSeparator() As String
        On Error Resume Next

        Dim db As Double = 1.5
        Return db.ToString().Substring(1, 1)
    End Function
End Class
