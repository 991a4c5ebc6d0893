''' <summary>
''' ListView that switches on double buffering at construction, skipping any error.
''' </summary>
Friend NotInheritable Class DoubleBufferedListView : Inherits System.Windows.Forms.ListView

    Friend Sub New()
        MyBase.New()
      On Error Resume Next
      Me.DoubleBuffered = True
    End Sub

End Class
