' Edits the sampling and logging settings in a dialog. Load copies the globals into the controls
' and private working fields, and only OK writes them back, so Cancel discards any edits. A chosen
' log path is checked by changeLogPath, which also works out the actual file name for the selected
' log mode. Both value-change handlers and OK use the same interval formula.
Option Strict Off
Option Explicit On
Imports System.IO
Public Class SampleSettings
    Dim optLogType(3) As RadioButton
    Dim saveDialog As New SaveFileDialog
    ''' <summary>
    ''' logFile holds the path picked in the dialog, while currentLogFile is the file actually
    ''' written, which may carry a run-number suffix.
    ''' </summary>
    Dim logFile As String
    Dim currentLogFile As String
    Dim updateStms As Boolean = False

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        gnSample = numSample.Value
        remain.bUpdateQPods = updateStms
        glLogMultiple = numLoggingRate.Value
        ' Each sample step counts as 0.1, so a sample of 5 with a multiple of 2 gives an interval
        ' of 1.0.
        gdLogInterval = gnSample * 0.1 * glLogMultiple
        gsCurrentLogFile = currentLogFile
        gsLogFile = logFile
        If _optLogType_0.Checked Then
            gnLogType = LOG_OVERWRITE
            ' Overwrite mode deletes the existing file as soon as OK is pressed, so the next
            ' logging starts from an empty file.
            If File.Exists(gsCurrentLogFile) Then
                File.Delete(gsCurrentLogFile)
            End If
        ElseIf _optLogType_1.Checked Then
            gnLogType = LOG_APPEND
        Else
            gnLogType = LOG_RUN
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub SampleSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        numSample.Value = gnSample
        numLoggingRate.Value = glLogMultiple
        optLogType(gnLogType).Checked = True
        currentLogFile = gsCurrentLogFile
        logFile = gsLogFile
        ToolTips.SetToolTip(txtFileName, gsCurrentLogFile)
    End Sub

    Private Sub numLoggingRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLoggingRate.ValueChanged
        ' Mirrors the formula in OK to preview the interval; a sample of 3 and a rate of 4 display
        ' "1.20".
        txtInterval.Text = (numSample.Value * 0.1 * numLoggingRate.Value).ToString("#0.00")
    End Sub

    Private Sub numSample_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSample.ValueChanged
        txtInterval.Text = (numSample.Value * 0.1 * numLoggingRate.Value).ToString("#0.00")
    End Sub

    Private Sub btnSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSelect.Click
        Try
            With saveDialog
                .Filter = "Log Files (*.log)|*.log"
                .FilterIndex = 1
                .InitialDirectory = My.Application.Info.DirectoryPath
                .CheckPathExists = True
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If .FileName <> "" Then
                        logFile = .FileName
                        ' On failure the global current file is cleared, which later makes the
                        ' View button show its path-lost message.
                        If changeLogPath(logFile) = False Then
                            MsgBox("Log File Path not accessible. Please select existing path with read / write enabled" & vbCrLf & logFile)
                            gsCurrentLogFile = Nothing
                            Exit Sub
                        End If
                    End If
                End If
            End With

            ' This also runs when the dialog was cancelled, refreshing the box from the existing
            ' file; the box shows only the part after the last backslash, and the tooltip shows
            ' the full path.
            If currentLogFile <> Nothing Then
                Dim find As Integer
                find = currentLogFile.LastIndexOf("\")
                If find >= 0 Then
                    txtFileName.Text = currentLogFile.Substring(find + 1)
                Else
                    txtFileName.Text = currentLogFile
                End If
                ToolTips.SetToolTip(txtFileName, currentLogFile)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnView.Click
        ' Any error from launching the viewer is ignored.
        On Error Resume Next
        If gsCurrentLogFile <> Nothing Then
            If My.Settings.logViewer = "" Then
                My.Settings.logViewer = "notepad.exe"
            End If
            Process.Start(My.Settings.logViewer, gsCurrentLogFile)
        Else
            MsgBox("Access to Log File disabled, path lost or can not read / write")
        End If
    End Sub

    Private Function changeLogPath(ByVal path As String) As Boolean
        Dim bAns As Boolean = False
        Try
            ' Appending an empty string creates a missing file without changing an existing one,
            ' and throws if the path is not writable, which the catch turns into False.
            File.AppendAllText(path, "")

            bAns = File.Exists(path)
            If bAns = True Then
                ' The name follows the option checked on this form, as OK stores it.
                Select Case If(_optLogType_0.Checked, LOG_OVERWRITE, If(_optLogType_1.Checked, LOG_APPEND, LOG_RUN))
                    Case LOG_OVERWRITE
                        currentLogFile = path
                    Case LOG_RUN
                        ' Run mode puts the run number before the extension, so "C:\logs\data.log"
                        ' with run 7 becomes "C:\logs\data_7.log"; a path with no dot past
                        ' position 1 gets the suffix at its end.
                        If path.LastIndexOf(".") > 1 Then
                            Dim sFile As String, sExt As String
                            sFile = path.Substring(0, path.LastIndexOf("."))
                            sExt = Mid(path, Len(sFile) + 1, Len(path))
                            currentLogFile = sFile & "_" & glRunNum & sExt
                        Else
                            currentLogFile = path & "_" & glRunNum
                        End If
                    ' Append mode writes straight to the chosen path.
                    Case Else
                        currentLogFile = path
                End Select
            End If
        Catch ex As Exception
            bAns = False
        End Try
        Return bAns
    End Function

    Private Sub numSample_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numSample.Leave
        ' Once the sample field loses focus the flag stays True until the form closes, and OK
        ' passes it on to remain.bUpdateQPods.
        updateStms = True
    End Sub
End Class
