' Paints a pie chart with an optional title and subtitle through GDI+. Callers configure it with
' the Set methods, which only store their argument in a field; nothing is drawn until Render runs.
' Render calls the drawing steps in a fixed order: background, plot area, legend, titles, and pie
' slices last. Each later step paints over the earlier ones through the shared canvasGraphics
' field, and GetCanvas hands back the canvas bitmap.
Partial Friend NotInheritable Class ChartPainter

#Region "Fields"

    ''' <summary>
    ''' Bitmap handed out by GetCanvas; DrawBackground sizes its filled and outlined area from this
    ''' bitmap's Width and Height.
    ''' </summary>
    Private canvas As Bitmap
    ''' <summary>
    ''' Graphics object every drawing method paints through; all layers share it, so the order of
    ''' calls in Render decides what ends up on top.
    ''' </summary>
    Private canvasGraphics As Graphics
    ''' <summary>
    ''' Rectangle that FillPie fits the pie into; every slice uses the same bounds, so all slices
    ''' share one center and radius.
    ''' </summary>
    Private pieBounds As Rectangle
    ''' <summary>
    ''' Half of this value is the horizontal center that DrawTitles centers the title and subtitle
    ''' around.
    ''' </summary>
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
    ''' <summary>
    ''' Slice sizes as percentages of the full circle, where 100 means 360 degrees; DrawPieSlices
    ''' walks them in order and places each slice right after the previous one.
    ''' </summary>
    Private sliceValues As Double()
    ''' <summary>
    ''' Paired with sliceValues by index, so it needs at least as many entries as sliceValues for
    ''' every slice to get its color.
    ''' </summary>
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
    ''' <summary>
    ''' Top edge of the title text; when the box is shown it reaches titleBoxPaddingY above this.
    ''' </summary>
    Private titleY As Integer
    ''' <summary>
    ''' Pixels subtracted from the centered left edge of the title, so a positive value moves the
    ''' title and its box to the left.
    ''' </summary>
    Private titleOffset As Integer
    Private showTitleBox As Boolean
    Private titleBoxPaddingY As Integer
    Private titleBoxPaddingX As Integer
    Private titleBoxPen As Pen
    Private titleBoxBrush As Brush
    ''' <summary>
    ''' Horizontal lean of the title box and its shadow: the top edge is pushed right and the bottom
    ''' edge left by this many pixels.
    ''' </summary>
    Private titleSlant As Integer
    Private showTitleShadow As Boolean
    ''' <summary>
    ''' Together with shadowOffsetX this shifts a copy of the title box to form its shadow; positive
    ''' values move it down and to the right.
    ''' </summary>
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
    ''' <summary>
    ''' Used for the subtitle box and its shadow in the same way titleSlant is used for the title.
    ''' </summary>
    Private subtitleSlant As Integer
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
        ' Returns the field itself rather than a copy, so the caller holds the same Bitmap object
        ' that later painting goes to.
        Return canvas
    End Function

#End Region

#End Region

#Region "Background and Layout"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Background and Layout
    '------------------------------------------------------------------------------
    Friend Sub SetBackgroundBrush(ByVal value As Brush)
        backgroundBrush = value
    End Sub

    Friend Sub SetBorderPen(ByVal value As Pen)
        borderPen = value
    End Sub

    Friend Sub SetMarginLeft(ByVal value As Integer)
        marginLeft = value
    End Sub

    Friend Sub SetMarginTop(ByVal value As Integer)
        marginTop = value
    End Sub

    Friend Sub SetMarginRight(ByVal value As Integer)
        marginRight = value
    End Sub

    Friend Sub SetMarginBottom(ByVal value As Integer)
        marginBottom = value
    End Sub

    Friend Sub SetPadding(ByVal value As Integer)
        chartPadding = value
    End Sub

    Friend Sub SetSpacing(ByVal value As Integer)
        chartSpacing = value
    End Sub

#End Region

#End Region

