''' <summary>
''' A context menu that skips base click handling for HighlightedMenuItem entries, so clicking them
''' raises no ItemClicked event.
''' </summary>
Friend NotInheritable Class SubmenuContextMenu
  Inherits ContextMenuStrip
  Public Sub New()
    MyBase.New(New System.ComponentModel.Container())
  End Sub

  Protected Overrides Sub OnItemClicked(ByVal e As ToolStripItemClickedEventArgs)
    If TypeOf e.ClickedItem Is HighlightedMenuItem Then Return
    MyBase.OnItemClicked(e)
  End Sub
End Class
