Option Strict Off
Option Explicit On

''' <summary>
''' Keeps the main window's edit, attachment and navigation commands in step with the kind of
''' control that has focus.
''' </summary>
Friend NotInheritable Class FocusManager

    ''' <summary>
    ''' Hooks every TextBox, ListView and WebBrowser under parent, at any depth. Calling it twice on
    ''' the same tree adds each handler again, so OnControlFocus would run twice per event.
    ''' </summary>
    Friend Shared Sub AttachFocusHandlers(ByVal parent As Control)
        ' An error on one child is skipped and the walk goes on to the next.
        On Error Resume Next

        Dim child As Control

        Dim childText As TextBox
        Dim childList As ListView
        Dim childBrowser As WebBrowser

        Dim enumerator As IEnumerator = parent.Controls.GetEnumerator

        While enumerator.MoveNext
            child = enumerator.Current

            If TypeOf child Is TextBox Then
                childText = child
                ' GotFocus and LostFocus share one handler, which reads the form's ActiveControl
                ' rather than sender.
                AddHandler childText.GotFocus, AddressOf OnControlFocus
                AddHandler childText.LostFocus, AddressOf OnControlFocus
            End If

            ' OnControlFocus tests the same ListView/DoubleBufferedListView pair, so both lists
            ' must stay matched.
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

            ' Recurse into containers so that controls nested in panels or splitters are hooked
            ' too.
            If child.Controls.Count > 0 Then AttachFocusHandlers(child)

            ' Lets pending window messages run, so focus events may arrive before the walk ends.
            Application.DoEvents()
        End While

        'Dispose of enumerator
        If TypeOf enumerator Is IDisposable Then
            DirectCast(enumerator, IDisposable).Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Sets command state from whatever control the main form reports as active, whatever the
    ''' sender.
    ''' </summary>
    Friend Shared Sub OnControlFocus(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        Dim focusedControl As Control
        Dim focusedText As TextBox

        Dim mainWindow As MainForm = AppHost.Forms.MainForm
        focusedControl = AppHost.Forms.MainForm.ActiveControl

        ' Focused is checked as well, because ActiveControl can name a control that no longer
        ' holds focus.
        If (TypeOf focusedControl Is ListView OrElse TypeOf focusedControl Is DoubleBufferedListView) AndAlso focusedControl.Focused Then
            mainWindow.Separator7.Enabled = True
            mainWindow.btnLegacy.Enabled = True

            ' Delete is enabled only for lvwMain, and the match is by control Name.
            If focusedControl.Name = mainWindow.lvwMain.Name Then
                mainWindow.ToolButton1.Enabled = True
                mainWindow.mnutDel.Enabled = True
            Else
                mainWindow.ToolButton1.Enabled = False
                mainWindow.mnutDel.Enabled = False
            End If

            mainWindow.mnutCut.Enabled = False
            mainWindow.mnutPaste.Enabled = False

            mainWindow.ToolButton2.Enabled = True
            mainWindow.mnutAddtoLib.Enabled = True

            mainWindow.Separator10.Enabled = True
            mainWindow.OptionCheckBox5.Enabled = True

            mainWindow.MenuItem12.Enabled = True
            mainWindow.mnutAttach.Enabled = True

            mainWindow.MenuItem13.Enabled = True
            mainWindow.mnutAttachments.Enabled = True

            ' The caption is resource 28 with the StringLookup token replaced by 282 for lists,
            ' 283 for text boxes, 284 for browsers, or nothing when none of these has focus.
            mainWindow.MenuItem13.Text = ResourceStrings.Values(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Values(282))
            mainWindow.mnutAttachments.Text = ResourceStrings.Values(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Values(282))

            mainWindow.Separator13.Enabled = False
            mainWindow.mnutBack.Enabled = False

            mainWindow.btnNextPage.Enabled = False
            mainWindow.mnutFwd.Enabled = False

            mainWindow.ToolButton4.Enabled = True
            mainWindow.ToolButton3.Enabled = True

            mainWindow.ToolButton4.Text = ResourceStrings.Values(46)
            mainWindow.ToolButton3.Text = ResourceStrings.Values(46)

            ' This runs last in the branch, so anything it sets overrides the values assigned
            ' above.
            AppHost.Forms.MainForm.RefreshListCommands()
        ElseIf TypeOf focusedControl Is TextBox AndAlso focusedControl.Focused Then
            mainWindow.Separator7.Enabled = True
            mainWindow.btnLegacy.Enabled = True

            mainWindow.ToolButton1.Enabled = True
            mainWindow.mnutDel.Enabled = True

            mainWindow.mnutCut.Enabled = True
            mainWindow.mnutPaste.Enabled = True

            mainWindow.ToolButton2.Enabled = True
            mainWindow.mnutAddtoLib.Enabled = True

            mainWindow.Separator10.Enabled = True
            mainWindow.OptionCheckBox5.Enabled = True

            mainWindow.MenuItem12.Enabled = True
            mainWindow.mnutAttach.Enabled = True

            mainWindow.MenuItem13.Enabled = True
            mainWindow.mnutAttachments.Enabled = True

            mainWindow.MenuItem13.Text = ResourceStrings.Values(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Values(283))
            mainWindow.mnutAttachments.Text = ResourceStrings.Values(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Values(283))

            mainWindow.Separator13.Enabled = True
            mainWindow.mnutBack.Enabled = True

            mainWindow.btnNextPage.Enabled = True
            mainWindow.mnutFwd.Enabled = True

            mainWindow.ToolButton4.Enabled = True

            focusedText = focusedControl
            ' An empty text box leaves ToolButton3 disabled.
            If focusedText.TextLength > 0 Then
                mainWindow.ToolButton3.Enabled = True
            Else
                mainWindow.ToolButton3.Enabled = False
            End If

            mainWindow.ToolButton4.Text = ResourceStrings.Values(45)
            mainWindow.ToolButton3.Text = ResourceStrings.Values(45)
        ElseIf TypeOf focusedControl Is WebBrowser AndAlso focusedControl.Focused Then
            mainWindow.Separator7.Enabled = True
            mainWindow.btnLegacy.Enabled = True

            mainWindow.ToolButton1.Enabled = False
            mainWindow.mnutDel.Enabled = False

            mainWindow.mnutCut.Enabled = False
            mainWindow.mnutPaste.Enabled = False

            mainWindow.ToolButton2.Enabled = False
            mainWindow.mnutAddtoLib.Enabled = False

            mainWindow.Separator10.Enabled = True
            mainWindow.OptionCheckBox5.Enabled = True

            mainWindow.MenuItem12.Enabled = False
            mainWindow.mnutAttach.Enabled = False

            mainWindow.MenuItem13.Enabled = True
            mainWindow.mnutAttachments.Enabled = True

            mainWindow.MenuItem13.Text = ResourceStrings.Values(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Values(284))
            mainWindow.mnutAttachments.Text = ResourceStrings.Values(28).Replace(StringLookup.GetString(1323643918), ResourceStrings.Values(284))

            ' UpperLimit is tested first, so it wins when both limits are met. With LowerLimit 0
            ' and UpperLimit 5, Position 5 disables back, 0 disables forward, and 2 enables both.
            ' Separator13 follows back and btnNextPage follows forward.
            If PositionState.Position >= PositionState.UpperLimit Then
                mainWindow.mnutBack.Enabled = False
                mainWindow.mnutFwd.Enabled = True

                mainWindow.Separator13.Enabled = False
                mainWindow.btnNextPage.Enabled = True
            ElseIf PositionState.Position <= PositionState.LowerLimit Then
                mainWindow.mnutBack.Enabled = True
                mainWindow.mnutFwd.Enabled = False

                mainWindow.Separator13.Enabled = True
                mainWindow.btnNextPage.Enabled = False
            Else
                mainWindow.mnutBack.Enabled = True
                mainWindow.mnutFwd.Enabled = True

                mainWindow.Separator13.Enabled = True
                mainWindow.btnNextPage.Enabled = True
            End If

            mainWindow.ToolButton4.Enabled = False
            mainWindow.ToolButton3.Enabled = False

            mainWindow.ToolButton4.Text = ResourceStrings.Values(46)
            mainWindow.ToolButton3.Text = ResourceStrings.Values(46)
        Else
            ' No tracked control has focus, so every command is disabled and the caption token is
            ' removed.
            mainWindow.Separator7.Enabled = False
            mainWindow.btnLegacy.Enabled = False

            mainWindow.ToolButton1.Enabled = False
            mainWindow.mnutDel.Enabled = False

            mainWindow.mnutCut.Enabled = False
            mainWindow.mnutPaste.Enabled = False

            mainWindow.ToolButton2.Enabled = False
            mainWindow.mnutAddtoLib.Enabled = False

            mainWindow.Separator10.Enabled = False
            mainWindow.OptionCheckBox5.Enabled = False

            mainWindow.MenuItem12.Enabled = False
            mainWindow.mnutAttach.Enabled = False

            mainWindow.MenuItem13.Enabled = False
            mainWindow.mnutAttachments.Enabled = False

            mainWindow.MenuItem13.Text = ResourceStrings.Values(28).Replace(StringLookup.GetString(1323643918), String.Empty)
            mainWindow.mnutAttachments.Text = ResourceStrings.Values(28).Replace(StringLookup.GetString(1323643918), String.Empty)

            mainWindow.mnutBack.Enabled = False
            mainWindow.mnutFwd.Enabled = False

            mainWindow.Separator13.Enabled = False
            mainWindow.btnNextPage.Enabled = False

            mainWindow.ToolButton4.Enabled = False
            mainWindow.ToolButton3.Enabled = False

            mainWindow.ToolButton4.Text = ResourceStrings.Values(46)
            mainWindow.ToolButton3.Text = ResourceStrings.Values(46)
        End If

        mainWindow = Nothing
    End Sub

End Class
