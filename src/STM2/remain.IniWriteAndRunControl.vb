' Saves the form's configuration, lays out its grid and graph tabs, and drives the start, stop and
' pause cycle of a run. IniWrite builds INI-style text with [Application], [Graph], [DataLog] and
' [STM-2] sections from global settings and the three graphs. It writes that text to a file when a
' name is given, then copies the graph settings into My.Settings. FormSize and gridView_AddRow
' fill the grid from the per-channel arrays and call gridView_SetHeight, which sizes the grid and
' moves the tab control below it; the Resize handlers then fit the tabs and graphs to the window.
' cmdFSwitch_Clicked moves between stop, run and pause through the RunMode property, whose setter
' updates the buttons, while View and the tab control's selection keep each other in step.
Partial Class remain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole file text is built in memory and written in one call, so an exception before the
    ''' write leaves any existing file untouched. An empty name skips the file but still updates
    ''' My.Settings. Because sFileName is ByRef, the caller's variable receives the expanded path
    ''' when a bare name is passed.
    ''' </summary>
    Sub IniWrite(ByRef sFileName As String)
        ' write current configuration to file
        Dim showBox As CheckBox
        Dim nChan As Short
        Dim freqField As String
        Dim sensorLine As String
        Dim iniText As String

        Try

            If (sFileName <> "") Then
                ' A name with no folder separator is placed in the application folder. Any name
                ' containing one is used as given, relative or not.
                If (Not sFileName.Contains(IO.Path.DirectorySeparatorChar)) Then sFileName = My.Application.Info.DirectoryPath & "\" & sFileName
                iniText = "[Application]" & ControlChars.NewLine
                ' The version is packed into one number as Major*100 + Minor*10 + Revision. The
                ' arithmetic runs before the & concatenation, so version 2.3.4 is written as 234.
                iniText = iniText & "IniVer=" & My.Application.Info.Version.Major * 100 + My.Application.Info.Version.Minor * 10 + My.Application.Info.Version.Revision & ControlChars.NewLine
                iniText = iniText & "OnTop=" & gnOnTop & ControlChars.NewLine
                iniText = iniText & "Locked=" & gbEditLocked & ControlChars.NewLine
                iniText = iniText & "Units=" & glUnits & ControlChars.NewLine
                iniText = iniText & "Rate=" & glRate & ControlChars.NewLine
                ' Only the size of the first rate filter is recorded.
                iniText = iniText & "Filter=" & gcRateFilter(0).Size & ControlChars.NewLine
                iniText = iniText & "View=" & View & ControlChars.NewLine
                ' Each frequency is padded with leading zeros to seven digits and joined by
                ' semicolons: max 6000000, min 500 and init 5000000 give
                ' "6000000;0000500;5000000".
                freqField = gdFreqMax.ToString("0000000") & ";" & gdFreqMin.ToString("0000000") & ";" & gdFreqInit.ToString("0000000")
                iniText = iniText & "Freq=" & freqField & ControlChars.NewLine
                iniText = iniText & "Sample=" & gnSample.ToString & ControlChars.NewLine
                iniText = iniText & "RunNum=" & glRunNum & ControlChars.NewLine

                iniText = iniText & ControlChars.NewLine & "[Graph]" & ControlChars.NewLine

                ' The X-axis range and scroll factor are taken from the rate graph's first line
                ' only.
                iniText = iniText & "XRange=" & rateGraph.lines(0).xRange.ToString & ControlChars.NewLine
                iniText = iniText & "XUnits=" & glXUnits & ControlChars.NewLine
                iniText = iniText & "XScroll=" & rateGraph.lines(0).xScrollFactor.ToString & ControlChars.NewLine

                iniText = iniText & "Rate Graph Title=" & rateGraph.mainTitle & ControlChars.NewLine
                iniText = iniText & "Graph X Title=" & rateGraph.xTitle & ControlChars.NewLine
                iniText = iniText & "Rate Graph Y Title=" & rateGraph.yTitle & ControlChars.NewLine
                iniText = iniText & "GraphXRange=" & rateGraph.lines(0).xMaxRange & ControlChars.NewLine
                iniText = iniText & "rateGraphYMin=" & rateGraph.lines(0).yMinRange & ControlChars.NewLine
                iniText = iniText & "rateGraphYMax=" & rateGraph.lines(0).yMaxRange & ControlChars.NewLine
                iniText = iniText & "rateGraphXGridResolution=" & rateGraph.xGridResolution & ControlChars.NewLine
                iniText = iniText & "rateGraphYGridResolution=" & rateGraph.yGridResolution & ControlChars.NewLine
                iniText = iniText & "rateGraphYGridEnable=" & rateGraph.yGridEnable & ControlChars.NewLine
                iniText = iniText & "rateGraphXGridResolution=" & rateGraph.xGridResolution & ControlChars.NewLine
                iniText = iniText & "rateGraphXGridEnable=" & rateGraph.xGridEnable & ControlChars.NewLine
                iniText = iniText & "rateGraphXAxisEnable=" & rateGraph.xAxisEnabled & ControlChars.NewLine
                iniText = iniText & "rateGraphXTickResolution=" & rateGraph.xAxisTickResolution & ControlChars.NewLine
                iniText = iniText & "rateGraphYAxisEnable=" & rateGraph.yAxisEnabled & ControlChars.NewLine
                iniText = iniText & "rateGraphYTickResolution=" & rateGraph.yAxisTickResolution & ControlChars.NewLine
                iniText = iniText & "xAxisTextMajorInterval=" & rateGraph.xAxisTextMajorInterval & ControlChars.NewLine
                iniText = iniText & "xAxisTextMinorInterval=" & rateGraph.xAxisTextMinorInterval & ControlChars.NewLine

                iniText = iniText & "Thick Graph Title=" & thickGraph.mainTitle & ControlChars.NewLine
                iniText = iniText & "Thick Graph Y Title=" & thickGraph.yTitle & ControlChars.NewLine
                iniText = iniText & "thickGraphYMin=" & thickGraph.lines(0).yMinRange & ControlChars.NewLine
                iniText = iniText & "thickGraphYMax=" & thickGraph.lines(0).yMaxRange & ControlChars.NewLine
                iniText = iniText & "thickGraphXGridResolution=" & thickGraph.xGridResolution & ControlChars.NewLine
                iniText = iniText & "thickGraphYGridResolution=" & thickGraph.yGridResolution & ControlChars.NewLine
                iniText = iniText & "thickGraphYGridEnable=" & thickGraph.yGridEnable & ControlChars.NewLine
                iniText = iniText & "thickGraphXGridResolution=" & thickGraph.xGridResolution & ControlChars.NewLine
                iniText = iniText & "thickGraphXGridEnable=" & thickGraph.xGridEnable & ControlChars.NewLine
                iniText = iniText & "thickGraphXAxisEnable=" & thickGraph.xAxisEnabled & ControlChars.NewLine
                iniText = iniText & "thickGraphXTickResolution=" & thickGraph.xAxisTickResolution & ControlChars.NewLine
                iniText = iniText & "thickGraphYAxisEnable=" & thickGraph.yAxisEnabled & ControlChars.NewLine
                iniText = iniText & "thickGraphYTickResolution=" & thickGraph.yAxisTickResolution & ControlChars.NewLine

                iniText = iniText & "Freq Graph Title=" & freqGraph.mainTitle & ControlChars.NewLine
                iniText = iniText & "Freq Graph Y Title=" & freqGraph.yTitle & ControlChars.NewLine
                iniText = iniText & "freqGraphYMin=" & freqGraph.lines(0).yMinRange & ControlChars.NewLine
                iniText = iniText & "freqGraphYMax=" & freqGraph.lines(0).yMaxRange & ControlChars.NewLine
                iniText = iniText & "freqGraphXGridResolution=" & freqGraph.xGridResolution & ControlChars.NewLine
                iniText = iniText & "freqGraphYGridResolution=" & freqGraph.yGridResolution & ControlChars.NewLine
                iniText = iniText & "freqGraphYGridEnable=" & freqGraph.yGridEnable & ControlChars.NewLine
                iniText = iniText & "freqGraphXGridResolution=" & freqGraph.xGridResolution & ControlChars.NewLine
                iniText = iniText & "freqGraphXGridEnable=" & freqGraph.xGridEnable & ControlChars.NewLine
                iniText = iniText & "freqGraphXAxisEnable=" & freqGraph.xAxisEnabled & ControlChars.NewLine
                iniText = iniText & "freqGraphXTickResolution=" & freqGraph.xAxisTickResolution & ControlChars.NewLine
                iniText = iniText & "freqGraphYAxisEnable=" & freqGraph.yAxisEnabled & ControlChars.NewLine
                iniText = iniText & "freqGraphYTickResolution=" & freqGraph.yAxisTickResolution & ControlChars.NewLine

                iniText = iniText & ControlChars.NewLine & "[DataLog]" & ControlChars.NewLine
                iniText = iniText & "LogEnabled=" & glLogEnabled & ControlChars.NewLine
                iniText = iniText & "LogType=" & gnLogType & ControlChars.NewLine
                iniText = iniText & "LogFile=" & gsLogFile & ControlChars.NewLine
                iniText = iniText & "LogMultiple=" & glLogMultiple.ToString & ControlChars.NewLine

                iniText = iniText & ControlChars.NewLine & "[STM-2]" & ControlChars.NewLine

                ' Writes one "Sensor n=" line per channel from 0 to LAST_CHAN, numbered from 1 in
                ' the file.
                For nChan = 0 To LAST_CHAN
                    showBox = qpodsRows(nChan, QPODS_TABLE_SHOW)
                    ' The fields are name, density ×1000, Z factor ×1000, tooling ×100, serial
                    ' number and the Show box state as True or False. For example, density 2.7
                    ' gives "2700", Z factor 0.381 gives "381" and tooling 1.0 gives "100". Values
                    ' round to whole numbers, so a density of 0.005 becomes "05" because of the
                    ' two-digit minimum.
                    sensorLine = "Sensor " & nChan + 1 & "=" & gsChanName(nChan) & ";" & (gdDensity(nChan) * 1000).ToString("#00") _
                    & ";" & (gdZFactor(nChan) * 1000).ToString("#000") & ";" & (gdTooling(nChan) * 100).ToString("#00") & ";" & gsChanSN(nChan) & ";" & showBox.Checked.ToString & ControlChars.NewLine
                    iniText = iniText & sensorLine
                Next nChan

                ' WriteAllText creates the file or replaces its whole content.
                System.IO.File.WriteAllText(sFileName, iniText)
            End If

            ' write mostly graph config to App settings database
            My.Settings.xAxisScroll = rateGraph.lines(0).xScrollFactor
            With rateGraph
                My.Settings.rateGraphTitle = .mainTitle
                My.Settings.rateSolidYZero = .yGridSolidZero
                My.Settings.rateGraphYMin = .lines(0).yMinRange
                My.Settings.rateGraphYMax = .lines(0).yMaxRange
                My.Settings.rateGraphXGridResolution = .xGridResolution
                My.Settings.rateGraphYGridResolution = .yGridResolution
                My.Settings.rateGraphYGridEnable = .yGridEnable
                My.Settings.rateGraphXGridResolution = .xGridResolution
                My.Settings.rateGraphXGridEnable = .xGridEnable
                My.Settings.rateGraphXAxisEnable = .xAxisEnabled
                My.Settings.rateGraphXTickResolution = .xAxisTickResolution
                My.Settings.rateGraphYAxisEnable = .yAxisEnabled
                My.Settings.rateGraphYTickResolution = .yAxisTickResolution
                My.Settings.xAxisTextMajorInterval = .xAxisTextMajorInterval
                My.Settings.xAxisTextMinorInterval = .xAxisTextMinorInterval

                My.Settings.Line1Color = .lines(0).color
                My.Settings.Line2Color = .lines(1).color
                My.Settings.Line3Color = .lines(2).color
                My.Settings.Line4Color = .lines(3).color
                My.Settings.Line5Color = .lines(4).color
                My.Settings.Line6Color = .lines(5).color
                My.Settings.Line7Color = .lines(6).color
                My.Settings.Line8Color = .lines(7).color
            End With

            With thickGraph
                My.Settings.thickGraphTitle = .mainTitle
                My.Settings.thickSolidYZero = .yGridSolidZero
                My.Settings.thickGraphYMin = .lines(0).yMinRange
                My.Settings.thickGraphYMax = .lines(0).yMaxRange
                My.Settings.thickGraphXGridResolution = .xGridResolution
                My.Settings.thickGraphYGridResolution = .yGridResolution
                My.Settings.thickGraphYGridEnable = .yGridEnable
                My.Settings.thickGraphXGridResolution = .xGridResolution
                My.Settings.thickGraphXGridEnable = .xGridEnable
                My.Settings.thickGraphXAxisEnable = .xAxisEnabled
                My.Settings.thickGraphXTickResolution = .xAxisTickResolution
                My.Settings.thickGraphYAxisEnable = .yAxisEnabled
                My.Settings.thickGraphYTickResolution = .yAxisTickResolution
                My.Settings.xAxisTextMajorInterval = .xAxisTextMajorInterval
                My.Settings.xAxisTextMinorInterval = .xAxisTextMinorInterval
            End With

            With freqGraph
                My.Settings.freqGraphTitle = .mainTitle
                My.Settings.freqSolidYZero = .yGridSolidZero
                My.Settings.freqGraphYMin = .lines(0).yMinRange
                My.Settings.freqGraphYMax = .lines(0).yMaxRange
                My.Settings.freqGraphXGridResolution = .xGridResolution
                My.Settings.freqGraphYGridResolution = .yGridResolution
                My.Settings.freqGraphYGridEnable = .yGridEnable
                My.Settings.freqGraphXGridResolution = .xGridResolution
                My.Settings.freqGraphXGridEnable = .xGridEnable
                My.Settings.freqGraphXAxisEnable = .xAxisEnabled
                My.Settings.freqGraphXTickResolution = .xAxisTickResolution
                My.Settings.freqGraphYAxisEnable = .yAxisEnabled
                My.Settings.freqGraphYTickResolution = .yAxisTickResolution
                ' xAxisTextMajorInterval and xAxisTextMinorInterval are the same keys written in
                ' the rate and thick blocks, so the frequency graph's values are the ones left in
                ' place.
                My.Settings.xAxisTextMajorInterval = .xAxisTextMajorInterval
                My.Settings.xAxisTextMinorInterval = .xAxisTextMinorInterval
            End With

        Catch ex As Exception
            ' The full exception text is shown and the method returns normally, so callers cannot
            ' tell that the save failed.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per channel whose Show box is checked, in channel order.
    ''' Unchecked channels get no row, so a row index can differ from its channel number, which is
    ''' why the id cell stores the channel.
    ''' </summary>
    Private Sub FormSize()
        Dim showBox As CheckBox
        Dim nChan As Short
        Dim idRowIndex As Integer

        Try
            gridView.Rows.Clear()
            activityRowCount = 0
            For nChan = 0 To LAST_CHAN
                showBox = qpodsRows(nChan, QPODS_TABLE_SHOW)
                If (showBox.Checked) Then
                    activityRowCount = activityRowCount + 1
                    ' The grid was just cleared and activityRowCount rises by one per checked
                    ' channel, so this loop adds exactly one row each time.
                    While (gridView.Rows.Count < activityRowCount)
                        idRowIndex = gridView.Rows.Add()
                        ' The id is the zero-based channel index, not the one-based number used in
                        ' the file.
                        gridView.Rows(idRowIndex).Cells("id").Value = nChan.ToString
                        gridView.Rows(idRowIndex).Cells("sn").Value = gsChanSN(nChan)
                        gridView.Rows(idRowIndex).Cells("qpname").Value = gsChanName(nChan)
                        gridView.Rows(idRowIndex).Cells("density").Value = gdDensity(nChan).ToString("0.000")
                        gridView.Rows(idRowIndex).Cells("zratio").Value = gdZFactor(nChan).ToString("0.000")
                        gridView.Rows(idRowIndex).Cells("tooling").Value = gdTooling(nChan).ToString("0.000")
                        ' Rate and thickness cells are made read-only; the calibration cells are
                        ' left editable.
                        gridView.Rows(idRowIndex).Cells("rate").ReadOnly = True
                        gridView.Rows(idRowIndex).Cells("thick").ReadOnly = True
                    End While
                End If
            Next
            gridView_SetHeight()
            ' Any nonzero gbEditLocked counts as locked.
            EditLocked = (gbEditLocked <> 0)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub gridView_FillCombo()
    End Sub

    ''' <summary>
    ''' Uses the current row count as the channel index, so successive calls map rows to channels 0,
    ''' 1, 2 in order. The row count must not exceed LAST_CHAN, or the channel arrays are indexed
    ''' past their end. The values are positional, one per grid column in column order.
    ''' </summary>
    Private Sub gridView_AddRow()
        Dim idRowIndex As Integer

        idRowIndex = gridView.Rows.Count
        idRowIndex = gridView.Rows.Add("", gsChanName(idRowIndex), "-*-", "-*-", "Zero", "-*-", _
                                       "-*-", gdDensity(idRowIndex).ToString("0.000"), _
                                       gdZFactor(idRowIndex).ToString("0.000"), gdTooling(idRowIndex).ToString("0.000"))
        gridView_SetHeight()
    End Sub

    Private Sub dataViewComboBox_SelectedIndexChanged()

    End Sub

    ''' <summary>
    ''' Sums the row heights and adds the header height plus 2 px. A 23 px header with three 22 px
    ''' rows gives 91; with no rows the height is the header plus 2. The tabs are then placed 4 px
    ''' below the grid.
    ''' </summary>
    Private Sub gridView_SetHeight()
        Dim cellsHeight As Integer
        Dim nRow As Integer
        cellsHeight = 0
        If (gridView.Rows.Count > 0) Then
            For nRow = 0 To gridView.Rows.Count - 1
                cellsHeight = cellsHeight + gridView.Rows(nRow).Height
            Next
        End If
        gridView.Height = gridView.ColumnHeadersHeight + cellsHeight + 2
        With graphTabs
            .Top = gridView.Bottom + 4
        End With
    End Sub

    ''' <summary>
    ''' Fits the grid to the window's width and the tabs to the room left below it.
    ''' </summary>
    Private Sub remain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The resizing flag skips a nested call while one is in progress. Skipping when minimized
        ' avoids sizing controls to an empty client area.
        If resizing Or WindowState = FormWindowState.Minimized Then Exit Sub
        resizing = True
        gridView.Width = ClientSize.Width - 2 * gridView.Left
        graphTabs.Top = gridView.Bottom + 4
        graphTabs.Width = ClientSize.Width - 2 * graphTabs.Left
        ' The tabs take the height left below them, less a 4 px margin, but never less than 100
        ' px. With a client height of 600 and top of 200 the height is 396; with a client height
        ' of 250 it is 100, not 46.
        graphTabs.Height = Math.Max(100, ClientSize.Height - graphTabs.Top - 4)
        resizing = False
    End Sub

    ''' <summary>
    ''' Fits each graph to its page.
    ''' </summary>
    Private Sub graphTabs_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles graphTabs.Resize, rateTab.Resize, thickTab.Resize, freqTab.Resize
        ' DisplayRectangle is the page area inside the tab headers, and each graph is inset by 3
        ' px on every side. All three graphs are sized on each call, including those on hidden
        ' pages, so switching tabs needs no further layout.
        Dim page As Rectangle = graphTabs.DisplayRectangle
        rateGraph.SetBounds(3, 3, page.Width - 6, page.Height - 6)
        thickGraph.SetBounds(3, 3, page.Width - 6, page.Height - 6)
        freqGraph.SetBounds(3, 3, page.Width - 6, page.Height - 6)
    End Sub

    Private Sub graphTabs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles graphTabs.SelectedIndexChanged
        ' Setting View selects the matching tab. The setter calls SelectTab only when a different
        ' tab is showing, so this round trip ends after one step.
        View = graphTabs.SelectedIndex
    End Sub

    Private Sub txtRun_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRun.Leave
        ' Val reads the leading number and ignores the rest, so "12abc" gives 12 and "abc" gives
        ' 0. Writing the value back shows what was actually stored.
        glRunNum = Val(txtRun.Text)
        txtRun.Text = CStr(glRunNum)
    End Sub

    ''' <summary>
    ''' Reads glUnits, gbEditLocked, glLogMultiple and gnSample only here, so a later change to them
    ''' is not reflected in headers, titles or the log interval until this runs again.
    ''' </summary>
    Sub FormInit()

        Try
            swatch.Start()

            'disable enhanced content on our labels
            lblRunLabel.BorderStyle = BorderStyle.None
            lblTime.BorderStyle = BorderStyle.None
            lblTimeLabel.BorderStyle = BorderStyle.None
            lblDate.BorderStyle = BorderStyle.None
            lblDateTime.BorderStyle = BorderStyle.None
            fraDataLog.BorderStyle = BorderStyle.None

            gridView.Columns("density").HeaderText = "Density (g/cm³)"
            ' do whatever is needed to set up our various input controls
            Select Case glUnits
                Case UNITS_KA
                    gridView.Columns("rate").HeaderText = "Rate (Å/s)"
                    gridView.Columns("thick").HeaderText = "Thick (kÅ)"
                    rateGraph.yTitle = "Å/s"
                    thickGraph.yTitle = "kÅ"
                Case UNITS_NM
                    gridView.Columns("rate").HeaderText = "Mass Rate (ng/cm²/s)"
                    gridView.Columns("thick").HeaderText = "Aerial Mass (µg/cm²)"
                    rateGraph.yTitle = "ng/cm²/s"
                    thickGraph.yTitle = "µg/cm²"
                Case UNITS_A
                    gridView.Columns("rate").HeaderText = "Rate (Å/s)"
                    gridView.Columns("thick").HeaderText = "Thick (Å)"
                    rateGraph.yTitle = "Å/s"
                    thickGraph.yTitle = "Å"
            End Select
            ' DoEvents and Refresh let the new headers paint before the grid is filled.
            Application.DoEvents()
            Me.Refresh()

            FillQpodGrid()
            ValidateXAxis()
            ValidateYAxis()
            ' The log interval is in seconds, with gnSample counted in tenths of a second. A
            ' glLogMultiple of 2 and gnSample of 5 give 1.0 s, which cmdFSwitch_Clicked turns into
            ' 1000 ms for tmrLog.
            gdLogInterval = glLogMultiple * gnSample * 0.1
            EditLocked = (gbEditLocked <> 0)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 starts or stops a run, and index 1 pauses or resumes it; any other index does
    ''' nothing.
    ''' </summary>
    Private Sub cmdFSwitch_Clicked(ByVal index As Short)
        Try
            Select Case index
                Case 0
                    'startStop
                    Select Case Me.RunMode
                        Case MODE_STOP
                            ' start
                            GraphSettingsToolStripMenuItem.Enabled = False
                            SampleSettingsToolStripMenuItem.Enabled = False
                            bUpdateQPods = True
                            tmrRun.Interval = 100
                            'next run number
                            glRunNum = glRunNum + 1
                            ' The run number wraps from 9999 back to 1.
                            If (glRunNum > 9999) Then glRunNum = 1
                            txtRun.Text = CStr(glRunNum)
                            GraphInit()
                            If (_optLog_1.Checked) Then
                                tmrLog.Interval = gdLogInterval * 1000
                                tmrLog.Enabled = True
                            End If
                            ' open datalog file and write headers
                            If (glLogEnabled > 0) Then
                                changeLogPath(gsLogFile)
                                LogHeader()
                            End If

                            startTime = Now()
                            startTick = Environment.TickCount
                            ' lastTick is placed one sample period, in milliseconds, before zero;
                            ' gnSample 10 gives -1000.
                            lastTick = -(gnSample * 0.1 * 1000)
                            ' RunMode is set last. Its setter swaps the buttons and clears the
                            ' rate filter, and an exception earlier in this branch leaves the form
                            ' in stop mode.
                            Me.RunMode = MODE_RUN
                        Case Else
                            ' stop
                            Me.RunMode = MODE_STOP
                            If (glLogEnabled = 1) Then
                                mbLogEvent = False
                                LogFooter()
                            End If
                            tmrLog.Enabled = False
                            GraphSettingsToolStripMenuItem.Enabled = True
                            SampleSettingsToolStripMenuItem.Enabled = True
                    End Select
                Case 1
                    ' toggle pause
                    Select Case Me.RunMode
                        Case MODE_RUN
                            Me.RunMode = MODE_PAUSE
                            ' pauseTime is recorded so resume can shift the run's start by the
                            ' paused length.
                            pauseTime = Now()
                            tmrLog.Enabled = False
                        Case MODE_PAUSE
                            Me.RunMode = MODE_RUN
                            ' Moves startTime and startTick forward by the paused length, so
                            ' elapsed time excludes the pause; a 30 s pause adds 30000 to
                            ' startTick. The log timer restarts only when _optLog_1 is checked.
                            startTime = startTime.Add(Now().Subtract(pauseTime))
                            startTick = startTick + CInt(Now().Subtract(pauseTime).TotalMilliseconds)
                            If (_optLog_1.Checked) Then
                                tmrLog.Enabled = True
                            End If
                    End Select
            End Select


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The getter reads the shared glRunMode. The setter stores the value and then updates the two
    ''' switch buttons to match it.
    ''' </summary>
    Private Property RunMode() As Short
        Get
            RunMode = glRunMode
        End Get
        Set(ByVal Value As Short)
            Try
                glRunMode = Value
                Select Case glRunMode
                    Case MODE_STOP
                        ' STM is not running in any interesting way
                        cmdFSwitch(0).Text = "&Start"
                        cmdFSwitch(0).BackColor = Color.Lime
                        ' In stop mode only the start button is shown.
                        cmdFSwitch(0).Visible = True
                        cmdFSwitch(1).Visible = False
                    ' Entering run mode, whether from start or from resume, also clears the first
                    ' rate filter.
                    Case MODE_RUN
                        ' STM is running, and acquiring data
                        cmdFSwitch(0).Text = "&Stop"
                        cmdFSwitch(0).BackColor = Color.Red
                        cmdFSwitch(0).Visible = True
                        cmdFSwitch(1).Visible = True
                        cmdFSwitch(1).Text = "&Pause"
                        'reset the filter
                        gcRateFilter(0).Clear()
                    ' Pause changes only the second button, so the first keeps the "Stop" text and
                    ' red colour set in run mode.
                    Case MODE_PAUSE
                        ' STM is running, but we aren't acquiring data
                        cmdFSwitch(0).Visible = True
                        cmdFSwitch(1).Visible = True
                        cmdFSwitch(1).Text = "&Resume"
                End Select
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Stores mlView, selects the matching tab if it is not already showing, and repaints the form.
    ''' A value matching no VIEW_* constant is stored without changing the tab.
    ''' </summary>
    Public Property View() As Integer
        Get
            View = mlView
        End Get
        Set(ByVal Value As Integer)
            mlView = Value
            Select Case mlView
                Case VIEW_STM
                    ' The check avoids calling SelectTab on the tab already shown, which keeps the
                    ' SelectedIndexChanged round trip from repeating.
                    If Not (graphTabs.SelectedTab.Name.Equals("stmTab")) Then graphTabs.SelectTab("stmTab")
                Case VIEW_RATE
                    Select Case glUnits
                        Case 0
                        Case 1
                        Case 2
                    End Select
                    ValidateYAxis()
                    If Not (graphTabs.SelectedTab.Name.Equals("rateTab")) Then graphTabs.SelectTab("rateTab")
                Case VIEW_THICK
                    Select Case glUnits
                        Case 0
                        Case 1
                        Case 2
                    End Select
                    ValidateYAxis()
                    If Not (graphTabs.SelectedTab.Name.Equals("thickTab")) Then graphTabs.SelectTab("thickTab")
                Case VIEW_FREQ
                    ' The frequency Y-range boxes are filled from the frequency graph's first line
                    ' before the axes are validated.
                    freqYMax.Text = freqGraph.lines(0).yMaxRange.ToString
                    freqYMin.Text = freqGraph.lines(0).yMinRange.ToString
                    ValidateYAxis()
                    If Not (graphTabs.SelectedTab.Name.Equals("freqTab")) Then
                        graphTabs.SelectTab("freqTab")
                    End If
            End Select
            Me.Refresh()
        End Set
    End Property

    Private Function ValidateYAxis() As Boolean
        ValidateYAxis = False
    End Function
    Private Function ValidateXAxis() As Boolean
        ValidateXAxis = False
    End Function
    ''' <summary>
    ''' Writes one line per reading from 0 to readingCount-1: timestamp, freq, rate, thick,
    ''' timeError, then the gap from the previous timestamp. On the first line the sixth field is
    ''' empty but the trailing ", " is kept. Timestamps of 100 and 150 end the second line with ",
    ''' 50". The file is created or replaced.
    ''' </summary>
    Private Sub dumpReadings(ByVal fn As String)
        Dim s As String
        Dim i As Integer

        s = ""
        For i = 0 To readingCount - 1
            s = s & readings(i).timestamp.ToString & ", " & readings(i).freq.ToString & ", " & readings(i).rate.ToString _
            & ", " & readings(i).thick.ToString & ", " & readings(i).timeError.ToString & ", "
            If (i > 0) Then
                s = s & (readings(i).timestamp - readings(i - 1).timestamp).ToString
            End If
            s = s & ControlChars.NewLine
        Next
        System.IO.File.WriteAllText(fn, s)
    End Sub

End Class
