''' <summary>
''' The tests drive the main form inside Ui.Run by clicking its controls with PerformClick, then
''' check control text, shared globals, notices and files written to disk. Ui.Pump lets the form's
''' timers tick for a set time, so any check that depends on elapsed time or a later write comes
''' after a pump. The shared globals (glRunNum, gsLogFile, gnLogType, gdLogInterval, glRunMode) are
''' set and read directly, so a value one test leaves behind is still there for the next.
''' </summary>
Public Class CommandTests
    <Fact>
    Public Sub StartPauseResumeAndStopRunTheRun()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   ' The run number is read before Start because Start is expected to raise it by
                   ' one. For example, 7 here means txtRun must show "8".
                   Dim run As Integer = glRunNum
                   main._cmdFSwitch_0.PerformClick()
                   Assert.Equal("&Stop", main._cmdFSwitch_0.Text)
                   Assert.Equal(Color.Red, main._cmdFSwitch_0.BackColor)
                   Assert.Equal(CStr(run + 1), main.txtRun.Text)
                   ' Pumping a little over two seconds lets the timers run long enough for the
                   ' elapsed-time label to move off zero.
                   Ui.Pump(2100)
                   Assert.NotEqual("00:00:00", main.lblTime.Text)

                   main._cmdFSwitch_1.PerformClick()
                   Assert.Equal(MODE_PAUSE, glRunMode)
                   Assert.Equal("&Resume", main._cmdFSwitch_1.Text)
                   main._cmdFSwitch_1.PerformClick()
                   Assert.Equal(MODE_RUN, glRunMode)
                   Assert.Equal("&Pause", main._cmdFSwitch_1.Text)

                   main._cmdFSwitch_0.PerformClick()
                   Assert.Equal(MODE_STOP, glRunMode)
                   Assert.Equal("&Start", main._cmdFSwitch_0.Text)
                   ' After Stop the second switch is hidden, so pause and resume are offered only
                   ' during a run.
                   Assert.False(main._cmdFSwitch_1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub RunWithDataLogOnWritesHeaderTimeLinesAndFooter()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   gsLogFile = IO.Path.Combine(IO.Path.GetTempPath(), "stm2-run.log")
                   gnLogType = LogType.NOAPPEND
                   ' With 0.3 s between entries, the one-second pump below should produce about
                   ' three time lines.
                   gdLogInterval = 0.3
                   ' Checking option 1 turns logging on, and checking option 0 after Stop turns it
                   ' off again.
                   main._optLog_1.Checked = True
                   main._cmdFSwitch_0.PerformClick()
                   Ui.Pump(1000)
                   main._cmdFSwitch_0.PerformClick()
                   main._optLog_0.Checked = True

                   Dim lines() As String = IO.File.ReadAllLines(gsLogFile)
                   Assert.StartsWith("Start Log" & vbTab & "Run: " & glRunNum, lines(0))
                   Assert.Equal("Time", lines(1))
                   ' Three fixed lines (the Start header, "Time" and the Stop footer) plus about
                   ' three timed lines gives 6. The 5 to 7 range allows one tick more or fewer.
                   Assert.InRange(lines.Length, 5, 7)
                   ' Each timed line is a number followed by a comma and a space, with nothing
                   ' after it.
                   Assert.Matches("^[0-9.]+, $", lines(2))
                   Assert.StartsWith("Stop Log" & vbTab & "Run: " & glRunNum, lines.Last())
               End Sub)
    End Sub

    <Fact>
    Public Sub FindRefreshSearchesAgainAndTellsOfNoUnit()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   main.btnFind.PerformClick()
                   ' Exactly one notice is expected, and it is the no-unit message.
                   Assert.Equal({"No STM-2s detected." & vbCrLf & "Connect STM-2 to USB port and press Find."}, Ui.Notices)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpAboutOpensTheAboutBox()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   main.mnuHelpAbout.PerformClick()
                   Dim about As frmAbout = STM2.My.MyProject.Forms.frmAbout
                   Assert.True(about.Visible)
                   Assert.StartsWith("Version 1.40", about._lblAbout_1.Text)
                   about.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub RightClickOnTheFrequencyGraphOpensGraphSettings()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   ' Ui.Raise calls the panel's protected OnMouseClick with a right click at (10,
                   ' 10), which a test cannot reach directly.
                   Ui.Raise(main.freqGraph.ViewPanel, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0))
                   Dim settings As GraphSet = STM2.My.MyProject.Forms.GraphSet
                   Assert.True(settings.Visible)
                   Assert.Empty(Ui.Notices)
                   ' The settings form is expected to open showing the graph's current y maximum.
                   Assert.Equal(main.freqGraph.yMaxRange, settings.freqYMax.Value)
                   ' The X step moves in tenths, and shows them.
                   Dim xStep As NumericUpDown = settings.freqXAxisRes
                   xStep.UpButton()
                   Assert.Equal(xStep.Value, CDec(xStep.Text))
                   settings.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SampleSettingsTakesTheLogFileChosenForTheLogTypeChecked()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   Dim chosen As String = IO.Path.Combine(IO.Path.GetTempPath(), "stm2-chosen.log")
                   ' With the per-run log type, the expected name adds "_" and the run number
                   ' before the extension. For example, stm2-chosen.log in run 12 becomes
                   ' stm2-chosen_12.log.
                   Dim perRun As String = IO.Path.Combine(IO.Path.GetTempPath(), "stm2-chosen_" & glRunNum & ".log")
                   IO.File.Delete(chosen)
                   main.SampleSettingsToolStripMenuItem.PerformClick()
                   Dim settings As SampleSettings = STM2.My.MyProject.Forms.SampleSettings
                   settings._optLogType_2.Checked = True
                   ' Select opens the file dialog on the chosen file, and it is accepted there.
                   Dim dialog As SaveFileDialog = GetType(SampleSettings).GetField("saveDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(settings)
                   dialog.FileName = chosen
                   settings.btnSelect.PerformClick()
                   Assert.EndsWith(IO.Path.GetFileName(perRun), settings.txtFileName.Text)
                   settings.btnOK.PerformClick()
                   Assert.Equal(LogType.NEWFILE, gnLogType)
                   ' gsLogFile keeps the chosen base name, while gsCurrentLogFile holds the
                   ' per-run name.
                   Assert.Equal(chosen, gsLogFile)
                   Assert.Equal(perRun, gsCurrentLogFile)
               End Sub)
    End Sub

    <Fact>
    Public Sub JpgFolderChosenIsKeptAndJpgCommandsSaveTheCurrentViewAndEachViewThere()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "stm2-captures")
                   ' The folder is recreated empty so that each Single() call below finds exactly
                   ' one capture.
                   If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
                   IO.Directory.CreateDirectory(folder)
                   STM2.My.MySettings.Default.captureFolder = folder
                   ' Select JPG Folder opens in the capture folder and is accepted there.
                   main.SaveInFolderToolStripMenuItem.PerformClick()
                   Assert.Equal(folder, STM2.My.MySettings.Default.captureFolder)
                   main.View = VIEW_RATE

                   main.CurrentViewToolStripMenuItem.PerformClick()
                   ' Deleting the single Rate capture means the all-views command must leave
                   ' exactly one file for each tab.
                   IO.File.Delete(IO.Directory.GetFiles(folder, "STM2 Rate *.jpg").Single())
                   main.AllViewsToolStripMenuItem.PerformClick()
                   ' Saving all views must return the form to the view it showed before.
                   Assert.Equal(VIEW_RATE, main.View)
                   ' A point in the middle of the graphs is dark on the graph views, light on the STM-2 view.
                   Dim inGraph As Point = main.PointToScreen(main.graphTabs.Location) - New Size(main.Location) + New Size(main.graphTabs.Width \ 2, main.graphTabs.Height \ 2)
                   For Each tab As String In {"STM-2", "Rate", "Thickness", "Frequency"}
                       Dim files() As String = IO.Directory.GetFiles(folder, "STM2 " & tab & " *.jpg")
                       Using jpg As New Bitmap(files.Single())
                           Assert.Equal(main.Size, jpg.Size)
                           Assert.Equal(tab <> "STM-2", jpg.GetPixel(inGraph.X, inGraph.Y).GetBrightness() < 0.2)
                       End Using
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintPrintsTheCurrentViewOnTheChosenPrinter()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   ' Printed output is looked for under HOME in a PDF folder. The count taken
                   ' first lets a single new file be detected.
                   Dim pdfs As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
                   IO.Directory.CreateDirectory(pdfs)
                   Dim before As Integer = IO.Directory.GetFiles(pdfs, "*.pdf").Length
                   main.View = VIEW_FREQ
                   main.mnuPrint.PerformClick()
                   Assert.Equal("PDF", main.selectedPrinter.PrinterName)
                   ' The file appears only after printing completes, so the test polls every 200
                   ' ms for up to 30 seconds.
                   Dim until As Date = Now.AddSeconds(30)
                   While IO.Directory.GetFiles(pdfs, "*.pdf").Length = before And Now < until
                       Ui.Pump(200)
                   End While
                   Assert.Equal(before + 1, IO.Directory.GetFiles(pdfs, "*.pdf").Length)
               End Sub)
    End Sub
End Class
