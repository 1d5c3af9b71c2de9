' Sets up and tears down the main form. On load it works out which setup file to use, reads it,
' titles the window, initialises the form and graphs, starts the date timer and fills the data
' views. On closing it stops the timers, closes and releases the QPod object, then saves the
' window geometry and writes the setup file. IniRead runs before FormInit, FormSize and LoadData,
' so those steps see the loaded values.
Imports STM2.modUtil
Imports ALNENEX

Partial Friend Class remain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Column indices for the QPod table; NUMCOLS takes MAXCOL's value, 3.
	''' </summary>
	Public Shared QPODS_TABLE_SHOW As Short = 0
	Public Shared QPODS_TABLE_NAME As Short = 1
	Public Shared QPODS_TABLE_SN As Short = 2
	Public Shared QPODS_TABLE_LINECOLOR As Short = 3
	Public Shared QPODS_TABLE_MAXCOL As Short = 3
	Public Shared QPODS_TABLE_NUMCOLS As Short = QPODS_TABLE_MAXCOL

    Public WithEvents btnFind As System.Windows.Forms.Button

    Private WithEvents myComboBox As ComboBox

    Private WithEvents tbs As System.Windows.Forms.TextBox
    Private WithEvents btn As System.Windows.Forms.Button


    Private Sub remain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Both timers are stopped before gQPodV2 is closed and set to Nothing, so no tick runs in
		' between.
		tmrRun.Enabled = False
		tmrDate.Enabled = False
		gQPodV2.CloseQpods()
		gQPodV2.ReadingTimer = 0
		gQPodV2 = Nothing
		' The geometry is stored in settings before IniWrite saves the setup file.
		My.Settings.mainPosX = Location.X
		My.Settings.mainPosY = Location.Y
		My.Settings.mainSizeX = Size.Width
		My.Settings.mainSizeY = Size.Height
        IniWrite(SetupFile)
    End Sub
    Private Sub remain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			mbLoading = True
			tmrDate.Enabled = False

            ' An empty setting falls back to the default file name.
            If My.Settings.Setup = "" Then My.Settings.Setup = "STM2.cfg"

            modUtil.SetupFile = My.Settings.Setup
            ' With no backslash, -1 becomes 0 and the title shows the whole name; for
            ' "C:\d\STM2.cfg" it shows "\STM2.cfg", backslash included.
            Dim pos As Integer = modUtil.SetupFile.LastIndexOf("\")
            If pos < 0 Then pos = 0
            Me.Text = "STM-2 - [" & modUtil.SetupFile.Substring(pos) & "]"
            ' A missing file is looked for in the application folder; if it is not there either,
            ' the open-file handler runs instead.
            If Not IO.File.Exists(My.Settings.Setup) Then
                If IO.File.Exists(My.Application.Info.DirectoryPath & "\" & My.Settings.Setup) Then
                    My.Settings.Setup = (My.Application.Info.DirectoryPath & "\" & My.Settings.Setup)
                    IniRead(My.Settings.Setup)
                    pos = modUtil.SetupFile.LastIndexOf("\")
                    If pos < 0 Then pos = 0
                    Me.Text = "STM-2 - [" & modUtil.SetupFile.Substring(pos) & "]"
                Else
                    mnuOpen_Click(Nothing, Nothing)
                End If
            Else
                ' A bare file name is made absolute under the application folder before it is
                ' read.
                If Not My.Settings.Setup.Contains(IO.Path.DirectorySeparatorChar) Then
                    My.Settings.Setup = (My.Application.Info.DirectoryPath & "\" & My.Settings.Setup)
                End If
                IniRead(My.Settings.Setup)
                pos = modUtil.SetupFile.LastIndexOf("\")
                If pos < 0 Then pos = 0
                Me.Text = "STM-2 - [" & modUtil.SetupFile.Substring(pos) & "]"
            End If

            ' Any positive gnOnTop keeps the window above others.
            Me.TopMost = (gnOnTop > 0)

            FormInit()

            FormSize()
			' The date timer restarts only after the form is initialised, ticking every 100 ms.
			tmrDate.Interval = 100
			tmrDate.Enabled = True

			LoadData()

		Catch excep As Exception
            MsgBox(excep.ToString, MsgBoxStyle.Exclamation)
		End Try
	End Sub


	Private Sub LoadData()
		Try
			FillQpodGrid()
			' glLogEnabled is used as an index into the optLog button array.
			optLog(glLogEnabled).Checked = True
			txtRun.Text = CStr(glRunNum)

			Dim xScrollFactor As Single = freqGraph.lines(0).xScrollFactor
			' Only exact factors 0, 25, 50, 75 and 100 change the selection; any other value
			' leaves it as it is.
			If xScrollFactor = 0 Then
				freqXScroll.SelectedIndex = freqXScroll.FindStringExact("Scroll")
			ElseIf xScrollFactor = 25 Then
				freqXScroll.SelectedIndex = freqXScroll.FindStringExact("25%")
			ElseIf xScrollFactor = 50 Then
				freqXScroll.SelectedIndex = freqXScroll.FindStringExact("50%")
			ElseIf xScrollFactor = 75 Then
				freqXScroll.SelectedIndex = freqXScroll.FindStringExact("75%")
			ElseIf xScrollFactor = 100 Then
				freqXScroll.SelectedIndex = freqXScroll.FindStringExact("100%")
			End If

			With rateGraph
				.yGridResolution = Math.Floor(Math.Abs(.lines(0).yMaxRange - .lines(0).yMinRange) * 0.2)
				.yAxisTickResolution = Math.Floor(Math.Abs(.lines(0).yMaxRange - .lines(0).yMinRange) * 0.2)

				' Each channel's x range is reset to start at 0 before applyChanges applies the
				' new settings.
				For i As Integer = 0 To LAST_CHAN
					.lines(i).xMinRange = 0.0F
				Next i
				.applyChanges()
			End With

			With thickGraph

				.yGridResolution = Math.Floor(Math.Abs(.lines(0).yMaxRange - .lines(0).yMinRange) * 0.2)
				.yAxisTickResolution = Math.Floor(Math.Abs(.lines(0).yMaxRange - .lines(0).yMinRange) * 0.2)

				For i As Integer = 0 To LAST_CHAN
					.lines(i).xMinRange = 0.0F
				Next i
				.applyChanges()
			End With


			With freqGraph
				Dim lo As Single = Math.Abs(.lines(0).yMaxRange - .lines(0).yMinRange)
				' The step tightens as the span shrinks: a span of 0.8 gives 0.2, and a span of
				' 0.5 or less gives 0.1.
				If lo > 1.0 Then
					.yGridResolution = 0.25F
				ElseIf lo > 0.5 Then
					.yGridResolution = 0.2F
				Else
					.yGridResolution = 0.1F
				End If
				.yAxisTickResolution = .yGridResolution

				For i As Integer = 0 To LAST_CHAN
					.lines(i).xMinRange = 0.0F
				Next i
				.applyChanges()
			End With
            ' GraphInit runs after all three graphs have been adjusted.
            GraphInit()
        Catch excep As Exception
            MsgBox(excep.ToString, MsgBoxStyle.Exclamation)
		End Try
	End Sub


End Class
