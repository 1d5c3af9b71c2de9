''' <summary>
''' Hosts a TitleBarControl and an ALNENEXGraph. A timer appends five points a second to the
''' graph, which scrolls once the line passes the right edge; clicking the bar toggles it.
''' </summary>
Public Class GraphExample
    Inherits Form
    Private WithEvents bar As New TitleBarControl
    Private graph As New ALNENEXGraph
    Private WithEvents feed As New Timer With {.Interval = 200}
    Private x As Single = 0

    Shared Sub Main()
        Application.Run(New GraphExample)
    End Sub

    Sub New()
        Text = "GraphExample"
        ClientSize = New Size(640, 400)
        bar.Location = New Point(10, 10)
        Controls.Add(bar)
        bar.setTitle("Click to toggle")
        graph.SetBounds(10, 50, 620, 340)
        Controls.Add(graph)
        graph.mainTitle = "sin(x)"
        graph.xAxisTextMajorInterval = 2
        graph.setXLimits(0, 10)
        graph.setYLimits(-1, 1)
        graph.applyChanges()
        feed.Start()
    End Sub

    Private Sub feed_Tick(sender As Object, e As EventArgs) Handles feed.Tick
        x += 0.2F
        graph.appendData(1, {New PointF(x, CSng(Math.Sin(x)))})
    End Sub

    Private Sub bar_LeftClick(sender As Control) Handles bar.LeftClick
        Text = "GraphExample - bar checked: " & bar.Checked()
    End Sub
End Class
