' Form for editing an address in BoxEmail together with BoxNome. OK and Cancel both set
' DialogResult and close the form, and loading clears both boxes' selections and focuses BoxNome.
' OK stays enabled only while the address is non-empty, matches EmailValidator's pattern, and is
' not an already saved and added entry whose stored Value equals BoxNome. The integer status is
' only stored and returned for callers.
Imports System.Text.RegularExpressions

Class EmailEditDialog

    Private mStatus As Integer

    Friend Function GetStatus() As Integer
      Return mStatus
    End Function

    Friend Sub SetStatus(ByVal pStatus As Integer)
      mStatus = pStatus
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotOK.Click
      Me.BoxNome.Focus()
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotCancelar.Click
      Me.BoxNome.Focus()
      Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.Close()
    End Sub

    Private Sub EditarNome_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
      Me.BoxEmail.SelectionStart = 0
      Me.BoxEmail.SelectionLength = 0
      Me.BoxNome.SelectionStart = 0
      Me.BoxNome.SelectionLength = 0
      Me.BoxNome.Focus()
    End Sub

    ''' <summary>
    ''' Runs on edits of either box. Example: if an address is a key in EmailsSalvos, is listed in
    ''' EmailsAdicionados and has the same Value as BoxNome, OK is disabled; editing BoxNome then
    ''' re-enables it.
    ''' </summary>
    Private Sub textBoxNomeConta_TextChanged(sender As Object, e As System.EventArgs) Handles BoxNome.TextChanged, BoxEmail.TextChanged
      If Not Me.BoxEmail.Text = String.Empty Then
        If EmailValidator.IsMatch(Me.BoxEmail.Text, EmailValidator.Expessão_Validadora_Email, RegexOptions.IgnoreCase) Then
          If SharedState.EmailsSalvos.ContainsKey(Me.BoxEmail.Text) And SharedState.EmailsAdicionados.Contains(Me.BoxEmail.Text) Then
            If SharedState.EmailsSalvos(Me.BoxEmail.Text).Value = Me.BoxNome.Text Then
              Me.BotOK.Enabled = False
            Else
              Me.BotOK.Enabled = True
            End If
          Else
            Me.BotOK.Enabled = True
          End If
        Else
          Me.BotOK.Enabled = False
        End If
      Else
        Me.BotOK.Enabled = False
      End If
    End Sub

End Class
