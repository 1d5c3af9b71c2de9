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
        Dim handle As Integer
        Dim reply As String = ""
        Assert.Equal(0, usb.open(0, handle))
        Assert.Equal(0, usb.tx(handle, "a line"))
        Assert.Equal(0, usb.rx(handle, reply))
        Assert.Equal(0, usb.close(handle))
        Assert.Equal("a line", reply)
    End Sub
End Class
