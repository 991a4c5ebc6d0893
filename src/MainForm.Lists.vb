''' <summary>
''' The add and modify buttons of the main window's four lists, and the save-session commands. Each
''' dialog checks one entry; OK stores it in SharedState, where the dialogs look for duplicates and
''' SettingsSerializer reads it back, and adds or updates the entry's row. Cancel changes nothing.
''' </summary>
Partial Friend NotInheritable Class MainForm

    ''' <summary>Senders: address, name, server and reply address, the profile's key.</summary>
    Private Sub BotAdicRemetente_Click(sender As Object, e As EventArgs) Handles BotAdicRemetente.Click, BotModifRemetente.Click
        Dim row As ListViewItem = RowToEdit(TabelaRemetentes, sender Is BotModifRemetente)
        If row Is Nothing AndAlso sender Is BotModifRemetente Then Return
        Using dialog As New EmailSettingsForm
            Dim oldKey As String = String.Empty
            If row IsNot Nothing Then
                oldKey = ListHelpers.BuildProfileKey(row.SubItems(0).Text, row.SubItems(1).Text, row.SubItems(2).Text, row.SubItems(3).Text)
                Dim profile As ProfileData = SharedState.Profiles(oldKey)
                dialog.EntryIndex = row.Index + 1
                dialog.SmtpServerBox.Text = profile.SmtpServer
                dialog.FromNameBox.Text = profile.FromName
                dialog.SmtpUserBox.Text = profile.SmtpUser
                dialog.FromAddressBox.Text = profile.FromAddress
                dialog.PasswordBox.Text = profile.Password
                dialog.ReplyAddressBox.Text = profile.ReplyAddress
                dialog.SslCheckBox.Checked = profile.UseSsl
            End If
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            SharedState.Profiles.Remove(oldKey)
            With dialog
                SharedState.Profiles(ListHelpers.BuildProfileKey(.FromAddressBox.Text, .FromNameBox.Text, .SmtpServerBox.Text, .ReplyAddressBox.Text)) =
                    New ProfileData(.FromAddressBox.Text, .FromNameBox.Text, .SmtpServerBox.Text, .SmtpUserBox.Text, .PasswordBox.Text, .SslCheckBox.Checked, .ReplyAddressBox.Text)
                PutRow(TabelaRemetentes, row, .FromAddressBox.Text, .FromNameBox.Text, .SmtpServerBox.Text, .ReplyAddressBox.Text)
            End With
        End Using
    End Sub

    ''' <summary>Recipients: address, then name.</summary>
    Private Sub BotParaAdicEmail_Click(sender As Object, e As EventArgs) Handles BotParaAdicEmail.Click, BotParaModifEmail.Click
        Dim row As ListViewItem = RowToEdit(TabelaEmailsPara, sender Is BotParaModifEmail)
        If row Is Nothing AndAlso sender Is BotParaModifEmail Then Return
        Using dialog As New EmailEditDialog
            If row IsNot Nothing Then
                dialog.BoxEmail.Text = row.SubItems(0).Text
                dialog.BoxNome.Text = row.SubItems(1).Text
            End If
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            Dim address As String = dialog.BoxEmail.Text
            If row IsNot Nothing Then
                SharedState.EmailsSalvos.Remove(row.SubItems(0).Text)
                SharedState.EmailsAdicionados.Remove(row.SubItems(0).Text)
            End If
            ' An address already listed keeps its one row, which takes the new name.
            For Each listed As ListViewItem In TabelaEmailsPara.Items
                If listed.Text = address AndAlso listed IsNot row Then
                    If row Is Nothing Then row = listed Else listed.Remove()
                    Exit For
                End If
            Next
            SharedState.EmailsSalvos(address) = New NamePair(address, dialog.BoxNome.Text)
            If Not SharedState.EmailsAdicionados.Contains(address) Then SharedState.EmailsAdicionados.Add(address)
            PutRow(TabelaEmailsPara, row, address, dialog.BoxNome.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Variables: the name (lower case, no "@"), with or without repetitions, and the values.
    ''' </summary>
    Private Sub BotAdicVarSubst_Click(sender As Object, e As EventArgs) Handles BotAdicVarSubst.Click, BotModifVarSubst.Click
        Dim row As ListViewItem = RowToEdit(TabelaVarSubst, sender Is BotModifVarSubst)
        If row Is Nothing AndAlso sender Is BotModifVarSubst Then Return
        Using dialog As New SubstitutionDialog
            ' The dialog takes the name it edits from its box at load.
            dialog.VariableNameBox.Text = String.Empty
            dialog.ValuesToReplaceBox.Text = String.Empty
            Dim oldKey As String = String.Empty
            If row IsNot Nothing Then
                oldKey = ListHelpers.EnsureDelimiters(row.Text)
                Dim record As NameRecord = SharedState.NameRecords(oldKey)
                dialog.VariableNameBox.Text = record.Name
                dialog.ValuesToReplaceBox.Text = record.Values
                dialog.WithRepetitionsRadio.Checked = record.Repetition = NameRecord.Account.comRepeticoes
                dialog.WithoutRepetitionsRadio.Checked = record.Repetition = NameRecord.Account.semRepeticoes
            End If
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            SharedState.NameRecords.Remove(oldKey)
            SharedState.DomPatternsAll.Remove(oldKey)
            Dim name As String = dialog.VariableNameBox.Text.ToLower.Replace("@", String.Empty)
            Dim newRecord As New NameRecord(name, dialog.ValuesToReplaceBox.Text.ToLower,
                If(dialog.WithRepetitionsRadio.Checked, NameRecord.Account.comRepeticoes, NameRecord.Account.semRepeticoes))
            SharedState.NameRecords(ListHelpers.EnsureDelimiters(name)) = newRecord
            SharedState.DomPatternsAll.Add(ListHelpers.EnsureDelimiters(name))
            PutRow(TabelaVarSubst, row, name,
                ResourceStrings.Strings(If(newRecord.Repetition = NameRecord.Account.comRepeticoes, 168, 169)), newRecord.Values)
        End Using
    End Sub

    ''' <summary>Subjects: one column, the subject.</summary>
    Private Sub BotAdicAssunto_Click(sender As Object, e As EventArgs) Handles BotAdicAssunto.Click, BotModifAssunto.Click
        Dim row As ListViewItem = RowToEdit(TabelaAssuntosEmail, sender Is BotModifAssunto)
        If row Is Nothing AndAlso sender Is BotModifAssunto Then Return
        Using dialog As New TitleEditDialog
            If row IsNot Nothing Then dialog.TitleBox.Text = row.Text
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            If row IsNot Nothing Then SharedState.UsedTitles.Remove(row.Text)
            SharedState.UsedTitles.Add(dialog.TitleBox.Text)
            PutRow(TabelaAssuntosEmail, row, dialog.TitleBox.Text)
        End Using
    End Sub

    ''' <summary>Asks for a file and writes the session to it.</summary>
    Private Sub GuardarSessaoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarSessaoToolStripMenuItem.Click, GuardarSessaoComoToolStripMenuItem.Click, BFBotGuardar.Click, BFBotGuardarComo.Click
        If DiagGuardarFicheiros.ShowDialog(Me) = DialogResult.OK Then
            IO.File.WriteAllText(DiagGuardarFicheiros.FileName, SettingsSerializer.GetSerializedSettings())
        End If
    End Sub

    ''' <summary>The selected row for a modify button, Nothing for an add button or no selection.</summary>
    Private Shared Function RowToEdit(list As ListView, modify As Boolean) As ListViewItem
        If modify AndAlso list.SelectedItems.Count > 0 Then Return list.SelectedItems(0)
        Return Nothing
    End Function

    ''' <summary>Writes the columns into the row, or into a new row when it is Nothing, and selects it.</summary>
    Private Shared Sub PutRow(list As ListView, row As ListViewItem, ParamArray columns() As String)
        ListHelpers.BeginListUpdate(list)
        If row Is Nothing Then row = list.Items.Add(columns(0))
        row.Text = columns(0)
        For i As Integer = 1 To columns.Length - 1
            If row.SubItems.Count > i Then row.SubItems(i).Text = columns(i) Else row.SubItems.Add(columns(i))
        Next
        ListHelpers.SelectIndices(list, New List(Of Integer) From {row.Index})
    End Sub

End Class
