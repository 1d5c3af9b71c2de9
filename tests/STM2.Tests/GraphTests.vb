Imports ALNENEX

Public Class GraphTests
    <Fact>
    Public Sub GraphDrawsPointsInsideItsPanelAndScrollsPastTheRightEdge()
        ' Controls are created and used only on the one UI thread that Ui.Run provides.
        Ui.Run(Sub()
                   Dim g As New ALNENEXGraph With {.Size = New Size(400, 300)}
                   ' At 400 by 300, the panel has 75 pixels on the left, 25 on the right, 50 above
                   ' and 50 below.
                   Assert.Equal(New Rectangle(75, 50, 300, 200), g.ViewPanel.Bounds)
                   g.setXLimits(0, 10)
                   g.setYLimits(0, 10)
                   g.applyChanges()
                   Dim pts(0) As PointF
                   For x As Integer = 1 To 9
                       pts(0) = New PointF(x, x)
                       ' Series 1 is lines(0); each call appends a single point.
                       g.appendData(1, pts)
                   Next
                   Dim line As ALNENEXGraphLine = g.lines(0)
                   Assert.Equal(9, line.numPoints)
                   ' x 0..10 runs across the panel's 300 pixels, y 0..10 from its bottom (200) to its top.
                   Assert.Equal(New PointF(150, 100), line.view(4))
                   ' Point 9 gives x 9/10·300 = 270 and y 200 − 9/10·200 = 20, in the panel's own
                   ' coordinates with no 75-pixel offset.
                   Assert.Equal(New PointF(270, 20), line.view(8))
                   ' While every point fits inside 0 to 10, the x range does not move.
                   Assert.Equal(0.0F, g.xMinRange)

                   pts(0) = New PointF(12, 5)
                   g.appendData(1, pts)
                   ' 75% of the width stays free after the newest point.
                   Assert.Equal(9.5F, g.xMinRange)
                   ' The range keeps its width of 10: 12 − 0.25·10 = 9.5, so the newest point sits
                   ' a quarter of the way in.
                   Assert.Equal(19.5F, g.xMaxRange)
                   ' Points left behind by the scroll are dropped, leaving only (12, 5), which
                   ' maps to x (12 − 9.5)/10·300 = 75 and y 100.
                   Assert.Equal(1, line.numPoints)
                   Assert.Equal(New PointF(75, 100), line.view(0))

                   ' Limits set together hold for the points that follow.
                   g.setLimits(10, 20, -10, 10)
                   pts(0) = New PointF(15, 5)
                   g.appendData(1, pts)
                   Assert.Equal(-10.0F, line.yMinRange)
                   ' (15, 5) maps to x (15 − 10)/10·300 = 150 and y 200 − (5 + 10)/20·200 = 50; it
                   ' is view(1) because (12, 5) is still held.
                   Assert.Equal(New PointF(150, 50), line.view(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub ApplyingChangesReleasesTheFontsAndPensItReplaces()
        Ui.Run(Sub()
                   Dim g As New ALNENEXGraph
                   Dim font As Font = g.yAxisFontMajor
                   Dim pen As Pen = g.gridPenMajor
                   g.applyChanges()
                   Assert.NotSame(font, g.yAxisFontMajor)
                   ' A disposed GDI+ font or pen throws ArgumentException when used, so these
                   ' asserts show that the old objects were released and not just replaced.
                   Assert.Throws(Of ArgumentException)(Function() font.GetHeight())
                   Assert.Throws(Of ArgumentException)(Function() pen.Width)
               End Sub)
    End Sub

    ''' <summary>
    ''' Exposes the protected OnMouseClick and OnPaint so a test can click and paint the bar without
    ''' showing it on screen.
    ''' </summary>
    Private Class ClickableBar
        Inherits TitleBarControl
        Public Sub ClickWith(button As MouseButtons)
            OnMouseClick(New MouseEventArgs(button, 1, 5, 5, 0))
        End Sub
        Public Function Painted() As Bitmap
            Dim image As New Bitmap(Width, Height)
            Using g As Graphics = Graphics.FromImage(image)
                OnPaint(New PaintEventArgs(g, ClientRectangle))
            End Using
            Return image
        End Function
    End Class

    <Fact>
    Public Sub TitleBarTogglesOnALeftClickAndRaisesLeftClick()
        Ui.Run(Sub()
                   Dim bar As New ClickableBar
                   Dim clicks As Integer = 0
                   AddHandler bar.LeftClick, Sub(sender) clicks += 1
                   bar.setTitle("Rate")
                   bar.ClickWith(MouseButtons.Left)
                   Assert.True(bar.Checked())
                   bar.ClickWith(MouseButtons.Left)
                   Assert.False(bar.Checked())
                   bar.ClickWith(MouseButtons.Right)
                   Assert.False(bar.Checked())
                   ' The two left clicks each raise LeftClick; the right click neither toggles the
                   ' bar nor raises the event.
                   Assert.Equal(2, clicks)

                   ' Away from its parent's corner, the left shadow is still drawn down its own left edge.
                   bar.Location = New Point(50, 40)
                   Using image As Bitmap = bar.Painted()
                       ' Either of the first two columns may hold the shadow, three pixels above
                       ' the bottom.
                       Assert.Contains(Color.Black.ToArgb(), {image.GetPixel(0, bar.Height - 3).ToArgb(), image.GetPixel(1, bar.Height - 3).ToArgb()})
                   End Using
               End Sub)
    End Sub
End Class
