' Loads the current settings of the rate, thickness and frequency graphs held by remain, plus the
' saved x range and line colours from My.Settings, into the controls of a settings dialog, and
' keeps the dialog and the main window on the same graph. Load fills the eight colour lists before
' setLineColors picks the saved entries, since that search only finds names already in the lists.
' Picking a page here selects the matching tab on remain, each colour list repaints its swatch
' label when its choice changes, and numeric fields are rounded as focus leaves them. Apply is
' handed to applyChanges.
Partial Friend Class GraphSet ' Property Pages
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once as the form loads. Any exception, such as a value outside a NumericUpDown's
    ''' Minimum to Maximum range (which raises ArgumentOutOfRangeException), jumps to the catch. The
    ''' catch shows the full exception text and skips every later step, so controls after the
    ''' failing one keep their designer values.
    ''' </summary>
    Private Sub GraphSet_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            Dim xRangeSecs As Double
            xRangeSecs = My.Settings.GraphXRange
            ' The saved range is in seconds and is split into whole minutes and leftover seconds,
            ' e.g. 150 gives Int(2.5) = 2 minutes and 150 Mod 60 = 30 seconds; any fraction of a
            ' second is dropped.
            xAxisWidthMins.Value = CDec(Int(xRangeSecs / 60))
            xAxisWidthSecs.Value = CDec(Int(xRangeSecs) Mod 60)

            ' First copy actual parameters (not interim) to the set dialog variables 

            ' Rate graph
            xAxisTextInterval.Value = CDec(Math.Floor(remain.rateGraph.xAxisTextMajorInterval))
            rateTitle.Text = remain.rateGraph.mainTitle
            rateYMin.Value = CDec(remain.rateGraph.yMinRange)
            rateYMax.Value = CDec(remain.rateGraph.yMaxRange)
            rateSolidZeroEnable.Checked = remain.rateGraph.yGridSolidZero
            rateXGrid.Value = CDec(remain.rateGraph.xGridResolution)
            rateXGridEnable.Checked = remain.rateGraph.xGridEnable
            rateXAxisRes.Value = CDec(remain.rateGraph.xAxisTickResolution)
            rateXTicksEnable.Checked = remain.rateGraph.xAxisEnabled
            rateYGrid.Value = CDec(remain.rateGraph.yGridResolution)
            rateYGridEnable.Checked = remain.rateGraph.yGridEnable
            rateYTicksEnable.Checked = remain.rateGraph.yAxisEnabled
            rateYAxisRes.Value = CDec(remain.rateGraph.yAxisTickResolution)

            ' Thickness graph
            thickTitle.Text = remain.thickGraph.mainTitle
            thickYMin.Value = CDec(remain.thickGraph.yMinRange)
            thickYMax.Value = CDec(remain.thickGraph.yMaxRange)
            thickSolidZeroEnable.Checked = remain.thickGraph.yGridSolidZero
            thickXGrid.Value = CDec(remain.thickGraph.xGridResolution)
            thickXGridEnable.Checked = remain.thickGraph.xGridEnable
            thickXAxisRes.Value = CDec(remain.thickGraph.xAxisTickResolution)
            thickXTicksEnable.Checked = remain.thickGraph.xAxisEnabled
            thickYGrid.Value = CDec(remain.thickGraph.yGridResolution)
            thickYGridEnable.Checked = remain.thickGraph.yGridEnable
            thickYTicksEnable.Checked = remain.thickGraph.yAxisEnabled
            thickYAxisRes.Value = CDec(remain.thickGraph.yAxisTickResolution)

            ' Frequency graph
            freqTitle.Text = remain.freqGraph.mainTitle
            freqYMin.Value = CDec(remain.freqGraph.yMinRange)
            freqYMax.Value = CDec(remain.freqGraph.yMaxRange)
            freqSolidZeroEnable.Checked = remain.freqGraph.yGridSolidZero
            freqXGrid.Value = CDec(remain.freqGraph.xGridResolution)
            freqXGridEnable.Checked = remain.freqGraph.xGridEnable
            freqXAxisRes.Value = CDec(remain.freqGraph.xAxisTickResolution)
            freqXTicksEnable.Checked = remain.freqGraph.xAxisEnabled
            freqYGrid.Value = CDec(remain.freqGraph.yGridResolution)
            freqYGridEnable.Checked = remain.freqGraph.yGridEnable
            freqYTicksEnable.Checked = remain.freqGraph.yAxisEnabled
            freqYAxisRes.Value = CDec(remain.freqGraph.yAxisTickResolution)

            ' Main Selection
            ' Only these three exact captions select a page; any other caption leaves the dialog's
            ' current page. Selecting a page raises graphTabs_SelectedIndexChanged, which selects
            ' the matching tab on remain.
            Select Case remain.graphTabs.SelectedTab.Text
                Case "Rate"
                    graphTabs.SelectTab("RateGrph")
                Case "Thickness"
                    graphTabs.SelectTab("ThickGrph")
                Case "Frequency"
                    graphTabs.SelectTab("FreqGrph")
                Case Else
            End Select

            ' Fill the eight line colour lists
            colorsCombo1.Items.Clear()
            colorsCombo2.Items.Clear()
            colorsCombo3.Items.Clear()
            colorsCombo4.Items.Clear()
            colorsCombo5.Items.Clear()
            colorsCombo6.Items.Clear()
            colorsCombo7.Items.Clear()
            colorsCombo8.Items.Clear()

            Dim colorList As List(Of String) = New List(Of String)
            'Get the list of names from the Color structure
            For Each col As KnownColor In [Enum].GetValues(GetType(KnownColor))
                ' Every KnownColor member is tried in enum order, and the filter drops system
                ' colours, Transparent and Black. A saved Black line colour therefore finds no
                ' entry later, and setLineColors falls back to White.
                Dim c As Color = Color.FromKnownColor(col)
                'Exclude system colors and a few others
                If Not c.IsSystemColor _
                  And c <> Color.Transparent _
                  And c <> Color.Black _
                  Then
                    ' All eight lists get identical entries in the same order, so an index means
                    ' the same colour in each list.
                    colorsCombo1.Items.Add(col.ToString())
                    colorsCombo2.Items.Add(col.ToString())
                    colorsCombo3.Items.Add(col.ToString())
                    colorsCombo4.Items.Add(col.ToString())
                    colorsCombo5.Items.Add(col.ToString())
                    colorsCombo6.Items.Add(col.ToString())
                    colorsCombo7.Items.Add(col.ToString())
                    colorsCombo8.Items.Add(col.ToString())
                End If
            Next

            ' Set up the drop-down lists for Line color
            setLineColors()

            ' The scroll factor of the first rate line alone is banded onto the five xAxisScroll
            ' entries by upper bound: up to 5 gives 0, up to 25 gives 1, up to 50 gives 2, up to
            ' 75 gives 3 and anything higher gives 4. For example, 30 selects index 2.
            Select Case remain.rateGraph.lines(0).xScrollFactor
                Case Is <= 5
                    xAxisScroll.SelectedIndex = 0
                Case Is <= 25
                    xAxisScroll.SelectedIndex = 1
                Case Is <= 50
                    xAxisScroll.SelectedIndex = 2
                Case Is <= 75
                    xAxisScroll.SelectedIndex = 3
                Case Else
                    xAxisScroll.SelectedIndex = 4
            End Select

            ' The dialog opens on the page of the graph the main window shows.
            If remain.graphTabs.SelectedIndex = VIEW_RATE Then
                ' Runs after the caption-based selection above, so this is the page the dialog
                ' ends on. When the main window shows none of the three graph views, the common
                ' settings page is shown.
                graphTabs.SelectTab("rateGrph")
            ElseIf remain.graphTabs.SelectedIndex = VIEW_THICK Then
                graphTabs.SelectTab("thickGrph")
            ElseIf remain.graphTabs.SelectedIndex = VIEW_FREQ Then
                graphTabs.SelectTab("freqGrph")
            Else
                graphTabs.SelectTab("CommonGrph")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' For each of the eight lines, searches that line's list for the saved colour's name with
    ''' FindStringExact, which matches a whole item ignoring case. If the name is absent, as for
    ''' Black or any colour not in the list, White is selected instead. Setting SelectedIndex raises
    ''' that list's SelectedIndexChanged, which repaints the swatch. The lists must already be
    ''' filled, or neither search finds anything.
    ''' </summary>
    Public Sub setLineColors()
        Dim tempColour As Color

        tempColour = My.Settings.Line1Color
        If IsNothing(tempColour) Then tempColour = Color.White
        Dim index As Integer = colorsCombo1.FindStringExact(tempColour.Name)
        If index < 0 Then index = colorsCombo1.FindStringExact(Color.White.Name)
        colorsCombo1.SelectedIndex = index

        tempColour = My.Settings.Line2Color
        If IsNothing(tempColour) Then tempColour = Color.White
        index = colorsCombo2.FindStringExact(tempColour.Name)
        If index < 0 Then index = colorsCombo2.FindStringExact(Color.White.Name)
        colorsCombo2.SelectedIndex = index

        tempColour = My.Settings.Line3Color
        If IsNothing(tempColour) Then tempColour = Color.White
        index = colorsCombo3.FindStringExact(tempColour.Name)
        If index < 0 Then index = colorsCombo3.FindStringExact(Color.White.Name)
        colorsCombo3.SelectedIndex = index

        tempColour = My.Settings.Line4Color
        If IsNothing(tempColour) Then tempColour = Color.White
        index = colorsCombo4.FindStringExact(tempColour.Name)
        If index < 0 Then index = colorsCombo4.FindStringExact(Color.White.Name)
        colorsCombo4.SelectedIndex = index

        tempColour = My.Settings.Line5Color
        If IsNothing(tempColour) Then tempColour = Color.White
        index = colorsCombo5.FindStringExact(tempColour.Name)
        If index < 0 Then index = colorsCombo5.FindStringExact(Color.White.Name)
        colorsCombo5.SelectedIndex = index

        tempColour = My.Settings.Line6Color
        If IsNothing(tempColour) Then tempColour = Color.White
        index = colorsCombo6.FindStringExact(tempColour.Name)
        If index < 0 Then index = colorsCombo6.FindStringExact(Color.White.Name)
        colorsCombo6.SelectedIndex = index

        tempColour = My.Settings.Line7Color
        If IsNothing(tempColour) Then tempColour = Color.White
        index = colorsCombo7.FindStringExact(tempColour.Name)
        If index < 0 Then index = colorsCombo7.FindStringExact(Color.White.Name)
        colorsCombo7.SelectedIndex = index

        tempColour = My.Settings.Line8Color
        If IsNothing(tempColour) Then tempColour = Color.White
        index = colorsCombo8.FindStringExact(tempColour.Name)
        If index < 0 Then index = colorsCombo8.FindStringExact(Color.White.Name)
        colorsCombo8.SelectedIndex = index
    End Sub

    ''' <summary>
    ''' The handler itself leaves the form open; all applying is done by applyChanges.
    ''' </summary>
    Private Sub applyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles applyButton.Click
        applyChanges()
    End Sub
    ''' <summary>
    ''' Mirrors the dialog's page onto remain by caption; a page with any other caption, such as the
    ''' common settings page, leaves the main window's tab alone. It also fires when Load changes
    ''' the selected page, so opening the dialog reselects the main window's current graph tab.
    ''' </summary>
    Private Sub graphTabs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles graphTabs.SelectedIndexChanged
        Select Case graphTabs.SelectedTab.Text
            Case "Rate"
                remain.graphTabs.SelectTab("RateTab")
            Case "Thickness"
                remain.graphTabs.SelectTab("ThickTab")
            Case "Frequency"
                remain.graphTabs.SelectTab("FreqTab")
        End Select
    End Sub

    ''' <summary>
    ''' When the selection is cleared, White is reselected; that assignment raises this handler
    ''' again, which paints White, and the outer call then repaints the same colour. Color.FromName
    ''' turns the item text back into a colour, which works because every item is a KnownColor name.
    ''' </summary>
    Private Sub colorsCombo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorsCombo1.SelectedIndexChanged
        ' Show the line colour
        If colorsCombo1.SelectedIndex < 0 Then
            colorsCombo1.SelectedIndex = colorsCombo1.FindStringExact("White")
        End If
        lineColor1.ForeColor() = Color.FromName(colorsCombo1.SelectedItem)
    End Sub

    Private Sub colorsCombo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorsCombo2.SelectedIndexChanged
        If colorsCombo2.SelectedIndex < 0 Then
            colorsCombo2.SelectedIndex = colorsCombo2.FindStringExact("White")
        End If
        lineColor2.ForeColor() = Color.FromName(colorsCombo2.SelectedItem)
    End Sub

    Private Sub colorsCombo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorsCombo3.SelectedIndexChanged
        If colorsCombo3.SelectedIndex < 0 Then
            colorsCombo3.SelectedIndex = colorsCombo3.FindStringExact("White")
        End If
        lineColor3.ForeColor() = Color.FromName(colorsCombo3.SelectedItem)
    End Sub

    Private Sub colorsCombo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorsCombo4.SelectedIndexChanged
        If colorsCombo4.SelectedIndex < 0 Then
            colorsCombo4.SelectedIndex = colorsCombo4.FindStringExact("White")
        End If
        lineColor4.ForeColor() = Color.FromName(colorsCombo4.SelectedItem)
    End Sub

    Private Sub colorsCombo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorsCombo5.SelectedIndexChanged
        If colorsCombo5.SelectedIndex < 0 Then
            colorsCombo5.SelectedIndex = colorsCombo5.FindStringExact("White")
        End If
        lineColor5.ForeColor() = Color.FromName(colorsCombo5.SelectedItem)
    End Sub

    Private Sub colorsCombo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorsCombo6.SelectedIndexChanged
        If colorsCombo6.SelectedIndex < 0 Then
            colorsCombo6.SelectedIndex = colorsCombo6.FindStringExact("White")
        End If
        lineColor6.ForeColor() = Color.FromName(colorsCombo6.SelectedItem)
    End Sub

    Private Sub colorsCombo7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorsCombo7.SelectedIndexChanged
        If colorsCombo7.SelectedIndex < 0 Then
            colorsCombo7.SelectedIndex = colorsCombo7.FindStringExact("White")
        End If
        lineColor7.ForeColor() = Color.FromName(colorsCombo7.SelectedItem)
    End Sub

    Private Sub colorsCombo8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorsCombo8.SelectedIndexChanged
        If colorsCombo8.SelectedIndex < 0 Then
            colorsCombo8.SelectedIndex = colorsCombo8.FindStringExact("White")
        End If
        lineColor8.ForeColor() = Color.FromName(colorsCombo8.SelectedItem)
    End Sub

    ''' <summary>
    ''' Handles Validating for eighteen range, grid and tick fields across the three graphs, so each
    ''' value is rounded when focus leaves its field.
    ''' </summary>
    Private Sub numericRound_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
        rateXGrid.Validating, _
        rateYGrid.Validating, _
        rateYMin.Validating, _
        rateYMax.Validating, _
        thickXGrid.Validating, _
        thickYGrid.Validating, _
        thickYMin.Validating, _
        thickYMax.Validating, _
        freqXGrid.Validating, _
        freqYGrid.Validating, _
        freqYMin.Validating, _
        freqYMax.Validating, _
        rateXAxisRes.Validating, _
        rateYAxisRes.Validating, _
        thickYAxisRes.Validating, _
        thickXAxisRes.Validating, _
        freqYAxisRes.Validating, _
        freqXAxisRes.Validating

        ' Round the value to the control's number of decimal places
        Dim upDown As NumericUpDown = CType(sender, NumericUpDown)
        ' AwayFromZero rounds halves outward: with one decimal place, 2.25 becomes 2.3 and -2.25
        ' becomes -2.3, where the default banker's rounding would give 2.2. e.Cancel is never set,
        ' so focus always moves on.
        upDown.Value = Math.Round(upDown.Value, upDown.DecimalPlaces, MidpointRounding.AwayFromZero)
    End Sub

End Class
