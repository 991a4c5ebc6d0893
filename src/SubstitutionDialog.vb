''' <summary>
''' Edits one substitution variable; OK is enabled only through Config_BotOK.
''' </summary>
Friend Class SubstitutionDialog

    ''' <summary>
    ''' Name at load, lowercased with every "@" removed; Config_BotOK treats a match as editing the
    ''' same variable.
    ''' </summary>
    Private _loadedName As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub BotOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click

        VariableNameBox.Focus()
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub BotCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelActionButton.Click

        VariableNameBox.Focus()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub P_BD_Var_Subst_N_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        _loadedName = String.Empty

    End Sub

    Private Sub P_BD_Var_Subst_N_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        ' The caller must set VariableNameBox before showing the form, since the original name is
        ' captured here. Example: "@Homem" gives "homem".
        _loadedName = VariableNameBox.Text.ToLower.Replace("@", String.Empty)

        ' Clear any selection so the preset texts are not highlighted and overwritten by the first
        ' keystroke.
        ValuesToReplaceBox.SelectionStart = 0
        ValuesToReplaceBox.SelectionLength = 0

        VariableNameBox.SelectionStart = 0
        VariableNameBox.SelectionLength = 0

        VariableNameBox.Focus()

    End Sub

    Private Sub BoxValoresQueSubst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ValuesToReplaceBox.KeyDown

        'Adiciona o caractere | na caixa de texto

        On Error Resume Next
        Dim caretPosition As Integer

        ' F5 inserts "|" at the caret without replacing a selection. Example: "ab" with the caret
        ' at 1 becomes "a|b", and the caret moves to 2.
        If e.KeyCode = Keys.F5 Then
            Dim Texto As New System.Text.StringBuilder
            caretPosition = ValuesToReplaceBox.SelectionStart
            Texto.Append(ValuesToReplaceBox.Text.Substring(0, caretPosition))
            Texto.Append("|")
            Texto.Append(ValuesToReplaceBox.Text.Substring(caretPosition, ValuesToReplaceBox.TextLength - caretPosition))
            ' Assigning Text resets the caret, so it is put back one past the inserted character.
            ValuesToReplaceBox.Text = Texto.ToString
            ValuesToReplaceBox.SelectionStart = caretPosition + 1
        End If

    End Sub

    Private Sub BoxValoresQueSubst_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValuesToReplaceBox.TextChanged

        On Error Resume Next
        'Altera as propriedades do botão OK do formulário substituir variáveis na BD de Palavras

        Config_BotOK()

    End Sub

    Private Sub BoxVariavel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VariableNameBox.TextChanged

        On Error Resume Next
        'Altera as propriedades do botão OK do formulário substituir variáveis na BD de Palavras

        Config_BotOK()

    End Sub

    Private Sub Config_BotOK()

        On Error Resume Next

        ' Both boxes must be non-empty, and "ser" and "ter" are refused in any case, with or
        ' without "@".
        If ValuesToReplaceBox.TextLength > 0 And VariableNameBox.TextLength > 0 Then
            If VariableNameBox.Text.Replace("@", String.Empty).ToLower <> "ser" AndAlso VariableNameBox.Text.Replace("@", String.Empty).ToLower <> "ter" Then

                ' A name not yet in DomPatternsAll is new, so OK is allowed at once.
                If Not SharedState.DomPatternsAll.Contains(ListHelpers.EnsureDelimiters(VariableNameBox.Text.ToLower.Replace("@", String.Empty))) Then
                    OkButton.Enabled = True
                    Exit Sub
                End If

                ' An existing name is accepted only if it is the one loaded; any other existing
                ' name keeps OK disabled.
                If VariableNameBox.Text.ToLower.Replace("@", String.Empty) = _loadedName Then
                    ' If the name is in DomPatternsAll but is not a NameRecords key, OK keeps its
                    ' previous state.
                    If SharedState.NameRecords.ContainsKey(ListHelpers.EnsureDelimiters(VariableNameBox.Text.ToLower.Replace("@", String.Empty))) Then
                        With SharedState.NameRecords(ListHelpers.EnsureDelimiters(VariableNameBox.Text.ToLower.Replace("@", String.Empty)))
                            ' OK stays off only when the lowercased values equal .Values, with
                            ' repetitions is checked and Repetition is comRepeticoes.
                            If ValuesToReplaceBox.Text.ToLower = .Values Then
                                If WithRepetitionsRadio.Checked And .Repetition = NameRecord.Account.comRepeticoes Then
                                    OkButton.Enabled = False
                                    Exit Sub
                                Else
                                    OkButton.Enabled = True
                                    Exit Sub
                                End If
                            Else
                                OkButton.Enabled = True
                                Exit Sub
                            End If

                        End With
                    End If

                Else

                    OkButton.Enabled = False

                End If

            Else

                OkButton.Enabled = False

            End If
        Else
            OkButton.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Both radios share this handler, so switching fires it twice; Config_BotOK gives the same
    ''' result each time.
    ''' </summary>
    Private Sub RadioTipoSubstSemRepeticoes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WithRepetitionsRadio.CheckedChanged, WithoutRepetitionsRadio.CheckedChanged

        'Altera as propriedades do botão OK do formulário substituir variáveis na BD de Palavras

        On Error Resume Next

        Config_BotOK()

    End Sub

End Class
