''' <summary>
''' The program's caption table, in English. Strings, Values, Items and bou read the same table.
''' </summary>
Friend NotInheritable Class ResourceStrings
    Private Shared ReadOnly _table As New Dictionary(Of Integer, String) From {
        {4, "Text editor"},
        {22, "Emailer"},
        {23, "File"},
        {29, "Minimize to tray"},
        {30, "Exit"},
        {31, "Edit"},
        {32, "Cut"},
        {33, "Copy"},
        {34, "Paste"},
        {35, "Delete"},
        {36, "Select all"},
        {37, "Find"},
        {38, "View"},
        {49, "Help"},
        {50, "Help topics"},
        {51, "About"},
        {60, "Cancel"},
        {168, "With repetitions"},
        {169, "Without repetitions"},
        {183, "Text files (*.txt)"},
        {185, "All files (*.*)"},
        {205, "Message editor"},
        {207, "northwind.example"},
        {208, "Open"},
        {209, "Undo"},
        {210, "Redo"},
        {211, "Bold"},
        {212, "Underline"},
        {213, "Italic"},
        {214, "New"},
        {215, "Print"},
        {216, "Page setup"},
        {217, "Print preview"},
        {218, "Save"},
        {219, "Save as"},
        {220, "Zoom in"},
        {221, "Zoom out"},
        {222, "Align right"},
        {223, "Align left"},
        {224, "Center"},
        {225, "Font"},
        {226, "Colour"},
        {227, "Rich text files (*.rtf)"},
        {228, "Format"},
        {229, "The file could not be read or written."},
        {230, "Error"},
        {231, "Document"},
        {232, "Saving as plain text loses the formatting. Continue?"},
        {233, "Plain text"},
        {234, "Emailer"},
        {235, "Message"},
        {236, "Save the message before starting a new one?"},
        {237, "Message editor"},
        {238, "The message has changed. Save it?"},
        {239, "Message editor"},
        {240, "Message editor"},
        {241, "Page"},
        {242, "/emailer"},
        {245, "The file could not be opened."},
        {246, "Open"},
        {255, "/emailer/version.txt"},
        {256, "The update server could not be reached."},
        {257, "Check for updates"},
        {258, "The update server gave an answer that could not be read."},
        {259, "Check for updates"},
        {260, "You have the latest version."},
        {261, "Check for updates"},
        {262, "A new version is available."},
        {263, "Check for updates"},
        {264, "Check for updates"},
        {265, "Checking for updates..."},
        {369, "Restore"},
        {370, "Exit"}
    }

    Friend Shared Function Strings(ByVal index As Integer) As String
        Return _table(index)
    End Function

    Friend Shared Function Values(ByVal index As Integer) As String
        Return Strings(index)
    End Function

    Friend Shared Function Items(ByVal index As Integer) As String
        Return Strings(index)
    End Function

    Friend Shared Function bou(ByVal index As Integer) As String
        Return Strings(index)
    End Function

    ''' <summary>The program's name, which opens a log entry.</summary>
    Friend Shared Function bot() As String
        Return Strings(22)
    End Function
End Class
