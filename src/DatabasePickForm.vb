''' <summary>
''' A dialog of the larger program that the main window relabels: it holds only the controls that
''' MainForm.ApplyLocalizedText names.
''' </summary>
Friend Class DatabasePickForm
    Inherits Form

    Friend GroupBox1 As New GroupBox With {.Location = New Point(8, 8), .Size = New Size(260, 100)}
    Friend OK_Button As New Button With {.Location = New Point(8, 116)}
    Friend Cancel_Button As New Button With {.Location = New Point(96, 116)}

    Public Sub New()
        Controls.AddRange(New Control() {GroupBox1, OK_Button, Cancel_Button})
    End Sub
End Class
