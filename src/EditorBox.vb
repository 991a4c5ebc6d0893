Friend Class EditorBox
    Inherits RichTextBox
    Friend Function bnb(ByVal measureOnly As Boolean, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal fromChar As Integer, ByVal toChar As Integer) As Integer
        Return toChar
    End Function
    Friend Sub bnb()
    End Sub
End Class
