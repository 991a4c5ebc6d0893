Partial Friend NotInheritable Class ChartPainter

#Region "Fields"

    ''' <summary>
    ''' Every setter stores the reference it is given, so pens, brushes, fonts and arrays changed by
    ''' the caller afterwards show up on the next Render.
    ''' </summary>
    Private canvas As Bitmap
    Private canvasGraphics As Graphics
    Private pieBounds As Rectangle
    Private chartWidth As Integer
    Private chartHeight As Integer
    Private backgroundBrush As Brush
    Private borderPen As Pen
    Private marginLeft As Integer
    Private marginTop As Integer
    Private marginRight As Integer
    Private marginBottom As Integer
    Private chartPadding As Integer
    Private chartSpacing As Integer
    Private showBorder As Boolean
    Private outlinePen As Pen
    Private fillBrush As Brush
    Private shadowBrush As Brush
    Private sliceValues As Double()
    Private sliceColors As Color()
    Private legendBrush As Brush
    Private legendPen As Pen
    Private legendBounds As Rectangle
    Private legendX As Integer
    Private legendY As Integer
    Private legendGap As Integer
    Private legendSpacing As Integer
    Private legendColumns As Integer
    Private piePens As Pen()
    Private pieBrushes As Brush()
    Private sliceCount As Integer
    Private labelFont As Font
    Private captionBrush As Brush
    Private sliceLabels As String()
    Private titleText As String
    Private titleFont As Font
    Private titleTextBrush As Brush
    Private titleY As Integer
    Private titleOffset As Integer
    Private showTitleBox As Boolean
    Private titleBoxPaddingY As Integer
    Private titleBoxPaddingX As Integer
    Private titleBoxPen As Pen
    Private titleBoxBrush As Brush
    Private titleCornerRadius As Integer
    Private showTitleShadow As Boolean
    Private shadowOffsetY As Integer
    Private shadowOffsetX As Integer
    Private shadowPen As Pen
    Private shadowFillBrush As Brush
    Private subtitleText As String
    Private subtitleFont As Font
    Private subtitleBrush As Brush
    Private subtitleY As Integer
    Private showSubtitleBox As Boolean
    Private subtitleBoxPaddingY As Integer
    Private subtitleBoxPaddingX As Integer
    Private subtitleBoxPen As Pen
    Private subtitleBoxBrush As Brush
    Private subtitleCornerRadius As Integer
    Private showSubtitleShadow As Boolean
    Private subtitleShadowOffsetY As Integer
    Private subtitleShadowOffsetX As Integer
    Private subtitleShadowPen As Pen
    Private subtitleShadowBrush As Brush

#End Region

#Region "Chart Area"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Chart Area
    '------------------------------------------------------------------------------
    Friend Function GetCanvas() As Bitmap
        ' Returns the same bitmap Render draws onto, so a caller holding it sees any later
        ' drawing.
        Return canvas
    End Function

#End Region

#End Region

#Region "Plot Area"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Plot Area
    '------------------------------------------------------------------------------
    Friend Sub SetBackgroundBrush(ByVal e As Brush)
        backgroundBrush = e
    End Sub

    Friend Sub SetBorderPen(ByVal e As Pen)
        borderPen = e
    End Sub

    Friend Sub SetMarginLeft(ByVal e As Integer)
        marginLeft = e
    End Sub

    Friend Sub SetMarginTop(ByVal e As Integer)
        marginTop = e
    End Sub

    Friend Sub SetMarginRight(ByVal e As Integer)
        marginRight = e
    End Sub

    Friend Sub SetMarginBottom(ByVal e As Integer)
        marginBottom = e
    End Sub

    Friend Sub SetPadding(ByVal e As Integer)
        chartPadding = e
    End Sub

    Friend Sub SetSpacing(ByVal e As Integer)
        chartSpacing = e
    End Sub

#End Region

#End Region

