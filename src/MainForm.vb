Partial Friend NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Sets every caption on this form and its dialogs from ResourceStrings, then redraws both
    ''' charts so their titles and labels use the same strings. It can run again after a language
    ''' change: combo lists are cleared before refilling, list headers are overwritten rather than
    ''' added, and the charts are rebuilt.
    ''' </summary>
    Private Sub ApplyLocalizedText()
        ' Resume Next means a failing assignment, such as a missing string index or a control not
        ' yet created, leaves that caption unchanged and the next line still runs, so one bad
        ' entry never stops the rest of the captions.
        On Error Resume Next
        UpdateTitle()
        FichToolStripMenuItem.Text = ResourceStrings.Strings(23)
        NovaSessaoToolStripMenuItem.Text = ResourceStrings.Strings(24)
        AbrirSessaoToolStripMenuItem.Text = ResourceStrings.Strings(25)
        GuardarSessaoToolStripMenuItem.Text = ResourceStrings.Strings(26)
        GuardarSessaoComoToolStripMenuItem.Text = ResourceStrings.Strings(27)
        GuardarDocumentoToolStripMenuItem.Text = ResourceStrings.Strings(28)
        MinimTrayToolStripMenuItem.Text = ResourceStrings.Strings(29)
        SairToolStripMenuItem.Text = ResourceStrings.Strings(30)
        EditarToolStripMenuItem.Text = ResourceStrings.Strings(31)
        CortarToolStripMenuItem.Text = ResourceStrings.Strings(32)
        CopiarToolStripMenuItem.Text = ResourceStrings.Strings(33)
        ColarToolStripMenuItem.Text = ResourceStrings.Strings(34)
        ApagarToolStripMenuItem.Text = ResourceStrings.Strings(35)
        SelecTudoToolStripMenuItem.Text = ResourceStrings.Strings(36)
        LocalizarToolStripMenuItem.Text = ResourceStrings.Strings(37)
        VerToolStripMenuItem.Text = ResourceStrings.Strings(38)
        AumentarToolStripMenuItem.Text = ResourceStrings.Strings(39)
        DiminuirToolStripMenuItem.Text = ResourceStrings.Strings(40)
        ChangeLanguageToolStripMenuItem.Text = ResourceStrings.Strings(41)
        EnviarEmailsToolStripMenuItem.Text = ResourceStrings.Strings(42)
        PausarEmailsToolStripMenuItem.Text = ResourceStrings.Strings(43)
        PararEmailsToolStripMenuItem.Text = ResourceStrings.Strings(44)
        EditarDadosToolStripMenuItem.Text = ResourceStrings.Strings(45)
        ' The caption follows the checkbox state only at the moment this runs, so it changes with
        ' the checkbox only when this method runs again.
        If CheckHTMLEmail.Checked Then
            VerAlternativaToolStripMenuItem.Text = ResourceStrings.Strings(347)
            BFBotVerAlternativa.Text = ResourceStrings.Strings(347)
        Else
            VerAlternativaToolStripMenuItem.Text = ResourceStrings.Strings(348)
            BFBotVerAlternativa.Text = ResourceStrings.Strings(348)
        End If
        AjudasToolTipToolStripMenuItem.Text = ResourceStrings.Strings(342)
        BFBotBaloes.Text = ResourceStrings.Strings(342)
        AjudaToolStripMenuItem.Text = ResourceStrings.Strings(49)
        CheckUpdatesToolStripMenuItemMenu.Text = ResourceStrings.Strings(248)
        CheckForUpdatesToolStripMenuItem.Text = ResourceStrings.Strings(249)
        VisitHomepageToolStripMenuItem.Text = ResourceStrings.Strings(250)
        AutomaticCheckWeeklyToolStripMenuItem.Text = ResourceStrings.Strings(251)
        AutomaticCheckMonthlyToolStripMenuItem.Text = ResourceStrings.Strings(253)
        AutomaticCheckNoneToolStripMenuItem.Text = ResourceStrings.Strings(254)
        AjudaSubToolStripMenuItem.Text = ResourceStrings.Strings(50)
        AcercaToolStripMenuItem.Text = ResourceStrings.Strings(51)
        BFBotEnviar.Text = ResourceStrings.Strings(42)
        BFBotPausa.Text = ResourceStrings.Strings(43)
        BFBotParar.Text = ResourceStrings.Strings(44)
        BFBotNovo.Text = ResourceStrings.Strings(24)
        BFBotAbrir.Text = ResourceStrings.Strings(25)
        BFBotGuardar.Text = ResourceStrings.Strings(26)
        BFBotGuardarComo.Text = ResourceStrings.Strings(27)
        BFBotGuardarDocumento.Text = ResourceStrings.Strings(28)
        BFBotSeleccionarTudo.Text = ResourceStrings.Strings(36)
        BFBotCortar.Text = ResourceStrings.Strings(32)
        BFBotCopiar.Text = ResourceStrings.Strings(33)
        BFBotColar.Text = ResourceStrings.Strings(34)
        BFBotApagar.Text = ResourceStrings.Strings(35)
        BFBotLocalizar.Text = ResourceStrings.Strings(37)
        BFBotReduzir.Text = ResourceStrings.Strings(40)
        BFBotAmpliar.Text = ResourceStrings.Strings(39)
        BFBotEditar.Text = ResourceStrings.Strings(31)
        BFBotCheckUpdates.Text = ResourceStrings.Strings(249)
        BFBotHomepage.Text = ResourceStrings.Strings(250)
        BFBotAjuda.Text = ResourceStrings.Strings(49)
        BFBotSystemTray.Text = ResourceStrings.Strings(29)
        BFBotSair.Text = ResourceStrings.Strings(30)
        TabEmail.Text = ResourceStrings.Strings(52)
        TabDePara.Text = ResourceStrings.Strings(53)
        TabPreverEmail.Text = ResourceStrings.Strings(54)
        TabEnviar.Text = ResourceStrings.Strings(55)
        LabPanelEmail.Text = ResourceStrings.Strings(61)
        ' This caption is built from two resource strings joined by a lookup string. A translation
        ' has to fit into that sentence shape.
        LabAssuntosEmail.Text = ResourceStrings.Strings(62) & StringLookup.GetString(1323642314) & ResourceStrings.Strings(243)
        BotAdicAssunto.Text = ResourceStrings.Strings(56)
        BotModifAssunto.Text = ResourceStrings.Strings(57)
        BotRemovAssunto.Text = ResourceStrings.Strings(58)
        LabMensagemEmail.Text = ResourceStrings.Strings(63) & StringLookup.GetString(1323642314) & ResourceStrings.Strings(243)
        BotGuardarFichCorpoEmail.Text = ResourceStrings.Strings(134)
        ' A lookup string inside the resource text is replaced with another before display. The
        ' same replacement is applied to every caption that uses it below.
        BotMensagemEmailEditar.Text = ResourceStrings.Strings(323).Replace(StringLookup.GetString(1323643066), StringLookup.GetString(1323643060))
        BotAbrirFichCorpoEmail.Text = ResourceStrings.Strings(64)
        CheckPlainTextVersion.Text = ResourceStrings.Strings(65)
        LabPanelHeadSettings.Text = ResourceStrings.Strings(66)
        LabPrioridade.Text = ResourceStrings.Strings(67)
        ' Clearing first keeps a second run from doubling the entries. It also drops the current
        ' selection, so the position of each added item is what decides its meaning, not its text.
        ComboPrioridade.Items.Clear()
        ComboPrioridade.Items.Add(ResourceStrings.Strings(68))
        ComboPrioridade.Items.Add(ResourceStrings.Strings(69))
        ComboPrioridade.Items.Add(ResourceStrings.Strings(70))
        LabPrivacidade.Text = ResourceStrings.Strings(71)
        ComboPrivacidade.Items.Clear()
        ComboPrivacidade.Items.Add(ResourceStrings.Strings(72))
        ComboPrivacidade.Items.Add(ResourceStrings.Strings(73))
        ComboPrivacidade.Items.Add(ResourceStrings.Strings(74))
        ComboPrivacidade.Items.Add(ResourceStrings.Strings(75))
        CheckHTMLEmail.Text = ResourceStrings.Strings(76)
        BFBotSeleccionarTudo.Text = ResourceStrings.Strings(341)
        CheckPedirReciboLeitura.Text = ResourceStrings.Strings(77)
        CheckPedirReciboEntrega.Text = ResourceStrings.Strings(78)
        LabCamposExtraHeader.Text = ResourceStrings.Strings(79)
        LabPanelVarsSub.Text = ResourceStrings.Strings(80)
        BotAdicAnexos.Text = ResourceStrings.Strings(56)
        BotRemovAnexos.Text = ResourceStrings.Strings(58)
        LabPanelAnexos.Text = ResourceStrings.Strings(81)
        BotParaModifEmail.Text = ResourceStrings.Strings(57)
        BotParaAdicEmail.Text = ResourceStrings.Strings(56)
        BotParaRemovEmail.Text = ResourceStrings.Strings(58)
        LabPanelDePara.Text = ResourceStrings.Strings(82)
        LabDestinProcurar.Text = ResourceStrings.Strings(59)
        BotParaAbrirLista.Text = ResourceStrings.Strings(83)
        BotParaGuardarLista.Text = ResourceStrings.Strings(84)
        BotParaBaralharEmails.Text = ResourceStrings.Strings(85).Replace(StringLookup.GetString(1323643066), StringLookup.GetString(1323643060))
        BotParaRemovEmailsMemoria.Text = ResourceStrings.Strings(314)
        BotParaAdicEmailsMemoria.Text = ResourceStrings.Strings(86)
        LabParaOrdemEnvio.Text = ResourceStrings.Strings(87)
        LabAlertaVarsReservadas.Text = ResourceStrings.Strings(177)
        RadioParaEnviarATodos.Text = ResourceStrings.Strings(88)
        RadioParaEnviarASeleccionados.Text = ResourceStrings.Strings(89)
        CheckPanelEnviarCC.Text = ResourceStrings.Strings(90)
        LabPanelEnviarCC.Text = ResourceStrings.Strings(91)
        LabEnviarCCEmails.Text = ResourceStrings.Strings(92)
        CheckEnviarCCEmailsBCC.Text = ResourceStrings.Strings(93)
        BotPreverEnvio.Text = ResourceStrings.Strings(310)
        BotPreverSeguinte.Text = ResourceStrings.Strings(315)
        CheckPanelBccBulking.Text = ResourceStrings.Strings(94)
        LabPanelBccBulking.Text = ResourceStrings.Strings(95).Replace(StringLookup.GetString(1323643066), StringLookup.GetString(1323643060))
        LabBCCBulking.Text = ResourceStrings.Strings(96).Replace(StringLookup.GetString(1323643066), StringLookup.GetString(1323643060))
        LabBCCBulkNumMaxEndEmail.Text = ResourceStrings.Strings(97)
        LabBCCBulkNumMaxEndEmailDe.Text = ResourceStrings.Strings(98)
        LabBCCBulkNumMaxEndEmailAte.Text = ResourceStrings.Strings(99)
        Call SetSQLtips()
        CheckBCCBulkMostrarBCCHeaders.Text = ResourceStrings.Strings(102)
        CheckBCCBulkJuntarMesmoServ.Text = ResourceStrings.Strings(103)
        CheckPreverEnvioComBoldVars.Text = ResourceStrings.Strings(104)
        CheckPreverEnvioVerOpcoes.Text = ResourceStrings.Strings(105)
        BarraDeEstadoTexto.Text = ResourceStrings.Strings(106)
        LabPanelRemetentes.Text = ResourceStrings.Strings(107)
        LabRemetProcurar.Text = ResourceStrings.Strings(59)
        BotAdicRemetente.Text = ResourceStrings.Strings(56)
        BotModifRemetente.Text = ResourceStrings.Strings(57)
        BotApagarRemetente.Text = ResourceStrings.Strings(58)
        BotAbrirListaRemet.Text = ResourceStrings.Strings(83)
        BotGuardarListaRemet.Text = ResourceStrings.Strings(84)
        RadioRemetUsarSelec.Text = ResourceStrings.Strings(108)
        RadioRemetUsarTodos.Text = ResourceStrings.Strings(109)
        ComboRemetUsoAleatorio.Items.Clear()
        ComboRemetUsoAleatorio.Items.Add(ResourceStrings.Strings(110))
        ComboRemetUsoAleatorio.Items.Add(ResourceStrings.Strings(111))
        BotParaRetirarNomesDosEmails.Text = ResourceStrings.Strings(288)
        BotParaRetirarNumerosDosNomes.Text = ResourceStrings.Strings(291)
        CheckParaCriarNomesSemNumeros.Text = ResourceStrings.Strings(292)
        CheckParaPorUserQdSemNome.Text = ResourceStrings.Strings(293)
        LabPanelOpEnvio.Text = ResourceStrings.Strings(112)
        LabOpEnvIntTempo.Text = ResourceStrings.Strings(113)
        LabOpEnvIntTempoDe.Text = ResourceStrings.Strings(98)
        LabOpEnvIntTempoAte.Text = ResourceStrings.Strings(99)

        SetEmailDistnoteTAB()
        LabPanelControlo.Text = ResourceStrings.Strings(119)
        BotPainelContEnviar.Text = ResourceStrings.Strings(120)
        BotPainelContPausar.Text = ResourceStrings.Strings(324)
        BotPainelContParar.Text = ResourceStrings.Strings(188)
        LabPanelEstatisticas.Text = ResourceStrings.Strings(122)
        LabEstatEndProcessados.Text = ResourceStrings.Strings(123)
        LabEstatEndAProcessar.Text = ResourceStrings.Strings(124)
        LabEstatEmailsEnviados.Text = ResourceStrings.Strings(125)
        LabEstatEnvFalha.Text = ResourceStrings.Strings(126)
        LabEstatTempoDecor.Text = ResourceStrings.Strings(127)
        LabEstatTempoRest.Text = ResourceStrings.Strings(128)
        LabPanelRelatorio.Text = ResourceStrings.Strings(129)
        BotEditarRelatorio.Text = ResourceStrings.Strings(130)
        BotGuardarRelatorio.Text = ResourceStrings.Strings(131)
        LabPanelGraficos.Text = ResourceStrings.Strings(132)
        BotGravarGraficoLinhas.Text = ResourceStrings.Strings(133)
        BotGravarGraficoQueijo.Text = ResourceStrings.Strings(134)
        TrackBar.Text = ResourceStrings.Strings(135)
        CheckTipoValMax.Text = ResourceStrings.Strings(15)
        CheckTipoValMin.Text = ResourceStrings.Strings(16)
        CheckTipoValMed.Text = ResourceStrings.Strings(17)
        CheckTipoValUlt.Text = ResourceStrings.Strings(18)
        CheckAutoActGraficoLinhas.Text = ResourceStrings.Strings(19)
        CheckPontosGraficoLinhas.Text = ResourceStrings.Strings(20)
        CheckAutoActGraficoQueijo.Text = ResourceStrings.Strings(21)

        ' The dialogs reached through AppHost.Forms are relabelled in this same pass, not by their
        ' own code.
        AppHost.Forms.ScheduleForm.Text = ResourceStrings.Strings(136)
        AppHost.Forms.ScheduleForm.CustomScheduleFrequency_Button.Text = ResourceStrings.Strings(137)
        AppHost.Forms.ScheduleForm.CustomScheduleConnectionString_TextBox.Text = ResourceStrings.Strings(140) & StringLookup.GetString(1323642091) & ResourceStrings.Strings(273)
        AppHost.Forms.ScheduleForm.CustomScheduleParameters_TextBox.Text = ResourceStrings.Strings(139)
        AppHost.Forms.ScheduleForm.CustomScheduleInfo_TextBox.Text = ResourceStrings.Strings(138)
        AppHost.Forms.ScheduleForm.CustomScheduleType_Label.Text = ResourceStrings.Strings(141)
        AppHost.Forms.ScheduleForm.CustomScheduleOK_Button.Text = ResourceStrings.Strings(142)
        AppHost.Forms.ScheduleForm.CustomScheduleEnterInterval_TextBox.Text = ResourceStrings.Strings(143)
        AppHost.Forms.ScheduleForm.CustomScheduleOKinterval_Button.Text = ResourceStrings.Strings(144)
        AppHost.Forms.ScheduleForm.CustomSchedulerCancel_Button.Text = ResourceStrings.Strings(60)

        AppHost.Forms.IntervalForm.Text = ResourceStrings.Strings(145)
        AppHost.Forms.IntervalForm.IntervalAmountLabel.Text = ResourceStrings.Strings(146)
        AppHost.Forms.IntervalForm.IntervalTypeLabel.Text = ResourceStrings.Strings(147)
        AppHost.Forms.IntervalForm.OK_Button.Text = ResourceStrings.Strings(56)
        AppHost.Forms.IntervalForm.Cancel_Button.Text = ResourceStrings.Strings(60)

        AppHost.Forms.DatabasePickForm.Text = ResourceStrings.Strings(148)
        AppHost.Forms.DatabasePickForm.GroupBox1.Text = ResourceStrings.Strings(149)
        AppHost.Forms.DatabasePickForm.OK_Button.Text = ResourceStrings.Strings(56)
        AppHost.Forms.DatabasePickForm.Cancel_Button.Text = ResourceStrings.Strings(60)

        AppHost.Forms.WebsitesForm.AeraCombo_Label.Text = ResourceStrings.Strings(150)
        AppHost.Forms.WebsitesForm.Text = ResourceStrings.Strings(151)
        AppHost.Forms.WebsitesForm.Description_Label.Text = ResourceStrings.Strings(152)
        AppHost.Forms.WebsitesForm.SearchHits_Label.Text = ResourceStrings.Strings(153)
        AppHost.Forms.WebsitesForm.SearchComboBox_Button.Text = ResourceStrings.Strings(154)
        AppHost.Forms.WebsitesForm.SearchAll_Button.Text = ResourceStrings.Strings(155)

        AppHost.Forms.WebsitesForm.Sites_Label.Text = ResourceStrings.Strings(156)
        AppHost.Forms.WebsitesForm.Terms_Label.Text = ResourceStrings.Strings(157)
        AppHost.Forms.WebsitesForm.Websites_Label.Text = ResourceStrings.Strings(158)
        AppHost.Forms.WebsitesForm.OK_Button.Text = ResourceStrings.Strings(56)
        AppHost.Forms.WebsitesForm.Cancel_Button.Text = ResourceStrings.Strings(60)

        Dim row As System.Windows.Forms.ListViewItem
        With TabelaAssuntosEmail
            ' Each header block checks the column count first. If this runs before
            ' ConfigureListViews has added the columns, the headers are skipped instead of raising
            ' an error.
            If .Columns.Count > 0 Then
                .Columns(0).Text = ResourceStrings.Strings(62)
            End If
        End With

        With TabelaEmailsPara
            If .Columns.Count > 1 Then
                .Columns(0).Text = ResourceStrings.Strings(164)
                .Columns(1).Text = ResourceStrings.Strings(165)
            End If
        End With

        With TabelaVarSubst
            If .Columns.Count > 2 Then
                .Columns(0).Text = ResourceStrings.Strings(152)
                .Columns(1).Text = ResourceStrings.Strings(153)
                .Columns(2).Text = ResourceStrings.Strings(163)
            End If
        End With

        With TabelaAnexos
            If .Columns.Count > 1 Then
                .Columns(0).Text = ResourceStrings.Strings(147)
                .Columns(1).Text = ResourceStrings.Strings(146)
            End If
        End With

        With TabelaRemetentes
            If .Columns.Count > 3 Then
                .Columns(0).Text = ResourceStrings.Strings(138)
                .Columns(1).Text = ResourceStrings.Strings(140)
                .Columns(2).Text = ResourceStrings.Strings(137)
                .Columns(3).Text = ResourceStrings.Strings(143)
            End If
        End With

        ' Both charts are rebuilt here because their titles and mode labels are drawn into
        ' bitmaps. Changing the strings alone would not change the images.
        Call RenderHistogram()
        Call InitializeChart()

        ' BeginUpdate and SuspendLayout hold repainting until the loop ends, so only the final
        ' texts are drawn.
        With TabelaVarSubst
            .BeginUpdate()
            .SuspendLayout()

            Dim key As String
            For Each row In TabelaVarSubst.Items
                With row
                    ' The item text is passed through EnsureDelimiters before it is used as the
                    ' key. Items with no entry in NameRecords keep whatever text their second
                    ' column already has.
                    key = ListHelpers.EnsureDelimiters(.Text)

                    If SharedState.NameRecords.ContainsKey(key) Then
                        If SharedState.NameRecords.Item(key).Repetition = NameRecord.Account.comRepeticoes Then
                            ' This needs a second subitem on the row. A row without one fails
                            ' here, and the error is skipped.
                            .SubItems(1).Text = ResourceStrings.Strings(168)
                        Else
                            .SubItems(1).Text = ResourceStrings.Strings(169)
                        End If
                    End If

                End With
                ' DoEvents lets queued messages, including user input, run in the middle of the
                ' loop, so other handlers can run before all rows are relabelled.
                System.Windows.Forms.Application.DoEvents()
            Next
            .EndUpdate()
            .ResumeLayout()
        End With

        MenuTabelasAdicionar.Text = ResourceStrings.Strings(359)
        MenuTabelasModificar.Text = ResourceStrings.Strings(360)
        MenuTabelasEditar.Text = ResourceStrings.Strings(361)
        MenuTabelasRemover.Text = ResourceStrings.Strings(362)
        MenuTabelasEliminar.Text = ResourceStrings.Strings(363)
        MenuTabelasCopiar.Text = ResourceStrings.Strings(364)
        MenuTabelasColar.Text = ResourceStrings.Strings(365)
        MenuTabelasSeleccionarTudo.Text = ResourceStrings.Strings(366)
        MenuTabelasLocalizar.Text = ResourceStrings.Strings(367)
        MenuTabelasBaralhar.Text = ResourceStrings.Strings(368)
        MenuNotifyLabel.Text = ResourceStrings.Strings(22)
        MenuNotifyRestaurar.Text = ResourceStrings.Strings(369)
        MenuNotifySair.Text = ResourceStrings.Strings(370)

        SetEmailDistnoteTAB()
        SetWebsiteComboBoxes()
        SetWebsiteSearchListView()
        RefreshTabLayout()

    End Sub

    ''' <summary>
    ''' Returns the list itself, not a copy. Changes a caller makes reach the next histogram render.
    ''' </summary>
    Friend Function GetValues() As List(Of Double)
        Return _valueHistory
    End Function

    Friend Function GetLabels() As List(Of String)
        Return _chartLabels
    End Function

    ''' <summary>
    ''' Builds a new histogram bitmap at the picture box's current size. After a resize or a change
    ''' to the data, this must run again before the image matches.
    ''' </summary>
    Private Sub RenderHistogram()
        On Error Resume Next
        Dim myChart As New ChartRenderer(BoxGraficoLinhas.Width, BoxGraficoLinhas.Height)
        ' ToArray copies the values, so later changes to the lists show only after the next
        ' render.
        myChart.SetValues(_valueHistory.ToArray)
        myChart.SetCategories(_chartLabels.ToArray)
        myChart.SetLeftMargin(40)
        myChart.SetRightMargin(20)
        myChart.SetBottomMargin(40)
        myChart.SetTopMargin(45)
        myChart.SetShowPoints(CheckPontosGraficoLinhas.Checked)
        myChart.SetDepth(7)
        myChart.SetShowZeroLine(False)
        myChart.SetAxisFont(New Font(StringLookup.GetString(1323641224), 7.0F, FontStyle.Regular))
        myChart.SetDecimalPlaces(0)
        myChart.SetGridDivisions(7)
        myChart.SetMinSpacing(_chartMinSpacing)
        myChart.SetTitle(ResourceStrings.Strings(5))
        myChart.SetTitleFont(New Font(StringLookup.GetString(1323641224), 10.0F, FontStyle.Bold))
        myChart.SetTitleBoxPaddingY(1)
        myChart.SetTitleBoxPaddingX(3)
        myChart.SetTitleBoxPen(New Pen(Color.Black, 1.0F))
        myChart.SetTitleBoxBrush(Brushes.White)
        myChart.SetTitleSlant(3)
        myChart.SetTitleShadowOffsetY(2)
        myChart.SetTitleShadowOffsetX(2)
        myChart.SetTitleShadowPen(New Pen(Color.Gray, 1.0F))
        myChart.SetMinModeLabel(ResourceStrings.Strings(6))
        myChart.SetMaxModeLabel(ResourceStrings.Strings(7))
        myChart.SetMeanModeLabel(ResourceStrings.Strings(8))
        myChart.SetDefaultModeLabel(ResourceStrings.Strings(9))
        myChart.SetLabelFont(New Font(StringLookup.GetString(1323641224), 7.0F, FontStyle.Regular))
        ' The first checked button of the first three sets the mode. If none of them is checked,
        ' the fourth button is forced on and mode 4 is used, so one mode button always ends up
        ' checked.
        If CheckTipoValMax.Checked Then
            myChart.SetAggregationMode(1)
        ElseIf CheckTipoValMin.Checked Then
            myChart.SetAggregationMode(2)
        ElseIf CheckTipoValMed.Checked Then
            myChart.SetAggregationMode(3)
        Else
            If Not CheckTipoValUlt.Checked Then
                CheckTipoValUlt.Checked = True
            End If
            myChart.SetAggregationMode(4)
        End If
        myChart.SetShowLabelBox(False)
        myChart.ComputeLayout()
        ' Read after ComputeLayout, and this order is kept here.
        _chartLabelCount = myChart.GetLabelCount()
        BoxGraficoLinhas.Image = myChart.GetBitmap()
        ' Count - 1 >= _chartLabelCount is the same as Count > _chartLabelCount. With 10 labels, 10
        ' values disable the mode buttons and 11 enable them. Each setter runs only when the state
        ' actually changes.
        If _valueHistory.Count - 1 >= _chartLabelCount Then
            If Not CheckTipoValMax.Enabled Then
                CheckTipoValMax.Enabled = True
            End If
            If Not CheckTipoValMed.Enabled Then
                CheckTipoValMed.Enabled = True
            End If
            If Not CheckTipoValMin.Enabled Then
                CheckTipoValMin.Enabled = True
            End If
            If Not CheckTipoValUlt.Enabled Then
                CheckTipoValUlt.Enabled = True
            End If
        Else
            If CheckTipoValMax.Enabled Then
                CheckTipoValMax.Enabled = False
            End If
            If CheckTipoValMed.Enabled Then
                CheckTipoValMed.Enabled = False
            End If
            If CheckTipoValMin.Enabled Then
                CheckTipoValMin.Enabled = False
            End If
            If CheckTipoValUlt.Enabled Then
                CheckTipoValUlt.Enabled = False
            End If
        End If
    End Sub

    Friend Function GetDataValues() As Double()
        Return _chartValues
    End Function

    ''' <summary>
    ''' Builds the pie chart painter and keeps it in _pieChart. RefreshChart relies on it, so
    ''' this must run first; otherwise RefreshChart's calls fail and are skipped under Resume Next.
    ''' </summary>
    Private Sub InitializeChart()
        On Error Resume Next
        Dim pieGraphics As Drawing.Graphics
        pieGraphics = BoxGraficoQueijo.CreateGraphics
        _pieChart = New ChartPainter(BoxGraficoQueijo.Width, BoxGraficoQueijo.Height)

        ' Margins and legend positions are fixed pixel values. They do not scale with the size of
        ' BoxGraficoQueijo.
        _pieChart.SetMarginLeft(214)
        _pieChart.SetMarginTop(137)
        _pieChart.SetMarginBottom(35)
        _pieChart.SetSpacing(22)
        _pieChart.SetFillBrush(Drawing.Brushes.LightCyan)
        _pieChart.SetLegendBounds(New Drawing.Rectangle(239, 70, 99, 97))
        _pieChart.SetLegendX(250)
        _pieChart.SetLegendY(81)
        _pieChart.SetTitleText(ResourceStrings.Strings(10))
        ' Labels, colors and brushes are three index-aligned arrays, one entry per slice of
        ' _chartValues. A change to one needs the same change, at the same position, in the
        ' others.
        Dim mylabels() As String = {ResourceStrings.Strings(11), ResourceStrings.Strings(12), ResourceStrings.Strings(13)}
        _pieChart.SetSliceLabels(mylabels)
        Dim mycolors() As Color = {Color.White, Color.Yellow, Color.Black}
        ' The array itself is passed, so the painter and GetDataValues share the same slice
        ' values.
        _pieChart.SetSliceValues(_chartValues)
        _pieChart.SetSliceColors(mycolors)
        Dim mybrushes() As Brush = {Brushes.White, Brushes.Yellow, Brushes.Black}
        _pieChart.SetPieBrushes(mybrushes)
        _pieChart.Render()
        BoxGraficoQueijo.Image = _pieChart.GetCanvas()
        pieGraphics.Dispose()

    End Sub

    ''' <summary>
    ''' Only the slices are redrawn with the current values. The title, labels and legend stay as
    ''' InitializeChart set them, so new text needs InitializeChart instead.
    ''' </summary>
    Private Sub RefreshChart()
        On Error Resume Next

        _pieChart.SetSliceValues(GetDataValues())
        _pieChart.DrawPieSlices()
        BoxGraficoQueijo.Image = _pieChart.GetCanvas()
    End Sub

    ''' <summary>
    ''' Columns.Add appends, so this is meant to run once. A second call would add another set of
    ''' columns. There is no error trap here: a sorter left as Nothing throws at its Order line.
    ''' </summary>
    Private Sub ConfigureListViews()
        With TabelaAssuntosEmail
            .BeginUpdate()
            .AutoArrange = False
            .ListViewItemSorter = _nameSorter
            .View = View.Details
            .LabelEdit = False
            .AllowColumnReorder = True
            .CheckBoxes = False
            .FullRowSelect = True
            .GridLines = False
            _nameSorter.Order = SortOrder.None
            .Dock = DockStyle.None
            .Columns.Add(ResourceStrings.Strings(62))
            ' The single column fills the control width minus 4 pixels.
            If .Columns.Count > 0 Then .Columns(0).Width = .Width - 4
            .HideSelection = False
            .EndUpdate()
        End With

        With TabelaEmailsPara
            .BeginUpdate()
            .AutoArrange = False
            .ListViewItemSorter = _recipientSorter
            .View = View.Details
            .LabelEdit = False
            .AllowColumnReorder = True
            .CheckBoxes = False
            .FullRowSelect = True
            .GridLines = False
            _recipientSorter.Order = SortOrder.None
            .Dock = DockStyle.None
            .Columns.Add(ResourceStrings.Strings(164))
            .Columns.Add(ResourceStrings.Strings(165))
            If .Columns.Count > 1 Then
                ' The Double product is rounded to a whole pixel width. The last column takes the
                ' remainder, so the two always total Width - 4. Example: width 304 with ratio 0.6
                ' gives 180 and 120.
                .Columns(0).Width = (.Width - 4) * _recipientColumnRatio
                .Columns(1).Width = .Width - 4 - .Columns(0).Width
            End If

            .HideSelection = False
            .EndUpdate()
        End With

        With TabelaVarSubst
            .BeginUpdate()
            .AutoArrange = False
            .ListViewItemSorter = _variableSorter
            .View = View.Details
            .LabelEdit = False
            .AllowColumnReorder = True
            .CheckBoxes = False
            .FullRowSelect = True
            .GridLines = False
            _variableSorter.Order = SortOrder.None
            .Dock = DockStyle.None
            .Columns.Add(ResourceStrings.Strings(152))
            .Columns.Add(ResourceStrings.Strings(153))
            .Columns.Add(ResourceStrings.Strings(163))
            If .Columns.Count > 2 Then
                ' Example: width 404 with ratios 0.5 and 0.3 gives 200, 120 and a remainder of 80.
                ' If the two ratios add up to more than 1, the remainder column gets a negative
                ' width.
                .Columns(0).Width = (.Width - 4) * _listColumnRatioPrimary
                .Columns(1).Width = (.Width - 4) * _listColumnRatioSecondary
                .Columns(2).Width = .Width - 4 - .Columns(0).Width - .Columns(1).Width
            End If

            .HideSelection = False
            .EndUpdate()
        End With

        With TabelaAnexos
            .BeginUpdate()
            .AutoArrange = False
            .ListViewItemSorter = _detailSorter
            .View = View.Details
            .LabelEdit = False
            .AllowColumnReorder = True
            .CheckBoxes = False
            .FullRowSelect = True
            .GridLines = False
            _detailSorter.Order = SortOrder.None
            .Dock = DockStyle.None
            .Columns.Add(ResourceStrings.Strings(147))
            .Columns.Add(ResourceStrings.Strings(146))
            If .Columns.Count > 1 Then
                ' Same pattern as above: the first column is a fraction of Width - 4, and the
                ' second takes whatever is left.
                .Columns(0).Width = (.Width - 4) * _detailColumnRatio
                .Columns(1).Width = .Width - .Columns(0).Width - 4
            End If

            .HideSelection = False
            .EndUpdate()
        End With

        With TabelaRemetentes
            .BeginUpdate()
            .AutoArrange = False
            .ListViewItemSorter = _quadSorter
            .View = View.Details
            .LabelEdit = False
            .AllowColumnReorder = True
            .CheckBoxes = False
            .FullRowSelect = True
            .GridLines = False
            _quadSorter.Order = SortOrder.None
            .Dock = DockStyle.None
            .Columns.Add(ResourceStrings.Strings(138))
            .Columns.Add(ResourceStrings.Strings(140))
            .Columns.Add(ResourceStrings.Strings(137))
            .Columns.Add(ResourceStrings.Strings(143))
            If .Columns.Count > 3 Then
                ' In this list the fractions are taken of the full Width, with no 4 pixels held
                ' back.
                .Columns(0).Width = (.Width * _quadColumnRatioFirst)
                .Columns(1).Width = (.Width * _quadColumnRatioSecond)
                .Columns(2).Width = (.Width * _quadColumnRatioThird)
                .Columns(3).Width = .Width - 4 - .Columns(0).Width - .Columns(1).Width - .Columns(2).Width
            End If

            .HideSelection = False
            .EndUpdate()
        End With
    End Sub

End Class
