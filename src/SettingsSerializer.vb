''' <summary>
''' Gathers the session settings from the main window into one delimited text, builds log entries
''' and restores controls from saved text. All state lives in module fields, so overlapping calls
''' would overwrite each other's values.
''' </summary>
Module SettingsSerializer

    ''' <summary>
    ''' These fields are filled by CaptureSettings or CaptureEscapedSettings and read by
    ''' BuildSettingsString. They keep their values between calls until overwritten.
    ''' </summary>
    Dim subjects As String
    Dim bodyText As String
    Dim priorityIndex As String
    Dim privacyIndex As String
    Dim readReceipt As String
    Dim deliveryReceipt As String
    Dim htmlEmail As String
    Dim plainTextVersion As String
    Dim extraHeaders As String
    Dim attachments As String
    Dim substitutionVariables As String
    Dim recipientSearch As String
    Dim recipients As String
    Dim namesWithoutDigits As String
    Dim userNameIfNoName As String
    Dim sendToAll As String
    Dim sendToSelected As String
    Dim senderSearch As String
    Dim senders As String
    Dim useSelectedSenders As String
    Dim useAllSenders As String
    Dim randomSenderUseIndex As String
    Dim sendCc As String
    Dim bccCountFrom As String
    Dim bccCountTo As String
    Dim bccCommonTo As String
    Dim bccBulking As String
    Dim showBccHeaders As String
    Dim joinSameServer As String
    Dim ccAddresses As String
    Dim ccAsBcc As String
    Dim previewBoldVariables As String
    Dim previewShowOptions As String
    Dim intervalFrom As String
    Dim intervalTo As String
    Dim saveReports As String
    Dim soundAtEnd As String
    Dim reportsFolder As String
    Dim timeRemaining As String
    Dim reportText As String
    Dim addressesProcessed As String
    Dim addressesToProcess As String
    Dim emailsSent As String
    Dim failedSends As String
    Dim timeElapsed As String
    Dim showMaximum As String
    Dim showMinimum As String
    Dim showMean As String
    Dim showLast As String
    Dim showLinePoints As String
    Dim autoUpdateLineChart As String
    Dim autoUpdatePieChart As String
    Dim lineChartValues As String
    Dim lineChartLabels As String
    Dim pieChartValues As String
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
        '   GET SUBJECTS
        '
        '=============================================
        Dim keyParts As List(Of String)
        Dim key As String
        keyParts = New List(Of String)
        Dim builder As Text.StringBuilder
        builder = New Text.StringBuilder
        Dim subjectItem As ListViewItem
        ' Only the first column of each row is kept. With no rows the value is an empty string.
        For Each subjectItem In AppHost.Forms.MainForm.TabelaAssuntosEmail().Items

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(subjectItem.SubItems(0).Text)

        Next
        subjects = builder.ToString

        bodyText = AppHost.Forms.MainForm.BoxCorpoEmail.Text
        ' SelectedIndex is -1 when nothing is selected, so "-1" is stored in that case.
        priorityIndex = AppHost.Forms.MainForm.ComboPrioridade.SelectedIndex.ToString
        privacyIndex = AppHost.Forms.MainForm.ComboPrivacidade.SelectedIndex.ToString

        ' Boolean.ToString writes "True" or "False".
        readReceipt = AppHost.Forms.MainForm.CheckPedirReciboLeitura.Checked.ToString
        deliveryReceipt = AppHost.Forms.MainForm.CheckPedirReciboEntrega.Checked.ToString
        htmlEmail = AppHost.Forms.MainForm.CheckHTMLEmail.Checked.ToString
        plainTextVersion = AppHost.Forms.MainForm.CheckPlainTextVersion.Checked.ToString


        extraHeaders = AppHost.Forms.MainForm.BoxCamposExtraHeader.Text

        '=============================================
        '
        '   GET ATTACHMENTS
        '
        '=============================================
        Dim attachmentItem As ListViewItem
        Dim attachment As KeyValueItem
        Dim attachmentKey As String

        builder = New Text.StringBuilder

        For Each attachmentItem In AppHost.Forms.MainForm.TabelaAnexos().Items

            keyParts = New List(Of String)

            keyParts.Add(attachmentItem.SubItems(0).Text)
            keyParts.Add(attachmentItem.SubItems(1).Text)

            ' Rows are matched by a hash of their first two columns, so a row is written only if
            ' SharedState.Attachments holds that exact pair. Each match adds key and value as two
            ' items.
            attachmentKey = ListHelpers.JoinAndHash(keyParts)

            If SharedState.Attachments.ContainsKey(attachmentKey) = True Then

                attachment = SharedState.Attachments.Item(attachmentKey)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(attachment.Key())

                builder.Append(",")

                builder.Append(attachment.Value())

                attachment = Nothing

            End If

        Next

        attachments = builder.ToString

        '=============================================
        '
        '   GET SUBSTITUTION VARIABLES
        '
        '=============================================
        Dim variableItem As ListViewItem
        Dim variable As NameRecord

        builder = New Text.StringBuilder

        For Each variableItem In AppHost.Forms.MainForm.TabelaVarSubst().Items

            ' Each matching variable adds three items: the name, one of two fixed lookup strings
            ' depending on whether Repetition is Account.comRepeticoes, and the values.
            key = ListHelpers.EnsureDelimiters(variableItem.SubItems(0).Text)

            If SharedState.NameRecords.ContainsKey(ListHelpers.EnsureDelimiters(key)) = True Then

                variable = SharedState.NameRecords.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(variable.Name())

                builder.Append(",")

                If variable.Repetition = NameRecord.Account.comRepeticoes Then
                    builder.Append(StringLookup.GetString(1323641374))
                Else
                    builder.Append(StringLookup.GetString(1323641365))
                End If

                builder.Append(",")

                builder.Append(variable.Values())

                variable = Nothing

            End If

        Next

        substitutionVariables = builder.ToString

        recipientSearch = AppHost.Forms.MainForm.BoxDestinProcurar.Text

        '=============================================
        '
        '   GET RECIPIENTS
        '
        '=============================================
        If AppHost.Forms.MainForm.BoxDestinProcurar.Text <> String.Empty Then

            ' When recipient search text is present, every entry of SharedState.EmailsSalvos is
            ' written in dictionary enumeration order and the list view is ignored. Each entry adds
            ' two comma-separated items, key then value.
            builder = New Text.StringBuilder

            '   Running over all saved recipients
            Dim recipient As NamePair
            For Each key In SharedState.EmailsSalvos.Keys
                recipient = SharedState.EmailsSalvos.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(recipient.Key)

                builder.Append(",")

                builder.Append(recipient.Value)

                recipient = Nothing
            Next

        Else

            ' When recipient search text is empty, only list rows whose first column is a key of
            ' SharedState.EmailsSalvos are written, in list order. Rows without a match are skipped without
            ' notice.
            builder = New Text.StringBuilder

            '   Running over the listed recipients
            Dim listedRecipient As NamePair
            Dim recipientItem As ListViewItem
            For Each recipientItem In AppHost.Forms.MainForm.TabelaEmailsPara.Items
                If SharedState.EmailsSalvos.ContainsKey(recipientItem.SubItems(0).Text) = True Then
                    listedRecipient = SharedState.EmailsSalvos.Item(recipientItem.SubItems(0).Text)

                    If builder.Length > 0 Then
                        builder.Append(",")
                    End If

                    builder.Append(listedRecipient.Key)

                    builder.Append(",")

                    builder.Append(listedRecipient.Value)

                    listedRecipient = Nothing

                End If
            Next

        End If

        recipients = builder.ToString

        '=============================================
        '
        '   GET RECIPIENT OPTIONS
        '
        '=============================================
        namesWithoutDigits = AppHost.Forms.MainForm.CheckParaCriarNomesSemNumeros.Checked.ToString
        userNameIfNoName = AppHost.Forms.MainForm.CheckParaPorUserQdSemNome.Checked.ToString
        sendToAll = AppHost.Forms.MainForm.RadioParaEnviarATodos.Checked.ToString
        sendToSelected = AppHost.Forms.MainForm.RadioParaEnviarASeleccionados.Checked.ToString

        senderSearch = AppHost.Forms.MainForm.BoxRemetProcurar.Text

        '=============================================
        '
        '   GET SENDERS
        '
        '=============================================
        If AppHost.Forms.MainForm.BoxRemetProcurar.Text <> String.Empty Then

            ' Same split as for recipients: non-empty sender search text takes all of
            ' SharedState.Profiles, otherwise only matching list rows. Each entry adds seven items:
            ' FromAddress, FromName, SmtpServer, ReplyAddress, Password, UseSsl and SmtpUser.
            builder = New Text.StringBuilder

            '   Running over all senders
            Dim sender As ProfileData
            For Each key In SharedState.Profiles.Keys
                sender = SharedState.Profiles.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(sender.FromAddress())

                builder.Append(",")

                builder.Append(sender.FromName())

                builder.Append(",")

                builder.Append(sender.SmtpServer())

                builder.Append(",")

                builder.Append(sender.ReplyAddress())

                builder.Append(",")

                builder.Append(sender.Password())

                builder.Append(",")

                builder.Append(sender.UseSsl.ToString)

                builder.Append(",")

                builder.Append(sender.SmtpUser())

                sender = Nothing

            Next

        Else

            builder = New Text.StringBuilder

            '   Running over the listed senders
            Dim listedSender As ProfileData
            Dim senderItem As ListViewItem
            For Each senderItem In AppHost.Forms.MainForm.TabelaRemetentes.Items
                ' The lookup key is built from the first four columns of the row. A row whose
                ' columns do not form a key of SharedState.Profiles is left out.
                key = ListHelpers.BuildProfileKey(senderItem.SubItems(0).Text, senderItem.SubItems(1).Text, senderItem.SubItems(2).Text, senderItem.SubItems(3).Text)
                If SharedState.Profiles.ContainsKey(key) = True Then
                    listedSender = SharedState.Profiles.Item(key)

                    If builder.Length > 0 Then
                        builder.Append(",")
                    End If

                    builder.Append(listedSender.FromAddress())

                    builder.Append(",")

                    builder.Append(listedSender.FromName())

                    builder.Append(",")

                    builder.Append(listedSender.SmtpServer())

                    builder.Append(",")

                    builder.Append(listedSender.ReplyAddress())

                    builder.Append(",")

                    builder.Append(listedSender.Password())

                    builder.Append(",")

                    builder.Append(listedSender.UseSsl.ToString)

                    builder.Append(",")

                    builder.Append(listedSender.SmtpUser())

                    listedSender = Nothing

                End If
            Next

        End If

        senders = builder.ToString

        useSelectedSenders = AppHost.Forms.MainForm.RadioRemetUsarSelec.Checked.ToString
        useAllSenders = AppHost.Forms.MainForm.RadioRemetUsarTodos.Checked.ToString

        randomSenderUseIndex = AppHost.Forms.MainForm.ComboRemetUsoAleatorio.SelectedIndex.ToString

        sendCc = AppHost.Forms.MainForm.CheckPanelEnviarCC.Checked.ToString

        '=============================================
        '
        '   GET SENDING OPTIONS, STATISTICS AND CHARTS
        '
        '=============================================

        bccCountFrom = AppHost.Forms.MainForm.BoxBCCBulkNumEndEmailDe.Text
        bccCountTo = AppHost.Forms.MainForm.BoxBCCBulkNumEndEmailAte.Text
        bccCommonTo = AppHost.Forms.MainForm.BoxBCCBulkParaComum.Text

        bccBulking = AppHost.Forms.MainForm.CheckPanelBccBulking.Checked.ToString
        showBccHeaders = AppHost.Forms.MainForm.CheckBCCBulkMostrarBCCHeaders.Checked.ToString
        joinSameServer = AppHost.Forms.MainForm.CheckBCCBulkJuntarMesmoServ.Checked.ToString

        ccAddresses = AppHost.Forms.MainForm.BoxEnviarCCEmails.Text

        ccAsBcc = AppHost.Forms.MainForm.CheckEnviarCCEmailsBCC.Checked.ToString
        previewBoldVariables = AppHost.Forms.MainForm.CheckPreverEnvioComBoldVars.Checked.ToString
        previewShowOptions = AppHost.Forms.MainForm.CheckPreverEnvioVerOpcoes.Checked.ToString

        intervalFrom = AppHost.Forms.MainForm.BoxOpEnvIntTempoDe.Text
        intervalTo = AppHost.Forms.MainForm.BoxOpEnvIntTempoAte.Text

        saveReports = AppHost.Forms.MainForm.CheckGravarRelatorios.Checked.ToString
        soundAtEnd = AppHost.Forms.MainForm.CheckSom.Checked.ToString

        reportsFolder = AppHost.Forms.MainForm.BoxGuardarRelatorios.Text
        reportText = AppHost.Forms.MainForm.BoxRelatorio.Text

        addressesProcessed = AppHost.Forms.MainForm.LabEstatEndProcessadosVal.Text
        addressesToProcess = AppHost.Forms.MainForm.LabEstatEndAProcessarVal.Text

        emailsSent = AppHost.Forms.MainForm.LabEstatEmailsEnviadosVal.Text
        failedSends = AppHost.Forms.MainForm.LabEstatEnvFalhaVal.Text
        timeElapsed = AppHost.Forms.MainForm.LabEstatTempoDecorVal.Text

        timeRemaining = AppHost.Forms.MainForm.LabEstatTempoRestVal.Text

        showMaximum = AppHost.Forms.MainForm.CheckTipoValMax.Checked.ToString
        showMinimum = AppHost.Forms.MainForm.CheckTipoValMin.Checked.ToString
        showMean = AppHost.Forms.MainForm.CheckTipoValMed.Checked.ToString
        showLast = AppHost.Forms.MainForm.CheckTipoValUlt.Checked.ToString
        showLinePoints = AppHost.Forms.MainForm.CheckPontosGraficoLinhas.Checked.ToString
        autoUpdateLineChart = AppHost.Forms.MainForm.CheckAutoActGraficoLinhas.Checked.ToString
        autoUpdatePieChart = AppHost.Forms.MainForm.CheckAutoActGraficoQueijo.Checked.ToString

        ' Each of the three chart lists becomes one comma-joined value, and an empty list gives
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

        lineChartValues = builder.ToString

        builder = New Text.StringBuilder

        Dim nameList As New List(Of String)
        nameList = AppHost.Forms.MainForm.GetLabels()
        Dim nameItem As String
        For Each nameItem In nameList

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(nameItem)

        Next

        lineChartLabels = builder.ToString

        builder = New Text.StringBuilder

        Dim valueArray = AppHost.Forms.MainForm.GetDataValues()
        Dim valueItem As Double
        For Each valueItem In valueArray

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(valueItem.ToString)

        Next

        pieChartValues = builder.ToString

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
            .Append(subjects)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641518))
            .Append(bodyText)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641523))
            .Append(priorityIndex)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641562))
            .Append(privacyIndex)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641570))
            .Append(readReceipt)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641588))
            .Append(deliveryReceipt)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641617))
            .Append(htmlEmail)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641648))
            .Append(plainTextVersion)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641683))
            .Append(extraHeaders)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641727))
            .Append(attachments)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641731))
            .Append(substitutionVariables)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641749))
            .Append(recipientSearch)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641778))
            .Append(recipients)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641818))
            .Append(namesWithoutDigits)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323641851))
            .Append(userNameIfNoName)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635740))
            .Append(sendToAll)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635769))
            .Append(sendToSelected)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635794))
            .Append(senderSearch)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635834))
            .Append(senders)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635842))
            .Append(useSelectedSenders)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635881))
            .Append(useAllSenders)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635892))
            .Append(randomSenderUseIndex)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635926))
            .Append(sendCc)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323635954))
            .Append(bccCountFrom)
            .Append(delimiterToken)
            ' Written order does not follow capture order: previewBoldVariables and
            ' previewShowOptions come right after bccCountFrom, and bccBulking to joinSameServer come
            ' after bccCommonTo. Adding a field means adding its label, value and delimiter here as
            ' well as in both capture procedures.
            .Append(StringLookup.GetString(1323635993))
            .Append(previewBoldVariables)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636028))
            .Append(previewShowOptions)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636061))
            .Append(bccCountTo)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636092))
            .Append(bccCommonTo)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636124))
            .Append(bccBulking)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636145))
            .Append(showBccHeaders)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636180))
            .Append(joinSameServer)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636210))
            .Append(ccAddresses)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636251))
            .Append(ccAsBcc)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636261))
            .Append(intervalFrom)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636291))
            .Append(intervalTo)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636334))
            .Append(saveReports)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636350))
            .Append(soundAtEnd)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636379))
            .Append(reportsFolder)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636391))
            .Append(reportText)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636420))
            .Append(addressesProcessed)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636453))
            .Append(addressesToProcess)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636485))
            .Append(emailsSent)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636518))
            .Append(failedSends)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636546))
            .Append(timeElapsed)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636585))
            .Append(timeRemaining)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636605))
            .Append(showMaximum)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636612))
            .Append(showMinimum)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636655))
            .Append(showMean)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636662))
            .Append(showLast)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636697))
            .Append(showLinePoints)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323636734))
            .Append(autoUpdateLineChart)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323634718))
            .Append(autoUpdatePieChart)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323634751))
            .Append(lineChartValues)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323634755))
            .Append(lineChartLabels)
            .Append(delimiterToken)
            .Append(StringLookup.GetString(1323634774))
            ' No delimiter follows the last value, so the text ends with the pie chart values
            ' themselves.
            .Append(pieChartValues)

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
        '   GET SUBJECTS
        '
        '=============================================
        Dim keyParts As List(Of String)
        Dim key As String
        keyParts = New List(Of String)
        Dim builder As Text.StringBuilder
        builder = New Text.StringBuilder
        Dim subjectItem As ListViewItem
        For Each subjectItem In AppHost.Forms.MainForm.TabelaAssuntosEmail().Items

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            ' Replacement is done per value before the joining commas are added, so those commas
            ' are never replaced.
            builder.Append(subjectItem.SubItems(0).Text.Replace(StringLookup.GetString(1323643028), escapeToken))

        Next
        subjects = builder.ToString

        bodyText = AppHost.Forms.MainForm.BoxCorpoEmail.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        priorityIndex = AppHost.Forms.MainForm.ComboPrioridade.SelectedIndex.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        privacyIndex = AppHost.Forms.MainForm.ComboPrivacidade.SelectedIndex.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        readReceipt = AppHost.Forms.MainForm.CheckPedirReciboLeitura.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        deliveryReceipt = AppHost.Forms.MainForm.CheckPedirReciboEntrega.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        htmlEmail = AppHost.Forms.MainForm.CheckHTMLEmail.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        plainTextVersion = AppHost.Forms.MainForm.CheckPlainTextVersion.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)


        extraHeaders = AppHost.Forms.MainForm.BoxCamposExtraHeader.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        '=============================================
        '
        '   GET ATTACHMENTS
        '
        '=============================================
        Dim attachmentItem As ListViewItem
        Dim attachment As KeyValueItem
        Dim attachmentKey As String

        builder = New Text.StringBuilder

        For Each attachmentItem In AppHost.Forms.MainForm.TabelaAnexos().Items

            keyParts = New List(Of String)

            keyParts.Add(attachmentItem.SubItems(0).Text)
            keyParts.Add(attachmentItem.SubItems(1).Text)

            attachmentKey = ListHelpers.JoinAndHash(keyParts)

            If SharedState.Attachments.ContainsKey(attachmentKey) = True Then

                attachment = SharedState.Attachments.Item(attachmentKey)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(attachment.Key().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(attachment.Value().Replace(StringLookup.GetString(1323643028), escapeToken))

                attachment = Nothing

            End If

        Next

        attachments = builder.ToString

        '=============================================
        '
        '   GET SUBSTITUTION VARIABLES
        '
        '=============================================
        Dim variableItem As ListViewItem
        Dim variable As NameRecord

        builder = New Text.StringBuilder

        For Each variableItem In AppHost.Forms.MainForm.TabelaVarSubst().Items

            key = ListHelpers.EnsureDelimiters(variableItem.SubItems(0).Text)

            If SharedState.NameRecords.ContainsKey(ListHelpers.EnsureDelimiters(key)) = True Then

                variable = SharedState.NameRecords.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(variable.Name().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                If variable.Repetition = NameRecord.Account.comRepeticoes Then
                    builder.Append(StringLookup.GetString(1323641374))
                Else
                    builder.Append(StringLookup.GetString(1323641365))
                End If

                builder.Append(",")

                builder.Append(variable.Values().Replace(StringLookup.GetString(1323643028), escapeToken))

                variable = Nothing

            End If

        Next

        substitutionVariables = builder.ToString

        recipientSearch = AppHost.Forms.MainForm.BoxDestinProcurar.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        '=============================================
        '
        '   GET RECIPIENTS
        '
        '=============================================
        If AppHost.Forms.MainForm.BoxDestinProcurar.Text <> String.Empty Then

            builder = New Text.StringBuilder

            '   Running over all saved recipients
            Dim recipient As NamePair
            For Each key In SharedState.EmailsSalvos.Keys
                recipient = SharedState.EmailsSalvos.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(recipient.Key.Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(recipient.Value.Replace(StringLookup.GetString(1323643028), escapeToken))

                recipient = Nothing
            Next

        Else

            builder = New Text.StringBuilder

            '   Running over the listed recipients
            Dim listedRecipient As NamePair
            Dim recipientItem As ListViewItem
            For Each recipientItem In AppHost.Forms.MainForm.TabelaEmailsPara.Items
                If SharedState.EmailsSalvos.ContainsKey(recipientItem.SubItems(0).Text) = True Then
                    listedRecipient = SharedState.EmailsSalvos.Item(recipientItem.SubItems(0).Text)

                    If builder.Length > 0 Then
                        builder.Append(",")
                    End If

                    builder.Append(listedRecipient.Key.Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedRecipient.Value.Replace(StringLookup.GetString(1323643028), escapeToken))

                    listedRecipient = Nothing

                End If
            Next

        End If

        recipients = builder.ToString

        '=============================================
        '
        '   GET RECIPIENT OPTIONS
        '
        '=============================================
        namesWithoutDigits = AppHost.Forms.MainForm.CheckParaCriarNomesSemNumeros.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        userNameIfNoName = AppHost.Forms.MainForm.CheckParaPorUserQdSemNome.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        sendToAll = AppHost.Forms.MainForm.RadioParaEnviarATodos.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        sendToSelected = AppHost.Forms.MainForm.RadioParaEnviarASeleccionados.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        senderSearch = AppHost.Forms.MainForm.BoxRemetProcurar.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        '=============================================
        '
        '   GET SENDERS
        '
        '=============================================
        If AppHost.Forms.MainForm.BoxRemetProcurar.Text <> String.Empty Then

            builder = New Text.StringBuilder

            '   Running over all senders
            Dim sender As ProfileData
            For Each key In SharedState.Profiles.Keys
                sender = SharedState.Profiles.Item(key)

                If builder.Length > 0 Then
                    builder.Append(",")
                End If

                builder.Append(sender.FromAddress().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(sender.FromName().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(sender.SmtpServer().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(sender.ReplyAddress().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(sender.Password().Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(sender.UseSsl.ToString.Replace(StringLookup.GetString(1323643028), escapeToken))

                builder.Append(",")

                builder.Append(sender.SmtpUser().Replace(StringLookup.GetString(1323643028), escapeToken))

                sender = Nothing

            Next

        Else

            builder = New Text.StringBuilder

            '   Running over the listed senders
            Dim listedSender As ProfileData
            Dim senderItem As ListViewItem
            For Each senderItem In AppHost.Forms.MainForm.TabelaRemetentes.Items
                key = ListHelpers.BuildProfileKey(senderItem.SubItems(0).Text, senderItem.SubItems(1).Text, senderItem.SubItems(2).Text, senderItem.SubItems(3).Text)
                If SharedState.Profiles.ContainsKey(key) = True Then
                    listedSender = SharedState.Profiles.Item(key)

                    If builder.Length > 0 Then
                        builder.Append(",")
                    End If

                    builder.Append(listedSender.FromAddress().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedSender.FromName().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedSender.SmtpServer().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedSender.ReplyAddress().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedSender.Password().Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedSender.UseSsl.ToString.Replace(StringLookup.GetString(1323643028), escapeToken))

                    builder.Append(",")

                    builder.Append(listedSender.SmtpUser().Replace(StringLookup.GetString(1323643028), escapeToken))

                    listedSender = Nothing

                End If
            Next

        End If

        senders = builder.ToString

        useSelectedSenders = AppHost.Forms.MainForm.RadioRemetUsarSelec.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        useAllSenders = AppHost.Forms.MainForm.RadioRemetUsarTodos.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        randomSenderUseIndex = AppHost.Forms.MainForm.ComboRemetUsoAleatorio.SelectedIndex.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        sendCc = AppHost.Forms.MainForm.CheckPanelEnviarCC.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        '=============================================
        '
        '   GET SENDING OPTIONS, STATISTICS AND CHARTS
        '
        '=============================================

        bccCountFrom = AppHost.Forms.MainForm.BoxBCCBulkNumEndEmailDe.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        bccCountTo = AppHost.Forms.MainForm.BoxBCCBulkNumEndEmailAte.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        bccCommonTo = AppHost.Forms.MainForm.BoxBCCBulkParaComum.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        bccBulking = AppHost.Forms.MainForm.CheckPanelBccBulking.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        showBccHeaders = AppHost.Forms.MainForm.CheckBCCBulkMostrarBCCHeaders.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        joinSameServer = AppHost.Forms.MainForm.CheckBCCBulkJuntarMesmoServ.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        ccAddresses = AppHost.Forms.MainForm.BoxEnviarCCEmails.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        ccAsBcc = AppHost.Forms.MainForm.CheckEnviarCCEmailsBCC.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        previewBoldVariables = AppHost.Forms.MainForm.CheckPreverEnvioComBoldVars.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        previewShowOptions = AppHost.Forms.MainForm.CheckPreverEnvioVerOpcoes.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        intervalFrom = AppHost.Forms.MainForm.BoxOpEnvIntTempoDe.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        intervalTo = AppHost.Forms.MainForm.BoxOpEnvIntTempoAte.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        saveReports = AppHost.Forms.MainForm.CheckGravarRelatorios.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        soundAtEnd = AppHost.Forms.MainForm.CheckSom.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

        reportsFolder = AppHost.Forms.MainForm.BoxGuardarRelatorios.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        reportText = AppHost.Forms.MainForm.BoxRelatorio.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        addressesProcessed = AppHost.Forms.MainForm.LabEstatEndProcessadosVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        addressesToProcess = AppHost.Forms.MainForm.LabEstatEndAProcessarVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        emailsSent = AppHost.Forms.MainForm.LabEstatEmailsEnviadosVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        failedSends = AppHost.Forms.MainForm.LabEstatEnvFalhaVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)
        timeElapsed = AppHost.Forms.MainForm.LabEstatTempoDecorVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        timeRemaining = AppHost.Forms.MainForm.LabEstatTempoRestVal.Text.Replace(StringLookup.GetString(1323643028), escapeToken)

        showMaximum = AppHost.Forms.MainForm.CheckTipoValMax.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        showMinimum = AppHost.Forms.MainForm.CheckTipoValMin.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        showMean = AppHost.Forms.MainForm.CheckTipoValMed.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        showLast = AppHost.Forms.MainForm.CheckTipoValUlt.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        showLinePoints = AppHost.Forms.MainForm.CheckPontosGraficoLinhas.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        autoUpdateLineChart = AppHost.Forms.MainForm.CheckAutoActGraficoLinhas.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)
        autoUpdatePieChart = AppHost.Forms.MainForm.CheckAutoActGraficoQueijo.Checked.ToString.Replace(StringLookup.GetString(1323643028), escapeToken)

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

        lineChartValues = builder.ToString

        builder = New Text.StringBuilder

        Dim nameList As New List(Of String)
        nameList = AppHost.Forms.MainForm.GetLabels()
        Dim nameItem As String
        For Each nameItem In nameList

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(nameItem.Replace(StringLookup.GetString(1323643028), escapeToken))

        Next

        lineChartLabels = builder.ToString

        builder = New Text.StringBuilder

        Dim valueArray = AppHost.Forms.MainForm.GetDataValues()
        Dim valueItem As Double
        For Each valueItem In valueArray

            If builder.Length > 0 Then
                builder.Append(",")
            End If

            builder.Append(valueItem.ToString.Replace(StringLookup.GetString(1323643028), escapeToken))

        Next

        pieChartValues = builder.ToString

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
