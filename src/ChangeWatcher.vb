''' <summary>
''' Subscribes one shared handler to change events across a whole control tree and, on each event,
''' has the main form rewrite its labels through VarsSubWin_ReWriteLabels. HookChangeEvents walks
''' the tree recursively. OnWatchedControlChanged uses two shared FeatureFlags values to decide, per
''' event, whether to set a flag, rewrite the labels or do nothing.
''' </summary>
Friend Class ChangeWatcher

    Friend Shared Sub HookChangeEvents(ByVal ControlPack As Control)

        'Captura eventos de mudança de estado nos controles

        On Error Resume Next

        Dim ControlloEach As Control

        ' Each call adds new subscriptions, so hooking the same tree twice makes every change run
        ' the handler twice.
        For Each ControlloEach In ControlPack.Controls

            If TypeOf ControlloEach Is TextBox Then AddHandler CType(ControlloEach, TextBox).TextChanged, AddressOf OnWatchedControlChanged
            If TypeOf ControlloEach Is ComboBox Then AddHandler CType(ControlloEach, ComboBox).SelectedIndexChanged, AddressOf OnWatchedControlChanged
            If TypeOf ControlloEach Is RadioButton Then AddHandler CType(ControlloEach, RadioButton).CheckedChanged, AddressOf OnWatchedControlChanged
            If TypeOf ControlloEach Is CheckBox Then AddHandler CType(ControlloEach, CheckBox).CheckedChanged, AddressOf OnWatchedControlChanged
            If TypeOf ControlloEach Is System.Windows.Forms.ListView OrElse TypeOf ControlloEach Is DoubleBufferedListView Then

                With CType(ControlloEach, System.Windows.Forms.ListView)
                    ' Besides selection changes, a ListView also fires the handler on focus,
                    ' validation and column clicks, so just entering or sorting it counts as a
                    ' change.
                    AddHandler .ItemSelectionChanged, AddressOf OnWatchedControlChanged
                    AddHandler .Validated, AddressOf OnWatchedControlChanged
                    AddHandler .GotFocus, AddressOf OnWatchedControlChanged
                    AddHandler .ColumnClick, AddressOf OnWatchedControlChanged
                End With

            End If

            If TypeOf ControlloEach Is TrackBar Then AddHandler CType(ControlloEach, TrackBar).ValueChanged, AddressOf OnWatchedControlChanged

            ' Recursing into any control with children reaches inputs nested in panels or group
            ' boxes.
            If ControlloEach.Controls.Count > 0 Then HookChangeEvents(ControlloEach)

            Application.DoEvents()

        Next ControlloEach

    End Sub

    Friend Shared Sub OnWatchedControlChanged(ByVal sender As Object, ByVal e As EventArgs)

        On Error Resume Next

        ' The first event while DoubleTaskWinOpen is False only sets that flag and rewrites the
        ' labels; BoolConfirmDados is left unchanged.
        If Not FeatureFlags.DoubleTaskWinOpen Then
            FeatureFlags.DoubleTaskWinOpen = True
            AppHost.Forms.MainForm.VarsSubWin_ReWriteLabels()
            Exit Sub
        End If

        If FeatureFlags.BoolConfirmDados = False Then
            'Se ainda não passou por aqui
            If AppHost.Forms.MainForm.ActiveControl.Name = AppHost.Forms.MainForm.btnSubstVar.Name Then Exit Sub
            ' Events raised while focus is on either of these two controls are ignored until
            ' BoolConfirmDados becomes True.
            If AppHost.Forms.MainForm.ActiveControl.Name = AppHost.Forms.MainForm.DescartesVarSubstInput.Name Then Exit Sub
            FeatureFlags.BoolConfirmDados = True
            AppHost.Forms.MainForm.VarsSubWin_ReWriteLabels()
        Else
            AppHost.Forms.MainForm.VarsSubWin_ReWriteLabels()
        End If

    End Sub

End Class
