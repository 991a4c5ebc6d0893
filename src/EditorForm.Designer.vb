<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EditorForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditorForm))
        Me.MenuEditor = New System.Windows.Forms.MenuStrip()
        Me.FicheiroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GravarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GravarComoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.PropriedadesImpressaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SystemTrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestaurarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CortarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApagarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarTudoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.LocalizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmpliarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReduzirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FonteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.NegritoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalicoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SublinhadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.CentrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlinharAEsquerdaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlinharADireitaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaSubToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcercaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarraDeFerramentas = New System.Windows.Forms.ToolStrip()
        Me.BNovo = New System.Windows.Forms.ToolStripButton()
        Me.BAbrir = New System.Windows.Forms.ToolStripButton()
        Me.BGuardar = New System.Windows.Forms.ToolStripButton()
        Me.BGuardarComo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.BPropriedadesImpressao = New System.Windows.Forms.ToolStripButton()
        Me.BPreVisualizar = New System.Windows.Forms.ToolStripButton()
        Me.BImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.BSeleccionarTudo = New System.Windows.Forms.ToolStripButton()
        Me.BCopiar = New System.Windows.Forms.ToolStripButton()
        Me.BCortar = New System.Windows.Forms.ToolStripButton()
        Me.BColar = New System.Windows.Forms.ToolStripButton()
        Me.BApagar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BLocalizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.BReduzir = New System.Windows.Forms.ToolStripButton()
        Me.BAmpliar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAnular = New System.Windows.Forms.ToolStripButton()
        Me.BRestaurar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BNegrito = New System.Windows.Forms.ToolStripButton()
        Me.BItalico = New System.Windows.Forms.ToolStripButton()
        Me.BSublinhar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFormatacao = New System.Windows.Forms.ToolStripButton()
        Me.BCorLetras = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAlinharEsquerda = New System.Windows.Forms.ToolStripButton()
        Me.BCentrar = New System.Windows.Forms.ToolStripButton()
        Me.BAlinharDireita = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAjuda = New System.Windows.Forms.ToolStripButton()
        Me.BFBotSystemTray = New System.Windows.Forms.ToolStripButton()
        Me.BSair = New System.Windows.Forms.ToolStripButton()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.MenuDoEditor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCortar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuColar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEliminar = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSeleccionarTudo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuNegrito = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItalico = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSublinhado = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFormatarTexto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAlterarCor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuGravar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BoxEditorDeTexto = New EditorBox()
        Me.MenuNotifyIcon = New SubmenuContextMenu()
        Me.MenuNotifyRestaurar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNotifySair = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNotifyLabel = New HighlightedMenuItem(StringLookup.GetString(1323646235))
        Me.MenuEditor.SuspendLayout()
        Me.BarraDeFerramentas.SuspendLayout()
        Me.MenuDoEditor.SuspendLayout()
        Me.MenuNotifyIcon.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuEditor
        '
        Me.MenuEditor.BackColor = System.Drawing.Color.White
        Me.MenuEditor.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FicheiroToolStripMenuItem, Me.EditarToolStripMenuItem, Me.VerToolStripMenuItem, Me.FormatarToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.MenuEditor.Location = New System.Drawing.Point(0, 0)
        Me.MenuEditor.Name = StringLookup.GetString(1323646254)
        Me.MenuEditor.Size = New System.Drawing.Size(915, 24)
        Me.MenuEditor.TabIndex = 5
        Me.MenuEditor.Text = StringLookup.GetString(1323646271)
        '
        'FicheiroToolStripMenuItem
        '
        Me.FicheiroToolStripMenuItem.DoubleClickEnabled = True
        Me.FicheiroToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NovoToolStripMenuItem, Me.AbrirToolStripMenuItem, Me.GravarToolStripMenuItem, Me.GravarComoToolStripMenuItem, Me.ToolStripSeparator9, Me.PropriedadesImpressaoToolStripMenuItem, Me.PreverToolStripMenuItem, Me.ImprimirToolStripMenuItem, Me.ToolStripSeparator8, Me.SystemTrayToolStripMenuItem, Me.ToolStripSeparator18, Me.SairToolStripMenuItem})
        Me.FicheiroToolStripMenuItem.Name = StringLookup.GetString(1323646282)
        Me.FicheiroToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646314)
        Me.FicheiroToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F
        Me.FicheiroToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.FicheiroToolStripMenuItem.Text = StringLookup.GetString(1323646310)
        '
        'NovoToolStripMenuItem
        '
        Me.NovoToolStripMenuItem.Image = My.Resources.GetNewBitmap()
        Me.NovoToolStripMenuItem.Name = StringLookup.GetString(1323646326)
        Me.NovoToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646354)
        Me.NovoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N
        Me.NovoToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.NovoToolStripMenuItem.Text = StringLookup.GetString(1323646383)
        '
        'AbrirToolStripMenuItem
        '
        Me.AbrirToolStripMenuItem.Image = My.Resources.GetOpenBitmap()
        Me.AbrirToolStripMenuItem.Name = StringLookup.GetString(1323646395)
        Me.AbrirToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646404)
        Me.AbrirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A
        Me.AbrirToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.AbrirToolStripMenuItem.Text = StringLookup.GetString(1323646417)
        '
        'GravarToolStripMenuItem
        '
        Me.GravarToolStripMenuItem.Image = My.Resources.GetSaveBitmap()
        Me.GravarToolStripMenuItem.Name = StringLookup.GetString(1323646434)
        Me.GravarToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646476)
        Me.GravarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G
        Me.GravarToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.GravarToolStripMenuItem.Text = StringLookup.GetString(1323646489)
        '
        'GravarComoToolStripMenuItem
        '
        Me.GravarComoToolStripMenuItem.Image = My.Resources.GetSaveAsBitmap()
        Me.GravarComoToolStripMenuItem.Name = StringLookup.GetString(1323646504)
        Me.GravarComoToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646542)
        Me.GravarComoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.G
        Me.GravarComoToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.GravarComoToolStripMenuItem.Text = StringLookup.GetString(1323646557)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = StringLookup.GetString(1323646561)
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(268, 6)
        '
        'PropriedadesImpressaoToolStripMenuItem
        '
        Me.PropriedadesImpressaoToolStripMenuItem.Image = My.Resources.GetPageSetupBitmap()
        Me.PropriedadesImpressaoToolStripMenuItem.Name = StringLookup.GetString(1323646607)
        Me.PropriedadesImpressaoToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646648)
        Me.PropriedadesImpressaoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R
        Me.PropriedadesImpressaoToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.PropriedadesImpressaoToolStripMenuItem.Text = StringLookup.GetString(1323646645)
        '
        'PreverToolStripMenuItem
        '
        Me.PreverToolStripMenuItem.Image = My.Resources.GetPreviewBitmap()
        Me.PreverToolStripMenuItem.Name = StringLookup.GetString(1323646681)
        Me.PreverToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646715)
        Me.PreverToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P
        Me.PreverToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.PreverToolStripMenuItem.Text = StringLookup.GetString(1323646708)
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Image = My.Resources.GetPrintBitmap()
        Me.ImprimirToolStripMenuItem.Name = StringLookup.GetString(1323646726)
        Me.ImprimirToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646758)
        Me.ImprimirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ImprimirToolStripMenuItem.Text = StringLookup.GetString(1323646771)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = StringLookup.GetString(1323646787)
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(268, 6)
        '
        'SystemTrayToolStripMenuItem
        '
        Me.SystemTrayToolStripMenuItem.Image = My.Resources.GetTrayBitmap()
        Me.SystemTrayToolStripMenuItem.Name = StringLookup.GetString(1323646825)
        Me.SystemTrayToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646863)
        Me.SystemTrayToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T
        Me.SystemTrayToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.SystemTrayToolStripMenuItem.Text = StringLookup.GetString(1323646872)
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = StringLookup.GetString(1323646908)
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(268, 6)
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Image = My.Resources.GetExitBitmap()
        Me.SairToolStripMenuItem.Name = StringLookup.GetString(1323646939)
        Me.SairToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323646951)
        Me.SairToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.SairToolStripMenuItem.Text = StringLookup.GetString(1323646960)
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.DoubleClickEnabled = True
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnularToolStripMenuItem, Me.RestaurarToolStripMenuItem, Me.ToolStripSeparator14, Me.CopiarToolStripMenuItem, Me.CortarToolStripMenuItem, Me.ColarToolStripMenuItem, Me.ApagarToolStripMenuItem, Me.ToolStripSeparator10, Me.SeleccionarTudoToolStripMenuItem, Me.ToolStripSeparator11, Me.LocalizarToolStripMenuItem})
        Me.EditarToolStripMenuItem.Name = StringLookup.GetString(1323644940)
        Me.EditarToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323644974)
        Me.EditarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.EditarToolStripMenuItem.Text = StringLookup.GetString(1323644986)
        '
        'AnularToolStripMenuItem
        '
        Me.AnularToolStripMenuItem.Image = My.Resources.GetUndoBitmap()
        Me.AnularToolStripMenuItem.Name = StringLookup.GetString(1323644980)
        Me.AnularToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323645014)
        Me.AnularToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z
        Me.AnularToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.AnularToolStripMenuItem.Text = StringLookup.GetString(1323645027)
        '
        'RestaurarToolStripMenuItem
        '
        Me.RestaurarToolStripMenuItem.Image = My.Resources.GetRedoBitmap()
        Me.RestaurarToolStripMenuItem.Name = StringLookup.GetString(1323645053)
        Me.RestaurarToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323645074)
        Me.RestaurarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y
        Me.RestaurarToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.RestaurarToolStripMenuItem.Text = StringLookup.GetString(1323645103)
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = StringLookup.GetString(1323645116)
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(203, 6)
        '
        'CopiarToolStripMenuItem
        '
        Me.CopiarToolStripMenuItem.Image = My.Resources.GetCopyBitmap()
        Me.CopiarToolStripMenuItem.Name = StringLookup.GetString(1323645147)
        Me.CopiarToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323645157)
        Me.CopiarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C
        Me.CopiarToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CopiarToolStripMenuItem.Text = StringLookup.GetString(1323645174)
        '
        'CortarToolStripMenuItem
        '
        Me.CortarToolStripMenuItem.Image = My.Resources.GetCutBitmap()
        Me.CortarToolStripMenuItem.Name = StringLookup.GetString(1323645184)
        Me.CortarToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323645218)
        Me.CortarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O
        Me.CortarToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CortarToolStripMenuItem.Text = StringLookup.GetString(1323645247)
        '
        'ColarToolStripMenuItem
        '
        Me.ColarToolStripMenuItem.Image = My.Resources.GetPasteBitmap()
        Me.ColarToolStripMenuItem.Name = StringLookup.GetString(1323645257)
        Me.ColarToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323645290)
        Me.ColarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L
        Me.ColarToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ColarToolStripMenuItem.Text = StringLookup.GetString(1323645287)
        '
        'ApagarToolStripMenuItem
        '
        Me.ApagarToolStripMenuItem.Image = My.Resources.GetDeleteBitmap()
        Me.ApagarToolStripMenuItem.Name = StringLookup.GetString(1323645296)
        Me.ApagarToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.ApagarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.A
        Me.ApagarToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ApagarToolStripMenuItem.Text = StringLookup.GetString(1323645330)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = StringLookup.GetString(1323645356)
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(203, 6)
        '
        'SeleccionarTudoToolStripMenuItem
        '
        Me.SeleccionarTudoToolStripMenuItem.Image = My.Resources.GetSelectAllBitmap()
        Me.SeleccionarTudoToolStripMenuItem.Name = StringLookup.GetString(1323645387)
        Me.SeleccionarTudoToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.SeleccionarTudoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.T
        Me.SeleccionarTudoToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.SeleccionarTudoToolStripMenuItem.Text = StringLookup.GetString(1323645410)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = StringLookup.GetString(1323645450)
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(203, 6)
        '
        'LocalizarToolStripMenuItem
        '
        Me.LocalizarToolStripMenuItem.Image = My.Resources.GetFindBitmap()
        Me.LocalizarToolStripMenuItem.Name = StringLookup.GetString(1323645457)
        Me.LocalizarToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.LocalizarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.L
        Me.LocalizarToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.LocalizarToolStripMenuItem.Text = StringLookup.GetString(1323645494)
        '
        'VerToolStripMenuItem
        '
        Me.VerToolStripMenuItem.DoubleClickEnabled = True
        Me.VerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AmpliarToolStripMenuItem, Me.ReduzirToolStripMenuItem})
        Me.VerToolStripMenuItem.Name = StringLookup.GetString(1323645511)
        Me.VerToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323645538)
        Me.VerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V
        Me.VerToolStripMenuItem.Size = New System.Drawing.Size(36, 20)
        Me.VerToolStripMenuItem.Text = StringLookup.GetString(1323645566)
        '
        'AmpliarToolStripMenuItem
        '
        Me.AmpliarToolStripMenuItem.Image = My.Resources.GetZoomInBitmap()
        Me.AmpliarToolStripMenuItem.Name = StringLookup.GetString(1323645557)
        Me.AmpliarToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.AmpliarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Add
        Me.AmpliarToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.AmpliarToolStripMenuItem.Text = StringLookup.GetString(1323645588)
        '
        'ReduzirToolStripMenuItem
        '
        Me.ReduzirToolStripMenuItem.Image = My.Resources.GetZoomOutBitmap()
        Me.ReduzirToolStripMenuItem.Name = StringLookup.GetString(1323645607)
        Me.ReduzirToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.ReduzirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Subtract
        Me.ReduzirToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ReduzirToolStripMenuItem.Text = StringLookup.GetString(1323645638)
        '
        'FormatarToolStripMenuItem
        '
        Me.FormatarToolStripMenuItem.DoubleClickEnabled = True
        Me.FormatarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FonteToolStripMenuItem, Me.CorToolStripMenuItem, Me.ToolStripSeparator7, Me.NegritoToolStripMenuItem, Me.ItalicoToolStripMenuItem, Me.SublinhadoToolStripMenuItem, Me.ToolStripSeparator12, Me.CentrarToolStripMenuItem, Me.AlinharAEsquerdaToolStripMenuItem, Me.AlinharADireitaToolStripMenuItem})
        Me.FormatarToolStripMenuItem.Name = StringLookup.GetString(1323645649)
        Me.FormatarToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323645681)
        Me.FormatarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O
        Me.FormatarToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.FormatarToolStripMenuItem.Text = StringLookup.GetString(1323645709)
        '
        'FonteToolStripMenuItem
        '
        Me.FonteToolStripMenuItem.Image = My.Resources.GetFontBitmap()
        Me.FonteToolStripMenuItem.Name = StringLookup.GetString(1323645725)
        Me.FonteToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323645758)
        Me.FonteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F
        Me.FonteToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.FonteToolStripMenuItem.Text = StringLookup.GetString(1323645771)
        '
        'CorToolStripMenuItem
        '
        Me.CorToolStripMenuItem.Image = My.Resources.GetColorBitmap()
        Me.CorToolStripMenuItem.Name = StringLookup.GetString(1323645764)
        Me.CorToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.CorToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.C
        Me.CorToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.CorToolStripMenuItem.Text = StringLookup.GetString(1323645795)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = StringLookup.GetString(1323645822)
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(209, 6)
        '
        'NegritoToolStripMenuItem
        '
        Me.NegritoToolStripMenuItem.CheckOnClick = True
        Me.NegritoToolStripMenuItem.Image = My.Resources.GetBoldBitmap()
        Me.NegritoToolStripMenuItem.Name = StringLookup.GetString(1323645828)
        Me.NegritoToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.NegritoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B
        Me.NegritoToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.NegritoToolStripMenuItem.Text = StringLookup.GetString(1323645863)
        '
        'ItalicoToolStripMenuItem
        '
        Me.ItalicoToolStripMenuItem.CheckOnClick = True
        Me.ItalicoToolStripMenuItem.Image = My.Resources.GetItalicBitmap()
        Me.ItalicoToolStripMenuItem.Name = StringLookup.GetString(1323645878)
        Me.ItalicoToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.ItalicoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.I
        Me.ItalicoToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ItalicoToolStripMenuItem.Text = StringLookup.GetString(1323645905)
        '
        'SublinhadoToolStripMenuItem
        '
        Me.SublinhadoToolStripMenuItem.CheckOnClick = True
        Me.SublinhadoToolStripMenuItem.Image = My.Resources.GetUnderlineBitmap()
        Me.SublinhadoToolStripMenuItem.Name = StringLookup.GetString(1323645920)
        Me.SublinhadoToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.SublinhadoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U
        Me.SublinhadoToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.SublinhadoToolStripMenuItem.Text = StringLookup.GetString(1323639814)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = StringLookup.GetString(1323639828)
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(209, 6)
        '
        'CentrarToolStripMenuItem
        '
        Me.CentrarToolStripMenuItem.Image = My.Resources.GetCenterBitmap()
        Me.CentrarToolStripMenuItem.Name = StringLookup.GetString(1323639859)
        Me.CentrarToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.CentrarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M
        Me.CentrarToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.CentrarToolStripMenuItem.Text = StringLookup.GetString(1323639890)
        '
        'AlinharAEsquerdaToolStripMenuItem
        '
        Me.AlinharAEsquerdaToolStripMenuItem.Image = My.Resources.GetAlignLeftBitmap()
        Me.AlinharAEsquerdaToolStripMenuItem.Name = StringLookup.GetString(1323639931)
        Me.AlinharAEsquerdaToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323639955)
        Me.AlinharAEsquerdaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E
        Me.AlinharAEsquerdaToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.AlinharAEsquerdaToolStripMenuItem.Text = StringLookup.GetString(1323639980)
        '
        'AlinharADireitaToolStripMenuItem
        '
        Me.AlinharADireitaToolStripMenuItem.Image = My.Resources.GetAlignRightBitmap()
        Me.AlinharADireitaToolStripMenuItem.Name = StringLookup.GetString(1323640010)
        Me.AlinharADireitaToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323640045)
        Me.AlinharADireitaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D
        Me.AlinharADireitaToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.AlinharADireitaToolStripMenuItem.Text = StringLookup.GetString(1323640062)
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DoubleClickEnabled = True
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjudaSubToolStripMenuItem, Me.ToolStripSeparator17, Me.AcercaToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Name = StringLookup.GetString(1323640071)
        Me.AjudaToolStripMenuItem.ShortcutKeyDisplayString = StringLookup.GetString(1323640096)
        Me.AjudaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.AjudaToolStripMenuItem.Text = StringLookup.GetString(1323640124)
        '
        'AjudaSubToolStripMenuItem
        '
        Me.AjudaSubToolStripMenuItem.Image = My.Resources.GetHelpBitmap()
        Me.AjudaSubToolStripMenuItem.Name = StringLookup.GetString(1323640137)
        Me.AjudaSubToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.AjudaSubToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AjudaSubToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AjudaSubToolStripMenuItem.Text = StringLookup.GetString(1323640124)
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = StringLookup.GetString(1323640169)
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(149, 6)
        '
        'AcercaToolStripMenuItem
        '
        Me.AcercaToolStripMenuItem.Image = My.Resources.GetAboutBitmap()
        Me.AcercaToolStripMenuItem.Name = StringLookup.GetString(1323640180)
        Me.AcercaToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        Me.AcercaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1
        Me.AcercaToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AcercaToolStripMenuItem.Text = StringLookup.GetString(1323640214)
        '
        'BarraDeFerramentas
        '
        Me.BarraDeFerramentas.BackColor = System.Drawing.Color.White
        Me.BarraDeFerramentas.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.BarraDeFerramentas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BNovo, Me.BAbrir, Me.BGuardar, Me.BGuardarComo, Me.ToolStripSeparator15, Me.BPropriedadesImpressao, Me.BPreVisualizar, Me.BImprimir, Me.ToolStripSeparator13, Me.BSeleccionarTudo, Me.BCopiar, Me.BCortar, Me.BColar, Me.BApagar, Me.ToolStripSeparator1, Me.BLocalizar, Me.ToolStripSeparator19, Me.BReduzir, Me.BAmpliar, Me.ToolStripSeparator6, Me.BAnular, Me.BRestaurar, Me.ToolStripSeparator2, Me.BNegrito, Me.BItalico, Me.BSublinhar, Me.ToolStripSeparator5, Me.BFormatacao, Me.BCorLetras, Me.ToolStripSeparator3, Me.BAlinharEsquerda, Me.BCentrar, Me.BAlinharDireita, Me.ToolStripSeparator4, Me.BAjuda, Me.BFBotSystemTray, Me.BSair})
        Me.BarraDeFerramentas.Location = New System.Drawing.Point(0, 24)
        Me.BarraDeFerramentas.Name = StringLookup.GetString(1323640224)
        Me.BarraDeFerramentas.Size = New System.Drawing.Size(915, 32)
        Me.BarraDeFerramentas.Stretch = True
        Me.BarraDeFerramentas.TabIndex = 6
        Me.BarraDeFerramentas.TabStop = True
        '
        'BNovo
        '
        Me.BNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BNovo.Image = My.Resources.GetNewBitmap()
        Me.BNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BNovo.Name = StringLookup.GetString(1323640265)
        Me.BNovo.Size = New System.Drawing.Size(29, 29)
        '
        'BAbrir
        '
        Me.BAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAbrir.Image = My.Resources.GetOpenBitmap()
        Me.BAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAbrir.Name = StringLookup.GetString(1323640261)
        Me.BAbrir.Size = New System.Drawing.Size(29, 29)
        '
        'BGuardar
        '
        Me.BGuardar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BGuardar.Enabled = False
        Me.BGuardar.Image = My.Resources.GetSaveBitmap()
        Me.BGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BGuardar.Name = StringLookup.GetString(1323640278)
        Me.BGuardar.Size = New System.Drawing.Size(29, 29)
        '
        'BGuardarComo
        '
        Me.BGuardarComo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BGuardarComo.Image = My.Resources.GetSaveAsBitmap()
        Me.BGuardarComo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BGuardarComo.Name = StringLookup.GetString(1323640289)
        Me.BGuardarComo.Size = New System.Drawing.Size(29, 29)
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = StringLookup.GetString(1323640308)
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 32)
        '
        'BPropriedadesImpressao
        '
        Me.BPropriedadesImpressao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BPropriedadesImpressao.Image = My.Resources.GetPageSetupBitmap()
        Me.BPropriedadesImpressao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BPropriedadesImpressao.Name = StringLookup.GetString(1323640339)
        Me.BPropriedadesImpressao.Size = New System.Drawing.Size(29, 29)
        '
        'BPreVisualizar
        '
        Me.BPreVisualizar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BPreVisualizar.Image = My.Resources.GetPreviewBitmap()
        Me.BPreVisualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BPreVisualizar.Name = StringLookup.GetString(1323640380)
        Me.BPreVisualizar.Size = New System.Drawing.Size(29, 29)
        '
        'BImprimir
        '
        Me.BImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BImprimir.Image = My.Resources.GetPrintBitmap()
        Me.BImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BImprimir.Name = StringLookup.GetString(1323640385)
        Me.BImprimir.Size = New System.Drawing.Size(29, 29)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = StringLookup.GetString(1323640401)
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 32)
        '
        'BSeleccionarTudo
        '
        Me.BSeleccionarTudo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSeleccionarTudo.Image = My.Resources.GetSelectAllBitmap()
        Me.BSeleccionarTudo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSeleccionarTudo.Name = StringLookup.GetString(1323640444)
        Me.BSeleccionarTudo.Size = New System.Drawing.Size(29, 29)
        '
        'BCopiar
        '
        Me.BCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BCopiar.Image = My.Resources.GetCopyBitmap()
        Me.BCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCopiar.Name = StringLookup.GetString(1323640455)
        Me.BCopiar.Size = New System.Drawing.Size(29, 29)
        '
        'BCortar
        '
        Me.BCortar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BCortar.Image = My.Resources.GetCutBitmap()
        Me.BCortar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCortar.Name = StringLookup.GetString(1323640465)
        Me.BCortar.Size = New System.Drawing.Size(29, 29)
        '
        'BColar
        '
        Me.BColar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BColar.Image = My.Resources.GetPasteBitmap()
        Me.BColar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BColar.Name = StringLookup.GetString(1323640483)
        Me.BColar.Size = New System.Drawing.Size(29, 29)
        '
        'BApagar
        '
        Me.BApagar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BApagar.Image = My.Resources.GetDeleteBitmap()
        Me.BApagar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BApagar.Name = StringLookup.GetString(1323640508)
        Me.BApagar.Size = New System.Drawing.Size(29, 29)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = StringLookup.GetString(1323640526)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 32)
        '
        'BLocalizar
        '
        Me.BLocalizar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BLocalizar.Image = My.Resources.GetFindBitmap()
        Me.BLocalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BLocalizar.Name = StringLookup.GetString(1323640532)
        Me.BLocalizar.Size = New System.Drawing.Size(29, 29)
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = StringLookup.GetString(1323640549)
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 32)
        '
        'BReduzir
        '
        Me.BReduzir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BReduzir.Image = My.Resources.GetZoomOutBitmap()
        Me.BReduzir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BReduzir.Name = StringLookup.GetString(1323640576)
        Me.BReduzir.Size = New System.Drawing.Size(29, 29)
        '
        'BAmpliar
        '
        Me.BAmpliar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAmpliar.Image = My.Resources.GetZoomInBitmap()
        Me.BAmpliar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAmpliar.Name = StringLookup.GetString(1323640595)
        Me.BAmpliar.Size = New System.Drawing.Size(29, 29)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = StringLookup.GetString(1323640610)
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 32)
        '
        'BAnular
        '
        Me.BAnular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAnular.Image = My.Resources.GetUndoBitmap()
        Me.BAnular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAnular.Name = StringLookup.GetString(1323640648)
        Me.BAnular.Size = New System.Drawing.Size(29, 29)
        '
        'BRestaurar
        '
        Me.BRestaurar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BRestaurar.Image = My.Resources.GetRedoBitmap()
        Me.BRestaurar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BRestaurar.Name = StringLookup.GetString(1323640666)
        Me.BRestaurar.Size = New System.Drawing.Size(29, 29)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = StringLookup.GetString(1323640683)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 32)
        '
        'BNegrito
        '
        Me.BNegrito.CheckOnClick = True
        Me.BNegrito.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BNegrito.Image = My.Resources.GetBoldBitmap()
        Me.BNegrito.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BNegrito.Name = StringLookup.GetString(1323640689)
        Me.BNegrito.Size = New System.Drawing.Size(29, 29)
        '
        'BItalico
        '
        Me.BItalico.CheckOnClick = True
        Me.BItalico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BItalico.Image = My.Resources.GetItalicBitmap()
        Me.BItalico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BItalico.Name = StringLookup.GetString(1323640704)
        Me.BItalico.Size = New System.Drawing.Size(29, 29)
        '
        'BSublinhar
        '
        Me.BSublinhar.CheckOnClick = True
        Me.BSublinhar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSublinhar.Image = My.Resources.GetUnderlineBitmap()
        Me.BSublinhar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSublinhar.Name = StringLookup.GetString(1323640723)
        Me.BSublinhar.Size = New System.Drawing.Size(29, 29)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = StringLookup.GetString(1323640736)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 32)
        '
        'BFormatacao
        '
        Me.BFormatacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFormatacao.Image = My.Resources.GetFontBitmap()
        Me.BFormatacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFormatacao.Name = StringLookup.GetString(1323640782)
        Me.BFormatacao.Size = New System.Drawing.Size(29, 29)
        Me.BFormatacao.Text = StringLookup.GetString(1323640796)
        '
        'BCorLetras
        '
        Me.BCorLetras.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BCorLetras.Image = My.Resources.GetColorBitmap()
        Me.BCorLetras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCorLetras.Name = StringLookup.GetString(1323640801)
        Me.BCorLetras.Size = New System.Drawing.Size(29, 29)
        Me.BCorLetras.Text = StringLookup.GetString(1323640822)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = StringLookup.GetString(1323638813)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 32)
        '
        'BAlinharEsquerda
        '
        Me.BAlinharEsquerda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAlinharEsquerda.Image = My.Resources.GetAlignLeftBitmap()
        Me.BAlinharEsquerda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAlinharEsquerda.Name = StringLookup.GetString(1323638843)
        Me.BAlinharEsquerda.Size = New System.Drawing.Size(29, 29)
        '
        'BCentrar
        '
        Me.BCentrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BCentrar.Image = My.Resources.GetCenterBitmap()
        Me.BCentrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCentrar.Name = StringLookup.GetString(1323638850)
        Me.BCentrar.Size = New System.Drawing.Size(29, 29)
        '
        'BAlinharDireita
        '
        Me.BAlinharDireita.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAlinharDireita.Image = My.Resources.GetAlignRightBitmap()
        Me.BAlinharDireita.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAlinharDireita.Name = StringLookup.GetString(1323638877)
        Me.BAlinharDireita.Size = New System.Drawing.Size(29, 29)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = StringLookup.GetString(1323638887)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 32)
        '
        'BAjuda
        '
        Me.BAjuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAjuda.Image = My.Resources.GetHelpBitmap()
        Me.BAjuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAjuda.Name = StringLookup.GetString(1323638925)
        Me.BAjuda.Size = New System.Drawing.Size(29, 29)
        '
        'BFBotSystemTray
        '
        Me.BFBotSystemTray.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFBotSystemTray.Image = My.Resources.GetTrayBitmap()
        Me.BFBotSystemTray.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFBotSystemTray.Name = StringLookup.GetString(1323638942)
        Me.BFBotSystemTray.Size = New System.Drawing.Size(29, 29)
        '
        'BSair
        '
        Me.BSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSair.Image = My.Resources.GetExitBitmap()
        Me.BSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSair.Name = StringLookup.GetString(1323638944)
        Me.BSair.Size = New System.Drawing.Size(29, 29)
        '
        'ColorDialog
        '
        Me.ColorDialog.AnyColor = True
        Me.ColorDialog.FullOpen = True
        '
        'MenuDoEditor
        '
        Me.MenuDoEditor.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuDoEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCopiar, Me.MenuCortar, Me.MenuColar, Me.MenuEliminar, Me.Separador2, Me.MenuSeleccionarTudo, Me.Separador3, Me.MenuNegrito, Me.MenuItalico, Me.MenuSublinhado, Me.Separador4, Me.MenuFormatarTexto, Me.MenuAlterarCor, Me.ToolStripSeparator16, Me.MenuGravar, Me.MenuImprimir})
        Me.MenuDoEditor.Name = StringLookup.GetString(1323638972)
        Me.MenuDoEditor.Size = New System.Drawing.Size(170, 340)
        '
        'MenuCopiar
        '
        Me.MenuCopiar.Image = My.Resources.GetCopyBitmap()
        Me.MenuCopiar.Name = StringLookup.GetString(1323638979)
        Me.MenuCopiar.Size = New System.Drawing.Size(169, 26)
        Me.MenuCopiar.Text = StringLookup.GetString(1323638992)
        '
        'MenuCortar
        '
        Me.MenuCortar.Image = My.Resources.GetCutBitmap()
        Me.MenuCortar.Name = StringLookup.GetString(1323639021)
        Me.MenuCortar.Size = New System.Drawing.Size(169, 26)
        Me.MenuCortar.Text = StringLookup.GetString(1323639026)
        '
        'MenuColar
        '
        Me.MenuColar.Image = My.Resources.GetPasteBitmap()
        Me.MenuColar.Name = StringLookup.GetString(1323639055)
        Me.MenuColar.Size = New System.Drawing.Size(169, 26)
        Me.MenuColar.Text = StringLookup.GetString(1323639071)
        '
        'MenuEliminar
        '
        Me.MenuEliminar.Image = My.Resources.GetDeleteBitmap()
        Me.MenuEliminar.Name = StringLookup.GetString(1323639083)
        Me.MenuEliminar.Size = New System.Drawing.Size(169, 26)
        Me.MenuEliminar.Text = StringLookup.GetString(1323639102)
        '
        'Separador2
        '
        Me.Separador2.Name = StringLookup.GetString(1323639113)
        Me.Separador2.Size = New System.Drawing.Size(166, 6)
        '
        'MenuSeleccionarTudo
        '
        Me.MenuSeleccionarTudo.Image = My.Resources.GetSelectAllBitmap()
        Me.MenuSeleccionarTudo.Name = StringLookup.GetString(1323639134)
        Me.MenuSeleccionarTudo.Size = New System.Drawing.Size(169, 26)
        Me.MenuSeleccionarTudo.Text = StringLookup.GetString(1323639140)
        '
        'Separador3
        '
        Me.Separador3.Name = StringLookup.GetString(1323639183)
        Me.Separador3.Size = New System.Drawing.Size(166, 6)
        '
        'MenuNegrito
        '
        Me.MenuNegrito.Image = My.Resources.GetBoldBitmap()
        Me.MenuNegrito.Name = StringLookup.GetString(1323639196)
        Me.MenuNegrito.Size = New System.Drawing.Size(169, 26)
        Me.MenuNegrito.Text = StringLookup.GetString(1323639202)
        '
        'MenuItalico
        '
        Me.MenuItalico.Image = My.Resources.GetItalicBitmap()
        Me.MenuItalico.Name = StringLookup.GetString(1323639228)
        Me.MenuItalico.Size = New System.Drawing.Size(169, 26)
        Me.MenuItalico.Text = StringLookup.GetString(1323639234)
        '
        'MenuSublinhado
        '
        Me.MenuSublinhado.Image = My.Resources.GetUnderlineBitmap()
        Me.MenuSublinhado.Name = StringLookup.GetString(1323639260)
        Me.MenuSublinhado.Size = New System.Drawing.Size(169, 26)
        Me.MenuSublinhado.Text = StringLookup.GetString(1323639265)
        '
        'Separador4
        '
        Me.Separador4.Name = StringLookup.GetString(1323639286)
        Me.Separador4.Size = New System.Drawing.Size(166, 6)
        '
        'MenuFormatarTexto
        '
        Me.MenuFormatarTexto.Image = My.Resources.GetFontBitmap()
        Me.MenuFormatarTexto.Name = StringLookup.GetString(1323639303)
        Me.MenuFormatarTexto.Size = New System.Drawing.Size(169, 26)
        Me.MenuFormatarTexto.Text = StringLookup.GetString(1323640796)
        '
        'MenuAlterarCor
        '
        Me.MenuAlterarCor.Image = My.Resources.GetColorBitmap()
        Me.MenuAlterarCor.Name = StringLookup.GetString(1323639343)
        Me.MenuAlterarCor.Size = New System.Drawing.Size(169, 26)
        Me.MenuAlterarCor.Text = StringLookup.GetString(1323639344)
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = StringLookup.GetString(1323639366)
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(166, 6)
        '
        'MenuGravar
        '
        Me.MenuGravar.Image = My.Resources.GetSaveBitmap()
        Me.MenuGravar.Name = StringLookup.GetString(1323639405)
        Me.MenuGravar.Size = New System.Drawing.Size(169, 26)
        Me.MenuGravar.Text = StringLookup.GetString(1323639410)
        '
        'MenuImprimir
        '
        Me.MenuImprimir.Image = My.Resources.GetPrintBitmap()
        Me.MenuImprimir.Name = StringLookup.GetString(1323639436)
        Me.MenuImprimir.Size = New System.Drawing.Size(169, 26)
        Me.MenuImprimir.Text = StringLookup.GetString(1323639443)
        '
        'PageSetupDialog
        '
        Me.PageSetupDialog.Document = Me.PrintDocument
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.AddExtension = False
        Me.SaveFileDialog.DefaultExt = StringLookup.GetString(1323639458)
        Me.SaveFileDialog.FileName = StringLookup.GetString(1323639480)
        Me.SaveFileDialog.Filter = StringLookup.GetString(1323639476)
        '
        'PrintDialog
        '
        Me.PrintDialog.Document = Me.PrintDocument
        '
        'FontDialog
        '
        Me.FontDialog.FontMustExist = True
        Me.FontDialog.MaxSize = 50
        Me.FontDialog.MinSize = 5
        Me.FontDialog.ShowApply = True
        Me.FontDialog.ShowColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = StringLookup.GetString(1323639458)
        Me.OpenFileDialog.Filter = StringLookup.GetString(1323639524)
        Me.OpenFileDialog.InitialDirectory = StringLookup.GetString(1323639642)
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Document = Me.PrintDocument
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject(StringLookup.GetString(1323639632)), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = StringLookup.GetString(1323639666)
        Me.PrintPreviewDialog.Visible = False
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.MenuNotifyIcon
        Me.NotifyIcon.Icon = CType(resources.GetObject(StringLookup.GetString(1323639704)), System.Drawing.Icon)
        '
        'BoxEditorDeTexto
        '
        Me.BoxEditorDeTexto.Location = New System.Drawing.Point(12, 69)
        Me.BoxEditorDeTexto.Name = StringLookup.GetString(1323639714)
        Me.BoxEditorDeTexto.Size = New System.Drawing.Size(798, 372)
        Me.BoxEditorDeTexto.TabIndex = 0
        Me.BoxEditorDeTexto.Text = ""
        '
        'MenuNotifyIcon
        '
        Me.MenuNotifyIcon.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuNotifyIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNotifyLabel, Me.MenuNotifyRestaurar, Me.MenuNotifySair})
        Me.MenuNotifyIcon.Name = StringLookup.GetString(1323639733)
        Me.MenuNotifyIcon.Size = New System.Drawing.Size(128, 56)
        '
        'MenuNotifyLabel
        '
        Me.MenuNotifyLabel.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuNotifyLabel.Font = New System.Drawing.Font(StringLookup.GetString(1323639774), 9.0!, System.Drawing.FontStyle.Bold)
        Me.MenuNotifyLabel.ForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuNotifyLabel.Name = StringLookup.GetString(1323639785)
        Me.MenuNotifyLabel.Size = New System.Drawing.Size(144, 26)
        Me.MenuNotifyLabel.Text = StringLookup.GetString(1323646235)
        '
        'MenuNotifyRestaurar
        '
        Me.MenuNotifyRestaurar.Image = My.Resources.GetRestoreWindowBitmap()
        Me.MenuNotifyRestaurar.Name = StringLookup.GetString(1323639795)
        Me.MenuNotifyRestaurar.Size = New System.Drawing.Size(156, 26)
        Me.MenuNotifyRestaurar.Text = StringLookup.GetString(1323641881)
        '
        'MenuNotifySair
        '
        Me.MenuNotifySair.Image = My.Resources.GetExitBitmap()
        Me.MenuNotifySair.Name = StringLookup.GetString(1323641897)
        Me.MenuNotifySair.Size = New System.Drawing.Size(156, 26)
        Me.MenuNotifySair.Text = StringLookup.GetString(1323641906)
        '
        'EditorForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(915, 436)
        Me.Controls.Add(Me.BarraDeFerramentas)
        Me.Controls.Add(Me.MenuEditor)
        Me.Controls.Add(Me.BoxEditorDeTexto)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject(StringLookup.GetString(1323642969)), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuEditor
        Me.MinimumSize = New System.Drawing.Size(500, 450)
        Me.Name = StringLookup.GetString(1323641929)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = StringLookup.GetString(1323641929)
        Me.MenuEditor.ResumeLayout(False)
        Me.MenuEditor.PerformLayout()
        Me.BarraDeFerramentas.ResumeLayout(False)
        Me.BarraDeFerramentas.PerformLayout()
        Me.MenuDoEditor.ResumeLayout(False)
        Me.MenuNotifyIcon.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuEditor As System.Windows.Forms.MenuStrip
    Friend WithEvents FicheiroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NovoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GravarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GravarComoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropriedadesImpressaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SystemTrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestaurarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CortarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApagarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionarTudoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LocalizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmpliarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReduzirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FonteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NegritoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalicoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SublinhadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CentrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlinharAEsquerdaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlinharADireitaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaSubToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AcercaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarraDeFerramentas As System.Windows.Forms.ToolStrip
    Friend WithEvents BNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BGuardarComo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BPropriedadesImpressao As System.Windows.Forms.ToolStripButton
    Friend WithEvents BPreVisualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BLocalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSeleccionarTudo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCortar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BColar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BApagar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BReduzir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BAmpliar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAnular As System.Windows.Forms.ToolStripButton
    Friend WithEvents BRestaurar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BNegrito As System.Windows.Forms.ToolStripButton
    Friend WithEvents BItalico As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSublinhar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFormatacao As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCorLetras As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAlinharEsquerda As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCentrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BAlinharDireita As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAjuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotSystemTray As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents MenuDoEditor As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuCopiar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCortar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuColar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEliminar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeleccionarTudo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuNegrito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItalico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSublinhado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separador4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFormatarTexto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAlterarCor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuGravar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents BoxEditorDeTexto As EditorBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuNotifyIcon As SubmenuContextMenu
    Friend WithEvents MenuNotifyRestaurar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNotifySair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNotifyLabel As HighlightedMenuItem

End Class
