Option Explicit On

Imports SMDP_SVRLib
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Threading.Thread

Public Class STM2

#Region "Constants"
    ''' <summary>
    ''' Inclusive limits that Material checks before sending density, Z-factor and tooling.
    ''' </summary>
    Public Const MIN_DENSITY As Double = 0.5
    Public Const DEFAULT_DENSITY As Double = 1.0
    Public Const MAX_DENSITY As Double = 99.99

    Public Const MIN_ZFACTOR As Double = 0.1
    Public Const DEFAULT_ZFACTOR As Double = 1.0
    Public Const MAX_ZFACTOR As Double = 9.999


    Public Const MIN_TOOLING As Double = 10.0
    Public Const DEFAULT_TOOLING As Double = 100.0
    Public Const MAX_TOOLING As Double = 399.0

#End Region

#Region "Class Variables/Routines"
    Private Const MAX_QPODS As Short = 32

    ' STM-2 communication components
    Private smdp As New ProtEngine
    Private usb As New SafeNativeMethods

    Public Enum QPOD_ERROR
        QPOD_SUCCESS = 0   'success
        QPOD_BUSY = 1      'busy, try again later
        QPOD_TIMEOUT = 2   'timeout, no reply from device
        QPOD_NOREADING = 3 'no valid reading available
        QPOD_OVERFLOW = 4  'reading exceeds measurable range
        QPOD_BADPARAM = 5  'invalid parameter passed in
        QPOD_BADCMD = 6    'bad command, command unknown/disabled in mode
        QPOD_BADSERNUM = 7 'specified QPOD not present
        QPOD_XTALFAIL = 8  'QPOD xtal run down, replace sensor
        QPOD_COMMERR = 9   'Error in communication
        QPOD_UNKNOWNERR = &H99 ' unknown error
    End Enum

    Private Declare Function timeGetTime Lib "winmm.dll" () As Integer
    Private Declare Function timeBeginPeriod Lib "winmm.dll" (ByVal uPeriod As Integer) As Integer
    Private Declare Function timeEndPeriod Lib "winmm.dll" (ByVal uPeriod As Integer) As Integer

    Private WithEvents QpodTimer As System.Windows.Forms.Timer

    Private Structure QpodType
        ' a data structure defining QPOD-specific information
        Dim SerNum As String
        Dim Smdp As ProtEngine
        Dim Port As Integer
        Dim Opened As Boolean
        ' per-sensor parameters:
        Dim Density As Double
        Dim ZFactor As Double
        Dim Tooling As Double
        ' current reading sequence data:
        Dim Period As Double '                sample period, seconds
        Dim PeriodCts As Integer '            number of clock cycles in period
        Dim GateCts As Integer '              number of clock cycles in gate
        Dim LastFreq As Double '              result from most recent sample
        Dim LastThick As Double '             result from most recent sample
        Dim FreqOffset As Double '            calibration offset
        Dim ThickOffset As Double '           calibration offset
        Dim nowRdgTime As Double '            last reading time (for timing test)
        Dim prevRdgTime As Double '           history of last rd time
        Dim FreqMin As Double
        Dim FreqInit As Double
        Dim FreqMax As Double
        Dim samplingError As Double
    End Structure

    Private mlNumSTM2s As Short
    Private mlCommStatus As Integer
    Private mlInterval As Integer

    ''' <summary>
    ''' Elements 0 to MAX_QPODS, 33 in all. Units occupy slots 1 to 32, indexed by COM port number.
    ''' </summary>
    Private Qpods(MAX_QPODS) As QpodType ' holds context of QPOD copies

    Private Const OSC_FREQ As Double = 199065600.0
    Private Const MEAS_CTS As Double = 50000000.0
    Private Const AT_CONST As Double = (1.668 * (10 ^ 13))
    Private Const DENS_QUARTZ As Double = 2.648
    Private Const PI As Double = 3.14159265358979

    ''' <summary>
    ''' Index layout of every reading array; an array passed in must hold elements 0 to 3.
    ''' </summary>
    Private Const RDG_RATE As Short = &H0
    Private Const RDG_THK As Short = &H1
    Private Const RDG_FREQ As Short = &H2
    Private Const RDG_LIFE As Short = &H3

#End Region

#Region "Class Events"

    Public Event QpodReading(ByRef QpodSN As String, ByRef RdgArray As Array)
    Public Event QpodError(ByRef QpodSN As String, ByRef ErrNum As Integer, ByRef ErrText As String)

#End Region

#Region "Private Method Definitions"
    Public Sub CloseQpods()
        ' Closes all currently opened ports. Called when a new FindSTM2 is issued.
        For nort As Short = 1 To MAX_QPODS
            If (Qpods(nort).Opened) Then
                Qpods(nort).Smdp.Close()
                Qpods(nort).Opened = False
            End If
        Next

    End Sub

    Private Function CommStm2(ByVal port As Integer, ByVal sCommand As String, ByRef response As String) As Boolean
        Dim success As Boolean = True
        Try
            ' The slot index is the COM port number, so port must be 1 to MAX_QPODS.
            Qpods(port).Smdp.DoTransaction(64, SMDP_CMD.CMD8_product_specific, sCommand, response, False)
            ' mlCommStatus holds the result of the latest exchange with any unit, so it must be
            ' read right after the call it belongs to.
            mlCommStatus = QPOD_ERROR.QPOD_SUCCESS
        Catch ex As COMException
            success = False
            ' A message not listed below is a communication error.
            mlCommStatus = QPOD_ERROR.QPOD_COMMERR
            If ex.Message = "Timeout waiting for slave to respond." Then
                mlCommStatus = QPOD_ERROR.QPOD_TIMEOUT
            End If
            If ex.Message = "Instrument reply with error code 2/F/G: Illegal CMD field." Then
                mlCommStatus = QPOD_ERROR.QPOD_BADCMD
            End If
            If ex.Message = "Instrument reply with error code 3/J/K: Syntax error." Then
                mlCommStatus = QPOD_ERROR.QPOD_BADCMD
            End If
            If ex.Message = "Instrument reply with error code 4/H/I: Range error." Then
                mlCommStatus = QPOD_ERROR.QPOD_BADPARAM
            End If
            If ex.Message = "Instrument reply with error code 5/L/M/N/O: Command Inhibited." Then
                mlCommStatus = QPOD_ERROR.QPOD_BADCMD
            End If
            If ex.Message = "Instrument reply with error code 6/R/S: Command is obsolete." Then
                mlCommStatus = QPOD_ERROR.QPOD_BADCMD
            End If
        End Try
        Return success
    End Function

    Private Function CommStm2(ByVal SN As String, ByVal sCommand As String, ByRef response As String) As Boolean
        Dim ret As Boolean
        Dim nort As Integer

        ' An empty or unknown serial number gives False and QPOD_BADSERNUM without any exchange.
        If SN <> "" Then
            nort = indexOf(SN)
            If (nort) Then
                ret = CommStm2(Qpods(nort).Port, sCommand, response)
            Else
                ret = False
                mlCommStatus = QPOD_ERROR.QPOD_BADSERNUM
            End If
        Else
            ret = False
            mlCommStatus = QPOD_ERROR.QPOD_BADSERNUM
        End If
        Return ret
    End Function

#End Region

#Region "Public Method Definitions"
    ''' <summary>
    ''' The serial numbers that the last FindSTM2() found, from index 0; unused entries are Nothing.
    ''' </summary>
    Public QPodSerialNums(MAX_QPODS - 1) As String

    Public Function FindSTM2() As Integer
        ReDim QPodSerialNums(MAX_QPODS - 1)
        Return FindSTM2(QPodSerialNums)
    End Function

    Public Function FindSTM2(ByRef SNArray() As String) As Integer
        'Finds all STM2's on USB and returns in both numSTM2s and array of SN strings if passed
        Dim snBuf As String = ""
        Dim n As Short
        Dim response As String = ""
        Dim nort As Integer

        CloseQpods() 'Insure all ports are closed before search
        mlNumSTM2s = 0 'Clear number of QPODS found
        For Each strPort As String In My.Computer.Ports.SerialPortNames
            ' "COM7" gives 7 once the three-letter prefix is removed, and a name with no digits
            ' gives 0. The number is also the Qpods slot, because New binds slot n to COMn.
            nort = CInt(Val(strPort.Remove(0, 3)))
            ' Ports above 32 have no slot in Qpods.
            If nort > MAX_QPODS Then Continue For
            Try
                ' A port counts as a unit only if "@" answers with text starting "STM-2" and "@A"
                ' then returns the serial number. Any failure or exception marks the slot closed.
                If (CommStm2(nort, "@", response)) Then
                    If response.StartsWith("STM-2") Then
                        If CommStm2(nort, "@A", snBuf) Then
                            mlNumSTM2s = CShort(mlNumSTM2s + 1)
                            Qpods(nort).Opened = True
                            Qpods(nort).SerNum = snBuf
                            ' The serial goes into the first empty entry of SNArray. If no array
                            ' is passed or no entry is free, the unit is still counted in the
                            ' return value but not listed.
                            If Not IsNothing(SNArray) Then
                                For n = 0 To SNArray.Length - 1
                                    If (SNArray(n) = vbNullString) Then
                                        SNArray(n) = Qpods(nort).SerNum
                                        Exit For
                                    End If
                                Next
                            End If
                            ' A period of 1/4 s is one count.
                            Samples(snBuf, CInt(Qpods(nort).Period * 4))
                            Dim reply As String = ""
                            If (CommStm2(nort, "a", reply)) Then
                                If (reply = "@") Then
                                ElseIf (reply = "A") Then
                                    CommStm2(nort, "L", reply)
                                ElseIf (reply = "D") Then
                                ElseIf (reply = "E") Then
                                    CommStm2(nort, "L", reply)
                                End If
                            End If
                        Else
                            Qpods(nort).Opened = False
                            Qpods(nort).SerNum = Nothing
                        End If
                    Else
                        Qpods(nort).Opened = False
                        Qpods(nort).SerNum = Nothing
                    End If
                Else
                    Qpods(nort).Opened = False
                    Qpods(nort).SerNum = Nothing
                End If
            Catch ex As Exception
                Qpods(nort).Opened = False
                Qpods(nort).SerNum = Nothing
            End Try
        Next

        'Clear stray
        For n = 0 To MAX_QPODS
            With Qpods(n)
                If .Opened = False Then
                    .SerNum = ""
                End If
            End With
        Next

        FindSTM2 = mlNumSTM2s

    End Function

    Public Function exists(ByVal SN As String) As Boolean
        Return (indexOf(SN) <> 0)
    End Function

    Private Function indexOf(ByVal SN As String) As Integer
        'assume always open; indexOf() should be called after findSTM2() so this is called for each command to a known STM2-SN
        Static lastSN As String
        Static lastSlot As Integer

        ' The caller's serial number is upper-cased and trimmed, but the stored SerNum is compared
        ' as the unit sent it, so a match needs the unit to report it in that form.
        SN = SN.ToUpper().Trim()
        ' A repeat of the previous serial number returns the cached slot while that slot still holds
        ' it. A new one, or one that a later FindSTM2 moved or dropped, clears the cache first and
        ' rescans, so a miss returns 0.
        If (lastSN <> SN) OrElse (Qpods(lastSlot).SerNum <> SN) Then
            lastSlot = 0
            lastSN = Nothing

            For n As Short = 1 To MAX_QPODS
                ' Every SerNum must be a string here, not Nothing. FindSTM2 sets each unopened
                ' slot to "" for this reason, so it must run before any lookup.
                If (Qpods(n).SerNum.Equals(SN)) Then
                    lastSN = Qpods(n).SerNum
                    lastSlot = n
                    Exit For
                End If
            Next
        End If

        Return lastSlot
    End Function

    Public Function Revision(ByVal SN As String, ByRef Rev As String) As Integer ' Command key "@"
        Dim rtnStr As String = ""
        If CommStm2(SN, "@", rtnStr) Then
            Rev = rtnStr
        End If
        Revision = mlCommStatus
    End Function

    Public Function GetReadingVariant(ByVal SN As String) As Object
        ' This version returns the reading in a Variant. Some languages (VBReal, Excel) don't handle
        ' arrays of doubles. For maximum speed when used with a compiled language, use rather
        ' the function working with byRef array of doubles.
        ' Command keys "S", "T", "U", "V"
        Dim aRdg(3) As Double
        ' The status code is dropped. After a failure the array still holds zeros in every slot
        ' GetReading did not write.
        GetReading(SN, aRdg)
        Return aRdg
    End Function

    Public Function GetReading(ByVal SN As String, ByRef RdgArray() As Double) As Integer
        ' Faster and more convenient interface than using iQPOD readings, then setting thickness 
        ' and frequency separately and then geting the life
        ' Command keys "S", "T", "U", "V"
        Dim bSuccess As Boolean = True
        Dim returncode As Integer = 0
        Dim failStatus As Integer
        Dim nort As Short
        Dim thkResponse As String = ""
        Dim rateResponse As String = ""
        Dim freqResponse As String = ""
        Dim lifeResponse As String = ""

        ' Rate, thickness, frequency and life are four separate exchanges, and all must succeed
        ' before any value is stored. A failure returns the status of the last failed exchange,
        ' since a later exchange that succeeds clears mlCommStatus.
        If Not (CommStm2(SN, "S", thkResponse)) Then
            bSuccess = False
            failStatus = mlCommStatus
        End If
        If Not (CommStm2(SN, "T", rateResponse)) Then
            bSuccess = False
            failStatus = mlCommStatus
        End If
        If Not (CommStm2(SN, "U", freqResponse)) Then
            bSuccess = False
            failStatus = mlCommStatus
        End If
        If Not (CommStm2(SN, "V", lifeResponse)) Then
            bSuccess = False
            failStatus = mlCommStatus
        End If

        If bSuccess Then ' Element of QPODS array in which to store returned values
            nort = CShort(indexOf(SN))
            If (nort > 0) Then
                With Qpods(nort)
                    ' Val parses with '.' as the decimal point in any culture and gives 0 for text
                    ' with no leading number. Since 0 is below any FreqMin that InitFreq accepts,
                    ' it is reported as QPOD_XTALFAIL.
                    .LastFreq = Val(freqResponse)
                    RdgArray(RDG_FREQ) = .LastFreq
                    If (.LastFreq > .FreqMax) Or (.LastFreq < .FreqMin) Then
                        RdgArray(RDG_FREQ) = -1.0
                        returncode = QPOD_ERROR.QPOD_XTALFAIL
                    Else
                        RdgArray(RDG_LIFE) = Val(lifeResponse)
                        ' "S" fills the thickness slot and "T" the rate slot.
                        RdgArray(RDG_THK) = Val(thkResponse)
                        RdgArray(RDG_RATE) = Val(rateResponse)

                    End If
                End With
            Else
                returncode = QPOD_ERROR.QPOD_BADSERNUM
            End If
        Else
            returncode = failStatus
        End If
        Return returncode
    End Function

    Public Function Samples(ByVal SN As String, ByVal counts As Integer) As Integer ' take a 'counts' sample average

        '1 - 50
        '1/4 => counts = 1
        Dim nort As Short
        Dim response As String = ""

        Samples = 0
        ' Only 1 to 50 samples are accepted; any other count returns QPOD_BADPARAM without
        ' contacting the unit.
        If (counts >= 1) And (counts <= 50) Then
            nort = CShort(indexOf(SN))
            If (nort > 0) Then
                With Qpods(nort)
                    If Not (CommStm2(SN, "r=" & counts.ToString, response)) Then
                        Samples = mlCommStatus
                    End If
                End With
            Else
                Samples = QPOD_ERROR.QPOD_BADSERNUM
            End If
        Else
            Samples = QPOD_ERROR.QPOD_BADPARAM
        End If
    End Function

    Public Function Material(ByVal SN As String, ByVal Density As Double, ByVal ZFactor As Double, ByVal Tooling As Double) As Integer
        Dim nort As Short
        Dim response As String = ""
        Dim returncode As Integer

        ' Each value must lie inside its MIN/MAX constants, inclusive, and nothing is sent unless
        ' all three pass.
        If Not (Density >= MIN_DENSITY And Density <= MAX_DENSITY) Then
            returncode = QPOD_ERROR.QPOD_BADPARAM
        ElseIf Not (ZFactor >= MIN_ZFACTOR And ZFactor <= MAX_ZFACTOR) Then
            returncode = QPOD_ERROR.QPOD_BADPARAM
        ElseIf Not (Tooling >= MIN_TOOLING And Tooling <= MAX_TOOLING) Then
            returncode = QPOD_ERROR.QPOD_BADPARAM
        End If

        If returncode = QPOD_ERROR.QPOD_SUCCESS Then
            ' The three settings are sent in order, and sending stops at the first failure. A
            ' failed "F" or "J" therefore leaves the earlier values already set on the unit while
            ' the cached values stay unchanged. For example, 1.0, 1.0 and 100.0 go out as "E=1",
            ' "F=1" and "J=100", with "." as the decimal point in any culture.
            If Not (CommStm2(SN, "E=" & Density.ToString(Globalization.CultureInfo.InvariantCulture), response)) Then
                returncode = mlCommStatus
            ElseIf Not (CommStm2(SN, "F=" & ZFactor.ToString(Globalization.CultureInfo.InvariantCulture), response)) Then
                returncode = mlCommStatus
            ElseIf Not (CommStm2(SN, "J=" & Tooling.ToString(Globalization.CultureInfo.InvariantCulture), response)) Then
                returncode = mlCommStatus
            End If

            If returncode = QPOD_ERROR.QPOD_SUCCESS Then
                nort = CShort(indexOf(SN))
                If (nort > 0) Then
                    With Qpods(nort)
                        .Density = Density
                        .ZFactor = ZFactor
                        .Tooling = Tooling
                    End With
                Else
                    returncode = QPOD_ERROR.QPOD_BADSERNUM
                End If
            Else
                returncode = mlCommStatus
            End If

        End If

        Return returncode
    End Function

    Public Function InitFreq(ByVal sn As String, ByVal xFmax As Double, ByVal xFmin As Double, ByVal xFinit As Double) As Integer
        Dim nort As Integer = indexOf(sn)
        Dim returncode As Integer = QPOD_ERROR.QPOD_XTALFAIL

        If nort > 0 Then
            returncode = QPOD_ERROR.QPOD_SUCCESS
            mlCommStatus = QPOD_ERROR.QPOD_SUCCESS

            ' All three frequencies must be 1 to 30 MHz and ordered Fmin <= Finit <= Fmax; the
            ' defaults of 5.0, 6.0 and 6.1 MHz pass. Every check runs, and any failure gives
            ' QPOD_BADPARAM.
            If Not (xFmax >= 1000000 And xFmax <= 30000000) Then
                returncode = QPOD_ERROR.QPOD_BADPARAM
            End If

            If Not (xFmin >= 1000000 And xFmin <= 30000000) Then
                returncode = QPOD_ERROR.QPOD_BADPARAM
            End If

            If Not (xFinit >= 1000000 And xFinit <= 30000000) Then
                returncode = QPOD_ERROR.QPOD_BADPARAM
            End If

            If xFmax >= xFinit = False Then
                returncode = QPOD_ERROR.QPOD_BADPARAM
            End If

            If xFinit >= xFmin = False Then
                returncode = QPOD_ERROR.QPOD_BADPARAM
            End If

            ' The limits are only stored; nothing is sent to the unit. GetReading uses FreqMin and
            ' FreqMax to flag a failed crystal.
            If returncode = QPOD_ERROR.QPOD_SUCCESS Then
                Qpods(nort).FreqMax = xFmax
                Qpods(nort).FreqMin = xFmin
                Qpods(nort).FreqInit = xFinit
            End If

        End If

        Return returncode
    End Function

    Public Function Zero(ByVal SN As String) As Integer
        ' Command key "B"
        Dim response As String = ""
        Dim nort As Short = CShort(indexOf(SN))

        If (nort > 0) Then
            CommStm2(SN, "B", response)
            ' The result is the status of the "B" exchange.
            Zero = mlCommStatus
        Else
            Zero = QPOD_ERROR.QPOD_BADSERNUM
        End If
    End Function

    Public Function ZeroAll() As Integer
        '   Command key "B"

        For n As Short = 1 To MAX_QPODS
            If (Qpods(n).Opened) Then
                Zero(Qpods(n).SerNum)
            End If
        Next

        ' Results from Zero are not collected, so the return is QPOD_SUCCESS whatever happened on
        ' each unit.
        ZeroAll = QPOD_ERROR.QPOD_SUCCESS
    End Function

    Public Function SetReadingTimer(ByVal Interval As Integer) As Integer
        mlInterval = Interval
        ' 0 stops the timer. Timer.Interval rejects values below 1, so a negative interval throws.
        If (mlInterval = 0) Then
            QpodTimer.Enabled = False
        Else
            QpodTimer.Interval = mlInterval
            QpodTimer.Enabled = True
            QpodTimer.Start()
        End If
    End Function

    ' Properties
    Public Property ReadingTimer() As Integer ' the most accurate 'smallest' read is to use a "audio play tune" or "joystick" routine 40ms 
        Get
            Return mlInterval
        End Get
        Set(ByVal Value As Integer)
            mlInterval = Value
            If (mlInterval = 0) Then
                QpodTimer.Enabled = False
                QpodTimer.Stop()
            Else
                QpodTimer.Interval = mlInterval
                QpodTimer.Enabled = True
                QpodTimer.Start()
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so each tick's serial exchanges run there, one
    ''' unit after another.
    ''' </summary>
    Private Sub QpodTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles QpodTimer.Tick
        Dim aRdg(3) As Double
        Dim actindex As Integer

        For actindex = 1 To MAX_QPODS ' loop through sensors
            If Qpods(actindex).Opened Then
                ' Cleared for each unit, so a crystal failure raises no values of another unit.
                Array.Clear(aRdg, 0, aRdg.Length)
                Dim rtnCode As Integer = GetReading(Qpods(actindex).SerNum, aRdg)
                ' Only success and QPOD_XTALFAIL raise QpodReading, and for XTALFAIL the frequency
                ' slot is -1.
                Select Case rtnCode
                    Case QPOD_ERROR.QPOD_SUCCESS
                        RaiseEvent QpodReading(Qpods(actindex).SerNum, aRdg)
                    Case QPOD_ERROR.QPOD_BUSY
                        'Nothing
                    Case QPOD_ERROR.QPOD_NOREADING
                    ' The QPOD_NOREADING case above has an empty body. VB Case blocks do not
                    ' fall through, so QPOD_NOREADING raises nothing.
                    Case QPOD_ERROR.QPOD_XTALFAIL
                        RaiseEvent QpodReading(Qpods(actindex).SerNum, aRdg)
                    Case Else
                        'Nothing but error

                End Select

            End If
        Next
    End Sub

#End Region
    Public Sub New()
        MyBase.New()

        ' Requests 1 ms resolution from the system multimedia timer for this process.
        timeBeginPeriod(1)

        ' Slot 0 is left unconfigured, so indexOf can use 0 as "not found". Slot n is bound to
        ' COMn at 115200 baud.
        For n As Short = 1 To MAX_QPODS
            With Qpods(n)
                .Port = n
                .Smdp = New ProtEngine()
                .Period = 0.25
                .Density = DEFAULT_DENSITY
                .ZFactor = DEFAULT_ZFACTOR
                .Tooling = DEFAULT_TOOLING
                .FreqMin = 5000000
                .FreqInit = 6000000
                .FreqMax = 6100000
                .Smdp.ComPortNo = CType(n, Byte)
                .Smdp.Baud = 115200
                .Smdp.Protocol = PROTOCOL_SEL.PROT0_SMDP
            End With
        Next

        smdp.Baud = 115200
        smdp.Protocol = PROTOCOL_SEL.PROT0_SMDP

        QpodTimer = New System.Windows.Forms.Timer
        QpodTimer.Interval = 100
        QpodTimer.Stop()

    End Sub

End Class
