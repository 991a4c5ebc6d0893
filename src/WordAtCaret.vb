''' <summary>
''' Captures, at construction, the run of characters around a RichTextBox caret that
''' TextHelpers.IsKeyword accepts, plus its start, length and the part before the caret; getters
''' only return these.
''' </summary>
Friend NotInheritable Class WordAtCaret
    Friend Sub New(ByVal theRTB As RichTextBox)
        On Error Resume Next
        Dim Pos As Integer = theRTB.SelectionStart

        If Pos > 0 Then
            ' For navigate Backwards
            Do While Pos > 0
                ' Tests the character just before Pos, stopping at text start or the first
                ' rejected character.
                If Not TextHelpers.IsKeyword(theRTB.Text.Substring(Pos - 1, 1)) Then Exit Do
                _prefixLength += 1
                Pos -= 1
            Loop
        End If
        Me._start = Pos

        ' move forwards through the word
        Do While Pos < theRTB.TextLength
            ' Testing Pos - 1 after incrementing checks the old Pos; counting starts at _start, so
            ' length includes the prefix.
            Pos += 1
            If Not TextHelpers.IsKeyword(theRTB.Text.Substring(Pos - 1, 1)) Then Exit Do
            _length += 1
        Loop
        _word = theRTB.Text.Substring(Me._start, Me._length)
    End Sub

    Private _start As Integer
    Private _length As Integer
    Private _prefixLength As Integer
    Private _word As String

    Public Function GetWordStart() As Integer
        Return _start
    End Function

    Public Function GetWordLength() As Integer
        Return _length
    End Function

    Public Function GetPrefixLength() As Integer
        Return _prefixLength
    End Function

    Public Function GetWord() As String
        Return _word
    End Function

End Class
