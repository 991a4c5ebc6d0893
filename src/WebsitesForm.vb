''' <summary>
''' A dialog of the larger program that the main window relabels: it holds only the controls that
''' MainForm.ApplyLocalizedText names.
''' </summary>
Friend Class WebsitesForm
    Inherits Form

    ''' <summary>
    ''' Six auto-sized labels stack 24 pixels apart from y 8 to 128. The four buttons follow in two
    ''' pairs at y 152 and y 184, with the second of each pair 88 pixels to the right.
    ''' </summary>
    Friend AeraCombo_Label As New Label With {.Location = New Point(8, 8), .AutoSize = True}
    Friend Description_Label As New Label With {.Location = New Point(8, 32), .AutoSize = True}
    Friend SearchHits_Label As New Label With {.Location = New Point(8, 56), .AutoSize = True}
    Friend Sites_Label As New Label With {.Location = New Point(8, 80), .AutoSize = True}
    Friend Terms_Label As New Label With {.Location = New Point(8, 104), .AutoSize = True}
    Friend Websites_Label As New Label With {.Location = New Point(8, 128), .AutoSize = True}
    Friend SearchComboBox_Button As New Button With {.Location = New Point(8, 152)}
    Friend SearchAll_Button As New Button With {.Location = New Point(96, 152)}
    Friend OK_Button As New Button With {.Location = New Point(8, 184)}
    Friend Cancel_Button As New Button With {.Location = New Point(96, 184)}

    ''' <summary>
    ''' The field initializers have run by now, so AddRange receives ten live controls in the order
    ''' they are laid out, top to bottom.
    ''' </summary>
    Public Sub New()
        Controls.AddRange(New Control() {AeraCombo_Label, Description_Label, SearchHits_Label, Sites_Label, Terms_Label, Websites_Label, SearchComboBox_Button, SearchAll_Button, OK_Button, Cancel_Button})
    End Sub
End Class
