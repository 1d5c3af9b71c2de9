Imports Nortadex.thinfilm
Imports System.Runtime.InteropServices

''' <summary>
''' Each xUnit test gets a new instance of this class, so every test starts with a fresh STM2 whose
''' search state no other test has touched.
''' </summary>
Public Class DriverTests
    ''' <summary>
    ''' BADPARAM and BADSERNUM are held as Integer so they compare directly with the Integer status
    ''' that the driver calls return.
    ''' </summary>
    Private Const BADPARAM As Integer = Nortadex.thinfilm.STM2.QPOD_ERROR.QPOD_BADPARAM
    Private Const BADSERNUM As Integer = Nortadex.thinfilm.STM2.QPOD_ERROR.QPOD_BADSERNUM
    Private ReadOnly stm As New Nortadex.thinfilm.STM2

    ''' <summary>
    ''' A unit on the line: it answers the commands in Replies and fails any other with Failure, as
    ''' the protocol engine does.
    ''' </summary>
    Private Class Unit
        Implements SMDP_SVRLib.ProtEngine
        ''' <summary>
        ''' Sent records every message in order, including those that fail, so a test can check the
        ''' exact text that was put on the line.
        ''' </summary>
        Public ReadOnly Sent As New List(Of String)
        Public ReadOnly Replies As New Dictionary(Of String, String)
        ''' <summary>
        ''' Failure is the message of the COMException thrown for any command without a reply, and
        ''' tests change it to reach a different driver status.
        ''' </summary>
        Public Failure As String = "Timeout waiting for slave to respond."
        Public Property ComPortNo As Byte Implements SMDP_SVRLib.IProtEngine.ComPortNo
        Public Property Baud As Long Implements SMDP_SVRLib.IProtEngine.Baud
        Public Property Protocol As SMDP_SVRLib.PROTOCOL_SEL Implements SMDP_SVRLib.IProtEngine.Protocol
        Public Sub Open() Implements SMDP_SVRLib.IProtEngine.Open
        End Sub
        Public Sub Close() Implements SMDP_SVRLib.IProtEngine.Close
        End Sub
        ''' <summary>
        ''' Matches on the message text alone, ignoring Addr and CmdCode; a hit sets Response
        ''' through TryGetValue, and a miss throws.
        ''' </summary>
        Public Sub DoTransaction(Addr As Byte, CmdCode As SMDP_SVRLib.SMDP_CMD, ByRef Msg As Object, ByRef Response As String, ByRef RSPFflag As Boolean) Implements SMDP_SVRLib.IProtEngine.DoTransaction
            Sent.Add(CStr(Msg))
            If Not Replies.TryGetValue(CStr(Msg), Response) Then Throw New COMException(Failure)
        End Sub
    End Class

    ''' <summary>
    ''' Runs a search, then puts the unit on COM3 as a search that found it would.
    ''' </summary>
    Private Function Plug(sn As String) As Unit
        Dim found As New Unit
        ' The search runs before the slot is filled, because a later search clears a slot it does
        ' not find (see AUnitGoneAtTheNextSearchIsNoLongerUsed).
        stm.FindSTM2()
        Dim qpods As Array = GetType(Nortadex.thinfilm.STM2).GetField("Qpods", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(stm)
        ' The element is a structure, so GetValue hands back a boxed copy; the field writes change
        ' only that box.
        Dim slot As ValueType = qpods.GetValue(3)
        slot.GetType().GetField("SerNum").SetValue(slot, sn)
        slot.GetType().GetField("Smdp").SetValue(slot, found)
        slot.GetType().GetField("Opened").SetValue(slot, True)
        ' Writing the changed box back into the driver's own array is what makes the unit visible;
        ' without this the array keeps the empty slot.
        qpods.SetValue(slot, 3)
        Return found
    End Function

    <Fact>
    Public Sub FindsNoUnitHere()
        Assert.Equal(0, stm.FindSTM2())
        Assert.All(stm.QPodSerialNums, Sub(sn) Assert.Null(sn))
    End Sub

    <Fact>
    Public Sub RefusesValuesOutOfRange()
        Plug("AB12")
        ' An empty serial number still gives BADPARAM, so the bad value decides the result before
        ' any unit is looked up.
        Assert.Equal(BADPARAM, stm.Material("", 0.49, 1, 100))
        Assert.Equal(BADPARAM, stm.Material("", 1, 10, 100))
        Assert.Equal(BADPARAM, stm.Material("", 1, 1, 400))
        Assert.Equal(BADPARAM, stm.Samples("", 0))
        Assert.Equal(BADPARAM, stm.Samples("", 51))
        ' The accepted call has the first value above the third and the third above the second;
        ' 31000000 is refused for its size, and the next two break the ordering.
        Assert.Equal(BADPARAM, stm.InitFreq("AB12", 31000000, 5000000, 6000000))
        Assert.Equal(BADPARAM, stm.InitFreq("AB12", 6100000, 5000000, 6200000))
        Assert.Equal(BADPARAM, stm.InitFreq("AB12", 6100000, 6050000, 6000000))
    End Sub

    <Fact>
    Public Sub CallsForAnUnknownSerialNumberGiveBadSerialNumber()
        Dim rdg(3) As Double
        stm.FindSTM2()
        Assert.False(stm.exists("NOUNIT"))
        Assert.Equal(BADSERNUM, stm.Samples("NOUNIT", 10))
        Assert.Equal(BADSERNUM, stm.Material("NOUNIT", 1, 1, 100))
        Assert.Equal(BADSERNUM, stm.GetReading("NOUNIT", rdg))
        Assert.Equal(BADSERNUM, stm.Zero("NOUNIT"))
        ' Limits for no unit are not taken.
        Assert.NotEqual(0, stm.InitFreq("NOUNIT", 6100000, 5000000, 6000000))
    End Sub

    <Fact>
    Public Sub ReadingGivesTheStatusOfAFailedExchangeThoughLaterOnesSucceed()
        Dim rdg(3) As Double
        Dim found As Unit = Plug("AB12")
        found.Replies("T") = "1.5"
        found.Replies("U") = "5900000"
        found.Replies("V") = "80"
        ' Only S has no reply, so the reading fails with the timeout status even though T, U and V
        ' succeed.
        Assert.Equal(Nortadex.thinfilm.STM2.QPOD_ERROR.QPOD_TIMEOUT, stm.GetReading("AB12", rdg))
        ' An error the driver has no code for is a communication error.
        found.Failure = "Port is in use."
        Assert.Equal(Nortadex.thinfilm.STM2.QPOD_ERROR.QPOD_COMMERR, stm.GetReading("AB12", rdg))
        ' The values from T, U and V do not reach rdg after the failed call.
        Assert.Equal({0.0, 0.0, 0.0, 0.0}, rdg)
        found.Replies("S") = "2.25"
        Assert.Equal(0, stm.GetReading("AB12", rdg))
        ' The slots are filled in the order T, S, U, V: 1.5, 2.25, 5900000, 80.
        Assert.Equal({1.5, 2.25, 5900000, 80}, rdg)
    End Sub

    <Fact>
    Public Sub MaterialIsSentWithADecimalPointWhateverTheCulture()
        Dim found As Unit = Plug("AB12")
        ' Replies are keyed by exact text, so a comma form such as E=19,3 would miss and throw.
        For Each cmd As String In {"E=19.3", "F=0.381", "J=85.5"}
            found.Replies(cmd) = ""
        Next
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE writes decimals with a comma, so a culture-bound conversion would produce the
        ' wrong command text.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal(0, stm.Material("AB12", 19.3, 0.381, 85.5))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal({"E=19.3", "F=0.381", "J=85.5"}, found.Sent)
    End Sub

    <Fact>
    Public Sub AUnitGoneAtTheNextSearchIsNoLongerUsed()
        Plug("AB12")
        Assert.True(stm.exists("AB12"))
        stm.FindSTM2()
        Assert.False(stm.exists("AB12"))
        ' Once the search has dropped the unit, its serial number counts as unknown.
        Assert.Equal(BADSERNUM, stm.Zero("AB12"))
    End Sub
End Class