#Region "ScatterGram"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' ScatterGram
    '------------------------------------------------------------------------------
    Friend Sub SetShowBorder(ByVal e As Boolean)
        showBorder = e
    End Sub

    Friend Sub SetOutlinePen(ByVal e As Pen)
        outlinePen = e
    End Sub

    Friend Sub SetFillBrush(ByVal e As Brush)
        fillBrush = e
    End Sub

    Friend Sub SetShadowBrush(ByVal e As Brush)
        shadowBrush = e
    End Sub

#End Region

#End Region

#Region "PieChart"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' PieChart
    '------------------------------------------------------------------------------
    Friend Sub SetSliceValues(ByVal e As Double())
        ' Each value is read as a percentage: one unit is 3.6 degrees of sweep, so 25 becomes a 90
        ' degree slice.
        sliceValues = e
    End Sub

    ''' <summary>
    ''' Needs at least as many entries as sliceValues, because DrawPieSlices indexes both arrays
    ''' with the same counter.
    ''' </summary>
    Friend Sub SetSliceColors(ByVal e As Color())
        sliceColors = e
    End Sub

    Friend Sub SetLegendBrush(ByVal e As Brush)
        legendBrush = e
    End Sub

    Friend Sub SetLegendPen(ByVal e As Pen)
        legendPen = e
    End Sub

#End Region

#End Region

#Region "Grid"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Grid
    '------------------------------------------------------------------------------
    Friend Sub SetLegendBounds(ByVal e As Rectangle)
        legendBounds = e
    End Sub

    Friend Sub SetLegendX(ByVal e As Integer)
        legendX = e
    End Sub

    Friend Sub SetLegendY(ByVal e As Integer)
        legendY = e
    End Sub

    Friend Sub SetLegendGap(ByVal e As Integer)
        legendGap = e
    End Sub

    Friend Sub SetLegendSpacing(ByVal e As Integer)
        legendSpacing = e
    End Sub

    Friend Sub SetLegendColumns(ByVal e As Integer)
        legendColumns = e
    End Sub

    Friend Sub SetPiePens(ByVal e As Pen())
        piePens = e
    End Sub

    Friend Sub SetPieBrushes(ByVal e As Brush())
        pieBrushes = e
    End Sub

    Friend Sub SetSliceCount(ByVal e As Integer)
        sliceCount = e
    End Sub

#End Region

#End Region

#Region "Legend"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Legend
    '------------------------------------------------------------------------------
    Friend Sub SetLabelFont(ByVal e As Font)
        labelFont = e
    End Sub

    Friend Sub SetCaptionBrush(ByVal e As Brush)
        captionBrush = e
    End Sub

    Friend Sub SetSliceLabels(ByVal e As String())
        sliceLabels = e
    End Sub

    Public Sub SetTitleText(ByVal e As String)
        titleText = e
    End Sub

    Public Sub SetTitleFont(ByVal e As Font)
        titleFont = e
    End Sub

    Public Sub SetTitleTextBrush(ByVal e As Brush)
        titleTextBrush = e
    End Sub

    Public Sub SetTitleY(ByVal e As Integer)
        titleY = e
    End Sub

    Public Sub SetTitleOffset(ByVal e As Integer)
        titleOffset = e
    End Sub

    Public Sub SetShowTitleBox(ByVal e As Boolean)
        showTitleBox = e
    End Sub

    Public Sub SetTitleBoxPaddingY(ByVal e As Integer)
        titleBoxPaddingY = e
    End Sub

    Public Sub SetTitleBoxPaddingX(ByVal e As Integer)
        titleBoxPaddingX = e
    End Sub

    Public Sub SetTitleBoxPen(ByVal e As Pen)
        titleBoxPen = e
    End Sub

    Public Sub SetTitleBoxBrush(ByVal e As Brush)
        titleBoxBrush = e
    End Sub

    Public Sub SetTitleCornerRadius(ByVal e As Integer)
        titleCornerRadius = e
    End Sub

#End Region

#End Region

