''' <summary>
''' RichTextBox styling and word checks: ToggleFontStyle flips one style on the selection, named by
''' the three strings IsNotReserved excludes. The keyword functions test words against Keywords, and
''' RestoreSelection uses WordAtCaret to set the caret or selection on the current word.
''' </summary>
Module TextHelpers
  Friend Keywords As String = ""
  ''' <summary>
  ''' Matches text wrapped in one or two asterisks and closed by the same marker (\1), with
  ''' lowercase letters, digits, underscore or hyphen on the inner edges and none outside; "**ab**"
  ''' gives group 2 "ab".
  ''' </summary>
  Friend FirstPart As String = "(?<![a-z0-9_-])(\*{1,2})(?=[a-z0-9_<\\-])(.*?)(?<=[a-z0-9_-])\1(?![a-z0-9_])"
  ''' <summary>
  ''' Same for a single underscore or hyphen with word characters, rejecting a match followed by
  ''' "&lt;/a&gt;" before any "&lt;".
  ''' </summary>
  Friend SecondPart As String = "(?<![\w\/>])(_|-)(?=[\w<\\])(.*?)(?<=[\w])\1(?![\w])(?![^<]*?<\/a>)"
  Friend JoinedParts As String = String.Concat(FirstPart, SecondPart, "!")

  Friend Function ToggleFontStyle(
    ByRef pRichTextBox As System.Windows.Forms.RichTextBox,
    ByVal pTratamento As String) As Boolean

    On Error Resume Next

    Dim formatoOriginal As Font
    Dim formatoAlterado As FontStyle
    With pRichTextBox
      ' SelectionFont is Nothing when the selection mixes fonts, so nothing changes then.
      If Not .SelectionFont Is Nothing Then
        formatoOriginal = .SelectionFont

        ' Adding or subtracting a flag acts as a toggle because each branch checks it first:
        ' Bold|Italic minus Bold leaves Italic. Any other string leaves the default Regular.
        Select Case pTratamento
          Case "negrito"
            If .SelectionFont.Bold = True Then
              formatoAlterado = formatoOriginal.Style - FontStyle.Bold
            Else
              formatoAlterado = formatoOriginal.Style + FontStyle.Bold
            End If
          Case "itálico"
            If .SelectionFont.Italic = True Then
              formatoAlterado = formatoOriginal.Style - FontStyle.Italic
            Else
              formatoAlterado = formatoOriginal.Style + FontStyle.Italic
            End If
          Case "sublinhado"
            If .SelectionFont.Underline = True Then
              formatoAlterado = formatoOriginal.Style - FontStyle.Underline
            Else
              formatoAlterado = formatoOriginal.Style + FontStyle.Underline
            End If
        End Select

        .SelectionFont = _
          New Font(formatoOriginal.FontFamily, formatoOriginal.Size, formatoAlterado)
      End If
    End With

  End Function

  Friend Function IsKeyword(ByVal pTratamento As String) _
    As Boolean
    On Error Resume Next
    Return MatchesKeyword(pTratamento)
  End Function

  Friend Function MatchesKeyword(ByVal pTratamento As String) _
    As Boolean
    On Error Resume Next
    ' Substring test after lowercasing: "AB" matches when Keywords holds "cab".
    Return Keywords.Contains(LCase(pTratamento))
  End Function

  Friend Function RestoreSelection(
    ByVal pRichTextBox As System.Windows.Forms.RichTextBox) As Boolean
    On Error Resume Next

    Dim MetaTexto As New WordAtCaret(pRichTextBox)

    pRichTextBox.SelectionStart = MetaTexto.GetWordStart()

    ' Example: for a word at 10 with length 5, prefix 2 selects 10 to 15, while prefix 0 or 5
    ' leaves the caret at 10 or 15 with nothing selected.
    If (Not MetaTexto.GetPrefixLength() = MetaTexto.GetWordLength() And
        Not MetaTexto.GetPrefixLength() = 0) Or
       MetaTexto.GetWordLength() = 1 _
    Then
      pRichTextBox.SelectionLength = MetaTexto.GetWordLength()
    Else
      pRichTextBox.SelectionStart = MetaTexto.GetWordStart() +
                                    MetaTexto.GetPrefixLength()
      pRichTextBox.SelectionLength = 0
    End If

  End Function

  Friend Function IsNotReserved(ByVal pTratamento As String) As Boolean
    On Error Resume Next
    ' Ordinal and case-sensitive, so "Negrito" counts as not reserved.
    Return ((Not String.CompareOrdinal(pTratamento, "itálico") = 0) And
            (Not String.CompareOrdinal(pTratamento, "negrito") = 0) And
            (Not String.CompareOrdinal(pTratamento, "sublinhado") = 0))
  End Function
End Module
