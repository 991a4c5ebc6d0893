Partial Friend NotInheritable Class ChartPainter

    ''' <summary>
    ''' A blank canvas of the given size, with plain black-on-white pens and brushes until the
    ''' setters replace them.
    ''' </summary>
    Friend Sub New(ByVal width As Integer, ByVal height As Integer)
        chartWidth = width
        chartHeight = height
        canvas = New Bitmap(Math.Max(width, 1), Math.Max(height, 1))
        canvasGraphics = Graphics.FromImage(canvas)
        canvasGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        backgroundBrush = Brushes.White
        borderPen = Pens.Black
        outlinePen = Pens.Black
        fillBrush = Brushes.White
        legendBrush = Brushes.White
        legendPen = Pens.Black
        labelFont = New Font(FontFamily.GenericSansSerif, 8.0F)
        captionBrush = Brushes.Black
        titleFont = New Font(FontFamily.GenericSansSerif, 10.0F, FontStyle.Bold)
        titleTextBrush = Brushes.Black
        legendSpacing = 16
        legendGap = 4
    End Sub

    ''' <summary>
    ''' Fills the plot area, from chartPadding in to marginBottom above the bottom edge, and sets
    ''' the pie's bounds: chartSpacing in from the top left corner, marginLeft wide and marginTop
    ''' high, which leaves the legend's place to its right.
    ''' </summary>
    Private Function DrawPlotArea() As Boolean
        On Error Resume Next
        Dim area As New Rectangle(chartPadding, chartPadding, chartWidth - 2 * chartPadding - 1, chartHeight - chartPadding - marginBottom)
        canvasGraphics.FillRectangle(fillBrush, area)
        If showBorder Then canvasGraphics.DrawRectangle(outlinePen, area)
        pieBounds = New Rectangle(chartSpacing, chartSpacing, marginLeft, marginTop)
    End Function

    ''' <summary>
    ''' Draws the legend: its box, then a square in each slice's brush beside the slice's label,
    ''' from (legendX, legendY) down.
    ''' </summary>
    Private Function DrawLegend() As Boolean
        On Error Resume Next
        canvasGraphics.FillRectangle(legendBrush, legendBounds)
        canvasGraphics.DrawRectangle(legendPen, legendBounds)
        Dim i As Integer
        For i = 0 To sliceLabels.Length - 1
            Dim y As Integer = legendY + i * legendSpacing
            canvasGraphics.FillRectangle(pieBrushes(i), legendX, y, 10, 10)
            canvasGraphics.DrawRectangle(legendPen, legendX, y, 10, 10)
            canvasGraphics.DrawString(sliceLabels(i), labelFont, captionBrush, legendX + 10 + legendGap, y - 2)
        Next i
    End Function

End Class
