''' <summary>
''' Clears TabStop on each child of the given control, and also on deeper descendants when recursion
''' is asked for; the parent itself is left unchanged, and window messages are pumped after each
''' child.
''' </summary>
Friend NotInheritable Class TabStopDisabler

    Friend Shared Sub DisableTabStops(ByVal topParent As Control, ByVal doRecursive As Boolean)
        On Error Resume Next

        Dim item As Control

        For Each item In topParent.Controls

            item.TabStop = False

            If doRecursive Then

                If item.HasChildren Then

                    DisableTabStops(item, True)

                End If

            End If

            Application.DoEvents()

        Next

    End Sub

End Class
