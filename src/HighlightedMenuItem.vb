Friend NotInheritable Class HighlightedMenuItem
  Inherits ToolStripMenuItem

  Private Sub New()
  End Sub

  Friend Sub New(ByVal e As String)
    MyBase.New(e)
    ' Styling errors are ignored, and the item still keeps its text.
    On Error Resume Next
    Me.BackColor = SystemColors.GradientInactiveCaption
    Me.Font = New Drawing.Font(Me.Font, FontStyle.Bold)
    Me.ForeColor = SystemColors.MenuText
  End Sub

  Protected Overrides Function CreateDefaultDropDown() As ToolStripDropDown
    Dim _t As ToolStripDropDownMenu = New ToolStripDropDownMenu

    _t.OwnerItem = Me

    Return _t
  End Function

  ''' <summary>
  ''' False keeps the owning drop-down open after this item is clicked.
  ''' </summary>
  Protected Overrides ReadOnly Property DismissWhenClicked() As Boolean
    Get
      Return False
    End Get
  End Property
End Class
