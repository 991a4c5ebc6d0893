''' <summary>
''' A bold menu item shown on the inactive-caption gradient color. Clicking it leaves the menu open.
''' It must be built with text, because the parameterless constructor is private. Styling errors are
''' skipped. Its drop-down is a plain ToolStripDropDownMenu whose owner is the item.
''' </summary>
Friend NotInheritable Class HighlightedMenuItem
  Inherits ToolStripMenuItem

  Private Sub New()
  End Sub

  Friend Sub New(ByVal text As String)
    MyBase.New(text)
    On Error Resume Next
    Me.BackColor = SystemColors.GradientInactiveCaption
    Me.Font = New Drawing.Font(Me.Font, FontStyle.Bold)
    Me.ForeColor = SystemColors.MenuText
  End Sub

  Protected Overrides Function CreateDefaultDropDown() As ToolStripDropDown
    Dim dropDown As ToolStripDropDownMenu = New ToolStripDropDownMenu

    dropDown.OwnerItem = Me

    Return dropDown
  End Function

  Protected Overrides ReadOnly Property DismissWhenClicked() As Boolean
    Get
      Return False
    End Get
  End Property
End Class