#Region "ValueBubble"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' ValueBubble
    '------------------------------------------------------------------------------
    Public Sub SetShowTitleShadow(ByVal e As Boolean)
        showTitleShadow = e
    End Sub

    Public Sub SetShadowOffsetY(ByVal e As Integer)
        shadowOffsetY = e
    End Sub

    Public Sub SetShadowOffsetX(ByVal e As Integer)
        shadowOffsetX = e
    End Sub

    Public Sub SetShadowPen(ByVal e As Pen)
        shadowPen = e
    End Sub

    Public Sub SetShadowFillBrush(ByVal e As Brush)
        shadowFillBrush = e
    End Sub

#End Region

#End Region

#Region "Title"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Title
    '------------------------------------------------------------------------------
    Public Sub SetSubtitleText(ByVal e As String)
        subtitleText = e
    End Sub

    Public Sub SetSubtitleFont(ByVal e As Font)
        subtitleFont = e
    End Sub

    Public Sub SetSubtitleBrush(ByVal e As Brush)
        subtitleBrush = e
    End Sub

    Public Sub SetSubtitleY(ByVal e As Integer)
        subtitleY = e
    End Sub

#End Region

#End Region

#Region "Shadow"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Shadow
    '------------------------------------------------------------------------------
    Public Sub SetShowSubtitleBox(ByVal e As Boolean)
        showSubtitleBox = e
    End Sub

    Public Sub SetSubtitleBoxPaddingY(ByVal e As Integer)
        subtitleBoxPaddingY = e
    End Sub

    Public Sub SetSubtitleBoxPaddingX(ByVal e As Integer)
        subtitleBoxPaddingX = e
    End Sub

    Public Sub SetSubtitleBoxPen(ByVal e As Pen)
        subtitleBoxPen = e
    End Sub

    Public Sub SetSubtitleBoxBrush(ByVal e As Brush)
        subtitleBoxBrush = e
    End Sub

#End Region

#End Region

#Region "Shadow (2)"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Shadow (2)
    '------------------------------------------------------------------------------
    Public Sub SetSubtitleCornerRadius(ByVal e As Integer)
        subtitleCornerRadius = e
    End Sub

    Public Sub SetShowSubtitleShadow(ByVal e As Boolean)
        showSubtitleShadow = e
    End Sub

    Public Sub SetSubtitleShadowOffsetY(ByVal e As Integer)
        subtitleShadowOffsetY = e
    End Sub

    Public Sub SetSubtitleShadowOffsetX(ByVal e As Integer)
        subtitleShadowOffsetX = e
    End Sub

    Public Sub SetSubtitleShadowPen(ByVal e As Pen)
        subtitleShadowPen = e
    End Sub

    Public Sub SetSubtitleShadowBrush(ByVal e As Brush)
        subtitleShadowBrush = e
    End Sub

#End Region

#End Region

