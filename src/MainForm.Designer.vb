<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuPrincipal = New System.Windows.Forms.MenuStrip()
        Me.BarraDeFerramentas = New System.Windows.Forms.ToolStrip()
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.TabEmail = New System.Windows.Forms.TabPage()
        Me.BarraDeEstado = New System.Windows.Forms.StatusStrip()
        Me.FichToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FerramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelTabEmailEOpcoes = New System.Windows.Forms.Panel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BFBotNovo = New System.Windows.Forms.ToolStripButton()
        Me.BFBotAbrir = New System.Windows.Forms.ToolStripButton()
        Me.BFBotLinguas = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BFBotGuardar = New System.Windows.Forms.ToolStripButton()
        Me.BFBotGuardarComo = New System.Windows.Forms.ToolStripButton()
        Me.LinguasPortuguesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasEspanholToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasInglesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasFrancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotCortar = New System.Windows.Forms.ToolStripButton()
        Me.BFBotCopiar = New System.Windows.Forms.ToolStripButton()
        Me.BFBotColar = New System.Windows.Forms.ToolStripButton()
        Me.BFBotApagar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotLocalizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotReduzir = New System.Windows.Forms.ToolStripButton()
        Me.BFBotAmpliar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotParar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotPausa = New System.Windows.Forms.ToolStripButton()
        Me.BFBotEnviar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotAjuda = New System.Windows.Forms.ToolStripButton()
        Me.BFBotSystemTray = New System.Windows.Forms.ToolStripButton()
        Me.BFBotSair = New System.Windows.Forms.ToolStripButton()
        Me.NovaSessaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirSessaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarSessaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarSessaoComoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarEmailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PausarEmailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PararEmailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BFBotSeleccionarTudo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CortarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApagarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelecTudoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarDadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimTrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AumentarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiminuirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaSubToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.BoxCorpoEmail = New System.Windows.Forms.TextBox()
        Me.LabAssuntosEmail = New System.Windows.Forms.Label()
        Me.BotAbrirFichCorpoEmail = New System.Windows.Forms.Button()
        Me.BotGuardarFichCorpoEmail = New System.Windows.Forms.Button()
        Me.CheckHTMLEmail = New System.Windows.Forms.CheckBox()
        Me.LabPanelVarsSub = New System.Windows.Forms.Label()
        Me.TabPreverEmail = New System.Windows.Forms.TabPage()
        Me.TabEnviar = New System.Windows.Forms.TabPage()
        Me.LabPanelAnexos = New System.Windows.Forms.Label()
        Me.BotRemovAnexos = New System.Windows.Forms.Button()
        Me.BotAdicAnexos = New System.Windows.Forms.Button()
        Me.TabelaAnexos = New DoubleBufferedListView()
        Me.PanelGraficos = New System.Windows.Forms.Panel()
        Me.PainelTrackBar = New System.Windows.Forms.Panel()
        Me.TrackBar = New System.Windows.Forms.TrackBar()
        Me.CheckPontosGraficoLinhas = New System.Windows.Forms.CheckBox()
        Me.BotGravarGraficoLinhas = New System.Windows.Forms.PictureBox()
        Me.BotGravarGraficoQueijo = New System.Windows.Forms.PictureBox()
        Me.PainelParametrosGraficos = New System.Windows.Forms.Panel()
        Me.CheckTipoValUlt = New System.Windows.Forms.RadioButton()
        Me.CheckTipoValMed = New System.Windows.Forms.RadioButton()
        Me.CheckTipoValMin = New System.Windows.Forms.RadioButton()
        Me.CheckTipoValMax = New System.Windows.Forms.RadioButton()
        Me.CheckAutoActGraficoLinhas = New System.Windows.Forms.CheckBox()
        Me.CheckAutoActGraficoQueijo = New System.Windows.Forms.CheckBox()
        Me.BoxGraficoQueijo = New System.Windows.Forms.PictureBox()
        Me.BoxGraficoLinhas = New System.Windows.Forms.PictureBox()
        Me.TabDePara = New System.Windows.Forms.TabPage()
        Me.TabelaEmailsPara = New DoubleBufferedListView()
        Me.LabPanelRemetentes = New System.Windows.Forms.Label()
        Me.LabDestinProcurar = New System.Windows.Forms.Label()
        Me.BoxDestinProcurar = New System.Windows.Forms.TextBox()
        Me.BotParaAdicEmail = New System.Windows.Forms.Button()
        Me.BotParaAbrirLista = New System.Windows.Forms.Button()
        Me.BotParaRemovEmail = New System.Windows.Forms.Button()
        Me.BotParaGuardarLista = New System.Windows.Forms.Button()
        Me.PanelHeadSettings = New System.Windows.Forms.Panel()
        Me.LabPanelHeadSettings = New System.Windows.Forms.Label()
        Me.LabPrioridade = New System.Windows.Forms.Label()
        Me.CheckPedirReciboLeitura = New System.Windows.Forms.CheckBox()
        Me.LabPrivacidade = New System.Windows.Forms.Label()
        Me.CheckPedirReciboEntrega = New System.Windows.Forms.CheckBox()
        Me.ComboPrioridade = New System.Windows.Forms.ComboBox()
        Me.ComboPrivacidade = New System.Windows.Forms.ComboBox()
        Me.PanelBccBulking = New System.Windows.Forms.Panel()
        Me.CheckBCCBulkMostrarBCCHeaders = New System.Windows.Forms.CheckBox()
        Me.BoxBCCBulkParaComum = New System.Windows.Forms.TextBox()
        Me.LabBCCBulkNumMaxEndEmail = New System.Windows.Forms.Label()
        Me.LabBCCBulkParaComum = New System.Windows.Forms.Label()
        Me.BoxRelatorio = New System.Windows.Forms.TextBox()
        Me.LabPanelRelatorio = New System.Windows.Forms.Label()
        Me.Navegador = New System.Windows.Forms.WebBrowser()
        Me.CheckPanelBccBulking = New System.Windows.Forms.CheckBox()
        Me.PanelTabDePara = New System.Windows.Forms.Panel()
        Me.PanelRemetentes = New System.Windows.Forms.Panel()
        Me.BotRemovVarSubst = New System.Windows.Forms.Button()
        Me.BotAdicVarSubst = New System.Windows.Forms.Button()
        Me.TabelaVarSubst = New DoubleBufferedListView()
        Me.LabPanelDePara = New System.Windows.Forms.Label()
        Me.BotParaBaralharEmails = New System.Windows.Forms.Button()
        Me.CheckPanelEnviarCC = New System.Windows.Forms.CheckBox()
        Me.TabelaRemetentes = New DoubleBufferedListView()
        Me.LabRemetProcurar = New System.Windows.Forms.Label()
        Me.BoxRemetProcurar = New System.Windows.Forms.TextBox()
        Me.BotAdicRemetente = New System.Windows.Forms.Button()
        Me.BotApagarRemetente = New System.Windows.Forms.Button()
        Me.PanelEnviarCC = New System.Windows.Forms.Panel()
        Me.BoxEnviarCCEmails = New System.Windows.Forms.TextBox()
        Me.LabEnviarCCEmails = New System.Windows.Forms.Label()
        Me.CheckEnviarCCEmailsBCC = New System.Windows.Forms.CheckBox()
        Me.BotAbrirListaRemet = New System.Windows.Forms.Button()
        Me.BotGuardarListaRemet = New System.Windows.Forms.Button()
        Me.LabParaOrdemEnvio = New System.Windows.Forms.Label()
        Me.RadioParaEnviarASeleccionados = New System.Windows.Forms.RadioButton()
        Me.RadioParaEnviarATodos = New System.Windows.Forms.RadioButton()
        Me.BotParaAdicEmailsMemoria = New System.Windows.Forms.Button()
        Me.LabMensagemEmail = New System.Windows.Forms.Label()
        Me.BotRemovAssunto = New System.Windows.Forms.Button()
        Me.BotAdicAssunto = New System.Windows.Forms.Button()
        Me.PanelVarsSubs = New System.Windows.Forms.Panel()
        Me.BotModifVarSubst = New System.Windows.Forms.Button()
        Me.BotModifAssunto = New System.Windows.Forms.Button()
        Me.BotModifRemetente = New System.Windows.Forms.Button()
        Me.BotParaModifEmail = New System.Windows.Forms.Button()
        Me.PanelEstatisticas = New System.Windows.Forms.Panel()
        Me.PanelRelatorio = New System.Windows.Forms.Panel()
        Me.LabPanelOpEnvio = New System.Windows.Forms.Label()
        Me.PanelOpEnvio = New System.Windows.Forms.Panel()
        Me.LabPanelEstatisticas = New System.Windows.Forms.Label()
        Me.LabEstatEmailsEnviadosVal = New System.Windows.Forms.Label()
        Me.LabEstatEmailsEnviados = New System.Windows.Forms.Label()
        Me.BotEditarRelatorio = New System.Windows.Forms.Button()
        Me.BotGuardarRelatorio = New System.Windows.Forms.Button()
        Me.LabEstatTempoRestVal = New System.Windows.Forms.Label()
        Me.LabEstatTempoDecorVal = New System.Windows.Forms.Label()
        Me.LabEstatEnvFalhaVal = New System.Windows.Forms.Label()
        Me.LabEstatEndAProcessarVal = New System.Windows.Forms.Label()
        Me.LabEstatTempoRest = New System.Windows.Forms.Label()
        Me.LabEstatTempoDecor = New System.Windows.Forms.Label()
        Me.LabEstatEnvFalha = New System.Windows.Forms.Label()
        Me.LabEstatEndAProcessar = New System.Windows.Forms.Label()
        Me.LabEstatEndProcessados = New System.Windows.Forms.Label()
        Me.LabPanelBccBulking = New System.Windows.Forms.Label()
        Me.LabPanelEnviarCC = New System.Windows.Forms.Label()
        Me.RadioRemetUsarSelec = New System.Windows.Forms.RadioButton()
        Me.RadioRemetUsarTodos = New System.Windows.Forms.RadioButton()
        Me.ComboRemetUsoAleatorio = New System.Windows.Forms.ComboBox()
        Me.BoxBCCBulkNumEndEmailDe = New System.Windows.Forms.TextBox()
        Me.LabBCCBulkNumMaxEndEmailAte = New System.Windows.Forms.Label()
        Me.LabBCCBulkNumMaxEndEmailDe = New System.Windows.Forms.Label()
        Me.BoxBCCBulkNumEndEmailAte = New System.Windows.Forms.TextBox()
        Me.PanelAnexos = New System.Windows.Forms.Panel()
        Me.PanelEmail = New System.Windows.Forms.Panel()
        Me.LabPanelEmail = New System.Windows.Forms.Label()
        Me.LabOpEnvIntTempo = New System.Windows.Forms.Label()
        Me.BoxOpEnvIntTempoAte = New System.Windows.Forms.TextBox()
        Me.BoxOpEnvIntTempoDe = New System.Windows.Forms.TextBox()
        Me.LabOpEnvIntTempoAleat = New System.Windows.Forms.Label()
        Me.LabOpEnvIntTempoAte = New System.Windows.Forms.Label()
        Me.LabBCCBulkNumMaxEndEmailAleat = New System.Windows.Forms.Label()
        Me.LabOpEnvIntTempoEstTotal = New System.Windows.Forms.Label()
        Me.LabOpEnvIntTempoEstTotalVal = New System.Windows.Forms.Label()
        Me.LabPanelControlo = New System.Windows.Forms.Label()
        Me.PanelControlo = New System.Windows.Forms.Panel()
        Me.BotPainelContEnviar = New System.Windows.Forms.Button()
        Me.BotPainelContPausar = New System.Windows.Forms.Button()
        Me.BotPainelContParar = New System.Windows.Forms.Button()
        Me.TabelaAssuntosEmail = New DoubleBufferedListView()
        Me.CheckParaPorUserQdSemNome = New System.Windows.Forms.CheckBox()
        Me.CheckBCCBulkJuntarMesmoServ = New System.Windows.Forms.CheckBox()
        Me.BFBotGuardarDocumento = New System.Windows.Forms.ToolStripButton()
        Me.PanelNavegador = New System.Windows.Forms.Panel()
        Me.LabOpEnvIntTempoDe = New System.Windows.Forms.Label()
        Me.LabEstatEndProcessadosVal = New System.Windows.Forms.Label()
        Me.LabCamposExtraHeader = New System.Windows.Forms.Label()
        Me.BoxCamposExtraHeader = New System.Windows.Forms.TextBox()
        Me.FlowPanelNumBCC = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelDePara = New System.Windows.Forms.Panel()
        Me.PanelEnviar = New System.Windows.Forms.Panel()
        Me.LabPanelGraficos = New System.Windows.Forms.Label()
        Me.CheckGravarRelatorios = New System.Windows.Forms.CheckBox()
        Me.BoxGuardarRelatorios = New System.Windows.Forms.TextBox()
        Me.BotGuardarRelatorios = New System.Windows.Forms.Button()
        Me.PanelOpEnvioGuardar = New System.Windows.Forms.Panel()
        Me.LabBCCBulking = New System.Windows.Forms.Label()
        Me.FlowPanelOpEnvioTemp = New System.Windows.Forms.FlowLayoutPanel()
        Me.DiagAbrirFicheiros = New System.Windows.Forms.OpenFileDialog()
        Me.BotParaRemovEmailsMemoria = New System.Windows.Forms.Button()
        Me.DiagGuardarFicheiros = New System.Windows.Forms.SaveFileDialog()
        Me.BotMensagemEmailEditar = New System.Windows.Forms.Button()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangeLanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortuguesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EspanolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckUpdatesToolStripMenuItemMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.AutomaticCheckWeeklyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticCheckMonthlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticCheckNoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitHomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BFBotCheckUpdates = New System.Windows.Forms.ToolStripButton()
        Me.BFBotHomepage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.LocalizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotEditar = New System.Windows.Forms.ToolStripButton()
        Me.BotPreverEnvio = New System.Windows.Forms.Button()
        Me.BotPreverSeguinte = New System.Windows.Forms.Button()
        Me.CheckPreverEnvioComBoldVars = New System.Windows.Forms.CheckBox()
        Me.CheckPreverEnvioVerOpcoes = New System.Windows.Forms.CheckBox()
        Me.BotParaRetirarNomesDosEmails = New System.Windows.Forms.Button()
        Me.CheckParaCriarNomesSemNumeros = New System.Windows.Forms.CheckBox()
        Me.BotParaRetirarNumerosDosNomes = New System.Windows.Forms.Button()
        Me.BarraDeEstadoTexto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BarraDeProgresso = New System.Windows.Forms.ToolStripProgressBar()
        Me.LabAlertaVarsReservadas = New System.Windows.Forms.Label()
        Me.CheckSom = New System.Windows.Forms.CheckBox()
        Me.AjudasToolTipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckPlainTextVersion = New System.Windows.Forms.CheckBox()
        Me.MenuNotifyIcon = New SubmenuContextMenu()
        Me.MenuTabelas = New SubmenuContextMenu()
        Me.MenuNotifyRestaurar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNotifySair = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTabelasCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTabelasAdicionar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTabelasColar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTabelasEliminar = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuTabelasEditar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNotifyLabel = New HighlightedMenuItem(String.Empty)
        Me.MenuTabelasLabel = New HighlightedMenuItem(String.Empty)
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerAlternativaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotBaloes = New System.Windows.Forms.ToolStripButton()
        Me.BFBotVerAlternativa = New System.Windows.Forms.ToolStripButton()
        Me.MenuTabelasModificar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTabelasRemover = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuTabelasSeleccionarTudo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuTabelasLocalizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuTabelasBaralhar = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuspendLayout()
        Me.MenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichToolStripMenuItem, Me.EditarToolStripMenuItem, Me.VerToolStripMenuItem, Me.FerramToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.FichToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NovaSessaoToolStripMenuItem, Me.AbrirSessaoToolStripMenuItem, Me.GuardarSessaoToolStripMenuItem, Me.GuardarSessaoComoToolStripMenuItem, Me.ToolStripSeparator7, Me.GuardarDocumentoToolStripMenuItem, Me.ToolStripSeparator18, Me.EnviarEmailsToolStripMenuItem, Me.PausarEmailsToolStripMenuItem, Me.PararEmailsToolStripMenuItem, Me.ToolStripSeparator9, Me.SairToolStripMenuItem})
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CortarToolStripMenuItem, Me.CopiarToolStripMenuItem, Me.ColarToolStripMenuItem, Me.ApagarToolStripMenuItem, Me.ToolStripSeparator11, Me.SelecTudoToolStripMenuItem, Me.LocalizarToolStripMenuItem, Me.ToolStripSeparator13, Me.EditarDadosToolStripMenuItem})
        Me.VerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AumentarToolStripMenuItem, Me.DiminuirToolStripMenuItem, Me.ToolStripSeparator15, Me.VerAlternativaToolStripMenuItem, Me.AjudasToolTipToolStripMenuItem, Me.ChangeLanguageToolStripMenuItem, Me.ToolStripSeparator20, Me.MinimTrayToolStripMenuItem})
        Me.ChangeLanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortuguesToolStripMenuItem, Me.EspanolToolStripMenuItem, Me.EnglishToolStripMenuItem, Me.FrancesToolStripMenuItem})
        Me.FerramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckUpdatesToolStripMenuItemMenu, Me.VisitHomepageToolStripMenuItem})
        Me.CheckUpdatesToolStripMenuItemMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdatesToolStripMenuItem, Me.ToolStripSeparator12, Me.AutomaticCheckWeeklyToolStripMenuItem, Me.AutomaticCheckMonthlyToolStripMenuItem, Me.AutomaticCheckNoneToolStripMenuItem})
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjudaSubToolStripMenuItem, Me.ToolStripSeparator14, Me.AcercaToolStripMenuItem})
        Me.BarraDeFerramentas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BFBotNovo, Me.BFBotAbrir, Me.BFBotGuardar, Me.BFBotGuardarComo, Me.BFBotGuardarDocumento, Me.ToolStripSeparator1, Me.BFBotCortar, Me.BFBotCopiar, Me.BFBotColar, Me.BFBotApagar, Me.BFBotSeleccionarTudo, Me.BFBotEditar, Me.ToolStripSeparator2, Me.BFBotLocalizar, Me.ToolStripSeparator3, Me.BFBotReduzir, Me.BFBotAmpliar, Me.BFBotVerAlternativa, Me.BFBotBaloes, Me.ToolStripSeparator4, Me.BFBotEnviar, Me.BFBotPausa, Me.BFBotParar, Me.ToolStripSeparator5, Me.BFBotLinguas, Me.BFBotCheckUpdates, Me.BFBotHomepage, Me.ToolStripSeparator16, Me.BFBotAjuda, Me.ToolStripSeparator6, Me.BFBotSystemTray, Me.ToolStripSeparator10, Me.BFBotSair})
        Me.BFBotLinguas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinguasPortuguesToolStripMenuItem, Me.LinguasEspanholToolStripMenuItem, Me.LinguasInglesToolStripMenuItem, Me.LinguasFrancesToolStripMenuItem})
        Me.BarraDeEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BarraDeEstadoTexto, Me.BarraDeProgresso})
        Me.MenuNotifyIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNotifyLabel, Me.ToolStripSeparator17, Me.MenuNotifyRestaurar, Me.MenuNotifySair})
        Me.MenuTabelas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuTabelasLabel, Me.ToolStripSeparator19, Me.MenuTabelasAdicionar, Me.MenuTabelasModificar, Me.MenuTabelasEditar, Me.MenuTabelasRemover, Me.MenuTabelasEliminar, Me.Separador2, Me.MenuTabelasCopiar, Me.MenuTabelasColar, Me.ToolStripSeparator21, Me.MenuTabelasSeleccionarTudo, Me.ToolStripSeparator22, Me.MenuTabelasLocalizar, Me.ToolStripSeparator23, Me.MenuTabelasBaralhar, Me.ToolStripSeparator24, Me.ToolStripSeparator8})
        Me.FichToolStripMenuItem.Name = "FichToolStripMenuItem"
        Me.FerramToolStripMenuItem.Name = "FerramToolStripMenuItem"
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.BFBotNovo.Name = "BFBotNovo"
        Me.BFBotAbrir.Name = "BFBotAbrir"
        Me.BFBotLinguas.Name = "BFBotLinguas"
        Me.BFBotGuardar.Name = "BFBotGuardar"
        Me.BFBotGuardarComo.Name = "BFBotGuardarComo"
        Me.LinguasPortuguesToolStripMenuItem.Name = "LinguasPortuguesToolStripMenuItem"
        Me.LinguasEspanholToolStripMenuItem.Name = "LinguasEspanholToolStripMenuItem"
        Me.LinguasInglesToolStripMenuItem.Name = "LinguasInglesToolStripMenuItem"
        Me.LinguasFrancesToolStripMenuItem.Name = "LinguasFrancesToolStripMenuItem"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.BFBotCortar.Name = "BFBotCortar"
        Me.BFBotCopiar.Name = "BFBotCopiar"
        Me.BFBotColar.Name = "BFBotColar"
        Me.BFBotApagar.Name = "BFBotApagar"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.BFBotLocalizar.Name = "BFBotLocalizar"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.BFBotReduzir.Name = "BFBotReduzir"
        Me.BFBotAmpliar.Name = "BFBotAmpliar"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.BFBotParar.Name = "BFBotParar"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.BFBotPausa.Name = "BFBotPausa"
        Me.BFBotEnviar.Name = "BFBotEnviar"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.BFBotAjuda.Name = "BFBotAjuda"
        Me.BFBotSystemTray.Name = "BFBotSystemTray"
        Me.BFBotSair.Name = "BFBotSair"
        Me.NovaSessaoToolStripMenuItem.Name = "NovaSessaoToolStripMenuItem"
        Me.AbrirSessaoToolStripMenuItem.Name = "AbrirSessaoToolStripMenuItem"
        Me.GuardarSessaoToolStripMenuItem.Name = "GuardarSessaoToolStripMenuItem"
        Me.GuardarSessaoComoToolStripMenuItem.Name = "GuardarSessaoComoToolStripMenuItem"
        Me.EnviarEmailsToolStripMenuItem.Name = "EnviarEmailsToolStripMenuItem"
        Me.PausarEmailsToolStripMenuItem.Name = "PausarEmailsToolStripMenuItem"
        Me.PararEmailsToolStripMenuItem.Name = "PararEmailsToolStripMenuItem"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.VerToolStripMenuItem.Name = "VerToolStripMenuItem"
        Me.BFBotSeleccionarTudo.Name = "BFBotSeleccionarTudo"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.CortarToolStripMenuItem.Name = "CortarToolStripMenuItem"
        Me.CopiarToolStripMenuItem.Name = "CopiarToolStripMenuItem"
        Me.ColarToolStripMenuItem.Name = "ColarToolStripMenuItem"
        Me.ApagarToolStripMenuItem.Name = "ApagarToolStripMenuItem"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.SelecTudoToolStripMenuItem.Name = "SelecTudoToolStripMenuItem"
        Me.EditarDadosToolStripMenuItem.Name = "EditarDadosToolStripMenuItem"
        Me.MinimTrayToolStripMenuItem.Name = "MinimTrayToolStripMenuItem"
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.AumentarToolStripMenuItem.Name = "AumentarToolStripMenuItem"
        Me.DiminuirToolStripMenuItem.Name = "DiminuirToolStripMenuItem"
        Me.AjudaSubToolStripMenuItem.Name = "AjudaSubToolStripMenuItem"
        Me.AcercaToolStripMenuItem.Name = "AcercaToolStripMenuItem"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.BFBotGuardarDocumento.Name = "BFBotGuardarDocumento"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ChangeLanguageToolStripMenuItem.Name = "ChangeLanguageToolStripMenuItem"
        Me.PortuguesToolStripMenuItem.Name = "PortuguesToolStripMenuItem"
        Me.EspanolToolStripMenuItem.Name = "EspanolToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.FrancesToolStripMenuItem.Name = "FrancesToolStripMenuItem"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.CheckUpdatesToolStripMenuItemMenu.Name = "CheckUpdatesToolStripMenuItemMenu"
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.AutomaticCheckWeeklyToolStripMenuItem.Name = "AutomaticCheckWeeklyToolStripMenuItem"
        Me.AutomaticCheckMonthlyToolStripMenuItem.Name = "AutomaticCheckMonthlyToolStripMenuItem"
        Me.AutomaticCheckNoneToolStripMenuItem.Name = "AutomaticCheckNoneToolStripMenuItem"
        Me.VisitHomepageToolStripMenuItem.Name = "VisitHomepageToolStripMenuItem"
        Me.BFBotCheckUpdates.Name = "BFBotCheckUpdates"
        Me.BFBotHomepage.Name = "BFBotHomepage"
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.LocalizarToolStripMenuItem.Name = "LocalizarToolStripMenuItem"
        Me.GuardarDocumentoToolStripMenuItem.Name = "GuardarDocumentoToolStripMenuItem"
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.BFBotEditar.Name = "BFBotEditar"
        Me.BarraDeEstadoTexto.Name = "BarraDeEstadoTexto"
        Me.BarraDeProgresso.Name = "BarraDeProgresso"
        Me.AjudasToolTipToolStripMenuItem.Name = "AjudasToolTipToolStripMenuItem"
        Me.MenuNotifyRestaurar.Name = "MenuNotifyRestaurar"
        Me.MenuNotifySair.Name = "MenuNotifySair"
        Me.MenuTabelasCopiar.Name = "MenuTabelasCopiar"
        Me.MenuTabelasAdicionar.Name = "MenuTabelasAdicionar"
        Me.MenuTabelasColar.Name = "MenuTabelasColar"
        Me.MenuTabelasEliminar.Name = "MenuTabelasEliminar"
        Me.Separador2.Name = "Separador2"
        Me.MenuTabelasEditar.Name = "MenuTabelasEditar"
        Me.MenuNotifyLabel.Name = "MenuNotifyLabel"
        Me.MenuTabelasLabel.Name = "MenuTabelasLabel"
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.VerAlternativaToolStripMenuItem.Name = "VerAlternativaToolStripMenuItem"
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.BFBotBaloes.Name = "BFBotBaloes"
        Me.BFBotVerAlternativa.Name = "BFBotVerAlternativa"
        Me.MenuTabelasModificar.Name = "MenuTabelasModificar"
        Me.MenuTabelasRemover.Name = "MenuTabelasRemover"
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.MenuTabelasSeleccionarTudo.Name = "MenuTabelasSeleccionarTudo"
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.MenuTabelasLocalizar.Name = "MenuTabelasLocalizar"
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.MenuTabelasBaralhar.Name = "MenuTabelasBaralhar"
        Me.TabEmail.Name = "TabEmail"
        Me.TabEmail.AutoScroll = True
        Me.PanelTabEmailEOpcoes.Name = "PanelTabEmailEOpcoes"
        Me.PanelEmail.Name = "PanelEmail"
        Me.LabPanelEmail.Name = "LabPanelEmail"
        Me.LabPanelEmail.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelEmail.Size = New System.Drawing.Size(460, 20)
        Me.PanelEmail.Controls.Add(Me.LabPanelEmail)
        Me.LabAssuntosEmail.Name = "LabAssuntosEmail"
        Me.LabAssuntosEmail.Location = New System.Drawing.Point(4, 28)
        Me.LabAssuntosEmail.Size = New System.Drawing.Size(200, 24)
        Me.PanelEmail.Controls.Add(Me.LabAssuntosEmail)
        Me.TabelaAssuntosEmail.Name = "TabelaAssuntosEmail"
        Me.TabelaAssuntosEmail.Location = New System.Drawing.Point(4, 56)
        Me.TabelaAssuntosEmail.Size = New System.Drawing.Size(440, 150)
        Me.PanelEmail.Controls.Add(Me.TabelaAssuntosEmail)
        Me.BotAdicAssunto.Name = "BotAdicAssunto"
        Me.BotAdicAssunto.Location = New System.Drawing.Point(4, 210)
        Me.BotAdicAssunto.Size = New System.Drawing.Size(100, 24)
        Me.PanelEmail.Controls.Add(Me.BotAdicAssunto)
        Me.BotModifAssunto.Name = "BotModifAssunto"
        Me.BotModifAssunto.Location = New System.Drawing.Point(108, 210)
        Me.BotModifAssunto.Size = New System.Drawing.Size(100, 24)
        Me.PanelEmail.Controls.Add(Me.BotModifAssunto)
        Me.BotRemovAssunto.Name = "BotRemovAssunto"
        Me.BotRemovAssunto.Location = New System.Drawing.Point(212, 210)
        Me.BotRemovAssunto.Size = New System.Drawing.Size(100, 24)
        Me.PanelEmail.Controls.Add(Me.BotRemovAssunto)
        Me.LabMensagemEmail.Name = "LabMensagemEmail"
        Me.LabMensagemEmail.Location = New System.Drawing.Point(4, 238)
        Me.LabMensagemEmail.Size = New System.Drawing.Size(200, 24)
        Me.PanelEmail.Controls.Add(Me.LabMensagemEmail)
        Me.BoxCorpoEmail.Name = "BoxCorpoEmail"
        Me.BoxCorpoEmail.Multiline = True
        Me.BoxCorpoEmail.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.BoxCorpoEmail.Location = New System.Drawing.Point(4, 266)
        Me.BoxCorpoEmail.Size = New System.Drawing.Size(440, 120)
        Me.PanelEmail.Controls.Add(Me.BoxCorpoEmail)
        Me.BotAbrirFichCorpoEmail.Name = "BotAbrirFichCorpoEmail"
        Me.BotAbrirFichCorpoEmail.Location = New System.Drawing.Point(4, 390)
        Me.BotAbrirFichCorpoEmail.Size = New System.Drawing.Size(100, 24)
        Me.PanelEmail.Controls.Add(Me.BotAbrirFichCorpoEmail)
        Me.BotGuardarFichCorpoEmail.Name = "BotGuardarFichCorpoEmail"
        Me.BotGuardarFichCorpoEmail.Location = New System.Drawing.Point(108, 390)
        Me.BotGuardarFichCorpoEmail.Size = New System.Drawing.Size(100, 24)
        Me.PanelEmail.Controls.Add(Me.BotGuardarFichCorpoEmail)
        Me.BotMensagemEmailEditar.Name = "BotMensagemEmailEditar"
        Me.BotMensagemEmailEditar.Location = New System.Drawing.Point(212, 390)
        Me.BotMensagemEmailEditar.Size = New System.Drawing.Size(100, 24)
        Me.PanelEmail.Controls.Add(Me.BotMensagemEmailEditar)
        Me.CheckHTMLEmail.Name = "CheckHTMLEmail"
        Me.CheckHTMLEmail.Location = New System.Drawing.Point(4, 418)
        Me.CheckHTMLEmail.Size = New System.Drawing.Size(200, 24)
        Me.PanelEmail.Controls.Add(Me.CheckHTMLEmail)
        Me.CheckPlainTextVersion.Name = "CheckPlainTextVersion"
        Me.CheckPlainTextVersion.Location = New System.Drawing.Point(208, 418)
        Me.CheckPlainTextVersion.Size = New System.Drawing.Size(200, 24)
        Me.PanelEmail.Controls.Add(Me.CheckPlainTextVersion)
        Me.PanelEmail.Location = New System.Drawing.Point(4, 4)
        Me.PanelEmail.Size = New System.Drawing.Size(472, 450)
        Me.PanelEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTabEmailEOpcoes.Controls.Add(Me.PanelEmail)
        Me.PanelVarsSubs.Name = "PanelVarsSubs"
        Me.LabPanelVarsSub.Name = "LabPanelVarsSub"
        Me.LabPanelVarsSub.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelVarsSub.Size = New System.Drawing.Size(460, 20)
        Me.PanelVarsSubs.Controls.Add(Me.LabPanelVarsSub)
        Me.TabelaVarSubst.Name = "TabelaVarSubst"
        Me.TabelaVarSubst.Location = New System.Drawing.Point(4, 28)
        Me.TabelaVarSubst.Size = New System.Drawing.Size(440, 150)
        Me.PanelVarsSubs.Controls.Add(Me.TabelaVarSubst)
        Me.BotAdicVarSubst.Name = "BotAdicVarSubst"
        Me.BotAdicVarSubst.Location = New System.Drawing.Point(4, 182)
        Me.BotAdicVarSubst.Size = New System.Drawing.Size(100, 24)
        Me.PanelVarsSubs.Controls.Add(Me.BotAdicVarSubst)
        Me.BotModifVarSubst.Name = "BotModifVarSubst"
        Me.BotModifVarSubst.Location = New System.Drawing.Point(108, 182)
        Me.BotModifVarSubst.Size = New System.Drawing.Size(100, 24)
        Me.PanelVarsSubs.Controls.Add(Me.BotModifVarSubst)
        Me.BotRemovVarSubst.Name = "BotRemovVarSubst"
        Me.BotRemovVarSubst.Location = New System.Drawing.Point(212, 182)
        Me.BotRemovVarSubst.Size = New System.Drawing.Size(100, 24)
        Me.PanelVarsSubs.Controls.Add(Me.BotRemovVarSubst)
        Me.LabAlertaVarsReservadas.Name = "LabAlertaVarsReservadas"
        Me.LabAlertaVarsReservadas.Location = New System.Drawing.Point(4, 210)
        Me.LabAlertaVarsReservadas.Size = New System.Drawing.Size(200, 24)
        Me.PanelVarsSubs.Controls.Add(Me.LabAlertaVarsReservadas)
        Me.PanelVarsSubs.Location = New System.Drawing.Point(482, 4)
        Me.PanelVarsSubs.Size = New System.Drawing.Size(472, 242)
        Me.PanelVarsSubs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTabEmailEOpcoes.Controls.Add(Me.PanelVarsSubs)
        Me.PanelAnexos.Name = "PanelAnexos"
        Me.LabPanelAnexos.Name = "LabPanelAnexos"
        Me.LabPanelAnexos.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelAnexos.Size = New System.Drawing.Size(460, 20)
        Me.PanelAnexos.Controls.Add(Me.LabPanelAnexos)
        Me.TabelaAnexos.Name = "TabelaAnexos"
        Me.TabelaAnexos.Location = New System.Drawing.Point(4, 28)
        Me.TabelaAnexos.Size = New System.Drawing.Size(440, 150)
        Me.PanelAnexos.Controls.Add(Me.TabelaAnexos)
        Me.BotAdicAnexos.Name = "BotAdicAnexos"
        Me.BotAdicAnexos.Location = New System.Drawing.Point(4, 182)
        Me.BotAdicAnexos.Size = New System.Drawing.Size(100, 24)
        Me.PanelAnexos.Controls.Add(Me.BotAdicAnexos)
        Me.BotRemovAnexos.Name = "BotRemovAnexos"
        Me.BotRemovAnexos.Location = New System.Drawing.Point(108, 182)
        Me.BotRemovAnexos.Size = New System.Drawing.Size(100, 24)
        Me.PanelAnexos.Controls.Add(Me.BotRemovAnexos)
        Me.PanelAnexos.Location = New System.Drawing.Point(4, 460)
        Me.PanelAnexos.Size = New System.Drawing.Size(472, 214)
        Me.PanelAnexos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTabEmailEOpcoes.Controls.Add(Me.PanelAnexos)
        Me.PanelHeadSettings.Name = "PanelHeadSettings"
        Me.LabPanelHeadSettings.Name = "LabPanelHeadSettings"
        Me.LabPanelHeadSettings.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelHeadSettings.Size = New System.Drawing.Size(460, 20)
        Me.PanelHeadSettings.Controls.Add(Me.LabPanelHeadSettings)
        Me.LabPrioridade.Name = "LabPrioridade"
        Me.LabPrioridade.Location = New System.Drawing.Point(4, 28)
        Me.LabPrioridade.Size = New System.Drawing.Size(200, 24)
        Me.PanelHeadSettings.Controls.Add(Me.LabPrioridade)
        Me.ComboPrioridade.Name = "ComboPrioridade"
        Me.ComboPrioridade.Location = New System.Drawing.Point(208, 28)
        Me.ComboPrioridade.Size = New System.Drawing.Size(200, 24)
        Me.PanelHeadSettings.Controls.Add(Me.ComboPrioridade)
        Me.LabPrivacidade.Name = "LabPrivacidade"
        Me.LabPrivacidade.Location = New System.Drawing.Point(4, 56)
        Me.LabPrivacidade.Size = New System.Drawing.Size(200, 24)
        Me.PanelHeadSettings.Controls.Add(Me.LabPrivacidade)
        Me.ComboPrivacidade.Name = "ComboPrivacidade"
        Me.ComboPrivacidade.Location = New System.Drawing.Point(208, 56)
        Me.ComboPrivacidade.Size = New System.Drawing.Size(200, 24)
        Me.PanelHeadSettings.Controls.Add(Me.ComboPrivacidade)
        Me.CheckPedirReciboLeitura.Name = "CheckPedirReciboLeitura"
        Me.CheckPedirReciboLeitura.Location = New System.Drawing.Point(4, 84)
        Me.CheckPedirReciboLeitura.Size = New System.Drawing.Size(200, 24)
        Me.PanelHeadSettings.Controls.Add(Me.CheckPedirReciboLeitura)
        Me.CheckPedirReciboEntrega.Name = "CheckPedirReciboEntrega"
        Me.CheckPedirReciboEntrega.Location = New System.Drawing.Point(208, 84)
        Me.CheckPedirReciboEntrega.Size = New System.Drawing.Size(200, 24)
        Me.PanelHeadSettings.Controls.Add(Me.CheckPedirReciboEntrega)
        Me.LabCamposExtraHeader.Name = "LabCamposExtraHeader"
        Me.LabCamposExtraHeader.Location = New System.Drawing.Point(4, 112)
        Me.LabCamposExtraHeader.Size = New System.Drawing.Size(200, 24)
        Me.PanelHeadSettings.Controls.Add(Me.LabCamposExtraHeader)
        Me.BoxCamposExtraHeader.Name = "BoxCamposExtraHeader"
        Me.BoxCamposExtraHeader.Location = New System.Drawing.Point(208, 112)
        Me.BoxCamposExtraHeader.Size = New System.Drawing.Size(200, 24)
        Me.PanelHeadSettings.Controls.Add(Me.BoxCamposExtraHeader)
        Me.PanelHeadSettings.Location = New System.Drawing.Point(482, 460)
        Me.PanelHeadSettings.Size = New System.Drawing.Size(472, 144)
        Me.PanelHeadSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTabEmailEOpcoes.Controls.Add(Me.PanelHeadSettings)
        Me.PanelTabEmailEOpcoes.Location = New System.Drawing.Point(4, 4)
        Me.PanelTabEmailEOpcoes.Size = New System.Drawing.Size(990, 682)
        Me.PanelTabEmailEOpcoes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabEmail.Controls.Add(Me.PanelTabEmailEOpcoes)
        Me.TabDePara.Name = "TabDePara"
        Me.TabDePara.AutoScroll = True
        Me.PanelTabDePara.Name = "PanelTabDePara"
        Me.PanelRemetentes.Name = "PanelRemetentes"
        Me.LabPanelRemetentes.Name = "LabPanelRemetentes"
        Me.LabPanelRemetentes.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelRemetentes.Size = New System.Drawing.Size(460, 20)
        Me.PanelRemetentes.Controls.Add(Me.LabPanelRemetentes)
        Me.TabelaRemetentes.Name = "TabelaRemetentes"
        Me.TabelaRemetentes.Location = New System.Drawing.Point(4, 28)
        Me.TabelaRemetentes.Size = New System.Drawing.Size(440, 150)
        Me.PanelRemetentes.Controls.Add(Me.TabelaRemetentes)
        Me.LabRemetProcurar.Name = "LabRemetProcurar"
        Me.LabRemetProcurar.Location = New System.Drawing.Point(4, 182)
        Me.LabRemetProcurar.Size = New System.Drawing.Size(200, 24)
        Me.PanelRemetentes.Controls.Add(Me.LabRemetProcurar)
        Me.BoxRemetProcurar.Name = "BoxRemetProcurar"
        Me.BoxRemetProcurar.Location = New System.Drawing.Point(208, 182)
        Me.BoxRemetProcurar.Size = New System.Drawing.Size(200, 24)
        Me.PanelRemetentes.Controls.Add(Me.BoxRemetProcurar)
        Me.BotAdicRemetente.Name = "BotAdicRemetente"
        Me.BotAdicRemetente.Location = New System.Drawing.Point(4, 210)
        Me.BotAdicRemetente.Size = New System.Drawing.Size(100, 24)
        Me.PanelRemetentes.Controls.Add(Me.BotAdicRemetente)
        Me.BotModifRemetente.Name = "BotModifRemetente"
        Me.BotModifRemetente.Location = New System.Drawing.Point(108, 210)
        Me.BotModifRemetente.Size = New System.Drawing.Size(100, 24)
        Me.PanelRemetentes.Controls.Add(Me.BotModifRemetente)
        Me.BotApagarRemetente.Name = "BotApagarRemetente"
        Me.BotApagarRemetente.Location = New System.Drawing.Point(212, 210)
        Me.BotApagarRemetente.Size = New System.Drawing.Size(100, 24)
        Me.PanelRemetentes.Controls.Add(Me.BotApagarRemetente)
        Me.BotAbrirListaRemet.Name = "BotAbrirListaRemet"
        Me.BotAbrirListaRemet.Location = New System.Drawing.Point(316, 210)
        Me.BotAbrirListaRemet.Size = New System.Drawing.Size(100, 24)
        Me.PanelRemetentes.Controls.Add(Me.BotAbrirListaRemet)
        Me.BotGuardarListaRemet.Name = "BotGuardarListaRemet"
        Me.BotGuardarListaRemet.Location = New System.Drawing.Point(4, 238)
        Me.BotGuardarListaRemet.Size = New System.Drawing.Size(100, 24)
        Me.PanelRemetentes.Controls.Add(Me.BotGuardarListaRemet)
        Me.RadioRemetUsarSelec.Name = "RadioRemetUsarSelec"
        Me.RadioRemetUsarSelec.Location = New System.Drawing.Point(108, 238)
        Me.RadioRemetUsarSelec.Size = New System.Drawing.Size(200, 24)
        Me.PanelRemetentes.Controls.Add(Me.RadioRemetUsarSelec)
        Me.RadioRemetUsarTodos.Name = "RadioRemetUsarTodos"
        Me.RadioRemetUsarTodos.Location = New System.Drawing.Point(4, 266)
        Me.RadioRemetUsarTodos.Size = New System.Drawing.Size(200, 24)
        Me.PanelRemetentes.Controls.Add(Me.RadioRemetUsarTodos)
        Me.ComboRemetUsoAleatorio.Name = "ComboRemetUsoAleatorio"
        Me.ComboRemetUsoAleatorio.Location = New System.Drawing.Point(208, 266)
        Me.ComboRemetUsoAleatorio.Size = New System.Drawing.Size(200, 24)
        Me.PanelRemetentes.Controls.Add(Me.ComboRemetUsoAleatorio)
        Me.PanelRemetentes.Location = New System.Drawing.Point(4, 4)
        Me.PanelRemetentes.Size = New System.Drawing.Size(472, 298)
        Me.PanelRemetentes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTabDePara.Controls.Add(Me.PanelRemetentes)
        Me.PanelDePara.Name = "PanelDePara"
        Me.LabPanelDePara.Name = "LabPanelDePara"
        Me.LabPanelDePara.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelDePara.Size = New System.Drawing.Size(460, 20)
        Me.PanelDePara.Controls.Add(Me.LabPanelDePara)
        Me.TabelaEmailsPara.Name = "TabelaEmailsPara"
        Me.TabelaEmailsPara.Location = New System.Drawing.Point(4, 28)
        Me.TabelaEmailsPara.Size = New System.Drawing.Size(440, 150)
        Me.PanelDePara.Controls.Add(Me.TabelaEmailsPara)
        Me.LabDestinProcurar.Name = "LabDestinProcurar"
        Me.LabDestinProcurar.Location = New System.Drawing.Point(4, 182)
        Me.LabDestinProcurar.Size = New System.Drawing.Size(200, 24)
        Me.PanelDePara.Controls.Add(Me.LabDestinProcurar)
        Me.BoxDestinProcurar.Name = "BoxDestinProcurar"
        Me.BoxDestinProcurar.Location = New System.Drawing.Point(208, 182)
        Me.BoxDestinProcurar.Size = New System.Drawing.Size(200, 24)
        Me.PanelDePara.Controls.Add(Me.BoxDestinProcurar)
        Me.BotParaAdicEmail.Name = "BotParaAdicEmail"
        Me.BotParaAdicEmail.Location = New System.Drawing.Point(4, 210)
        Me.BotParaAdicEmail.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaAdicEmail)
        Me.BotParaModifEmail.Name = "BotParaModifEmail"
        Me.BotParaModifEmail.Location = New System.Drawing.Point(108, 210)
        Me.BotParaModifEmail.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaModifEmail)
        Me.BotParaRemovEmail.Name = "BotParaRemovEmail"
        Me.BotParaRemovEmail.Location = New System.Drawing.Point(212, 210)
        Me.BotParaRemovEmail.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaRemovEmail)
        Me.BotParaAbrirLista.Name = "BotParaAbrirLista"
        Me.BotParaAbrirLista.Location = New System.Drawing.Point(316, 210)
        Me.BotParaAbrirLista.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaAbrirLista)
        Me.BotParaGuardarLista.Name = "BotParaGuardarLista"
        Me.BotParaGuardarLista.Location = New System.Drawing.Point(4, 238)
        Me.BotParaGuardarLista.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaGuardarLista)
        Me.BotParaBaralharEmails.Name = "BotParaBaralharEmails"
        Me.BotParaBaralharEmails.Location = New System.Drawing.Point(108, 238)
        Me.BotParaBaralharEmails.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaBaralharEmails)
        Me.BotParaAdicEmailsMemoria.Name = "BotParaAdicEmailsMemoria"
        Me.BotParaAdicEmailsMemoria.Location = New System.Drawing.Point(212, 238)
        Me.BotParaAdicEmailsMemoria.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaAdicEmailsMemoria)
        Me.BotParaRemovEmailsMemoria.Name = "BotParaRemovEmailsMemoria"
        Me.BotParaRemovEmailsMemoria.Location = New System.Drawing.Point(316, 238)
        Me.BotParaRemovEmailsMemoria.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaRemovEmailsMemoria)
        Me.BotParaRetirarNomesDosEmails.Name = "BotParaRetirarNomesDosEmails"
        Me.BotParaRetirarNomesDosEmails.Location = New System.Drawing.Point(4, 266)
        Me.BotParaRetirarNomesDosEmails.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaRetirarNomesDosEmails)
        Me.BotParaRetirarNumerosDosNomes.Name = "BotParaRetirarNumerosDosNomes"
        Me.BotParaRetirarNumerosDosNomes.Location = New System.Drawing.Point(108, 266)
        Me.BotParaRetirarNumerosDosNomes.Size = New System.Drawing.Size(100, 24)
        Me.PanelDePara.Controls.Add(Me.BotParaRetirarNumerosDosNomes)
        Me.CheckParaCriarNomesSemNumeros.Name = "CheckParaCriarNomesSemNumeros"
        Me.CheckParaCriarNomesSemNumeros.Location = New System.Drawing.Point(212, 266)
        Me.CheckParaCriarNomesSemNumeros.Size = New System.Drawing.Size(200, 24)
        Me.PanelDePara.Controls.Add(Me.CheckParaCriarNomesSemNumeros)
        Me.CheckParaPorUserQdSemNome.Name = "CheckParaPorUserQdSemNome"
        Me.CheckParaPorUserQdSemNome.Location = New System.Drawing.Point(4, 294)
        Me.CheckParaPorUserQdSemNome.Size = New System.Drawing.Size(200, 24)
        Me.PanelDePara.Controls.Add(Me.CheckParaPorUserQdSemNome)
        Me.LabParaOrdemEnvio.Name = "LabParaOrdemEnvio"
        Me.LabParaOrdemEnvio.Location = New System.Drawing.Point(208, 294)
        Me.LabParaOrdemEnvio.Size = New System.Drawing.Size(200, 24)
        Me.PanelDePara.Controls.Add(Me.LabParaOrdemEnvio)
        Me.RadioParaEnviarATodos.Name = "RadioParaEnviarATodos"
        Me.RadioParaEnviarATodos.Location = New System.Drawing.Point(4, 322)
        Me.RadioParaEnviarATodos.Size = New System.Drawing.Size(200, 24)
        Me.PanelDePara.Controls.Add(Me.RadioParaEnviarATodos)
        Me.RadioParaEnviarASeleccionados.Name = "RadioParaEnviarASeleccionados"
        Me.RadioParaEnviarASeleccionados.Location = New System.Drawing.Point(208, 322)
        Me.RadioParaEnviarASeleccionados.Size = New System.Drawing.Size(200, 24)
        Me.PanelDePara.Controls.Add(Me.RadioParaEnviarASeleccionados)
        Me.PanelDePara.Location = New System.Drawing.Point(482, 4)
        Me.PanelDePara.Size = New System.Drawing.Size(472, 354)
        Me.PanelDePara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTabDePara.Controls.Add(Me.PanelDePara)
        Me.CheckPanelEnviarCC.Name = "CheckPanelEnviarCC"
        Me.CheckPanelEnviarCC.Location = New System.Drawing.Point(4, 362)
        Me.CheckPanelEnviarCC.Size = New System.Drawing.Size(200, 24)
        Me.PanelTabDePara.Controls.Add(Me.CheckPanelEnviarCC)
        Me.PanelEnviarCC.Name = "PanelEnviarCC"
        Me.LabPanelEnviarCC.Name = "LabPanelEnviarCC"
        Me.LabPanelEnviarCC.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelEnviarCC.Size = New System.Drawing.Size(460, 20)
        Me.PanelEnviarCC.Controls.Add(Me.LabPanelEnviarCC)
        Me.LabEnviarCCEmails.Name = "LabEnviarCCEmails"
        Me.LabEnviarCCEmails.Location = New System.Drawing.Point(4, 28)
        Me.LabEnviarCCEmails.Size = New System.Drawing.Size(200, 24)
        Me.PanelEnviarCC.Controls.Add(Me.LabEnviarCCEmails)
        Me.BoxEnviarCCEmails.Name = "BoxEnviarCCEmails"
        Me.BoxEnviarCCEmails.Multiline = True
        Me.BoxEnviarCCEmails.Location = New System.Drawing.Point(208, 28)
        Me.BoxEnviarCCEmails.Size = New System.Drawing.Size(200, 24)
        Me.PanelEnviarCC.Controls.Add(Me.BoxEnviarCCEmails)
        Me.CheckEnviarCCEmailsBCC.Name = "CheckEnviarCCEmailsBCC"
        Me.CheckEnviarCCEmailsBCC.Location = New System.Drawing.Point(4, 56)
        Me.CheckEnviarCCEmailsBCC.Size = New System.Drawing.Size(200, 24)
        Me.PanelEnviarCC.Controls.Add(Me.CheckEnviarCCEmailsBCC)
        Me.PanelEnviarCC.Location = New System.Drawing.Point(208, 362)
        Me.PanelEnviarCC.Size = New System.Drawing.Size(472, 88)
        Me.PanelEnviarCC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTabDePara.Controls.Add(Me.PanelEnviarCC)
        Me.CheckPanelBccBulking.Name = "CheckPanelBccBulking"
        Me.CheckPanelBccBulking.Location = New System.Drawing.Point(686, 362)
        Me.CheckPanelBccBulking.Size = New System.Drawing.Size(200, 24)
        Me.PanelTabDePara.Controls.Add(Me.CheckPanelBccBulking)
        Me.PanelBccBulking.Name = "PanelBccBulking"
        Me.LabPanelBccBulking.Name = "LabPanelBccBulking"
        Me.LabPanelBccBulking.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelBccBulking.Size = New System.Drawing.Size(460, 20)
        Me.PanelBccBulking.Controls.Add(Me.LabPanelBccBulking)
        Me.LabBCCBulking.Name = "LabBCCBulking"
        Me.LabBCCBulking.Location = New System.Drawing.Point(4, 28)
        Me.LabBCCBulking.Size = New System.Drawing.Size(200, 24)
        Me.PanelBccBulking.Controls.Add(Me.LabBCCBulking)
        Me.FlowPanelNumBCC.Name = "FlowPanelNumBCC"
        Me.LabBCCBulkNumMaxEndEmail.Name = "LabBCCBulkNumMaxEndEmail"
        Me.LabBCCBulkNumMaxEndEmail.Size = New System.Drawing.Size(120, 22)
        Me.FlowPanelNumBCC.Controls.Add(Me.LabBCCBulkNumMaxEndEmail)
        Me.LabBCCBulkNumMaxEndEmailDe.Name = "LabBCCBulkNumMaxEndEmailDe"
        Me.LabBCCBulkNumMaxEndEmailDe.Size = New System.Drawing.Size(60, 22)
        Me.FlowPanelNumBCC.Controls.Add(Me.LabBCCBulkNumMaxEndEmailDe)
        Me.BoxBCCBulkNumEndEmailDe.Name = "BoxBCCBulkNumEndEmailDe"
        Me.BoxBCCBulkNumEndEmailDe.Size = New System.Drawing.Size(50, 22)
        Me.FlowPanelNumBCC.Controls.Add(Me.BoxBCCBulkNumEndEmailDe)
        Me.LabBCCBulkNumMaxEndEmailAte.Name = "LabBCCBulkNumMaxEndEmailAte"
        Me.LabBCCBulkNumMaxEndEmailAte.Size = New System.Drawing.Size(60, 22)
        Me.FlowPanelNumBCC.Controls.Add(Me.LabBCCBulkNumMaxEndEmailAte)
        Me.BoxBCCBulkNumEndEmailAte.Name = "BoxBCCBulkNumEndEmailAte"
        Me.BoxBCCBulkNumEndEmailAte.Size = New System.Drawing.Size(50, 22)
        Me.FlowPanelNumBCC.Controls.Add(Me.BoxBCCBulkNumEndEmailAte)
        Me.LabBCCBulkNumMaxEndEmailAleat.Name = "LabBCCBulkNumMaxEndEmailAleat"
        Me.LabBCCBulkNumMaxEndEmailAleat.Size = New System.Drawing.Size(120, 22)
        Me.FlowPanelNumBCC.Controls.Add(Me.LabBCCBulkNumMaxEndEmailAleat)
        Me.FlowPanelNumBCC.Location = New System.Drawing.Point(4, 58)
        Me.FlowPanelNumBCC.Size = New System.Drawing.Size(460, 60)
        Me.PanelBccBulking.Controls.Add(Me.FlowPanelNumBCC)
        Me.LabBCCBulkParaComum.Name = "LabBCCBulkParaComum"
        Me.LabBCCBulkParaComum.Location = New System.Drawing.Point(4, 122)
        Me.LabBCCBulkParaComum.Size = New System.Drawing.Size(200, 24)
        Me.PanelBccBulking.Controls.Add(Me.LabBCCBulkParaComum)
        Me.BoxBCCBulkParaComum.Name = "BoxBCCBulkParaComum"
        Me.BoxBCCBulkParaComum.Location = New System.Drawing.Point(208, 122)
        Me.BoxBCCBulkParaComum.Size = New System.Drawing.Size(200, 24)
        Me.PanelBccBulking.Controls.Add(Me.BoxBCCBulkParaComum)
        Me.CheckBCCBulkMostrarBCCHeaders.Name = "CheckBCCBulkMostrarBCCHeaders"
        Me.CheckBCCBulkMostrarBCCHeaders.Location = New System.Drawing.Point(4, 150)
        Me.CheckBCCBulkMostrarBCCHeaders.Size = New System.Drawing.Size(200, 24)
        Me.PanelBccBulking.Controls.Add(Me.CheckBCCBulkMostrarBCCHeaders)
        Me.CheckBCCBulkJuntarMesmoServ.Name = "CheckBCCBulkJuntarMesmoServ"
        Me.CheckBCCBulkJuntarMesmoServ.Location = New System.Drawing.Point(208, 150)
        Me.CheckBCCBulkJuntarMesmoServ.Size = New System.Drawing.Size(200, 24)
        Me.PanelBccBulking.Controls.Add(Me.CheckBCCBulkJuntarMesmoServ)
        Me.PanelBccBulking.Location = New System.Drawing.Point(4, 456)
        Me.PanelBccBulking.Size = New System.Drawing.Size(472, 182)
        Me.PanelBccBulking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTabDePara.Controls.Add(Me.PanelBccBulking)
        Me.PanelTabDePara.Location = New System.Drawing.Point(4, 4)
        Me.PanelTabDePara.Size = New System.Drawing.Size(990, 646)
        Me.PanelTabDePara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDePara.Controls.Add(Me.PanelTabDePara)
        Me.TabPreverEmail.Name = "TabPreverEmail"
        Me.TabPreverEmail.AutoScroll = True
        Me.PanelNavegador.Name = "PanelNavegador"
        Me.PanelNavegador.Location = New System.Drawing.Point(4, 40)
        Me.PanelNavegador.Size = New System.Drawing.Size(960, 560)
        Me.PanelNavegador.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNavegador.Controls.Add(Me.Navegador)
        Me.TabPreverEmail.Controls.Add(Me.PanelNavegador)
        Me.BotPreverEnvio.Name = "BotPreverEnvio"
        Me.BotPreverEnvio.Location = New System.Drawing.Point(4, 4)
        Me.BotPreverEnvio.Size = New System.Drawing.Size(100, 24)
        Me.TabPreverEmail.Controls.Add(Me.BotPreverEnvio)
        Me.BotPreverSeguinte.Name = "BotPreverSeguinte"
        Me.BotPreverSeguinte.Location = New System.Drawing.Point(108, 4)
        Me.BotPreverSeguinte.Size = New System.Drawing.Size(100, 24)
        Me.TabPreverEmail.Controls.Add(Me.BotPreverSeguinte)
        Me.CheckPreverEnvioComBoldVars.Name = "CheckPreverEnvioComBoldVars"
        Me.CheckPreverEnvioComBoldVars.Location = New System.Drawing.Point(212, 4)
        Me.CheckPreverEnvioComBoldVars.Size = New System.Drawing.Size(200, 24)
        Me.TabPreverEmail.Controls.Add(Me.CheckPreverEnvioComBoldVars)
        Me.CheckPreverEnvioVerOpcoes.Name = "CheckPreverEnvioVerOpcoes"
        Me.CheckPreverEnvioVerOpcoes.Location = New System.Drawing.Point(416, 4)
        Me.CheckPreverEnvioVerOpcoes.Size = New System.Drawing.Size(200, 24)
        Me.TabPreverEmail.Controls.Add(Me.CheckPreverEnvioVerOpcoes)
        Me.TabEnviar.Name = "TabEnviar"
        Me.TabEnviar.AutoScroll = True
        Me.PanelEnviar.Name = "PanelEnviar"
        Me.PanelOpEnvio.Name = "PanelOpEnvio"
        Me.LabPanelOpEnvio.Name = "LabPanelOpEnvio"
        Me.LabPanelOpEnvio.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelOpEnvio.Size = New System.Drawing.Size(460, 20)
        Me.PanelOpEnvio.Controls.Add(Me.LabPanelOpEnvio)
        Me.FlowPanelOpEnvioTemp.Name = "FlowPanelOpEnvioTemp"
        Me.LabOpEnvIntTempo.Name = "LabOpEnvIntTempo"
        Me.LabOpEnvIntTempo.Size = New System.Drawing.Size(120, 22)
        Me.FlowPanelOpEnvioTemp.Controls.Add(Me.LabOpEnvIntTempo)
        Me.LabOpEnvIntTempoDe.Name = "LabOpEnvIntTempoDe"
        Me.LabOpEnvIntTempoDe.Size = New System.Drawing.Size(60, 22)
        Me.FlowPanelOpEnvioTemp.Controls.Add(Me.LabOpEnvIntTempoDe)
        Me.BoxOpEnvIntTempoDe.Name = "BoxOpEnvIntTempoDe"
        Me.BoxOpEnvIntTempoDe.Size = New System.Drawing.Size(50, 22)
        Me.FlowPanelOpEnvioTemp.Controls.Add(Me.BoxOpEnvIntTempoDe)
        Me.LabOpEnvIntTempoAte.Name = "LabOpEnvIntTempoAte"
        Me.LabOpEnvIntTempoAte.Size = New System.Drawing.Size(60, 22)
        Me.FlowPanelOpEnvioTemp.Controls.Add(Me.LabOpEnvIntTempoAte)
        Me.BoxOpEnvIntTempoAte.Name = "BoxOpEnvIntTempoAte"
        Me.BoxOpEnvIntTempoAte.Size = New System.Drawing.Size(50, 22)
        Me.FlowPanelOpEnvioTemp.Controls.Add(Me.BoxOpEnvIntTempoAte)
        Me.LabOpEnvIntTempoAleat.Name = "LabOpEnvIntTempoAleat"
        Me.LabOpEnvIntTempoAleat.Size = New System.Drawing.Size(120, 22)
        Me.FlowPanelOpEnvioTemp.Controls.Add(Me.LabOpEnvIntTempoAleat)
        Me.FlowPanelOpEnvioTemp.Location = New System.Drawing.Point(4, 30)
        Me.FlowPanelOpEnvioTemp.Size = New System.Drawing.Size(460, 60)
        Me.PanelOpEnvio.Controls.Add(Me.FlowPanelOpEnvioTemp)
        Me.LabOpEnvIntTempoEstTotal.Name = "LabOpEnvIntTempoEstTotal"
        Me.LabOpEnvIntTempoEstTotal.Location = New System.Drawing.Point(4, 94)
        Me.LabOpEnvIntTempoEstTotal.Size = New System.Drawing.Size(200, 24)
        Me.PanelOpEnvio.Controls.Add(Me.LabOpEnvIntTempoEstTotal)
        Me.LabOpEnvIntTempoEstTotalVal.Name = "LabOpEnvIntTempoEstTotalVal"
        Me.LabOpEnvIntTempoEstTotalVal.Location = New System.Drawing.Point(208, 94)
        Me.LabOpEnvIntTempoEstTotalVal.Size = New System.Drawing.Size(200, 24)
        Me.PanelOpEnvio.Controls.Add(Me.LabOpEnvIntTempoEstTotalVal)
        Me.PanelOpEnvioGuardar.Name = "PanelOpEnvioGuardar"
        Me.CheckGravarRelatorios.Name = "CheckGravarRelatorios"
        Me.CheckGravarRelatorios.Location = New System.Drawing.Point(4, 4)
        Me.CheckGravarRelatorios.Size = New System.Drawing.Size(200, 24)
        Me.PanelOpEnvioGuardar.Controls.Add(Me.CheckGravarRelatorios)
        Me.BoxGuardarRelatorios.Name = "BoxGuardarRelatorios"
        Me.BoxGuardarRelatorios.Location = New System.Drawing.Point(208, 4)
        Me.BoxGuardarRelatorios.Size = New System.Drawing.Size(200, 24)
        Me.PanelOpEnvioGuardar.Controls.Add(Me.BoxGuardarRelatorios)
        Me.BotGuardarRelatorios.Name = "BotGuardarRelatorios"
        Me.BotGuardarRelatorios.Location = New System.Drawing.Point(4, 32)
        Me.BotGuardarRelatorios.Size = New System.Drawing.Size(100, 24)
        Me.PanelOpEnvioGuardar.Controls.Add(Me.BotGuardarRelatorios)
        Me.PanelOpEnvioGuardar.Location = New System.Drawing.Point(4, 124)
        Me.PanelOpEnvioGuardar.Size = New System.Drawing.Size(464, 64)
        Me.PanelOpEnvioGuardar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelOpEnvio.Controls.Add(Me.PanelOpEnvioGuardar)
        Me.CheckSom.Name = "CheckSom"
        Me.CheckSom.Location = New System.Drawing.Point(4, 192)
        Me.CheckSom.Size = New System.Drawing.Size(200, 24)
        Me.PanelOpEnvio.Controls.Add(Me.CheckSom)
        Me.PanelOpEnvio.Location = New System.Drawing.Point(4, 4)
        Me.PanelOpEnvio.Size = New System.Drawing.Size(472, 224)
        Me.PanelOpEnvio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEnviar.Controls.Add(Me.PanelOpEnvio)
        Me.PanelControlo.Name = "PanelControlo"
        Me.LabPanelControlo.Name = "LabPanelControlo"
        Me.LabPanelControlo.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelControlo.Size = New System.Drawing.Size(460, 20)
        Me.PanelControlo.Controls.Add(Me.LabPanelControlo)
        Me.BotPainelContEnviar.Name = "BotPainelContEnviar"
        Me.BotPainelContEnviar.Location = New System.Drawing.Point(4, 28)
        Me.BotPainelContEnviar.Size = New System.Drawing.Size(100, 24)
        Me.PanelControlo.Controls.Add(Me.BotPainelContEnviar)
        Me.BotPainelContPausar.Name = "BotPainelContPausar"
        Me.BotPainelContPausar.Location = New System.Drawing.Point(108, 28)
        Me.BotPainelContPausar.Size = New System.Drawing.Size(100, 24)
        Me.PanelControlo.Controls.Add(Me.BotPainelContPausar)
        Me.BotPainelContParar.Name = "BotPainelContParar"
        Me.BotPainelContParar.Location = New System.Drawing.Point(212, 28)
        Me.BotPainelContParar.Size = New System.Drawing.Size(100, 24)
        Me.PanelControlo.Controls.Add(Me.BotPainelContParar)
        Me.PanelControlo.Location = New System.Drawing.Point(482, 4)
        Me.PanelControlo.Size = New System.Drawing.Size(472, 60)
        Me.PanelControlo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEnviar.Controls.Add(Me.PanelControlo)
        Me.PanelEstatisticas.Name = "PanelEstatisticas"
        Me.LabPanelEstatisticas.Name = "LabPanelEstatisticas"
        Me.LabPanelEstatisticas.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelEstatisticas.Size = New System.Drawing.Size(460, 20)
        Me.PanelEstatisticas.Controls.Add(Me.LabPanelEstatisticas)
        Me.LabEstatEndProcessados.Name = "LabEstatEndProcessados"
        Me.LabEstatEndProcessados.Location = New System.Drawing.Point(4, 28)
        Me.LabEstatEndProcessados.Size = New System.Drawing.Size(200, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatEndProcessados)
        Me.LabEstatEndProcessadosVal.Name = "LabEstatEndProcessadosVal"
        Me.LabEstatEndProcessadosVal.Location = New System.Drawing.Point(208, 28)
        Me.LabEstatEndProcessadosVal.Size = New System.Drawing.Size(100, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatEndProcessadosVal)
        Me.LabEstatEndAProcessar.Name = "LabEstatEndAProcessar"
        Me.LabEstatEndAProcessar.Location = New System.Drawing.Point(4, 56)
        Me.LabEstatEndAProcessar.Size = New System.Drawing.Size(200, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatEndAProcessar)
        Me.LabEstatEndAProcessarVal.Name = "LabEstatEndAProcessarVal"
        Me.LabEstatEndAProcessarVal.Location = New System.Drawing.Point(208, 56)
        Me.LabEstatEndAProcessarVal.Size = New System.Drawing.Size(100, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatEndAProcessarVal)
        Me.LabEstatEmailsEnviados.Name = "LabEstatEmailsEnviados"
        Me.LabEstatEmailsEnviados.Location = New System.Drawing.Point(4, 84)
        Me.LabEstatEmailsEnviados.Size = New System.Drawing.Size(200, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatEmailsEnviados)
        Me.LabEstatEmailsEnviadosVal.Name = "LabEstatEmailsEnviadosVal"
        Me.LabEstatEmailsEnviadosVal.Location = New System.Drawing.Point(208, 84)
        Me.LabEstatEmailsEnviadosVal.Size = New System.Drawing.Size(100, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatEmailsEnviadosVal)
        Me.LabEstatEnvFalha.Name = "LabEstatEnvFalha"
        Me.LabEstatEnvFalha.Location = New System.Drawing.Point(4, 112)
        Me.LabEstatEnvFalha.Size = New System.Drawing.Size(200, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatEnvFalha)
        Me.LabEstatEnvFalhaVal.Name = "LabEstatEnvFalhaVal"
        Me.LabEstatEnvFalhaVal.Location = New System.Drawing.Point(208, 112)
        Me.LabEstatEnvFalhaVal.Size = New System.Drawing.Size(100, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatEnvFalhaVal)
        Me.LabEstatTempoDecor.Name = "LabEstatTempoDecor"
        Me.LabEstatTempoDecor.Location = New System.Drawing.Point(4, 140)
        Me.LabEstatTempoDecor.Size = New System.Drawing.Size(200, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatTempoDecor)
        Me.LabEstatTempoDecorVal.Name = "LabEstatTempoDecorVal"
        Me.LabEstatTempoDecorVal.Location = New System.Drawing.Point(208, 140)
        Me.LabEstatTempoDecorVal.Size = New System.Drawing.Size(100, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatTempoDecorVal)
        Me.LabEstatTempoRest.Name = "LabEstatTempoRest"
        Me.LabEstatTempoRest.Location = New System.Drawing.Point(4, 168)
        Me.LabEstatTempoRest.Size = New System.Drawing.Size(200, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatTempoRest)
        Me.LabEstatTempoRestVal.Name = "LabEstatTempoRestVal"
        Me.LabEstatTempoRestVal.Location = New System.Drawing.Point(208, 168)
        Me.LabEstatTempoRestVal.Size = New System.Drawing.Size(100, 24)
        Me.PanelEstatisticas.Controls.Add(Me.LabEstatTempoRestVal)
        Me.PanelEstatisticas.Location = New System.Drawing.Point(4, 234)
        Me.PanelEstatisticas.Size = New System.Drawing.Size(472, 200)
        Me.PanelEstatisticas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEnviar.Controls.Add(Me.PanelEstatisticas)
        Me.PanelRelatorio.Name = "PanelRelatorio"
        Me.LabPanelRelatorio.Name = "LabPanelRelatorio"
        Me.LabPanelRelatorio.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelRelatorio.Size = New System.Drawing.Size(460, 20)
        Me.PanelRelatorio.Controls.Add(Me.LabPanelRelatorio)
        Me.BoxRelatorio.Name = "BoxRelatorio"
        Me.BoxRelatorio.Multiline = True
        Me.BoxRelatorio.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.BoxRelatorio.Location = New System.Drawing.Point(4, 28)
        Me.BoxRelatorio.Size = New System.Drawing.Size(440, 100)
        Me.PanelRelatorio.Controls.Add(Me.BoxRelatorio)
        Me.BotEditarRelatorio.Name = "BotEditarRelatorio"
        Me.BotEditarRelatorio.Location = New System.Drawing.Point(4, 132)
        Me.BotEditarRelatorio.Size = New System.Drawing.Size(100, 24)
        Me.PanelRelatorio.Controls.Add(Me.BotEditarRelatorio)
        Me.BotGuardarRelatorio.Name = "BotGuardarRelatorio"
        Me.BotGuardarRelatorio.Location = New System.Drawing.Point(108, 132)
        Me.BotGuardarRelatorio.Size = New System.Drawing.Size(100, 24)
        Me.PanelRelatorio.Controls.Add(Me.BotGuardarRelatorio)
        Me.PanelRelatorio.Location = New System.Drawing.Point(482, 234)
        Me.PanelRelatorio.Size = New System.Drawing.Size(472, 164)
        Me.PanelRelatorio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEnviar.Controls.Add(Me.PanelRelatorio)
        Me.PanelGraficos.Name = "PanelGraficos"
        Me.LabPanelGraficos.Name = "LabPanelGraficos"
        Me.LabPanelGraficos.Location = New System.Drawing.Point(4, 4)
        Me.LabPanelGraficos.Size = New System.Drawing.Size(460, 20)
        Me.PanelGraficos.Controls.Add(Me.LabPanelGraficos)
        Me.BoxGraficoLinhas.Name = "BoxGraficoLinhas"
        Me.BoxGraficoLinhas.Location = New System.Drawing.Point(4, 28)
        Me.BoxGraficoLinhas.Size = New System.Drawing.Size(440, 220)
        Me.PanelGraficos.Controls.Add(Me.BoxGraficoLinhas)
        Me.BoxGraficoQueijo.Name = "BoxGraficoQueijo"
        Me.BoxGraficoQueijo.Location = New System.Drawing.Point(4, 252)
        Me.BoxGraficoQueijo.Size = New System.Drawing.Size(440, 220)
        Me.PanelGraficos.Controls.Add(Me.BoxGraficoQueijo)
        Me.PainelParametrosGraficos.Name = "PainelParametrosGraficos"
        Me.CheckTipoValMax.Name = "CheckTipoValMax"
        Me.CheckTipoValMax.Location = New System.Drawing.Point(4, 4)
        Me.CheckTipoValMax.Size = New System.Drawing.Size(100, 24)
        Me.PainelParametrosGraficos.Controls.Add(Me.CheckTipoValMax)
        Me.CheckTipoValMin.Name = "CheckTipoValMin"
        Me.CheckTipoValMin.Location = New System.Drawing.Point(108, 4)
        Me.CheckTipoValMin.Size = New System.Drawing.Size(100, 24)
        Me.PainelParametrosGraficos.Controls.Add(Me.CheckTipoValMin)
        Me.CheckTipoValMed.Name = "CheckTipoValMed"
        Me.CheckTipoValMed.Location = New System.Drawing.Point(212, 4)
        Me.CheckTipoValMed.Size = New System.Drawing.Size(100, 24)
        Me.PainelParametrosGraficos.Controls.Add(Me.CheckTipoValMed)
        Me.CheckTipoValUlt.Name = "CheckTipoValUlt"
        Me.CheckTipoValUlt.Location = New System.Drawing.Point(316, 4)
        Me.CheckTipoValUlt.Size = New System.Drawing.Size(100, 24)
        Me.PainelParametrosGraficos.Controls.Add(Me.CheckTipoValUlt)
        Me.CheckPontosGraficoLinhas.Name = "CheckPontosGraficoLinhas"
        Me.CheckPontosGraficoLinhas.Location = New System.Drawing.Point(4, 32)
        Me.CheckPontosGraficoLinhas.Size = New System.Drawing.Size(200, 24)
        Me.PainelParametrosGraficos.Controls.Add(Me.CheckPontosGraficoLinhas)
        Me.CheckAutoActGraficoLinhas.Name = "CheckAutoActGraficoLinhas"
        Me.CheckAutoActGraficoLinhas.Location = New System.Drawing.Point(208, 32)
        Me.CheckAutoActGraficoLinhas.Size = New System.Drawing.Size(200, 24)
        Me.PainelParametrosGraficos.Controls.Add(Me.CheckAutoActGraficoLinhas)
        Me.CheckAutoActGraficoQueijo.Name = "CheckAutoActGraficoQueijo"
        Me.CheckAutoActGraficoQueijo.Location = New System.Drawing.Point(4, 60)
        Me.CheckAutoActGraficoQueijo.Size = New System.Drawing.Size(200, 24)
        Me.PainelParametrosGraficos.Controls.Add(Me.CheckAutoActGraficoQueijo)
        Me.PainelParametrosGraficos.Location = New System.Drawing.Point(4, 478)
        Me.PainelParametrosGraficos.Size = New System.Drawing.Size(464, 92)
        Me.PainelParametrosGraficos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelGraficos.Controls.Add(Me.PainelParametrosGraficos)
        Me.PainelTrackBar.Name = "PainelTrackBar"
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Location = New System.Drawing.Point(4, 4)
        Me.TrackBar.Size = New System.Drawing.Size(300, 24)
        Me.PainelTrackBar.Controls.Add(Me.TrackBar)
        Me.PainelTrackBar.Location = New System.Drawing.Point(4, 576)
        Me.PainelTrackBar.Size = New System.Drawing.Size(464, 36)
        Me.PainelTrackBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelGraficos.Controls.Add(Me.PainelTrackBar)
        Me.BotGravarGraficoLinhas.Name = "BotGravarGraficoLinhas"
        Me.BotGravarGraficoLinhas.Location = New System.Drawing.Point(4, 616)
        Me.BotGravarGraficoLinhas.Size = New System.Drawing.Size(24, 24)
        Me.PanelGraficos.Controls.Add(Me.BotGravarGraficoLinhas)
        Me.BotGravarGraficoQueijo.Name = "BotGravarGraficoQueijo"
        Me.BotGravarGraficoQueijo.Location = New System.Drawing.Point(32, 616)
        Me.BotGravarGraficoQueijo.Size = New System.Drawing.Size(24, 24)
        Me.PanelGraficos.Controls.Add(Me.BotGravarGraficoQueijo)
        Me.PanelGraficos.Location = New System.Drawing.Point(4, 440)
        Me.PanelGraficos.Size = New System.Drawing.Size(472, 648)
        Me.PanelGraficos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEnviar.Controls.Add(Me.PanelGraficos)
        Me.PanelEnviar.Location = New System.Drawing.Point(4, 4)
        Me.PanelEnviar.Size = New System.Drawing.Size(990, 1096)
        Me.PanelEnviar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabEnviar.Controls.Add(Me.PanelEnviar)
        Me.Tabs.TabPages.Add(Me.TabEmail)
        Me.Tabs.TabPages.Add(Me.TabDePara)
        Me.Tabs.TabPages.Add(Me.TabPreverEmail)
        Me.Tabs.TabPages.Add(Me.TabEnviar)
        Me.Tabs.Name = "Tabs"
        Me.Tabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MenuPrincipal.Name = "MenuPrincipal"
        Me.BarraDeFerramentas.Name = "BarraDeFerramentas"
        Me.BarraDeEstado.Name = "BarraDeEstado"
        Me.BarraDeEstadoTexto.Spring = True
        Me.NotifyIcon.ContextMenuStrip = Me.MenuNotifyIcon
        Me.TabelaAnexos.ContextMenuStrip = Me.MenuTabelas
        Me.TabelaEmailsPara.ContextMenuStrip = Me.MenuTabelas
        Me.TabelaVarSubst.ContextMenuStrip = Me.MenuTabelas
        Me.TabelaRemetentes.ContextMenuStrip = Me.MenuTabelas
        Me.TabelaAssuntosEmail.ContextMenuStrip = Me.MenuTabelas
        Me.CheckTipoValUlt.Checked = True
        Me.TrackBar.Maximum = 10
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.Tabs)
        Me.Controls.Add(Me.BarraDeEstado)
        Me.Controls.Add(Me.BarraDeFerramentas)
        Me.Controls.Add(Me.MenuPrincipal)
        Me.MainMenuStrip = Me.MenuPrincipal
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub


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
    Private _recipientColumnRatio As Double
    Private _listColumnRatioPrimary As Double
    Private _listColumnRatioSecondary As Double
    Private _detailColumnRatio As Double
    Private _quadColumnRatioFirst As Double
    Private _quadColumnRatioSecond As Double
    Private _quadColumnRatioThird As Double
    Private _valueHistory As List(Of Double)
    Private _chartLabels As List(Of String)
    Private _chartLabelCount As Integer
    Private _chartMinSpacing As Integer
    Private _chartValues As Double()
    Private _pieChart As ChartPainter
    Private _detailSorter As SortComparer
    Private _nameSorter As SortComparer
    Private _recipientSorter As SortComparer
    Private _quadSorter As SortComparer
    Private _variableSorter As SortComparer
    Private _lineLabels As String()
    Private _lineOptions As SortComparer.ConfigOption()
    Private _pieLabels As String()
    Private _pieOptions As SortComparer.ConfigOption()
    Private _barLabels As String()
    Private _barOptions As SortComparer.ConfigOption()
    Private _summaryLabels As String()
    Private _summaryOptions As SortComparer.ConfigOption()
    Private _exportLabels As String()
    Private _exportOptions As SortComparer.ConfigOption()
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
