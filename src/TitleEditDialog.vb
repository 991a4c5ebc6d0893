''' <summary>
''' Handles a dialog for entering a title. OK is enabled only for non-empty text that
''' SharedState.UsedTitles does not already contain. Both buttons set DialogResult before closing.
''' </summary>
Friend NotInheritable Class TitleEditDialog

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        TitleBox.Focus()
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        TitleBox.Focus()
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub TitleEditDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The caret starts at the beginning with no selection, so existing text is not highlighted
        ' on entry.
        TitleBox.SelectionStart = 0
        TitleBox.SelectionLength = 0
        TitleBox.Focus()
    End Sub

    Private Sub TitleBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleBox.TextChanged
        With TitleBox
            If .TextLength > 0 Then
                ' This runs on every edit, so clearing the box or typing a used title disables OK
                ' again.
                If SharedState.UsedTitles.Contains(TitleBox.Text) = False Then OkButton.Enabled = True Else OkButton.Enabled = False
            Else
                OkButton.Enabled = False
            End If
        End With
    End Sub

End Class
