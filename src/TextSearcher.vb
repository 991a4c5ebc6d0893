''' <summary>
''' Finds successive occurrences of a pattern in a text, one per FindNext call, starting from an
''' offset and optionally ignoring letter case. After each call, IsFound says whether a match was
''' found and Position gives its start. The search offset then moves past the match, so occurrences
''' never overlap. Exhausted becomes True once no further match exists, or at construction if text
''' or pattern is empty; after that, FindNext does nothing.
''' </summary>
Friend NotInheritable Class TextSearcher

    Private _Match As Boolean
    Private _Start As Int32
    Private _End As Boolean
    Private _Text As String
    Private _pattern As String
    Private _Offset As Int32
    Private _caseInsensitive As Boolean

    Friend Sub New(ByVal input As String, ByVal pattern As String, ByVal offset As Int32, ByVal caseInsensitive As Boolean)
        On Error Resume Next

        _Text = input
        _pattern = pattern
        _Offset = offset
        _caseInsensitive = caseInsensitive

        If _Offset < 0 Then _Offset = 0

        If input = String.Empty Or pattern = String.Empty Then _End = True

    End Sub

    Friend Function Exhausted() As Boolean
        Return _End
    End Function

    Friend Sub Exhausted(ByVal value As Boolean)
        _End = value
    End Sub

    Friend Function Position() As Int32
        Return _Start
    End Function

    ''' <summary>
    ''' Setting Position does not move the search offset, so the next FindNext still resumes after
    ''' the last match.
    ''' </summary>
    Friend Sub Position(ByVal value As Int32)
        _Start = value
    End Sub

    Friend Function IsFound() As Boolean
        Return _Match
    End Function

    Friend Sub FindNext()
        On Error Resume Next

        If _End Then Exit Sub

        _Match = False

        ' A call that finds nothing ends with IsFound False and Exhausted True.
        If _Offset + _pattern.Length > _Text.Length Then
            _End = True
            Exit Sub
        End If

        Dim candidate As String
        Dim index As Int32

        For index = _Offset To _Text.Length - 1
            If _Text.Length >= index + _pattern.Length Then
                candidate = _Text.Substring(index, _pattern.Length)
                If candidate = _pattern Or (LCase(candidate) = LCase(_pattern) And _caseInsensitive = True) Then
                    _Match = True
                    _Start = index
                    ' Example: pattern "ab" in "xAbab", case-insensitive, from offset 0. The first
                    ' call matches at 1 and sets the offset to 3. The second call matches at 3 and
                    ' sets it to 5. The third call ends at once because 5 + 2 exceeds 5.
                    _Offset = index + _pattern.Length
                    Exit Sub
                End If
            Else
                _End = True
                Exit Sub
            End If
        Next
        ' The loop reached the end of the text without a match.
        _End = True

    End Sub

End Class
