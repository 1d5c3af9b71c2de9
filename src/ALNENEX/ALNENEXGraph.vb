' Plots up to eight data series in an inner panel (ViewPanel) and draws titles, axis ticks, labels
' and a border around it on the control itself. Public fields hold layout, range and styling
' settings, and applyChanges turns them into fonts, brushes, pens and formats, pushes xStep into
' each ALNENEXGraphLine, rebuilds the grid paths and line data, and repaints. Resizing lays the
' panel out from the margins and reruns updateGrid and updateData. Data enters through appendData,
' which hands the newest point to each enabled line and, once any of them reports scrolling, moves
' the x window with scrollTo. The control's Paint draws titles and axes, while the panel's Paint
' draws the grid paths and then each enabled line.
Imports System.Drawing.Drawing2D

Public Class ALNENEXGraph
    Public Delegate Sub EditControlEventHandler(ByVal sender As Control)
    ''' <summary>
    ''' Stays False until the constructor finishes, so the applyChanges call inside New builds
    ''' fonts, pens and grid but updateData skips the per-line rebuild.
    ''' </summary>
    Private ready As Boolean = False
    ''' <summary>
    ''' Raised by vp_MouseClick on a right click, with the panel passed as the sender.
    ''' </summary>
    Public Event EditControl As EditControlEventHandler
    Public viewPen As Pen = New Pen(Color.Green, 2)
    ''' <summary>
    ''' The plot rectangle in control pixels, recomputed on every resize; its fields stay 0 until
    ''' the first resize that reaches ALNENEXGraph_Resize.
    ''' </summary>
    Public viewLeft As Single
    Public viewTop As Single
    Public viewWidth As Single
    Public viewHeight As Single
    ''' <summary>
    ''' viewBottom and viewRight are derived from the public fields on resize; viewBottom places the
    ''' x-axis ticks and the x title.
    ''' </summary>
    Private viewBottom As Single
    Private viewRight As Single
    Public leftMargin As Single = 75
    Public rightMargin As Single = 25
    Public topMargin As Single = 50
    Public bottomMargin As Single = 50
    Private xOrigin As Single = 0
    Public xMinRange As Single = 0
    Public xMaxRange As Single = 60
    ''' <summary>
    ''' Computed once from the initializers above, giving 60; afterwards only setXLimits, setXRange,
    ''' setLimits, resetRange and appendData refresh it, and updateGrid and paintAxis divide by it.
    ''' </summary>
    Public xRange As Single = xMaxRange - xMinRange
    Public xStep As Single = 0.1
    Private xScale As Single = 1
    Private yOrigin As Single = 0
    Public xAxisTextFormatAsTime As Boolean = True
    ''' <summary>
    ''' Copied to the lines only through setScrollFactor; the constructor does not push it.
    ''' </summary>
    Private xScrollFactor As Single = 75
    Private yStep As Single = 0.01
    Private yScale As Single = 1
    Public yMinRange As Single = -0.1
    Public yMaxRange As Single = 0.1
    Public Const MAX_LINES As Integer = 8
    ''' <summary>
    ''' The loops below walk all MAX_LINES slots and test each line's enabled flag, so which series
    ''' draw and receive data depends on those flags, not on this count.
    ''' </summary>
    Public lineCount As Integer = 1
    ''' <summary>
    ''' Fixed at eight slots; the constructor fills every one so no loop meets a null entry.
    ''' </summary>
    Public lines(MAX_LINES - 1) As ALNENEXGraphLine
    ''' <summary>
    ''' Six grid paths, major, minor and solid zero for each direction, are rebuilt by updateGrid
    ''' and stroked by vp_Paint with gridPenMajor, gridPenMinor and gridPenSolid.
    ''' </summary>
    Private gridPathHorzMajor As GraphicsPath = New GraphicsPath()
    Private gridPathHorzMinor As GraphicsPath = New GraphicsPath()
    Private gridPathHorzSolid As GraphicsPath = New GraphicsPath()
    Private gridPathVertMajor As GraphicsPath = New GraphicsPath()
    Private gridPathVertMinor As GraphicsPath = New GraphicsPath()
    Private gridPathVertSolid As GraphicsPath = New GraphicsPath()

    ' x-axis Options
    Public tickColor As Color = Color.Green
    ''' <summary>
    ''' Created by applyChanges, which also releases the previous pen; the tick and axis fonts and
    ''' brushes below follow the same pattern.
    ''' </summary>
    Public tickPen As Pen
    Public tickLengthMajor As Integer = 8
    Public tickLengthMinor As Integer = 4
    Public xAxisFontName As String = "Arial"
    Public xAxisFontSizeMajor As Integer = 9
    Public xAxisFontSizeMinor As Integer = 6
    Public xAxisEnabled As Boolean = True
    Public xAxisMinorEnabled As Boolean = False
    ''' <summary>
    ''' A whole-number tick is labelled only once at least this many x units have passed since the
    ''' last major label.
    ''' </summary>
    Public xAxisTextMajorInterval As Single = 60 'sec
    ''' <summary>
    ''' A minor tick is labelled when strictly more than this many x units have passed since the
    ''' last label of either kind; with 0 every minor tick qualifies.
    ''' </summary>
    Public xAxisTextMinorInterval As Single = 0 ' sec
    Public xAxisTickResolution As Single = 1 ' sec
    Public xAxisDigits As Integer = 0
    ''' <summary>
    ''' applyChanges overwrites this with 10 ^ (xAxisDigits - 1) converted to Integer; with
    ''' xAxisDigits 0 that is 0.1, which rounds to 0.
    ''' </summary>
    Public xAxisScaleMajor As Integer = 0 ' bigger step text labels
    Public xAxisFontMajor As Font
    Public xAxisFontMinor As Font
    Public xAxisBrush As Brush
    Public xAxisFormat As StringFormat
    Public xAxisGapMarker As Boolean = False
    Public xAxisGapLimit As Single = 0.0
    Public xAxisGapDash As DashStyle = DashStyle.Dash

    ' y-axis options
    Public yAxisFontName As String = "Arial"
    Public yAxisFontSizeMajor As Integer = 9
    Public yAxisFontSizeMinor As Integer = 6
    Public yAxisEnabled As Boolean = True
    Public yAxisMinorEnabled As Boolean = False
    ''' <summary>
    ''' When 0, applyChanges sets it to yAxisTickResolution; paintAxis multiplies it by the tick
    ''' step to get the label step, so the defaults label every 1 × 1 = 1 unit.
    ''' </summary>
    Public yAxisTextResolution As Single = 0
    Public yAxisTickResolution As Single = 1
    Public yAxisDigits As Integer = 1
    ''' <summary>
    ''' Like yAxisTextResolution, a 0 here is replaced by the tick resolution on the next
    ''' applyChanges call.
    ''' </summary>
    Public yAxisScaleMajor As Single = 0
    Public yAxisFontMajor As Font
    Public yAxisFontMinor As Font
    Public yAxisBrush As Brush
    Public yAxisFormat As StringFormat

    ' horizontal base line for background
    Public gridLineStyle As DashStyle = Drawing2D.DashStyle.Dot
    Public gridLineColorMajor As Color = Color.DarkGreen
    Public gridLineColorMinor As Color = Color.DarkGreen
    Public gridLineColorSolid As Color = Color.Green
    Public gridPenMajor As Pen
    Public gridPenMinor As Pen
    Public gridPenSolid As Pen
    ''' <summary>
    ''' Dash and gap lengths are in multiples of the pen width, so the 0.5-pixel minor pen draws its
    ''' pattern at half the length.
    ''' </summary>
    Public gridPatternMajor() As Single = {4, 3}
    Public gridPatternMinor() As Single = {2, 3}

    ' Grid update options
    Public xGridEnable As Boolean = True
    ''' <summary>
    ''' Spacing of the vertical grid lines in x units; the grid loop advances by this step, so it
    ''' must be positive.
    ''' </summary>
    Public xGridResolution As Single = 10
    Public xGridOffset As Single = 0
    ''' <summary>
    ''' When True, a grid line within 1% of the resolution from zero goes to the solid path and is
    ''' drawn with the thicker solid pen.
    ''' </summary>
    Public xGridSolidZero As Boolean = True
    Public yGridEnable As Boolean = True
    Public yGridResolution As Single = 0.2
    Public yGridOffset As Single = 0
    Public yGridSolidZero As Boolean = True

    Public viewGridColor As Color = Color.LightGreen
    Public viewGridPen As Pen = New Pen(viewGridColor)

    ' Main Title
    Public mainTitle As String = "Graph"
    Public mainTitleFont As Font
    Public mainTitleColor As Color = Color.White
    Private mainTitleBrush As Brush
    Private mainTitleRect As RectangleF
    Public mainTitleFormat As StringFormat

    ' sub-title
    Public subTitle As String = ""
    Public subTitleFont As Font
    Public subTitleColor As Color = Color.Green
    Public subTitleBrush As Brush
    Private subTitleRect As RectangleF
    Public subTitleFormat As StringFormat

    ' x-axis Title
    Public xTitle As String = ""
    Public xTitleFont As Font
    Public xTitleColor As Color = Color.Green
    Public xTitleBrush As Brush
    Private xTitleRect As RectangleF
    Public xTitleFormat As StringFormat

    ' y-axis title
    Public yTitle As String = ""
    Public yTitleFont As Font
    Public yTitleColor As Color = Color.Green
    Public yTitleBrush As Brush
    Private yTitleRect As RectangleF
    Public yTitleFormat As StringFormat


    ''' <summary>
    ''' The same text is set on both the panel and the control, so the tip shows whether the pointer
    ''' is over the plot or the margins.
    ''' </summary>
    Public Sub setToolTip(ByVal txt As String)
        Me.ToolTip1.SetToolTip(ViewPanel, txt)
        ToolTip1.SetToolTip(Me, txt)
    End Sub

    Public Sub New()
        MyBase.New()
        ' All eight slots are filled before applyChanges, which touches every entry.
        For i As Integer = 0 To MAX_LINES - 1
            lines(i) = New ALNENEXGraphLine()
        Next
        InitializeComponent()
        ' Only the first series starts enabled; callers enable further slots by setting their
        ' enabled flag.
        lines(0).enabled = True
        lineCount = 1
        applyChanges()
        ' Set after applyChanges, so that first call does not run updateData.
        ready = True
        ' Attached last, so sizes set inside InitializeComponent do not run the layout handler;
        ' the plot rectangle is computed on the next resize.
        AddHandler Me.Resize, AddressOf ALNENEXGraph_Resize
    End Sub

    ''' <summary>
    ''' Lays out the plot area and the title rectangles from the margins and the control's size, then
    ''' rebuilds the grid and the data view and repaints.
    ''' </summary>
    Private Sub ALNENEXGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        viewLeft = leftMargin
        viewTop = topMargin
        ' Math.Max keeps the plot at least 1 pixel wide and high, so SetBounds and the divisions
        ' in updateGrid get a positive size; a 90-pixel-wide control with 75 and 25 margins gives
        ' 1 rather than -10.
        viewWidth = Math.Max(1, Me.Width - leftMargin - rightMargin)
        viewHeight = Math.Max(1, Me.Height - topMargin - bottomMargin)
        viewRight = viewLeft + viewWidth
        viewBottom = viewTop + viewHeight
        ViewPanel.SetBounds(CInt(viewLeft), CInt(viewTop), CInt(viewWidth), CInt(viewHeight))
        mainTitleRect = New RectangleF(viewLeft, 0, viewWidth, topMargin)
        ' The x title takes the lower half of the bottom margin: with a 50-pixel margin it starts
        ' 25 pixels below the plot and is 25 high.
        xTitleRect = New RectangleF(viewLeft, viewBottom + bottomMargin / 2, viewWidth, bottomMargin / 2)
        ' The y title strip is the leftmost quarter of the left margin, 18.75 pixels with the
        ' default 75.
        yTitleRect = New RectangleF(0, viewTop, leftMargin / 4, viewHeight)
        ' The grid is rebuilt before the line data and the repaint, so both paint at the new panel
        ' size.
        updateGrid()
        updateData()
        Invalidate()
    End Sub

    ''' <summary>
    ''' Every slot is cleared, including disabled ones.
    ''' </summary>
    Public Sub resetData()
        For i As Integer = 0 To MAX_LINES - 1
            lines(i).resetData()
        Next
    End Sub

    ''' <summary>
    ''' The sample limit goes to all eight lines, enabled or not.
    ''' </summary>
    Public Sub maxPoints(ByVal samples As Integer)
        For i As Integer = 0 To MAX_LINES - 1
            lines(i).maxPoints = samples
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds every font, brush, pen and StringFormat from the public fields. A changed colour or
    ''' size takes effect only after this call. The title fonts are fixed here, so a title font
    ''' assigned earlier is replaced. The ones it replaces are released first.
    ''' </summary>
    Public Sub applyChanges()
        ' The array holds the current field values, so anything not yet created, as on the first
        ' call, is Nothing and skipped.
        For Each old As IDisposable In New IDisposable() {mainTitleFont, mainTitleBrush, mainTitleFormat, subTitleFont, subTitleBrush, subTitleFormat, _
                xTitleFont, xTitleBrush, xTitleFormat, yTitleFont, yTitleBrush, yTitleFormat, xAxisFontMajor, xAxisFontMinor, xAxisBrush, xAxisFormat, _
                yAxisFontMajor, yAxisFontMinor, yAxisBrush, yAxisFormat, tickPen, gridPenMajor, gridPenMinor, gridPenSolid}
            If old IsNot Nothing Then old.Dispose()
        Next
        ' The background is set to black on every call, replacing any BackColor set before.
        Me.BackColor = Color.Black
        mainTitleFont = New Font("Arial", 12)
        mainTitleBrush = New SolidBrush(mainTitleColor)
        mainTitleFormat = New StringFormat(StringFormatFlags.NoClip)
        mainTitleFormat.LineAlignment = StringAlignment.Center
        mainTitleFormat.Alignment = StringAlignment.Center

        subTitleFont = New Font("Arial", 10)
        subTitleBrush = New SolidBrush(subTitleColor)
        subTitleFormat = New StringFormat(StringFormatFlags.NoClip)
        subTitleFormat.LineAlignment = StringAlignment.Center
        subTitleFormat.Alignment = StringAlignment.Center

        xTitleFont = New Font("Arial", 11)
        xTitleBrush = New SolidBrush(xTitleColor)
        xTitleFormat = New StringFormat(StringFormatFlags.NoClip)
        xTitleFormat.LineAlignment = StringAlignment.Center
        xTitleFormat.Alignment = StringAlignment.Center

        yTitleFont = New Font("Arial", 11)
        yTitleBrush = New SolidBrush(yTitleColor)
        ' DirectionVertical lays the y title out vertically; the rotation in ALNENEXGraph_Paint
        ' turns it to read bottom-to-top.
        yTitleFormat = New StringFormat(StringFormatFlags.DirectionVertical Or StringFormatFlags.NoClip)
        yTitleFormat.LineAlignment = StringAlignment.Center
        yTitleFormat.Alignment = StringAlignment.Center
        xAxisFontMajor = New Font(xAxisFontName, xAxisFontSizeMajor)
        xAxisFontMinor = New Font(xAxisFontName, xAxisFontSizeMinor)
        xAxisBrush = New SolidBrush(tickColor)
        xAxisFormat = New StringFormat(StringFormatFlags.NoClip)
        xAxisFormat.LineAlignment = StringAlignment.Center
        xAxisFormat.Alignment = StringAlignment.Center

        ' calculate default x scale factor from the number of digits
        xAxisScaleMajor = 10 ^ (xAxisDigits - 1)

        yAxisFontMajor = New Font(yAxisFontName, yAxisFontSizeMajor)
        yAxisFontMinor = New Font(yAxisFontName, yAxisFontSizeMinor)
        yAxisBrush = New SolidBrush(tickColor)
        yAxisFormat = New StringFormat(StringFormatFlags.NoClip)
        yAxisFormat.LineAlignment = StringAlignment.Center
        yAxisFormat.Alignment = StringAlignment.Center

        ' The default applies only while the field is 0, so after the first call it keeps that
        ' value even if yAxisTickResolution changes later.
        If yAxisScaleMajor = 0 Then
            yAxisScaleMajor = yAxisTickResolution
        End If

        If yAxisTextResolution = 0 Then
            yAxisTextResolution = yAxisTickResolution
        End If

        tickPen = New Pen(tickColor, 1.0)

        gridPenMajor = New Pen(gridLineColorMajor, 1.0)
        ' DashStyle.Custom is what makes the pen use the DashPattern arrays.
        gridPenMajor.DashStyle = DashStyle.Custom
        gridPenMajor.DashPattern = gridPatternMajor
        gridPenMinor = New Pen(gridLineColorMinor, 0.5)
        gridPenMinor.DashStyle = DashStyle.Custom
        gridPenMinor.DashPattern = gridPatternMinor
        gridPenSolid = New Pen(gridLineColorSolid, 1.25)
        gridPenSolid.DashStyle = DashStyle.Solid

        ' Every slot gets the current xStep and rebuilds its own drawing objects, so a series
        ' enabled later already has them.
        For i As Integer = 0 To MAX_LINES - 1
            lines(i).xStep = xStep
            lines(i).applyChanges()
        Next
        updateGrid()
        updateData()
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Colours repeat cyclically: with three colours the lines get colours 0, 1, 2, 0, 1, 2, 0, 1.
    ''' The array needs at least one entry, since clrs(0) is read before the Mod.
    ''' </summary>
    Public Sub setLineColors(ByRef clrs() As Color)
        Dim j As Integer = 0
        For i As Integer = 0 To MAX_LINES - 1
            lines(i).setLineColor(clrs(j))
            j = (j + 1) Mod clrs.Length
        Next
    End Sub

    ''' <summary>
    ''' Shifts the window to start at 0 while keeping its width: limits 30 to 90 become 0 to 60 on
    ''' the graph and on every line. The grid is not rebuilt here, so the change shows after the
    ''' next applyChanges or resize.
    ''' </summary>
    Public Sub resetRange()
        xRange = xMaxRange - xMinRange
        For Line As Integer = 0 To MAX_LINES - 1
            lines(Line).xStep = xStep
            lines(Line).setLimits(0.0, xRange, yMinRange, yMaxRange)
        Next
        xMaxRange = xRange
        xMinRange = 0
    End Sub

    ''' <summary>
    ''' The limits are stored on the graph too, since appendData resets each line to the graph's
    ''' limits.
    ''' </summary>
    Public Sub setLimits(ByVal xmin As Single, ByVal xmax As Single, ByVal ymin As Single, ByVal ymax As Single)
        ' setXLimits and setYLimits pass the limits only to enabled lines; the loop then sets them
        ' on all eight, so disabled lines match too.
        xRange = xmax - xmin
        Me.setXLimits(xmin, xmax)
        Me.setYLimits(ymin, ymax)
        For Line As Integer = 0 To MAX_LINES - 1
            lines(Line).setLimits(xmin, xmax, ymin, ymax)
        Next
    End Sub

    Public Function getScrollFactor() As Single
        Return Me.xScrollFactor
    End Function

    ''' <summary>
    ''' The factor is stored on the graph and copied into every line's xScrollFactor.
    ''' </summary>
    Public Sub setScrollFactor(ByVal factor As Single)
        Me.xScrollFactor = factor
        For Line As Integer = 0 To MAX_LINES - 1
            lines(Line).xScrollFactor = factor
        Next
    End Sub

    ''' <summary>
    ''' Only enabled lines get the new x range; the grid and axes follow only after the next
    ''' applyChanges, resize or scroll.
    ''' </summary>
    Public Sub setXLimits(ByVal xmin As Single, ByVal xmax As Single)
        Me.xRange = xmax - xmin
        Me.xMaxRange = xmax
        Me.xMinRange = xmin
        For Line As Integer = 0 To MAX_LINES - 1
            If lines(Line).enabled Then lines(Line).setXRange(xmin, xmax)
        Next
    End Sub

    ''' <summary>
    ''' The window keeps its start and moves its end: with xMinRange 10, a range of 30 gives limits
    ''' 10 to 40.
    ''' </summary>
    Public Sub setXRange(ByVal range As Single)
        Me.xRange = range
        setXLimits(Me.xMinRange, Me.xMinRange + Me.xRange)
    End Sub

    ''' <summary>
    ''' Only enabled lines get the new y range; the grid is not rebuilt here.
    ''' </summary>
    Public Sub setYLimits(ByVal ymin As Single, ByVal ymax As Single)
        Me.yMaxRange = ymax
        Me.yMinRange = ymin
        For Line As Integer = 0 To MAX_LINES - 1
            If lines(Line).enabled Then lines(Line).setYRange(ymin, ymax)
        Next
    End Sub

    ''' <summary>
    ''' True when at least one enabled line has its scroll flag set.
    ''' </summary>
    Public Function scrollFlag() As Boolean
        Dim anyScrolling As Boolean = False
        For i As Integer = 0 To MAX_LINES - 1
            anyScrolling = anyScrolling Or (lines(i).xAxisScrollFlag And lines(i).enabled)
        Next
        Return anyScrolling
    End Function

    ''' <summary>
    ''' Each enabled line is flagged and then moved to xmin; the graph's own window becomes xmin to
    ''' xmin + xRange.
    ''' </summary>
    Public Sub scrollTo(ByVal xmin As Single)
        For i As Integer = 0 To MAX_LINES - 1
            If lines(i).enabled Then lines(i).xAxisScrollFlag = True
        Next
        System.Threading.Thread.Sleep(10)
        For i As Integer = 0 To MAX_LINES - 1
            If lines(i).enabled Then lines(i).xAxisScroll(xmin)
        Next
        setXLimits(xmin, xmin + xRange)
        ' applyChanges rebuilds all drawing objects as well as the grid and line data and then
        ' invalidates, so every scroll redraws the whole graph.
        applyChanges()
    End Sub

    Private Sub paintLines(ByVal e As PaintEventArgs)
        For i As Integer = 0 To MAX_LINES - 1
            If lines(i).enabled Then lines(i).paintLines(e)
        Next
    End Sub

    ''' <summary>
    ''' The same points array goes to every enabled line, and only points(nPoints - 1) is appended.
    ''' </summary>
    Public Function appendData(ByVal nPoints As Integer, ByRef points() As PointF) As Boolean
        ' scroll becomes True as soon as any enabled line reports scrolling after taking its
        ' point.
        Dim scroll As Boolean = False
        For i As Integer = 0 To MAX_LINES - 1
            If (lines(i).enabled) Then
                appendData(i, nPoints, points, True)
                scroll = scroll Or lines(i).xAxisScrollFlag
            End If
        Next
        If scroll Then
            ' Starting at positive infinity makes the first enabled line's xScrollMin win; the
            ' smallest among enabled lines becomes the new window start, so lines at 12.5 and 13.0
            ' give 12.5.
            Dim xmin As Single = Single.PositiveInfinity
            For i As Integer = 0 To MAX_LINES - 1
                If lines(i).enabled AndAlso (lines(i).xScrollMin < xmin) Then
                    xmin = lines(i).xScrollMin
                End If
            Next
            scrollTo(xmin)
            ' scrollTo has already set the limits to xmin and xmin + xRange, so these lines
            ' recompute the same window before the second applyChanges and the panel repaint.
            xRange = Me.xMaxRange - Me.xMinRange
            xMinRange = xmin
            xMaxRange = xmin + xRange
            applyChanges()
            ViewPanel.Invalidate()
        End If
    End Function

    Public Function appendData(ByVal lineno As Integer, ByVal nPoint As Integer, ByRef points() As PointF, ByVal repaint As Boolean) As Boolean
        ' The line's limits are reset to the graph's before each append, so per-line limits set
        ' elsewhere do not survive a new point. nPoint must be between 1 and the length of points.
        lines(lineno).setLimits(xMinRange, xMaxRange, yMinRange, yMaxRange)
        ' The view size and the panel go to the line, which maps the point to pixels and, when
        ' repaint is True, uses the panel to repaint.
        Return lines(lineno).appendData(points(nPoint - 1), repaint, New PointF(viewWidth, viewHeight), ViewPanel)
    End Function

    Public Sub updateData()
        If ready Then
            For i As Integer = 0 To MAX_LINES - 1
                ' Every slot is rebuilt for the current plot size, using the panel height,
                ' including disabled lines.
                lines(i).updateData(New PointF(viewWidth, viewHeight), ViewPanel.Height)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the six grid paths in panel pixels from the current ranges. Each candidate line is
    ''' added to its own small path and merged into the path for its class.
    ''' </summary>
    Private Sub updateGrid()
        Dim i As Integer
        Dim yValue As Single
        Dim ypos As Single
        Dim xpos As Single
        Dim xValue As Single
        Dim xFactor As Single
        Dim yFactor As Single

        For Each old As GraphicsPath In {gridPathHorzMajor, gridPathHorzMinor, gridPathHorzSolid, gridPathVertMajor, gridPathVertMinor, gridPathVertSolid}
            If old IsNot Nothing Then old.Dispose()
        Next
        gridPathHorzMajor = New GraphicsPath()
        gridPathHorzMinor = New GraphicsPath()
        gridPathHorzSolid = New GraphicsPath()
        gridPathVertMajor = New GraphicsPath()
        gridPathVertMinor = New GraphicsPath()
        gridPathVertSolid = New GraphicsPath()

        If (yGridEnable) Then
            yValue = yMinRange
            ' Pixels per y unit: a 200-pixel panel over -0.1 to 0.1 gives 1000.
            yFactor = ViewPanel.Height / (yMaxRange - yMinRange)
            ' First grid value at or below yMinRange: with yMinRange -0.1 and resolution 0.2,
            ' Floor(-0.5) = -1 gives -0.2. The pass then tries -0.2, which maps to pixel 300 and
            ' is dropped as outside the panel, then 0 at pixel 100 as the solid line, and stops at
            ' 0.2.
            Dim yfirst As Single = Math.Floor(yMinRange / yGridResolution) * yGridResolution
            i = 0
            ' The test sees the yValue of the previous pass, so the inner If drops the first value
            ' past yMaxRange. yGridResolution must be positive: a negative step never carries
            ' yValue past yMaxRange.
            While yValue <= yMaxRange
                yValue = i * yGridResolution + yfirst
                If yValue <= yMaxRange Then
                    ' The panel's y axis points down, so values are measured up from its bottom
                    ' edge.
                    ypos = ViewPanel.Height - (yValue - yMinRange) * yFactor
                    ' Lines within 5 pixels of the top or bottom edge are skipped so they do not
                    ' sit on the panel border.
                    If 5 < ypos And ypos < ViewPanel.Height - 5 Then
                        Dim gridPath As GraphicsPath = New GraphicsPath()
                        gridPath.AddLine(1, ypos, ViewPanel.Width - 1, ypos)
                        If yGridSolidZero And yGridResolution / 100 > Math.Abs(yValue) Then
                            gridPathHorzSolid.AddPath(gridPath, False)
                        ElseIf 0.001 > Math.Abs(yValue - Math.Floor(yValue)) Then
                            gridPathHorzMajor.AddPath(gridPath, False)
                        Else
                            gridPathHorzMinor.AddPath(gridPath, False)
                        End If
                        gridPath.Dispose()
                    End If
                End If
                i += 1
            End While
        End If

        If xGridEnable Then
            xValue = xMinRange
            ' Uses xRange rather than the current limits, so the two must agree for the grid to
            ' line up with the data.
            xFactor = ViewPanel.Width / xRange
            ' With limits 0 to 60, resolution 10 and a 600-pixel panel, lines fall at 0, 100, ...
            ' 600 pixels; the ones at 0 and 600 are dropped by the 5-pixel edge test, and 10 to 50
            ' go to the major path.
            Dim xfirst As Single = Math.Floor(xMinRange / xGridResolution) * xGridResolution
            i = 0
            While xValue <= xMaxRange
                xValue = i * xGridResolution + xfirst
                If xValue <= xMaxRange Then
                    xpos = (xValue - xMinRange) * xFactor
                    If 5 < xpos And xpos < ViewPanel.Width - 5 Then
                        Dim gridPath As GraphicsPath = New GraphicsPath()
                        gridPath.AddLine(xpos, 1, xpos, ViewPanel.Height - 1)
                        If xGridSolidZero And xGridResolution / 100 > Math.Abs(xValue) Then
                            gridPathVertSolid.AddPath(gridPath, False)
                        ElseIf 0.001 > Math.Abs(xValue - Math.Floor(xValue)) Then
                            gridPathVertMajor.AddPath(gridPath, False)
                        Else
                            gridPathVertMinor.AddPath(gridPath, False)
                        End If
                        gridPath.Dispose()
                    End If
                End If
                i += 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Major and minor grid lines are drawn first, the solid zero lines over them, and the series
    ''' last so the data sits on top.
    ''' </summary>
    Private Sub vp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ViewPanel.Paint

        ' grid lines of the plotting window
        If Not IsNothing(gridPathHorzMajor) Then
            e.Graphics.DrawPath(gridPenMajor, gridPathHorzMajor)
        End If
        If Not IsNothing(gridPathHorzMinor) Then
            e.Graphics.DrawPath(gridPenMinor, gridPathHorzMinor)
        End If
        If Not IsNothing(gridPathVertMajor) Then
            e.Graphics.DrawPath(gridPenMajor, gridPathVertMajor)
        End If
        If Not IsNothing(gridPathVertMinor) Then
            e.Graphics.DrawPath(gridPenMinor, gridPathVertMinor)
        End If
        If Not IsNothing(gridPathHorzSolid) Then
            e.Graphics.DrawPath(gridPenSolid, gridPathHorzSolid)
        End If
        If Not IsNothing(gridPathVertSolid) Then
            e.Graphics.DrawPath(gridPenSolid, gridPathVertSolid)
        End If

        ' waveform plot
        paintLines(e)

    End Sub

    ''' <summary>
    ''' When the control is larger than the margins, the grid is rebuilt for the new panel size;
    ''' otherwise the control is grown to the margin size, which raises its Resize again and relays
    ''' out the panel.
    ''' </summary>
    Private Sub vp_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewPanel.Resize
        If Me.Height > topMargin And Me.Width > leftMargin Then
            updateGrid()
            ViewPanel.Invalidate()
        Else
            If Me.Height < topMargin Then Me.Height = topMargin
            If Me.Width < leftMargin Then Me.Width = leftMargin
        End If
    End Sub

    ''' <summary>
    ''' Draws the ticks and labels in control pixels offset by viewLeft and viewTop, then the border
    ''' around the panel.
    ''' </summary>
    Private Sub paintAxis(ByVal e As PaintEventArgs)
        Dim textSize As SizeF
        Dim label As String
        Dim rect As RectangleF
        Dim border As Rectangle

        If yAxisEnabled Then
            ' y-axis
            Dim tickLength As Integer
            ' Labels go upward as yValue rises, and one is drawn only when it sits at least three
            ' quarters of a text height above the last drawn label.
            Dim lastY As Single = viewHeight
            Dim yMin As Single = yMinRange
            ' 1% of the tick step is the tolerance both for skipping ticks at zero, which is
            ' drawn below, and for matching label multiples.
            Dim tolerance As Double = yAxisTickResolution * 0.01
            tickLength = tickLengthMajor
            ' A local scale from the current plot height; the field of the same name is not read
            ' here.
            Dim yScale As Double = viewHeight / (yMaxRange - yMinRange)
            Dim labelSize As SizeF = New SizeF(leftMargin - tickLengthMajor, 25)
            ' Labels fall on multiples of this product: tick step 0.5 and text resolution 2 give
            ' labels every 1.0, so 1.5 gets a tick but no label.
            Dim yLabelStep As Single = yAxisTextResolution * yAxisTickResolution
            Dim yValue As Double = Math.Floor(yMin / yAxisTickResolution) * yAxisTickResolution
            ' Floor already gives a value at or below yMin, so this steps one more tick down only
            ' when yMin is not itself a multiple; the range test below skips ticks under
            ' yMinRange.
            If yValue < yMin Then yValue = yValue - yAxisTickResolution
            ' Pixel row of y = 0; loop labels within a text height of it are suppressed because
            ' zero gets its own label afterwards.
            Dim zeroPos As Single = viewHeight - (-yMinRange * yScale)
            ' paint major ticks and labels for yaxis
            While yValue < yMaxRange
                If Math.Abs(yValue) > tolerance Then
                    Dim ypos As Single = viewHeight - (yValue - yMinRange) * yScale
                    label = yValue.ToString("F" + yAxisDigits.ToString)
                    If yMinRange <= yValue And yValue <= yMaxRange Then
                        tickLength = tickLengthMajor
                        e.Graphics.DrawLine(tickPen, viewLeft - tickLength, viewTop + ypos, viewLeft, viewTop + ypos)
                        ' draw label
                        If Math.Abs(yValue / yLabelStep - Math.Floor(yValue / yLabelStep)) < tolerance Then
                            textSize = e.Graphics.MeasureString(label, yAxisFontMajor, labelSize, yAxisFormat, label.Length, 1)
                            rect = New RectangleF(viewLeft - tickLength - textSize.Width, viewTop + ypos - textSize.Height / 2, textSize.Width, textSize.Height)
                            Dim epsy As Single = textSize.Height * 0.75
                            ' Labels too close to the top or bottom edge are left out, since the
                            ' minimum and maximum get their own labels after the loop.
                            If epsy < ypos And ypos < viewHeight - epsy Then
                                If (zeroPos + epsy < ypos Or ypos < zeroPos - epsy) And ypos < lastY - epsy Then
                                    e.Graphics.DrawString(label, yAxisFontMajor, yAxisBrush, rect, yAxisFormat)
                                    lastY = ypos
                                End If
                            End If
                        End If
                    End If
                End If
                yValue = yValue + yAxisTickResolution
            End While
            ' The minimum, zero and maximum labels below are drawn unconditionally, without the
            ' spacing checks used in the loop.
            yValue = yMin
            Dim ypos1 As Single = viewHeight - (yValue - yMinRange) * yScale
            label = yValue.ToString("F" + yAxisDigits.ToString)
            tickLength = tickLengthMajor
            e.Graphics.DrawLine(tickPen, viewLeft - tickLength, viewTop + ypos1, viewLeft, viewTop + ypos1)
            textSize = e.Graphics.MeasureString(label, yAxisFontMajor, labelSize, yAxisFormat, label.Length, 1)
            rect = New RectangleF(viewLeft - tickLength - textSize.Width, viewTop + ypos1 - textSize.Height / 2, textSize.Width, textSize.Height)
            e.Graphics.DrawString(label, yAxisFontMajor, yAxisBrush, rect, yAxisFormat)

            ' Zero gets a tick and label only when the range crosses it.
            If yMin < 0 And 0 < yMaxRange Then
                yValue = 0
                ypos1 = viewHeight - (yValue - yMinRange) * yScale
                label = yValue.ToString("F" + yAxisDigits.ToString)
                tickLength = tickLengthMajor
                e.Graphics.DrawLine(tickPen, viewLeft - tickLength, viewTop + ypos1, viewLeft, viewTop + ypos1)
                textSize = e.Graphics.MeasureString(label, yAxisFontMajor, labelSize, yAxisFormat, label.Length, 1)
                rect = New RectangleF(viewLeft - tickLength - textSize.Width, viewTop + ypos1 - textSize.Height / 2, textSize.Width, textSize.Height)
                e.Graphics.DrawString(label, yAxisFontMajor, yAxisBrush, rect, yAxisFormat)
            End If

            yValue = yMaxRange
            ypos1 = viewHeight - (yValue - yMinRange) * yScale
            label = yValue.ToString("F" + yAxisDigits.ToString)
            tickLength = tickLengthMajor
            e.Graphics.DrawLine(tickPen, viewLeft - tickLength, viewTop + ypos1, viewLeft, viewTop + ypos1)
            textSize = e.Graphics.MeasureString(label, yAxisFontMajor, labelSize, yAxisFormat, label.Length, 1)
            rect = New RectangleF(viewLeft - tickLength - textSize.Width, viewTop + ypos1 - textSize.Height / 2, textSize.Width, textSize.Height)
            e.Graphics.DrawString(label, yAxisFontMajor, yAxisBrush, rect, yAxisFormat)
        End If

        ' x-axis
        If xAxisEnabled Then
            Dim xFirst As Single
            Dim xLastMajorLabel As Single
            Dim xLastLabel As Single
            Dim tickLength As Integer
            Dim xValue As Single
            Dim xPos As Single
            Dim xScale As Single
            ' First tick at or below xMinRange on the tick grid; with xMinRange 0 and resolution 1
            ' it is 0.
            xFirst = Math.Floor(xMinRange / xAxisTickResolution) * xAxisTickResolution
            xLastMajorLabel = xFirst
            xLastLabel = xFirst
            tickLength = tickLengthMajor
            Dim i As Integer
            xScale = viewWidth / xRange
            Dim labelSize As SizeF = New SizeF(leftMargin - tickLengthMajor, 25)

            ' xValue starts at 0, so no ticks are drawn when xMaxRange is negative.
            ' xAxisTickResolution must be positive for the loop to end.
            While xValue <= xMaxRange
                xValue = i * xAxisTickResolution + xFirst
                xPos = (xValue - xMinRange) * xScale
                ' Time labels are minutes:seconds, so 125 becomes 2:05.
                If Me.xAxisTextFormatAsTime Then
                    Dim min As Single = Math.Floor(xValue / 60)
                    label = min.ToString + ":" + Math.Floor(xValue - 60 * min).ToString("00")
                Else
                    label = xValue.ToString("F" + xAxisDigits.ToString)
                End If
                If xMinRange <= xValue And xValue <= xMaxRange Then
                    ' Whole-number values, within 0.01, get major ticks; other values get minor
                    ' ticks only when xAxisMinorEnabled is set.
                    If 0.01 > Math.Abs(xValue - Math.Floor(xValue)) Then
                        tickLength = tickLengthMajor
                        e.Graphics.DrawLine(tickPen, viewLeft + xPos, viewBottom, viewLeft + xPos, viewBottom + tickLength)
                        ' xLastMajorLabel starts at xFirst, so with the default interval 60 and
                        ' xFirst 0 the tick at 0 gets no label and the first label is at 60.
                        If xValue - xLastMajorLabel >= xAxisTextMajorInterval Then
                            xLastMajorLabel = xValue
                            xLastLabel = xValue
                            ' Display text per xAxis Major Interval
                            textSize = e.Graphics.MeasureString(label, yAxisFontMajor, labelSize, yAxisFormat, label.Length, 1)
                            rect = New RectangleF(viewLeft + xPos - textSize.Width / 2, viewBottom + tickLengthMajor, textSize.Width, textSize.Height)
                            e.Graphics.DrawString(label, yAxisFontMajor, yAxisBrush, rect, yAxisFormat)
                        End If
                    Else
                        If xAxisMinorEnabled Then
                            ' Display text per xAxis Minor Interval according to font
                            tickLength = tickLengthMinor
                            e.Graphics.DrawLine(tickPen, viewLeft + xPos, viewBottom, viewLeft + xPos, viewBottom + tickLength)
                            If xValue - xLastLabel > xAxisTextMinorInterval Then
                                xLastLabel = xValue
                                ' display text per xAxis Minor Interval
                                textSize = e.Graphics.MeasureString(label, yAxisFontMinor, labelSize, yAxisFormat, label.Length, 1)
                                ' A minor label is drawn only when its text height is less than
                                ' the pixels per x unit minus 5.
                                If textSize.Height < xScale - 5 Then
                                    rect = New RectangleF(viewLeft + xPos - textSize.Width / 2, viewBottom + tickLengthMajor, textSize.Width, textSize.Height)
                                    e.Graphics.DrawString(label, yAxisFontMinor, yAxisBrush, rect, yAxisFormat)
                                End If
                            End If
                        End If
                    End If
                End If
                i += 1
            End While
        End If
        ' The border follows the panel's bounds in control pixels and is drawn with viewPen.
        border = New Rectangle(ViewPanel.Left, ViewPanel.Top, ViewPanel.Bounds.Width, ViewPanel.Bounds.Height)
        e.Graphics.DrawRectangle(viewPen, border)
    End Sub

    Private Sub ALNENEXGraph_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' VB compares Nothing as an empty string here, so an empty or Nothing title is skipped.
        If Not mainTitle = Nothing Then ' there is a main title
            e.Graphics.DrawString(mainTitle, mainTitleFont, mainTitleBrush, mainTitleRect, mainTitleFormat)
        End If
        If Not xTitle = Nothing Then
            e.Graphics.DrawString(xTitle, xTitleFont, xTitleBrush, xTitleRect, xTitleFormat)
        End If

        paintAxis(e)

        ' vertical text must be painted after the axis are painted
        If Not yTitle = Nothing Then
            Dim titleSize As SizeF
            Dim tsize As SizeF = New SizeF(yTitleRect.Height, 25)
            ' titleSize.Width feeds the translation below, which moves the origin for the rotated
            ' title.
            titleSize = e.Graphics.MeasureString(yTitle, yAxisFontMinor, tsize, yAxisFormat, yTitle.Length, 1)
            ' The rotation combines with DirectionVertical to draw the title bottom-to-top. The
            ' transform is reset after the title, so the axes below are drawn in place.
            e.Graphics.TranslateTransform(Me.yTitleRect.X + Me.yTitleRect.Width, Me.yTitleRect.Height + Me.topMargin + Me.bottomMargin + 3 * titleSize.Width / 2)
            e.Graphics.RotateTransform(180)
            e.Graphics.DrawString(yTitle, yTitleFont, yTitleBrush, yTitleRect, yTitleFormat)
            e.Graphics.ResetTransform()
        End If

        ' draw axis after title so lines overwrite those portions of the title that intersect with lines of the axes
        paintAxis(e)

        ' Refresh repaints the panel at once, so the grid and series are redrawn every time the
        ' control paints.
        ViewPanel.Refresh()
    End Sub

    Private Sub ALNENEXGraph_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
    End Sub

    ''' <summary>
    ''' Only the right button raises EditControl; other buttons do nothing.
    ''' </summary>
    Private Sub vp_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ViewPanel.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            RaiseEvent EditControl(sender)
        End If
    End Sub

End Class
