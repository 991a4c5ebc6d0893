Friend NotInheritable Class ListViewSearch
#Region "LIST VIEW"
    ''' <summary>
    ''' Finds the index in a listview matching a substring.
    ''' </summary>
    ''' <param name="target">The listview that is going to be used.</param>
    ''' <param name="val">The substring to seach for.</param>
    ''' <returns>Returns -1 if the substring was not found within the lsitview, or the index of the first match.</returns>
    Friend Shared Function FindItemIndex(ByRef target As ListView, ByVal val As String) As Integer
        On Error Resume Next
        ' Stays -1 when nothing matches or when a failing statement is skipped.
        FindItemIndex = -1
        'Search for the val substring. If the substring is found for any items of the listview, return the index.
        With target
            If .Items.Count > 0 Then
                For x As Integer = 0 To .Items.Count - 1
                    For y As Integer = 0 To .Items(x).SubItems.Count - 1
                        ' Contains is case-sensitive; an empty val matches at once, returning 0. A
                        ' Nothing val fails every call, so the result stays -1.
                        If .Items(x).SubItems(y).Text.Contains(val) Then Return x
                    Next
                Next
            End If
        End With
    End Function
#End Region

End Class
