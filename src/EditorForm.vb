' Runs a rich-text editor window built around one RichTextBox: it opens files, saves them as rich
' or plain text, prints them page by page, and can hide itself in the notification area.
' SaveFileDialog holds the shared document state: an empty FileName means there is no file yet,
' FilterIndex 2 means plain text, and any other index means rich text. BGuardar.Enabled serves as
' the unsaved flag: Editor_TextChanged sets it, successful saves and opens clear it, and
' ConfirmClose reads it before Open, Exit and closing. Callers set _initialText, _windowTitleText
' and _documentTitle, and may call SetInitialRtf, before the form loads. Menu-bar and context-menu
' handlers forward to the toolbar handlers, so each action's behaviour is written in one place.
Imports System.IO, System.Text, System.Threading, System.Drawing.Printing

Friend NotInheritable Class EditorForm

    ''' <summary>
    ''' Set only by SetInitialRtf. It tells EditorForm_Load to copy the RTF out of _initialRtfBox
    ''' and then dispose that holder.
    ''' </summary>
    Private _hasInitialRtf As Boolean
    Private _initialRtfBox As RichTextBox
    ''' <summary>
    ''' Appended once at load. Both Nothing and an empty string are skipped, because a VB string
    ''' comparison with Nothing treats it as empty.
    ''' </summary>
    Friend _initialText As String
    ''' <summary>
    ''' Read by PrintDocument_PrintPage on every page. It is drawn at the top of the page and
    ''' becomes the print job's DocumentName.
    ''' </summary>
    Friend _documentTitle As String
    ''' <summary>
    ''' When set, this replaces the caption that ApplyLanguage writes. It is applied as the last
    ''' step of loading.
    ''' </summary>
    Friend _windowTitleText As String
    ''' <summary>
    ''' Character index in the editor where the next printed page starts. PrintDocument_BeginPrint
    ''' resets it and each page's FormatRange call advances it.
    ''' </summary>
    Private _printPosition As Integer
    Private _documentSearch As DocumentSearch
    Private _image As Image
    ''' <summary>
    ''' True while the window is hidden in the tray. MinimizeToTray_Click keeps looping until
    ''' NotifyIcon_MouseDoubleClick or Exit_Click clears it.
    ''' </summary>
    Private _inTray As Boolean

    ''' <summary>
    ''' The editor's RTF is copied into a separate RichTextBox that EditorForm_Load reads and then
    ''' disposes. Because EditorForm_Load sets Rtf after appending _initialText, this formatted copy
    ''' replaces that text when both are given.
    ''' </summary>
    Friend Sub SetInitialRtf(editor As RichTextBox)
        ' The Rtf string is read at this call, so later edits to the source editor are not carried
        ' into this form.
        _initialRtfBox = New RichTextBox With {.Rtf = editor.Rtf}
        _hasInitialRtf = True
    End Sub

    ''' <summary>
    ''' ConfirmClose may save. The form stays open when the text was to be saved and was not.
    ''' </summary>
    Private Sub EditorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        e.Cancel = Not ConfirmClose()
    End Sub

    Private Sub EditorForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next

        CheckForIllegalCrossThreadCalls = False

        ' With scaling off, the form is not rescaled for font or DPI, and EditorForm_Resize places
        ' the controls in plain pixel arithmetic.
        AutoScaleMode = Windows.Forms.AutoScaleMode.None
        ' Runs before anything is shown, so the captions and both file dialog filters are in place
        ' before the first user action.
        ApplyLanguage()

        With BoxEditorDeTexto
            .ShortcutsEnabled = True
            .DetectUrls = False
        End With

        ' Save starts enabled, so ConfirmClose asks about saving even when nothing has been typed
        ' yet.
        BGuardar.Enabled = True
        BGuardarComo.Enabled = True
        GravarToolStripMenuItem.Enabled = True
        GravarComoToolStripMenuItem.Enabled = True

        With BoxEditorDeTexto
            ' These positions are provisional; the EditorForm_Resize call near the end of Load
            ' recomputes Top, Left and the size.
            .Top = BarraDeFerramentas.Height + 10
            .Left = 10
        End With

        ' Binding the preview to the same PrintDocument makes preview and printing run through the
        ' same PrintPage handler.
        PrintPreviewDialog.Document = PrintDocument

        ' Undo and redo start disabled; Editor_TextChanged switches them on from CanUndo and
        ' CanRedo after the first change.
        BAnular.Enabled = False
        AnularToolStripMenuItem.Enabled = False
        BRestaurar.Enabled = False
        RestaurarToolStripMenuItem.Enabled = False

        With BoxEditorDeTexto
            ' The caret goes to the end so that the appended initial text follows any existing
            ' content.
            .SelectionStart = .TextLength
            .SelectionLength = 0
        End With

        If _initialText <> Nothing Then BoxEditorDeTexto.AppendText(_initialText)

        ' Clearing the undo history stops the user from undoing the loaded text back to an empty
        ' box.
        BoxEditorDeTexto.ClearUndo()

        With PrintDocument.DefaultPageSettings
            ' Margins are in hundredths of an inch and are only capped, never raised. For example,
            ' default 100 margins become 35 on the right and 70 on the left, while a 20 margin
            ' stays 20.
            If .Margins.Right > 35 Then .Margins.Right = 35
            If .Margins.Left > 70 Then .Margins.Left = 70
        End With

        If _hasInitialRtf Then
            BoxEditorDeTexto.Rtf = _initialRtfBox.Rtf
            _initialRtfBox.Dispose()
        End If

        ' The tray icon stays hidden until MinimizeToTray_Click shows it, and it reuses the form's
        ' icon.
        NotifyIcon.Visible = False
        NotifyIcon.Icon = Icon
        Visible = True
        ShowInTaskbar = True
        Show()

        ' Calling the resize handler directly lays out the toolbar and editor for the starting
        ' window size.
        EditorForm_Resize(sender, e)

        ' Runs the context-menu and word-menu refresh once so their static state starts from the
        ' loaded text.
        RefreshContextMenu()

        ' Placed after ApplyLanguage, which already wrote its own caption, so a supplied title
        ' wins.
        If _windowTitleText <> Nothing Then Text = _windowTitleText

    End Sub

    ''' <summary>
    ''' This sets every visible caption from ResourceStrings. It runs at load and again whenever
    ''' EditorForm_TextChanged detects the language trigger title.
    ''' </summary>
    Private Sub ApplyLanguage()

        ' The caption is assembled from two resource strings with a looked-up separator between
        ' them. EditorForm_TextChanged compares the title against Strings(4) to decide when to
        ' call this again.
        Text = ResourceStrings.Strings(22) & StringLookup.GetString(1323643038) & ResourceStrings.Strings(205)
        BAbrir.Text = ResourceStrings.Strings(208)
        BAnular.Text = ResourceStrings.Strings(209)
        BRestaurar.Text = ResourceStrings.Strings(210)
        BCopiar.Text = ResourceStrings.Strings(33)
        BColar.Text = ResourceStrings.Strings(34)
        BNegrito.Text = ResourceStrings.Strings(211)
        BItalico.Text = ResourceStrings.Strings(213)
        BSublinhar.Text = ResourceStrings.Strings(212)
        BNovo.Text = ResourceStrings.Strings(214)
        BImprimir.Text = ResourceStrings.Strings(215)
        BPropriedadesImpressao.Text = ResourceStrings.Strings(216)
        BPreVisualizar.Text = ResourceStrings.Strings(217)
        BAjuda.Text = ResourceStrings.Strings(50)
        BGuardar.Text = ResourceStrings.Strings(218)
        BGuardarComo.Text = ResourceStrings.Strings(219)
        BSair.Text = ResourceStrings.Strings(30)
        BAmpliar.Text = ResourceStrings.Strings(220)
        BReduzir.Text = ResourceStrings.Strings(221)
        BCortar.Text = ResourceStrings.Strings(32)
        BLocalizar.Text = ResourceStrings.Strings(37)
        BAlinharDireita.Text = ResourceStrings.Strings(222)
        BAlinharEsquerda.Text = ResourceStrings.Strings(223)
        BCentrar.Text = ResourceStrings.Strings(224)
        BApagar.Text = ResourceStrings.Strings(35)
        BSeleccionarTudo.Text = ResourceStrings.Strings(36)
        BFormatacao.Text = ResourceStrings.Strings(225)
        BCorLetras.Text = ResourceStrings.Strings(226)
        BFBotSystemTray.Text = ResourceStrings.Strings(29)
        MenuImprimir.Text = ResourceStrings.Strings(215)
        MenuGravar.Text = ResourceStrings.Strings(218)

        ' A dialog Filter holds description and pattern pairs, and FilterIndex counts them from 1.
        ' SaveDocument and SaveDocumentAs treat index 2 as plain text, so the entry order here
        ' must stay in step with them.
        SaveFileDialog.Filter = ResourceStrings.Strings(227) & StringLookup.GetString(1323641949) & ResourceStrings.Strings(183) & StringLookup.GetString(1323641959) & ResourceStrings.Strings(185) & StringLookup.GetString(1323641993)
        ' Both dialogs start in the application folder. SaveDocument later moves InitialDirectory
        ' to the current file name.
        SaveFileDialog.InitialDirectory = My.Application.Info.DirectoryPath
        SaveFileDialog.DefaultExt = StringLookup.GetString(1323642014)
        ' An empty FileName is the "no file yet" marker that SaveDocument and SaveDocumentAs test.
        SaveFileDialog.FileName = String.Empty

        OpenFileDialog.Filter = ResourceStrings.Strings(227) & StringLookup.GetString(1323641949) & ResourceStrings.Strings(183) & StringLookup.GetString(1323641959) & ResourceStrings.Strings(185) & StringLookup.GetString(1323641993)
        OpenFileDialog.InitialDirectory = My.Application.Info.DirectoryPath
        OpenFileDialog.DefaultExt = StringLookup.GetString(1323642014)
        ' The open dialog's file name is pre-filled with the same looked-up string used as its
        ' DefaultExt.
        OpenFileDialog.FileName = StringLookup.GetString(1323642014)

        FicheiroToolStripMenuItem.Text = ResourceStrings.Strings(23)
        NovoToolStripMenuItem.Text = ResourceStrings.Strings(214)
        AbrirToolStripMenuItem.Text = ResourceStrings.Strings(208)
        GravarToolStripMenuItem.Text = ResourceStrings.Strings(218)
        GravarComoToolStripMenuItem.Text = ResourceStrings.Strings(219)
        PropriedadesImpressaoToolStripMenuItem.Text = ResourceStrings.Strings(216)
        ImprimirToolStripMenuItem.Text = ResourceStrings.Strings(215)
        PreverToolStripMenuItem.Text = ResourceStrings.Strings(217)
        SairToolStripMenuItem.Text = ResourceStrings.Strings(30)
        EditarToolStripMenuItem.Text = ResourceStrings.Strings(31)
        AnularToolStripMenuItem.Text = ResourceStrings.Strings(209)
        RestaurarToolStripMenuItem.Text = ResourceStrings.Strings(210)
        CopiarToolStripMenuItem.Text = ResourceStrings.Strings(33)
        CortarToolStripMenuItem.Text = ResourceStrings.Strings(32)
        ColarToolStripMenuItem.Text = ResourceStrings.Strings(34)
        ApagarToolStripMenuItem.Text = ResourceStrings.Strings(35)
        SeleccionarTudoToolStripMenuItem.Text = ResourceStrings.Strings(36)
        LocalizarToolStripMenuItem.Text = ResourceStrings.Strings(37)
        VerToolStripMenuItem.Text = ResourceStrings.Strings(38)
        AmpliarToolStripMenuItem.Text = ResourceStrings.Strings(220)
        ReduzirToolStripMenuItem.Text = ResourceStrings.Strings(221)
        FormatarToolStripMenuItem.Text = ResourceStrings.Strings(228)
        FonteToolStripMenuItem.Text = ResourceStrings.Strings(225)
        CorToolStripMenuItem.Text = ResourceStrings.Strings(226)
        NegritoToolStripMenuItem.Text = ResourceStrings.Strings(211)
        ItalicoToolStripMenuItem.Text = ResourceStrings.Strings(213)
        SublinhadoToolStripMenuItem.Text = ResourceStrings.Strings(212)
        CentrarToolStripMenuItem.Text = ResourceStrings.Strings(224)
        AlinharAEsquerdaToolStripMenuItem.Text = ResourceStrings.Strings(223)
        AlinharADireitaToolStripMenuItem.Text = ResourceStrings.Strings(222)
        AjudaToolStripMenuItem.Text = ResourceStrings.Strings(49)
        AjudaSubToolStripMenuItem.Text = ResourceStrings.Strings(50)
        AcercaToolStripMenuItem.Text = ResourceStrings.Strings(51)
        SystemTrayToolStripMenuItem.Text = ResourceStrings.Strings(29)

        With MenuDoEditor
            MenuSeleccionarTudo.Text = ResourceStrings.Strings(36)
            MenuCopiar.Text = ResourceStrings.Strings(33)
            MenuCortar.Text = ResourceStrings.Strings(32)
            MenuColar.Text = ResourceStrings.Strings(34)
            MenuEliminar.Text = ResourceStrings.Strings(35)
            MenuNegrito.Text = ResourceStrings.Strings(211)
            MenuItalico.Text = ResourceStrings.Strings(213)
            MenuSublinhado.Text = ResourceStrings.Strings(212)
            MenuGravar.Text = ResourceStrings.Strings(218)
            MenuAlterarCor.Text = ResourceStrings.Strings(226)
            MenuFormatarTexto.Text = ResourceStrings.Strings(225)
            ' These three items belong to the notification-icon menu; NotifyRestore_Click and
            ' NotifyExit_Click handle the last two.
            MenuNotifyLabel.Text = ResourceStrings.Strings(22)
            MenuNotifyRestaurar.Text = ResourceStrings.Strings(369)
            MenuNotifySair.Text = ResourceStrings.Strings(370)
        End With

    End Sub

    Private Sub EditorForm_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Suspending layout makes the size changes apply in one layout pass.
        SuspendLayout()
        ' The toolbar spans the whole outer width of the window.
        BarraDeFerramentas.Width = Width
        With BoxEditorDeTexto
            .Left = 10
            ' This leaves a 10-pixel gap on each side. For example, Width 800 with a frame border
            ' of 4 gives 800 - 8 - 20 = 772.
            .Width = Width - SystemInformation.FrameBorderSize.Width * 2 - 20
            ' The editor sits below both the toolbar and the menu strip, with a 10-pixel gap.
            .Top = BarraDeFerramentas.Height + MenuEditor.Height + 10
            ' For example, Height 600, toolbar 25, menu 24, border 4 and caption 23 give 600 - (25
            ' + 24 + 20 + 8) - 23 = 500.
            .Height = Height - (BarraDeFerramentas.Height + MenuEditor.Height + 20 + SystemInformation.FrameBorderSize.Height * 2) - SystemInformation.CaptionHeight
        End With
        ResumeLayout()
    End Sub

    ''' <summary>
    ''' Saves to the current file without showing a dialog, using FilterIndex to pick plain or rich
    ''' text. With no file name it hands off to SaveDocumentAs. Save is disabled only after a write
    ''' succeeds, which ConfirmClose reads as "saved".
    ''' </summary>
    Private Sub SaveDocument()
        Try
            With SaveFileDialog
                .InitialDirectory = .FileName
                If .FileName = String.Empty Then
                    SaveDocumentAs()
                Else
                    If .FilterIndex = 2 Then
                        BoxEditorDeTexto.SaveFile(.FileName, RichTextBoxStreamType.PlainText)
                    Else
                        BoxEditorDeTexto.SaveFile(.FileName, RichTextBoxStreamType.RichText)
                    End If
                    ' Disabling Save marks the text as saved; the next edit re-enables it through
                    ' Editor_TextChanged.
                    BGuardar.Enabled = False
                    GravarToolStripMenuItem.Enabled = False
                End If
            End With
        Catch ex As Exception
            ' After a failure Save stays enabled, so ConfirmClose still reports unsaved work.
            MsgBox(ResourceStrings.Strings(229), MsgBoxStyle.Critical, ResourceStrings.Strings(230))
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a name and format, then writes the file. A cancelled dialog leaves Save enabled,
    ''' which makes ConfirmClose return False.
    ''' </summary>
    Private Sub SaveDocumentAs()
        Dim pathParts As String()
        Try
            With SaveFileDialog
                ' Without a current file, the dialog proposes a default name built from a resource
                ' string and a looked-up suffix.
                If .FileName = String.Empty Then .FileName = ResourceStrings.Strings(231) & StringLookup.GetString(1323642026)
                .InitialDirectory = .FileName
                ' Only the part after the last backslash is kept so the dialog shows a bare name.
                ' For example, "C:\docs\a.rtf" splits into three parts and "a.rtf" remains.
                pathParts = .FileName.Split("\"c)
                .FileName = pathParts(pathParts.Count - 1)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Choosing plain text asks for confirmation. Cancel reopens the dialog through
                    ' a nested call and then returns, so this call writes nothing itself.
                    If .FilterIndex = 2 AndAlso MsgBox(ResourceStrings.Strings(232), MsgBoxStyle.OkCancel, ResourceStrings.Strings(234) & StringLookup.GetString(1323643038) & ResourceStrings.Strings(233)) = MsgBoxResult.Cancel Then
                        SaveDocumentAs()
                        Return
                    End If
                    If .FilterIndex = 2 Then
                        BoxEditorDeTexto.SaveFile(.FileName, RichTextBoxStreamType.PlainText)
                    Else
                        BoxEditorDeTexto.SaveFile(.FileName, RichTextBoxStreamType.RichText)
                    End If
                    ' Reached only when the dialog returned OK and SaveFile did not throw.
                    BGuardar.Enabled = False
                    GravarToolStripMenuItem.Enabled = False
                End If
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Strings(229), MsgBoxStyle.Critical, ResourceStrings.Strings(230))
        End Try
    End Sub

    Private Sub CopySelection()
        On Error Resume Next
        ' Copy runs only with a non-empty selection, so an empty selection leaves the clipboard as
        ' it was.
        If BoxEditorDeTexto.SelectionLength > 0 Then BoxEditorDeTexto.Copy()
    End Sub

    Private Sub PasteClipboard()
        On Error Resume Next
        BoxEditorDeTexto.Paste()
    End Sub

    ''' <summary>
    ''' ConfirmClose runs first so unsaved text can be saved before it is replaced; a save that
    ''' was chosen and not done stops the open. Its errors are reported but do not stop the open.
    ''' </summary>
    Private Sub Open_Click(sender As Object, e As EventArgs) Handles BAbrir.Click

        Try
            If Not ConfirmClose() Then Return
        Catch ex As Exception
            MsgBox(ResourceStrings.Strings(229), MsgBoxStyle.Critical, ResourceStrings.Strings(230))
        End Try

        Dim stream As FileStream
        Dim reader As StreamReader
        Dim line As String

        Try
            If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The file is first read as plain lines; this text decides whether the file is
                ' RTF.
                stream = New FileStream(OpenFileDialog.FileName, FileMode.Open, FileAccess.Read)
                reader = New StreamReader(stream)
                reader.BaseStream.Seek(0, SeekOrigin.Begin)
                BoxEditorDeTexto.Text = String.Empty
                line = reader.ReadLine()
                While line IsNot Nothing
                    ' ReadLine drops line endings, so each line is followed by the looked-up
                    ' separator. Every assignment to Text also raises Editor_TextChanged.
                    BoxEditorDeTexto.Text &= line & StringLookup.GetString(1323642017)
                    line = reader.ReadLine()
                End While
                ' Closing the reader also closes the FileStream it wraps, which releases the file
                ' before LoadFile opens it again.
                reader.Close()
                ' A rich-text file is loaded with its formatting, and Save writes back to the
                ' opened file in its own format.
                SaveFileDialog.FilterIndex = If(BoxEditorDeTexto.Text.StartsWith("{\rtf"), 1, 2)
                ' For text beginning "{\rtf1", index 1 is chosen and LoadFile replaces the raw RTF
                ' codes with formatted content. Any other file keeps the text the loop built, and
                ' later saves write it as plain text.
                If SaveFileDialog.FilterIndex = 1 Then BoxEditorDeTexto.LoadFile(OpenFileDialog.FileName, RichTextBoxStreamType.RichText)
                SaveFileDialog.FileName = OpenFileDialog.FileName
                ' This must come after loading, because the Text and LoadFile changes above
                ' re-enabled Save through Editor_TextChanged.
                BGuardar.Enabled = False
                GravarToolStripMenuItem.Enabled = False
            End If
        Catch ex As Exception
            ' Failures in the dialog, the read or LoadFile all end here; the editor keeps whatever
            ' text was already loaded.
            MsgBox(ResourceStrings.Strings(245), MsgBoxStyle.Critical, ResourceStrings.Strings(246))
        End Try

    End Sub

    Private Sub Copy_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        On Error Resume Next
        BoxEditorDeTexto.Copy()
    End Sub

    Private Sub Paste_Click(sender As Object, e As EventArgs) Handles BColar.Click
        On Error Resume Next
        BoxEditorDeTexto.Paste()
    End Sub

    Private Sub Bold_Click(sender As Object, e As EventArgs) Handles BNegrito.Click
        On Error Resume Next
        ' The style is named by a looked-up string. UpdateFormatChecks then syncs the bold, italic
        ' and underline checks with the new selection font.
        TextHelpers.ToggleFontStyle(BoxEditorDeTexto, StringLookup.GetString(1323642041))
        UpdateFormatChecks(BoxEditorDeTexto)
    End Sub

    Private Sub Italic_Click(sender As Object, e As EventArgs) Handles BItalico.Click
        On Error Resume Next
        TextHelpers.ToggleFontStyle(BoxEditorDeTexto, StringLookup.GetString(1323642056))
        UpdateFormatChecks(BoxEditorDeTexto)
    End Sub

    Private Sub Underline_Click(sender As Object, e As EventArgs) Handles BSublinhar.Click
        On Error Resume Next
        TextHelpers.ToggleFontStyle(BoxEditorDeTexto, StringLookup.GetString(1323642075))
        UpdateFormatChecks(BoxEditorDeTexto)
    End Sub

    Private Sub New_Click(sender As Object, e As EventArgs) Handles BNovo.Click
        On Error Resume Next

        ' Saving is offered only when the editor has text, whatever the Save button state. A save
        ' that was chosen and not done keeps the text.
        If BoxEditorDeTexto.Text <> String.Empty Then
            ' In a single-line If, the colon-separated statements all belong to Then, so the Save
            ' check and Return run only after answering Yes.
            If MessageBox.Show(ResourceStrings.Strings(236), ResourceStrings.Strings(237), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then SaveDocument() : If BGuardar.Enabled Then Return
        End If

        ' Clear raises Editor_TextChanged, so after a New on non-empty text, Save is enabled again
        ' and closing will prompt.
        BoxEditorDeTexto.Clear()
        ' The new text has no file yet, so Save asks for one.
        SaveFileDialog.FileName = String.Empty
        BoxEditorDeTexto.Focus()

    End Sub

    Private Sub SaveAs_Click(sender As Object, e As EventArgs) Handles BGuardarComo.Click
        On Error Resume Next
        SaveDocumentAs()
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles BGuardar.Click
        On Error Resume Next
        SaveDocument()
    End Sub

    Private Sub PrintPreview_Click(sender As Object, e As EventArgs) Handles BPreVisualizar.Click
        On Error Resume Next
        ' Preview and print share one path: Print_Click shows the preview and prints only when it
        ' returns OK.
        Print_Click(sender, e)
    End Sub

    Private Sub Exit_Click(sender As Object, e As EventArgs) Handles BSair.Click
        On Error Resume Next
        ' Exit_Click asks once here. Disabling Save afterwards makes the ConfirmClose call inside
        ' EditorForm_FormClosing return True without a second prompt.
        If Not ConfirmClose() Then Return
        BGuardar.Enabled = False
        NotifyIcon.Visible = False
        ' Ends the wait of a window minimized to the tray.
        _inTray = False
        Close()
    End Sub

    Private Sub Undo_Click(sender As Object, e As EventArgs) Handles BAnular.Click
        On Error Resume Next
        ' After an undo there is something to redo, so redo is enabled unconditionally. Undo is
        ' switched off only when CanUndo becomes False.
        BoxEditorDeTexto.Undo()
        If Not BoxEditorDeTexto.CanUndo Then
            BAnular.Enabled = False
            AnularToolStripMenuItem.Enabled = False
        End If
        BRestaurar.Enabled = True
        RestaurarToolStripMenuItem.Enabled = True
    End Sub

    Private Sub Redo_Click(sender As Object, e As EventArgs) Handles BRestaurar.Click
        On Error Resume Next
        ' Only redo is updated here; undo availability is refreshed by Editor_TextChanged when the
        ' text changes.
        BoxEditorDeTexto.Redo()
        If Not BoxEditorDeTexto.CanRedo Then
            BRestaurar.Enabled = False
            RestaurarToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub TextColor_Click(sender As Object, e As EventArgs) Handles BCorLetras.Click
        On Error Resume Next

        Dim result As DialogResult
        With ColorDialog
            .AnyColor = True
            .FullOpen = True
            .ShowHelp = False
            result = .ShowDialog
            ' The colour applies to the selection, or to text typed at the caret when nothing is
            ' selected. It is applied only when the dialog returns OK.
            If result = Windows.Forms.DialogResult.OK Then BoxEditorDeTexto.SelectionColor = .Color
        End With

    End Sub

    Private Sub ZoomOut_Click(sender As Object, e As EventArgs) Handles BReduzir.Click
        On Error Resume Next

        ' Whole steps from the default zoom of 1 keep the factor between 1 and 10. For example, 3
        ' becomes 2, and 1 stays 1.
        If BoxEditorDeTexto.ZoomFactor > 1 Then
            BoxEditorDeTexto.ZoomFactor = BoxEditorDeTexto.ZoomFactor - 1.0F
        End If

    End Sub

    Private Sub ZoomIn_Click(sender As Object, e As EventArgs) Handles BAmpliar.Click
        On Error Resume Next

        ' For example, 9 becomes 10, and at 10 the zoom stops growing.
        If BoxEditorDeTexto.ZoomFactor < 10 Then
            BoxEditorDeTexto.ZoomFactor = BoxEditorDeTexto.ZoomFactor + 1.0F
        End If

    End Sub

    Private Sub AlignCenter_Click(sender As Object, e As EventArgs) Handles BCentrar.Click
        On Error Resume Next
        BoxEditorDeTexto.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub AlignLeft_Click(sender As Object, e As EventArgs) Handles BAlinharEsquerda.Click
        On Error Resume Next
        BoxEditorDeTexto.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub AlignRight_Click(sender As Object, e As EventArgs) Handles BAlinharDireita.Click
        On Error Resume Next
        BoxEditorDeTexto.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub Cut_Click(sender As Object, e As EventArgs) Handles BCortar.Click
        On Error Resume Next
        BoxEditorDeTexto.Cut()
    End Sub

    Private Sub SelectAll_Click(sender As Object, e As EventArgs) Handles BSeleccionarTudo.Click
        On Error Resume Next
        BoxEditorDeTexto.SelectAll()
    End Sub

    Private Sub Delete_Click(sender As Object, e As EventArgs) Handles BApagar.Click
        On Error Resume Next
        ' Replacing the selection with an empty string deletes it. With no selection, nothing
        ' changes.
        BoxEditorDeTexto.SelectedText = String.Empty
    End Sub

    Private Sub Editor_TextChanged(sender As Object, e As EventArgs) Handles BoxEditorDeTexto.TextChanged
        On Error Resume Next

        ' Any text change counts as unsaved, including changes made in code such as Open's loading
        ' or New's Clear. That is why those paths set Save's state afterwards.
        If Not BGuardar.Enabled Then
            BGuardar.Enabled = True
            GravarToolStripMenuItem.Enabled = True
        End If
        ' The undo and redo buttons and menu items follow CanUndo and CanRedo after every change.
        If Not BoxEditorDeTexto.CanUndo Then
            BAnular.Enabled = False
            AnularToolStripMenuItem.Enabled = False
        Else
            BAnular.Enabled = True
            AnularToolStripMenuItem.Enabled = True
        End If

        If Not BoxEditorDeTexto.CanRedo Then
            BRestaurar.Enabled = False
            RestaurarToolStripMenuItem.Enabled = False
        Else
            BRestaurar.Enabled = True
            RestaurarToolStripMenuItem.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' False when the user chose to save and the text is still unsaved, for example after
    ''' cancelling the save dialog.
    ''' </summary>
    Friend Function ConfirmClose() As Boolean
        On Error Resume Next

        If BGuardar.Enabled Then
            ' The colon-separated SaveDocument and Return both sit inside Then. Answering No falls
            ' through to True, discarding the changes. When Save is already disabled, no question
            ' is asked.
            If MsgBox(ResourceStrings.Strings(238), MsgBoxStyle.YesNo, ResourceStrings.Strings(239)) = MsgBoxResult.Yes Then SaveDocument() : Return Not BGuardar.Enabled
        End If
        Return True

    End Function

    Private Sub Find_Click(sender As Object, e As EventArgs) Handles BLocalizar.Click
        On Error Resume Next

        BoxEditorDeTexto.Focus()

        ' A non-zero ordinal compare means some text is selected; that text pre-fills the search
        ' box.
        If String.CompareOrdinal(BoxEditorDeTexto.SelectedText, String.Empty) <> 0 Then
            AppHost.Forms.DocumentSearch.PesquisarCaixa.Text = BoxEditorDeTexto.SelectedText
        Else
            AppHost.Forms.DocumentSearch.PesquisarCaixa.Text = String.Empty
        End If

        ' The shared DocumentSearch form receives both the editor and this window before it is
        ' shown.
        AppHost.Forms.DocumentSearch.AttachTo(BoxEditorDeTexto)
        AppHost.Forms.DocumentSearch.AttachTo(Me)

        BoxEditorDeTexto.Focus()

        ' TopMost keeps the search window above the editor while the user goes back and forth
        ' between them.
        AppHost.Forms.DocumentSearch.TopMost = True
        AppHost.Forms.DocumentSearch.Show()
        AppHost.Forms.DocumentSearch.PesquisarCaixa.Focus()

    End Sub

    Private Sub Font_Click(sender As Object, e As EventArgs) Handles BFormatacao.Click
        On Error Resume Next

        Dim previousColor As Color
        Dim previousFont As Font
        Dim result As DialogResult

        With FontDialog
            .AllowSimulations = False
            .AllowVectorFonts = True
            .AllowVerticalFonts = True
            .FixedPitchOnly = False
            .FontMustExist = True
            .MaxSize = 50
            .MinSize = 5
            .ShowApply = True
            .ShowColor = True
            .ShowEffects = True
            .ShowHelp = False

            .Color = BoxEditorDeTexto.SelectionColor
            ' SelectionFont is Nothing when the selection mixes fonts, so the dialog can start
            ' without a font of its own.
            .Font = BoxEditorDeTexto.SelectionFont

            ' The starting font and colour are kept because the Apply button can change the
            ' selection while the dialog is open, and Cancel restores them.
            previousFont = .Font
            previousColor = .Color

            result = .ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                ' OK goes through the same routine as the Apply button, so both paths format the
                ' text the same way.
                FontDialog_Apply(BFormatacao, New EventArgs)
            ElseIf result = Windows.Forms.DialogResult.Cancel Then
                BoxEditorDeTexto.SelectionFont = previousFont
                BoxEditorDeTexto.SelectionColor = previousColor
                Return
            End If

        End With

    End Sub

    Private Sub FontDialog_Apply(sender As Object, e As EventArgs) Handles FontDialog.Apply
        On Error Resume Next
        With FontDialog
            BoxEditorDeTexto.SelectionFont = .Font
            ' Colour is copied only when the dialog showed colour choices, which Font_Click always
            ' switches on.
            If .ShowColor Then BoxEditorDeTexto.SelectionColor = .Color
        End With
    End Sub

    Private Sub Help_Click(sender As Object, e As EventArgs) Handles BAjuda.Click
        On Error Resume Next
        OpenHelp()
    End Sub

    Private Sub MenuHelp_Click(sender As Object, e As EventArgs) Handles AjudaSubToolStripMenuItem.Click
        On Error Resume Next
        Help_Click(sender, e)
    End Sub

    Private Sub MenuAbout_Click(sender As Object, e As EventArgs) Handles AcercaToolStripMenuItem.Click
        On Error Resume Next
        AppHost.Forms.AboutForm.Show()
    End Sub

    Private Sub OpenHelp()
        ' Opens the help target built from a looked-up prefix and two resource strings.
        Process.Start(StringLookup.GetString(1323643159) & ResourceStrings.Strings(207) & ResourceStrings.Strings(242))
    End Sub

    Private Sub Editor_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles BoxEditorDeTexto.MouseDoubleClick
        On Error Resume Next

        ' Caret and selection are captured before SpanFinder can move the selection.
        Dim caret As Integer = BoxEditorDeTexto.SelectionStart, selected As String = BoxEditorDeTexto.SelectedText

        If e.Button = MouseButtons.Left Then
            ' On a left double-click whose selection does not contain the looked-up separator,
            ' SpanFinder.SelectBetween is asked to select between occurrences of that separator.
            If Not (selected.Contains(StringLookup.GetString(1323642017)) Or selected.Contains(StringLookup.GetString(1323642017))) Then SpanFinder.SelectBetween(BoxEditorDeTexto, StringLookup.GetString(1323642017), StringLookup.GetString(1323642017))
        End If

        With BoxEditorDeTexto
            ' If the selection jumped to 0 from a non-zero caret, the caret is put back one past
            ' its old place, or at the end if it was there. For example, caret 5 in 20 characters
            ' becomes 6, and caret 20 stays 20.
            If .SelectionStart = 0 And caret <> 0 Then
                If caret = .TextLength Then
                    .SelectionStart = caret
                Else
                    .SelectionStart = caret + 1
                End If
                TextHelpers.RestoreSelection(BoxEditorDeTexto)
                UpdateFormatChecks(BoxEditorDeTexto)
            End If
        End With

    End Sub

    Private Sub Editor_MouseDown(sender As Object, e As MouseEventArgs) Handles BoxEditorDeTexto.MouseDown
        On Error Resume Next

        Dim cleaned As String
        Dim selected As String = BoxEditorDeTexto.SelectedText

        ' Before showing the context menu, a right-click trims leading separator and reserved
        ' characters off the selection.
        If e.Button = MouseButtons.Right Then

            With BoxEditorDeTexto

                ' This guard ensures Substring(.SelectionStart, 1) below has a character to read.
                If .SelectionStart < .TextLength Then

                    ' The three looked-up strings are removed; anything left means the selection
                    ' holds more than separators.
                    cleaned = .SelectedText.Replace(StringLookup.GetString(1323642091), String.Empty).Replace(StringLookup.GetString(1323642083), String.Empty).Replace(StringLookup.GetString(1323642017), String.Empty)

                    If cleaned.Length > 0 Then
                        If .Text.Substring(.SelectionStart, 1).Replace(" "c, Nothing) <> String.Empty Then
                            cleaned = .Text.Substring(.SelectionStart, 1)
                            If cleaned = StringLookup.GetString(1323642091) Or cleaned = StringLookup.GetString(1323642083) Or cleaned = StringLookup.GetString(1323642017) Then
                                ' Each pass moves SelectionStart one character right and, while
                                ' the selection ends before the text end, reduces SelectionLength
                                ' by one. The loop stops at the text end. For example, start 3 and
                                ' length 5 with a separator at 3 become start 4 and length 4.
                                While .Text.Substring(.SelectionStart, 1) = StringLookup.GetString(1323642091) Or .Text.Substring(.SelectionStart, 1) = StringLookup.GetString(1323642083) Or .Text.Substring(.SelectionStart, 1) = StringLookup.GetString(1323642017)
                                    If .SelectionStart <= .TextLength Then .SelectionStart += 1
                                    If .SelectionStart = .TextLength Then Exit While
                                    If .SelectionStart + .SelectionLength < .TextLength Then .SelectionLength -= 1
                                End While
                            End If
                        End If
                    End If

                    ' When the first selected character fails TextHelpers.IsNotReserved, the start
                    ' moves right the same way until a character passes or the text ends.
                    If Not TextHelpers.IsNotReserved(.SelectedText.Substring(0, 1)) Then
                        While Not TextHelpers.IsNotReserved(.Text.Substring(.SelectionStart, 1)) And .SelectionStart < .TextLength
                            .SelectionStart += 1
                            If .SelectionStart + .SelectionLength < .TextLength Then .SelectionLength -= 1
                            If .SelectionStart = .TextLength Then Exit While
                        End While
                    End If

                End If

            End With

            RefreshContextMenu()

            ' Converting to client coordinates and back gives the same screen point, so the menu
            ' opens at the mouse.
            MenuDoEditor.Show(PointToScreen(PointToClient(Cursor.Position)))

        End If

        ' The format checks are refreshed for every mouse button, not only for a right-click.
        UpdateFormatChecks(BoxEditorDeTexto)

    End Sub

    Private Sub Editor_MouseClick(sender As Object, e As MouseEventArgs) Handles BoxEditorDeTexto.MouseClick
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If BoxEditorDeTexto.SelectionLength = 0 Then
                ' A plain left click with no selection hands the editor to
                ' TextHelpers.RestoreSelection.
                TextHelpers.RestoreSelection(BoxEditorDeTexto)
            End If

            RefreshContextMenu()
        End If

        UpdateFormatChecks(BoxEditorDeTexto)
    End Sub

    Private Sub RefreshContextMenu()
        On Error Resume Next

        Dim selected As String = BoxEditorDeTexto.SelectedText

        If selected.Length > 0 Then

            With New WordAtCaret(BoxEditorDeTexto)
                Dim wordStart As Integer = .GetWordStart, wordEnd As Integer = .GetWordStart + .GetWordLength, wordLength As Integer = .GetWordLength, word As String = .GetWord
                ' Case-insensitive containment lets the selection stand in for the word around the
                ' caret. For example, word "Example" and selection "xam" give "xam".
                If LCase(word).Contains(LCase(BoxEditorDeTexto.SelectedText)) Then word = BoxEditorDeTexto.SelectedText
                With MenuDoEditor.Items

                End With
            End With

        Else
            With MenuDoEditor.Items

            End With
        End If

        ' Runs for both the selected and unselected cases, after the word values are read.
        UpdateWordMenu()

    End Sub

    Private Sub ContextCut_Click(sender As Object, e As EventArgs) Handles MenuCortar.Click
        On Error Resume Next
        BoxEditorDeTexto.Cut()
    End Sub

    Private Sub ContextCopy_Click(sender As Object, e As EventArgs) Handles MenuCopiar.Click
        On Error Resume Next
        If BoxEditorDeTexto.SelectionLength > 0 Then BoxEditorDeTexto.Copy()
    End Sub

    Private Sub ContextPaste_Click(sender As Object, e As EventArgs) Handles MenuColar.Click
        On Error Resume Next
        BoxEditorDeTexto.Paste()
    End Sub

    Private Sub ContextDelete_Click(sender As Object, e As EventArgs) Handles MenuEliminar.Click
        On Error Resume Next
        BoxEditorDeTexto.SelectedText = String.Empty
    End Sub

    Private Sub ContextSelectAll_Click(sender As Object, e As EventArgs) Handles MenuSeleccionarTudo.Click
        On Error Resume Next
        BoxEditorDeTexto.SelectAll()
    End Sub

    Private Sub ContextBold_Click(sender As Object, e As EventArgs) Handles MenuNegrito.Click
        On Error Resume Next
        ' Unlike Bold_Click, this does not refresh the check marks; the next selection or mouse
        ' event does.
        TextHelpers.ToggleFontStyle(BoxEditorDeTexto, StringLookup.GetString(1323642041))
    End Sub

    Private Sub ContextItalic_Click(sender As Object, e As EventArgs) Handles MenuItalico.Click
        On Error Resume Next
        TextHelpers.ToggleFontStyle(BoxEditorDeTexto, StringLookup.GetString(1323642056))
    End Sub

    Private Sub ContextUnderline_Click(sender As Object, e As EventArgs) Handles MenuSublinhado.Click
        On Error Resume Next
        TextHelpers.ToggleFontStyle(BoxEditorDeTexto, StringLookup.GetString(1323642075))
    End Sub

    Private Sub ContextFont_Click(sender As Object, e As EventArgs) Handles MenuFormatarTexto.Click
        On Error Resume Next
        Font_Click(sender, e)
    End Sub

    Private Sub ContextColor_Click(sender As Object, e As EventArgs) Handles MenuAlterarCor.Click
        On Error Resume Next
        TextColor_Click(sender, e)
    End Sub

    Private Sub ContextPrint_Click(sender As Object, e As EventArgs) Handles MenuImprimir.Click
        On Error Resume Next
        Print_Click(sender, e)
    End Sub

    Private Sub ContextSave_Click(sender As Object, e As EventArgs) Handles MenuGravar.Click
        On Error Resume Next
        Save_Click(sender, e)
    End Sub

    Private Sub MenuNew_Click(sender As Object, e As EventArgs) Handles NovoToolStripMenuItem.Click
        On Error Resume Next
        New_Click(sender, e)
    End Sub

    Private Sub MenuOpen_Click(sender As Object, e As EventArgs) Handles AbrirToolStripMenuItem.Click
        On Error Resume Next
        Open_Click(sender, e)
    End Sub

    Private Sub MenuSave_Click(sender As Object, e As EventArgs) Handles GravarToolStripMenuItem.Click
        On Error Resume Next
        Save_Click(sender, e)
    End Sub

    Private Sub MenuSaveAs_Click(sender As Object, e As EventArgs) Handles GravarComoToolStripMenuItem.Click
        On Error Resume Next
        SaveAs_Click(sender, e)
    End Sub

    Private Sub MenuPrint_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        On Error Resume Next
        Print_Click(sender, e)
    End Sub

    Private Sub MenuPageSetup_Click(sender As Object, e As EventArgs) Handles PropriedadesImpressaoToolStripMenuItem.Click
        On Error Resume Next
        PageSetup_Click(sender, e)
    End Sub

    Private Sub MenuPreview_Click(sender As Object, e As EventArgs) Handles PreverToolStripMenuItem.Click
        On Error Resume Next
        PrintPreview_Click(sender, e)
    End Sub

    Private Sub MenuExit_Click(sender As Object, e As EventArgs) Handles SairToolStripMenuItem.Click
        On Error Resume Next
        Exit_Click(sender, e)
    End Sub

    Private Sub MenuUndo_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem.Click
        On Error Resume Next
        Undo_Click(sender, e)
    End Sub

    Private Sub MenuRedo_Click(sender As Object, e As EventArgs) Handles RestaurarToolStripMenuItem.Click
        On Error Resume Next
        Redo_Click(sender, e)
    End Sub

    Private Sub MenuCopy_Click(sender As Object, e As EventArgs) Handles CopiarToolStripMenuItem.Click
        On Error Resume Next
        Copy_Click(sender, e)
    End Sub

    Private Sub MenuCut_Click(sender As Object, e As EventArgs) Handles CortarToolStripMenuItem.Click
        On Error Resume Next
        Cut_Click(sender, e)
    End Sub

    Private Sub MenuPaste_Click(sender As Object, e As EventArgs) Handles ColarToolStripMenuItem.Click
        On Error Resume Next
        Paste_Click(sender, e)
    End Sub

    Private Sub MenuDelete_Click(sender As Object, e As EventArgs) Handles ApagarToolStripMenuItem.Click
        On Error Resume Next
        Delete_Click(sender, e)
    End Sub

    Private Sub MenuSelectAll_Click(sender As Object, e As EventArgs) Handles SeleccionarTudoToolStripMenuItem.Click
        On Error Resume Next
        SelectAll_Click(sender, e)
    End Sub

    Private Sub MenuFind_Click(sender As Object, e As EventArgs) Handles LocalizarToolStripMenuItem.Click
        On Error Resume Next
        Find_Click(sender, e)
    End Sub

    Private Sub MenuZoomIn_Click(sender As Object, e As EventArgs) Handles AmpliarToolStripMenuItem.Click
        On Error Resume Next
        ZoomIn_Click(sender, e)
    End Sub

    Private Sub MenuZoomOut_Click(sender As Object, e As EventArgs) Handles ReduzirToolStripMenuItem.Click
        On Error Resume Next
        ZoomOut_Click(sender, e)
    End Sub

    Private Sub MenuFont_Click(sender As Object, e As EventArgs) Handles FonteToolStripMenuItem.Click
        On Error Resume Next
        Font_Click(sender, e)
    End Sub

    Private Sub MenuColor_Click(sender As Object, e As EventArgs) Handles CorToolStripMenuItem.Click
        On Error Resume Next
        TextColor_Click(sender, e)
    End Sub

    Private Sub MenuBold_Click(sender As Object, e As EventArgs) Handles NegritoToolStripMenuItem.Click
        On Error Resume Next
        Bold_Click(sender, e)
    End Sub

    Private Sub MenuItalic_Click(sender As Object, e As EventArgs) Handles ItalicoToolStripMenuItem.Click
        On Error Resume Next
        Italic_Click(sender, e)
    End Sub

    Private Sub MenuUnderline_Click(sender As Object, e As EventArgs) Handles SublinhadoToolStripMenuItem.Click
        On Error Resume Next
        Underline_Click(sender, e)
    End Sub

    Private Sub MenuCenter_Click(sender As Object, e As EventArgs) Handles CentrarToolStripMenuItem.Click
        On Error Resume Next
        AlignCenter_Click(sender, e)
    End Sub

    Private Sub MenuAlignLeft_Click(sender As Object, e As EventArgs) Handles AlinharAEsquerdaToolStripMenuItem.Click
        On Error Resume Next
        AlignLeft_Click(sender, e)
    End Sub

    Private Sub MenuAlignRight_Click(sender As Object, e As EventArgs) Handles AlinharADireitaToolStripMenuItem.Click
        On Error Resume Next
        AlignRight_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared check-mark logic for the toolbar buttons and menu items. An empty selection clears
    ''' all three checks. A mixed-font selection, whose SelectionFont is Nothing, leaves them
    ''' unchanged.
    ''' </summary>
    Friend Sub UpdateFormatChecks(editor As RichTextBox)
        On Error Resume Next

        Dim selectionFont As Font

        With editor

            If .SelectedText.Length = 0 Then
                NegritoToolStripMenuItem.Checked = False
                BNegrito.Checked = False
                ItalicoToolStripMenuItem.Checked = False
                BItalico.Checked = False
                SublinhadoToolStripMenuItem.Checked = False
                BSublinhar.Checked = False
                Return
            End If

            If .SelectionFont IsNot Nothing Then

                selectionFont = .SelectionFont

                If .SelectionFont.Bold Then
                    NegritoToolStripMenuItem.Checked = True
                    BNegrito.Checked = True
                Else
                    NegritoToolStripMenuItem.Checked = False
                    BNegrito.Checked = False
                End If

                If .SelectionFont.Italic Then
                    ItalicoToolStripMenuItem.Checked = True
                    BItalico.Checked = True
                Else
                    ItalicoToolStripMenuItem.Checked = False
                    BItalico.Checked = False
                End If

                If .SelectionFont.Underline Then
                    SublinhadoToolStripMenuItem.Checked = True
                    BSublinhar.Checked = True
                Else
                    SublinhadoToolStripMenuItem.Checked = False
                    BSublinhar.Checked = False
                End If

            End If

        End With

    End Sub

    Private Sub Editor_SelectionChanged(sender As Object, e As EventArgs) Handles BoxEditorDeTexto.SelectionChanged
        On Error Resume Next
        UpdateFormatChecks(BoxEditorDeTexto)
    End Sub

    Private Sub Print_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        On Error Resume Next
        ' The preview dialog runs the PrintDocument itself, so the BeginPrint, PrintPage and
        ' EndPrint handlers run once for the preview and again for Print.
        If PrintPreviewDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then PrintDocument.Print()
    End Sub

    Private Sub PrintDocument_BeginPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument.BeginPrint
        On Error Resume Next
        ' Each run, whether preview or real print, starts from character 0 of the editor.
        _printPosition = 0
    End Sub

    Private Sub PrintDocument_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument.PrintPage
        On Error Resume Next

        ' Static locals keep their values between pages. pageNumber counts pages within a run and
        ' resets after the last one.
        Static pageNumber As Integer
        Static printedLines As Integer

        pageNumber += 1

        Dim printHeight As Integer

        Dim footerFont As Font, format As StringFormat, printWidth As Integer, leftMargin As Integer, topMargin As Integer, footerText As String, pageText As String

        Dim builder As StringBuilder, textSize As SizeF

        Dim swap As Integer

        With PrintDocument.DefaultPageSettings
            ' The printable area is paper size minus margins, in hundredths of an inch. For
            ' example, 827 x 1169 paper with margins of 70 left, 35 right and 100 top and bottom
            ' gives 722 x 969.
            printHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            printWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            leftMargin = .Margins.Left
            topMargin = .Margins.Top
        End With

        PrintDocument.DocumentName = ResourceStrings.Strings(22) & StringLookup.GetString(1323643038) & ResourceStrings.Strings(235)

        ' In landscape the two dimensions are swapped, treating PaperSize as portrait.
        If PrintDocument.DefaultPageSettings.Landscape Then
            swap = printHeight
            printHeight = printWidth
            printWidth = swap
        End If

        ' LineLimit lays out only whole lines inside the measuring box.
        format = New StringFormat(StringFormatFlags.LineLimit)

        builder = New StringBuilder
        ' The font family comes from a looked-up name at 8.25 points.
        footerFont = New Font(StringLookup.GetString(1323644550), 8.25F, FontStyle.Regular, GraphicsUnit.Point, Byte.MinValue)

        builder.Append(ResourceStrings.Strings(240))
        builder.Append(StringLookup.GetString(1323642091) & ResourceStrings.Strings(22) & StringLookup.GetString(1323642107) & ResourceStrings.Strings(207) & StringLookup.GetString(1323642096))

        footerText = builder.ToString

        ' The footer is measured inside the printable area but centred on the full page width, 55
        ' units above the page's bottom edge, as the page is turned. With a page 827 wide and text
        ' 200 wide, x = CInt(413.5) - 100 = 314.
        textSize = e.Graphics.MeasureString(footerText, footerFont, New SizeF(printWidth, printHeight), format, footerText.Length, 1)

        e.Graphics.DrawString(footerText, footerFont, Brushes.Black, CInt(e.PageBounds.Width * 0.5) - CInt(textSize.Width * 0.5), e.PageBounds.Height - textSize.Height - 55, New StringFormat(StringFormatFlags.LineLimit))

        ' This replaces the DocumentName set a few lines earlier, so the job ends up named by
        ' _documentTitle.
        PrintDocument.DocumentName = _documentTitle

        textSize = e.Graphics.MeasureString(_documentTitle, footerFont, New SizeF(printWidth, printHeight), format, _documentTitle.Length, 1)

        ' The title is centred the same way and placed 10 units from the top edge of the page,
        ' inside the top margin.
        e.Graphics.DrawString(_documentTitle, footerFont, Brushes.Black, CInt(e.PageBounds.Width * 0.5) - CInt(textSize.Width * 0.5), 10, New StringFormat(StringFormatFlags.LineLimit))

        builder = New StringBuilder()
        builder.Append(ResourceStrings.Strings(241))
        builder.Append(" "c)
        ' The page label is a resource word, a space and the running page number, for example the
        ' word followed by " 3".
        builder.Append(pageNumber.ToString)

        pageText = builder.ToString

        footerFont.Dispose()
        ' A fresh font with the same settings is created for the page label and disposed once it
        ' is drawn.
        footerFont = New Font(StringLookup.GetString(1323644550), 8.25F, FontStyle.Regular, GraphicsUnit.Point, Byte.MinValue)

        textSize = e.Graphics.MeasureString(pageText, footerFont, New SizeF(printWidth, printHeight), format, footerText.Length, 1)

        ' The page label sits 65 units in from the right page edge, on the same baseline as the
        ' footer.
        e.Graphics.DrawString(pageText, footerFont, Brushes.Black, e.PageBounds.Width - textSize.Width - 65, e.PageBounds.Height - textSize.Height - 55, New StringFormat(StringFormatFlags.LineLimit))
        footerFont.Dispose()

        ' The returned index becomes the start of the next page. For example, 5000 characters
        ' printed as 0 to 2100, then to 4200, then to 5000 make three pages.
        _printPosition = BoxEditorDeTexto.FormatRange(False, e, _printPosition, BoxEditorDeTexto.TextLength)

        If _printPosition < BoxEditorDeTexto.TextLength Then
            e.HasMorePages = True
        Else
            ' Resetting after the last page makes the next preview or print start again at page 1.
            printedLines = 0
            pageNumber = 0

            e.HasMorePages = False
        End If

    End Sub

    Private Sub PrintDocument_EndPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument.EndPrint
        On Error Resume Next
        ' Called once per run, after the last page's FormatRange call.
        BoxEditorDeTexto.FormatRangeDone()
    End Sub

    Private Sub PageSetup_Click(sender As Object, e As EventArgs) Handles BPropriedadesImpressao.Click
        On Error Resume Next
        PageSetupDialog.ShowDialog()
    End Sub

    Private Sub NotifyIcon_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
        On Error Resume Next
        ' Hiding the icon and clearing _inTray ends the wait loop in MinimizeToTray_Click before
        ' the window reappears.
        NotifyIcon.Visible = False
        _inTray = False
        Me.Show()
    End Sub

    Private Sub MinimizeToTray_Click(sender As Object, e As EventArgs) Handles BFBotSystemTray.Click
        On Error Resume Next
        _inTray = True
        ' The tray icon's tooltip shows the current window title.
        NotifyIcon.Text = Text
        Me.NotifyIcon.Visible = True
        Me.Hide()
        ' The handler does not return while the window is in the tray. It sleeps 1 ms and pumps
        ' messages each pass so tray clicks and menus still work, until a restore or Exit clears
        ' _inTray.
        While _inTray : Thread.Sleep(1) : Application.DoEvents() : End While
    End Sub

    Private Sub MenuSystemTray_Click(sender As Object, e As EventArgs) Handles SystemTrayToolStripMenuItem.Click
        On Error Resume Next
        MinimizeToTray_Click(sender, e)
    End Sub

    Private Sub UpdateWordMenu()
        On Error Resume Next

        ' Static locals in an instance method keep their values per form between calls.
        Static menuBuilt As Boolean
        Static pendingWord As String
        Static lastSelection As String

        ' pendingWord is cleared when nothing is selected or when the selection differs from
        ' lastSelection.
        If BoxEditorDeTexto.SelectionLength = 0 Or Not BoxEditorDeTexto.SelectedText = lastSelection Then pendingWord = String.Empty

        ' With the nested single-line If, menuBuilt is reset only when it is set and pendingWord
        ' is non-empty.
        If menuBuilt Then If pendingWord <> String.Empty Then menuBuilt = False

        ' The build block runs once and is then skipped until menuBuilt is reset. This matters
        ' because MenuDoEditor_Paint calls this on every repaint.
        If Not menuBuilt Then
            menuBuilt = True
            Dim word As String = String.Empty, itemCount As Integer

            If BoxEditorDeTexto.SelectedText.Length > 0 Then

                With New WordAtCaret(BoxEditorDeTexto)
                    Dim wordStart As Integer = .GetWordStart, wordEnd As Integer = .GetWordStart + .GetWordLength, wordLength As Integer = .GetWordLength
                    word = .GetWord
                    ' The same containment rule as in RefreshContextMenu: the selection replaces
                    ' the word when the word contains it, ignoring case.
                    If LCase(word).Contains(LCase(BoxEditorDeTexto.SelectedText)) = True Then word = BoxEditorDeTexto.SelectedText
                    With MenuDoEditor.Items

                    End With
                End With

            Else
                ' With no selection, the item count is zero.
                itemCount = 0
            End If

        End If

    End Sub

    Private Sub MenuEditor_MenuActivate(sender As Object, e As EventArgs) Handles MenuEditor.MenuActivate
        On Error Resume Next
        UpdateWordMenu()
    End Sub

    Private Sub MenuDoEditor_Paint(sender As Object, e As PaintEventArgs) Handles MenuDoEditor.Paint
        On Error Resume Next
        ' Runs on every repaint of the context menu; the menuBuilt flag in UpdateWordMenu keeps
        ' most calls cheap.
        UpdateWordMenu()
    End Sub

    ''' <summary>
    ''' Setting the title to ResourceStrings.Strings(4) re-runs ApplyLanguage, which then overwrites
    ''' the title itself.
    ''' </summary>
    Private Sub EditorForm_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged
        ' ApplyLanguage sets Text again, raising this event once more. The recursion stops as long
        ' as the composed caption differs from Strings(4).
        If Text = ResourceStrings.Strings(4) Then ApplyLanguage()
    End Sub

    Private Sub NotifyRestore_Click(sender As Object, e As EventArgs) Handles MenuNotifyRestaurar.Click
        On Error Resume Next
        ' The double-click handler does not read its event arguments, so made-up left-button
        ' values are enough.
        NotifyIcon_MouseDoubleClick(sender, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
    End Sub

    Private Sub NotifyExit_Click(sender As Object, e As EventArgs) Handles MenuNotifySair.Click
        ' Routes through Exit_Click, which asks about saving and clears _inTray so the tray wait
        ' loop can end.
        MenuExit_Click(sender, e)
    End Sub

End Class
