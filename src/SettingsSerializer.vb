''' <summary>
''' Gathers the schedule settings from the main window into one delimited text, builds log entries
''' and restores controls from saved text. All state lives in module fields, so overlapping calls
''' would overwrite each other's values.
''' </summary>
Module SettingsSerializer

    ''' <summary>
    ''' These fields are filled by CaptureSettings or CaptureEscapedSettings and read by
    ''' BuildSettingsString. They keep their values between calls until overwritten.
    ''' </summary>
    Dim sendToContacts As String
    Dim contactText As String
    Dim contactIndex1 As String
    Dim contactIndex2 As String
    Dim contactOption1 As String
    Dim contactOption2 As String
    Dim contactOption3 As String
    Dim contactOption4 As String
    Dim contactNote As String
    Dim contactFields As String
    Dim contactColumns As String
    Dim conditionText As String
    Dim conditions As String
    Dim emailOption1 As String
    Dim emailOption2 As String
    Dim emailOption3 As String
    Dim emailOption4 As String
    Dim messageFieldText As String
    Dim messageFields As String
    Dim messageOption1 As String
    Dim messageOption2 As String
    Dim messageSortIndex As String
    Dim messageOption3 As String
    Dim logText1 As String
    Dim logText2 As String
    Dim logText3 As String
    Dim logOption1 As String
    Dim logOption2 As String
    Dim logOption3 As String
    Dim logText4 As String
    Dim logOption4 As String
    Dim logOption5 As String
    Dim logOption6 As String
    Dim logText5 As String
    Dim logText6 As String
    Dim logOption7 As String
    Dim logOption8 As String
    Dim logText7 As String
    Dim scheduleText6 As String
    Dim logText8 As String
    Dim scheduleText1 As String
    Dim scheduleText2 As String
    Dim scheduleText3 As String
    Dim scheduleText4 As String
    Dim scheduleText5 As String
    Dim scheduleOption1 As String
    Dim scheduleOption2 As String
    Dim scheduleOption3 As String
    Dim scheduleOption4 As String
    Dim scheduleOption5 As String
    Dim scheduleOption6 As String
    Dim scheduleOption7 As String
    Dim scheduleNumbers As String
    Dim scheduleNames As String
    Dim scheduleValues As String
    ''' <summary>
    ''' Both start as Nothing. After that they hold the marks chosen by the most recent
    ''' GetSerializedSettings call.
    ''' </summary>
    Dim escapeToken As String
    Dim delimiterToken As String


    Private Sub CaptureSettings()

        ' Any failing statement is skipped and the next one runs. A control read that throws
        ' leaves its module field with the value from the previous call instead of clearing it.
        On Error Resume Next

        '=============================================
        '
        '   GET SEND TO CONTACTS
        '
        '=============================================
        Dim keyParts As List(Of String)
        Dim key As String
        keyParts = New List(Of String)
        Dim builder As Text.StringBuilder
        builder = New Text.StringBuilder
        Dim contactItem As ListViewItem
        ' Only the first column of each row is kept. With no rows the value is an empty string.
        For Each contactItem In AppHost.Forms.MainForm.TabelaAssuntosEmail().Items

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(contactItem.SubItems(0).Text)

        Next
        sendToContacts = builder.ToString

        contactText = AppHost.Forms.MainForm.BoxCorpoEmail.Text
        ' SelectedIndex is -1 when nothing is selected, so "-1" is stored in that case.
        contactIndex1 = AppHost.Forms.MainForm.ComboPrioridade.SelectedIndex.ToString
        contactIndex2 = AppHost.Forms.MainForm.ComboPrivacidade.SelectedIndex.ToString

        ' Boolean.ToString writes "True" or "False".
        contactOption1 = AppHost.Forms.MainForm.CheckPedirReciboLeitura.Checked.ToString
        contactOption2 = AppHost.Forms.MainForm.CheckPedirReciboEntrega.Checked.ToString
        contactOption3 = AppHost.Forms.MainForm.CheckHTMLEmail.Checked.ToString
        contactOption4 = AppHost.Forms.MainForm.CheckPlainTextVersion.Checked.ToString


        contactNote = AppHost.Forms.MainForm.BoxCamposExtraHeader.Text

        '=============================================
        '
        '   GET CONTACT FIELDS
        '
        '=============================================
        Dim fieldItem As ListViewItem
        Dim contactField As KeyValueItem
        Dim fieldKey As String

        builder = New Text.StringBuilder

        For Each fieldItem In AppHost.Forms.MainForm.TabelaAnexos().Items

            keyParts = New List(Of String)

            keyParts.Add(fieldItem.SubItems(0).Text)
            keyParts.Add(fieldItem.SubItems(1).Text)

            ' Rows are matched by a hash of their first two columns, so a row is written only if
            ' SharedState.Attachments holds that exact pair. Each match adds key and value as two items.
            fieldKey = ListHelpers.JoinAndHash(keyParts)

            If SharedState.Attachments.ContainsKey(fieldKey) = True Then

                contactField = SharedState.Attachments.Item(fieldKey)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(contactField.Key())

                builder.Append(",")

                builder.Append(contactField.Value())

                contactField = Nothing

            End If

        Next

        contactFields = builder.ToString

        '=============================================
        '
        '   GET CONTACT COLUMNS
        '
        '=============================================
        Dim columnItem As ListViewItem
        Dim column As NameRecord

        builder = New Text.StringBuilder

        For Each columnItem In AppHost.Forms.MainForm.TabelaVarSubst().Items

            ' Each matching column adds three items: the name, one of two fixed lookup strings
            ' depending on whether Repetition is Account.comRepeticoes, and the values.
            key = ListHelpers.EnsureDelimiters(columnItem.SubItems(0).Text)

            If SharedState.NameRecords.ContainsKey(ListHelpers.EnsureDelimiters(key)) = True Then

                column = SharedState.NameRecords.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(column.Name())

                builder.Append(",")

                If column.Repetition = NameRecord.Account.comRepeticoes Then
                    builder.Append(StringLookup.GetString(1323641374))
                Else
                    builder.Append(StringLookup.GetString(1323641365))
                End If

                builder.Append(",")

                builder.Append(column.Values())

                column = Nothing

            End If

        Next

        contactColumns = builder.ToString

        conditionText = AppHost.Forms.MainForm.BoxDestinProcurar.Text

        '=============================================
        '
        '   GET CONDITIONS
        '
        '=============================================
        If AppHost.Forms.MainForm.BoxDestinProcurar.Text <> String.Empty Then

            ' When condition text is present, every entry of SharedState.EmailsSalvos is written in
            ' dictionary enumeration order and the list view is ignored. Each entry adds two
            ' comma-separated items, key then value.
            builder = New Text.StringBuilder

            '   Running from Condition-->Condition string
            Dim condition As NamePair
            For Each key In SharedState.EmailsSalvos.Keys
                condition = SharedState.EmailsSalvos.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(condition.Key)

                builder.Append(",")

                builder.Append(condition.Value)

                condition = Nothing
            Next

        Else

            ' When condition text is empty, only list rows whose first column is a key of
            ' SharedState.EmailsSalvos are written, in list order. Rows without a match are skipped without
            ' notice.
            builder = New Text.StringBuilder

            '   Running from Condition string-->Variable string
            Dim listedCondition As NamePair
            Dim conditionItem As ListViewItem
            For Each conditionItem In AppHost.Forms.MainForm.TabelaEmailsPara.Items
                If SharedState.EmailsSalvos.ContainsKey(conditionItem.SubItems(0).Text) = True Then
                    listedCondition = SharedState.EmailsSalvos.Item(conditionItem.SubItems(0).Text)

                    If builder.Length > 0 Then
                        builder.Append(",")
                    End If

                    builder.Append(listedCondition.Key)

                    builder.Append(",")

                    builder.Append(listedCondition.Value)

                    listedCondition = Nothing

                End If
            Next

        End If

        conditions = builder.ToString

        '=============================================
        '
        '   GET EMAIL TAB
        '
        '=============================================
        emailOption1 = AppHost.Forms.MainForm.CheckParaCriarNomesSemNumeros.Checked.ToString
        emailOption2 = AppHost.Forms.MainForm.CheckParaPorUserQdSemNome.Checked.ToString
        emailOption3 = AppHost.Forms.MainForm.RadioParaEnviarATodos.Checked.ToString
        emailOption4 = AppHost.Forms.MainForm.RadioParaEnviarASeleccionados.Checked.ToString

        messageFieldText = AppHost.Forms.MainForm.BoxRemetProcurar.Text

        '=============================================
        '
        '   GET MESSAGE FIELDS
        '
        '=============================================
        If AppHost.Forms.MainForm.BoxRemetProcurar.Text <> String.Empty Then

            ' Same split as for conditions: non-empty message field text takes all of
            ' SharedState.Profiles, otherwise only matching list rows. Each entry adds seven items:
            ' FromAddress, FromName, SmtpServer, ReplyAddress, Password, UseSsl and SmtpUser.
            builder = New Text.StringBuilder

            '   Running from Message Field-->Message Field string
            Dim messageField As ProfileData
            For Each key In SharedState.Profiles.Keys
                messageField = SharedState.Profiles.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(messageField.FromAddress())

                builder.Append(",")

                builder.Append(messageField.FromName())

                builder.Append(",")

                builder.Append(messageField.SmtpServer())

                builder.Append(",")

                builder.Append(messageField.ReplyAddress())

                builder.Append(",")

                builder.Append(messageField.Password())

                builder.Append(",")

                builder.Append(messageField.UseSsl.ToString)

                builder.Append(",")

                builder.Append(messageField.SmtpUser())

                messageField = Nothing

            Next

        Else

            builder = New Text.StringBuilder

            '   Running from Message Field string-->Message Field string
            Dim listedMessageField As ProfileData
            Dim messageFieldItem As ListViewItem
            For Each messageFieldItem In AppHost.Forms.MainForm.TabelaRemetentes.Items
                ' The lookup key is built from the first four columns of the row. A row whose
                ' columns do not form a key of SharedState.Profiles is left out.
                key = ListHelpers.BuildDelimitedList(messageFieldItem.SubItems(0).Text, messageFieldItem.SubItems(1).Text, messageFieldItem.SubItems(2).Text, messageFieldItem.SubItems(3).Text)
                If SharedState.Profiles.ContainsKey(key) = True Then
                    listedMessageField = SharedState.Profiles.Item(key)

                    If builder.Length > 0 Then
                        builder.Append(",")
                    End If

                    builder.Append(listedMessageField.FromAddress())

                    builder.Append(",")

                    builder.Append(listedMessageField.FromName())

                    builder.Append(",")

                    builder.Append(listedMessageField.SmtpServer())

                    builder.Append(",")

                    builder.Append(listedMessageField.ReplyAddress())

                    builder.Append(",")

                    builder.Append(listedMessageField.Password())

                    builder.Append(",")

                    builder.Append(listedMessageField.UseSsl.ToString)

                    builder.Append(",")

                    builder.Append(listedMessageField.SmtpUser())

                    listedMessageField = Nothing

                End If
            Next

        End If

        messageFields = builder.ToString

        messageOption1 = AppHost.Forms.MainForm.RadioRemetUsarSelec.Checked.ToString
        messageOption2 = AppHost.Forms.MainForm.RadioRemetUsarTodos.Checked.ToString

        messageSortIndex = AppHost.Forms.MainForm.ComboRemetUsoAleatorio.SelectedIndex.ToString

        messageOption3 = AppHost.Forms.MainForm.CheckPanelEnviarCC.Checked.ToString

        '=============================================
        '
        '   GET LOG TAB
        '
        '=============================================

        logText1 = AppHost.Forms.MainForm.BoxBCCBulkNumEndEmailDe.Text
        logText2 = AppHost.Forms.MainForm.BoxBCCBulkNumEndEmailAte.Text
        logText3 = AppHost.Forms.MainForm.BoxBCCBulkParaComum.Text

        logOption1 = AppHost.Forms.MainForm.CheckPanelBccBulking.Checked.ToString
        logOption2 = AppHost.Forms.MainForm.CheckBCCBulkMostrarBCCHeaders.Checked.ToString
        logOption3 = AppHost.Forms.MainForm.CheckBCCBulkJuntarMesmoServ.Checked.ToString

        logText4 = AppHost.Forms.MainForm.BoxEnviarCCEmails.Text

        logOption4 = AppHost.Forms.MainForm.CheckEnviarCCEmailsBCC.Checked.ToString
        logOption5 = AppHost.Forms.MainForm.CheckPreverEnvioComBoldVars.Checked.ToString
        logOption6 = AppHost.Forms.MainForm.CheckPreverEnvioVerOpcoes.Checked.ToString

        logText5 = AppHost.Forms.MainForm.BoxOpEnvIntTempoDe.Text
        logText6 = AppHost.Forms.MainForm.BoxOpEnvIntTempoAte.Text

        logOption7 = AppHost.Forms.MainForm.CheckGravarRelatorios.Checked.ToString
        logOption8 = AppHost.Forms.MainForm.CheckSom.Checked.ToString

        logText7 = AppHost.Forms.MainForm.BoxGuardarRelatorios.Text
        logText8 = AppHost.Forms.MainForm.BoxRelatorio.Text

        scheduleText1 = AppHost.Forms.MainForm.LabEstatEndProcessadosVal.Text
        scheduleText2 = AppHost.Forms.MainForm.LabEstatEndAProcessarVal.Text

        scheduleText3 = AppHost.Forms.MainForm.LabEstatEmailsEnviadosVal.Text
        scheduleText4 = AppHost.Forms.MainForm.LabEstatEnvFalhaVal.Text
        scheduleText5 = AppHost.Forms.MainForm.LabEstatTempoDecorVal.Text

        scheduleText6 = AppHost.Forms.MainForm.LabEstatTempoRestVal.Text

        scheduleOption1 = AppHost.Forms.MainForm.CheckTipoValMax.Checked.ToString
        scheduleOption2 = AppHost.Forms.MainForm.CheckTipoValMin.Checked.ToString
        scheduleOption3 = AppHost.Forms.MainForm.CheckTipoValMed.Checked.ToString
        scheduleOption4 = AppHost.Forms.MainForm.CheckTipoValUlt.Checked.ToString
        scheduleOption5 = AppHost.Forms.MainForm.CheckPontosGraficoLinhas.Checked.ToString
        scheduleOption6 = AppHost.Forms.MainForm.CheckAutoActGraficoLinhas.Checked.ToString
        scheduleOption7 = AppHost.Forms.MainForm.CheckAutoActGraficoQueijo.Checked.ToString

        ' Each of the three schedule lists becomes one comma-joined value, and an empty list gives
        ' an empty string.
        builder = New Text.StringBuilder

        Dim numberList As New List(Of Double)
        numberList = AppHost.Forms.MainForm.GetValues()
        Dim numberItem As Double
        For Each numberItem In numberList

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(numberItem.ToString)

        Next

        scheduleNumbers = builder.ToString

        builder = New Text.StringBuilder

        Dim nameList As New List(Of String)
        nameList = AppHost.Forms.MainForm.GetLabels()
        Dim nameItem As String
        For Each nameItem In nameList

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(nameItem.ToString)

        Next

        scheduleNames = builder.ToString

        builder = New Text.StringBuilder

        Dim valueArray = AppHost.Forms.MainForm.GetDataValues()
        Dim valueItem As Double
        For Each valueItem In valueArray

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(valueItem.ToString)

        Next

        scheduleValues = builder.ToString

    End Sub


    ''' <summary>
    ''' Writes two headers, each a lookup label, "=" and a mark (escape first, then delimiter), then
    ''' labelled values separated by delimiterToken. It reads only module fields, so a capture
    ''' procedure must run first. The result uses whatever escapeToken and delimiterToken hold at
    ''' that moment.
    ''' </summary>
    Private Function BuildSettingsString() As String

        On Error Resume Next

        Dim builder As Text.StringBuilder
        builder = New Text.StringBuilder

        With builder
            .Append(StringLookup.GetString(1323641377))
            .Append("="c)
            .Append(escapeToken)
            .Append(StringLookup.GetString(1323641395))
            .Append("="c)
            .Append(delimiterToken)
            ' The same lookup string also ends every entry built by FormatLogEntry.
            .Append(StringLookup.GetString(1323641411))
            .Append(StringLookup.GetString(1323641475))
            .Append(sendToContacts)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641518))
            .Append(contactText)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641523))
            .Append(contactIndex1)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641562))
            .Append(contactIndex2)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641570))
            .Append(contactOption1)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641588))
            .Append(contactOption2)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641617))
            .Append(contactOption3)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641648))
            .Append(contactOption4)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641683))
            .Append(contactNote)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641727))
            .Append(contactFields)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641731))
            .Append(contactColumns)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641749))
            .Append(conditionText)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641778))
            .Append(conditions)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641818))
            .Append(emailOption1)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641851))
            .Append(emailOption2)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635740))
            .Append(emailOption3)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635769))
            .Append(emailOption4)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635794))
            .Append(messageFieldText)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635834))
            .Append(messageFields)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635842))
            .Append(messageOption1)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635881))
            .Append(messageOption2)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635892))
            .Append(messageSortIndex)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635926))
            .Append(messageOption3)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635954))
            .Append(logText1)
            .Append(delimiterToken)
            ' Written order does not follow capture order: logOption5 and logOption6 come right
            ' after logText1, and logOption1 to logOption3 come after logText3. Adding a field
            ' means adding its label, value and delimiter here as well as in both capture
            ' procedures.
            .Append(StringLookup.GetString(1323635993))
            .Append(logOption5)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636028))
            .Append(logOption6)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636061))
            .Append(logText2)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636092))
            .Append(logText3)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636124))
            .Append(logOption1)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636145))
            .Append(logOption2)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636180))
            .Append(logOption3)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636210))
            .Append(logText4)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636251))
            .Append(logOption4)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636261))
            .Append(logText5)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636291))
            .Append(logText6)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636334))
            .Append(logOption7)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636350))
            .Append(logOption8)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636379))
            .Append(logText7)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636391))
            .Append(logText8)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636420))
            .Append(scheduleText1)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636453))
            .Append(scheduleText2)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636485))
            .Append(scheduleText3)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636518))
            .Append(scheduleText4)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636546))
            .Append(scheduleText5)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636585))
            .Append(scheduleText6)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636605))
            .Append(scheduleOption1)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636612))
            .Append(scheduleOption2)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636655))
            .Append(scheduleOption3)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636662))
            .Append(scheduleOption4)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636697))
            .Append(scheduleOption5)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636734))
            .Append(scheduleOption6)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323634718))
            .Append(scheduleOption7)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323634751))
            .Append(scheduleNumbers)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323634755))
            .Append(scheduleNames)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323634774))
            ' No delimiter follows the last value, so the text ends with the schedule values
            ' themselves.
            .Append(scheduleValues)

        End With

        Return builder.ToString

    End Function

    ''' <summary>
    ''' Makes the same reads as CaptureSettings, but each value passes through Replace, which maps
    ''' one fixed lookup string to escapeToken. escapeToken must be set before this runs, and
    ''' GetSerializedSettings does that.
    ''' </summary>
    Private Sub CaptureEscapedSettings()

        On Error Resume Next

        '=============================================
        '
        '   GET SEND TO CONTACTS
        '
        '=============================================
        Dim keyParts As List(Of String)
        Dim key As String
        keyParts = New List(Of String)
        Dim builder As Text.StringBuilder
        builder = New Text.StringBuilder
        Dim contactItem As ListViewItem
        For Each contactItem In AppHost.Forms.MainForm.TabelaAssuntosEmail().Items

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            ' Replacement is done per value before the joining commas are added, so those commas
            ' are never replaced.
            builder.Append(contactItem.SubItems(0).Text.Replace(StringLookup.GetString(1323643028), escapeToken))

        Next
        sendToContacts = builder.ToString

        contactText = AppHost.Forms.MainForm.BoxCorpoEmail.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        contactIndex1 = AppHost.Forms.MainForm.ComboPrioridade.SelectedIndex.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        contactIndex2 = AppHost.Forms.MainForm.ComboPrivacidade.SelectedIndex.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        contactOption1 = AppHost.Forms.MainForm.CheckPedirReciboLeitura.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        contactOption2 = AppHost.Forms.MainForm.CheckPedirReciboEntrega.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        contactOption3 = AppHost.Forms.MainForm.CheckHTMLEmail.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        contactOption4 = AppHost.Forms.MainForm.CheckPlainTextVersion.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)


        contactNote = AppHost.Forms.MainForm.BoxCamposExtraHeader.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        '=============================================
        '
        '   GET CONTACT FIELDS
        '
        '=============================================
        Dim fieldItem As ListViewItem
        Dim contactField As KeyValueItem
        Dim fieldKey As String

        builder = New Text.StringBuilder

        For Each fieldItem In AppHost.Forms.MainForm.TabelaAnexos().Items

            keyParts = New List(Of String)

            keyParts.Add(fieldItem.SubItems(0).Text)
            keyParts.Add(fieldItem.SubItems(1).Text)

            fieldKey = ListHelpers.JoinAndHash(keyParts)

            If SharedState.Attachments.ContainsKey(fieldKey) = True Then

                contactField = SharedState.Attachments.Item(fieldKey)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(contactField.Key().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(contactField.Value().Replace(StringLookup.GetString(1323643028), escapeToken))

                contactField = Nothing

            End If

        Next

        contactFields = builder.ToString

        '=============================================
        '
        '   GET CONTACT COLUMNS
        '
        '=============================================
        Dim columnItem As ListViewItem
        Dim column As NameRecord

        builder = New Text.StringBuilder

        For Each columnItem In AppHost.Forms.MainForm.TabelaVarSubst().Items

            key = ListHelpers.EnsureDelimiters(columnItem.SubItems(0).Text)

            If SharedState.NameRecords.ContainsKey(ListHelpers.EnsureDelimiters(key)) = True Then

                column = SharedState.NameRecords.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(column.Name().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                If column.Repetition = NameRecord.Account.comRepeticoes Then
                    builder.Append(StringLookup.GetString(1323641374))
                Else
                    builder.Append(StringLookup.GetString(1323641365))
                End If

                builder.Append(",")

                builder.Append(column.Values().Replace(StringLookup.GetString(1323643028), escapeToken))

                column = Nothing

            End If

        Next

        contactColumns = builder.ToString

        conditionText = AppHost.Forms.MainForm.BoxDestinProcurar.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        '=============================================
        '
        '   GET CONDITIONS
        '
        '=============================================
        If AppHost.Forms.MainForm.BoxDestinProcurar.Text <> String.Empty Then

            builder = New Text.StringBuilder

            '   Running from Condition-->Condition string
            Dim condition As NamePair
            For Each key In SharedState.EmailsSalvos.Keys
                condition = SharedState.EmailsSalvos.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(condition.Key.Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(condition.Value.Replace(StringLookup.GetString(1323643028), escapeToken))

                condition = Nothing
            Next

        Else

            builder = New Text.StringBuilder

            '   Running from Condition string-->Variable string
            Dim listedCondition As NamePair
            Dim conditionItem As ListViewItem
            For Each conditionItem In AppHost.Forms.MainForm.TabelaEmailsPara.Items
                If SharedState.EmailsSalvos.ContainsKey(conditionItem.SubItems(0).Text) = True Then
                    listedCondition = SharedState.EmailsSalvos.Item(conditionItem.SubItems(0).Text)

                    If builder.Length > 0 Then
                        builder.Append(",")
                    End If

                    builder.Append(listedCondition.Key.Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedCondition.Value.Replace(StringLookup.GetString(1323643028), escapeToken))

                    listedCondition = Nothing

                End If
            Next

        End If

        conditions = builder.ToString

        '=============================================
        '
        '   GET EMAIL TAB
        '
        '=============================================
        emailOption1 = AppHost.Forms.MainForm.CheckParaCriarNomesSemNumeros.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        emailOption2 = AppHost.Forms.MainForm.CheckParaPorUserQdSemNome.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        emailOption3 = AppHost.Forms.MainForm.RadioParaEnviarATodos.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        emailOption4 = AppHost.Forms.MainForm.RadioParaEnviarASeleccionados.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        messageFieldText = AppHost.Forms.MainForm.BoxRemetProcurar.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        '=============================================
        '
        '   GET MESSAGE FIELDS
        '
        '=============================================
        If AppHost.Forms.MainForm.BoxRemetProcurar.Text <> String.Empty Then

            builder = New Text.StringBuilder

            '   Running from Message Field-->Message Field string
            Dim messageField As ProfileData
            For Each key In SharedState.Profiles.Keys
                messageField = SharedState.Profiles.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(messageField.FromAddress().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(messageField.FromName().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(messageField.SmtpServer().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(messageField.ReplyAddress().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(messageField.Password().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(messageField.UseSsl.ToString.Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(messageField.SmtpUser().Replace(StringLookup.GetString(1323643028), escapeToken))

                messageField = Nothing

            Next

        Else

            builder = New Text.StringBuilder

            '   Running from Message Field string-->Message Field string
            Dim listedMessageField As ProfileData
            Dim messageFieldItem As ListViewItem
            For Each messageFieldItem In AppHost.Forms.MainForm.TabelaRemetentes.Items
                key = ListHelpers.BuildDelimitedList(messageFieldItem.SubItems(0).Text, messageFieldItem.SubItems(1).Text, messageFieldItem.SubItems(2).Text, messageFieldItem.SubItems(3).Text)
                If SharedState.Profiles.ContainsKey(key) = True Then
                    listedMessageField = SharedState.Profiles.Item(key)

                    If builder.Length > 0 Then
                        builder.Append(",")
                    End If

                    builder.Append(listedMessageField.FromAddress().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedMessageField.FromName().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedMessageField.SmtpServer().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedMessageField.ReplyAddress().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedMessageField.Password().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedMessageField.UseSsl.ToString.Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedMessageField.SmtpUser().Replace(StringLookup.GetString(1323643028), escapeToken))

                    listedMessageField = Nothing

                End If
            Next

        End If

        messageFields = builder.ToString

        messageOption1 = AppHost.Forms.MainForm.RadioRemetUsarSelec.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        messageOption2 = AppHost.Forms.MainForm.RadioRemetUsarTodos.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        messageSortIndex = AppHost.Forms.MainForm.ComboRemetUsoAleatorio.SelectedIndex.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        messageOption3 = AppHost.Forms.MainForm.CheckPanelEnviarCC.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        '=============================================
        '
        '   GET LOG TAB
        '
        '=============================================

        logText1 = AppHost.Forms.MainForm.BoxBCCBulkNumEndEmailDe.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        logText2 = AppHost.Forms.MainForm.BoxBCCBulkNumEndEmailAte.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        logText3 = AppHost.Forms.MainForm.BoxBCCBulkParaComum.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        logOption1 = AppHost.Forms.MainForm.CheckPanelBccBulking.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        logOption2 = AppHost.Forms.MainForm.CheckBCCBulkMostrarBCCHeaders.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        logOption3 = AppHost.Forms.MainForm.CheckBCCBulkJuntarMesmoServ.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        logText4 = AppHost.Forms.MainForm.BoxEnviarCCEmails.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        logOption4 = AppHost.Forms.MainForm.CheckEnviarCCEmailsBCC.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        logOption5 = AppHost.Forms.MainForm.CheckPreverEnvioComBoldVars.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        logOption6 = AppHost.Forms.MainForm.CheckPreverEnvioVerOpcoes.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        logText5 = AppHost.Forms.MainForm.BoxOpEnvIntTempoDe.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        logText6 = AppHost.Forms.MainForm.BoxOpEnvIntTempoAte.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        logOption7 = AppHost.Forms.MainForm.CheckGravarRelatorios.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        logOption8 = AppHost.Forms.MainForm.CheckSom.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        logText7 = AppHost.Forms.MainForm.BoxGuardarRelatorios.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        logText8 = AppHost.Forms.MainForm.BoxRelatorio.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        scheduleText1 = AppHost.Forms.MainForm.LabEstatEndProcessadosVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleText2 = AppHost.Forms.MainForm.LabEstatEndAProcessarVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        scheduleText3 = AppHost.Forms.MainForm.LabEstatEmailsEnviadosVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleText4 = AppHost.Forms.MainForm.LabEstatEnvFalhaVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleText5 = AppHost.Forms.MainForm.LabEstatTempoDecorVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        scheduleText6 = AppHost.Forms.MainForm.LabEstatTempoRestVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        scheduleOption1 = AppHost.Forms.MainForm.CheckTipoValMax.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleOption2 = AppHost.Forms.MainForm.CheckTipoValMin.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleOption3 = AppHost.Forms.MainForm.CheckTipoValMed.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleOption4 = AppHost.Forms.MainForm.CheckTipoValUlt.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleOption5 = AppHost.Forms.MainForm.CheckPontosGraficoLinhas.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleOption6 = AppHost.Forms.MainForm.CheckAutoActGraficoLinhas.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        scheduleOption7 = AppHost.Forms.MainForm.CheckAutoActGraficoQueijo.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        builder = New Text.StringBuilder

        Dim numberList As New List(Of Double)
        numberList = AppHost.Forms.MainForm.GetValues()
        Dim numberItem As Double
        For Each numberItem In numberList

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(numberItem.ToString.Replace(StringLookup.GetString(1323643028), escapeToken))

        Next

        scheduleNumbers = builder.ToString

        builder = New Text.StringBuilder

        Dim nameList As New List(Of String)
        nameList = AppHost.Forms.MainForm.GetLabels()
        Dim nameItem As String
        For Each nameItem In nameList

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(nameItem.ToString.Replace(StringLookup.GetString(1323643028), escapeToken))

        Next

        scheduleNames = builder.ToString

        builder = New Text.StringBuilder

        Dim valueArray = AppHost.Forms.MainForm.GetDataValues()
        Dim valueItem As Double
        For Each valueItem In valueArray

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(valueItem.ToString.Replace(StringLookup.GetString(1323643028), escapeToken))

        Next

        scheduleValues = builder.ToString

    End Sub


    Friend Function GetSerializedSettings() As String

        On Error Resume Next

        Dim settingsText As String
        Dim excludedCodes(4) As Integer

        ' The raw capture comes first so the escape mark can be picked from characters that are
        ' absent from the unescaped values.
        CaptureSettings()

        ' This first build is unescaped. The module fields still hold the escape and delimiter
        ' marks from any earlier call, so those old marks are part of the text being measured too.
        settingsText = BuildSettingsString()

        excludedCodes(0) = 10
        excludedCodes(1) = 13
        excludedCodes(2) = 44
        excludedCodes(3) = 39
        excludedCodes(4) = 61

        ' Picks an escape mark from characters 32 to 255 that occurs nowhere in the raw text just
        ' built. Codes 10, 13, 44, 39 and 61 are excluded: line feed, carriage return, comma,
        ' apostrophe and equals sign. Commas join list items, "=" follows each header label and an
        ' apostrophe closes a log entry, so the mark can never be mistaken for one of them.
        escapeToken = SuffixGenerator.GenerateUniqueSuffix(settingsText, 32, 255, String.Empty, excludedCodes)

        ' Reads every control again rather than reusing the values from CaptureSettings. Both
        ' capture procedures must read the same controls in the same way, or the measured text and
        ' the written text will differ.
        CaptureEscapedSettings()

        settingsText = BuildSettingsString()

        excludedCodes(0) = 10
        excludedCodes(1) = 13
        excludedCodes(2) = 44
        excludedCodes(3) = 39
        excludedCodes(4) = 61

        ' The delimiter is chosen only after escaping and is measured against the escaped text. So
        ' it occurs in no value and is not the escape mark, which the header of that text already
        ' holds.
        delimiterToken = SuffixGenerator.GenerateUniqueSuffix(settingsText, 32, 255, String.Empty, excludedCodes)

        ' Only this third build uses the new delimiter. The two earlier builds only show which
        ' characters are already in use.
        settingsText = BuildSettingsString()

        Return settingsText

    End Function


    ''' <summary>
    ''' Builds one log entry from four labelled parts joined by commas, closed by an apostrophe and
    ''' the same closing string as the settings header. No escape or delimiter marks are chosen
    ''' here.
    ''' </summary>
    Friend Function FormatLogEntry(ByVal entryType As Integer, ByVal details As String, ByVal information As String) As String

        On Error Resume Next

        Dim builder As New Text.StringBuilder()
        With builder
            .Append(StringLookup.GetString(1323634827))
            .Append(ResourceStrings.ProgramName)
            .Append(",")
            .Append(StringLookup.GetString(1323634821))
            ' Pads the type to at least two digits: 5 gives "05", 12 stays "12", and 123 stays
            ' "123" because PadLeft never truncates.
            .Append(entryType.ToString.PadLeft(2, "0"c))
            .Append(",")
            .Append(StringLookup.GetString(1323634858))
            ' Here the fixed lookup string is removed from details and information rather than
            ' escaped, so it cannot be recovered from the entry.
            .Append(details.Replace(StringLookup.GetString(1323643028), String.Empty))
            .Append(",")
            .Append(StringLookup.GetString(1323634875))
            .Append(information.Replace(StringLookup.GetString(1323643028), String.Empty))
            .Append("'"c)
            .Append(StringLookup.GetString(1323641411))
        End With

        Return builder.ToString

    End Function


    ''' <summary>
    ''' Returns True when the parsed index fits the list and was assigned. Returns False when it is
    ''' too large, leaving the current selection unchanged.
    ''' </summary>
    Friend Function SetComboFromText(ByVal target As ComboBox, ByVal value As String) As Boolean

        On Error Resume Next

        Dim index As Integer
        index = IntParser.ToInteger(value)

        With target
            ' Only the upper bound is checked. An index of -1 passes and clears the selection, and
            ' with an empty list -1 is the only value that passes.
            If index <= target.Items.Count - 1 Then
                target.SelectedIndex = index
                Return True
            Else
                Return False
            End If
        End With

    End Function

    ''' <summary>
    ''' Returns True when the box was set from the text, False when the text was not one of the
    ''' accepted forms.
    ''' </summary>
    Friend Function SetCheckFromText(ByVal target As CheckBox, ByVal value As String) As Boolean

        On Error Resume Next

        ' The value is lower-cased before it is compared with two fixed lookup strings. Anything
        ' else returns False and leaves the box unchanged.
        If value.ToLower <> StringLookup.GetString(1323634892) AndAlso value.ToLower <> StringLookup.GetString(1323634907) Then
            Return False
        End If

        Dim isChecked As Boolean
        ' Conversion happens only after that check, so ToBoolean only ever receives one of the two
        ' accepted forms, in any letter case.
        isChecked = IntParser.ToBoolean(value)

        With target
            If isChecked = True Then
                target.Checked = True
            Else
                target.Checked = False
            End If
        End With

        Return True

    End Function

End Module
