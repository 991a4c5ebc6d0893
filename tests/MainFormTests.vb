Imports System.IO
Imports System.Reflection

Public Class MainFormTests
    Implements IDisposable

    ''' <summary>The program's own last-chance handlers, as Sub Main registers them.</summary>
    Shared Sub New()
        ExceptionHandlers.Register()
    End Sub

    ''' <summary>
    ''' A fresh main window (the program's own instance, which FocusManager and ChangeWatcher
    ''' reach), given its chart data before it loads, then shown.
    ''' </summary>
    Private Shared Function LoadedWindow(ByVal valueCount As Integer, ParamArray slices() As Double) As MainForm
        AppHost.Forms.MainForm = Nothing
        Dim window As MainForm = AppHost.Forms.MainForm
        For i As Integer = 1 To valueCount
            window.GetValues().Add((i * 37) Mod 101)
            window.GetLabels().Add(i.ToString())
        Next
        slices.CopyTo(window.GetDataValues(), 0)
        window.Show()
        window.Activate()
        Application.DoEvents()
        Return window
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        AppHost.Forms.MainForm = Nothing
    End Sub

    Private Shared Function Png(ByVal image As Image) As Byte()
        Using stream As New MemoryStream()
            image.Save(stream, Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub LoadCaptionsTheWindowAndItsListsAndDrawsBothCharts()
        Dim window As MainForm = LoadedWindow(200, 50, 30, 20)
        Assert.Equal("Emailer", window.Text)
        Assert.Equal("File", window.FichToolStripMenuItem.Text)
        Assert.Equal("Check for updates", window.BFBotCheckUpdates.Text)
        Assert.Equal("Sending options", window.LabPanelOpEnvio.Text)
        Assert.Equal("Add", window.BotAdicVarSubst.Text)
        Assert.Equal(New String() {"Normal", "Personal", "Private", "Confidential"}, window.ComboPrivacidade.Items.Cast(Of String)().ToArray())
        Assert.Equal("Subjects", window.TabelaAssuntosEmail.Columns(0).Text)
        Assert.Equal(New String() {"Address", "Name", "Server", "Reply address"}, window.TabelaRemetentes.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text).ToArray())
        Assert.Equal(New String() {"Address", "Name"}, window.TabelaEmailsPara.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text).ToArray())
        Assert.Equal(New String() {"Name", "Repetitions", "Value"}, window.TabelaVarSubst.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text).ToArray())
        Assert.Equal(2, window.TabelaAnexos.Columns.Count)
        Assert.Equal(CInt((window.TabelaEmailsPara.Width - 4) * 0.6), window.TabelaEmailsPara.Columns(0).Width)

        ' The four modes draw four different line charts from the values handed in.
        Dim images As New List(Of String)
        For Each mode As RadioButton In {window.CheckTipoValMax, window.CheckTipoValMin, window.CheckTipoValMed, window.CheckTipoValUlt}
            mode.Checked = True
            images.Add(Convert.ToBase64String(Png(window.BoxGraficoLinhas.Image)))
        Next
        Assert.Equal(4, images.Distinct().Count())

        ' The pie: 50 % white from 0 to 180 degrees (below the centre), 30 % yellow, 20 % black.
        Dim pie As Bitmap = CType(window.BoxGraficoQueijo.Image, Bitmap)
        Assert.Equal(Color.White.ToArgb(), pie.GetPixel(129, 130).ToArgb())
        Assert.Equal(Color.Yellow.ToArgb(), pie.GetPixel(50, 80).ToArgb())
        Assert.Equal(Color.Black.ToArgb(), pie.GetPixel(200, 60).ToArgb())
    End Sub

    <Fact>
    Public Sub ModeRadiosEnableOnlyWhenTheValuesOutnumberTheChartsSlots()
        Dim window As MainForm = LoadedWindow(0)
        ' Margins 40 and 20, depth 7, one point each 4 pixels: the slots that RenderHistogram's
        ' chart holds.
        Dim slots As Integer = (window.BoxGraficoLinhas.Width - 40 - 20 - 7 - 1) \ 4
        Dim radios() As RadioButton = {window.CheckTipoValMax, window.CheckTipoValMin, window.CheckTipoValMed, window.CheckTipoValUlt}
        For i As Integer = 1 To slots
            window.GetValues().Add(i)
            window.GetLabels().Add(i.ToString())
        Next
        window.CheckTipoValMin.Checked = True
        Assert.All(radios, Sub(r) Assert.False(r.Enabled))
        window.GetValues().Add(0)
        window.GetLabels().Add("last")
        window.CheckTipoValMax.Checked = True
        Assert.All(radios, Sub(r) Assert.True(r.Enabled))
    End Sub

    Private Shared Function PrivateField(ByVal chart As ChartRenderer, ByVal name As String) As Object
        Return GetType(ChartRenderer).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(chart)
    End Function

    ''' <summary>A chart whose plot is 41 by 100 pixels: at 10 pixels apart it holds 4 points.</summary>
    Private Shared Function SmallChart() As ChartRenderer
        Dim chart As New ChartRenderer(41, 100)
        chart.SetLeftMargin(0)
        chart.SetRightMargin(0)
        chart.SetTopMargin(0)
        chart.SetBottomMargin(0)
        chart.SetDepth(0)
        chart.SetMinSpacing(10)
        Return chart
    End Function

    <Theory>
    <InlineData(1, New Double() {5, 8, 9, 7})>
    <InlineData(2, New Double() {1, 2, 3, 4})>
    <InlineData(3, New Double() {3, 5, 6, 5.5})>
    <InlineData(4, New Double() {5, 8, 9, 4})>
    Public Sub ChartRendererBucketsTheValuesByMode(ByVal mode As Integer, ByVal expected() As Double)
        ' 8 values fall into the 4 buckets [1,5] [2,8] [3,9] [7,4]; the last mode takes the sample
        ' at which each bucket closes.
        Dim chart As ChartRenderer = SmallChart()
        chart.SetValues(New Double() {1, 5, 2, 8, 3, 9, 7, 4})
        chart.SetCategories(New String() {"a", "b", "c", "d", "e", "f", "g", "h"})
        chart.SetAggregationMode(mode)
        chart.ComputeLayout()
        Assert.Equal(4, chart.GetLabelCount())
        ' The bucketed values come out scaled to the 100 pixel high plot.
        Dim low As Double = expected.Min(), high As Double = expected.Max()
        Dim drawn() As Double = CType(PrivateField(chart, "values"), Double())
        Assert.Equal(expected.Select(Function(v) Math.Round((v - low) * 100 / (high - low), 6)).ToArray(), drawn.Select(Function(v) Math.Round(v, 6)).ToArray())
        Assert.Equal(New String() {"b", "d", "f", "h"}, CType(PrivateField(chart, "categories"), String()))
    End Sub

    ''' <summary>The rows of the bitmap that hold a pixel of the colour.</summary>
    Private Shared Function RowsWith(ByVal image As Bitmap, ByVal colour As Color, ByVal lastX As Integer) As List(Of Integer)
        Dim rows As New List(Of Integer)
        For y As Integer = 1 To image.Height - 2
            For x As Integer = 1 To lastX
                If image.GetPixel(x, y).ToArgb() = colour.ToArgb() AndAlso Not rows.Contains(y) Then rows.Add(y)
            Next
        Next
        Return rows
    End Function

    <Fact>
    Public Sub ChartRendererPadsTheDataLikeItsLabelsAndDrawsTheZeroLineAndLabelsOnlyWhenAsked()
        ' As many values as points, with 10 % padding: labels run from -10 to 110 over 100 pixels,
        ' and every value is drawn where its label falls.
        Dim chart As ChartRenderer = SmallChart()
        chart.SetPercentPadding(10)
        chart.SetZeroLinePen(Pens.Red)
        chart.SetValues(New Double() {0, 100, 50, 25})
        chart.SetCategories(New String() {"a", "b", "c", "d"})
        chart.ComputeLayout()
        Dim drawn() As Double = CType(PrivateField(chart, "values"), Double())
        Assert.Equal(New Double() {8.333, 91.667, 50, 29.167}, drawn.Select(Function(v) Math.Round(v, 3)).ToArray())
        Assert.Empty(RowsWith(chart.GetBitmap(), Color.Red, 39))

        ' Data below zero on the same chart: zero falls at (20 + 10) / 120 of the height.
        chart.SetValues(New Double() {-20, 80, 0, 30})
        chart.ComputeLayout()
        Assert.Equal({100 - 25 + 1}, RowsWith(chart.GetBitmap(), Color.Red, 39))

        ' Without y labels, nothing is drawn left of the tick marks (axisLeft 70 - 7).
        chart = New ChartRenderer(300, 200)
        chart.SetShowYLabels(False)
        chart.SetValues(New Double() {1, 2, 3})
        chart.SetCategories(New String() {"a", "b", "c"})
        chart.ComputeLayout()
        Dim image As Bitmap = chart.GetBitmap()
        Assert.Empty(Enumerable.Range(1, 61).Where(Function(x) Enumerable.Range(1, 197).Any(Function(y) image.GetPixel(x, y).ToArgb() <> Color.White.ToArgb())))
    End Sub

    <Fact>
    Public Sub FocusSetsTheEditCommandsByTheKindOfControl()
        Dim window As MainForm = LoadedWindow(0)

        ' The recipients list takes pastes; cut and zoom are for text only.
        window.Tabs.SelectedTab = window.TabDePara
        window.TabelaEmailsPara.Focus()
        Application.DoEvents()
        Assert.True(window.CopiarToolStripMenuItem.Enabled)
        Assert.True(window.ColarToolStripMenuItem.Enabled)
        Assert.True(window.MenuTabelasColar.Enabled)
        Assert.False(window.CortarToolStripMenuItem.Enabled)
        Assert.False(window.AumentarToolStripMenuItem.Enabled)
        Assert.Equal("Edit entry", window.BFBotEditar.Text)

        ' Another list does not take pastes, and its context menu follows.
        window.Tabs.SelectedTab = window.TabEmail
        window.TabelaAssuntosEmail.Focus()
        Application.DoEvents()
        Assert.False(window.ColarToolStripMenuItem.Enabled)
        Assert.False(window.MenuTabelasColar.Enabled)
        Assert.True(window.ApagarToolStripMenuItem.Enabled)

        ' A text box enables every command; its edit button needs text.
        window.BoxCorpoEmail.Text = String.Empty
        window.BoxCorpoEmail.Focus()
        Application.DoEvents()
        Assert.True(window.CortarToolStripMenuItem.Enabled)
        Assert.True(window.BFBotAmpliar.Enabled)
        Assert.False(window.BFBotEditar.Enabled)
        Assert.Equal("Edit text", window.BFBotEditar.Text)
        window.BoxCorpoEmail.Text = "Hello"
        FocusManager.OnControlFocus(window.BoxCorpoEmail, EventArgs.Empty)
        Assert.True(window.BFBotEditar.Enabled)

        ' The browser (placed here, as the layout does not place it): copy but no find; zooming in
        ' stops at the upper limit, zooming out at the lower one.
        window.Tabs.SelectedTab = window.TabPreverEmail
        window.TabPreverEmail.Controls.Add(window.Navegador)
        window.Navegador.Focus()
        PositionState.LowerLimit = 0
        PositionState.UpperLimit = 5
        For Each position As Integer In {5, 0, 2}
            PositionState.Position = position
            FocusManager.OnControlFocus(window.Navegador, EventArgs.Empty)
            Assert.True(window.BFBotCopiar.Enabled)
            Assert.False(window.LocalizarToolStripMenuItem.Enabled)
            Assert.Equal(position < 5, window.AumentarToolStripMenuItem.Enabled)
            Assert.Equal(position > 0, window.BFBotReduzir.Enabled)
        Next

        ' Nothing tracked in focus disables them all.
        window.Tabs.SelectedTab = window.TabEmail
        window.BotAdicVarSubst.Focus()
        FocusManager.OnControlFocus(window.BotAdicVarSubst, EventArgs.Empty)
        For Each command As ToolStripItem In {window.CopiarToolStripMenuItem, window.BFBotCopiar, window.ColarToolStripMenuItem, window.CortarToolStripMenuItem, window.BFBotApagar, window.BFBotSeleccionarTudo, window.LocalizarToolStripMenuItem, window.GuardarDocumentoToolStripMenuItem, window.DiminuirToolStripMenuItem, window.EditarDadosToolStripMenuItem}
            Assert.False(command.Enabled, command.Name)
        Next
    End Sub

    <Fact>
    Public Sub AWatchedChangeRewritesTheVariablesRepetitionColumn()
        Dim window As MainForm = LoadedWindow(0)
        SharedState.NameRecords("|city|") = New NameRecord("city", String.Empty, NameRecord.Account.comRepeticoes)
        window.TabelaVarSubst.Items.Add(New ListViewItem(New String() {"city", "?", "Porto"}))
        FeatureFlags.DoubleTaskWinOpen = False
        FeatureFlags.BoolConfirmDados = False
        window.CheckSom.Checked = Not window.CheckSom.Checked
        Assert.True(FeatureFlags.DoubleTaskWinOpen)
        Assert.Equal("With repetitions", window.TabelaVarSubst.Items(0).SubItems(1).Text)

        ' While the add-variable button has focus the first changes wait; after that they count.
        window.TabelaVarSubst.Items(0).SubItems(1).Text = "?"
        window.BotAdicVarSubst.Focus()
        Application.DoEvents()
        window.CheckSom.Checked = Not window.CheckSom.Checked
        Assert.Equal("?", window.TabelaVarSubst.Items(0).SubItems(1).Text)
        window.CheckHTMLEmail.Focus()
        window.CheckSom.Checked = Not window.CheckSom.Checked
        Assert.True(FeatureFlags.BoolConfirmDados)
        Assert.Equal("With repetitions", window.TabelaVarSubst.Items(0).SubItems(1).Text)
        SharedState.NameRecords.Remove("|city|")
    End Sub

    ' With no web browser here, Process.Start cannot open the homepage's address and throws from OpenLink.
    <Fact>
    Public Sub VisitHomepageMenuItemAndToolBarButtonOpenTheHomepage()
        Dim window As MainForm = LoadedWindow(0)
        For Each item As ToolStripItem In {window.VisitHomepageToolStripMenuItem, window.BFBotHomepage}
            Dim failure = Assert.Throws(Of ComponentModel.Win32Exception)(Sub() item.PerformClick())
            Assert.Contains("ListHelpers.OpenLink", failure.StackTrace)
        Next
    End Sub
End Class
