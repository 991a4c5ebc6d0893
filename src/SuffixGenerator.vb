Friend NotInheritable Class SuffixGenerator

    ''' <summary>
    ''' Generates a combination, starting with prefix, that is not contained in the input.
    ''' </summary>
    ''' <param name="input">input string</param>
    ''' <param name="lowestCode">Lowest character code used in the combinations</param>
    ''' <param name="highestCode">Highest character code used in the combinations</param>
    ''' <param name="prefix">Text every combination starts with</param>
    ''' <param name="excludedCodes">character codes not to be used to generate combinations</param>
    ''' <returns>The combination found, or an empty string.</returns>
    Friend Shared Function GenerateUniqueSuffix(ByRef input As String, ByVal lowestCode As Integer, ByVal highestCode As Integer, ByVal prefix As String, ByVal excludedCodes() As Integer) As String
        ' Up to seven rounds. Each round tries the prefix plus one to four characters with codes
        ' from lowestCode to highestCode, skipping codes in excludedCodes.
        On Error Resume Next

        Dim currentPrefix As String                     'string temporária para prefix.
        Dim tempword As New System.Text.StringBuilder   'combinação sendo testada.
        Dim round As Integer

        currentPrefix = prefix

        For round = 1 To 7

            ' The three outer loops start one below lowestCode, and that value adds no
            ' character, so shorter candidates come first. Example: lowestCode 97, highestCode
            ' 98, prefix "x" tries "xa", "xb", "xaa", "xab", "xba", "xbb". If excludedCodes holds
            ' lowestCode - 1, only four-character suffixes are tried.
            For code1 As Integer = lowestCode - 1 To highestCode
                If excludedCodes.Contains(code1) = False Then

                    For code2 As Integer = lowestCode - 1 To highestCode
                        If excludedCodes.Contains(code2) = False Then

                            For code3 As Integer = lowestCode - 1 To highestCode
                                If excludedCodes.Contains(code3) = False Then

                                    For code4 As Integer = lowestCode To highestCode
                                        If excludedCodes.Contains(code4) = False Then

                                            tempword = New System.Text.StringBuilder(currentPrefix)

                                            With tempword

                                                If code1 >= lowestCode Then .Append(Chr(code1))
                                                If code2 >= lowestCode Then .Append(Chr(code2))
                                                If code3 >= lowestCode Then .Append(Chr(code3))
                                                .Append(Chr(code4))

                                            End With

                                            If input.Contains(tempword.ToString) = False Then

                                                Return tempword.ToString

                                            End If

                                        End If

                                    Next

                                End If

                            Next

                        End If

                    Next

                End If

            Next

            ' When every candidate in a round already occurs in input, the next prefix is the last
            ' candidate tried followed by prefix.
            currentPrefix = tempword.ToString + prefix

        Next

        ' Empty only when all seven rounds found every candidate in input.
        Return String.Empty

    End Function

End Class
