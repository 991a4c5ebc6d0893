Friend NotInheritable Class SuffixGenerator

    ''' <summary>
    ''' Generates a combination, starting with "do", that is not contained in the input.
    ''' </summary>
    ''' <param name="input">input string</param>
    ''' <param name="reserveLength">Lowest character code used in the combinations</param>
    ''' <param name="usedLength">Highest character code used in the combinations</param>
    ''' <param name="do">Text to be retained</param>
    ''' <param name="dontDo">character codes not to be used to generate combinations</param>
    ''' <returns>The combination found, or an empty string.</returns>
    Friend Shared Function GenerateUniqueSuffix(ByRef input As String, ByVal reserveLength As Integer, ByVal usedLength As Integer, ByVal [do] As String, ByVal dontDo() As Integer) As String
        ' Up to seven rounds. Each round tries the prefix plus one to four characters with codes
        ' from reserveLength to usedLength, skipping codes in dontDo.
        On Error Resume Next

        Dim tempAddString As String = String.Empty      'retorno da função
        Dim tempDo As String                            'string temporária para "do".
        Dim tempword As New System.Text.StringBuilder   'combinação sendo testada.
        Dim ccica As Integer

        tempDo = [do]

        For ccica = 1 To 7

            ' The three outer loops start one below reserveLength, and that value adds no
            ' character, so shorter candidates come first. Example: reserveLength 97, usedLength
            ' 98, do "x" tries "xa", "xb", "xaa", "xab", "xba", "xbb". If dontDo holds
            ' reserveLength - 1, only four-character suffixes are tried.
            For ccio As Integer = reserveLength - 1 To usedLength
                If dontDo.Contains(ccio) = False Then

                    For ccim As Integer = reserveLength - 1 To usedLength
                        If dontDo.Contains(ccim) = False Then

                            For ccip As Integer = reserveLength - 1 To usedLength
                                If dontDo.Contains(ccip) = False Then

                                    For ccis As Integer = reserveLength To usedLength
                                        If dontDo.Contains(ccis) = False Then

                                            tempword = New System.Text.StringBuilder(tempDo)

                                            With tempword

                                                If ccio >= reserveLength Then .Append(Chr(ccio))
                                                If ccim >= reserveLength Then .Append(Chr(ccim))
                                                If ccip >= reserveLength Then .Append(Chr(ccip))
                                                .Append(Chr(ccis))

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
            ' candidate tried followed by do.
            tempDo = tempword.ToString + [do]

        Next

        ' Empty only when all seven rounds found every candidate in input.
        Return tempAddString

    End Function

End Class
