''' <summary>
''' Copies text one character at a time and inserts a space wherever it moves into or out of a span
''' covered by a cc pattern, so those tokens stand apart from the words around them.
''' </summary>
Friend NotInheritable Class WordJoiner

    Friend Shared Function SqueezeWords(ByRef text As String) As String
        Dim previousWasSpace As Boolean
        Dim previousMatched As Boolean
        On Error Resume Next
        Dim matched As Boolean
        Dim position, runEnd As Integer
        Dim patterns As String() = {" cc ", " cc,", " cc;", ",cc;", ",cc ", ";cc;", ";cc ", ";cc,", " Cc ", " Cc ;"}
        Dim chars As Char()

        Dim builder As New System.Text.StringBuilder()
        chars = text.ToCharArray()

        Dim value As Char
        With builder
            For Each value In chars
                ' A marked run covers every character of a pattern found in the text.
                For Each pattern As String In patterns
                    ' runEnd keeps the furthest end of any pattern that starts here, so
                    ' overlapping matches join into one run.
                    If String.CompareOrdinal(text, position, pattern, 0, pattern.Length) = 0 Then runEnd = Math.Max(runEnd, position + pattern.Length)
                Next
                matched = position < runEnd
                position += 1

                If .Length > 0 AndAlso Not previousWasSpace Then
                    ' Nothing is inserted at the start or straight after a space, so "x,cc;y"
                    ' becomes "x ,cc; y".
                    If (Not previousMatched AndAlso matched) OrElse (previousMatched AndAlso Not matched) Then
                        .Append(" "c)
                    End If
                End If

                .Append(value)

                If value = " " Then
                    previousWasSpace = True
                Else
                    previousWasSpace = False
                End If

                previousMatched = matched
            Next value
        End With

        Return builder.ToString()
    End Function
End Class
