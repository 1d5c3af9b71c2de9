' Keeps one plotted series for a panel. data holds samples in data units, and view holds the pixel
' position for the same index. appendData stores each sample, recomputes view through updateData
' and calcDrawLine, and draws only the newest segment; paintLines redraws every segment from view
' during a Paint event. When the array fills or a sample passes xMaxRange, appendData sets
' xAxisScrollFlag and only invalidates the panel until xAxisScroll discards older samples and
' clears the flag. Segments with both ends outside the visible vertical band appear as red dotted
' marks on the edge they crossed.
Imports System.Drawing.Drawing2D

Partial Public Class ALNENEXGraphLine

    Public origin As Integer = 0
    Public cursor As Integer = 0
    Public points As Integer = 0
    Public maxPoints As Integer = 600
    ''' <summary>
    ''' Count of stored samples. appendData writes the next one at data(numPoints), and paintLines
    ''' walks segments up to numPoints - 1.
    ''' </summary>
    Public numPoints As Integer = 0
    Public enabled As Boolean = False
    Public color As Color = Color.White
    Public width As Integer = 2
    Public pen As Pen
    Public clipPen As Pen

    Public data As PointF()
    Public view As PointF()

    'RANGES AND LIMITS
    Public xMinRange As Single = 0
    Public xMaxRange As Single = 60
    Public xStep As Single = 1
    ''' <summary>
    ''' Set from the two fields above in declaration order, so it starts at 60. calcDrawLine divides
    ''' by it, which is why setLimits and setXRange recompute it.
    ''' </summary>
    Public xRange As Single = xMaxRange - xMinRange
    Public yMinRange As Single = -0.1
    Public yMaxRange As Single = 0.1

    ''' <summary>
    ''' Percentage used by appendData: with a 60-unit span and 75, xScrollMin is set 15 units below
    ''' the new X.
    ''' </summary>
    Public xScrollFactor As Single = 75
    Public xScrollMin As Single = 0
    ''' <summary>
    ''' Set by appendData when scrolling is due and cleared only by xAxisScroll. While it is set,
    ''' appendData skips the view update and the direct draw.
    ''' </summary>
    Public xAxisScrollFlag As Boolean = False
    Public xScrollIndex As Integer = 0

    Public Sub New()
        ' Allocates indices 0 to maxPoints, while setMaxPoints sizes both arrays to exactly
        ' maxPoints slots.
        ReDim data(maxPoints)
        ReDim view(maxPoints)
        setPen(color, width)
    End Sub

    Public Sub setMaxPoints(ByVal val As Integer)
        maxPoints = val
        ' Preserve keeps samples up to the new last index, maxPoints - 1.
        ReDim Preserve data(maxPoints - 1)
        ' view is reallocated without Preserve, so every pixel X reads 0 until updateData runs,
        ' and the X > 0 tests then skip every segment.
        ReDim view(maxPoints - 1)
    End Sub

    Public Sub setPen(ByVal color As Color, ByVal width As Integer)
        Me.color = color
        Me.width = width
        ' Pen is IDisposable, so the old pens are released before setLineColor or applyChanges
        ' rebuilds them.
        If pen IsNot Nothing Then pen.Dispose()
        If clipPen IsNot Nothing Then clipPen.Dispose()
        pen = New Pen(color, width)
        clipPen = New Pen(Color.Red, width)
        clipPen.DashStyle = DashStyle.Dot
    End Sub

    Public Sub setLineColor(ByVal color As Color)
        setPen(color, width)
    End Sub

    Public Sub setScroll(ByVal scroll As Single)
        xScrollFactor = scroll
    End Sub

    Public Sub setLimits(ByVal xmin As Single, ByVal xmax As Single, ByVal ymin As Single, ByVal ymax As Single)
        xMinRange = xmin
        xMaxRange = xmax
        xRange = xMaxRange - xMinRange
        yMinRange = ymin
        yMaxRange = ymax
    End Sub

    Public Sub setXRange(ByVal xmin As Single, ByVal xmax As Single)
        xMinRange = xmin
        xMaxRange = xmax
        xRange = xMaxRange - xMinRange
    End Sub

    Public Sub setYRange(ByVal ymin As Single, ByVal ymax As Single)
        yMinRange = ymin
        yMaxRange = ymax
    End Sub

    ''' <summary>
    ''' Only the counters are cleared. Old values remain in data and view but lie at or beyond
    ''' numPoints, so paintLines ignores them.
    ''' </summary>
    Public Sub resetData()
        points = 0
        origin = 0
        cursor = 0
        numPoints = 0
    End Sub

    Public Sub applyChanges()
        setPen(color, width)
        ' The slot count is the x span divided by the step, converted to Integer: 0 to 60 with
        ' step 0.5 gives 120.
        setMaxPoints(CType((xMaxRange - xMinRange) / xStep, Integer))
    End Sub

    Public Sub paintLines(ByVal e As System.Windows.Forms.PaintEventArgs)
        If Not enabled Then Exit Sub
        ' Uses the paint event's clip rectangle as the visible band, whereas appendData uses a
        ' rectangle of size vsz.
        Dim clipRect As Rectangle = e.ClipRectangle
        Dim i As Integer
        Dim p1 As Integer
        Dim p2 As Integer

        For i = 1 To numPoints - 1
            Try
                p1 = i - 1
                p2 = i Mod maxPoints
                ' Skips segments with an end at or left of x = 0, and segments running backwards
                ' in x.
                If view(p1).X > 0 And view(p2).X > 0 And view(p1).X <= view(p2).X Then
                    If (view(p1).Y < clipRect.Bottom And view(p1).Y > clipRect.Top) Or _
                       (view(p2).Y < clipRect.Bottom And view(p2).Y > clipRect.Top) Then
                        e.Graphics.DrawLine(pen, view(p1), view(p2))
                    Else
                        ' Both ends are outside here. A point exactly on Top counts as neither
                        ' inside nor above, so it adds no mark.
                        Dim firstAboveTop As Boolean = view(p1).Y < clipRect.Top
                        Dim firstBelowBottom As Boolean = view(p1).Y >= clipRect.Bottom
                        Dim secondAboveTop As Boolean = view(p2).Y < clipRect.Top
                        Dim secondBelowBottom As Boolean = view(p2).Y >= clipRect.Bottom

                        ' A segment with one end above and one below gets both marks. The X values
                        ' are converted to whole pixels for Drawing.Point.
                        If firstAboveTop Or secondAboveTop Then
                            e.Graphics.DrawLine(clipPen, New Drawing.Point(view(p1).X, clipRect.Top), _
                                                         New Drawing.Point(view(p2).X, clipRect.Top))
                        End If

                        If firstBelowBottom Or secondBelowBottom Then
                            e.Graphics.DrawLine(clipPen, New Drawing.Point(view(p1).X, clipRect.Bottom - 1), _
                                                         New Drawing.Point(view(p2).X, clipRect.Bottom - 1))
                        End If

                    End If

                End If
            Catch ex As Exception
                ' A failure on one segment shows a message box, and the loop goes on to the next
                ' segment.
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Critical Error")
            End Try

        Next


    End Sub


    Public Sub xAxisScroll(ByVal newMin As Single)
        Dim i As Integer = 0
        Dim j As Integer = 0

        ' Finds the first sample with X >= newMin. If no sample qualifies, i ends at numPoints.
        While i < numPoints AndAlso i < maxPoints
            If data(i).X >= newMin Then Exit While
            i = i + 1
        End While

        ' Shifts only when some, but not all, samples are older. For example, with 10 samples and
        ' the first kept sample at index 3, indices 3 to 9 move to 0 to 6 and numPoints becomes 7.
        ' view waits for the next updateData.
        If enabled And 0 < i And i < numPoints Then
            While i < numPoints

                data(j).X = data(i).X
                data(j).Y = data(i).Y

                j = j + 1
                i = i + 1
            End While
            numPoints = j
        End If
        ' Cleared even when nothing moved, so the next append resumes updating and drawing.
        xAxisScrollFlag = False
    End Sub

    Public Function appendData(ByRef point As PointF, ByVal repaint As Boolean, ByVal vsz As PointF, ByVal vp As Panel) As Boolean
        Dim appended As Boolean = False
        Dim xZoomRange As Single
        If enabled Then
            data(numPoints) = point
            numPoints += 1
            appended = True
        End If
        xZoomRange = xMaxRange - xMinRange
        If enabled AndAlso (numPoints >= maxPoints Or point.X > xMaxRange) Then
            ' With the defaults, the span is 60 and the factor is 75, so X = 61 gives 61 - 60 *
            ' 0.25 = 46.
            xScrollMin = point.X - (xZoomRange * (1 - xScrollFactor / 100))
            xScrollIndex = 0
            ' Stops at the first slot whose X is at least the current xMinRange, or at maxPoints
            ' if there is none.
            While xScrollIndex < maxPoints
                If data(xScrollIndex).X >= xMinRange Then Exit While
                xScrollIndex += 1
            End While
            xAxisScrollFlag = True
        End If
        ' The flag may be left over from an earlier call. While it is set, repaint is forced off,
        ' so the Else branch below invalidates the panel.
        If xAxisScrollFlag Then
            repaint = False
        Else
            updateData(vsz, vp.Height)
        End If
        If (enabled And repaint) Then
            If numPoints > 1 Then
                Dim m As Integer
                Dim n As Integer
                ' m and n are the two newest samples, so only the segment just added is drawn.
                m = numPoints - 2
                n = m + 1
                If 0 <= m And n < maxPoints Then
                    ' Draws straight onto the panel instead of forcing a full repaint. The
                    ' Graphics is disposed after the Try.
                    Dim g As Graphics = vp.CreateGraphics
                    Dim clipRect As Rectangle = New Rectangle(0, 0, vsz.X, vsz.Y)
                    Try
                        If view(m).X > 0 And view(n).X > 0 Then
                            If (view(m).Y < clipRect.Bottom And view(m).Y > clipRect.Top) Or _
                               (view(n).Y < clipRect.Bottom And view(n).Y > clipRect.Top) Then
                                g.DrawLine(pen, view(m), view(n))
                            Else
                                Dim firstAboveTop As Boolean = view(m).Y < clipRect.Top
                                Dim firstBelowBottom As Boolean = view(m).Y >= clipRect.Bottom
                                Dim secondAboveTop As Boolean = view(n).Y < clipRect.Top
                                Dim secondBelowBottom As Boolean = view(n).Y >= clipRect.Bottom

                                If firstAboveTop Or secondAboveTop Then
                                    g.DrawLine(clipPen, New Drawing.Point(view(m).X, clipRect.Top), _
                                                        New Drawing.Point(view(n).X, clipRect.Top))
                                End If

                                If firstBelowBottom Or secondBelowBottom Then
                                    g.DrawLine(clipPen, New Drawing.Point(view(m).X, clipRect.Bottom - 1), _
                                                        New Drawing.Point(view(n).X, clipRect.Bottom - 1))
                                End If

                            End If

                        End If
                    Catch ex As Exception
                        MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Critical Error")
                    End Try
                    g.Dispose()
                End If
            End If
        Else
            ' Reached when the series is disabled or when repaint was false or forced off; the
            ' whole panel is queued for repainting.
            vp.Invalidate()
        End If
        Return appended
    End Function

    Public Sub updateData(ByVal vsz As PointF, ByVal vpHeight As Single)
        ' Covers the whole array: with cursor 0 and maxPoints 600, the pairs run from (0,1) to
        ' (599,0), so every slot is recomputed.
        updateData(1, maxPoints, vsz, vpHeight)
    End Sub

    Public Sub updateData(ByVal startat As Integer, ByVal endat As Integer, ByVal vsz As PointF, ByVal vpHeight As Single)
        Dim p1 As Integer
        Dim p2 As Integer
        Dim i As Integer
        If Not enabled Then Exit Sub
        For i = startat To endat
            ' cursor shifts where the walk starts, and Mod keeps both indices inside the array.
            p1 = (cursor + i - 1) Mod maxPoints
            p2 = (cursor + i) Mod maxPoints
            calcDrawLine(p1, p2, vsz, vpHeight)
        Next
    End Sub

    ''' <summary>
    ''' Turns data points p1 and p2 into view pixels: x from xMinRange across vsz.X, y from
    ''' yMinRange at the bottom to yMaxRange at the top of vpHeight.
    ''' </summary>
    Private Sub calcDrawLine(ByVal p1 As Integer, ByVal p2 As Integer, ByVal vsz As PointF, ByVal vpHeight As Single)
        ' Example: vsz.X 600 over xRange 60 gives 10 px per unit. With vpHeight 200 and y from
        ' -0.1 to 0.1, yScale is 1000, so Y = 0 lands at 100, mid-height.
        Dim xScale As Single = vsz.X / xRange
        Dim yScale As Single = vpHeight / (yMaxRange - yMinRange)
        view(p1) = New PointF((data(p1).X - xMinRange) * xScale, vpHeight - (data(p1).Y - yMinRange) * yScale)
        view(p2) = New PointF((data(p2).X - xMinRange) * xScale, vpHeight - (data(p2).Y - yMinRange) * yScale)
    End Sub


End Class
