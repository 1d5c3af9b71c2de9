''' <summary>
''' SafeNativeMethods through the driver stand-in (stubs/SiUSBXp), which serves one loopback device.
''' </summary>
Public Class SafeNativeMethodsTests
    <Fact>
    Public Sub ListsTheDeviceWithItsSerialNumber()
        Dim usb As New Nortadex.thinfilm.SafeNativeMethods
        Assert.Equal(1, usb.NumDevices)
        Assert.Equal("LOOP0001", usb.SN(0))
    End Sub

    <Fact>
    Public Sub TextSentWithTxComesBackThroughRx()
        Dim usb As New Nortadex.thinfilm.SafeNativeMethods
        ' The driver's handle is pointer-sized; the Integer after the handle stays as it was.
        Dim held() As Integer = {0, -1}
        Dim reply As String = ""
        Dim part, modem As Byte
        Assert.Equal(0, usb.open(0, held(0)))
        Assert.Equal(-1, held(1))
        Assert.Equal(0, usb.SI_GetPartNumber(held(0), part))
        Assert.Equal(0, usb.SI_GetModemStatus(held(0), modem))
        Assert.Equal(0, usb.tx(held(0), "a line"))
        Assert.Equal(0, usb.rx(held(0), reply))
        Assert.Equal(0, usb.close(held(0)))
        Assert.Equal("a line", reply)
    End Sub
End Class