#Region "Plot Area"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Plot Area
    '------------------------------------------------------------------------------
    Friend Sub SetShowBorder(ByVal value As Boolean)
        showBorder = value
    End Sub

    Friend Sub SetOutlinePen(ByVal value As Pen)
        outlinePen = value
    End Sub

    Friend Sub SetFillBrush(ByVal value As Brush)
        fillBrush = value
    End Sub

    Friend Sub SetShadowBrush(ByVal value As Brush)
        shadowBrush = value
    End Sub

#End Region

#End Region

#Region "PieChart"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' PieChart
    '------------------------------------------------------------------------------
    Friend Sub SetSliceValues(ByVal value As Double())
        ' Keeps the caller's array reference, so later changes to its elements show up in the next
        ' Render without calling this again.
        sliceValues = value
    End Sub

    Friend Sub SetSliceColors(ByVal value As Color())
        sliceColors = value
    End Sub

    Friend Sub SetLegendBrush(ByVal value As Brush)
        legendBrush = value
    End Sub

    Friend Sub SetLegendPen(ByVal value As Pen)
        legendPen = value
    End Sub

#End Region

#End Region

#Region "Legend"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Legend
    '------------------------------------------------------------------------------
    Friend Sub SetLegendBounds(ByVal value As Rectangle)
        legendBounds = value
    End Sub

    Friend Sub SetLegendX(ByVal value As Integer)
        legendX = value
    End Sub

    Friend Sub SetLegendY(ByVal value As Integer)
        legendY = value
    End Sub

    Friend Sub SetLegendGap(ByVal value As Integer)
        legendGap = value
    End Sub

    Friend Sub SetLegendSpacing(ByVal value As Integer)
        legendSpacing = value
    End Sub

    Friend Sub SetLegendColumns(ByVal value As Integer)
        legendColumns = value
    End Sub

    Friend Sub SetPiePens(ByVal value As Pen())
        piePens = value
    End Sub

    Friend Sub SetPieBrushes(ByVal value As Brush())
        pieBrushes = value
    End Sub

    Friend Sub SetSliceCount(ByVal value As Integer)
        sliceCount = value
    End Sub

#End Region

#End Region

#Region "Labels and Title"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Labels and Title
    '------------------------------------------------------------------------------
    Friend Sub SetLabelFont(ByVal value As Font)
        labelFont = value
    End Sub

    Friend Sub SetCaptionBrush(ByVal value As Brush)
        captionBrush = value
    End Sub

    Friend Sub SetSliceLabels(ByVal value As String())
        sliceLabels = value
    End Sub

    Public Sub SetTitleText(ByVal value As String)
        titleText = value
    End Sub

    Public Sub SetTitleFont(ByVal value As Font)
        titleFont = value
    End Sub

    Public Sub SetTitleTextBrush(ByVal value As Brush)
        titleTextBrush = value
    End Sub

    Public Sub SetTitleY(ByVal value As Integer)
        titleY = value
    End Sub

    Public Sub SetTitleOffset(ByVal value As Integer)
        titleOffset = value
    End Sub

    Public Sub SetShowTitleBox(ByVal value As Boolean)
        showTitleBox = value
    End Sub

    Public Sub SetTitleBoxPaddingY(ByVal value As Integer)
        titleBoxPaddingY = value
    End Sub

    Public Sub SetTitleBoxPaddingX(ByVal value As Integer)
        titleBoxPaddingX = value
    End Sub

    Public Sub SetTitleBoxPen(ByVal value As Pen)
        titleBoxPen = value
    End Sub

    Public Sub SetTitleBoxBrush(ByVal value As Brush)
        titleBoxBrush = value
    End Sub

    ''' <summary>
    ''' Negative values lean the box the other way, with the top edge moved left and the bottom edge
    ''' moved right.
    ''' </summary>
    Public Sub SetTitleSlant(ByVal value As Integer)
        titleSlant = value
    End Sub

#End Region

#End Region

#Region "Title Shadow"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Title Shadow
    '------------------------------------------------------------------------------
    Public Sub SetShowTitleShadow(ByVal value As Boolean)
        showTitleShadow = value
    End Sub

    Public Sub SetShadowOffsetY(ByVal value As Integer)
        shadowOffsetY = value
    End Sub

    Public Sub SetShadowOffsetX(ByVal value As Integer)
        shadowOffsetX = value
    End Sub

    Public Sub SetShadowPen(ByVal value As Pen)
        shadowPen = value
    End Sub

    Public Sub SetShadowFillBrush(ByVal value As Brush)
        shadowFillBrush = value
    End Sub

