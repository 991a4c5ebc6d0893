Friend NotInheritable Class SpanFinder

    ' descrição:
    'Seleciona, numa RichTextBox, o texto entre a última ocorrência da substring inicial
    'antes da posição do cursor e a primeira ocorrência da substring final a partir dela.
    '
    ' input: RichTextBox de entrada
    ' substring inicial / final

    Friend Shared Sub SelectBetween(ByRef input As RichTextBox, ByVal sStart As String, ByVal sEnd As String)

        ' The search starts at the caret. When nothing is found, the selection is left unchanged.
        Dim span As New SpanFinder(input.Text, sStart, sEnd, input.SelectionStart)

        If span.Found Then

            input.SelectionStart = span.Start
            input.SelectionLength = span.[End]() - span.Start

        End If

    End Sub

    Private _Start As Int32
    Private _End As Int32
    Private _Success As Boolean

    Friend Sub New(ByRef input As String, ByVal textoAprocurar As String, ByVal endMarker As String, ByVal posInic As Int32)
        On Error Resume Next

        ' Both markers must exist: the start marker before the caret and the end marker at or
        ' after it.
        If input.Substring(0, posInic).Contains(textoAprocurar) = False Or input.Substring(posInic, input.Length - posInic).Contains(endMarker) = False Then
            _Start = posInic
            _End = posInic
            _Success = False
            Exit Sub
        End If

        _Start = posInic 'valor de default, nao encontrou nada

        Dim tmpPos As Int32
        ' Scans forward over start markers before the caret, so _Start ends just past the last
        ' one. Example: marker "[" at 2 and 9, caret 12, gives _Start 10.
        Do
            tmpPos = input.IndexOf(textoAprocurar, tmpPos)
            If tmpPos >= posInic Then Exit Do
            If tmpPos <> -1 Then
                tmpPos = tmpPos + textoAprocurar.Length
                _Start = tmpPos
            End If

        Loop Until tmpPos = -1

        tmpPos = posInic - 1
        If input.Substring(tmpPos + 1, input.Length - (tmpPos + 1)).Contains(endMarker) = False Then
            _Start = posInic
            _End = posInic
            _Success = False
            Exit Sub
        End If

        ' _End is the index of the end marker itself, so the marker stays outside the selection.
        _End = input.IndexOf(endMarker, tmpPos + 1)
        _Success = True

    End Sub

    Public Function Start() As Int32
        Return _Start
    End Function

    Public Function [End]() As Int32
        Return _End
    End Function

    Public Function Found() As Boolean
        Return _Success
    End Function

End Class
