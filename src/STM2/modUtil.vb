Option Strict Off
Option Explicit On
Imports Nortadex
Module modUtil

    ''' <summary>
    ''' The ANSI entry point is used, and the help path is marshalled as a VB by-reference string so
    ''' the native call gets a writable ANSI buffer.
    ''' </summary>
    Declare Function WinHelp Lib "user32" Alias "WinHelpA" ( _
     ByVal intHWnd As Integer, _
     <System.Runtime.InteropServices.MarshalAs( _
     System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> _
     ByRef strHelp As String, _
     ByVal hCommand As Integer, _
     ByVal dwData As Object) As Integer
    Public gQPodV2 As New thinfilm.STM2
    ''' <summary>
    ''' The first index is the channel, from 0 to LAST_CHAN. The second is the reading kind, from
    ''' RDG_RATE to RDG_LIFE, so both bounds must follow those constants.
    ''' </summary>
    Public gdRdgs(7, 3) As Double
    Public glRunMode As Integer

    Public gcRateFilter(7) As cFilter
    Public gbRdgNew(7) As Boolean

    Public gnSample As Short
    Public gdFreqMax As Double
    Public gdFreqMin As Double
    Public gdFreqInit As Double

    ''' <summary>
    ''' This is the serial assigned to each channel. Nothing or an empty string means unassigned.
    ''' Matching against found units ignores case and surrounding spaces.
    ''' </summary>
    Public gsChanSN(7) As String
    Public gbChanActive(7) As Boolean
    Public gsChanName(7) As String

    Public gdDensity(7) As Double
    Public gdZFactor(7) As Double

    Public glUnits As Integer
    Public glRate As Integer
    Public glRateFmt As String

    Public gnOnTop As Short
    Public gbEditLocked As Short
    Public gdTooling(7) As Double

    Public glIniVer As Integer

    Public gnLogType As Short

    Public glRunNum As Integer
    Public glLogCount As Integer = 0
    Public gsLogFile As String
    Public gsCurrentLogFile As String
    Public glLogEnabled As Integer
    Public gdLogInterval As Double
    Public glLogMultiple As Integer
    Public gdLastLog As Integer
    Public gdPriorDelta() As Integer = {0, 0, 0, 0, 0}

    Public glXUnits As Integer

    ''' <summary>
    ''' This is an upper index, not a count. Loops run 0 To LAST_CHAN over eight channels, matching
    ''' the arrays declared with bound 7.
    ''' </summary>
    Public Const LAST_CHAN As Short = 7
    Public Const RDG_RATE As Short = 0
    Public Const RDG_THK As Short = 1
    Public Const RDG_FREQ As Short = 2
    Public Const RDG_LIFE As Short = 3

    ''' <summary>
    ''' The reading kinds, as indexes of gdRdgs.
    ''' </summary>
    Public Enum enmQPodD
        Rate = RDG_RATE
        Thickness = RDG_THK
        Frequency = RDG_FREQ
    End Enum

    ''' <summary>
    ''' The glUnits choices: kÅ thickness, mass, Å thickness.
    ''' </summary>
    Public Enum enmUnitsShow
        KiloAngstrom = 0
        Gram = 1
        Angstrom = 2
    End Enum

    ''' <summary>
    ''' The gnLogType choices that start a new log: overwrite the file, or a file per run number.
    ''' </summary>
    Public Enum LogType
        NOAPPEND = 0
        NEWFILE = 2
    End Enum

    Public Const UNITS_KA As Short = 0
    Public Const UNITS_NM As Short = 1
    Public Const UNITS_A As Short = 2

    Public Const MAXSAMPLES As Integer = 500

    Public Const MODE_STOP As Short = 0
    Public Const MODE_RUN As Short = 1
    Public Const MODE_PAUSE As Short = 2

    Public Const VIEW_STM As Short = 0
    Public Const VIEW_RATE As Short = 1
    Public Const VIEW_THICK As Short = 2
    Public Const VIEW_FREQ As Short = 3
    Public Const PRINT_CURRENT As Short = -1

    Public Const PER_MIN As Double = 0.1
    Public Const PER_MAX As Short = 2

    Public Const LOG_OVERWRITE As Short = 0
    Public Const LOG_APPEND As Short = 1
    Public Const LOG_RUN As Short = 2

    Public Const OPEN_DIALOG As Short = 0
    Public Const SAVE_DIALOG As Short = 1

    Public Const HELP_CONTEXT As Short = &H1 'Display context help for a particular topic. This value calls the Windows Help sub, providing the content screen for a given Help title.
    Public Const HELP_QUIT As Short = &H2 'Tell Windows Help that it is no longer needed.
    Public Const HELP_INDEX As Short = &H3 'Not supported by Win16. Display the main help index. Use HELP_CONTENTS for Win32 and Win64.
    ''' <summary>
    ''' This has the same value as HELP_INDEX, so either name sends the same command.
    ''' </summary>
    Public Const HELP_CONTENTS As Short = &H3 'Windows Vista and later. The Windows Help viewer is not included in Windows Vista and later versions of Windows.
    Public Const HELP_HELPONHELP As Short = &H4 'Display help on using Help. The Help file must be called WinHelp.hlp for this command to work.
    Public Const HELP_SETINDEX As Short = &H5 'Not supported by Win16. Set the current Help index to the specified help topic. Use HELP_SETCONTENTS for Win32 and Win64.
    ''' <summary>
    ''' This has the same value as HELP_SETINDEX, so either name sends the same command.
    ''' </summary>
    Public Const HELP_SETCONTENTS As Short = &H5 'Windows Vista and later. The Windows Help viewer is not included in Windows Vista and later versions of Windows.
    Public Const HELP_CONTEXTPOPUP As Short = &H8 'Not supported by Win16. Display context help for a particular topic in a pop-up window.
    Public Const HELP_FORCEFILE As Short = &H9 'Display the specified Help file even if the correct Help file is already being displayed.

    Public Const HELP_KEY As Short = &H101 'Display help topics that contain the specified text string. If more than one topic contains the string, Windows Help displays the Index tab. Otherwise, it will display the topic. 
    Public Const HELP_COMMAND As Short = &H102 'Not supported by Win16. Execute a Windows Help macro.
    Public Const HELP_PARTIALKEY As Short = &H105 'Like HELP_KEY, except pszKey points to a string that specifies a partial keyword or words, and optional wildcard patterns. The index in the Help viewer performs the search.
    Public Const HELP_FINDER As Integer = 11

    Public Const HELP_INTRO As Short = &H14
    Public Const HELP_INSTALL As Short = &H28
    Public Const HELP_MENU As Short = &H78
    Public Const HELP_OPERATE As Short = &H8C
    Public Const HELP_READING As Short = &HA0
    Public Const HELP_MATERIAL As Short = &HB4
    Public Const HELP_TABLE As Short = &HBE
    Public Const HELP_SETUP As Short = &HDC
    Public Const HELP_GRAPH As Short = &HF0
    Public Const HELP_HELP As Short = &H190

    'REVISIONS
    Sub aaRevisions()
        'June 24, 2010
        '  Changed thickness format so that it does not come out in scientific notation.
        'June 25, 2010
        '  Added ability to edit density and tooling on the setup dialog.
    End Sub
    Sub Main()
        remain.Show()
    End Sub

    Public Sub DeviceChange(ByVal DeviceAction As Integer, ByVal DeviceName As String)

    End Sub


    ''' <summary>
    ''' Clears every channel's active flag and searches for attached units. Each channel whose
    ''' serial matches a found unit is marked active, and any found units left unassigned are
    ''' listed. Each matched serial is blanked in QPodSerialNums, so it cannot match a second
    ''' channel and the later scan sees only leftovers.
    ''' </summary>
    Public Sub InitQpods()
        Dim lLoop As Integer
        Dim lQpodCount As Integer
        Dim lFound As Integer
        Dim lExtra As Integer
        Dim bFound As Boolean
        Dim sHold As String
        Dim rc As Short
        Try
            sHold = ""
            lExtra = 0
            For lLoop = 0 To LAST_CHAN
                ' Clearing first means an empty search leaves every channel inactive.
                gbChanActive(lLoop) = False
            Next
            lQpodCount = gQPodV2.FindSTM2()
            If lQpodCount > 0 Then
                'make sure each assigned channel is enabled
                For lLoop = 0 To LAST_CHAN
                    gbChanActive(lLoop) = False
                    If Not IsNothing(gsChanSN(lLoop)) Then
                        ' Blank channel serials are skipped; otherwise they would match serial
                        ' slots already blanked by an earlier match.
                        If gsChanSN(lLoop) <> "" Then
                            For lFound = 0 To LAST_CHAN
                                If UCase(gsChanSN(lLoop)).Trim = UCase(gQPodV2.QPodSerialNums(lFound)).Trim Then
                                    gbChanActive(lLoop) = True
                                    ' Blanking consumes the serial, so a second channel holding
                                    ' the same number stays inactive.
                                    gQPodV2.QPodSerialNums(lFound) = ""
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                Next
            Else
                If (remain.View <> VIEW_STM) Then remain.View = VIEW_STM
                MsgBox("No STM-2s detected." + vbCrLf + "Connect STM-2 to USB port and press Find.", MsgBoxStyle.Exclamation)
                remain.FillQpodGrid()
                Exit Sub
            End If

            'check for unassigned QPods
            For lFound = 0 To LAST_CHAN
                ' Only serials not consumed by a channel above are still set here.
                If (Not IsNothing(gQPodV2.QPodSerialNums(lFound))) Then
                    If (gQPodV2.QPodSerialNums(lFound) <> "") Then
                        bFound = False
                        For lLoop = 0 To LAST_CHAN
                            If UCase(gsChanSN(lLoop)).Trim = UCase(gQPodV2.QPodSerialNums(lFound)).Trim Then
                                bFound = True
                                gbChanActive(lLoop) = True
                                Exit For
                            End If
                        Next
                        If (Not bFound) Then
                            ' Each entry already ends with vbCrLf and another is added before the
                            ' next, so entries are separated by a blank line.
                            If (sHold <> "") Then sHold &= vbCrLf
                            sHold &= "STM-2 #" & gQPodV2.QPodSerialNums(lFound) & " is connected, but not assigned to any channel." & vbCrLf
                            lExtra += 1
                        End If
                    End If
                End If
            Next

            'tell user of any unassigned QPods
            If (lExtra > 0) Then
                ' The wording is singular or plural according to lExtra.
                If (lExtra > 1) Then
                    sHold &= vbCrLf & "If needed, assign them to unused channels by selection"
                Else
                    sHold &= vbCrLf & "If needed, assign it to unused channel by selection"
                End If
                MsgBox(sHold, MsgBoxStyle.OkOnly, "Attached STM-2 Notes")
            End If
            ' The grid is refilled on both paths, always after any message.
            remain.FillQpodGrid()
            'select the number of samples for each device
            For lLoop = 0 To LAST_CHAN
                If gbChanActive(lLoop) Then
                    rc = gQPodV2.Samples(gsChanSN(lLoop), gnSample)
                    rc = gQPodV2.InitFreq(gsChanSN(lLoop), gdFreqMax, gdFreqMin, gdFreqInit)
                End If
            Next

        Catch ex As Exception
            ' Any exception shows its full text, and the channel flags stay as they were when it
            ' happened.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Property SetupFile() As String
        Get
            SetupFile = My.Settings.Setup
        End Get
        Set(ByVal CurVal As String)
            My.Settings.Setup = CurVal
        End Set
    End Property

    ''' <summary>
    ''' Selects all the text so typing replaces it. An empty box is left unchanged.
    ''' </summary>
    Public Sub SelectControl(ByRef Ctrl As TextBox)
        If TypeOf Ctrl Is TextBox AndAlso Len(Ctrl.Text) > 0 Then
            Ctrl.SelectionStart = 0
            Ctrl.SelectionLength = Len(Ctrl.Text)
        End If
    End Sub
    ''' <summary>
    ''' Returns seconds from datDay1 to datDay2, negative if datDay2 is earlier. OA dates count
    ''' days, so 1.5 hours gives 0.0625 * 86400 = 5400. The Integer assignment rounds to the nearest
    ''' whole number, halves to even. After an exception the result is 0.
    ''' </summary>
    Public Function DiffSeconds(datDay1 As Date, datDay2 As Date) As Integer
        Try
            DiffSeconds = (datDay2.ToOADate - datDay1.ToOADate) * 86400
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Text with no backslash gives an empty directory part and returns "". Names over 30
    ''' characters become their first 10 characters, then "...\", then the directory part. Shorter
    ''' names, such as "C:\data\run1.log", come back unchanged.
    ''' </summary>
    Function ShowFileName(ByRef sFileName As String) As String
        Dim sPath As String
        Dim iLastChar As Integer
        Try
            iLastChar = sFileName.LastIndexOf("\")
            If (iLastChar < 0) Then iLastChar = 0
            sPath = sFileName.Substring(0, iLastChar)
            If (UCase(sPath) = UCase(My.Application.Info.DirectoryPath)) Or (sPath = "") Then
                ShowFileName = sPath
            ElseIf (Len(sFileName) > 30) Then
                ShowFileName = Left(sFileName, 10) & "...\" & sPath
            Else
                ShowFileName = sFileName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            ShowFileName = ""
        End Try

    End Function
    ''' <summary>
    ''' Times are seconds of the day. An end earlier than the start is taken as after midnight, so a
    ''' start of 86000 and an end of 400 give 800. Only spans under one day come out right.
    ''' </summary>
    Public Function TimeDiff(ByVal TimeStart As Single, ByVal TimeEnd As Single) As Single
        If (TimeStart > TimeEnd) Then TimeEnd = TimeEnd + (60 * 60 * 24)
        TimeDiff = TimeEnd - TimeStart
    End Function
End Module
