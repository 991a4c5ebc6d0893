<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuPrincipal As System.Windows.Forms.MenuStrip
    Friend WithEvents BarraDeFerramentas As System.Windows.Forms.ToolStrip
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents TabEmail As System.Windows.Forms.TabPage
    Friend WithEvents BarraDeEstado As System.Windows.Forms.StatusStrip
    Friend WithEvents FichToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FerramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelTabEmailEOpcoes As System.Windows.Forms.Panel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BFBotNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotLinguas As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BFBotGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotGuardarComo As System.Windows.Forms.ToolStripButton
    Friend WithEvents LinguasPortuguesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasEspanholToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasInglesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasFrancesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotCortar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotColar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotApagar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotLocalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotReduzir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotAmpliar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotParar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotPausa As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotAjuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotSystemTray As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents NovaSessaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirSessaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarSessaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarSessaoComoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnviarEmailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PausarEmailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PararEmailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFBotSeleccionarTudo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CortarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApagarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelecTudoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarDadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimTrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AumentarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiminuirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaSubToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoxCorpoEmail As System.Windows.Forms.TextBox
    Friend WithEvents LabAssuntosEmail As System.Windows.Forms.Label
    Friend WithEvents BotAbrirFichCorpoEmail As System.Windows.Forms.Button
    Friend WithEvents BotGuardarFichCorpoEmail As System.Windows.Forms.Button
    Friend WithEvents CheckHTMLEmail As System.Windows.Forms.CheckBox
    Friend WithEvents LabPanelVarsSub As System.Windows.Forms.Label
    Friend WithEvents TabPreverEmail As System.Windows.Forms.TabPage
    Friend WithEvents TabEnviar As System.Windows.Forms.TabPage
    Friend WithEvents LabPanelAnexos As System.Windows.Forms.Label
    Friend WithEvents BotRemovAnexos As System.Windows.Forms.Button
    Friend WithEvents BotAdicAnexos As System.Windows.Forms.Button
    Friend WithEvents TabelaAnexos As DoubleBufferedListView
    Friend WithEvents PanelGraficos As System.Windows.Forms.Panel
    Friend WithEvents PainelTrackBar As System.Windows.Forms.Panel
    Friend WithEvents TrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents CheckPontosGraficoLinhas As System.Windows.Forms.CheckBox
    Friend WithEvents BotGravarGraficoLinhas As System.Windows.Forms.PictureBox
    Friend WithEvents BotGravarGraficoQueijo As System.Windows.Forms.PictureBox
    Friend WithEvents PainelParametrosGraficos As System.Windows.Forms.Panel
    Friend WithEvents CheckTipoValUlt As System.Windows.Forms.RadioButton
    Friend WithEvents CheckTipoValMed As System.Windows.Forms.RadioButton
    Friend WithEvents CheckTipoValMin As System.Windows.Forms.RadioButton
    Friend WithEvents CheckTipoValMax As System.Windows.Forms.RadioButton
    Friend WithEvents CheckAutoActGraficoLinhas As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAutoActGraficoQueijo As System.Windows.Forms.CheckBox
    Friend WithEvents BoxGraficoQueijo As System.Windows.Forms.PictureBox
    Friend WithEvents BoxGraficoLinhas As System.Windows.Forms.PictureBox
    Friend WithEvents TabDePara As System.Windows.Forms.TabPage
    Friend WithEvents TabelaEmailsPara As DoubleBufferedListView
    Friend WithEvents LabPanelRemetentes As System.Windows.Forms.Label
    Friend WithEvents LabDestinProcurar As System.Windows.Forms.Label
    Friend WithEvents BoxDestinProcurar As System.Windows.Forms.TextBox
    Friend WithEvents BotParaAdicEmail As System.Windows.Forms.Button
    Friend WithEvents BotParaAbrirLista As System.Windows.Forms.Button
    Friend WithEvents BotParaRemovEmail As System.Windows.Forms.Button
    Friend WithEvents BotParaGuardarLista As System.Windows.Forms.Button
    Friend WithEvents PanelHeadSettings As System.Windows.Forms.Panel
    Friend WithEvents LabPanelHeadSettings As System.Windows.Forms.Label
    Friend WithEvents LabPrioridade As System.Windows.Forms.Label
    Friend WithEvents CheckPedirReciboLeitura As System.Windows.Forms.CheckBox
    Friend WithEvents LabPrivacidade As System.Windows.Forms.Label
    Friend WithEvents CheckPedirReciboEntrega As System.Windows.Forms.CheckBox
    Friend WithEvents ComboPrioridade As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPrivacidade As System.Windows.Forms.ComboBox
    Friend WithEvents PanelBccBulking As System.Windows.Forms.Panel
    Friend WithEvents CheckBCCBulkMostrarBCCHeaders As System.Windows.Forms.CheckBox
    Friend WithEvents BoxBCCBulkParaComum As System.Windows.Forms.TextBox
    Friend WithEvents LabBCCBulkNumMaxEndEmail As System.Windows.Forms.Label
    Friend WithEvents LabBCCBulkParaComum As System.Windows.Forms.Label
    Friend WithEvents BoxRelatorio As System.Windows.Forms.TextBox
    Friend WithEvents LabPanelRelatorio As System.Windows.Forms.Label
    Friend WithEvents Navegador As System.Windows.Forms.WebBrowser
    Friend WithEvents CheckPanelBccBulking As System.Windows.Forms.CheckBox
    Friend WithEvents PanelTabDePara As System.Windows.Forms.Panel
    Friend WithEvents PanelRemetentes As System.Windows.Forms.Panel
    Friend WithEvents BotRemovVarSubst As System.Windows.Forms.Button
    Friend WithEvents BotAdicVarSubst As System.Windows.Forms.Button
    Friend WithEvents TabelaVarSubst As DoubleBufferedListView
    Friend WithEvents LabPanelDePara As System.Windows.Forms.Label
    Friend WithEvents BotParaBaralharEmails As System.Windows.Forms.Button
    Friend WithEvents CheckPanelEnviarCC As System.Windows.Forms.CheckBox
    Friend WithEvents TabelaRemetentes As DoubleBufferedListView
    Friend WithEvents LabRemetProcurar As System.Windows.Forms.Label
    Friend WithEvents BoxRemetProcurar As System.Windows.Forms.TextBox
    Friend WithEvents BotAdicRemetente As System.Windows.Forms.Button
    Friend WithEvents BotApagarRemetente As System.Windows.Forms.Button
    Friend WithEvents PanelEnviarCC As System.Windows.Forms.Panel
    Friend WithEvents BoxEnviarCCEmails As System.Windows.Forms.TextBox
    Friend WithEvents LabEnviarCCEmails As System.Windows.Forms.Label
    Friend WithEvents CheckEnviarCCEmailsBCC As System.Windows.Forms.CheckBox
    Friend WithEvents BotAbrirListaRemet As System.Windows.Forms.Button
    Friend WithEvents BotGuardarListaRemet As System.Windows.Forms.Button
    Friend WithEvents LabParaOrdemEnvio As System.Windows.Forms.Label
    Friend WithEvents RadioParaEnviarASeleccionados As System.Windows.Forms.RadioButton
    Friend WithEvents RadioParaEnviarATodos As System.Windows.Forms.RadioButton
    Friend WithEvents BotParaAdicEmailsMemoria As System.Windows.Forms.Button
    Friend WithEvents LabMensagemEmail As System.Windows.Forms.Label
    Friend WithEvents BotRemovAssunto As System.Windows.Forms.Button
    Friend WithEvents BotAdicAssunto As System.Windows.Forms.Button
    Friend WithEvents PanelVarsSubs As System.Windows.Forms.Panel
    Friend WithEvents BotModifVarSubst As System.Windows.Forms.Button
    Friend WithEvents BotModifAssunto As System.Windows.Forms.Button
    Friend WithEvents BotModifRemetente As System.Windows.Forms.Button
    Friend WithEvents BotParaModifEmail As System.Windows.Forms.Button
    Friend WithEvents PanelEstatisticas As System.Windows.Forms.Panel
    Friend WithEvents PanelRelatorio As System.Windows.Forms.Panel
    Friend WithEvents LabPanelOpEnvio As System.Windows.Forms.Label
    Friend WithEvents PanelOpEnvio As System.Windows.Forms.Panel
    Friend WithEvents LabPanelEstatisticas As System.Windows.Forms.Label
    Friend WithEvents LabEstatEmailsEnviadosVal As System.Windows.Forms.Label
    Friend WithEvents LabEstatEmailsEnviados As System.Windows.Forms.Label
    Friend WithEvents BotEditarRelatorio As System.Windows.Forms.Button
    Friend WithEvents BotGuardarRelatorio As System.Windows.Forms.Button
    Friend WithEvents LabEstatTempoRestVal As System.Windows.Forms.Label
    Friend WithEvents LabEstatTempoDecorVal As System.Windows.Forms.Label
    Friend WithEvents LabEstatEnvFalhaVal As System.Windows.Forms.Label
    Friend WithEvents LabEstatEndAProcessarVal As System.Windows.Forms.Label
    Friend WithEvents LabEstatTempoRest As System.Windows.Forms.Label
    Friend WithEvents LabEstatTempoDecor As System.Windows.Forms.Label
    Friend WithEvents LabEstatEnvFalha As System.Windows.Forms.Label
    Friend WithEvents LabEstatEndAProcessar As System.Windows.Forms.Label
    Friend WithEvents LabEstatEndProcessados As System.Windows.Forms.Label
    Friend WithEvents LabPanelBccBulking As System.Windows.Forms.Label
    Friend WithEvents LabPanelEnviarCC As System.Windows.Forms.Label
    Friend WithEvents RadioRemetUsarSelec As System.Windows.Forms.RadioButton
    Friend WithEvents RadioRemetUsarTodos As System.Windows.Forms.RadioButton
    Friend WithEvents ComboRemetUsoAleatorio As System.Windows.Forms.ComboBox
    Friend WithEvents BoxBCCBulkNumEndEmailDe As System.Windows.Forms.TextBox
    Friend WithEvents LabBCCBulkNumMaxEndEmailAte As System.Windows.Forms.Label
    Friend WithEvents LabBCCBulkNumMaxEndEmailDe As System.Windows.Forms.Label
    Friend WithEvents BoxBCCBulkNumEndEmailAte As System.Windows.Forms.TextBox
    Friend WithEvents PanelAnexos As System.Windows.Forms.Panel
    Friend WithEvents PanelEmail As System.Windows.Forms.Panel
    Friend WithEvents LabPanelEmail As System.Windows.Forms.Label
    Friend WithEvents LabOpEnvIntTempo As System.Windows.Forms.Label
    Friend WithEvents BoxOpEnvIntTempoAte As System.Windows.Forms.TextBox
    Friend WithEvents BoxOpEnvIntTempoDe As System.Windows.Forms.TextBox
    Friend WithEvents LabOpEnvIntTempoAleat As System.Windows.Forms.Label
    Friend WithEvents LabOpEnvIntTempoAte As System.Windows.Forms.Label
    Friend WithEvents LabBCCBulkNumMaxEndEmailAleat As System.Windows.Forms.Label
    Friend WithEvents LabOpEnvIntTempoEstTotal As System.Windows.Forms.Label
    Friend WithEvents LabOpEnvIntTempoEstTotalVal As System.Windows.Forms.Label
    Friend WithEvents LabPanelControlo As System.Windows.Forms.Label
    Friend WithEvents PanelControlo As System.Windows.Forms.Panel
    Friend WithEvents BotPainelContEnviar As System.Windows.Forms.Button
    Friend WithEvents BotPainelContPausar As System.Windows.Forms.Button
    Friend WithEvents BotPainelContParar As System.Windows.Forms.Button
    Friend WithEvents TabelaAssuntosEmail As DoubleBufferedListView
    Friend WithEvents CheckParaPorUserQdSemNome As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBCCBulkJuntarMesmoServ As System.Windows.Forms.CheckBox
    Friend WithEvents BFBotGuardarDocumento As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelNavegador As System.Windows.Forms.Panel
    Friend WithEvents LabOpEnvIntTempoDe As System.Windows.Forms.Label
    Friend WithEvents LabEstatEndProcessadosVal As System.Windows.Forms.Label
    Friend WithEvents LabCamposExtraHeader As System.Windows.Forms.Label
    Friend WithEvents BoxCamposExtraHeader As System.Windows.Forms.TextBox
    Friend WithEvents FlowPanelNumBCC As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelDePara As System.Windows.Forms.Panel
    Friend WithEvents PanelEnviar As System.Windows.Forms.Panel
    Friend WithEvents LabPanelGraficos As System.Windows.Forms.Label
    Friend WithEvents CheckGravarRelatorios As System.Windows.Forms.CheckBox
    Friend WithEvents BoxGuardarRelatorios As System.Windows.Forms.TextBox
    Friend WithEvents BotGuardarRelatorios As System.Windows.Forms.Button
    Friend WithEvents PanelOpEnvioGuardar As System.Windows.Forms.Panel
    Friend WithEvents LabBCCBulking As System.Windows.Forms.Label
    Friend WithEvents FlowPanelOpEnvioTemp As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DiagAbrirFicheiros As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BotParaRemovEmailsMemoria As System.Windows.Forms.Button
    Friend WithEvents DiagGuardarFicheiros As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BotMensagemEmailEditar As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChangeLanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortuguesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EspanolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrancesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckUpdatesToolStripMenuItemMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AutomaticCheckWeeklyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomaticCheckMonthlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomaticCheckNoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitHomepageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFBotCheckUpdates As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotHomepage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LocalizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BotPreverEnvio As System.Windows.Forms.Button
    Friend WithEvents BotPreverSeguinte As System.Windows.Forms.Button
    Friend WithEvents CheckPreverEnvioComBoldVars As System.Windows.Forms.CheckBox
    Friend WithEvents CheckPreverEnvioVerOpcoes As System.Windows.Forms.CheckBox
    Friend WithEvents BotParaRetirarNomesDosEmails As System.Windows.Forms.Button
    Friend WithEvents CheckParaCriarNomesSemNumeros As System.Windows.Forms.CheckBox
    Friend WithEvents BotParaRetirarNumerosDosNomes As System.Windows.Forms.Button
    Friend WithEvents BarraDeEstadoTexto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BarraDeProgresso As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents LabAlertaVarsReservadas As System.Windows.Forms.Label
    Friend WithEvents CheckSom As System.Windows.Forms.CheckBox
    Friend WithEvents AjudasToolTipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckPlainTextVersion As System.Windows.Forms.CheckBox
    Friend WithEvents MenuNotifyIcon As SubmenuContextMenu
    Friend WithEvents MenuTabelas As SubmenuContextMenu
    Friend WithEvents MenuNotifyRestaurar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNotifySair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTabelasCopiar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTabelasAdicionar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTabelasColar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTabelasEliminar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuTabelasEditar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNotifyLabel As HighlightedMenuItem
    Friend WithEvents MenuTabelasLabel As HighlightedMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerAlternativaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotBaloes As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotVerAlternativa As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuTabelasModificar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTabelasRemover As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuTabelasSeleccionarTudo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuTabelasLocalizar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuTabelasBaralhar As System.Windows.Forms.ToolStripMenuItem

    Private _isClosing As Boolean
    Private _defaultSubject As String
    Private _defaultSender As String
    Private _defaultRecipient As String
    Private _defaultFooter As String
    Private _subjectList As List(Of String)
    Private _mainSettings As ChartPainter
    Private _windowSize As Size
    Private _isMaximized As Boolean
    Private _isLoadingFile As Boolean
    Private _meanValue As Double
    Private _listColumnRatioPrimary As Double
    Private _listColumnRatioSecondary As Double
    Private _detailColumnRatio As Double
    Private _quadColumnRatioFirst As Double
    Private _averageValue As Double
    Private _elapsedSeconds As Double
    Private _valueHistory As List(Of Double)
    Private _emailQueue As List(Of String)
    Private _queueIndex As Integer
    Private _highlightIndex As Integer
    Private _chartValues As Double()
    Private _backupSettings As ChartPainter
    Private _detailSorter As ColumnSorter
    Private _nameSorter As ColumnSorter
    Private _barConfig As ColumnSorter
    Private _quadSorter As ColumnSorter
    Private _exportConfig As ColumnSorter
    Private _lineLabels As String()
    Private _lineOptions As ColumnSorter.ConfigOption()
    Private _pieLabels As String()
    Private _pieOptions As ColumnSorter.ConfigOption()
    Private _barLabels As String()
    Private _barOptions As ColumnSorter.ConfigOption()
    Private _summaryLabels As String()
    Private _summaryOptions As ColumnSorter.ConfigOption()
    Private _exportLabels As String()
    Private _exportOptions As ColumnSorter.ConfigOption()
    Private _isLineChartReady As Boolean
    Private _isPieChartReady As Boolean
    Private _isBarChartReady As Boolean
    Private _chartTitle As String
    Private _isChartVisible As Boolean
    Private _chartWidth As Integer
    Private _chartFileName As String
    Private _chartHeight As Integer
    Private _chartFormat As String
    Private _isChartDirty As Boolean
End Class
