''' <summary>
''' A dialog of the larger program that the main window relabels: it holds only the controls that
''' MainForm.ApplyLocalizedText names.
''' </summary>
Friend Class ScheduleForm
    Inherits Form

    ''' <summary>
    ''' Controls sit at fixed pixel positions: the frequency button is on top, five labels follow 24
    ''' pixels apart from y 40 to 136, and three buttons share a row at y 160, 88 pixels apart. The
    ''' _TextBox fields are auto-sized labels, so their text shows as read-only captions.
    ''' </summary>
    Friend CustomScheduleFrequency_Button As New Button With {.Location = New Point(8, 8), .Width = 200}
    Friend CustomScheduleConnectionString_TextBox As New Label With {.Location = New Point(8, 40), .AutoSize = True}
    Friend CustomScheduleParameters_TextBox As New Label With {.Location = New Point(8, 64), .AutoSize = True}
    Friend CustomScheduleInfo_TextBox As New Label With {.Location = New Point(8, 88), .AutoSize = True}
    Friend CustomScheduleType_Label As New Label With {.Location = New Point(8, 112), .AutoSize = True}
    Friend CustomScheduleEnterInterval_TextBox As New Label With {.Location = New Point(8, 136), .AutoSize = True}
    Friend CustomScheduleOKinterval_Button As New Button With {.Location = New Point(8, 160)}
    Friend CustomScheduleOK_Button As New Button With {.Location = New Point(96, 160)}
    Friend CustomSchedulerCancel_Button As New Button With {.Location = New Point(184, 160)}

    ''' <summary>
    ''' Field initializers run before this body, so every control exists when AddRange adds it. A
    ''' control left out of this array could still take text but would never show.
    ''' </summary>
    Public Sub New()
        Controls.AddRange(New Control() {CustomScheduleFrequency_Button, CustomScheduleConnectionString_TextBox, CustomScheduleParameters_TextBox, CustomScheduleInfo_TextBox, CustomScheduleType_Label, CustomScheduleEnterInterval_TextBox, CustomScheduleOKinterval_Button, CustomScheduleOK_Button, CustomSchedulerCancel_Button})
    End Sub
End Class
