Imports System.Drawing.Printing
Imports System.IO

Public Class EditorTests
    Private Shared Function OpenEditor(body As String) As q
        Dim main As MainForm = AppHost.Forms.MainForm
        main.Show()
        main.BoxCorpoEmail.Text = body
        main.BotMensagemEmailEditar.PerformClick()
        Return Application.OpenForms.OfType(Of q)().Last()
    End Function

    Private Shared Sub CloseEditor(editor As q)
        editor.BGuardar.Enabled = False
        editor.Close()
    End Sub

    <Fact>
    Public Sub EditorOpensWithTheBodyAndSavesPlainTextAndRtf()
        Dim editor As q = OpenEditor("Dear friend")
        Dim box As EditorBox = editor.BoxEditorDeTexto
        Assert.Equal("Dear friend", box.Text)
        Assert.Equal("Message editor", editor.Text)
        Assert.False(editor.BAnular.Enabled)

        box.SelectionStart = box.TextLength
        box.SelectedText = ", hello"
        Assert.True(editor.BGuardar.Enabled)
        Assert.True(editor.BAnular.Enabled)

        Dim plain As String = Path.GetTempFileName(), rich As String = Path.GetTempFileName()
        editor.SaveFileDialog.FileName = plain
        editor.SaveFileDialog.FilterIndex = 2
        editor.BGuardar.PerformClick()
        Assert.False(editor.BGuardar.Enabled)
        Assert.Equal("Dear friend, hello", File.ReadAllText(plain).TrimEnd())

        box.SelectedText = "!"
        editor.SaveFileDialog.FileName = rich
        editor.SaveFileDialog.FilterIndex = 1
        editor.BGuardar.PerformClick()
        Using reopened As New RichTextBox
            reopened.LoadFile(rich, RichTextBoxStreamType.RichText)
            Assert.Equal("Dear friend, hello!", reopened.Text.TrimEnd())
        End Using
        CloseEditor(editor)
        File.Delete(plain) : File.Delete(rich)
    End Sub

    ''' <summary>Answers the next modal dialog (font, colour, message box) as OK, once it shows.</summary>
    Private Shared Sub AnswerNextDialog(beforeAnswer As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   Console.WriteLine("dialog: " & dialog.GetType().FullName)
                                   If beforeAnswer IsNot Nothing Then beforeAnswer()
                                   dialog.DialogResult = DialogResult.OK
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub EditCommandsActOnTheText()
        Dim editor As q = OpenEditor("one two three")
        Dim box As EditorBox = editor.BoxEditorDeTexto
        box.Select(0, 4)
        editor.BApagar.PerformClick()
        Assert.Equal("two three", box.Text)
        Assert.True(editor.BAnular.Enabled)
        editor.BAnular.PerformClick()
        Assert.Equal("one two three", box.Text)
        Assert.True(editor.BRestaurar.Enabled)
        editor.BRestaurar.PerformClick()
        Assert.Equal("two three", box.Text)
        box.Select(0, 4)
        editor.BCortar.PerformClick()
        Assert.Equal("three", box.Text)
        box.SelectionStart = box.TextLength
        editor.BColar.PerformClick()
        Assert.Equal("threetwo", box.Text.TrimEnd())
        box.Select(0, 5)
        editor.BCopiar.PerformClick()
        box.Select(0, 0)
        editor.BColar.PerformClick()
        Assert.StartsWith("threethreetwo", box.Text)
        editor.BSeleccionarTudo.PerformClick()
        Assert.Equal(box.TextLength, box.SelectionLength)
        editor.BCentrar.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, box.SelectionAlignment)
        editor.BAlinharDireita.PerformClick()
        Assert.Equal(HorizontalAlignment.Right, box.SelectionAlignment)
        editor.BAmpliar.PerformClick()
        Assert.Equal(2.0F, box.ZoomFactor)
        editor.BReduzir.PerformClick()
        Assert.Equal(1.0F, box.ZoomFactor)

        box.Select(1, 5)
        editor.ColorDialog.Color = Color.Red
        AnswerNextDialog(Nothing)
        editor.BCorLetras.PerformClick()
        Assert.Equal(Color.Red.ToArgb(), box.SelectionColor.ToArgb())
        AnswerNextDialog(Sub() editor.FontDialog.Font = New Font(FontFamily.GenericSerif, 20))
        editor.BFormatacao.PerformClick()
        Assert.Equal(20, CInt(box.SelectionFont.Size))
        CloseEditor(editor)
    End Sub

    <Fact>
    Public Sub FindSelectsTheNextMatchAndWrapsOrMisses()
        Dim editor As q = OpenEditor("the cat saw the dog")
        Dim box As EditorBox = editor.BoxEditorDeTexto
        box.Select(0, 0)
        editor.BLocalizar.PerformClick()
        Dim search As DocumentSearch = AppHost.Forms.DocumentSearch
        search.PesquisarCaixa.Text = "The"
        Assert.True(search.FindNext())
        Assert.Equal(0, box.SelectionStart)
        Assert.True(search.FindNext())
        Assert.Equal(12, box.SelectionStart)
        Assert.Equal(3, box.SelectionLength)
        Assert.True(search.FindNext())
        Assert.Equal(0, box.SelectionStart)
        search.PesquisarCaixa.Text = "bird"
        Assert.False(search.FindNext())
        Assert.Equal(0, box.SelectionStart)
        CloseEditor(editor)
    End Sub

    <Fact>
    Public Sub PreviewShowsTheTextOverAsManyPagesAsItNeeds()
        Dim editor As q = OpenEditor(String.Join(" ", Enumerable.Repeat("word", 3000)))
        Dim preview As New PreviewPrintController
        editor.PrintDocument.PrintController = preview
        editor.PrintDocument.Print()
        Dim pages As Integer = preview.GetPreviewPageInfo().Length
        Assert.True(pages > 1, pages.ToString())
        CloseEditor(editor)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblyAttributes()
        AppHost.Forms.MainForm.Show()
        AppHost.Forms.MainForm.AcercaToolStripMenuItem.PerformClick()
        Dim about As AboutForm = AppHost.Forms.AboutForm
        Assert.True(about.Visible)
        Console.WriteLine(about.LabelProductName.Text & "|" & about.LabelVersion.Text & "|" & about.LabelCompanyName.Text & "|" & about.LabelCopyright.Text)
        about.Close()
    End Sub
End Class
