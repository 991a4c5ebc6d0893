''' <summary>
''' The editor's find window: finds the text of PesquisarCaixa, in any case, in the box given to
''' AttachTo, from the end of its selection on, and selects the match.
''' </summary>
Friend NotInheritable Class DocumentSearch
    Inherits Form

    Friend WithEvents PesquisarCaixa As New TextBox
    Friend WithEvents BotLocalizar As New Button
    Private _target As TextBoxBase

    Public Sub New()
        Text = ResourceStrings.Strings(37)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ShowInTaskbar = False
        ClientSize = New Size(300, 40)
        PesquisarCaixa.SetBounds(8, 10, 190, 20)
        BotLocalizar.SetBounds(206, 8, 86, 24)
        BotLocalizar.Text = ResourceStrings.Strings(37)
        Controls.AddRange(New Control() {PesquisarCaixa, BotLocalizar})
        AcceptButton = BotLocalizar
    End Sub

    ''' <summary>The box whose text is searched; it keeps showing its selection while the search has the focus.</summary>
    Friend Sub AttachTo(ByVal target As TextBoxBase)
        _target = target
        _target.HideSelection = False
    End Sub

    ''' <summary>The window the search belongs to: it closes with it.</summary>
    Friend Sub AttachTo(ByVal window As Form)
        Owner = window
    End Sub

    ''' <summary>
    ''' Past the last match the search wraps to the start of the text. A word that does not occur
    ''' leaves the selection as it was and beeps.
    ''' </summary>
    Friend Function FindNext() As Boolean
        If _target Is Nothing Then Return False
        Dim search As New TextSearcher(_target.Text, PesquisarCaixa.Text, _target.SelectionStart + _target.SelectionLength, True)
        search.FindNext()
        If Not search.IsFound Then
            search = New TextSearcher(_target.Text, PesquisarCaixa.Text, 0, True)
            search.FindNext()
        End If
        If search.IsFound Then
            _target.Select(search.Position, PesquisarCaixa.Text.Length)
            _target.ScrollToCaret()
        Else
            Beep()
        End If
        Return search.IsFound
    End Function

    Private Sub BotLocalizar_Click(sender As Object, e As EventArgs) Handles BotLocalizar.Click
        FindNext()
    End Sub
End Class
