' Wraps the Silicon Labs USB DLL so callers can count devices, read a device's serial number and
' product ID, open a device at 115200 baud, and send or receive data as strings or byte arrays.
' Each public SI_ function tests Environment.Is64BitProcess on every call and forwards to the
' matching declaration for SiUSBXp64.dll or SiUSBXp32.dll, so one build runs at either process
' width. The higher-level members call only these wrappers and return the DLL's Short status codes
' as Integers rather than raising errors. A caller opens a device to get a handle, passes that
' handle to tx, txByte, rx and rxByte, and finally hands it to close. Several of these members
' also record their last status in one shared field.
Option Explicit On

Public Class SafeNativeMethods
    ''' <summary>
    ''' Holds the status of the most recent DLL call made through NumDevices, SN, PID, open, rx,
    ''' rxByte or tx. Neither txByte nor close sets it, and neither do the SI_ wrappers.
    ''' </summary>
    Private mlStatus As Object

    Private msTransmit As String
    Private msRecieve As String

#Region "Constants"

    ''' <summary>
    ''' Arrays declared with this bound have 257 elements (0 to 256). Reads ask for IOBufSize - 4 =
    ''' 252 bytes, and writes are copied into such an array, so at most 257 bytes fit.
    ''' </summary>
    Const IOBufSize As Short = 256
    ' Flags for SI_GetProductString
    Const SI_RETURN_SERIAL_NUMBER As Short = &H0
    Const SI_RETURN_DESCRIPTION As Short = &H1
    Const SI_RETURN_VID As Short = &H2
    Const SI_RETURN_PID As Short = &H4
    'return codes for Silicon Labs USB API
    Const SI_SUCCESS As Short = &H0
    Const SI_INVALID_HANDLE As Short = &H1
    Const SI_READ_ERROR As Short = &H2
    Const SI_RX_QUEUE_NOT_READY As Short = &H3
    Const SI_WRITE_ERROR As Short = &H4
    Const SI_RESET_ERROR As Short = &H5
    Const SI_INVALID_PARAMETER As Short = &H6
    Const SI_INVALID_REQUEST_LENGTH As Short = &H7
    Const SI_DEVICE_IO_FAILED As Short = &H8
    Const SI_INVALID_BAUDRATE As Short = &H9
    Const SI_FUNCTION_NOT_SUPPORTED As Short = &HA
    Const SI_GLOBAL_DATA_ERROR As Short = &HB
    Const SI_SYSTEM_ERROR_CODE As Short = &HC
    Const SI_READ_TIMED_OUT As Short = &HD
    Const SI_WRITE_TIMED_OUT As Short = &HE
    Const SI_IO_PENDING As Short = &HF
    Const SI_DEVICE_NOT_FOUND As Short = &HFF
    'Queue Status constants
    Const SI_QUEUE_NO_OVERRUN As Short = &H0
    Const SI_QUEUE_OVERRUN As Short = &H1
    Const SI_QUEUE_READY As Short = &H2
    'Misc. constants
    Const SI_MAX_DEVICE_STRLEN As Short = 256
    Const SI_MAX_READ_SIZE As Short = 64
    Const SI_MAX_WRITE_SIZE As Short = 64
    Const MAX_PACKET_SIZE As Short = 64
    Const MAX_WRITE_PKTS As Short = 8

    Const FT_READ_MSG As Short = 0
    Const FT_WRITE_MSG As Short = 1
    Const FT_READ_ACK As Short = 2
    Const FT_MSG_SIZE As Short = 3

#End Region

