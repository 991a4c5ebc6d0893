Imports System.Drawing.Printing

''' <summary>
''' The message editor's RichTextBox. It prints its text as plain lines in its own font, drawn with
''' the page's Graphics inside the page margins, and breaks lines at spaces.
''' </summary>
Friend Class EditorBox
    Inherits RichTextBox

    ''' <summary>
    ''' Lays out the text from fromChar up to toChar on one page, draws it unless measureOnly, and
    ''' returns the index where the next page starts (toChar once all of it fits).
    ''' </summary>
    Friend Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal fromChar As Integer, ByVal toChar As Integer) As Integer
        Dim area As Rectangle = e.MarginBounds
        Dim format As StringFormat = StringFormat.GenericTypographic
        Dim lineHeight As Single = Font.GetHeight(e.Graphics)
        Dim allText As String = Text
        Dim top As Single = area.Top
        Dim position As Integer = fromChar

        If toChar > allText.Length Then toChar = allText.Length

        ' Mono's printer Graphics, at the printer's resolution, draws text as if its units were
        ' points rather than the hundredths of an inch that the margins are given in; its preview
        ' draws on 96 dpi bitmaps and is right. Scaling by 72/100 puts the text where it was measured.
        Dim state As Drawing2D.GraphicsState = e.Graphics.Save()
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso e.Graphics.DpiX > 96 Then e.Graphics.ScaleTransform(0.72F, 0.72F)

        ' At least one line goes on each page, so a page shorter than a line still moves on.
        Do While position < toChar AndAlso (position = fromChar OrElse top + lineHeight <= area.Bottom)
            Dim lineEnd As Integer = allText.IndexOf(vbLf, position, toChar - position)
            If lineEnd < 0 Then lineEnd = toChar
            Dim nextStart As Integer = lineEnd + 1
            Dim line As String = allText.Substring(position, lineEnd - position).TrimEnd(ControlChars.Cr)

            If e.Graphics.MeasureString(line, Font, PointF.Empty, format).Width > area.Width Then
                ' The longest run of whole words that fits; a word wider than the page is cut.
                Dim fitted As Integer = 1
                Do While fitted < line.Length AndAlso e.Graphics.MeasureString(line.Substring(0, fitted + 1), Font, PointF.Empty, format).Width <= area.Width
                    fitted += 1
                Loop
                If fitted < line.Length Then
                    Dim lastSpace As Integer = line.LastIndexOf(" "c, fitted)
                    If lastSpace > 0 Then fitted = lastSpace + 1
                End If
                line = line.Substring(0, fitted)
                nextStart = position + fitted
            End If

            If Not measureOnly Then e.Graphics.DrawString(line.TrimEnd(), Font, Brushes.Black, area.Left, top, format)
            top += lineHeight
            position = Math.Min(nextStart, toChar)
        Loop

        e.Graphics.Restore(state)
        e.HasMorePages = position < toChar
        Return position
    End Function

    ''' <summary>
    ''' Ends the print job. Drawing keeps nothing between pages, so there is nothing to release.
    ''' </summary>
    Friend Sub FormatRangeDone()
    End Sub
End Class
