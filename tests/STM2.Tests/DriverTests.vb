Imports Nortadex.thinfilm

Public Class DriverTests
    Private Const BADPARAM As Integer = Nortadex.thinfilm.STM2.QPOD_ERROR.QPOD_BADPARAM
    Private Const BADSERNUM As Integer = Nortadex.thinfilm.STM2.QPOD_ERROR.QPOD_BADSERNUM
    Private ReadOnly stm As New Nortadex.thinfilm.STM2

    <Fact>
    Public Sub FindsNoUnitHere()
        Assert.Equal(0, stm.FindSTM2())
        Assert.All(stm.QPodSerialNums, Sub(sn) Assert.Null(sn))
    End Sub

    <Fact>
    Public Sub RefusesValuesOutOfRange()
        stm.FindSTM2()
        Assert.Equal(BADPARAM, stm.Material("", 0.49, 1, 100))
        Assert.Equal(BADPARAM, stm.Material("", 1, 10, 100))
        Assert.Equal(BADPARAM, stm.Material("", 1, 1, 400))
        Assert.Equal(BADPARAM, stm.Samples("", 0))
        Assert.Equal(BADPARAM, stm.Samples("", 51))
        Assert.Equal(BADPARAM, stm.InitFreq("", 31000000, 5000000, 6000000))
        Assert.Equal(BADPARAM, stm.InitFreq("", 6100000, 5000000, 6200000))
        Assert.Equal(BADPARAM, stm.InitFreq("", 6100000, 6050000, 6000000))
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
    End Sub
End Class