#Region "64-Bit Implementation"

    'Interface to Silicon Labs CP2101 API
    ' Handles and the overlapped pointer are pointer-sized here. The Integer handles of the
    ' wrappers below convert to and from IntPtr; a Windows handle keeps its value in 32 bits.
    Private Declare Function SI64_GetNumDevices Lib "SiUSBXp64.dll" Alias "SI_GetNumDevices" (ByRef lpdwNumDevices As Integer) As Short
    ''' <summary>
    ''' Buffers such as lpvDeviceString here and lpBuffer in Read and Write are declared ByRef As
    ''' Byte. Callers pass the first array element, which gives the DLL the address of the array's
    ''' data so it fills or reads the bytes that follow.
    ''' </summary>
    Private Declare Function SI64_GetProductString Lib "SiUSBXp64.dll" Alias "SI_GetProductString" (ByVal dwDeviceNum As Integer, ByRef lpvDeviceString As Byte, ByVal dwFlags As Integer) As Short
    Private Declare Function SI64_GetPartNumber Lib "SiUSBXp64.dll" Alias "SI_GetPartNumber" (ByVal cyHandle As IntPtr, ByRef lpPartNum As Byte) As Short
    Private Declare Function SI64_SetTimeouts Lib "SiUSBXp64.dll" Alias "SI_SetTimeouts" (ByVal dwReadTimeout As Integer, ByVal dwWriteTimeout As Integer) As Short
    Private Declare Function SI64_GetTimeouts Lib "SiUSBXp64.dll" Alias "SI_GetTimeouts" (ByRef lpdwReadTimeout As Integer, ByRef lpdwWriteTimeout As Integer) As Short
    Private Declare Function SI64_Open Lib "SiUSBXp64.dll" Alias "SI_Open" (ByVal dwDevice As Integer, ByRef cyHandle As IntPtr) As Short
    Private Declare Function SI64_Close Lib "SiUSBXp64.dll" Alias "SI_Close" (ByVal cyHandle As IntPtr) As Short
    Private Declare Function SI64_SetBaudRate Lib "SiUSBXp64.dll" Alias "SI_SetBaudRate" (ByVal cyHandle As IntPtr, ByVal dwBaudRate As Integer) As Short
    Private Declare Function SI64_SetLineControl Lib "SiUSBXp64.dll" Alias "SI_SetLineControl" (ByVal cyHandle As IntPtr, ByVal wLineControl As Short) As Short
    Private Declare Function SI64_SetFlowControl Lib "SiUSBXp64.dll" Alias "SI_SetFlowControl" (ByVal cyHandle As IntPtr, ByVal lCTSMask As Byte, ByVal lRTSMask As Byte, ByVal lDTRMask As Byte, ByVal lDSRMask As Byte, ByVal lDCDMask As Byte, ByVal lXonXoff As Byte) As Short
    Private Declare Function SI64_GetModemStatus Lib "SiUSBXp64.dll" Alias "SI_GetModemStatus" (ByVal cyHandle As IntPtr, ByRef lpModemStatus As Byte) As Short
    Private Declare Function SI64_Read Lib "SiUSBXp64.dll" Alias "SI_Read" (ByVal cyHandle As IntPtr, ByRef lpBuffer As Byte, ByVal dwBytesToRead As Integer, ByRef lpdwBytesReturned As Integer, ByVal lpOverlapped As IntPtr) As Short
    Public Declare Function SI64_Write Lib "SiUSBXp64.dll" Alias "SI_Write" (ByVal cyHandle As IntPtr, ByRef lpBuffer As Byte, ByVal dwBytesToWrite As Integer, ByRef lpdwBytesWritten As Integer, ByVal lpOverlapped As IntPtr) As Short
    Private Declare Function SI64_FlushBuffers Lib "SiUSBXp64.dll" Alias "SI_FlushBuffers" (ByVal cyHandle As IntPtr, ByRef lpFlushTx As Byte, ByRef lpFlushRx As Byte) As Short
    Private Declare Function SI64_CheckRXQueue Lib "SiUSBXp64.dll" Alias "SI_CheckRXQueue" (ByVal cyHandle As IntPtr, ByRef lpdwNumBytesInQueue As Integer, ByRef lpdwQueueStatus As Integer) As Short

#End Region


#Region "32-Bit Implementation"

    'Interface to Silicon Labs CP2101 API
    Private Declare Function SI32_GetNumDevices Lib "SiUSBXp32.dll" Alias "SI_GetNumDevices" (ByRef lpdwNumDevices As Integer) As Short
    Private Declare Function SI32_GetProductString Lib "SiUSBXp32.dll" Alias "SI_GetProductString" (ByVal dwDeviceNum As Integer, ByRef lpvDeviceString As Byte, ByVal dwFlags As Integer) As Short
    Private Declare Function SI32_GetPartNumber Lib "SiUSBXp32.dll" Alias "SI_GetPartNumber" (ByVal cyHandle As Integer, ByRef lpPartNum As Byte) As Short
    Private Declare Function SI32_SetTimeouts Lib "SiUSBXp32.dll" Alias "SI_SetTimeouts" (ByVal dwReadTimeout As Integer, ByVal dwWriteTimeout As Integer) As Short
    Private Declare Function SI32_GetTimeouts Lib "SiUSBXp32.dll" Alias "SI_GetTimeouts" (ByRef lpdwReadTimeout As Integer, ByRef lpdwWriteTimeout As Integer) As Short
    Private Declare Function SI32_Open Lib "SiUSBXp32.dll" Alias "SI_Open" (ByVal dwDevice As Integer, ByRef cyHandle As Integer) As Short
    Private Declare Function SI32_Close Lib "SiUSBXp32.dll" Alias "SI_Close" (ByVal cyHandle As Integer) As Short
    Private Declare Function SI32_SetBaudRate Lib "SiUSBXp32.dll" Alias "SI_SetBaudRate" (ByVal cyHandle As Integer, ByVal dwBaudRate As Integer) As Short
    Private Declare Function SI32_SetLineControl Lib "SiUSBXp32.dll" Alias "SI_SetLineControl" (ByVal cyHandle As Integer, ByVal wLineControl As Short) As Short
    Private Declare Function SI32_SetFlowControl Lib "SiUSBXp32.dll" Alias "SI_SetFlowControl" (ByVal cyHandle As Integer, ByVal lCTSMask As Byte, ByVal lRTSMask As Byte, ByVal lDTRMask As Byte, ByVal lDSRMask As Byte, ByVal lDCDMask As Byte, ByVal lXonXoff As Byte) As Short
    Private Declare Function SI32_GetModemStatus Lib "SiUSBXp32.dll" Alias "SI_GetModemStatus" (ByVal cyHandle As Integer, ByRef lpModemStatus As Byte) As Short
    Private Declare Function SI32_Read Lib "SiUSBXp32.dll" Alias "SI_Read" (ByVal cyHandle As Integer, ByRef lpBuffer As Byte, ByVal dwBytesToRead As Integer, ByRef lpdwBytesReturned As Integer, ByVal lpOverlapped As Integer) As Short
    Public Declare Function SI32_Write Lib "SiUSBXp32.dll" Alias "SI_Write" (ByVal cyHandle As Integer, ByRef lpBuffer As Byte, ByVal dwBytesToWrite As Integer, ByRef lpdwBytesWritten As Integer, ByVal lpOverlapped As Integer) As Short
    Private Declare Function SI32_FlushBuffers Lib "SiUSBXp32.dll" Alias "SI_FlushBuffers" (ByVal cyHandle As Integer, ByRef lpFlushTx As Byte, ByRef lpFlushRx As Byte) As Short
    Private Declare Function SI32_CheckRXQueue Lib "SiUSBXp32.dll" Alias "SI_CheckRXQueue" (ByVal cyHandle As Integer, ByRef lpdwNumBytesInQueue As Integer, ByRef lpdwQueueStatus As Integer) As Short

#End Region

#Region "Platform Detection"

    ''' <summary>
    ''' Every wrapper in this region follows the same pattern: it tests the process width on each
    ''' call and passes the arguments straight through. The Short it returns is the DLL's status
    ''' code, which is compared against the SI_ return codes above.
    ''' </summary>
    Public Function SI_GetNumDevices(ByRef lpdwNumDevices As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_GetNumDevices(lpdwNumDevices)
        Else
            Return SI32_GetNumDevices(lpdwNumDevices)
        End If
    End Function

    Public Function SI_GetProductString(ByVal dwDeviceNum As Integer, ByRef lpvDeviceString As Byte, ByVal dwFlags As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_GetProductString(dwDeviceNum, lpvDeviceString, dwFlags)
        Else
            Return SI32_GetProductString(dwDeviceNum, lpvDeviceString, dwFlags)
        End If
    End Function

    Public Function SI_GetPartNumber(ByVal cyHandle As Integer, ByRef lpPartNum As Byte) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_GetPartNumber(cyHandle, lpPartNum)
        Else
            Return SI32_GetPartNumber(cyHandle, lpPartNum)
        End If
    End Function

    Public Function SI_SetTimeouts(ByVal dwReadTimeout As Integer, ByVal dwWriteTimeout As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_SetTimeouts(dwReadTimeout, dwWriteTimeout)
        Else
            Return SI32_SetTimeouts(dwReadTimeout, dwWriteTimeout)
        End If
    End Function

    Public Function SI_GetTimeouts(ByRef lpdwReadTimeout As Integer, ByRef lpdwWriteTimeout As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_GetTimeouts(lpdwReadTimeout, lpdwWriteTimeout)
        Else
            Return SI32_GetTimeouts(lpdwReadTimeout, lpdwWriteTimeout)
        End If
    End Function

    Public Function SI_Open(ByVal dwDevice As Integer, ByRef cyHandle As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_Open(dwDevice, cyHandle)
        Else
            Return SI32_Open(dwDevice, cyHandle)
        End If
    End Function

    Public Function SI_Close(ByVal cyHandle As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_Close(cyHandle)
        Else
            Return SI32_Close(cyHandle)
        End If
    End Function

    Public Function SI_SetBaudRate(ByVal cyHandle As Integer, ByVal dwBaudRate As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_SetBaudRate(cyHandle, dwBaudRate)
        Else
            Return SI32_SetBaudRate(cyHandle, dwBaudRate)
        End If
    End Function

    Public Function SI_SetLineControl(ByVal cyHandle As Integer, ByVal wLineControl As Short) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_SetLineControl(cyHandle, wLineControl)
        Else
            Return SI32_SetLineControl(cyHandle, wLineControl)
        End If
    End Function

    Public Function SI_SetFlowControl(ByVal cyHandle As Integer, ByVal lCTSMask As Byte, ByVal lRTSMask As Byte, ByVal lDTRMask As Byte, ByVal lDSRMask As Byte, ByVal lDCDMask As Byte, ByVal lXonXoff As Byte) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_SetFlowControl(cyHandle, lCTSMask, lRTSMask, lDTRMask, lDSRMask, lDCDMask, lXonXoff)
        Else
            Return SI32_SetFlowControl(cyHandle, lCTSMask, lRTSMask, lDTRMask, lDSRMask, lDCDMask, lXonXoff)
        End If
    End Function

    Public Function SI_GetModemStatus(ByVal cyHandle As Integer, ByRef lpModemStatus As Byte) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_GetModemStatus(cyHandle, lpModemStatus)
        Else
            Return SI32_GetModemStatus(cyHandle, lpModemStatus)
        End If
    End Function

    ''' <summary>
    ''' rx and rxByte pass an Integer that is never assigned, so lpOverlapped is always 0 when
    ''' called from this class. The same holds for tx and txByte with SI_Write.
    ''' </summary>
    Public Function SI_Read(ByVal cyHandle As Integer, ByRef lpBuffer As Byte, ByVal dwBytesToRead As Integer, ByRef lpdwBytesReturned As Integer, ByVal lpOverlapped As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_Read(cyHandle, lpBuffer, dwBytesToRead, lpdwBytesReturned, lpOverlapped)
        Else
            Return SI32_Read(cyHandle, lpBuffer, dwBytesToRead, lpdwBytesReturned, lpOverlapped)
        End If
    End Function

    Public Function SI_Write(ByVal cyHandle As Integer, ByRef lpBuffer As Byte, ByVal dwBytesToWrite As Integer, ByRef lpdwBytesWritten As Integer, ByVal lpOverlapped As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_Write(cyHandle, lpBuffer, dwBytesToWrite, lpdwBytesWritten, lpOverlapped)
        Else
            Return SI32_Write(cyHandle, lpBuffer, dwBytesToWrite, lpdwBytesWritten, lpOverlapped)
        End If
    End Function

    Public Function SI_FlushBuffers(ByVal cyHandle As Integer, ByRef lpFlushTx As Byte, ByRef lpFlushRx As Byte) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_FlushBuffers(cyHandle, lpFlushTx, lpFlushRx)
        Else
            Return SI32_FlushBuffers(cyHandle, lpFlushTx, lpFlushRx)
        End If
    End Function

    Public Function SI_CheckRXQueue(ByVal cyHandle As Integer, ByRef lpdwNumBytesInQueue As Integer, ByRef lpdwQueueStatus As Integer) As Short
        If System.Environment.Is64BitProcess Then
            Return SI64_CheckRXQueue(cyHandle, lpdwNumBytesInQueue, lpdwQueueStatus)
        Else
            Return SI32_CheckRXQueue(cyHandle, lpdwNumBytesInQueue, lpdwQueueStatus)
        End If
    End Function

#End Region

    ''' <summary>
    ''' Returns the count the DLL writes into i, which starts at 0. The call's status goes only to
    ''' mlStatus, so a failed call still returns whatever i holds.
    ''' </summary>
    Public ReadOnly Property NumDevices() As Integer
        Get
            Dim i As Integer

            mlStatus = SI_GetNumDevices(i)

            NumDevices = i
        End Get
    End Property

    ''' <summary>
    ''' Default property, so indexing an instance as obj(n) returns device n's serial number,
    ''' upper-cased. Array2String decodes the buffer up to the first zero byte.
    ''' </summary>
    Default Public ReadOnly Property SN(ByVal DevNum As Integer) As String
        Get
            Dim szDeviceString(SI_MAX_DEVICE_STRLEN) As Byte
            mlStatus = SI_GetProductString(DevNum, szDeviceString(0), SI_RETURN_SERIAL_NUMBER)
            SN = Array2String(szDeviceString).ToUpper
        End Get
    End Property

    ''' <summary>
    ''' Follows the same path as SN but passes SI_RETURN_PID, so the result is the product ID as
    ''' upper-cased text.
    ''' </summary>
    Public ReadOnly Property PID(ByVal DevNum As Integer) As String
        Get
            Dim szDeviceString(SI_MAX_DEVICE_STRLEN) As Byte

            mlStatus = SI_GetProductString(DevNum, szDeviceString(0), SI_RETURN_PID)
            PID = Array2String(szDeviceString).ToUpper
        End Get
    End Property

    ''' <summary>
    ''' Opens the device, then sets 115200 baud only if the open succeeded. If the open failed, the
    ''' result is its status; otherwise it is the status of the baud-rate call. A non-zero result
    ''' can therefore still leave USBHandle holding an open handle.
    ''' </summary>
    Public Function open(ByVal DevNum As Integer, ByRef USBHandle As Integer) As Integer
        USBHandle = 1
        mlStatus = SI_Open(DevNum, USBHandle)
        If mlStatus = SI_SUCCESS Then
            mlStatus = SI_SetBaudRate(USBHandle, 115200)
        End If
        open = mlStatus
    End Function

    ''' <summary>
    ''' Returns the DLL status directly and leaves mlStatus unchanged. SI_Close takes the handle by
    ''' value, so USBHandle is not altered.
    ''' </summary>
    Public Function close(ByRef USBHandle As Integer) As Integer
        close = SI_Close(USBHandle)

    End Function

    ''' <summary>
    ''' Reads up to 252 bytes in one call, then builds sString from the freshly zeroed buffer rather
    ''' than from received. It scans elements 0 to 255 and turns every non-zero byte into a
    ''' character with Chr. Unfilled elements stay 0 and are skipped, and zero bytes inside the data
    ''' are dropped too; for example, bytes 65, 0, 66 give "AB".
    ''' </summary>
    Public Function rx(ByVal USBHandle As Integer, ByRef sString As String) As Integer
        Dim received, dwNumBytesToRead As Integer
        Dim i As Short
        Dim iOverlapped As Integer
        Dim byMsg(IOBufSize) As Byte
        Dim ret As String = ""

        received = 0
        dwNumBytesToRead = IOBufSize - 4
        mlStatus = SI_Read(USBHandle, byMsg(0), dwNumBytesToRead, received, iOverlapped)
        For i = 0 To UBound(byMsg) - 1
            If byMsg(i) > 0 Then ret += Chr(byMsg(i))
        Next
        sString = ret

        rx = mlStatus
    End Function

    ''' <summary>
    ''' Reads up to 252 bytes and copies exactly received of them into ByData, starting at index 0.
    ''' Elements past received keep their earlier values, and the byte count itself is not returned.
    ''' </summary>
    Public Function rxByte(ByVal USBHandle As Integer, ByRef ByData() As Byte) As Integer
        Dim iOverlapped, dwNumBytesToRead, received As Integer
        Dim i As Short
        Dim ByRead(IOBufSize) As Byte

        On Error GoTo Finished

        dwNumBytesToRead = IOBufSize - 4

        mlStatus = SI_Read(USBHandle, ByRead(0), dwNumBytesToRead, received, iOverlapped)

        ' ByData must hold at least received elements. If it is shorter or Nothing, the error
        ' jumps to Finished, the copy stops part way and the read status is still returned.
        For i = 0 To received - 1
            ByData(i) = ByRead(i)
        Next

Finished:
        rxByte = mlStatus
    End Function

    ''' <summary>
    ''' Flushes both the transmit and receive buffers before each write, so unread incoming data is
    ''' discarded. Each character becomes one byte through Asc, so every character needs an Asc
    ''' value from 0 to 255 and the string can be at most 257 long to fit byMsg. Only Len(s) bytes
    ''' are written. An empty string still flushes and returns the flush status without writing.
    ''' </summary>
    Public Function tx(ByVal USBHandle As Integer, ByVal sString As String) As Integer
        Dim iOverlapped, dwNumWritten, dwNumBytesToWrite As Integer
        Dim i As Short
        Dim s As String
        Dim byMsg(IOBufSize) As Byte

        s = sString
        dwNumBytesToWrite = Len(s)

        ' The literals are passed to ByRef Byte parameters, so VB passes temporary copies holding
        ' 1.
        mlStatus = SI_FlushBuffers(USBHandle, 1, 1)
        If mlStatus = SI_SUCCESS Then

            If Len(s) > 0 Then
                For i = 1 To Len(s)
                    byMsg(i - 1) = Asc(Mid(s, i, 1))
                Next i
                mlStatus = SI_Write(USBHandle, byMsg(0), dwNumBytesToWrite, dwNumWritten, iOverlapped)
            End If

        Else
            ' A failed flush replaces the DLL's own code with SI_DEVICE_NOT_FOUND.
            mlStatus = SI_DEVICE_NOT_FOUND
        End If

        tx = mlStatus
    End Function

    ''' <summary>
    ''' Byte-array counterpart of tx: it flushes, copies all of byByte into byMsg and writes UBound
    ''' + 1 bytes. An empty array gives a count of 0, so only the flush runs. The count is taken
    ''' before the Try, so a Nothing array makes UBound throw to the caller instead of being mapped
    ''' to a status.
    ''' </summary>
    Public Function txByte(ByVal USBHandle As Integer, ByRef byByte() As Byte) As Integer
        Dim dwNumWritten As Integer
        Dim iReturn As Integer
        Dim iOverlapped As Integer
        Dim dwNumBytesToWrite As Integer
        Dim i As Short
        Dim byMsg(IOBufSize) As Byte

        dwNumBytesToWrite = UBound(byByte) + 1

        ' An exception inside the Try, such as an array too long for byMsg, returns
        ' SI_INVALID_REQUEST_LENGTH. Unlike tx, this method never updates mlStatus.
        Try
            iReturn = SI_FlushBuffers(USBHandle, 1, 1)
            If iReturn = SI_SUCCESS Then
                If dwNumBytesToWrite > 0 Then
                    For i = 0 To dwNumBytesToWrite - 1
                        byMsg(i) = byByte(i)
                    Next
                    iReturn = SI_Write(USBHandle, byMsg(0), dwNumBytesToWrite, dwNumWritten, iOverlapped)
                End If
            Else
                ' The same code tx returns when the flush fails.
                iReturn = SI_DEVICE_NOT_FOUND
            End If
        Catch ex As Exception
            iReturn = SI_INVALID_REQUEST_LENGTH
        End Try

        txByte = iReturn
    End Function

    ''' <summary>
    ''' Decodes the bytes as UTF-8 up to the first zero byte, or the whole array if there is none;
    ''' for example, 65, 66, 0, 67 yields "AB". SN and PID pass 257-byte buffers, so a string
    ''' without a terminator is decoded in full.
    ''' </summary>
    Private Function Array2String(ByRef byArray() As Byte) As String
        Dim utf8 As New System.Text.UTF8Encoding
        Dim length As Integer = 0

        While length < byArray.Length AndAlso byArray(length) <> 0
            length = length + 1
        End While

        Return New String(utf8.GetChars(byArray, 0, length))
    End Function


End Class
