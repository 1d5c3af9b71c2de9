' Runs the main form's channel table, polls readings and logs them, and opens and saves setup
' files. The constructor builds the per-channel controls in qpodsRows and places them in
' gridQPods. The first tmrDate tick starts the devices, enables tmrRun and turns tmrDate into a
' once-a-second clock. Each tmrRun tick calls GetReadings, which fills gdRdgs and gbRdgNew, the
' grid rows and the graphs; LogReadings later writes from those same arrays. The channel controls
' and handlers share gsChanSN, gsChanName, gbChanActive and msEditValue, and mbChanging defers row
' rebuilds while FillQpodGrid is repopulating the table.
#Region "Imports"

Imports System.ComponentModel
Imports System.Drawing.Printing


#End Region
Partial Friend Class remain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled in the constructor from _optLog_0 and _optLog_1 so the two buttons can be reached by
    ''' index.
    ''' </summary>
    Public optLog(1) As System.Windows.Forms.RadioButton
    Private WithEvents cellEdit As New TextBox
    ''' <summary>
    ''' Indexes 0 and 1 are filled in the constructor from _cmdFSwitch_0 and _cmdFSwitch_1; the
    ''' first tmrDate tick gives focus to index 0.
    ''' </summary>
    Public cmdFSwitch(2) As System.Windows.Forms.Button
    ''' <summary>
    ''' lblTime shows Now minus this value, and only while RunMode is MODE_RUN.
    ''' </summary>
    Dim startTime As Date = Now
    ''' <summary>
    ''' Re-entry guard for tmrRun_Tick: a tick that arrives while GetReadings is still running is
    ''' dropped, not queued.
    ''' </summary>
    Dim bWorking As Boolean = False
    ''' <summary>
    ''' When set, the next GetReadings sends gnSample to the device of each active channel, clearing
    ''' the flag first.
    ''' </summary>
    Public bUpdateQPods As Boolean = False
    Dim pauseTime As Date = Now
    Public elapsedTime As New Timer
    ''' <summary>
    ''' True until the first tmrDate tick has run the start-up sequence.
    ''' </summary>
    Dim mbLoading As Boolean = True
    ''' <summary>
    ''' While FillQpodGrid repopulates the channel controls, checkbox changes only set
    ''' mbChangePending, so the row rebuild runs once at the end.
    ''' </summary>
    Dim mbChanging As Boolean = False
    Dim mbChangePending As Boolean = False

    Public readings(6000) As loginfo
    Public readingCount As Integer = 0
    Public readingTimes(10) As Integer
    Public mbLogEvent As Boolean = False

    Public swatch As New Stopwatch


    Public log As String = ""
    Dim bResizing As Boolean = False

    Dim openDialog As New OpenFileDialog
    Dim saveDialog As New SaveFileDialog
    Dim activityRowCount As Integer = 0
    ''' <summary>
    ''' Header labels for row 0 of gridQPods, created by initQPodTable.
    ''' </summary>
    Public qpodsHeader(QPODS_TABLE_NUMCOLS) As System.Windows.Forms.Label
    ''' <summary>
    ''' Eight channel rows of table controls: a CheckBox at QPODS_TABLE_SHOW, a TextBox at
    ''' QPODS_TABLE_NAME, and ComboBoxes at QPODS_TABLE_SN and QPODS_TABLE_LINECOLOR. Loops run to
    ''' LAST_CHAN over the first index, so LAST_CHAN must not exceed 7.
    ''' </summary>
    Public qpodsRows(7, QPODS_TABLE_NUMCOLS) As Object
    Dim qpodsRowCount As Integer = 0
    Dim gridQpodsWidthPrefered As Integer = 710
    Dim gridQpodsHeightPrefered As Integer = 250
    Dim resizing As Boolean = False

    ''' <summary>
    ''' Builds the Start Log line and the column-title line as one string joined by vbCrLf, and
    ''' appends both in a single write.
    ''' </summary>
    Private Sub LogHeader()

        Dim ind As Integer
        Dim channelSN, line As String

        log = ""
        line = "Start Log" & vbTab & "Run: " & glRunNum & vbTab & "Date: " & Today.ToShortDateString & "   Time: " & TimeOfDay.ToString("h:mm:ss") & vbCrLf

        'headers for channel info
        line = line & "Time"
        ' Each of the first activityRowCount grid rows adds three titles that begin with its "sn"
        ' cell. For example, two rows with serials A and B in Angstrom units give "Time, A Rate
        ' (Å/s), A Thick (Å), A Frequency (Hz), B Rate (Å/s), ...". A glUnits value matching none
        ' of the cases adds nothing for that row.
        For ind = 1 To activityRowCount
            channelSN = gridView.Rows((ind - 1)).Cells("sn").Value
            Select Case glUnits
                Case enmUnitsShow.KiloAngstrom
                    line = line & ", " & channelSN & " Rate (Å/s), " & channelSN & " Thick (kÅ), " & channelSN & " Frequency (Hz)"
                Case enmUnitsShow.Gram
                    line = line & ", " & channelSN & " MassRate , " & channelSN & " Mass (g), " & channelSN & " Frequency (Hz)"
                Case enmUnitsShow.Angstrom
                    line = line & ", " & channelSN & " Rate (Å/s), " & channelSN & " Thick (Å), " & channelSN & " Frequency (Hz)"
            End Select
        Next ind

        ' In VB an empty string equals Nothing, so the header is built but not written when the
        ' path is either Nothing or empty.
        If gsCurrentLogFile <> Nothing Then
            System.IO.File.AppendAllText(gsCurrentLogFile, line & vbCrLf)
        End If

    End Sub

    ''' <summary>
    ''' Appends a single Stop Log line that matches the header's format, under the same no-file
    ''' rule.
    ''' </summary>
    Private Sub LogFooter()

        Dim line As String


        line = "Stop Log" & vbTab & "Run: " & glRunNum & vbTab & "Date: " & Today.ToShortDateString & "   Time: " & TimeOfDay.ToString("h:mm:ss")

        If gsCurrentLogFile <> Nothing Then
            System.IO.File.AppendAllText(gsCurrentLogFile, line & vbCrLf)
        End If

    End Sub

    ''' <summary>
    ''' Appends one data line: the tick time, then rate, thickness and frequency for each channel
    ''' that the latest GetReadings marked in gbRdgNew. Every field ends in ", ", so the line ends
    ''' with a separator. The function returns True whether or not a file is set. For example,
    ''' ticktime 3.5, rate 1.5, thickness 0.25 and frequency 5000000 give "3.50, 01.50, 00.250,
    ''' 5000000.00, ".
    ''' </summary>
    Private Function LogReadings(ByVal ticktime As Double) As Boolean
        Dim rdg As Int16


        Dim line As String = Format(ticktime, "0.00") & ", " 'string the current time

        'Rates are expanded
        For rdg = 0 To LAST_CHAN
            ' A channel without a fresh reading adds no fields to the line.
            If gbRdgNew(rdg) Then
                'output the channel data
                line = line & Format(gdRdgs(rdg, enmQPodD.Rate), "00.00") & ", " & Format(gdRdgs(rdg, enmQPodD.Thickness), "00.000") & ", " & Format(gdRdgs(rdg, enmQPodD.Frequency), "0.00") & ", "
            End If
        Next rdg

        LogReadings = True
        If gsCurrentLogFile <> Nothing Then
            System.IO.File.AppendAllText(gsCurrentLogFile, line & vbCrLf)
        End If
    End Function

    ''' <summary>
    ''' GetReadings runs on the UI thread, and bWorking keeps it from being entered twice.
    ''' </summary>
    Private Sub tmrRun_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrRun.Tick

        If Not bWorking Then
            bWorking = True
            GetReadings()
            bWorking = False
        End If

    End Sub

    ''' <summary>
    ''' Reads each active channel into gdRdgs, gbRdgNew and its grid row, in the units glUnits
    ''' selects. While a run is on, each sample period adds a point at the elapsed seconds to the
    ''' channel's line on each graph.
    ''' </summary>
    Private Sub GetReadings()
        ' Receives the device values by the RDG_RATE, RDG_THK, RDG_FREQ and RDG_LIFE indexes,
        ' which must lie in 0 to 3.
        Dim aRdg(3) As Double
        Dim ch, line, rc, g As Integer
        Dim rate, thick As Double
        Dim pt(0) As PointF
        ' Milliseconds since startTick. A graph point is due only in run mode and once at least
        ' gnSample × 100 ms have passed since lastTick. With gnSample 5 and lastTick 1000, elapsed
        ' 1400 gives no point and 1500 gives one.
        Dim elapsed As Integer = Environment.TickCount - startTick
        Dim addPoint As Boolean = (RunMode = MODE_RUN) And (elapsed - lastTick >= gnSample * 100)

        ' Sample settings are pushed before any reading is taken, so the readings of this tick
        ' already follow the new period.
        If bUpdateQPods Then
            bUpdateQPods = False
            For ch = 0 To LAST_CHAN
                If gbChanActive(ch) Then gQPodV2.Samples(gsChanSN(ch), gnSample)
            Next ch
        End If
        ' lastTick is moved once, before the loop, so every channel plotted on this tick shares
        ' the same x value and period.
        If addPoint Then lastTick = elapsed

        For ch = 0 To LAST_CHAN
            ' Every channel starts the tick as stale, so inactive channels and failed reads leave
            ' gbRdgNew False for LogReadings.
            gbRdgNew(ch) = False
            If gbChanActive(ch) Then
                ' 0 is a reading; 8 (crystal failed) is one too, with -1 for the frequency. The
                ' array is cleared for each channel, so no values of another channel are taken.
                Array.Clear(aRdg, 0, aRdg.Length)
                rc = gQPodV2.GetReading(gsChanSN(ch), aRdg)
                If rc = QPOD_ERROR.QPOD_SUCCESS Or rc = QPOD_ERROR.QPOD_XTALFAIL Then
                    gbRdgNew(ch) = True
                    rate = aRdg(RDG_RATE)
                    thick = aRdg(RDG_THK)
                    ' For UNITS_A, only the thickness is scaled: 1.234 becomes 1234. Rate is left
                    ' as read, and units other than the two cases keep both raw values.
                    Select Case glUnits
                        Case UNITS_NM
                            ' Å/s and kÅ times g/cm³ give ng/cm²/s and µg/cm² with a factor of 10.
                            rate = rate * gdDensity(ch) * 10
                            thick = thick * gdDensity(ch) * 10
                        Case UNITS_A
                            thick = thick * 1000
                    End Select
                    ' The rate is filtered after unit conversion, and the filter's average is what
                    ' gets stored, shown and plotted. Thickness is not filtered.
                    gcRateFilter(ch).Push(rate)
                    rate = gcRateFilter(ch).Average
                    gdRdgs(ch, RDG_RATE) = rate
                    gdRdgs(ch, RDG_THK) = thick
                    gdRdgs(ch, RDG_FREQ) = aRdg(RDG_FREQ)
                    gdRdgs(ch, RDG_LIFE) = aRdg(RDG_LIFE)
                    ' Rows are matched by their "id" cell, not their position. Every row with this
                    ' channel's id is updated, and a channel with no row updates none.
                    For line = 0 To gridView.RowCount - 1
                        If gridView.Rows(line).Cells("id").Value = ch Then
                            gridView.Rows(line).Cells("rate").Value = rate.ToString(glRateFmt)
                            gridView.Rows(line).Cells("thick").Value = thick.ToString("0.000")
                            gridView.Rows(line).Cells("freq").Value = aRdg(RDG_FREQ).ToString("0.0")
                            gridView.Rows(line).Cells("life").Value = aRdg(RDG_LIFE).ToString("0.0")
                        End If
                    Next line
                    ' The x value is in seconds: elapsed 1500 ms plots at 1.5. A frequency of
                    ' 5000000 Hz plots as 5.0. Each channel's line is re-enabled on every point it
                    ' receives.
                    If addPoint Then
                        ' The frequency graph is in MHz.
                        Dim graphs() As ALNENEX.ALNENEXGraph = {rateGraph, thickGraph, freqGraph}
                        Dim values() As Double = {rate, thick, aRdg(RDG_FREQ) / 1000000}
                        For g = 0 To 2
                            pt(0) = New PointF(elapsed / 1000, values(g))
                            graphs(g).lines(ch).enabled = True
                            graphs(g).appendData(ch, 1, pt, True)
                            If graphs(g).lines(ch).xAxisScrollFlag Then graphs(g).scrollTo(graphs(g).lines(ch).xScrollMin)
                        Next g
                    End If
                End If
            End If
        Next ch
    End Sub

    ''' <summary>
    ''' The first tick runs the start-up sequence, and every tick after it refreshes the date and
    ''' time labels.
    ''' </summary>
    Private Sub tmrDate_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrDate.Tick

        'initial conditions for the start of the program
        If mbLoading Then
            ' The timer is stopped while start-up runs so that no further tick lands in it. It is
            ' turned back on at a 1000 ms interval afterwards.
            tmrDate.Enabled = False
            Me.Show()

            InitQPods()

            ' RunMode is set to stop before tmrRun starts, so GetReadings updates the grid but
            ' adds no graph points until a run begins.
            RunMode = MODE_STOP
            tmrRun.Enabled = True
            cmdFSwitch(0).Focus()

            'this effectively turns tmrDate into a one second counter
            tmrDate.Interval = 1000
            tmrDate.Enabled = True

            mbLoading = False

            LoadData()
            ' Lays the form out again after LoadData has filled it.
            remain_Resize(Nothing, Nothing)

        End If

        lblDate.Text = Now.ToLongTimeString
        lblDateTime.Text = Now.ToShortDateString
        ' For example, a run started 1 h 2 min 3 s ago shows "01:02:03". TimeSpan's hh is only the
        ' hours part, so whole days are not shown.
        If RunMode = MODE_RUN Then
            lblTime.Text = Now.Subtract(startTime).ToString("hh\:mm\:ss")
        End If
    End Sub

    Private Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Writes the current settings back to the path in My.Settings.Setup, without asking.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        IniWrite(My.Settings.Setup)
    End Sub
    ''' <summary>
    ''' A cancelled dialog or an empty name writes nothing and keeps the current setup path. The
    ''' title is rebuilt from SetupFile in every case.
    ''' </summary>
    Private Sub mnuSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveAs.Click
        Dim pos As Integer
        Dim sfdSaveAs As New SaveFileDialog

        With sfdSaveAs
            .Filter = "Setup files (*.cfg)|*.cfg"
            .FilterIndex = 1
            .DefaultExt = "cfg"
            .InitialDirectory = My.Application.Info.DirectoryPath
            .FileName = My.Settings.Setup

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                If sfdSaveAs.FileName <> "" Then
                    My.Settings.Setup = .FileName
                    IniWrite(My.Settings.Setup)
                End If
            End If
        End With

        ' The substring starts at the backslash, so the backslash stays in the title: a path
        ' ending in "\a.cfg" shows "STM-2 - [\a.cfg]". With no backslash, the whole name is shown.
        pos = SetupFile.LastIndexOf("\")
        If pos < 0 Then
            pos = 0
        End If
        Me.Text = "STM-2 - [" + SetupFile.Substring(pos) + "]"

    End Sub
    ''' <summary>
    ''' IniRead, FormInit and LoadData run even when the dialog is cancelled, so the current setup
    ''' file is read again and the form is rebuilt from it.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click
        Dim pos As Integer

        With openDialog
            .Filter = "Setup files (*.cfg)|*.cfg"
            .FilterIndex = 1
            .InitialDirectory = My.Application.Info.DirectoryPath
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                If openDialog.FileName <> "" Then
                    My.Settings.Setup = .FileName
                End If
            End If
        End With

        IniRead(My.Settings.Setup)

        pos = SetupFile.LastIndexOf("\")
        If pos < 0 Then
            pos = 0
        End If
        Me.Text = "STM-2 - [" + SetupFile.Substring(pos) + "]"

        FormInit()
        LoadData()

    End Sub

    ''' <summary>
    ''' Locks or unlocks the name, density, Z ratio and tooling cells of the first activityRowCount
    ''' grid rows. Locked cells take the grid's background colour and unlocked cells turn white, so
    ''' the state can be seen; the tooltips change to match.
    ''' </summary>
    Public WriteOnly Property EditLocked() As Boolean
        Set(ByVal Value As Boolean)
            Dim line As Integer
            Dim cellBackColor As Color

            If Value Then
                cellBackColor = gridView.BackColor
            Else
                cellBackColor = Color.White
            End If

            For line = 0 To activityRowCount - 1
                gridView.Rows(line).Cells("qpname").Style.BackColor = cellBackColor
                gridView.Rows(line).Cells("qpname").ReadOnly = Value
                If Value Then
                    gridView.Rows(line).Cells("qpname").ToolTipText = "Material or Sensor name - (edit locked)"
                Else
                    gridView.Rows(line).Cells("qpname").ToolTipText = "Material or Sensor name."
                End If
                gridView.Rows(line).Cells("density").Style.BackColor = cellBackColor
                gridView.Rows(line).Cells("density").ReadOnly = Value
                If Value Then
                    gridView.Rows(line).Cells("density").ToolTipText = "Material density in gm/cc3 - (edit locked)"
                Else
                    gridView.Rows(line).Cells("density").ToolTipText = "Enter material density in gm/cc3."
                End If
                gridView.Rows(line).Cells("zratio").Style.BackColor = cellBackColor
                gridView.Rows(line).Cells("zratio").ReadOnly = Value
                If Value Then
                    gridView.Rows(line).Cells("zratio").ToolTipText = "Material Z Ratio - (edit locked)"
                Else
                    gridView.Rows(line).Cells("zratio").ToolTipText = "Enter material Z Ratio."
                End If
                gridView.Rows(line).Cells("tooling").Style.BackColor = cellBackColor
                gridView.Rows(line).Cells("tooling").ReadOnly = Value
                If Value Then
                    gridView.Rows(line).Cells("tooling").ToolTipText = "Sensor tooling factor - (edit locked)"
                Else
                    gridView.Rows(line).Cells("tooling").ToolTipText = "Enter sensor tooling factor."
                End If
            Next line

            gridView.Refresh()

        End Set
    End Property

    ''' <summary>
    ''' Refills every serial-number list with a blank entry, every serial already assigned to a
    ''' channel, and every device found. It then reselects each channel's serial through qpodStatus
    ''' and restarts tmrRun.
    ''' </summary>
    Public Sub FillQpodGrid()
        Dim cbxQpod As ComboBox
        Dim chkQPod As CheckBox
        Dim ind, selectNode As Short
        Dim foundCt As Integer
        Dim foundSTM2(7) As String

        mbChanging = True

        'add any qpods that have been found
        foundCt = gQPodV2.FindSTM2(foundSTM2)
        For ind = 0 To LAST_CHAN
            cbxQpod = qpodsRows(ind, QPODS_TABLE_SN)
            chkQPod = qpodsRows(ind, QPODS_TABLE_SHOW)
            ' The leading blank entry lets a channel be set to no device.
            cbxQpod.Items.Clear()
            cbxQpod.Items.Add("")

            For selectNode = 0 To LAST_CHAN
                If gsChanSN(selectNode) <> "" Then
                    cbxQpod.Items.Add(gsChanSN(selectNode))
                End If
            Next selectNode

            If foundCt > 0 Then
                For selectNode = 0 To foundCt - 1
                    If foundSTM2(selectNode) <> Nothing Then
                        cbxQpod.Items.Add(foundSTM2(selectNode))
                    End If
                Next selectNode
            End If
        Next ind

        ' Runs after the lists are filled, so FindStringExact can find each assigned serial.
        ' mbChanging is still True here, so a CheckChanged raised meanwhile only marks the rebuild
        ' as pending.
        qpodStatus()
        mbChanging = False
        If mbChangePending Then
            rows_Changed()
        End If

        ' Stopping and starting tmrRun restarts its interval after the table work.
        tmrRun.Stop()
        tmrRun.Start()

    End Sub

    ''' <summary>
    ''' Copies gsChanName and gsChanSN into the channel controls and into the grid's "qpname" cells.
    ''' It sets gbChanActive from whether the device exists, and shows missing devices in strikeout.
    ''' Returns True when at least one channel is active.
    ''' </summary>
    Public Function qpodStatus() As Boolean
        Dim cbxQpod As ComboBox
        Dim chkQPod As CheckBox
        Dim ind As Integer
        Dim anyActive As Boolean = False
        Dim line As Integer

        For ind = 0 To LAST_CHAN
            Dim txbQpod As TextBox = qpodsRows(ind, QPODS_TABLE_NAME)
            txbQpod.Text = gsChanName(ind)
            cbxQpod = qpodsRows(ind, QPODS_TABLE_SN)
            ' FindStringExact returns -1 when the serial is not in the list, and that clears the
            ' selection.
            cbxQpod.SelectedIndex = cbxQpod.FindStringExact(gsChanSN(ind))
            chkQPod = qpodsRows(ind, QPODS_TABLE_SHOW)
            gbChanActive(ind) = gQPodV2.exists(gsChanSN(ind))
            If gbChanActive(ind) Then
                cbxQpod.Font = normalFont
                anyActive = True
            Else
                cbxQpod.Font = strikeoutFont
            End If
        Next ind

        ' Each grid row's "id" cell gives the channel whose name it shows.
        For line = 0 To gridView.RowCount - 1
            ind = gridView.Rows(line).Cells("id").Value
            gridView.Rows(line).Cells("qpname").Value = gsChanName(ind)
        Next line

        Return anyActive

    End Function


#Region "Form Setup (Initial code)"
    ''' <summary>
    ''' Restores the saved window position and size unless the size is zero or the rectangle lies
    ''' outside every screen's working area, in which case the form is centred.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim stmStartPos As Point = New Point(My.Settings.mainPosX, My.Settings.mainPosY)
        Dim stmStartSize As Size = New Size(My.Settings.mainSizeX, My.Settings.mainSizeY)
        Dim outOfBounds As Boolean

        outOfBounds = True
        ' outOfBounds stays True only when no screen's working area intersects the saved
        ' rectangle; a single screen that does intersect clears it.
        For Each s As Screen In Screen.AllScreens
            outOfBounds = outOfBounds And s.WorkingArea.IntersectsWith(New Rectangle(stmStartPos, stmStartSize)) = False
        Next
        If My.Settings.mainSizeX = 0 Or My.Settings.mainSizeY = 0 Or outOfBounds Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = stmStartPos
            Me.Size = stmStartSize
        End If


        ' The rows must exist before initQPodTable places them in gridQPods.
        initQPodRows()

        initQPodTable()

        optLog(0) = _optLog_0
        optLog(1) = _optLog_1

        cmdFSwitch(0) = _cmdFSwitch_0
        cmdFSwitch(1) = _cmdFSwitch_1


        View = VIEW_STM

        'Check to see if the captures folder exists
        If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath + "\captures") Then
            System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath + "\captures")
        End If
        ' An empty captureFolder setting falls back to the captures folder created just above.
        If My.Settings.captureFolder = "" Then My.Settings.captureFolder = My.Application.Info.DirectoryPath + "\captures"
        'change the current priority of the STM2 to high.
        System.Diagnostics.Process.GetCurrentProcess.PriorityClass = ProcessPriorityClass.High

    End Sub

    ''' <summary>
    ''' Creates the four controls of each channel row and wires their handlers. It then selects each
    ''' row's saved line colour. normalFont comes from a default TextBox, and strikeoutFont is its
    ''' strikeout copy that qpodStatus uses for missing devices.
    ''' </summary>
    Private Sub initQPodRows()
        Dim cbxQpod As ComboBox


        Dim txbQpod As TextBox
        Dim lstColors As Collections.Generic.List(Of String)
        Dim chkQPod As CheckBox
        Dim colorKnown As KnownColor

        Dim currentColor As Color
        Dim ind As Integer
        Dim item As System.Collections.IEnumerator

        txbQpod = New TextBox
        normalFont = txbQpod.Font.Clone
        strikeoutFont = New Font(normalFont.FontFamily, normalFont.Size, FontStyle.Strikeout)

        ' Minimal assignment, the rest is done dynamicly
        For ind = 0 To LAST_CHAN


            'Channel Show
            chkQPod = New CheckBox
            ' Channel numbers are shown 1-based: index 0 is labelled "1".
            chkQPod.Text = (ind + 1).ToString
            chkQPod.Height = 28
            chkQPod.Width = 40
            chkQPod.Font = normalFont
            AddHandler chkQPod.CheckedChanged, AddressOf qpodShow_CheckChanged
            qpodsRows(ind, QPODS_TABLE_SHOW) = chkQPod
            ToolTips.SetToolTip(chkQPod, "Show Measurement Channel on Grid.")

            'Channel Name
            txbQpod = New TextBox
            txbQpod.Text = ""
            txbQpod.ReadOnly = False
            txbQpod.BorderStyle = BorderStyle.None
            txbQpod.Height = 28
            txbQpod.Width = 80
            txbQpod.Font = normalFont
            ' QPodEditHandler reads the index back with Substring(5), so this "Name n" pattern
            ' must not change.
            txbQpod.Name = "Name " + ind.ToString
            AddHandler txbQpod.Enter, AddressOf QPodEditEntry
            AddHandler txbQpod.Leave, AddressOf QPodEditHandler
            qpodsRows(ind, QPODS_TABLE_NAME) = txbQpod
            ToolTips.SetToolTip(txbQpod, "Channel Name on Grid.")


            'Channel STM2 serial number
            cbxQpod = New ComboBox
            cbxQpod.Text = ""
            cbxQpod.BackColor = gridView.BackColor
            cbxQpod.Height = 28
            cbxQpod.Width = 85
            cbxQpod.Font = normalFont
            ' The serial handlers parse the index with Substring(2): "SN 3" gives " 3", which
            ' Integer.Parse reads as 3.
            cbxQpod.Name = "SN " + ind.ToString
            AddHandler cbxQpod.DropDown, AddressOf qpodCombo_DropDownOpen
            AddHandler cbxQpod.DropDownClosed, AddressOf qpodCombo_DropDownClose
            AddHandler cbxQpod.TextChanged, AddressOf qpodCombo_TextChanged
            AddHandler cbxQpod.Leave, AddressOf qpodCombo_Leave
            AddHandler cbxQpod.Enter, AddressOf QPodEditEntry
            qpodsRows(ind, QPODS_TABLE_SN) = cbxQpod
            ToolTips.SetToolTip(cbxQpod, "STM2 serial number assigned to channel. Strike through indicates not connected.")

            'Channel LineColor
            cbxQpod = New ComboBox
            cbxQpod.Sorted = True
            cbxQpod.Text = ""
            cbxQpod.BackColor = gridView.BackColor
            cbxQpod.Height = 28
            cbxQpod.Width = 100
            cbxQpod.Font = normalFont
            ' qpodComboLineColor_TextChanged matches the exact names "LC 0" to "LC 7" to choose
            ' which setting to write.
            cbxQpod.Name = "LC " + ind.ToString
            AddHandler cbxQpod.SelectedIndexChanged, AddressOf qpodComboLineColor_SelectionChanged
            AddHandler cbxQpod.TextChanged, AddressOf qpodComboLineColor_TextChanged

            cbxQpod.Items.Clear()
            lstColors = New Collections.Generic.List(Of String)
            ' Lists every known colour that is not a system colour, Transparent or Black. Sorted
            ' puts the list in alphabetical order.
            item = System.Enum.GetValues(GetType(KnownColor)).GetEnumerator()
            Do While item.MoveNext()
                colorKnown = item.Current
                currentColor = Color.FromKnownColor(colorKnown)
                If currentColor.IsSystemColor = False And currentColor <> Color.Transparent And currentColor <> Color.Black Then
                    cbxQpod.Items.Add(colorKnown.ToString())
                End If
            Loop

            qpodsRows(ind, QPODS_TABLE_LINECOLOR) = cbxQpod
            ToolTips.SetToolTip(cbxQpod, "Line Color for data from this in graphs STM2. ")

        Next ind

        ' A saved colour name that is not in the list gives -1 and leaves no selection. A matching
        ' name changes the index, which raises SelectedIndexChanged and so applies the colours to
        ' the graphs.
        cbxQpod = qpodsRows(0, QPODS_TABLE_LINECOLOR)
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(My.Settings.Line1Color.Name)
        cbxQpod = qpodsRows(1, QPODS_TABLE_LINECOLOR)
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(My.Settings.Line2Color.Name)
        cbxQpod = qpodsRows(2, QPODS_TABLE_LINECOLOR)
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(My.Settings.Line3Color.Name)
        cbxQpod = qpodsRows(3, QPODS_TABLE_LINECOLOR)
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(My.Settings.Line4Color.Name)
        cbxQpod = qpodsRows(4, QPODS_TABLE_LINECOLOR)
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(My.Settings.Line5Color.Name)
        cbxQpod = qpodsRows(5, QPODS_TABLE_LINECOLOR)
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(My.Settings.Line6Color.Name)
        cbxQpod = qpodsRows(6, QPODS_TABLE_LINECOLOR)
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(My.Settings.Line7Color.Name)
        cbxQpod = qpodsRows(7, QPODS_TABLE_LINECOLOR)
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(My.Settings.Line8Color.Name)

    End Sub

    ''' <summary>
    ''' While FillQpodGrid is running, the rebuild is only marked pending; FillQpodGrid runs it once
    ''' at its end.
    ''' </summary>
    Private Sub qpodShow_CheckChanged(ByVal sender As Object, ByVal e As EventArgs)

        If Not mbChanging Then
            rows_Changed()
        Else
            mbChangePending = True
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list as it opens: the box's current text, then found devices not assigned to
    ''' any channel, then a blank entry. It then reselects the current text.
    ''' </summary>
    Private Sub qpodCombo_DropDownOpen(ByVal sender As Object, ByVal e As EventArgs)
        Dim cTestSN As String
        Dim cbxQpod As ComboBox = sender
        Dim selectNode As Short
        Dim findNode As Short
        Dim foundCt As Integer
        Dim txt As String = cbxQpod.Text
        Dim foundSTM2(7) As String

        cbxQpod.Font = normalFont
        cbxQpod.Items.Clear()

        If txt.Trim <> "" Then
            cbxQpod.Items.Add(txt)
        End If

        'add any qpods that have been found
        foundCt = gQPodV2.FindSTM2(foundSTM2)
        If foundCt > 0 Then
            For selectNode = 0 To foundCt - 1
                cTestSN = foundSTM2(selectNode)
                findNode = cbxQpod.FindStringExact(cTestSN)
                ' Passing -1 as the row checks all channels, including this one. This channel's
                ' own serial still appears because it was added first as the current text.
                If findNode < 0 And cTestSN <> "" And Not qpodAssigned(cTestSN, -1) Then
                    cbxQpod.Items.Add(cTestSN)
                End If
            Next selectNode

        End If

        cbxQpod.Items.Add("")
        cbxQpod.SelectedIndex = cbxQpod.FindStringExact(txt)

    End Sub

    ''' <summary>
    ''' Returns True when a non-blank serial is held by any channel other than row. A blank serial
    ''' never counts as assigned.
    ''' </summary>
    Private Function qpodAssigned(ByVal sn As String, ByVal row As Integer) As Boolean

        Dim ind As Integer

        For ind = 0 To LAST_CHAN
            If ind <> row And sn <> "" Then
                If sn = gsChanSN(ind) Then
                    qpodAssigned = True
                    Exit Function
                End If
            End If
        Next ind
        qpodAssigned = False

    End Function

    Private Sub qpodCombo_DropDownClose(ByVal sender As Object, ByVal e As EventArgs)
        Dim cbxQpod As ComboBox = sender

        cbxQpod.Font = normalFont

    End Sub

    ''' <summary>
    ''' Stores the serial on every text change, including while typing. It then updates the "sn"
    ''' cell of the grid row that gridViewRowOf returns for the channel's name, but only when that
    ''' index is below RowCount.
    ''' </summary>
    Private Sub qpodCombo_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim cbxQpod As ComboBox = sender
        Dim ind As Integer
        Dim rowNum As Integer

        ind = Integer.Parse(cbxQpod.Name.Substring(2))
        If gsChanSN(ind) <> cbxQpod.Text Then
            gsChanSN(ind) = cbxQpod.Text

            rowNum = gridViewRowOf(gsChanName(ind))
            If rowNum < gridView.RowCount Then
                gridView.Rows(rowNum).Cells("sn").Value = cbxQpod.Text
            End If


        End If

    End Sub

    Private Sub qpodCombo_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim cbxQpod As ComboBox = sender
        Dim ind As Integer

        ' The text is uppercased before the clash check. Setting Text raises TextChanged, which
        ' stores the uppercased serial.
        cbxQpod.Text = cbxQpod.Text.ToUpper
        ind = Integer.Parse(cbxQpod.Name.Substring(2))
        If qpodAssigned(cbxQpod.Text, ind) Then
            ' A serial number may be enabled on one channel only. On a clash the value the box held
            ' when entered is put back, and TextChanged stores it again.
            MsgBox(cbxQpod.Text + " is Enabled on another channel")
            cbxQpod.Text = msEditValue
        Else
            If gsChanSN(ind) <> cbxQpod.Text Then
                gsChanSN(ind) = cbxQpod.Text
            End If
        End If
        ' Refreshes the active flags and the strikeout fonts for the new assignment.
        qpodStatus()

    End Sub
    ''' <summary>
    ''' The box named "LC n" writes Line(n+1)Color, so "LC 0" sets Line1Color.
    ''' </summary>
    Private Sub qpodComboLineColor_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim cbxQpod As ComboBox = sender

        Select Case cbxQpod.Name
            Case "LC 0"
                My.Settings.Line1Color = Color.FromName(cbxQpod.Text)
            Case "LC 1"
                My.Settings.Line2Color = Color.FromName(cbxQpod.Text)
            Case "LC 2"
                My.Settings.Line3Color = Color.FromName(cbxQpod.Text)
            Case "LC 3"
                My.Settings.Line4Color = Color.FromName(cbxQpod.Text)
            Case "LC 4"
                My.Settings.Line5Color = Color.FromName(cbxQpod.Text)
            Case "LC 5"
                My.Settings.Line6Color = Color.FromName(cbxQpod.Text)
            Case "LC 6"
                My.Settings.Line7Color = Color.FromName(cbxQpod.Text)
            Case "LC 7"
                My.Settings.Line8Color = Color.FromName(cbxQpod.Text)
        End Select

        qpodComboLineColor_ApplyChange()

    End Sub

    ''' <summary>
    ''' Reapplies the saved colours. TextChanged also writes the new colour and applies it, so the
    ''' graphs show the new colour once both handlers have run.
    ''' </summary>
    Private Sub qpodComboLineColor_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        qpodComboLineColor_ApplyChange()
    End Sub

    ''' <summary>
    ''' Gives the lines of all three graphs the saved colours, Line1Color to Line8Color.
    ''' </summary>
    Private Sub qpodComboLineColor_ApplyChange()
        Dim clrs() As Color = {My.Settings.Line1Color, My.Settings.Line2Color, My.Settings.Line3Color, My.Settings.Line4Color, _
                               My.Settings.Line5Color, My.Settings.Line6Color, My.Settings.Line7Color, My.Settings.Line8Color}
        rateGraph.setLineColors(clrs)
        thickGraph.setLineColors(clrs)
        freqGraph.setLineColors(clrs)
        rateGraph.Invalidate(True)
        thickGraph.Invalidate(True)
        freqGraph.Invalidate(True)
    End Sub

    ''' <summary>
    ''' Puts the qpodsRows controls into gridQPods: the qpodsHeader labels in row 0, then one row per
    ''' channel.
    ''' </summary>
    Private Sub initQPodTable()
        ' Four titles, so QPODS_TABLE_MAXCOL must be at most 3. The table has nine rows: the
        ' header plus eight channels.
        Dim titles() As String = {"Show", "Name", "Serial No.", "Line Color"}
        Dim col, ind As Integer

        gridQPods.SuspendLayout()
        ' Clearing the old row styles before adding the controls leaves the row heights to the
        ' table's defaults.
        gridQPods.RowStyles.Clear()
        gridQPods.RowCount = 9
        For col = 0 To QPODS_TABLE_MAXCOL
            qpodsHeader(col) = New Label
            qpodsHeader(col).Text = titles(col)
            qpodsHeader(col).AutoSize = True
            gridQPods.Controls.Add(qpodsHeader(col), col, 0)
            For ind = 0 To LAST_CHAN
                gridQPods.Controls.Add(qpodsRows(ind, col), col, ind + 1)
            Next ind
        Next col
        gridQPods.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid rows for the shown channels.
    ''' </summary>
    Private Sub rows_Changed()
        ' The pending flag is cleared first, so a change marked during FillQpodGrid is handled
        ' only once.
        mbChangePending = False
        FormSize()
        remain_Resize(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Saves the text the control had on entry into msEditValue. The name and serial Leave handlers
    ''' restore it when they reject an edit.
    ''' </summary>
    Private Sub QPodEditEntry(ByVal sender As Object, ByVal e As EventArgs)
        msEditValue = CType(sender, Control).Text
    End Sub

    ''' <summary>
    ''' "Name n" names channel n. A blank name is refused and the old one comes back.
    ''' </summary>
    Private Sub QPodEditHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim txbQpod As TextBox = CType(sender, TextBox)
        ' "Name 3".Substring(5) gives "3", the channel index.
        Dim ind As Integer = Integer.Parse(txbQpod.Name.Substring(5))

        If Trim(txbQpod.Text) = "" Then
            MsgBox("Name can't be blank.")
            txbQpod.Text = msEditValue
        Else
            ' The trimmed name is stored, and qpodStatus then writes it back to the TextBox and to
            ' the grid's name cells.
            gsChanName(ind) = Trim(txbQpod.Text)
            qpodStatus()
        End If
    End Sub

#End Region

End Class
