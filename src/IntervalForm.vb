''' <summary>
''' A dialog of the larger program that the main window relabels: it holds only the controls that
''' MainForm.ApplyLocalizedText names.
''' </summary>
Friend Class IntervalForm
    Inherits Form

    Friend IntervalAmountLabel As New Label With {.Location = New Point(8, 8), .AutoSize = True}
    Friend IntervalTypeLabel As New Label With {.Location = New Point(8, 32), .AutoSize = True}
    Friend OK_Button As New Button With {.Location = New Point(8, 64)}
    Friend Cancel_Button As New Button With {.Location = New Point(96, 64)}

    Public Sub New()
        Controls.AddRange(New Control() {IntervalAmountLabel, IntervalTypeLabel, OK_Button, Cancel_Button})
    End Sub
End Class
