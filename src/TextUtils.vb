' Pulls an address out of free text, builds a display label from a name and an address with
' fallbacks, and derives a capitalized name or a lower-case remainder from an address. BuildLabel
' splits its input through SplitWords, which gets matches from EmailValidator. The marker strings
' all come from StringLookup. Each method runs under On Error Resume Next, so a statement that
' throws is skipped and later statements use the values left before it.
Imports System.Text.RegularExpressions

Friend NotInheritable Class TextUtils

    ''' <summary>
    ''' Separates the first address found in the input from the remaining text.
    ''' </summary>
    ''' <returns>Item 0: remaining text, item 1: first address found.</returns>
    Friend Shared Function SplitWords(ByVal input As String) As List(Of String)
        On Error Resume Next
        Dim first As String
        Dim matches As List(Of String) = EmailValidator.GetMatches(input, EmailValidator.EmailPattern(), RegexOptions.IgnoreCase)
        Dim parts As List(Of String)
        Dim rest As String

        ' With no match, the result is an empty list rather than two items, so callers must check
        ' Count before indexing; BuildLabel pads it to two.
        If matches.Count <= 0 Then
            SplitWords = New List(Of String)
            Exit Function
        End If

        first = String.Empty
        rest = input

        ' The first non-empty match becomes item 1, and every match, later ones included, is
        ' removed from the rest.
        For Each item As String In matches
            If first = String.Empty AndAlso item <> String.Empty Then
                first = item
            End If
            rest = TemplateEngine.ReplaceText(rest, item, String.Empty)
        Next

        ' Four looked-up strings are stripped from the trimmed rest, and both items are trimmed
        ' again when stored.
        rest = rest.Trim().Replace(StringLookup.GetString(1323642290), String.Empty).Replace(StringLookup.GetString(1323642150), String.Empty).Replace(StringLookup.GetString(1323642083), String.Empty).Replace(StringLookup.GetString(1323642017), String.Empty)

        parts = New List(Of String)
        With parts
            .Add(rest.Trim())
            .Add(first.Trim())
        End With

        SplitWords = parts
    End Function

    ''' <summary>
    ''' Builds a label from a name and an address, using the defaults where one of them is missing.
    ''' </summary>
    Friend Shared Function BuildLabel(ByVal input As String, ByVal maxLength As Integer, ByVal defaultAddress As String, ByVal defaultName As String) As String
        On Error Resume Next
        ' The last two of those four strings are also removed from the input before splitting.
        Dim parts As List(Of String) = SplitWords(input.Replace(StringLookup.GetString(1323642083), String.Empty).Replace(StringLookup.GetString(1323642017), String.Empty))
        ' With no address found the whole input is the name.
        If parts.Count = 0 Then parts.AddRange({input, String.Empty})

        parts(0) = parts(0).Trim()
        parts(1) = parts(1).Trim()

        If parts.Count > 0 Then
            ' Each loop repeats the replacement until the looked-up string no longer occurs, which
            ' also catches occurrences that a single Replace pass leaves or creates.
            Do While parts(0).Contains(StringLookup.GetString(1323642314))
                parts(0) = parts(0).Replace(StringLookup.GetString(1323642314), StringLookup.GetString(1323642091))
            Loop
            Do While parts(1).Contains(StringLookup.GetString(1323642314))
                parts(1) = parts(1).Replace(StringLookup.GetString(1323642314), StringLookup.GetString(1323642091))
            Loop
        End If

        ' An address found in the input wins over defaultAddress, and a name from the input wins
        ' over defaultName. A name is cut to maxLength characters, so with maxLength 3 "Abcde"
        ' becomes "Abc". When both a name and an address are present, they are joined between two
        ' looked-up strings; when only one is present, it is returned alone.
        If parts(1) <> String.Empty Then
            If parts(0) <> String.Empty Then
                If parts(0).Length > maxLength Then parts(0) = parts(0).Substring(0, maxLength)
                input = String.Concat(parts(0), StringLookup.GetString(1323642153), parts(1), StringLookup.GetString(1323642150))
            ElseIf defaultName <> String.Empty Then
                If defaultName.Length > maxLength Then defaultName = defaultName.Substring(0, maxLength)
                input = String.Concat(defaultName, StringLookup.GetString(1323642153), parts(1), StringLookup.GetString(1323642150))
            Else
                input = parts(1)
            End If
        ElseIf defaultAddress <> String.Empty Then
            If parts(0) <> String.Empty Then
                If parts(0).Length > maxLength Then parts(0) = parts(0).Substring(0, maxLength)
                input = String.Concat(parts(0), StringLookup.GetString(1323642153), defaultAddress, StringLookup.GetString(1323642150))
            ElseIf defaultName <> String.Empty Then
                If defaultName.Length > maxLength Then defaultName = defaultName.Substring(0, maxLength)
                input = String.Concat(defaultName, StringLookup.GetString(1323642153), defaultAddress, StringLookup.GetString(1323642150))
            Else
                input = defaultAddress
            End If
        ElseIf parts(0) <> String.Empty Then
            If parts(0).Length > maxLength Then parts(0) = parts(0).Substring(0, maxLength)
            input = parts(0)
        ElseIf defaultName <> String.Empty Then
            If defaultName.Length > maxLength Then defaultName = defaultName.Substring(0, maxLength)
            input = defaultName
        Else
            input = String.Empty
        End If

        Return input
    End Function

    ''' <summary>
    ''' Turns the part of an address before the separator into a capitalized name.
    ''' </summary>
    Friend Shared Function NormalizeName(ByVal input As String, ByVal clean As Boolean) As String
        On Error Resume Next
        ' Lower-casing first means the final letter case comes only from TextCase.CapitalizeWords.
        input = input.ToLower()
        ' Takes the text before the first looked-up separator and turns dots, hyphens and
        ' underscores into spaces, so "ab.cd-ef" becomes "ab cd ef".
        Dim name As String = input.Substring(0, input.IndexOf(StringLookup.GetString(1323642307))).Replace("."c, " "c).Replace("-"c, " "c).Replace("_"c, " "c)
        name = WordJoiner.SqueezeWords(name)

        If clean Then
            name = StringCleaner.CleanText(name, True, True)
        End If

        Do While name.Contains(StringLookup.GetString(1323642314))
            name = name.Replace(StringLookup.GetString(1323642314), StringLookup.GetString(1323642091))
            If Not name.Contains(StringLookup.GetString(1323642314)) Then Exit Do
        Loop

        name = TextCase.CapitalizeWords(name)
        Return name
    End Function

    ''' <summary>
    ''' Returns the lower-case part of an address after the separator.
    ''' </summary>
    Friend Shared Function ExtractSuffix(ByVal input As String) As String
        On Error Resume Next
        ' When the input fails StrictPattern, the first EmailPattern match replaces it; with no
        ' match, the input is kept as it is.
        If Not EmailValidator.IsMatch(input, EmailValidator.StrictPattern(), RegexOptions.IgnoreCase) Then
            Dim matches As List(Of String) = EmailValidator.GetMatches(input, EmailValidator.EmailPattern(), RegexOptions.IgnoreCase)
            If matches.Count > 0 Then input = matches(0)
        End If

        ' If the separator sits at index 4 of a 10-character input, the 5 characters from index 5
        ' are taken. If the separator is absent, IndexOf gives -1, so the whole input is returned
        ' trimmed and lower-cased.
        Return input.Substring(input.IndexOf(StringLookup.GetString(1323642307)) + 1, input.Length - input.IndexOf(StringLookup.GetString(1323642307)) - 1).Trim().ToLower()
    End Function

End Class
