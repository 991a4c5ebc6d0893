Friend NotInheritable Class ListViewExporter

    ''' <summary>
    ''' Each item gives one CrLf-separated line of exactly Columns.Count fields separated by
    ''' pDelimiter.
    ''' Under On Error Resume Next, a failing step is skipped and the partial text is still
    ''' returned.
    ''' </summary>
    Friend Shared Function BuildListViewCsv(
      ByRef pListView As System.Windows.Forms.ListView,
      ByVal pHasHeaders As Boolean,
      ByVal pDelimiter As String) As String

        On Error Resume Next
        Dim lStringBuilder As New System.Text.StringBuilder
        Dim Spalte As Int32
        Dim Zeile As System.Windows.Forms.ListViewItem

        With pListView
            If pHasHeaders Then
                For Spalte = 0 To pListView.Columns.Count - 1
                    If Spalte > 0 Then lStringBuilder.Append(pDelimiter)
                    lStringBuilder.Append(pListView.Columns(Spalte).Text)
                Next
            End If

            For Each Zeile In pListView.Items
                With lStringBuilder
                    If .Length > 0 Then
                        .Append(ControlChars.CrLf)
                    End If

                    For Spalte = 0 To pListView.Columns.Count - 1
                        If Spalte > 0 Then .Append(pDelimiter)
                        ' A missing subitem leaves an empty field. For example, two columns, one
                        ' subitem "a" and the delimiter "," give "a,".
                        If Spalte <= Zeile.SubItems.Count - 1 Then
                            .Append(Zeile.SubItems(Spalte).Text)
                        End If
                    Next
                End With
            Next
        End With

        Return lStringBuilder.ToString()
    End Function

End Class
