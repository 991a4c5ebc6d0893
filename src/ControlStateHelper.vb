Friend NotInheritable Class ControlStateHelper

    Friend Shared Function SetControlsEnabled(e As Control, Enable As Boolean, l As List(Of String), iLevel As Integer, Recursive As Boolean) As List(Of String)
        On Error Resume Next
        Dim Result = New List(Of String)
        If TypeOf e Is MenuStrip Then
            Dim mnu = CType(e, MenuStrip)
            For Each i In mnu.Items.OfType(Of ToolStripMenuItem)
                Result.AddRange(SetMenuItemsEnabled(i, Enable, l, iLevel, Recursive))
                Application.DoEvents()
            Next
        ElseIf TypeOf e Is ToolStrip Then
            Dim tsg = CType(e, ToolStrip)
            For Each button As ToolStripButton In tsg.Items.OfType(Of ToolStripButton)
                If iLevel = 0 AndAlso Not l.Contains(button.Name.ToLower) Then
                ElseIf iLevel = 1 AndAlso l.Contains(button.Name.ToLower) Then
                Else
                    Continue For
                End If
                If button.Enabled <> Enable Then
                    button.Enabled = Enable
                    Result.Add(button.Name.ToLower)
                End If
                Application.DoEvents()
            Next
            For Each ddb As ToolStripDropDownButton In tsg.Items.OfType(Of ToolStripDropDownButton)
                Dim currentTsb As ToolStripDropDownButton = ddb
                For Each miItem In currentTsb.DropDownItems.OfType(Of ToolStripMenuItem)
                    Result.AddRange(SetMenuItemsEnabled(miItem, Enable, l, iLevel, Recursive))
                    Application.DoEvents()
                Next
                Application.DoEvents()
            Next
        Else
            For Each ctrl As Control In e.Controls
                If Recursive Then
                    If ctrl.HasChildren Then
                        Result.AddRange(SetControlsEnabled(ctrl, Enable, l, iLevel, Recursive))
                    End If
                End If
                If (iLevel = 0 AndAlso Not l.Contains(ctrl.Name.ToLower)) OrElse (iLevel = 1 AndAlso l.Contains(ctrl.Name.ToLower)) Then
                    If ctrl.Enabled <> Enable Then
                        ctrl.Enabled = Enable
                        Result.Add(ctrl.Name.ToLower)
                    End If
                End If
                Application.DoEvents()
            Next
            If iLevel = 0 AndAlso Not l.Contains(e.Name.ToLower) Then
            ElseIf iLevel = 1 AndAlso l.Contains(e.Name.ToLower) Then
            Else
                Return Result
            End If
            If e.Enabled <> Enable Then
                e.Enabled = Enable
                Result.Add(e.Name.ToLower)
            End If
        End If
        Return Result
    End Function

    Friend Shared Function SetMenuItemsEnabled(e As ToolStripMenuItem, Enable As Boolean, l As List(Of String), iLevel As Integer, Recursive As Boolean) As List(Of String)
        On Error Resume Next
        Dim Result = New List(Of String)
        If e.HasDropDownItems Then
            For Each m2 As ToolStripMenuItem In e.DropDownItems.OfType(Of ToolStripMenuItem)
                If m2.HasDropDownItems Then
                    Result.AddRange(SetMenuItemsEnabled(m2, Enable, l, iLevel, Recursive))
                End If

                If (iLevel = 0 AndAlso Not l.Contains(m2.Name.ToLower)) OrElse (iLevel = 1 AndAlso l.Contains(m2.Name.ToLower)) Then
                    If m2.Enabled <> Enable Then
                        m2.Enabled = Enable
                        Result.Add(m2.Name.ToLower)
                    End If
                End If

                Application.DoEvents()

            Next

        End If
        If iLevel = 0 AndAlso Not l.Contains(e.Name.ToLower) Then
        ElseIf iLevel = 1 AndAlso l.Contains(e.Name.ToLower) Then
        Else
            Return Result
        End If
        If e.Enabled <> Enable Then
            e.Enabled = Enable
            Result.Add(e.Name.ToLower)
        End If
        Return Result

    End Function
End Class
