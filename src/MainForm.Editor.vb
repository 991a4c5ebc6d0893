''' <summary>
''' The main window's openers of the message editor and of the About box.
''' </summary>
Partial Friend NotInheritable Class MainForm
    ''' <summary>Opens the message editor on the message body.</summary>
    Private Sub BotMensagemEmailEditar_Click(sender As Object, e As EventArgs) Handles BotMensagemEmailEditar.Click
        Dim editor As New EditorForm With {
            ._initialText = BoxCorpoEmail.Text,
            ._documentTitle = ResourceStrings.Strings(235),
            ._windowTitleText = ResourceStrings.Strings(205)
        }
        editor.Show()
    End Sub

    Private Sub AcercaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcercaToolStripMenuItem.Click
        AppHost.Forms.AboutForm.Show()
    End Sub
End Class
