Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

''' <summary>The message editor and the About box, then the rules they rest on.</summary>
Public Class EditorTests
    Implements IDisposable

    ''' <summary>The program's own last-chance handlers, as Sub Main registers them.</summary>
    Shared Sub New()
        ' A shared constructor runs once, before any member of the class is used, so the handlers
        ' are registered a single time however many tests run.
        ExceptionHandlers.Register()
    End Sub

    ''' <summary>
    ''' Disposes the windows that a test left open while the display is still there: Mono's X11
    ''' driver fails on windows that are only finalized when the test run unloads.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the collection first, because closing and disposing a window removes it
        ' from Application.OpenForms while the loop walks it.
        For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' An enabled BGuardar marks the editor's text as unsaved, and turning it off lets
            ' Close go through without asking.
            If TypeOf window Is EditorForm Then DirectCast(window, EditorForm).BGuardar.Enabled = False
            window.Close()
            window.Dispose()
        Next
        Application.DoEvents()
        ' Later tests read these slots again, so clearing them keeps those tests from reaching the
        ' windows disposed above.
        AppHost.Forms.MainForm = Nothing
        AppHost.Forms.AboutForm = Nothing
        ' Pending finalizers run here, while the display still exists, rather than when the test
        ' run unloads.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    Private Shared Function OpenEditor(body As String) As EditorForm
        Dim main As MainForm = AppHost.Forms.MainForm
        main.Show()
        main.BoxCorpoEmail.Text = body
        ' The click runs BotMensagemEmailEditar_Click, which copies BoxCorpoEmail.Text into a new
        ' EditorForm and shows it modelessly, so the call returns with the editor open.
        main.BotMensagemEmailEditar.PerformClick()
        ' Each click shows a new editor, and the last EditorForm in OpenForms is the one just
        ' opened.
        Return Application.OpenForms.OfType(Of EditorForm)().Last()
    End Function

    ''' <summary>Marks the text saved first, so that closing asks nothing.</summary>
    Private Shared Sub CloseEditor(editor As EditorForm)
        editor.BGuardar.Enabled = False
        editor.Close()
    End Sub

    ''' <summary>
    ''' Answers the next modal dialogs in turn, each once it shows, with the answers given (OK when
    ''' none is), after running beforeAnswer.
    ''' </summary>
    Private Shared Sub AnswerNextDialog(beforeAnswer As Action, ParamArray answers() As DialogResult)
        ' With no answers given, a single OK is used, so AnswerNextDialog(Nothing) accepts one
        ' dialog, such as the color dialog.
        If answers.Length = 0 Then answers = {DialogResult.OK}
        Dim answered As New List(Of Form)
        ' A WinForms timer ticks on the UI thread inside the modal dialog's own message loop, so
        ' it can answer while ShowDialog still blocks the test.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' The answered list keeps a dialog that is still closing from
                                   ' being answered twice, and its count picks the next answer.
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f))
                                   If dialog Is Nothing Then Return
                                   answered.Add(dialog)
                                   ' The timer stops on the last expected dialog, so later dialogs
                                   ' are left to the test. With Yes then Cancel, it stops at the
                                   ' second dialog it finds.
                                   If answered.Count = answers.Length Then timer.Stop()
                                   ' beforeAnswer runs while the dialog is open, so it can set the
                                   ' value the dialog returns, as the font test does with
                                   ' FontDialog.Font.
                                   If beforeAnswer IsNot Nothing Then beforeAnswer()
                                   ' Setting DialogResult on a modal form closes it, and
                                   ' ShowDialog returns that value. Count - 1 maps the first
                                   ' dialog to answers(0).
                                   dialog.DialogResult = answers(answered.Count - 1)
                               End Sub
        timer.Start()
    End Sub

    Private Shared Function MenuItems(items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        ' The menu is flattened at every depth, with each item's drop-down items placed before the
        ' item itself. OfType skips separators and other non-menu items.
        Return items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) MenuItems(m.DropDownItems).Concat({m}))
    End Function

    Private Shared Function Page(g As Graphics, lines As Integer, box As EditorBox) As PrintPageEventArgs
        ' The margin box is 200 pixels wide and one pixel taller than the given number of lines.
        ' For example, a 15-pixel font height and 3 lines give a margin height of 46 and a page
        ' height of 106.
        Dim height As Integer = CInt(Math.Ceiling(box.Font.GetHeight(g) * lines)) + 1
        Return New PrintPageEventArgs(g, New Rectangle(20, 30, 200, height), New Rectangle(0, 0, 240, height + 60), Nothing)
    End Function

    <Fact>
    Public Sub EditorOpensWithTheBodyAndSavesPlainTextAndRtf()
        Dim editor As EditorForm = OpenEditor("Dear friend")
        Dim box As EditorBox = editor.BoxEditorDeTexto
        Assert.Equal("Dear friend", box.Text)
        Assert.Equal("Message editor", editor.Text)
        ' A freshly opened editor has nothing to undo.
        Assert.False(editor.BAnular.Enabled)

        ' Inserting through SelectedText counts as an edit, so both save and undo become
        ' available.
        box.SelectionStart = box.TextLength
        box.SelectedText = ", hello"
        Assert.True(editor.BGuardar.Enabled)
        Assert.True(editor.BAnular.Enabled)

        Dim plain As String = Path.GetTempFileName(), rich As String = Path.GetTempFileName()
        editor.SaveFileDialog.FileName = plain
        ' With SaveFileDialog.FileName already set, BGuardar writes straight to that file.
        ' FilterIndex 2 gives plain text here, and 1 gives RTF below.
        editor.SaveFileDialog.FilterIndex = 2
        editor.BGuardar.PerformClick()
        ' A finished save disables BGuardar, which marks the text as saved.
        Assert.False(editor.BGuardar.Enabled)
        Assert.Equal("Dear friend, hello", File.ReadAllText(plain).TrimEnd())

        ' The caret is still after ", hello", so "!" extends the text checked below.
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

    <Fact>
    Public Sub EditorKeepsTextWhoseSaveIsCancelledAndSavesToTheFileItOpened()
        Dim editor As EditorForm = OpenEditor("Dear friend")
        Dim box As EditorBox = editor.BoxEditorDeTexto
        box.AppendText("!")
        ' Closing with unsaved text gets Yes for the first dialog and Cancel for the second, so
        ' the close is called off and the editor stays visible.
        AnswerNextDialog(Nothing, DialogResult.Yes, DialogResult.Cancel)
        editor.Close()
        Assert.True(editor.Visible)

        ' An RTF file opens with its formatting, and Save writes back to it.
        Dim rich As String = Path.GetTempFileName()
        Using source As New RichTextBox With {.Text = "bold"}
            source.SelectAll()
            source.SelectionFont = New Font(source.Font, FontStyle.Bold)
            source.SaveFile(rich, RichTextBoxStreamType.RichText)
        End Using
        ' Marking the appended "!" as saved lets BAbrir go straight to the file dialog.
        editor.BGuardar.Enabled = False
        editor.OpenFileDialog.FileName = rich
        ' The file dialog's Open button, pressed as a user would once the dialog has filled in.
        Dim opener As New Timer With {.Interval = 300}
        ' The null-conditional ?. skips a tick on which no modal form is showing yet.
        AddHandler opener.Tick, Sub() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)?.AcceptButton.PerformClick()
        opener.Start()
        ' BAbrir blocks in the modal open dialog until the timer presses its accept button.
        editor.BAbrir.PerformClick()
        opener.Dispose()
        Assert.Equal("bold", box.Text.TrimEnd())
        box.Select(0, 4)
        Assert.True(box.SelectionFont.Bold)
        ' The caret goes right after "bold", so " again" is appended. The save then writes to the
        ' opened file without a dialog.
        box.Select(4, 0)
        box.SelectedText = " again"
        editor.BGuardar.PerformClick()
        Using reopened As New RichTextBox
            reopened.LoadFile(rich, RichTextBoxStreamType.RichText)
            Assert.Equal("bold again", reopened.Text.TrimEnd())
        End Using

        ' A new document has no file yet.
        AnswerNextDialog(Nothing, DialogResult.No)
        ' The No answers the one dialog that BNovo shows. The new document then has empty text and
        ' an empty save file name.
        editor.BNovo.PerformClick()
        Assert.Equal(String.Empty, box.Text)
        Assert.Equal(String.Empty, editor.SaveFileDialog.FileName)
        CloseEditor(editor)
        File.Delete(rich)
    End Sub

    <Fact>
    Public Sub ExitFromTheTrayMenuEndsTheTrayWait()
        Dim editor As EditorForm = OpenEditor("tray")
        editor.BGuardar.Enabled = False
        Dim ticks As Integer, stuck As Boolean
        Dim timer As New Timer With {.Interval = 300}
        ' The first tick, 300 ms in, clicks Exit in the tray menu. A second tick means the tray
        ' wait is still running, so the test records stuck and releases the wait by clearing the
        ' private _inTray flag through reflection.
        AddHandler timer.Tick, Sub()
                                   ticks += 1
                                   If ticks = 1 Then editor.MenuNotifySair.PerformClick() : Return
                                   ' Still waiting a tick after Exit: the test ends the wait itself.
                                   stuck = True
                                   timer.Stop()
                                   GetType(EditorForm).GetField("_inTray", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(editor, False)
                               End Sub
        timer.Start()
        ' This call keeps waiting while the timer ticks, until _inTray is false.
        editor.BFBotSystemTray.PerformClick()
        timer.Dispose()
        Assert.False(stuck)
        ' Exit disposes the editor rather than only hiding it.
        Assert.True(editor.IsDisposed)
    End Sub

    <Fact>
    Public Sub EditCommandsActOnTheText()
        Dim editor As EditorForm = OpenEditor("one two three")
        Dim box As EditorBox = editor.BoxEditorDeTexto
        box.Select(0, 4)
        ' Deleting "one " and undoing it brings the text back and makes redo available.
        editor.BApagar.PerformClick()
        Assert.Equal("two three", box.Text)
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
        ' Cutting "two " and pasting it at the end gives "threetwo " with its trailing space,
        ' hence TrimEnd.
        Assert.Equal("threetwo", box.Text.TrimEnd())
        box.Select(0, 5)
        editor.BCopiar.PerformClick()
        box.Select(0, 0)
        editor.BColar.PerformClick()
        ' Copying "three" and pasting it at the start keeps the trailing space, so only the start
        ' is checked.
        Assert.StartsWith("threethreetwo", box.Text)

        editor.BSeleccionarTudo.PerformClick()
        Assert.Equal(box.TextLength, box.SelectionLength)
        editor.BCentrar.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, box.SelectionAlignment)
        editor.BAlinharDireita.PerformClick()
        Assert.Equal(HorizontalAlignment.Right, box.SelectionAlignment)
        editor.BAmpliar.PerformClick()
        ' One press of BAmpliar takes the zoom from 1.0 to 2.0, and BReduzir takes it back to 1.0.
        Assert.Equal(2.0F, box.ZoomFactor)
        editor.BReduzir.PerformClick()
        Assert.Equal(1.0F, box.ZoomFactor)
        ' Every menu shortcut runs one command.
        Dim shortcuts = MenuItems(editor.MenuEditor.Items).Select(Function(m) m.ShortcutKeys).Where(Function(k) k <> Keys.None).ToList()
        ' If two items shared a shortcut, Distinct would count fewer keys than the list holds.
        Assert.Equal(shortcuts.Count, shortcuts.Distinct().Count())

        ' The color and font commands act on characters 1 to 5. The color dialog gets OK with Red
        ' already set, and the font dialog gets OK after a 20-point serif font is set while it is
        ' open.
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
    Public Sub FindSelectsTheNextMatchWrapsAndMisses()
        Dim editor As EditorForm = OpenEditor("the cat saw The dog")
        Dim box As EditorBox = editor.BoxEditorDeTexto
        box.Select(0, 3)
        editor.BLocalizar.PerformClick()
        Dim search As DocumentSearch = AppHost.Forms.DocumentSearch
        Assert.Equal("the", search.PesquisarCaixa.Text)
        ' The search ignores case, so after the selected "the" at 0 the next match is "The" at 12.
        ' After that, the search wraps back to 0.
        Assert.True(search.FindNext())
        Assert.Equal(12, box.SelectionStart)
        Assert.Equal(3, box.SelectionLength)
        Assert.True(search.FindNext())
        Assert.Equal(0, box.SelectionStart)
        search.PesquisarCaixa.Text = "bird"
        ' A miss returns False and leaves the last match selected.
        Assert.False(search.FindNext())
        Assert.Equal(0, box.SelectionStart)
        Assert.Equal(3, box.SelectionLength)
        CloseEditor(editor)
    End Sub

    <Fact>
    Public Sub PreviewShowsTheTextOverAsManyPagesAsItNeedsAndPrintingWritesAPdf()
        Dim editor As EditorForm = OpenEditor(String.Join(" ", Enumerable.Repeat("word", 3000)))
        Dim preview As New PreviewPrintController
        editor.PrintDocument.PrintController = preview
        editor.PrintDocument.Print()
        ' Three thousand words need more than one page, so the preview controller records several.
        Assert.True(preview.GetPreviewPageInfo().Length > 1)

        ' The PDF printer (CUPS-PDF) writes into ~/PDF.
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' The PDFs already in the folder are counted, so the printed file can be told apart from
        ' older ones.
        Dim before As Integer = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").Length, 0)
        editor.PrintDocument.PrintController = New StandardPrintController
        editor.PrintDocument.Print()
        Dim waited As Integer = 0
        ' The folder is polled every 500 ms for up to 30 seconds, because the printer writes the
        ' file after Print returns.
        Do While waited < 30000 AndAlso (Not Directory.Exists(folder) OrElse Directory.GetFiles(folder, "*.pdf").Length = before)
            Threading.Thread.Sleep(500) : waited += 500
        Loop
        Assert.Equal(before + 1, Directory.GetFiles(folder, "*.pdf").Length)
        CloseEditor(editor)
    End Sub

    <Fact>
    Public Sub AboutFromTheHelpMenuShowsTheAssemblyAttributes()
        AppHost.Forms.MainForm.Show()
        AppHost.Forms.MainForm.AcercaToolStripMenuItem.PerformClick()
        Dim about As AboutForm = AppHost.Forms.AboutForm
        Dim program As Assembly = GetType(AboutForm).Assembly
        Assert.True(about.Visible)
        Assert.Equal(program.GetCustomAttribute(Of AssemblyProductAttribute)().Product, about.LabelProductName.Text)
        ' The About box fills its labels from the assembly's attributes and puts "Version " before
        ' the version number.
        Assert.Equal("Version " & program.GetName().Version.ToString(), about.LabelVersion.Text)
        Assert.Equal(program.GetCustomAttribute(Of AssemblyCompanyAttribute)().Company, about.LabelCompanyName.Text)
        Assert.Equal(program.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright, about.LabelCopyright.Text)
        Application.DoEvents()
        about.Close()
    End Sub

    <Fact>
    Public Sub PagesBreakAfterWholeLinesAndWordsAndAWordWiderThanALineIsCut()
        Using bitmap As New Bitmap(240, 400), g As Graphics = Graphics.FromImage(bitmap), box As New EditorBox
            box.Text = "a" & vbLf & "b" & vbLf & "c" & vbLf & "d"
            Dim e As PrintPageEventArgs = Page(g, 3, box)
            ' Three lines fit on the page. "a", "b" and "c" with their line feeds make 6
            ' characters, so the first page ends at 6 with HasMorePages set, and "d" fits on the
            ' next page.
            Assert.Equal(6, box.FormatRange(False, e, 0, box.TextLength))
            Assert.True(e.HasMorePages)
            Assert.Equal(box.TextLength, box.FormatRange(False, e, 6, box.TextLength))
            Assert.False(e.HasMorePages)

            box.Text = String.Join(" ", Enumerable.Repeat("alpha beta gamma", 60))
            Dim position As Integer = 0, pages As Integer = 0
            Do While position < box.TextLength
                Dim nextPage As Integer = box.FormatRange(True, e, position, box.TextLength)
                ' Measuring (False) and drawing (True) must agree on the break. Each break falls
                ' after a space or at the end, so no word is split.
                Assert.Equal(nextPage, box.FormatRange(False, e, position, box.TextLength))
                Assert.True(nextPage = box.TextLength OrElse box.Text(nextPage - 1) = " "c)
                position = nextPage : pages += 1
            Loop
            Assert.True(pages > 1)

            box.Text = New String("x"c, 500)
            ' One 500-character word is wider than a line, so the one-line page must cut inside
            ' it. The break lies strictly between 0 and the end.
            Dim cut As Integer = box.FormatRange(True, Page(g, 1, box), 0, box.TextLength)
            Assert.InRange(cut, 1, 499)
        End Using
    End Sub

    <Fact>
    Public Sub TextSearcherFindsWithoutOverlapThenIsExhausted()
        ' Matching resumes after the previous match, so "AA" is found at 0 and then at 2, never at
        ' 1. A third call finds nothing and marks the searcher as exhausted.
        Dim search As New TextSearcher("aaaa", "AA", 0, True)
        search.FindNext()
        Assert.Equal(0, search.Position())
        search.FindNext()
        Assert.Equal(2, search.Position())
        search.FindNext()
        Assert.False(search.IsFound())
        Assert.True(search.Exhausted())
        ' With False as the last argument, case counts, so "AA" never matches "aaaa".
        Dim exact As New TextSearcher("aaaa", "AA", 0, False)
        exact.FindNext()
        Assert.False(exact.IsFound())
    End Sub

    <Fact>
    Public Sub TextHelpersToggleOneStyleAndKnowTheReservedWords()
        Using box As New RichTextBox
            box.Text = "word"
            box.SelectAll()
            box.SelectionFont = New Font(FontFamily.GenericSansSerif, 10, FontStyle.Italic)
            ' "negrito" toggles Bold alone and keeps Italic. Any other name resets the style to
            ' Regular.
            TextHelpers.ToggleFontStyle(box, "negrito")
            Assert.Equal(FontStyle.Bold Or FontStyle.Italic, box.SelectionFont.Style)
            TextHelpers.ToggleFontStyle(box, "negrito")
            Assert.Equal(FontStyle.Italic, box.SelectionFont.Style)
            TextHelpers.ToggleFontStyle(box, "other")
            Assert.Equal(FontStyle.Regular, box.SelectionFont.Style)
        End Using
        ' IsNotReserved compares with case: lower-case "negrito" is reserved, but upper-case is
        ' not.
        Assert.False(TextHelpers.IsNotReserved("negrito"))
        Assert.True(TextHelpers.IsNotReserved("NEGRITO"))
        ' Group 2 of FirstPart captures the text between the asterisks.
        Assert.Equal("bold", Text.RegularExpressions.Regex.Match("a *bold* b", TextHelpers.FirstPart).Groups(2).Value)
    End Sub

    <Fact>
    Public Sub WordAtCaretAndRestoreSelectionFollowTheKeywordCharacters()
        Dim keywords As String = TextHelpers.Keywords
        ' Only lower-case letters count as word characters here. Finally restores the shared
        ' setting so other tests see the original value.
        TextHelpers.Keywords = "abcdefghijklmnopqrstuvwxyz"
        Try
            Using box As New RichTextBox
                box.Text = "abc def"
                box.Select(2, 0)
                Dim word As New WordAtCaret(box)
                ' With the caret at 2, the word "abc" starts at 0, two of its characters lie
                ' before the caret, and the space ends it at length 3.
                Assert.Equal(0, word.GetWordStart())
                Assert.Equal(2, word.GetPrefixLength())
                Assert.Equal(3, word.GetWordLength())
                Assert.Equal("abc", word.GetWord())
                TextHelpers.RestoreSelection(box)
                Assert.Equal(3, box.SelectionLength)
                box.Select(3, 0)
                ' With the caret at 3, right after "abc", RestoreSelection leaves the selection
                ' empty.
                TextHelpers.RestoreSelection(box)
                Assert.Equal(3, box.SelectionStart)
                Assert.Equal(0, box.SelectionLength)
            End Using
        Finally
            TextHelpers.Keywords = keywords
        End Try
    End Sub

    <Fact>
    Public Sub SpanFinderSelectsBetweenTheMarkersAroundTheCaretOrLeavesTheSelection()
        Using box As New RichTextBox
            box.Text = "[a] [bc] d"
            ' The caret at 6 is inside "[bc]", so only the text between the markers is selected.
            ' At 9, in front of "d", no pair of markers surrounds the caret, so the selection
            ' stays.
            box.Select(6, 0)
            SpanFinder.SelectBetween(box, "[", "]")
            Assert.Equal("bc", box.SelectedText)
            box.Select(9, 0)
            SpanFinder.SelectBetween(box, "[", "]")
            Assert.Equal(9, box.SelectionStart)
            Assert.Equal(0, box.SelectionLength)
            ' An end marker just before the caret is not the one after it.
            box.Text = "[ab] c]"
            ' The caret at 4 is just past the "]" at 3. The start marker is found at 0 and the
            ' next end marker at 6, so the selection runs from 1 to 6.
            box.Select(4, 0)
            SpanFinder.SelectBetween(box, "[", "]")
            Assert.Equal("ab] c", box.SelectedText)
        End Using
    End Sub
End Class
