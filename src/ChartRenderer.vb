' Draws a single-series line chart with a pseudo-3D frame (a raised back wall, a left side wall
' and a floor) into a Bitmap of the size given to the constructor. A caller sets data and styling
' through the Set methods, then calls ComputeLayout. ComputeLayout derives the plot geometry,
' buckets and rescales the data, then draws the frame, captions, axes, zero line and curve in that
' order, all on one Graphics that DrawFrame creates and DrawCurve disposes; GetBitmap then returns
' the image. ScaleValues overwrites values and categories, leaving pixel heights and bucketed
' labels where the caller's data were. Every method runs under On Error Resume Next, so a failing
' statement is skipped and the remaining steps continue with whatever state exists.
Option Strict On
Imports System.Drawing.Drawing2D

Friend NotInheritable Class ChartRenderer

#Region "Properties"
    'Drawing surface
    Private chartGraphics As Graphics
    ''' <summary>
    ''' Built by BuildCurve in coordinates that DrawCurve flips vertically; the previous render's
    ''' path is disposed when a new one is built.
    ''' </summary>
    Private curvePath As GraphicsPath
    'Layout
    Private axisLeft As Integer
    ''' <summary>
    ''' The axis fields describe the front plane, where the axes and ticks are drawn. The plot
    ''' fields and backRight describe the back wall, offset from the front by depth. ComputeLayout
    ''' recomputes all of them on each render.
    ''' </summary>
    Private plotLeft As Integer
    Private plotRight As Integer
    Private backRight As Integer
    Private plotTop As Integer
    Private axisBottom As Integer
    Private plotBottom As Integer
    Private axisTop As Integer
    Private imageWidth As Integer
    Private imageHeight As Integer
    Private plotWidth As Integer
    Private plotHeight As Integer
    ''' <summary>
    ''' Pixels per data unit, set by ScaleValues and read again by DrawZeroLine to place zero.
    ''' </summary>
    Private valueScale As Double
    Private pointSpacing As Double
    Private gridStep As Integer
    Private valueOffset As Double
    Private yLabels As String()
    ''' <summary>
    ''' Starting sentinels only. ScaleValues overwrites both bounds twice: first with the raw
    ''' bounds, which set the labels, then with the shifted bounds, which DrawZeroLine compares
    ''' against.
    ''' </summary>
    Private minValue As Double = 999999999999999
    Private maxValue As Double = -999999999999999
    ''' <summary>
    ''' Horizontal pixel distance between consecutive points, shared by DrawXAxis for category
    ''' positions and by BuildCurve for the curve.
    ''' </summary>
    Private xStep As Double
    Private chartBitmap As Bitmap 'final image returned from render system
    ''' <summary>
    ''' Number of horizontal slots that fit minSpacing pixels apart. ScaleValues buckets the data
    ''' down to this many points when there are at least as many samples.
    ''' </summary>
    Private labelCount As Integer
    'Margins
    Private leftMargin As Integer = 70
    Private rightMargin As Integer = 30
    Private bottomMargin As Integer = 40
    Private topMargin As Integer = 30
    'Frame
    Private backgroundBrush As Brush = Brushes.White
    Private borderPen As Pen = New Pen(Color.Black, 1.0F)
    Private plotBrush As Brush = Brushes.White
    ''' <summary>
    ''' Percent of the data range added below the minimum and above the maximum of the y labels. A
    ''' value of 0 also makes DrawCurve redraw the plot border over the curve.
    ''' </summary>
    Private percentPadding As Double = 0
    Private curvePen As Pen = New Pen(Color.Blue, 1.0F)
    Private axisPen As Pen = New Pen(Color.Black, 1.0F)
    Private showPoints As Boolean = False
    Private pointRadius As Integer = 2
    ''' <summary>
    ''' The x and y offset between the front axis plane and the back plot wall.
    ''' </summary>
    Private depth As Integer = 25
    Private gridPen As Pen = New Pen(Color.Gray, 1.0F)
    Private tickPen As Pen = New Pen(Color.Gray, 1.0F)
    Private sideWallBrush As Brush = Brushes.Yellow
    Private floorBrush As Brush = Brushes.Yellow
    Private showGrid As Boolean = True
    Private showVerticalGrid As Boolean = True
    Private horizontalGridPen As Pen = New Pen(Color.LightGray, 1.0F)
    Private verticalGridPen As Pen = New Pen(Color.LightGray, 1.0F)
    Private showZeroLine As Boolean = True
    Private zeroLinePen As Pen = New Pen(Color.Gray, 1.0F)
    'Axis labels
    Private tickMarkLength As Integer = 7
    Private axisLabelGap As Integer = 7
    Private axisFont As Font = New Font(StringLookup.GetString(1323641224), 8, FontStyle.Regular)
    Private decimalPlaces As Integer = 2
    ''' <summary>
    ''' With this on, labels drop their decimals whenever the raw data range is at least
    ''' integerThreshold. A range of 100 with threshold 4 gives whole numbers; a range of 3.5 keeps
    ''' decimalPlaces digits.
    ''' </summary>
    Private useIntegerLabels As Boolean = True
    Private integerThreshold As Integer = 4
    Private labelBrush As Brush = New SolidBrush(Color.Black)
    Private labelTopGap As Integer = 7
    Private yLabelGap As Integer = 7
    'Data
    Private values As Double()
    Private categories As String()
    ''' <summary>
    ''' Defaults to 1, but modeLabel is filled only when SetAggregationMode runs.
    ''' </summary>
    Private aggregationMode As Integer = 1
    ''' <summary>
    ''' Number of y intervals; yLabels always gets one entry more than this.
    ''' </summary>
    Private gridDivisions As Integer = 10
    Private showYLabels As Boolean = True
    Private tickLabelMargin As Integer = 5
    ''' <summary>
    ''' Pixel gap used three ways: the width of a bucket slot, the lower limit of pointSpacing, and
    ''' the least gap between two drawn category labels.
    ''' </summary>
    Private minSpacing As Integer = 4
    'Title
    Private title As String = StringLookup.GetString(1323641220)
    Private titleFont As Font = New Font(StringLookup.GetString(1323641224), 11, FontStyle.Bold)
    Private titleBrush As Brush = New SolidBrush(Color.Black)
    Private showTitleBox As Boolean = True
    Private titleBoxPaddingY As Integer = 2
    Private titleBoxPaddingX As Integer = 50
    Private titleBoxPen As Pen = New Pen(Color.Black, 1.0F)
    Private titleBoxBrush As Brush = Brushes.White
    Private titleSlant As Integer = 3
    Private showTitleShadow As Boolean = True
    Private titleShadowOffsetY As Integer = 3
    Private titleShadowOffsetX As Integer = 3
    Private titleShadowPen As Pen = New Pen(Color.Black, 1.0F)
    Private titleShadowBrush As Brush = Brushes.Gray
    'Mode label
    Private modeLabel As String
    Private maxModeLabel As String = StringLookup.GetString(1323641260)
    Private minModeLabel As String
    Private meanModeLabel As String = StringLookup.GetString(1323641260)
    Private defaultModeLabel As String = StringLookup.GetString(1323641260)
    Private labelFont As Font = New Font(StringLookup.GetString(1323641224), 9, FontStyle.Regular)
    Private labelTextBrush As Brush = New SolidBrush(Color.Black)
    Private showLabelBox As Boolean = True
    Private labelBoxPaddingY As Integer = 2
    Private labelBoxPaddingX As Integer = 30
    Private labelBoxPen As Pen = New Pen(Color.Black, 1.0F)
    Private labelBoxBrush As Brush = Brushes.White
    Private labelSlant As Integer = 3
    Private showLabelShadow As Boolean = False
    Private labelShadowOffsetY As Integer = 3
    Private labelShadowOffsetX As Integer = 3
    Private labelShadowPen As Pen = New Pen(Color.Gray, 1.0F)
    Private labelShadowBrush As Brush = Brushes.Gray
    'Subtitle
    Private subtitle As String = String.Empty
    Private subtitleFont As Font = New Font(StringLookup.GetString(1323641224), 9, FontStyle.Regular)
    Private subtitleBrush As Brush = New SolidBrush(Color.Black)
    Private subtitleOffsetX As Integer = 0
    Private subtitleOffsetY As Integer = 10
    'Footnote
    Private footnote As String = String.Empty
    Private footnoteFont As Font = New Font(StringLookup.GetString(1323641224), 9, FontStyle.Regular)
    Private footnoteBrush As Brush = New SolidBrush(Color.Black)
    Private footnoteOffsetX As Integer = 10
    Private footnoteOffsetY As Integer = 0
#End Region

    ''' <summary>
    ''' Only records the image size, which no setter changes afterwards; nothing is allocated or
    ''' drawn until ComputeLayout.
    ''' </summary>
    Friend Sub New(ByVal Width As Integer, ByVal Height As Integer)
        On Error Resume Next
        'assign properties passed to class during initalization
        imageWidth = Width
        imageHeight = Height
    End Sub

#Region "Chart View Properties"
    ''' <summary>
    ''' Returns Nothing until ComputeLayout has run, then the latest render's image, whose Graphics
    ''' is already disposed. A later render makes a new Bitmap rather than redrawing this one.
    ''' </summary>
    Public Function GetBitmap() As Bitmap
        Return chartBitmap
    End Function
    ''' <summary>
    ''' Set by ScaleValues: with plotWidth 475 and minSpacing 4 it is floor(474 / 4) = 118.
    ''' </summary>
    Public Function GetLabelCount() As Integer
        Return labelCount
    End Function
    ''' <summary>
    ''' These setters only store a value; it takes effect at the next ComputeLayout, which reads
    ''' every field afresh.
    ''' </summary>
    Public Sub SetLeftMargin(ByVal value As Integer)
        leftMargin = value
    End Sub
    Public Sub SetRightMargin(ByVal value As Integer)
        rightMargin = value
    End Sub
    Public Sub SetBottomMargin(ByVal value As Integer)
        bottomMargin = value
    End Sub
    Public Sub SetTopMargin(ByVal value As Integer)
        topMargin = value
    End Sub
    Public Sub SetBackgroundBrush(ByVal value As Brush)
        backgroundBrush = value
    End Sub
    Public Sub SetBorderPen(ByVal value As Pen)
        borderPen = value
    End Sub
    Public Sub SetPlotBrush(ByVal value As Brush)
        plotBrush = value
    End Sub
    Public Sub SetPercentPadding(ByVal value As Double)
        percentPadding = value
    End Sub
    Public Sub SetCurvePen(ByVal value As Pen)
        curvePen = value
    End Sub
    Public Sub SetAxisPen(ByVal value As Pen)
        axisPen = value
    End Sub
    Public Sub SetShowPoints(ByVal value As Boolean)
        showPoints = value
    End Sub
    Public Sub SetPointRadius(ByVal value As Integer)
        pointRadius = value
    End Sub
    Public Sub SetDepth(ByVal value As Integer)
        depth = value
    End Sub
    Public Sub SetGridPen(ByVal value As Pen)
        gridPen = value
    End Sub
    Public Sub SetTickPen(ByVal value As Pen)
        tickPen = value
    End Sub
    Public Sub SetSideWallBrush(ByVal value As Brush)
        sideWallBrush = value
    End Sub
    Public Sub SetFloorBrush(ByVal value As Brush)
        floorBrush = value
    End Sub
    Public Sub SetShowGrid(ByVal value As Boolean)
        showGrid = value
    End Sub
    Public Sub SetShowVerticalGrid(ByVal value As Boolean)
        showVerticalGrid = value
    End Sub
    Public Sub SetHorizontalGridPen(ByVal value As Pen)
        horizontalGridPen = value
    End Sub
    Public Sub SetVerticalGridPen(ByVal value As Pen)
        verticalGridPen = value
    End Sub
    Public Sub SetShowZeroLine(ByVal value As Boolean)
        showZeroLine = value
    End Sub
    Public Sub SetZeroLinePen(ByVal value As Pen)
        zeroLinePen = value
    End Sub
    Public Sub SetTickMarkLength(ByVal value As Integer)
        tickMarkLength = value
    End Sub
    Public Sub SetAxisLabelGap(ByVal value As Integer)
        axisLabelGap = value
    End Sub
    Public Sub SetAxisFont(ByVal value As Font)
        axisFont = value
    End Sub
    Public Sub SetDecimalPlaces(ByVal value As Integer)
        decimalPlaces = value
    End Sub
    Public Sub SetUseIntegerLabels(ByVal value As Boolean)
        useIntegerLabels = value
    End Sub
    Public Sub SetIntegerThreshold(ByVal value As Integer)
        integerThreshold = value
    End Sub
    Public Sub SetLabelBrush(ByVal value As Brush)
        labelBrush = value
    End Sub
    Public Sub SetLabelTopGap(ByVal value As Integer)
        labelTopGap = value
    End Sub
    Public Sub SetYLabelGap(ByVal value As Integer)
        yLabelGap = value
    End Sub
    ''' <summary>
    ''' The array must already be a Double(); DirectCast does not convert. Because this method has
    ''' no error trap, an InvalidCastException reaches the caller. The reference itself is kept, so
    ''' when no bucketing happens ScaleValues shifts and scales the caller's own array in place.
    ''' </summary>
    Public Sub SetValues(ByVal value As Array)
        values = DirectCast(value, Double())
    End Sub
    ''' <summary>
    ''' Needs at least as many entries as values, since ScaleValues and DrawXAxis index both arrays
    ''' at the same positions.
    ''' </summary>
    Public Sub SetCategories(ByVal value As Array)
        categories = DirectCast(value, String())
    End Sub
    ''' <summary>
    ''' The label is picked here, so call SetMaxModeLabel, SetMinModeLabel, SetMeanModeLabel or
    ''' SetDefaultModeLabel before this. ScaleValues treats 1 as maximum, 2 as minimum, 4 as the
    ''' sample at each bucket boundary, and any other value as the average.
    ''' </summary>
    Public Sub SetAggregationMode(ByVal value As Integer)
        aggregationMode = value
        Select Case value
            Case 1
                modeLabel = maxModeLabel
            Case 2
                modeLabel = minModeLabel
            Case 3
                modeLabel = meanModeLabel
            Case Else
                modeLabel = defaultModeLabel
        End Select
    End Sub
    ''' <summary>
    ''' ScaleValues builds gridDivisions + 1 labels, and DrawYAxis draws one tick step per division.
    ''' </summary>
    Public Sub SetGridDivisions(ByVal value As Integer)
        gridDivisions = value
    End Sub
    Public Sub SetShowYLabels(ByVal value As Boolean)
        showYLabels = value
    End Sub
    Public Sub SetTickLabelMargin(ByVal value As Integer)
        tickLabelMargin = value
    End Sub
    Public Sub SetMinSpacing(ByVal value As Integer)
        minSpacing = value
    End Sub
    Public Sub SetTitle(ByVal value As String)
        title = value
    End Sub
    Public Sub SetTitleFont(ByVal value As Font)
        titleFont = value
    End Sub
    Public Sub SetTitleBrush(ByVal value As Brush)
        titleBrush = value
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
    Public Sub SetTitleSlant(ByVal value As Integer)
        titleSlant = value
    End Sub
    Public Sub SetShowTitleShadow(ByVal value As Boolean)
        showTitleShadow = value
    End Sub
    Public Sub SetTitleShadowOffsetY(ByVal value As Integer)
        titleShadowOffsetY = value
    End Sub
    Public Sub SetTitleShadowOffsetX(ByVal value As Integer)
        titleShadowOffsetX = value
    End Sub
    Public Sub SetTitleShadowPen(ByVal value As Pen)
        titleShadowPen = value
    End Sub
    Public Sub SetTitleShadowBrush(ByVal value As Brush)
        titleShadowBrush = value
    End Sub
    Public Sub SetMaxModeLabel(ByVal value As String)
        maxModeLabel = value
    End Sub
    Public Sub SetMinModeLabel(ByVal value As String)
        minModeLabel = value
    End Sub
    Public Sub SetMeanModeLabel(ByVal value As String)
        meanModeLabel = value
    End Sub
    Public Sub SetDefaultModeLabel(ByVal value As String)
        defaultModeLabel = value
    End Sub
    Public Sub SetLabelFont(ByVal value As Font)
        labelFont = value
    End Sub
    Public Sub SetLabelTextBrush(ByVal value As Brush)
        labelTextBrush = value
    End Sub
    Public Sub SetShowLabelBox(ByVal value As Boolean)
        showLabelBox = value
    End Sub
    Public Sub SetLabelBoxPaddingY(ByVal value As Integer)
        labelBoxPaddingY = value
    End Sub
    Public Sub SetLabelBoxPaddingX(ByVal value As Integer)
        labelBoxPaddingX = value
    End Sub
    Public Sub SetLabelBoxPen(ByVal value As Pen)
        labelBoxPen = value
    End Sub
    Public Sub SetLabelBoxBrush(ByVal value As Brush)
        labelBoxBrush = value
    End Sub
    Public Sub SetLabelSlant(ByVal value As Integer)
        labelSlant = value
    End Sub
    Public Sub SetShowLabelShadow(ByVal value As Boolean)
        showLabelShadow = value
    End Sub
    Public Sub SetLabelShadowOffsetY(ByVal value As Integer)
        labelShadowOffsetY = value
    End Sub
    Public Sub SetLabelShadowOffsetX(ByVal value As Integer)
        labelShadowOffsetX = value
    End Sub
    Public Sub SetLabelShadowPen(ByVal value As Pen)
        labelShadowPen = value
    End Sub
    Public Sub SetLabelShadowBrush(ByVal value As Brush)
        labelShadowBrush = value
    End Sub
    Public Sub SetSubtitle(ByVal value As String)
        subtitle = value
    End Sub
    Public Sub SetSubtitleFont(ByVal value As Font)
        subtitleFont = value
    End Sub
    Public Sub SetSubtitleBrush(ByVal value As Brush)
        subtitleBrush = value
    End Sub
    Public Sub SetSubtitleOffsetX(ByVal value As Integer)
        subtitleOffsetX = value
    End Sub
    Public Sub SetSubtitleOffsetY(ByVal value As Integer)
        subtitleOffsetY = value
    End Sub
    Public Sub SetFootnote(ByVal value As String)
        footnote = value
    End Sub
    Public Sub SetFootnoteFont(ByVal value As Font)
        footnoteFont = value
    End Sub
    Public Sub SetFootnoteBrush(ByVal value As Brush)
        footnoteBrush = value
    End Sub
    Public Sub SetFootnoteOffsetX(ByVal value As Integer)
        footnoteOffsetX = value
    End Sub
    Public Sub SetFootnoteOffsetY(ByVal value As Integer)
        footnoteOffsetY = value
    End Sub
#End Region

#Region "Background Analysis Charting (BAC) Code"
    ''' <summary>
    ''' The call order matters. Geometry must exist before ScaleValues, which reads plotWidth and
    ''' plotHeight. DrawFrame creates the Bitmap and Graphics every later step draws on. BuildCurve
    ''' must come before DrawCurve, and DrawCurve disposes the Graphics, so it comes last. A second
    ''' call starts from the already rescaled values unless SetValues is called again.
    ''' </summary>
    Friend Sub ComputeLayout()
        On Error Resume Next
        axisLeft = leftMargin
        ' The front axis plane sits depth left of and below the back plot plane, which gives
        ' the depth effect. With a 600×400 image and default margins, axisLeft is 70, plotLeft 95,
        ' plotRight 570, backRight 545, plotTop 30, axisTop 55, plotBottom 335 and axisBottom 360.
        plotLeft = leftMargin + depth
        plotRight = imageWidth - rightMargin
        backRight = imageWidth - rightMargin - depth
        plotTop = topMargin
        axisBottom = imageHeight - bottomMargin
        plotBottom = axisBottom - depth
        axisTop = plotTop + depth
        ' In the 600×400 example plotWidth is 475 and plotHeight 305. The front axis from axisTop
        ' to axisBottom is also 305 tall, so labels on it line up with the curve on the back wall.
        plotWidth = plotRight - plotLeft
        plotHeight = plotBottom - plotTop
        ' Runs before any drawing because the axes, zero line and curve all read the labels, steps
        ' and pixel values it produces.
        ScaleValues()
        DrawFrame(imageWidth, imageHeight)
        DrawCaptions()
        DrawYAxis()
        DrawXAxis()
        DrawZeroLine()
        BuildCurve()
        DrawCurve()
    End Sub

    Private Function ScaleValues() As Boolean
        On Error Resume Next
        labelCount = CInt(Math.Floor((plotWidth - 1) / minSpacing))
        ' With 11 values the points spread over the full width: xStep = 475 / 10 = 47.5. With more
        ' values than slots, xStep = 475 / 118 ≈ 4.03, and the data are bucketed below.
        If values.Count() <= labelCount Then
            xStep = plotWidth / (values.Count() - 1)
        Else
            xStep = plotWidth / labelCount
        End If
        Dim stepSize As Double
        Dim newCategories As String()
        Dim newValues As Double()
        Dim padFraction As Double
        Dim range As ValueRange
        Dim labelValue As Double
        Dim span, padding As Double
        Dim newIndex, sampleCount, bucket, lastBucket As Integer
        Dim ratio, sum, bucketMax, bucketMin As Double
        Dim i, j, k, m As Integer
        ' With exactly labelCount samples the ratio is 1, so each sample closes its own bucket and
        ' the data pass through unchanged.
        If values.Length >= labelCount Then
            ratio = labelCount / values.Length
            newValues = New Double(labelCount - 1) {}
            newCategories = New String(labelCount - 1) {}
            bucketMax = -999999999999999
            bucketMin = 999999999999999
            ' Since ratio is at most 1, bucket rises by at most one per sample. With ratio 0.5: i
            ' = 1 gives bucket 0, equal to lastBucket, so sample 0 stays open. At i = 2, bucket is
            ' 1, so slot 0 closes holding samples 0 and 1.
            For i = 1 To values.Length
                ' ratio scales sample positions down to output slots. With 236 values and 118
                ' slots the ratio is 0.5, so the bucket number advances every second sample.
                ' bucket is the number of the next sample's bucket.
                bucket = CInt(Math.Floor(ratio * i))
                ' Mode 1 keeps a running maximum and mode 2 a running minimum. Every other mode, 4
                ' included, adds to sum and sampleCount, though mode 4's close never reads them.
                Select Case aggregationMode
                    Case 1
                        If values(i - 1) > bucketMax Then
                            bucketMax = values(i - 1)
                        End If
                    Case 2
                        If values(i - 1) < bucketMin Then
                            bucketMin = values(i - 1)
                        End If
                    Case Else
                        sampleCount += 1
                        sum += values(i - 1)
                End Select
                ' A bucket closes after its last sample is added: when the next sample's bucket
                ' number differs, or on the last sample.
                If Not (bucket = lastBucket) Or i = values.Length Then
                    Select Case aggregationMode
                        Case 1
                            newValues(newIndex) = bucketMax
                            bucketMax = -999999999999999
                        Case 2
                            newValues(newIndex) = bucketMin
                            bucketMin = 999999999999999
                        ' Mode 4 accumulates nothing and takes the sample at which the bucket
                        ' closes, its last.
                        Case 4
                            newValues(newIndex) = values(i - 1)
                        Case Else
                            ' sampleCount is at least 1 here, because the closing sample was just
                            ' counted in the first Select.
                            newValues(newIndex) = sum / sampleCount
                            sampleCount = 0
                            sum = 0
                    End Select
                    ' Each slot takes the category of the sample that closed it, the last one in
                    ' its bucket.
                    newCategories(newIndex) = categories(i - 1)
                    newIndex += 1
                    lastBucket = bucket
                End If
            Next
            ' From here values holds labelCount entries; the caller's arrays are left as they
            ' were.
            values = newValues
            categories = newCategories
        End If
        range = New ValueRange(values)
        maxValue = range.Maximum()
        minValue = range.Minimum()
        ' percentPadding is a percent: 10 gives padFraction 0.1, so data from 0 to 100 get a
        ' padding of 10.
        padFraction = percentPadding / 100
        padding = (maxValue - minValue) * padFraction
        ' Continuing that example, the labelled range is -10 to 110, so stepSize is 120 / 10 = 12
        ' and the labels read -10, 2, 14 … 110.
        stepSize = (maxValue + padding - (minValue - padding)) / gridDivisions
        yLabels = New String(gridDivisions) {}
        For j = 0 To gridDivisions
            ' Rounding happens before formatting, away from zero at midpoints, so 0.125 becomes
            ' 0.13 with two places rather than 0.12.
            labelValue = Math.Round(minValue - padding + j * stepSize, decimalPlaces, MidpointRounding.AwayFromZero)
            If useIntegerLabels Then
                If maxValue - minValue >= integerThreshold Then
                    ' TriState.True turns on digit grouping, so large labels get the current
                    ' culture's thousands separator.
                    yLabels(j) = FormatNumber(labelValue, 0, TriState.True)
                Else
                    yLabels(j) = FormatNumber(labelValue, decimalPlaces, TriState.True)
                End If
            Else
                yLabels(j) = FormatNumber(labelValue, decimalPlaces, TriState.True)
            End If
        Next
        ' Shifts the data so the smallest value becomes padding, as the lowest label is min -
        ' padding. DrawZeroLine uses this offset to find where 0 falls.
        valueOffset = padding - minValue
        ' With data 0 to 100 and padding 10, the offset is 10 and the data become 10 to 110. The
        ' bounds read next come from these shifted values.
        For k = 0 To values.Count() - 1
            values(k) = values(k) + valueOffset
        Next
        range = New ValueRange(values)
        maxValue = range.Maximum()
        minValue = range.Minimum()
        span = maxValue - minValue
        ' All-equal values give a span of 0. A scale of 1 avoids dividing by it. The plot height
        ' covers the labels' range, span plus padding above and below.
        If span <> 0 Then
            ' In that example span is 100 and the divisor 120, so valueScale is 305 / 120 ≈ 2.54
            ' pixels per unit.
            valueScale = plotHeight / (span + padding * 2)
        Else
            valueScale = 1
        End If
        ' Maps the shifted values into pixels. With data 0 to 100, 10 % padding and plotHeight
        ' 305, value 0 becomes 25.4 px and value 100 becomes 279.6 px, where labels 0 and 100 fall.
        For m = 0 To values.Length - 1
            values(m) = values(m) * valueScale
        Next
        ' Rounded to whole pixels: 305 / 10 = 30.5 becomes 30 under CInt's round-half-to-even, so
        ' ten steps cover 300 of the 305 pixels.
        gridStep = CInt(plotHeight / gridDivisions)
        ' Starts at the rounded even spacing, then shrinks by 1 % until the whole-pixel spacing
        ' times the count falls below plotWidth, and never drops below minSpacing. With 118
        ' points, CInt(475 / 117) = 4, and 4 × 118 = 472 is already under 475.
        pointSpacing = CInt(plotWidth / (values.Length - 1))
        Do While CInt(pointSpacing) * values.Length >= plotWidth
            pointSpacing *= 0.99
        Loop
        If pointSpacing < minSpacing Then
            pointSpacing = minSpacing
        End If
    End Function

    ''' <summary>
    ''' Makes a new Bitmap and Graphics on every render. Later fills paint over earlier ones, so the
    ''' background goes first. The border rectangle is one pixel smaller than the image so its right
    ''' and bottom edges stay inside it.
    ''' </summary>
    Private Function DrawFrame(ByVal width As Integer, ByVal height As Integer) As Boolean
        On Error Resume Next
        chartBitmap = New Bitmap(width, height)
        chartGraphics = Graphics.FromImage(chartBitmap)
        Dim bottomFace, leftFace As Point()
        Dim area As Rectangle = New Rectangle(0, 0, width - 1, height - 1)
        chartGraphics.FillRectangle(backgroundBrush, area)
        chartGraphics.DrawRectangle(borderPen, area)
        area = New Rectangle(plotLeft, plotTop, plotWidth, plotHeight)
        chartGraphics.FillRectangle(plotBrush, area)
        chartGraphics.DrawRectangle(axisPen, area)
        ' The side wall joins the front axis edge to the back wall's left edge; in the 600×400
        ' example its corners are (70,360), (70,55), (95,30) and (95,335).
        leftFace = New Point() {New Point(axisLeft, axisBottom), New Point(axisLeft, axisTop), New Point(plotLeft, plotTop), New Point(plotLeft, plotBottom)}
        chartGraphics.FillPolygon(sideWallBrush, leftFace)
        chartGraphics.DrawPolygon(axisPen, leftFace)
        ' The floor joins the front bottom edge, from axisLeft to backRight, to the back wall's
        ' bottom edge, from plotLeft to plotRight. In the example its corners are (70,360),
        ' (95,335), (570,335) and (545,360).
        bottomFace = New Point() {New Point(axisLeft, axisBottom), New Point(plotLeft, plotBottom), New Point(plotRight, plotBottom), New Point(backRight, axisBottom)}
        chartGraphics.FillPolygon(floorBrush, bottomFace)
        chartGraphics.DrawPolygon(axisPen, bottomFace)
    End Function

    ''' <summary>
    ''' Draws the title, mode label, subtitle and footnote; it relies on DrawFrame having created
    ''' chartGraphics.
    ''' </summary>
    Private Function DrawCaptions() As Boolean
        On Error Resume Next
        Dim footX, footY, subX, subY As Integer
        Dim titleX, titleY, boxLeft, boxTop, boxRight, boxBottom As Integer
        Dim titleBox, titleShadow As Point()
        Dim labelX, labelY, labelLeft, labelTop, labelRight, labelBottom As Integer
        Dim labelBox, labelShadow As Point()
        Dim textSize As SizeF
        Dim labelBase As Double
        If title <> String.Empty Then
            textSize = chartGraphics.MeasureString(title, titleFont)
            ' Centred over the back wall horizontally and within the top margin vertically: with
            ' plotTop 30 and text 18 pixels high, titleY is 15 - 9 = 6.
            titleX = CInt(plotLeft + (plotRight - plotLeft) * 0.5 - textSize.Width * 0.5)
            titleY = CInt(plotTop * 0.5 - textSize.Height * 0.5)
            If showTitleBox Then
                boxLeft = titleX - titleBoxPaddingX
                boxRight = CInt(titleX + textSize.Width + titleBoxPaddingX)
                boxTop = titleY - titleBoxPaddingY
                boxBottom = CInt(titleY + textSize.Height + titleBoxPaddingY)
                ' The shadow is drawn before the box, so the box covers all of it but the offset
                ' edge.
                If showTitleShadow Then
                    titleShadow = New Point() {New Point(boxLeft + titleShadowOffsetX, boxTop + titleShadowOffsetY), New Point(boxRight + titleShadowOffsetX + titleSlant, boxTop + titleShadowOffsetY), New Point(boxRight + titleShadowOffsetX, boxBottom + titleShadowOffsetY), New Point(boxLeft + titleShadowOffsetX - titleSlant, boxBottom + titleShadowOffsetY)}
                    chartGraphics.FillPolygon(titleShadowBrush, titleShadow)
                    chartGraphics.DrawPolygon(titleShadowPen, titleShadow)
                End If
                ' The top edge is shifted right and the bottom-left corner left by titleSlant,
                ' giving a slanted box.
                titleBox = New Point() {New Point(boxLeft, boxTop), New Point(boxRight + titleSlant, boxTop), New Point(boxRight, boxBottom), New Point(boxLeft - titleSlant, boxBottom)}
                chartGraphics.FillPolygon(titleBoxBrush, titleBox)
                chartGraphics.DrawPolygon(titleBoxPen, titleBox)
            End If
            chartGraphics.DrawString(title, titleFont, titleBrush, titleX, titleY)
        End If
        ' VB string comparison treats Nothing as empty. The label is skipped until
        ' SetAggregationMode has run, and mode 2 shows nothing unless SetMinModeLabel was called.
        If modeLabel <> String.Empty Then
            textSize = chartGraphics.MeasureString(modeLabel, labelFont)
            labelX = CInt(plotLeft + (plotRight - plotLeft) * 0.5 - textSize.Width * 0.5)
            ' labelBase is the midpoint between the image bottom and the bottom of the category
            ' label row, found as axisBottom plus one axis-font line plus both gaps. The label's
            ' bottom edge sits on it. With height 400, axisBottom 360 and a 13-pixel line, the row
            ' ends at 387 and labelBase is 393.5.
            labelBase = imageHeight - (imageHeight - (axisBottom + chartGraphics.MeasureString(StringLookup.GetString(1323641289), axisFont).Height + labelTopGap + axisLabelGap)) * 0.5
            labelY = CInt(labelBase - textSize.Height)
            If showLabelBox Then
                labelLeft = labelX - labelBoxPaddingX
                labelRight = CInt(labelX + textSize.Width + labelBoxPaddingX)
                labelTop = labelY - labelBoxPaddingY
                labelBottom = CInt(labelY + textSize.Height + labelBoxPaddingY)
                If showLabelShadow Then
                    labelShadow = New Point() {New Point(labelLeft + labelShadowOffsetX, labelTop + labelShadowOffsetY), New Point(labelRight + labelShadowOffsetX + labelSlant, labelTop + labelShadowOffsetY), New Point(labelRight + labelShadowOffsetX, labelBottom + labelShadowOffsetY), New Point(labelLeft + labelShadowOffsetX - labelSlant, labelBottom + labelShadowOffsetY)}
                    chartGraphics.FillPolygon(labelShadowBrush, labelShadow)
                    chartGraphics.DrawPolygon(labelShadowPen, labelShadow)
                End If
                labelBox = New Point() {New Point(labelLeft, labelTop), New Point(labelRight + labelSlant, labelTop), New Point(labelRight, labelBottom), New Point(labelLeft - labelSlant, labelBottom)}
                chartGraphics.FillPolygon(labelBoxBrush, labelBox)
                chartGraphics.DrawPolygon(labelBoxPen, labelBox)
            End If
            chartGraphics.DrawString(modeLabel, labelFont, labelTextBrush, labelX, labelY)
        End If
        textSize = chartGraphics.MeasureString(subtitle, subtitleFont)
        ' Right-aligned subtitleOffsetX pixels left of the front axis, with its bottom
        ' subtitleOffsetY pixels above axisTop; it is measured and drawn even when empty.
        subX = CInt(axisLeft - subtitleOffsetX - textSize.Width)
        subY = CInt(axisTop - subtitleOffsetY - textSize.Height)
        chartGraphics.DrawString(subtitle, subtitleFont, subtitleBrush, subX, subY)
        footX = backRight + footnoteOffsetX
        textSize = chartGraphics.MeasureString(footnote, footnoteFont)
        ' plotBottom + depth equals axisBottom, so the footnote is centred near the category
        ' label row, starting past the front floor's right corner.
        footY = CInt(plotBottom + depth + axisLabelGap + labelTopGap + footnoteOffsetY - textSize.Height * 0.5)
        chartGraphics.DrawString(footnote, footnoteFont, footnoteBrush, footX, footY)
    End Function

    ''' <summary>
    ''' Labels and ticks sit on the front axis, climbing from axisBottom by gridStep. yLabels(0),
    ''' the lowest value, goes at axisBottom and yLabels(i) i steps above it. With axisBottom 360
    ''' and gridStep 30, the ticks fall at 330, 300 … 60.
    ''' </summary>
    Private Function DrawYAxis() As Boolean
        On Error Resume Next
        Dim tickEnd As Point
        Dim tickStart As Point = New Point(axisLeft - tickMarkLength, axisBottom)
        tickEnd = New Point(axisLeft, axisBottom)
        Dim i As Integer
        Dim textSize, firstSize As SizeF
        If showYLabels Then
            textSize = chartGraphics.MeasureString(yLabels(0), axisFont)
            firstSize = chartGraphics.MeasureString(yLabels(0), axisFont)
            ' Labels are right-aligned yLabelGap pixels left of the axis and centred on their tick
            ' using yLabels(0)'s height, so they all share one vertical offset.
            chartGraphics.DrawString(yLabels(0), axisFont, labelBrush, axisLeft - yLabelGap - textSize.Width, tickStart.Y - CSng(firstSize.Height * 0.5))
            chartGraphics.DrawLine(axisPen, tickStart, tickEnd)
        End If
        tickStart = New Point(axisLeft - tickMarkLength, axisBottom - gridStep)
        tickEnd = New Point(axisLeft, axisBottom - gridStep)
        For i = 1 To gridDivisions
            ' Ticks are drawn only strictly between axisTop and axisBottom; the bottom tick was
            ' already drawn before the loop.
            If tickStart.Y > axisTop And tickStart.Y < axisBottom Then
                chartGraphics.DrawLine(axisPen, tickStart, tickEnd)
            End If
            If tickStart.Y - 1 > axisTop And tickStart.Y - 1 < axisBottom Then
                ' A slanted depth line runs from the front tick up to the back wall, depth
                ' higher.
                chartGraphics.DrawLine(tickPen, New Point(tickEnd.X + 1, tickEnd.Y - 1), New Point(plotLeft - 1, tickStart.Y - depth + 1))
            End If
            If showGrid Then
                ' The lower limit here is plotBottom, so a tick within depth pixels above
                ' axisBottom gets no grid line.
                If tickStart.Y > axisTop And tickStart.Y < plotBottom Then
                    ' The back wall is raised by depth, so its grid line sits that far above
                    ' the front tick.
                    chartGraphics.DrawLine(horizontalGridPen, plotLeft + 1, tickEnd.Y - depth, plotRight - 1, tickEnd.Y - depth)
                End If
            End If
            firstSize = chartGraphics.MeasureString(yLabels(0), axisFont)
            ' A label is drawn while its lower half still reaches below axisTop, so the top label
            ' at 60 is drawn even though it extends above 55.
            If showYLabels And tickStart.Y + firstSize.Height * 0.5 > axisTop Then
                textSize = chartGraphics.MeasureString(yLabels(i), axisFont)
                firstSize = chartGraphics.MeasureString(yLabels(0), axisFont)
                chartGraphics.DrawString(yLabels(i), axisFont, labelBrush, axisLeft - yLabelGap - textSize.Width, tickStart.Y - CSng(firstSize.Height * 0.5))
            End If
            tickStart.Y = tickStart.Y - gridStep
            tickEnd.Y = tickEnd.Y - gridStep
        Next
    End Function

    ''' <summary>
    ''' Category labels are centred at axisLeft + i × xStep under the front axis. A label is skipped
    ''' if it would start before nextFreeX, the end of the last drawn label plus minSpacing. With
    ''' 30-pixel labels and xStep 4.03, the next drawn label must start 34 pixels on, so about every
    ''' ninth category is labelled. Ticks, depth lines and vertical grid lines appear only for
    ''' labelled categories.
    ''' </summary>
    Private Function DrawXAxis() As Boolean
        On Error Resume Next
        Dim labelX As Integer
        Dim tickX As Integer = 0
        Dim nextFreeX As Double = 0
        Dim labelWidth, position As Double
        Dim i As Integer
        Dim textSize As SizeF = chartGraphics.MeasureString(categories(0), axisFont)
        ' Starts 5 pixels left of where category 0's label would begin, so that first label passes
        ' the overlap test.
        nextFreeX = axisLeft - textSize.Width * 0.5 - 5
        For i = 0 To values.Count() - 1
            position = axisLeft + i * xStep
            textSize = chartGraphics.MeasureString(categories(i), axisFont)
            labelWidth = textSize.Width
            labelX = CInt(position - labelWidth * 0.5)
            If labelX >= nextFreeX Then
                chartGraphics.DrawString(categories(i), axisFont, labelBrush, labelX, axisBottom + labelTopGap)
                nextFreeX = labelX + labelWidth + minSpacing
                tickX = CInt(position)
                chartGraphics.DrawLine(axisPen, tickX + 1, axisBottom, tickX + 1, axisBottom + axisLabelGap)
                ' A depth line runs from the front tick to the back floor edge. The vertical grid
                ' then sits depth to the right on the back wall.
                chartGraphics.DrawLine(gridPen, tickX + 2, axisBottom - 1, tickX + depth, plotBottom + 1)
                If showVerticalGrid Then
                    tickX += depth
                    ' The line runs up the back wall from just above its bottom edge, since
                    ' axisBottom - depth equals plotBottom, to just below plotTop.
                    chartGraphics.DrawLine(verticalGridPen, tickX + 1, axisBottom - depth - 1, tickX + 1, plotTop + 1)
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Zero lies valueOffset units above the lowest label, so its row is plotBottom minus
    ''' valueOffset × valueScale. With data -50 to 50 and no padding, the offset is 50, the scale
    ''' 3.05, and the line lands at CInt(335 - 152.5 + 1) = 184.
    ''' </summary>
    Private Function DrawZeroLine() As Boolean
        On Error Resume Next
        ' The line appears only when data go below zero: the offset then exceeds the padding, which
        ' is the smallest shifted value.
        If showZeroLine And valueOffset > minValue Then
            chartGraphics.DrawLine(zeroLinePen, plotLeft + 1, CInt(plotBottom - valueOffset * valueScale + 1), plotRight - 1, CInt(plotBottom - valueOffset * valueScale + 1))
        End If
    End Function

    ''' <summary>
    ''' Builds the curve as straight segments between consecutive values, starting at plotLeft and
    ''' advancing xStep each time. Each y is the pixel height minus plotTop, which DrawCurve's flip
    ''' turns into plotBottom minus the height.
    ''' </summary>
    Private Function BuildCurve() As Boolean
        On Error Resume Next
        Dim x2 As Integer
        Dim x1 As Integer = plotLeft
        x2 = x1
        Dim y2 As Integer
        Dim y1 As Integer = CInt(values(0) - plotTop)
        y2 = CInt(values(0) - plotTop)
        If curvePath IsNot Nothing Then curvePath.Dispose()
        curvePath = New GraphicsPath()
        Dim i As Integer
        For i = 1 To UBound(values, 1)
            x1 = x2
            ' Each x is rounded from the previous rounded x, so the error adds up. With xStep 4.03
            ' every step adds exactly 4, and 117 steps reach 468 of 475 pixels. The clamp keeps a
            ' step from passing plotRight.
            x2 = CInt(x1 + xStep)
            If x2 > plotRight Then
                x2 = plotRight
            End If
            y1 = y2
            y2 = CInt(values(i) - plotTop)
            ' A marker circle of pointRadius goes at the start of each segment; the final point
            ' gets its own after the loop.
            If showPoints Then
                curvePath.AddEllipse(x1 - pointRadius, y1 - pointRadius, pointRadius * 2, pointRadius * 2)
            End If
            curvePath.AddLine(x1, y1, x2, y2)
        Next
        If showPoints Then
            curvePath.AddEllipse(x2 - pointRadius, y2 - pointRadius, pointRadius * 2, pointRadius * 2)
        End If
    End Function

    Private Function DrawCurve() As Boolean
        On Error Resume Next
        ' Rotating 180°, mirroring x back and then shifting by plotHeight maps a point (x, y) to
        ' (x, plotHeight - y). For a height of 25.4, BuildCurve stores CInt(25.4 - 30) = -5, and
        ' the point is drawn at 305 + 5 = 310, which is plotBottom minus 25.
        chartGraphics.RotateTransform(180.0F)
        chartGraphics.ScaleTransform(-1.0F, 1.0F)
        chartGraphics.TranslateTransform(0.0F, plotHeight, MatrixOrder.Append)
        chartGraphics.DrawPath(curvePen, curvePath)
        ' Restores normal coordinates before the border is redrawn.
        chartGraphics.ResetTransform()
        ' With no padding, the lowest and highest values land on plotBottom and plotTop, the
        ' border lines themselves, so the border is drawn again over the curve.
        If percentPadding = 0 Then
            Dim area As Rectangle = New Rectangle(plotLeft, plotTop, plotWidth, plotHeight)
            chartGraphics.DrawRectangle(axisPen, area)
        End If
        ' Ends drawing on this render's Bitmap. The field keeps the disposed object until the next
        ' DrawFrame replaces it.
        chartGraphics.Dispose()
    End Function
#End Region

End Class
