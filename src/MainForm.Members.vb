Partial Friend NotInheritable Class MainForm

    ''' <summary>
    ''' The chart data, the list sorters and the column ratios exist before the controls, so a
    ''' caller can hand in values before the window loads.
    ''' </summary>
    Public Sub New()
        CreateMembers()
        InitializeComponent()
    End Sub

    Private Sub CreateMembers()
        _valueHistory = New List(Of Double)
        _chartLabels = New List(Of String)
        ' The pie's three slices (sent, failed, still to send), in percent.
        _chartValues = New Double(2) {}
        ' ChartRenderer's own default distance, in pixels, between two points of the line chart.
        _chartMinSpacing = 4
        _nameSorter = New SortComparer(SortOrder.None)
        _recipientSorter = New SortComparer(SortOrder.None)
        _variableSorter = New SortComparer(SortOrder.None)
        _detailSorter = New SortComparer(SortOrder.None)
        _quadSorter = New SortComparer(SortOrder.None)
        _recipientColumnRatio = 0.6
        _listColumnRatioPrimary = 0.5
        _listColumnRatioSecondary = 0.3
        _detailColumnRatio = 0.75
        _quadColumnRatioFirst = 0.25
        _quadColumnRatioSecond = 0.25
        _quadColumnRatioThird = 0.25
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ConfigureListViews()
        ApplyLocalizedText()
        FocusManager.AttachFocusHandlers(Me)
        ChangeWatcher.HookChangeEvents(Me)
    End Sub

    ''' <summary>
    ''' A mode radio or the show-points box redraws the line chart with the new setting.
    ''' </summary>
    Private Sub ChartOptions_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckTipoValMax.CheckedChanged, CheckTipoValMin.CheckedChanged, CheckTipoValMed.CheckedChanged, CheckTipoValUlt.CheckedChanged, CheckPontosGraficoLinhas.CheckedChanged
        RenderHistogram()
    End Sub

    ''' <summary>
    ''' The window's title and the tray icon's tip: the program's name.
    ''' </summary>
    Friend Sub UpdateTitle()
        Text = ResourceStrings.Strings(22)
        NotifyIcon.Text = Text
    End Sub

    ''' <summary>
    ''' Captions the end of the BCC grouping's row of numbers and the common To field below it.
    ''' </summary>
    Private Sub SetSQLtips()
        LabBCCBulkNumMaxEndEmailAleat.Text = ResourceStrings.Strings(100)
        LabBCCBulkParaComum.Text = ResourceStrings.Strings(101)
    End Sub

    ''' <summary>
    ''' Captions the rest of the sending options: the interval's end, the estimate and the reports.
    ''' </summary>
    Private Sub SetEmailDistnoteTAB()
        LabOpEnvIntTempoAleat.Text = ResourceStrings.Strings(114)
        LabOpEnvIntTempoEstTotal.Text = ResourceStrings.Strings(115)
        CheckGravarRelatorios.Text = ResourceStrings.Strings(116)
        BotGuardarRelatorios.Text = ResourceStrings.Strings(117)
        CheckSom.Text = ResourceStrings.Strings(118)
    End Sub

    ''' <summary>
    ''' The language lists of the View menu and of the toolbar name each language in itself.
    ''' </summary>
    Private Sub SetWebsiteComboBoxes()
        Dim cultures() As String = {"pt", "es", "en", "fr"}
        Dim items() As ToolStripMenuItem = {PortuguesToolStripMenuItem, EspanolToolStripMenuItem, EnglishToolStripMenuItem, FrancesToolStripMenuItem, LinguasPortuguesToolStripMenuItem, LinguasEspanholToolStripMenuItem, LinguasInglesToolStripMenuItem, LinguasFrancesToolStripMenuItem}
        For i As Integer = 0 To items.Length - 1
            items(i).Text = StrConv(Globalization.CultureInfo.GetCultureInfo(cultures(i Mod 4)).NativeName, VbStrConv.ProperCase)
        Next
    End Sub

    ''' <summary>
    ''' The header of the lists' context menu.
    ''' </summary>
    Private Sub SetWebsiteSearchListView()
        MenuTabelasLabel.Text = ResourceStrings.Strings(48)
    End Sub

    ''' <summary>
    ''' Captions what the pass above leaves: the Tools menu, the toolbar's language list and the
    ''' variables list's buttons.
    ''' </summary>
    Private Sub RefreshTabLayout()
        FerramToolStripMenuItem.Text = ResourceStrings.Strings(47)
        BFBotLinguas.Text = ResourceStrings.Strings(41)
        BotAdicVarSubst.Text = ResourceStrings.Strings(56)
        BotModifVarSubst.Text = ResourceStrings.Strings(57)
        BotRemovVarSubst.Text = ResourceStrings.Strings(58)
    End Sub

    ''' <summary>
    ''' Runs last in FocusManager's list branch: the lists' context menu takes the state that the
    ''' edit commands were just given.
    ''' </summary>
    Friend Sub RefreshListCommands()
        MenuTabelasCopiar.Enabled = CopiarToolStripMenuItem.Enabled
        MenuTabelasColar.Enabled = ColarToolStripMenuItem.Enabled
        MenuTabelasEliminar.Enabled = ApagarToolStripMenuItem.Enabled
        MenuTabelasSeleccionarTudo.Enabled = SelecTudoToolStripMenuItem.Enabled
        MenuTabelasLocalizar.Enabled = LocalizarToolStripMenuItem.Enabled
        MenuTabelasEditar.Enabled = EditarDadosToolStripMenuItem.Enabled
    End Sub

    ''' <summary>
    ''' Any watched change rewrites the variables list's second column from each variable's kind,
    ''' by the rule that ApplyLocalizedText applies while captioning.
    ''' </summary>
    Friend Sub VarsSubWin_ReWriteLabels()
        Dim key As String
        For Each row As ListViewItem In TabelaVarSubst.Items
            key = ListHelpers.EnsureDelimiters(row.Text)
            If SharedState.NameRecords.ContainsKey(key) AndAlso row.SubItems.Count > 1 Then
                row.SubItems(1).Text = If(SharedState.NameRecords(key).Repetition = NameRecord.Account.comRepeticoes, ResourceStrings.Strings(168), ResourceStrings.Strings(169))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The variables list's add button: changes while it has focus wait for the dialog's data.
    ''' </summary>
    Friend Function btnSubstVar() As Control
        Return BotAdicVarSubst
    End Function

    ''' <summary>
    ''' The variables list's remove button, which discards the selected variables.
    ''' </summary>
    Friend Function DescartesVarSubstInput() As Control
        Return BotRemovVarSubst
    End Function
End Class