#Region "Methods"

    '------------------------------------------------------------------------------
    ' Methodes
    '------------------------------------------------------------------------------
    Friend Function Render() As Boolean
        ' Any failing step is skipped and the next one still runs. No return value is ever set, so
        ' the result is always False.
        On Error Resume Next

        '------------------------------------------------------------------------------
        ' Algemeen
        '------------------------------------------------------------------------------
        DrawBackground()
        ' The background is painted first so every later layer lands on top of it.
        DrawPlotArea()
        DrawGrid()
        DrawTitles()
        ' Slices are drawn after the titles, so a slice overlapping a caption covers it.
        DrawPieSlices()
    End Function

    '------------------------------------------------------------------------------
    ' Algemeen
    '------------------------------------------------------------------------------
    Private Function DrawBackground() As Boolean
        On Error Resume Next

        ' DrawRectangle covers one pixel more than the given size. Subtracting 1 keeps the border
        ' inside: a 200 pixel wide canvas gets edges at 0 and 199.
        Dim area As New Rectangle(0, 0, canvas.Width - 1, canvas.Height - 1)
        canvasGraphics.FillRectangle(backgroundBrush, area)
        canvasGraphics.DrawRectangle(borderPen, area)
    End Function

    '------------------------------------------------------------------------------
    ' Meerdere afhankelijk
    '------------------------------------------------------------------------------
    Private Function DrawTitles() As Boolean
        On Error Resume Next

        '------------------------------------------------------------------------------
        ' Legenda tekenen
        '------------------------------------------------------------------------------
        If titleText <> String.Empty Then
            ' A Nothing string compares equal to String.Empty in Visual Basic, so an unset title
            ' is skipped too. Centring uses chartWidth, not the canvas width.
            Dim centerStart As Double = chartWidth / 2
            Dim groesteMaat As SizeF
            Dim startLegendaX As Integer
            Dim startLegendaY As Integer

            groesteMaat = canvasGraphics.MeasureString(titleText, titleFont)
            ' The Double result is rounded when stored into an Integer. With chartWidth 400, a
            ' text 121 wide and offset 10: 200 - 60.5 - 10 = 129.5, stored as 130. A positive
            ' titleOffset moves the title left.
            startLegendaX = centerStart - groesteMaat.Width / 2 - titleOffset
            startLegendaY = titleY

            If showTitleBox = True Then
                Dim textWidth As Integer
                Dim textHeight As Integer
                Dim startTextX As Integer
                Dim startTextY As Integer

                ' textWidth and textHeight hold the right and bottom coordinates of the box, not
                ' its size. With start 130, text width 121 and padding 8, the box runs from 122 to
                ' 259.
                startTextX = startLegendaX - titleBoxPaddingX
                groesteMaat = canvasGraphics.MeasureString(titleText, titleFont)
                textWidth = CInt(startLegendaX + groesteMaat.Width + titleBoxPaddingX)
                startTextY = startLegendaY - titleBoxPaddingY
                groesteMaat = canvasGraphics.MeasureString(titleText, titleFont)
                textHeight = CInt(startLegendaY + groesteMaat.Height + titleBoxPaddingY)

                If showTitleShadow = True Then
                    ' The shadow is the box outline shifted by the shadow offsets. It is filled
                    ' before the box so the box covers all but the offset strip.
                    Dim shadowVertices As Point() = New Point(3) {}
                    shadowVertices(0) = New Point(startTextX + shadowOffsetX, startTextY + shadowOffsetY)
                    shadowVertices(1) = New Point(textWidth + shadowOffsetX + titleCornerRadius, startTextY + shadowOffsetY)
                    shadowVertices(2) = New Point(textWidth + shadowOffsetX, textHeight + shadowOffsetY)
                    shadowVertices(3) = New Point(startTextX + shadowOffsetX - titleCornerRadius, textHeight + shadowOffsetY)

                    ' The title shadow is only filled. The subtitle shadow is also outlined.
                    canvasGraphics.FillPolygon(shadowFillBrush, shadowVertices)
                End If

                ' The four points form a parallelogram. The top edge reaches titleCornerRadius
                ' past the right side and the bottom edge reaches the same amount past the left
                ' side. A radius of 0 gives a plain rectangle.
                Dim vertices As Point() = New Point(3) {}
                vertices(0) = New Point(startTextX, startTextY)
                vertices(1) = New Point(textWidth + titleCornerRadius, startTextY)
                vertices(2) = New Point(textWidth, textHeight)
                vertices(3) = New Point(startTextX - titleCornerRadius, textHeight)

                canvasGraphics.FillPolygon(titleBoxBrush, vertices)
                canvasGraphics.DrawPolygon(titleBoxPen, vertices)
            End If

            ' The text is drawn last so it sits above the box and the shadow. It uses the same
            ' position the box was padded around.
            canvasGraphics.DrawString(titleText, titleFont, titleTextBrush, startLegendaX, startLegendaY)
        End If

        '------------------------------------------------------------------------------
        ' Titel tekenen
        '------------------------------------------------------------------------------
        If subtitleText <> String.Empty Then
            ' Same layout as the title, but with no horizontal offset, so the subtitle is always
            ' centred on chartWidth.
            Dim centerStart As Double = chartWidth / 2
            Dim groesteMaat As SizeF
            Dim startTittleX As Integer
            Dim startTittleY As Integer

            groesteMaat = canvasGraphics.MeasureString(subtitleText, subtitleFont)
            startTittleX = centerStart - groesteMaat.Width / 2
            startTittleY = subtitleY

            If showSubtitleBox = True Then
                Dim textWidth As Integer
                Dim textHeight As Integer
                Dim startTextX As Integer
                Dim startTextY As Integer

                ' Same rule as the title: left and top are start minus padding, and right and
                ' bottom are start plus text size plus padding.
                startTextX = startTittleX - subtitleBoxPaddingX
                groesteMaat = canvasGraphics.MeasureString(subtitleText, subtitleFont)
                textWidth = CInt(startTittleX + groesteMaat.Width + subtitleBoxPaddingX)
                startTextY = startTittleY - subtitleBoxPaddingY
                groesteMaat = canvasGraphics.MeasureString(subtitleText, subtitleFont)
                textHeight = CInt(startTittleY + groesteMaat.Height + subtitleBoxPaddingY)

                If showSubtitleShadow = True Then
                    Dim shadowVertices As Point() = New Point(3) {}
                    shadowVertices(0) = New Point(startTextX + subtitleShadowOffsetX, startTextY + subtitleShadowOffsetY)
                    shadowVertices(1) = New Point(textWidth + subtitleShadowOffsetX + subtitleCornerRadius, startTextY + subtitleShadowOffsetY)
                    shadowVertices(2) = New Point(textWidth + subtitleShadowOffsetX, textHeight + subtitleShadowOffsetY)
                    shadowVertices(3) = New Point(startTextX + subtitleShadowOffsetX - subtitleCornerRadius, textHeight + subtitleShadowOffsetY)

                    canvasGraphics.FillPolygon(subtitleShadowBrush, shadowVertices)
                    canvasGraphics.DrawPolygon(subtitleShadowPen, shadowVertices)
                End If

                ' The slant comes from subtitleCornerRadius, with the same point order as the
                ' title box.
                Dim vertices As Point() = New Point(3) {}
                vertices(0) = New Point(startTextX, startTextY)
                vertices(1) = New Point(textWidth + subtitleCornerRadius, startTextY)
                vertices(2) = New Point(textWidth, textHeight)
                vertices(3) = New Point(startTextX - subtitleCornerRadius, textHeight)

                canvasGraphics.FillPolygon(subtitleBoxBrush, vertices)
                canvasGraphics.DrawPolygon(subtitleBoxPen, vertices)
            End If

            canvasGraphics.DrawString(subtitleText, subtitleFont, subtitleBrush, startTittleX, startTittleY)
        End If
    End Function

    Friend Function DrawPieSlices() As Boolean
        On Error Resume Next

        '------------------------------------------------------------------------------
        ' Pie Chart tekenen
        '------------------------------------------------------------------------------
        Dim start As Double = 0

        Dim i As Integer
        ' An empty array draws nothing. A missing array or too few colours raises an error, which
        ' is skipped.
        For i = 0 To sliceValues.Length - 1
            ' start holds the running percentage total and becomes the start angle. For values 25
            ' and 50, the second slice starts at 90 degrees and sweeps 180. GDI+ measures angles
            ' clockwise from the x axis. Values totalling less than 100 leave the rest of the
            ' circle unpainted.
            Dim sliceBrush As New SolidBrush(sliceColors(i))
            canvasGraphics.FillPie(sliceBrush, pieBounds, start * 360 / 100, sliceValues(i) * 360 / 100)
            sliceBrush.Dispose()
            start = start + sliceValues(i)
        Next i
    End Function

#End Region

End Class
