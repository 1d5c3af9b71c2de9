' Handles the main form's commands and channel-grid edits: choosing and viewing the log file,
' capturing views to JPG files or a printer, opening settings windows, and writing grid edits to
' the shared per-channel arrays and the device. Capture and print both go through ViewImage, which
' switches View and copies the window's screen area. Grid editing works in a fixed order:
' EditingControlShowing hooks the editor, Enter saves the old text in msEditValue, and LostFocus
' checks the new text and either keeps it or restores msEditValue. A timer writes readings only
' while glLogEnabled is 1 and RunMode is MODE_RUN.
Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System.IO.File
Imports System.IO.DirectoryInfo
Imports System.IO.Directory
Imports Microsoft.VisualBasic.FileIO

Partial Friend Class remain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True when the path can be written, and sets gsCurrentLogFile according to gnLogType.
    ''' Any exception returns False and leaves gsCurrentLogFile as it was. For NEWFILE the run
    ''' number goes before the extension: "C:\logs\run.txt" with glRunNum 3 becomes
    ''' "C:\logs\run_3.txt".
    ''' </summary>
    Private Function changeLogPath(ByVal path As String) As Boolean
        Dim writable As Boolean = False
        Try
            ' Appending empty text creates a missing file and leaves an existing one unchanged. It
            ' throws if the folder is missing or access is refused, and that case reaches the
            ' Catch.
            System.IO.File.AppendAllText(path, "")
            writable = System.IO.File.Exists(path)
            If writable = True Then
                Select Case gnLogType
                    Case LogType.NOAPPEND
                        gsCurrentLogFile = path
                        ' With NOAPPEND, the file just proven writable is deleted, so the new log
                        ' starts empty instead of adding to old content.
                        System.IO.File.Delete(gsCurrentLogFile)
                    Case LogType.NEWFILE
                        ' Needs a dot past index 1. Otherwise the run number is appended to the
                        ' whole path, so "log" becomes "log_3".
                        If path.LastIndexOf(".") > 1 Then
                            Dim name As String = path.Substring(0, path.LastIndexOf("."))
                            ' Mid is 1-based, so this starts at the dot itself and ext keeps it,
                            ' e.g. ".txt".
                            Dim ext As String = Mid(path, Len(name) + 1, Len(path))
                            gsCurrentLogFile = name & "_" & CStr(glRunNum) & ext
                        Else
                            gsCurrentLogFile = path & "_" & CStr(glRunNum)
                        End If
                    Case Else
                        gsCurrentLogFile = path
                End Select
            End If
        Catch ex As Exception
            writable = False
        End Try
        changeLogPath = writable
    End Function

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any failure to start the viewer, such as a bad program path, is ignored with no message.
        On Error Resume Next
        ' In VB, comparing a string with Nothing treats Nothing as "", so an empty path also shows
        ' the message.
        If gsCurrentLogFile <> Nothing Then
            If My.Settings.logViewer = "" Then
                My.Settings.logViewer = "notepad.exe"
            End If
            Process.Start(My.Settings.logViewer, gsCurrentLogFile)
        Else
            MsgBox("Access to Log File disabled, path lost or can not read / write")
        End If
    End Sub

    ''' <summary>
    ''' Holds one logged reading: integer timestamp, elapsed time and channel, and double values for
    ''' frequency, rate, average rate, thickness and time error.
    ''' </summary>
    Public Structure loginfo
        Dim timestamp As Integer
        Dim elapsed As Integer
        Dim channel As Integer
        Dim freq As Double
        Dim rate As Double
        Dim rateAverage As Double
        Dim thick As Double
        Dim timeError As Double
    End Structure

    ''' <summary>
    ''' Both option handlers read only _optLog_1. Whichever button fires, glLogEnabled is 1 exactly
    ''' when _optLog_1 is checked, and tmrLog_Tick acts on that flag.
    ''' </summary>
    Private Sub _optLog_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optLog_1.CheckedChanged
        If _optLog_1.Checked = True Then
            glLogEnabled = 1
        Else
            glLogEnabled = 0
        End If
    End Sub

    ''' <summary>
    ''' Same body as the _optLog_1 handler, so unchecking one button and checking the other leave
    ''' the same result.
    ''' </summary>
    Private Sub _optLog_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optLog_0.CheckedChanged
        If _optLog_1.Checked = True Then
            glLogEnabled = 1
        Else
            glLogEnabled = 0
        End If
    End Sub

    ''' <summary>
    ''' Only the folder of the chosen file is kept. The typed file name is dropped because
    ''' SaveViewImage builds its own names.
    ''' </summary>
    Private Sub SaveInFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveInFolderToolStripMenuItem.Click
        Dim sf As New SaveFileDialog
        With sf
            .Title = "Capture to File Location"
            .Filter = "Capture files (*.jpg)|*.jpg"
            .FilterIndex = 1
            .DefaultExt = "jpg"
            .CheckPathExists = True
            .InitialDirectory = My.Settings.captureFolder
            .FileName = "Capture To Here.jpg"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If "" <> sf.FileName Then
                    Dim path As String = .FileName
                    ' Example: "C:\caps\Capture To Here.jpg" gives n = 7, so the folder saved is
                    ' "C:\caps".
                    Dim n As Integer = path.LastIndexOf(IO.Path.DirectorySeparatorChar)
                    ' A path with no folder separator, or one only at the start, is stored as chosen.
                    If n > 0 Then
                        path = path.Substring(0, n)
                    End If
                    My.Settings.captureFolder = path
                End If
            End If
        End With
    End Sub

    Private Sub cmdFSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdFSwitch_0.Click, _cmdFSwitch_1.Click
        ' Array.IndexOf finds the clicked button's position in cmdFSwitch. A sender that is not in
        ' the array gives -1.
        cmdFSwitch_Clicked(CShort(Array.IndexOf(cmdFSwitch, sender)))
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        InitQpods()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.Show()
    End Sub

    ''' <summary>
    ''' Returns a screen image of the window showing the given view.
    ''' </summary>
    Private Function ViewImage(ByVal nView As Integer) As Bitmap
        ' DoEvents lets the form repaint the new view before the copy. Without it, the capture may
        ' show the view that was on screen before.
        View = nView
        Application.DoEvents()
        bmImage = New Bitmap(Width, Height)
        Using g As Graphics = Graphics.FromImage(bmImage)
            ' Copies the screen rectangle at the form's Location and Size, so any window lying
            ' over the form is captured as well. The bitmap is kept in bmImage and also returned.
            g.CopyFromScreen(Location, Point.Empty, Size)
        End Using
        ViewImage = bmImage
    End Function

    ''' <summary>
    ''' Saves the view's image as a JPG named by the view and the time in the capture folder.
    ''' </summary>
    Private Sub SaveViewImage(ByVal nView As Integer)
        screenImage = ViewImage(nView)
        ' Names the file "STM2 <tab text> yyyyMMdd HHmmss.jpg". FileMode.Create overwrites, so two
        ' captures of one view in the same second leave only the later file.
        Using fs As New IO.FileStream(My.Settings.captureFolder & "\STM2 " & graphTabs.TabPages(nView).Text & " " & Now.ToString("yyyyMMdd HHmmss") & ".jpg", IO.FileMode.Create)
            screenImage.Save(fs, Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    Private Sub CurrentViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentViewToolStripMenuItem.Click
        SaveViewImage(View)
    End Sub

    Private Sub AllViewsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllViewsToolStripMenuItem.Click
        ' Each SaveViewImage call changes View, so the view on screen is saved first and put back
        ' after the loop.
        Dim current As Integer = View
        For screenImageIndex = VIEW_STM To VIEW_FREQ
            SaveViewImage(screenImageIndex)
        Next
        View = current
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim dlg As New PrintDialog With {.UseEXDialog = True}
        ' A new PrintDocument and handler are made on each print. Setting printView to
        ' PRINT_CURRENT makes Prt_PrintPage print whatever view is showing.
        Prt = New Printing.PrintDocument
        AddHandler Prt.PrintPage, AddressOf Prt_PrintPage
        dlg.Document = Prt
        If dlg.ShowDialog() = DialogResult.OK Then
            selectedPrinter = dlg.PrinterSettings
            Page = Prt.DefaultPageSettings
            printView = PRINT_CURRENT
            ' Print raises PrintPage. The handler never sets HasMorePages, so one page is printed.
            Prt.Print()
        End If
    End Sub

    ''' <summary>
    ''' Prints the view's image, scaled to fit the margins.
    ''' </summary>
    Private Sub Prt_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Dim img As Bitmap = ViewImage(If(printView = PRINT_CURRENT, View, printView))
        ' Uses the smaller of the two ratios, so the image fits and keeps its shape. Example:
        ' margins 650×900 and image 800×600 give min(0.8125, 1.5) = 0.8125, so it prints at
        ' 650×487.5.
        Dim scale As Single = Math.Min(e.MarginBounds.Width / img.Width, e.MarginBounds.Height / img.Height)
        e.Graphics.DrawImage(img, e.MarginBounds.Left, e.MarginBounds.Top, img.Width * scale, img.Height * scale)
    End Sub

    Private Sub GraphSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraphSettingsToolStripMenuItem.Click
        GraphSet.Show()
    End Sub

    Private Sub DisplaySettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplaySettingsToolStripMenuItem.Click
        DisplaySettings.Show()
    End Sub

    Private Sub SampleSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SampleSettingsToolStripMenuItem.Click
        SampleSettings.Show()
    End Sub

    Private Sub freqGraph_EditControl(ByVal sender As System.Windows.Forms.Control) Handles freqGraph.EditControl
        ' TopMost keeps the graph settings window above the main form when it is opened from the
        ' graph.
        GraphSet.TopMost = True
        GraphSet.Show()
    End Sub

    ''' <summary>
    ''' Linear search of the qpname cells. It returns gridView.RowCount when no row matches, so
    ''' callers must check that the result is below RowCount.
    ''' </summary>
    Private Function gridViewRowOf(ByVal name As String) As Integer
        Dim i As Integer = 0
        While (i < gridView.RowCount)
            If gridView.Rows(i).Cells("qpname").Value.Equals(name) = True Then
                Exit While
            End If
            i = i + 1
        End While
        gridViewRowOf = i
    End Function

    ''' <summary>
    ''' Searches gsChanName slots 0 to 7 with exact, case-sensitive matching. It returns 8 when no
    ''' slot matches.
    ''' </summary>
    Private Function ChanByName(ByVal name As String) As Integer
        Dim i As Integer = 0
        While (i < 8)
            If gsChanName(i).Equals(name) = True Then
                Exit While
            End If
            i = i + 1
        End While
        ChanByName = i
    End Function

    ''' <summary>
    ''' Searches the serial numbers in gsChanSN slots 0 to 7. It returns 8 when none is equal.
    ''' </summary>
    Private Function ChanBySN(ByVal sn As String) As Integer
        Dim i As Integer = 0
        While (i < 8)
            If gsChanSN(i).Equals(sn) = True Then
                Exit While
            End If
            i = i + 1
        End While
        ChanBySN = i
    End Function

    ''' <summary>
    ''' Searches table rows 0 to 7 and returns -1 when none matches.
    ''' </summary>
    Public Function qpodIndexOf(Name As String) As Integer
        Dim i As Integer = 0
        Dim t As TextBox
        While (i < 8)
            ' qpodsRows(i, QPODS_TABLE_NAME) is the name text box of table row i. The comparison
            ' is exact and case-sensitive.
            t = qpodsRows(i, remain.QPODS_TABLE_NAME)
            If t.Text = Name Then
                qpodIndexOf = i
                Exit Function
            End If
            i = i + 1
        End While
        qpodIndexOf = -1
    End Function

    ''' <summary>
    ''' Only the name column and the three numeric columns get these handlers: Enter saves the old
    ''' text, LostFocus checks and applies the edit. The grid reuses its editor, so the handlers of
    ''' an earlier edit are taken off first.
    ''' </summary>
    Private Sub gridView_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles gridView.EditingControlShowing
        RemoveHandler e.Control.Enter, AddressOf ParamEditEntry
        RemoveHandler e.Control.LostFocus, AddressOf ParamEditHandler
        ' tbs is declared to handle events (tbs_TextChanged uses Handles tbs.TextChanged), so
        ' assigning it here also moves that TextChanged hook to this editor. Other columns leave
        ' tbs as it was.
        If gridView.CurrentCell.ColumnIndex = gridView.Columns("qpname").Index Then
            tbs = CType(e.Control, TextBox)
            AddHandler tbs.Enter, AddressOf ParamEditEntry
            AddHandler tbs.LostFocus, AddressOf ParamEditHandler
        ElseIf gridView.CurrentCell.ColumnIndex = gridView.Columns("density").Index Or _
        gridView.CurrentCell.ColumnIndex = gridView.Columns("zratio").Index Or _
        gridView.CurrentCell.ColumnIndex = gridView.Columns("tooling").Index Then
            tbs = CType(e.Control, TextBox)
            AddHandler tbs.Enter, AddressOf ParamEditEntry
            AddHandler tbs.LostFocus, AddressOf ParamEditHandler
        End If
    End Sub

    Private Sub tbs_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbs.TextChanged
        If gridView.CurrentCell.ColumnIndex = gridView.Columns("qpname").Index Then
            Dim tb As TextBox = CType(sender, TextBox)
            Dim inputText As String = tb.Text

        End If
    End Sub

    Private Sub tbs_ValidateChanges(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ParamEditEntry(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tb As TextBox = CType(sender, TextBox)
        ' The text before editing, kept so ParamEditHandler can restore it. The numeric columns
        ' replace it with the stored array value before checking.
        msEditValue = tb.Text
    End Sub

    ''' <summary>
    ''' Runs when a grid text editor loses focus. The text is stored first, then range-checked and
    ''' sent to the device; if either fails, the field is set back to the value saved in
    ''' msEditValue. The row's channel is the one in its id cell.
    ''' </summary>
    Private Sub ParamEditHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tb As TextBox = CType(sender, TextBox)
        Dim gridRow As Integer = gridView.CurrentCell.RowIndex
        ' Read with late binding under Option Strict Off. A row whose id is outside 0 to LAST_CHAN
        ' is not tied to a channel: name edits are then ignored, and numeric edits show a message.
        Dim chan As Integer = gridView.Rows(gridRow).Cells("id").Value

        Try
            Dim Value As String = ""
            Dim refocus As Boolean = False
            Value = tb.Text

            Select Case gridView.CurrentCell.ColumnIndex
                Case gridView.Columns("qpname").Index
                    If 0 <= chan And chan <= LAST_CHAN Then
                        gsChanName(chan) = Trim(Value)
                        ' A blank name is refused: the old name comes back, in the editor too, and
                        ' refocus puts focus back on the editor.
                        If gsChanName(chan) = "" Then
                            MsgBox("Name can't be blank.")
                            gsChanName(chan) = msEditValue
                            Value = msEditValue
                            refocus = True
                        Else
                            ' From here tb is the name box in the qpods table. The final text
                            ' write, Refresh and DeselectAll below act on that box, not on the
                            ' grid editor.
                            tb = qpodsRows(chan, remain.QPODS_TABLE_NAME)
                            tb.Text = gsChanName(chan)
                            msEditValue = gsChanName(chan)
                        End If
                        gridView.Rows(gridRow).Cells("qpname").Value = gsChanName(chan)

                    End If
                Case gridView.Columns("density").Index
                    If 0 <= chan And chan <= LAST_CHAN Then

                        ' Saves the value now in the array, not the editor's starting text, so any
                        ' rollback restores the last value that was accepted.
                        msEditValue = CType(gdDensity(chan), String)
                        ' Val reads only leading digits, so empty or letter-only text gives 0 and
                        ' is stored as "0.000". Storing Value into the Double array converts the
                        ' string by late binding.
                        If Val(Value) = 0 Then
                            Value = "0.000"
                        End If
                        gdDensity(chan) = Value
                        ' For an inactive channel the value is only stored. No range check or
                        ' device call is made.
                        If gbChanActive(chan) Then
                            If gdDensity(chan) >= MIN_DENSITY And gdDensity(chan) <= MAX_DENSITY Then
                                ' Material sends density, z-ratio and tooling together for the
                                ' channel's serial number. That is why another parameter being out
                                ' of range can make this set fail.
                                Dim ret As Long = gQPodV2.Material(gsChanSN(chan), gdDensity(chan), gdZFactor(chan), gdTooling(chan))
                                ' QPOD_BADPARAM means the device refused the set because another
                                ' parameter is out of range, so only this field is rolled back.
                                If ret = QPOD_ERROR.QPOD_BADPARAM Then
                                    MsgBox("Z-Ratio or Tooling out of range. Change can't be accepted until all parameters in range")
                                    gdDensity(chan) = CDbl(msEditValue)
                                End If
                            Else
                                MsgBox("Density must be between " & CStr(MIN_DENSITY) & " and " & CStr(MAX_DENSITY) & ".")
                                gdDensity(chan) = CDbl(msEditValue)
                            End If
                        End If
                        ' Shows the stored or restored value to three decimals, e.g. 2.5 becomes
                        ' "2.500".
                        Value = Format(gdDensity(chan), "0.000")
                        gridView.Rows(gridRow).Cells("density").Value = Value
                    Else
                        MsgBox("Not afined with Q-Pod")
                    End If
                Case gridView.Columns("zratio").Index
                    If 0 <= chan And chan <= LAST_CHAN Then
                        If Val(Value) = 0 Then
                            Value = "0.000"
                        End If
                        ' Same steps as the density case. Here the Val check comes before
                        ' msEditValue is saved, which does not change the result.
                        msEditValue = CType(gdZFactor(chan), String)
                        ' Example: typing "0" sets Value to "0.000", so 0 is stored. For an active
                        ' channel it is then checked against MIN_ZFACTOR and MAX_ZFACTOR and
                        ' rolled back with a message if outside them.
                        gdZFactor(chan) = Value
                        If gbChanActive(chan) Then
                            If gdZFactor(chan) >= MIN_ZFACTOR And gdZFactor(chan) <= MAX_ZFACTOR Then
                                Dim ret As Long = gQPodV2.Material(gsChanSN(chan), gdDensity(chan), gdZFactor(chan), gdTooling(chan))
                                If ret = QPOD_ERROR.QPOD_BADPARAM Then
                                    MsgBox("Density or Tooling out of range. Change can't be accepted until all parameters in range")
                                    gdZFactor(chan) = CDbl(msEditValue)
                                End If
                            Else
                                MsgBox("Z-Ratio must be between " & CStr(MIN_ZFACTOR) & " and " & CStr(MAX_ZFACTOR) & ".")
                                gdZFactor(chan) = CDbl(msEditValue)
                            End If

                        End If
                        Value = Format(gdZFactor(chan), "0.000")
                        gridView.Rows(gridRow).Cells("zratio").Value = Value
                    Else
                        MsgBox("Not afined with Q-Pod")
                    End If
                Case gridView.Columns("tooling").Index
                    If 0 <= chan And chan <= LAST_CHAN Then
                        ' Tooling works the same way as density, but zero becomes "0.00" and the
                        ' display uses two decimals.
                        msEditValue = CType((gdTooling(chan)), String)
                        If Val(Value) = 0 Then
                            Value = "0.00"
                        End If
                        gdTooling(chan) = Value
                        If gbChanActive(chan) Then
                            If gdTooling(chan) >= MIN_TOOLING And gdTooling(chan) <= MAX_TOOLING Then
                                Dim ret As Long = gQPodV2.Material(gsChanSN(chan), gdDensity(chan), gdZFactor(chan), gdTooling(chan))
                                If ret = QPOD_ERROR.QPOD_BADPARAM Then
                                    MsgBox("Density or Z-Ratio out of range. Change can't be accepted until all parameters in range")
                                    gdTooling(chan) = CDbl(msEditValue)
                                End If
                            Else
                                MsgBox("Tooling must be between " & CStr(MIN_TOOLING) & " and " & CStr(MAX_TOOLING) & ".")
                                gdTooling(chan) = CDbl(msEditValue)
                            End If

                        End If
                        ' Two decimals, e.g. 98.456 shows as "98.46".
                        Value = Format(gdTooling(chan), "0.00")
                        gridView.Rows(gridRow).Cells("tooling").Value = Value
                    Else
                        MsgBox("Not afined with Q-Pod")
                    End If

            End Select
            ' Puts the final text, whether accepted, restored or formatted, into the current tb,
            ' so the display matches the stored value.
            tb.Text = Value
            tb.Refresh()

            ' refocus is set only by the blank-name case, so the user stays in the name field
            ' until a name is entered.
            If refocus Then
                tb.Focus()
            Else
                tb.DeselectAll()
            End If
        Catch ex As Exception
            ' An exception, such as text that cannot become a Double, is shown in full. Values
            ' already changed before the throw stay as they are.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog for bad cell values.
    ''' </summary>
    Private Sub gridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles gridView.DataError
    End Sub

    Private Sub gridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridView.CellContentClick
        ' Clicks on the four editable columns do nothing here, because editing goes through the
        ' editor handlers.
        If gridView.CurrentCell.ColumnIndex = gridView.Columns("qpname").Index Or _
        gridView.CurrentCell.ColumnIndex = gridView.Columns("density").Index Or _
        gridView.CurrentCell.ColumnIndex = gridView.Columns("zratio").Index Or _
        gridView.CurrentCell.ColumnIndex = gridView.Columns("tooling").Index Then
        ElseIf gridView.CurrentCell.ColumnIndex = gridView.Columns("zero").Index Then
            Dim sn As String = CStr(gridView.Rows(e.RowIndex).Cells("sn").Value)
            ' Exactly Shift zeroes every device. Shift together with another modifier key falls
            ' through to zeroing only the clicked row's serial number.
            If Control.ModifierKeys = Keys.Shift Then
                gQPodV2.ZeroAll()
            Else
                gQPodV2.Zero(sn)
            End If
        End If
    End Sub

    Private Sub gridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridView.CellEndEdit

    End Sub
    Private Sub tmrLog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLog.Tick
        ' Milliseconds since startTick. VB's / divides as floating point, so 12345 ms is passed as
        ' 12.345 seconds.
        Dim elapsed As Integer = Environment.TickCount - startTick
        If (glLogEnabled = 1) Then
            If RunMode = MODE_RUN Then
                LogReadings(elapsed / 1000)
                ' The reading count is reset after each logged write.
                readingCount = 0
            End If
        End If
    End Sub

    Private Sub gridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridView.CellClick
        ' Any cell click re-runs the data-view combo's selection handler, so the display updates
        ' for the clicked row.
        dataViewComboBox_SelectedIndexChanged()
    End Sub


End Class