#End Region

#End Region

#Region "Subtitle"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Subtitle
    '------------------------------------------------------------------------------
    Public Sub SetSubtitleText(ByVal value As String)
        subtitleText = value
    End Sub

    Public Sub SetSubtitleFont(ByVal value As Font)
        subtitleFont = value
    End Sub

    Public Sub SetSubtitleBrush(ByVal value As Brush)
        subtitleBrush = value
    End Sub

    Public Sub SetSubtitleY(ByVal value As Integer)
        subtitleY = value
    End Sub

#End Region

#End Region

#Region "Subtitle Box"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Subtitle Box
    '------------------------------------------------------------------------------
    Public Sub SetShowSubtitleBox(ByVal value As Boolean)
        showSubtitleBox = value
    End Sub

    Public Sub SetSubtitleBoxPaddingY(ByVal value As Integer)
        subtitleBoxPaddingY = value
    End Sub

    Public Sub SetSubtitleBoxPaddingX(ByVal value As Integer)
        subtitleBoxPaddingX = value
    End Sub

    Public Sub SetSubtitleBoxPen(ByVal value As Pen)
        subtitleBoxPen = value
    End Sub

    Public Sub SetSubtitleBoxBrush(ByVal value As Brush)
        subtitleBoxBrush = value
    End Sub

#End Region

#End Region

#Region "Subtitle Shadow"

#Region "Properties"

    '------------------------------------------------------------------------------
    ' Subtitle Shadow
    '------------------------------------------------------------------------------
    Public Sub SetSubtitleSlant(ByVal value As Integer)
        ' Although grouped with the subtitle shadow, this value also slants the subtitle box
        ' itself.
        subtitleSlant = value
    End Sub

    Public Sub SetShowSubtitleShadow(ByVal value As Boolean)
        showSubtitleShadow = value
    End Sub

    Public Sub SetSubtitleShadowOffsetY(ByVal value As Integer)
        subtitleShadowOffsetY = value
    End Sub

    Public Sub SetSubtitleShadowOffsetX(ByVal value As Integer)
        subtitleShadowOffsetX = value
    End Sub

    Public Sub SetSubtitleShadowPen(ByVal value As Pen)
        subtitleShadowPen = value
    End Sub

    Public Sub SetSubtitleShadowBrush(ByVal value As Brush)
        subtitleShadowBrush = value
    End Sub

#End Region

#End Region

