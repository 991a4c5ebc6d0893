' Wires focus events across the main window's control tree. On each event it enables or disables
' the edit, save, text-size and edit-data commands to match the control that then holds focus.
' AttachFocusHandlers walks the tree once and routes GotFocus and LostFocus of every text box,
' list view and web browser to OnControlFocus. OnControlFocus ignores its sender and reads the
' main form's ActiveControl instead, so gaining and losing focus both lead to the same
' recomputation. Each menu item is set together with its matching BFBot button so the two stay in
' step.
Option Strict Off
Option Explicit On

''' <summary>
''' Keeps the main window's edit, save and text-size commands in step with the kind of control
''' that has focus.
''' </summary>
Friend NotInheritable Class FocusManager

    ''' <summary>
    ''' Must be called on a container before its controls can drive the command state. It recurses
    ''' into every child that has controls of its own, so one call on the form covers nested
    ''' containers. Calling it again on the same tree adds a second handler per event, because
    ''' AddHandler does not check for existing ones, and OnControlFocus would then run twice per
    ''' event.
    ''' </summary>
    Friend Shared Sub AttachFocusHandlers(ByVal parent As Control)
        ' Under On Error Resume Next a failing statement is passed over and execution continues
        ' with the next one, so one faulty control does not stop the walk.
        On Error Resume Next

        Dim child As Control

        Dim childText As TextBox
        Dim childList As ListView
        Dim childBrowser As WebBrowser

        ' The enumerator is driven by hand so that it can be disposed at the end if it implements
        ' IDisposable.
        Dim enumerator As IEnumerator = parent.Controls.GetEnumerator

        While enumerator.MoveNext
            child = enumerator.Current

            If TypeOf child Is TextBox Then
                childText = child
                AddHandler childText.GotFocus, AddressOf OnControlFocus
                AddHandler childText.LostFocus, AddressOf OnControlFocus
            End If

            ' Both ListView and DoubleBufferedListView are accepted, and each hooked control gets
            ' the same handler for gaining and for losing focus.
            If TypeOf child Is ListView OrElse TypeOf child Is DoubleBufferedListView Then
                childList = child
                AddHandler childList.GotFocus, AddressOf OnControlFocus
                AddHandler childList.LostFocus, AddressOf OnControlFocus
            End If

            If TypeOf child Is WebBrowser Then
                childBrowser = child
                AddHandler childBrowser.GotFocus, AddressOf OnControlFocus
                AddHandler childBrowser.LostFocus, AddressOf OnControlFocus
            End If

            ' Recursion depth follows the nesting of containers, and controls without children end
            ' it.
            If child.Controls.Count > 0 Then AttachFocusHandlers(child)

            ' Pending window messages are processed after each child, so focus events can already
            ' fire while the walk is still attaching handlers to later controls.
            Application.DoEvents()
        End While

        'Dispose of enumerator
        If TypeOf enumerator Is IDisposable Then
            DirectCast(enumerator, IDisposable).Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every command's state from the main form's active control, not from sender. A
    ''' control must both be ActiveControl and report Focused to select a branch; otherwise the
    ''' final branch disables everything.
    ''' </summary>
    Friend Shared Sub OnControlFocus(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        Dim focusedControl As Control
        Dim focusedText As TextBox

        Dim mainWindow As MainForm = AppHost.Forms.MainForm
        focusedControl = AppHost.Forms.MainForm.ActiveControl

        ' Branches are tested in order: list, then text box, then browser. Each branch sets the
        ' full command set, so no state left by an earlier focus survives.
        If (TypeOf focusedControl Is ListView OrElse TypeOf focusedControl Is DoubleBufferedListView) AndAlso focusedControl.Focused Then
            mainWindow.CopiarToolStripMenuItem.Enabled = True
            mainWindow.BFBotCopiar.Enabled = True

            ' Paste is enabled only for TabelaEmailsPara, and the match is by control Name.
            If focusedControl.Name = mainWindow.TabelaEmailsPara.Name Then
                mainWindow.BFBotCheckUpdates.Enabled = True
                mainWindow.ColarToolStripMenuItem.Enabled = True
            Else
                mainWindow.BFBotCheckUpdates.Enabled = False
                mainWindow.ColarToolStripMenuItem.Enabled = False
            End If

            mainWindow.CortarToolStripMenuItem.Enabled = False
            mainWindow.BFBotCortar.Enabled = False

            mainWindow.BFBotApagar.Enabled = True
            mainWindow.ApagarToolStripMenuItem.Enabled = True

            mainWindow.SelecTudoToolStripMenuItem.Enabled = True
            mainWindow.BFBotSeleccionarTudo.Enabled = True

            mainWindow.LocalizarToolStripMenuItem.Enabled = True
            mainWindow.BFBotLocalizar.Enabled = True

            mainWindow.GuardarDocumentoToolStripMenuItem.Enabled = True
            mainWindow.BFBotGuardarDocumento.Enabled = True

            ' The save caption is Strings(28) with the token from
            ' StringLookup.GetString(1323643918) replaced by a focus-specific resource. That
            ' resource is 282 for lists, 283 for text boxes and 284 for the browser, with an empty
            ' string when nothing qualifies.
            mainWindow.GuardarDocumentoToolStripMenuItem.Text = ResourceStrings.Strings(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Strings(282))
            mainWindow.BFBotGuardarDocumento.Text = ResourceStrings.Strings(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Strings(282))

            ' Text-size commands are off for lists; only text boxes and the browser can enable
            ' them.
            mainWindow.AumentarToolStripMenuItem.Enabled = False
            mainWindow.BFBotAmpliar.Enabled = False

            mainWindow.DiminuirToolStripMenuItem.Enabled = False
            mainWindow.BFBotReduzir.Enabled = False

            mainWindow.EditarDadosToolStripMenuItem.Enabled = True
            mainWindow.BFBotEditar.Enabled = True

            mainWindow.EditarDadosToolStripMenuItem.Text = ResourceStrings.Strings(46)
            mainWindow.BFBotEditar.Text = ResourceStrings.Strings(46)

            ' Runs last in this branch, so anything it sets on these commands takes precedence
            ' over the values assigned above.
            AppHost.Forms.MainForm.RefreshListCommands()
        ElseIf TypeOf focusedControl Is TextBox AndAlso focusedControl.Focused Then
            mainWindow.CopiarToolStripMenuItem.Enabled = True
            mainWindow.BFBotCopiar.Enabled = True

            ' A focused text box enables paste and cut together, which the browser branch keeps
            ' disabled.
            mainWindow.BFBotCheckUpdates.Enabled = True
            mainWindow.ColarToolStripMenuItem.Enabled = True

            mainWindow.CortarToolStripMenuItem.Enabled = True
            mainWindow.BFBotCortar.Enabled = True

            mainWindow.BFBotApagar.Enabled = True
            mainWindow.ApagarToolStripMenuItem.Enabled = True

            mainWindow.SelecTudoToolStripMenuItem.Enabled = True
            mainWindow.BFBotSeleccionarTudo.Enabled = True

            mainWindow.LocalizarToolStripMenuItem.Enabled = True
            mainWindow.BFBotLocalizar.Enabled = True

            mainWindow.GuardarDocumentoToolStripMenuItem.Enabled = True
            mainWindow.BFBotGuardarDocumento.Enabled = True

            mainWindow.GuardarDocumentoToolStripMenuItem.Text = ResourceStrings.Strings(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Strings(283))
            mainWindow.BFBotGuardarDocumento.Text = ResourceStrings.Strings(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Strings(283))

            ' Unlike the browser branch, text-size commands here are enabled without checking the
            ' PositionState limits.
            mainWindow.AumentarToolStripMenuItem.Enabled = True
            mainWindow.BFBotAmpliar.Enabled = True

            mainWindow.DiminuirToolStripMenuItem.Enabled = True
            mainWindow.BFBotReduzir.Enabled = True

            ' The menu item stays enabled even when the button below is disabled for an empty box.
            mainWindow.EditarDadosToolStripMenuItem.Enabled = True

            ' The TypeOf test on this branch guarantees that this implicit conversion, allowed by
            ' Option Strict Off, succeeds.
            focusedText = focusedControl
            ' An empty text box leaves BFBotEditar disabled.
            If focusedText.TextLength > 0 Then
                mainWindow.BFBotEditar.Enabled = True
            Else
                mainWindow.BFBotEditar.Enabled = False
            End If

            ' Text boxes use caption resource 45; every other branch uses 46.
            mainWindow.EditarDadosToolStripMenuItem.Text = ResourceStrings.Strings(45)
            mainWindow.BFBotEditar.Text = ResourceStrings.Strings(45)
        ElseIf TypeOf focusedControl Is WebBrowser AndAlso focusedControl.Focused Then
            ' The browser allows copy, select-all and save, but not paste, cut, delete, find or
            ' edit.
            mainWindow.CopiarToolStripMenuItem.Enabled = True
            mainWindow.BFBotCopiar.Enabled = True

            mainWindow.BFBotCheckUpdates.Enabled = False
            mainWindow.ColarToolStripMenuItem.Enabled = False

            mainWindow.CortarToolStripMenuItem.Enabled = False
            mainWindow.BFBotCortar.Enabled = False

            mainWindow.BFBotApagar.Enabled = False
            mainWindow.ApagarToolStripMenuItem.Enabled = False

            mainWindow.SelecTudoToolStripMenuItem.Enabled = True
            mainWindow.BFBotSeleccionarTudo.Enabled = True

            mainWindow.LocalizarToolStripMenuItem.Enabled = False
            mainWindow.BFBotLocalizar.Enabled = False

            mainWindow.GuardarDocumentoToolStripMenuItem.Enabled = True
            mainWindow.BFBotGuardarDocumento.Enabled = True

            mainWindow.GuardarDocumentoToolStripMenuItem.Text = ResourceStrings.Strings(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Strings(284))
            mainWindow.BFBotGuardarDocumento.Text = ResourceStrings.Strings(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Strings(284))

            ' UpperLimit is tested first, so it wins when both limits are met. With LowerLimit 0
            ' and UpperLimit 5, Position 5 disables larger text, 0 disables smaller text, and 2
            ' enables both.
            If PositionState.Position >= PositionState.UpperLimit Then
                mainWindow.BFBotAmpliar.Enabled = False
                mainWindow.BFBotReduzir.Enabled = True

                mainWindow.AumentarToolStripMenuItem.Enabled = False
                mainWindow.DiminuirToolStripMenuItem.Enabled = True
            ElseIf PositionState.Position <= PositionState.LowerLimit Then
                mainWindow.BFBotAmpliar.Enabled = True
                mainWindow.BFBotReduzir.Enabled = False

                mainWindow.AumentarToolStripMenuItem.Enabled = True
                mainWindow.DiminuirToolStripMenuItem.Enabled = False
            Else
                mainWindow.BFBotAmpliar.Enabled = True
                mainWindow.BFBotReduzir.Enabled = True

                mainWindow.AumentarToolStripMenuItem.Enabled = True
                mainWindow.DiminuirToolStripMenuItem.Enabled = True
            End If

            mainWindow.EditarDadosToolStripMenuItem.Enabled = False
            mainWindow.BFBotEditar.Enabled = False

            mainWindow.EditarDadosToolStripMenuItem.Text = ResourceStrings.Strings(46)
            mainWindow.BFBotEditar.Text = ResourceStrings.Strings(46)
        Else
            ' Reached when no tracked control type both is active and holds focus, including right
            ' after the active control loses focus, so every command is disabled.
            mainWindow.CopiarToolStripMenuItem.Enabled = False
            mainWindow.BFBotCopiar.Enabled = False

            mainWindow.BFBotCheckUpdates.Enabled = False
            mainWindow.ColarToolStripMenuItem.Enabled = False

            mainWindow.CortarToolStripMenuItem.Enabled = False
            mainWindow.BFBotCortar.Enabled = False

            mainWindow.BFBotApagar.Enabled = False
            mainWindow.ApagarToolStripMenuItem.Enabled = False

            mainWindow.SelecTudoToolStripMenuItem.Enabled = False
            mainWindow.BFBotSeleccionarTudo.Enabled = False

            mainWindow.LocalizarToolStripMenuItem.Enabled = False
            mainWindow.BFBotLocalizar.Enabled = False

            mainWindow.GuardarDocumentoToolStripMenuItem.Enabled = False
            mainWindow.BFBotGuardarDocumento.Enabled = False

            ' With an empty replacement, the token is removed from Strings(28) and nothing is put
            ' in its place.
            mainWindow.GuardarDocumentoToolStripMenuItem.Text = ResourceStrings.Strings(28).Replace(StringLookup.GetString(1323643918), String.Empty)
            mainWindow.BFBotGuardarDocumento.Text = ResourceStrings.Strings(28).Replace(StringLookup.GetString(1323643918), String.Empty)

            mainWindow.BFBotAmpliar.Enabled = False
            mainWindow.BFBotReduzir.Enabled = False

            mainWindow.AumentarToolStripMenuItem.Enabled = False
            mainWindow.DiminuirToolStripMenuItem.Enabled = False

            mainWindow.EditarDadosToolStripMenuItem.Enabled = False
            mainWindow.BFBotEditar.Enabled = False

            mainWindow.EditarDadosToolStripMenuItem.Text = ResourceStrings.Strings(46)
            mainWindow.BFBotEditar.Text = ResourceStrings.Strings(46)
        End If

        mainWindow = Nothing
    End Sub

End Class
