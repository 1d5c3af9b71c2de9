''' <summary>
''' Lists the USBXpress devices, opens the first, sends a line with tx, reads the reply with rx
''' and closes it.
''' </summary>
Module USBXpressExample
    Sub Main()
        Dim usb As New SafeNativeMethods
        Dim handle As Integer
        Dim reply As String = ""

        Console.WriteLine("Devices: " & usb.NumDevices)
        For i As Integer = 0 To usb.NumDevices - 1
            Console.WriteLine("Device " & i & ": SN " & usb.SN(i) & ", PID " & usb.PID(i))
        Next
        If usb.NumDevices = 0 Then Return

        Console.WriteLine("open: " & usb.open(0, handle))
        Console.WriteLine("tx: " & usb.tx(handle, "a line"))
        Console.WriteLine("rx: " & usb.rx(handle, reply))
        Console.WriteLine("Read back: " & reply)
        Console.WriteLine("close: " & usb.close(handle))
    End Sub
End Module