#Region "Methods"

    '------------------------------------------------------------------------------
    ' Methodes
    '------------------------------------------------------------------------------
    Friend Function Render() As Boolean
        ' An error raised inside any drawing step comes back here, and execution moves on to the
        ' next call, so one failing layer does not stop the layers after it.
        On Error Resume Next

        '------------------------------------------------------------------------------
        ' Algemeen
        '------------------------------------------------------------------------------
        DrawBackground()
        DrawPlotArea()
        DrawLegend()
        DrawTitles()
        DrawPieSlices()
    End Function

    '------------------------------------------------------------------------------
    ' Algemeen
    '------------------------------------------------------------------------------
    Private Function DrawBackground() As Boolean
        On Error Resume Next

        ' One pixel less than the bitmap in each direction because DrawRectangle puts its right
        ' and bottom edges at X + Width and Y + Height; a 300 by 200 canvas gets edges at 299 and
        ' 199, the last pixels that exist.
        Dim area As New Rectangle(0, 0, canvas.Width - 1, canvas.Height - 1)
        ' Filling before outlining keeps the border pen on top of the fill.
        canvasGraphics.FillRectangle(backgroundBrush, area)
        canvasGraphics.DrawRectangle(borderPen, area)
    End Function

    '------------------------------------------------------------------------------
    ' Meerdere afhankelijk
    '------------------------------------------------------------------------------
    Private Function DrawTitles() As Boolean
        On Error Resume Next

        '------------------------------------------------------------------------------
        ' Titel tekenen
        '------------------------------------------------------------------------------
        If titleText <> String.Empty Then
            Dim centerStart As Double = chartWidth / 2
            Dim groesteMaat As SizeF
            Dim titleLeft As Integer
            Dim titleTop As Integer

            groesteMaat = canvasGraphics.MeasureString(titleText, titleFont)
            ' Storing the Double in an Integer rounds to the nearest whole number, with halves
            ' going to even: chartWidth 400, text width 121 and titleOffset 10 give 200 - 60.5 -
            ' 10 = 129.5, which is stored as 130.
            titleLeft = centerStart - groesteMaat.Width / 2 - titleOffset
            titleTop = titleY

            If showTitleBox = True Then
                Dim boxRight As Integer
                Dim boxBottom As Integer
                Dim boxLeft As Integer
                Dim boxTop As Integer

                ' With start 130, text width 121 and padding 8, the box runs from 122 to 259.
                boxLeft = titleLeft - titleBoxPaddingX
                groesteMaat = canvasGraphics.MeasureString(titleText, titleFont)
                boxRight = CInt(titleLeft + groesteMaat.Width + titleBoxPaddingX)
                boxTop = titleTop - titleBoxPaddingY
                groesteMaat = canvasGraphics.MeasureString(titleText, titleFont)
                ' The box height is the measured text height plus padding on both top and bottom,
                ' so the text sits centered vertically only when both paddings match.
                boxBottom = CInt(titleTop + groesteMaat.Height + titleBoxPaddingY)

                ' The shadow is drawn only inside the box branch, so it never appears without the
                ' box. It is painted first, so the box then covers all of it except the offset
                ' edge.
                If showTitleShadow = True Then
                    Dim shadowVertices As Point() = New Point(3) {}
                    ' Same four corners as the box below, each moved by shadowOffsetX and
                    ' shadowOffsetY, so the slant carries over to the shadow.
                    shadowVertices(0) = New Point(boxLeft + shadowOffsetX, boxTop + shadowOffsetY)
                    shadowVertices(1) = New Point(boxRight + shadowOffsetX + titleSlant, boxTop + shadowOffsetY)
                    shadowVertices(2) = New Point(boxRight + shadowOffsetX, boxBottom + shadowOffsetY)
                    shadowVertices(3) = New Point(boxLeft + shadowOffsetX - titleSlant, boxBottom + shadowOffsetY)

                    ' The title shadow is only filled, while the subtitle shadow further down also
                    ' gets an outline.
                    canvasGraphics.FillPolygon(shadowFillBrush, shadowVertices)
                End If

                ' The four points form a parallelogram. The top edge reaches titleSlant past the
                ' right side and the bottom edge reaches the same amount past the left side. A
                ' slant of 0 gives a plain rectangle.
                Dim vertices As Point() = New Point(3) {}
                vertices(0) = New Point(boxLeft, boxTop)
                vertices(1) = New Point(boxRight + titleSlant, boxTop)
                vertices(2) = New Point(boxRight, boxBottom)
                vertices(3) = New Point(boxLeft - titleSlant, boxBottom)

                ' Fill first and then outline, so the pen stays visible over the edges of the
                ' fill.
                canvasGraphics.FillPolygon(titleBoxBrush, vertices)
                canvasGraphics.DrawPolygon(titleBoxPen, vertices)
            End If

            ' The text is drawn after the box so it sits on top of it, and it starts at titleLeft
            ' and titleTop whether or not a box is shown.
            canvasGraphics.DrawString(titleText, titleFont, titleTextBrush, titleLeft, titleTop)
        End If

        '------------------------------------------------------------------------------
        ' Ondertitel tekenen
        '------------------------------------------------------------------------------
        If subtitleText <> String.Empty Then
            Dim centerStart As Double = chartWidth / 2
            Dim groesteMaat As SizeF
            Dim subtitleLeft As Integer
            Dim subtitleTop As Integer

            groesteMaat = canvasGraphics.MeasureString(subtitleText, subtitleFont)
            ' Unlike the title, no offset is subtracted here, so the subtitle stays centered on
            ' chartWidth / 2 apart from rounding.
            subtitleLeft = centerStart - groesteMaat.Width / 2
            subtitleTop = subtitleY

            If showSubtitleBox = True Then
                Dim boxRight As Integer
                Dim boxBottom As Integer
                Dim boxLeft As Integer
                Dim boxTop As Integer

                ' Padding grows the box outward on every side: subtitleLeft 150, text width 100
                ' and padding 6 give a box running from 144 to 256.
                boxLeft = subtitleLeft - subtitleBoxPaddingX
                groesteMaat = canvasGraphics.MeasureString(subtitleText, subtitleFont)
                boxRight = CInt(subtitleLeft + groesteMaat.Width + subtitleBoxPaddingX)
                boxTop = subtitleTop - subtitleBoxPaddingY
                groesteMaat = canvasGraphics.MeasureString(subtitleText, subtitleFont)
                boxBottom = CInt(subtitleTop + groesteMaat.Height + subtitleBoxPaddingY)

                If showSubtitleShadow = True Then
                    Dim shadowVertices As Point() = New Point(3) {}
                    shadowVertices(0) = New Point(boxLeft + subtitleShadowOffsetX, boxTop + subtitleShadowOffsetY)
                    shadowVertices(1) = New Point(boxRight + subtitleShadowOffsetX + subtitleSlant, boxTop + subtitleShadowOffsetY)
                    shadowVertices(2) = New Point(boxRight + subtitleShadowOffsetX, boxBottom + subtitleShadowOffsetY)
                    shadowVertices(3) = New Point(boxLeft + subtitleShadowOffsetX - subtitleSlant, boxBottom + subtitleShadowOffsetY)

                    canvasGraphics.FillPolygon(subtitleShadowBrush, shadowVertices)
                    ' The subtitle shadow gets an outline from subtitleShadowPen as well as its
                    ' fill.
                    canvasGraphics.DrawPolygon(subtitleShadowPen, shadowVertices)
                End If

                ' The slant comes from subtitleSlant, with the same point order as the title box.
                Dim vertices As Point() = New Point(3) {}
                vertices(0) = New Point(boxLeft, boxTop)
                vertices(1) = New Point(boxRight + subtitleSlant, boxTop)
                vertices(2) = New Point(boxRight, boxBottom)
                vertices(3) = New Point(boxLeft - subtitleSlant, boxBottom)

                canvasGraphics.FillPolygon(subtitleBoxBrush, vertices)
                canvasGraphics.DrawPolygon(subtitleBoxPen, vertices)
            End If

            ' Drawn last in this block so the text lies over both the box and its shadow.
            canvasGraphics.DrawString(subtitleText, subtitleFont, subtitleBrush, subtitleLeft, subtitleTop)
        End If
    End Function

    Friend Function DrawPieSlices() As Boolean
        On Error Resume Next

        '------------------------------------------------------------------------------
        ' Pie Chart tekenen
        '------------------------------------------------------------------------------
        Dim start As Double = 0

        Dim i As Integer
        ' Values 25, 50 and 25 give start angles 0, 90 and 270 with sweeps of 90, 180 and 90
        ' degrees. GDI+ measures these clockwise from the positive x axis, so the first slice
        ' begins at three o'clock.
        For i = 0 To sliceValues.Length - 1
            ' Each slice gets a new brush that is disposed right after its FillPie, so no slice
            ' brush outlives its loop pass.
            Dim sliceBrush As New SolidBrush(sliceColors(i))
            ' Totals below 100 leave part of the circle unpainted, and totals above 100 make later
            ' slices wrap past 360 degrees over earlier ones.
            canvasGraphics.FillPie(sliceBrush, pieBounds, start * 360 / 100, sliceValues(i) * 360 / 100)
            sliceBrush.Dispose()
            ' If a slice fails, for example because sliceColors is too short, the failing
            ' statements are skipped but start still advances, so later slices keep their angles.
            start = start + sliceValues(i)
        Next i
    End Function

#End Region

End Class
