''' <summary>
''' Uppercases the first character of a string, or also each non-space character directly after a
''' space, by editing a char array and rebuilding the string.
''' </summary>
Module TextCase
    Friend Function CapitalizeFirst(ByVal text As String) As String
        On Error Resume Next
        Dim chars() As Char = text.ToCharArray()
        chars(0) = Char.ToUpper(chars(0))
        text = New String(chars)
        Return text
    End Function

    Friend Function CapitalizeWords(ByVal text As String) As String
        On Error Resume Next
        Dim chars() As Char = text.ToCharArray()
        chars(0) = Char.ToUpper(chars(0))
        For i As Integer = 0 To chars.Count - 1
            ' Only a space counts as a separator, so "a-b c" becomes "A-b C".
            If (i > 0 AndAlso chars(i - 1) = " ") And Not chars(i) = " " Then
                chars(i) = Char.ToUpper(chars(i))
            End If
        Next
        text = New String(chars)
        Return text
    End Function
End Module
