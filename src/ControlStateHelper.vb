''' <summary>
''' Enables or disables controls, tool-strip buttons and menu items that pass a name filter, and
''' returns the lowercased names of those whose Enabled value actually changed. SetControlsEnabled
''' branches on the parent's type: a MenuStrip hands each top-level menu item to
''' SetMenuItemsEnabled, a ToolStrip sets its buttons directly and passes the menu items of its
''' drop-down buttons to SetMenuItemsEnabled, and any other control walks its Controls before
''' judging the parent itself. Mode 0 acts only on names missing from the list, mode 1 only on names
''' in it, and any other mode changes nothing. Names are lowercased before lookup, so the list needs
''' lowercase entries. On Error Resume Next swallows errors, and Application.DoEvents runs between
''' items.
''' </summary>
Friend NotInheritable Class ControlStateHelper

    Friend Shared Function SetControlsEnabled(parent As Control, Enable As Boolean, names As List(Of String), mode As Integer, Recursive As Boolean) As List(Of String)
        On Error Resume Next
        Dim Result = New List(Of String)
        If TypeOf parent Is MenuStrip Then
            Dim mnu = CType(parent, MenuStrip)
            For Each i In mnu.Items.OfType(Of ToolStripMenuItem)
                Result.AddRange(SetMenuItemsEnabled(i, Enable, names, mode, Recursive))
                Application.DoEvents()
            Next
        ElseIf TypeOf parent Is ToolStrip Then
            Dim tsg = CType(parent, ToolStrip)
            For Each button As ToolStripButton In tsg.Items.OfType(Of ToolStripButton)
                ' The empty branches are the filter: for names {"save"} with mode 1, button "Save"
                ' passes and "Open" hits Continue For.
                If mode = 0 AndAlso Not names.Contains(button.Name.ToLower) Then
                ElseIf mode = 1 AndAlso names.Contains(button.Name.ToLower) Then
                Else
                    Continue For
                End If
                ' Only a real change is recorded, so items already in the requested state are left
                ' out of the result.
                If button.Enabled <> Enable Then
                    button.Enabled = Enable
                    Result.Add(button.Name.ToLower)
                End If
                Application.DoEvents()
            Next
            ' The drop-down buttons' own Enabled values are never touched here; only their menu
            ' items are.
            For Each ddb As ToolStripDropDownButton In tsg.Items.OfType(Of ToolStripDropDownButton)
                For Each miItem In ddb.DropDownItems.OfType(Of ToolStripMenuItem)
                    Result.AddRange(SetMenuItemsEnabled(miItem, Enable, names, mode, Recursive))
                    Application.DoEvents()
                Next
                Application.DoEvents()
            Next
        Else
            For Each ctrl As Control In parent.Controls
                If Recursive Then
                    If ctrl.HasChildren Then
                        ' The nested call also applies the filter to ctrl itself, so the check
                        ' below finds it already changed and does not add its name a second time.
                        Result.AddRange(SetControlsEnabled(ctrl, Enable, names, mode, Recursive))
                    End If
                End If
                If (mode = 0 AndAlso Not names.Contains(ctrl.Name.ToLower)) OrElse (mode = 1 AndAlso names.Contains(ctrl.Name.ToLower)) Then
                    If ctrl.Enabled <> Enable Then
                        ctrl.Enabled = Enable
                        Result.Add(ctrl.Name.ToLower)
                    End If
                End If
                Application.DoEvents()
            Next
            ' The parent is judged last by the same filter, after all of its children.
            If mode = 0 AndAlso Not names.Contains(parent.Name.ToLower) Then
            ElseIf mode = 1 AndAlso names.Contains(parent.Name.ToLower) Then
            Else
                Return Result
            End If
            If parent.Enabled <> Enable Then
                parent.Enabled = Enable
                Result.Add(parent.Name.ToLower)
            End If
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Descends into nested drop-downs whenever they exist, whatever Recursive says; Recursive is
    ''' only passed along.
    ''' </summary>
    Friend Shared Function SetMenuItemsEnabled(item As ToolStripMenuItem, Enable As Boolean, names As List(Of String), mode As Integer, Recursive As Boolean) As List(Of String)
        On Error Resume Next
        Dim Result = New List(Of String)
        If item.HasDropDownItems Then
            ' Only ToolStripMenuItem entries are visited, so separators and other item types are
            ' skipped.
            For Each m2 As ToolStripMenuItem In item.DropDownItems.OfType(Of ToolStripMenuItem)
                If m2.HasDropDownItems Then
                    ' This call also sets m2 itself, so the check below sees no change and its
                    ' name is not duplicated.
                    Result.AddRange(SetMenuItemsEnabled(m2, Enable, names, mode, Recursive))
                End If

                If (mode = 0 AndAlso Not names.Contains(m2.Name.ToLower)) OrElse (mode = 1 AndAlso names.Contains(m2.Name.ToLower)) Then
                    If m2.Enabled <> Enable Then
                        m2.Enabled = Enable
                        Result.Add(m2.Name.ToLower)
                    End If
                End If

                Application.DoEvents()

            Next

        End If
        If mode = 0 AndAlso Not names.Contains(item.Name.ToLower) Then
        ElseIf mode = 1 AndAlso names.Contains(item.Name.ToLower) Then
        Else
            Return Result
        End If
        If item.Enabled <> Enable Then
            item.Enabled = Enable
            Result.Add(item.Name.ToLower)
        End If
        Return Result

    End Function
End Class
