/* Stand-in for SiUSBXp64.dll, the Silicon Labs USBXpress driver DLL, which Mono loads as
 * libSiUSBXp64.so. It serves one loopback device: a serial number and a product id, and a read
 * gives back what was written and not yet read. Flushing the receive side drops what is still
 * unread, so each tx (flush, then write) leaves just its own text for the next rx. Handles and the
 * overlapped pointer are pointer-sized, as in the driver. */
#include <stdint.h>
#include <string.h>

#define SI_SUCCESS 0x00
#define SI_INVALID_HANDLE 0x01
#define SI_DEVICE_NOT_FOUND 0xFF
#define HANDLE 0x5A

static const char *serial = "LOOP0001", *description = "USBXpress loopback", *vid = "10C4", *pid = "EA61";
static int opened, readTimeout, writeTimeout, queued;
static uint8_t queue[4096];

static int bad(intptr_t h) { return !opened || h != HANDLE; }

int16_t SI_GetNumDevices(int32_t *lpdwNumDevices)
{
    *lpdwNumDevices = 1;
    return SI_SUCCESS;
}

int16_t SI_GetProductString(int32_t dwDeviceNum, char *lpvDeviceString, int32_t dwFlags)
{
    if (dwDeviceNum != 0) return SI_DEVICE_NOT_FOUND;
    strcpy(lpvDeviceString, dwFlags == 0 ? serial : dwFlags == 1 ? description : dwFlags == 2 ? vid : pid);
    return SI_SUCCESS;
}

int16_t SI_GetPartNumber(intptr_t cyHandle, uint8_t *lpPartNum)
{
    if (bad(cyHandle)) return SI_INVALID_HANDLE;
    *lpPartNum = 1;
    return SI_SUCCESS;
}

int16_t SI_SetTimeouts(int32_t dwReadTimeout, int32_t dwWriteTimeout)
{
    readTimeout = dwReadTimeout;
    writeTimeout = dwWriteTimeout;
    return SI_SUCCESS;
}

int16_t SI_GetTimeouts(int32_t *lpdwReadTimeout, int32_t *lpdwWriteTimeout)
{
    *lpdwReadTimeout = readTimeout;
    *lpdwWriteTimeout = writeTimeout;
    return SI_SUCCESS;
}

int16_t SI_Open(int32_t dwDevice, intptr_t *cyHandle)
{
    if (dwDevice != 0) return SI_DEVICE_NOT_FOUND;
    opened = 1;
    queued = 0;
    *cyHandle = HANDLE;
    return SI_SUCCESS;
}

int16_t SI_Close(intptr_t cyHandle)
{
    if (bad(cyHandle)) return SI_INVALID_HANDLE;
    opened = 0;
    return SI_SUCCESS;
}

int16_t SI_SetBaudRate(intptr_t cyHandle, int32_t dwBaudRate)
{
    (void)dwBaudRate;
    return bad(cyHandle) ? SI_INVALID_HANDLE : SI_SUCCESS;
}

int16_t SI_SetLineControl(intptr_t cyHandle, int16_t wLineControl)
{
    (void)wLineControl;
    return bad(cyHandle) ? SI_INVALID_HANDLE : SI_SUCCESS;
}

int16_t SI_SetFlowControl(intptr_t cyHandle, uint8_t cts, uint8_t rts, uint8_t dtr, uint8_t dsr, uint8_t dcd, uint8_t xonXoff)
{
    (void)cts; (void)rts; (void)dtr; (void)dsr; (void)dcd; (void)xonXoff;
    return bad(cyHandle) ? SI_INVALID_HANDLE : SI_SUCCESS;
}

int16_t SI_GetModemStatus(intptr_t cyHandle, uint8_t *lpModemStatus)
{
    if (bad(cyHandle)) return SI_INVALID_HANDLE;
    *lpModemStatus = 0;
    return SI_SUCCESS;
}

int16_t SI_Read(intptr_t cyHandle, uint8_t *lpBuffer, int32_t dwBytesToRead, int32_t *lpdwBytesReturned, intptr_t lpOverlapped)
{
    (void)lpOverlapped;
    if (bad(cyHandle)) return SI_INVALID_HANDLE;
    int n = dwBytesToRead < queued ? dwBytesToRead : queued;
    memcpy(lpBuffer, queue, n);
    memmove(queue, queue + n, queued - n);
    queued -= n;
    *lpdwBytesReturned = n;
    return SI_SUCCESS;
}

int16_t SI_Write(intptr_t cyHandle, uint8_t *lpBuffer, int32_t dwBytesToWrite, int32_t *lpdwBytesWritten, intptr_t lpOverlapped)
{
    (void)lpOverlapped;
    if (bad(cyHandle)) return SI_INVALID_HANDLE;
    int n = dwBytesToWrite < (int)sizeof queue - queued ? dwBytesToWrite : (int)sizeof queue - queued;
    memcpy(queue + queued, lpBuffer, n);
    queued += n;
    *lpdwBytesWritten = n;
    return SI_SUCCESS;
}

int16_t SI_FlushBuffers(intptr_t cyHandle, uint8_t *lpFlushTx, uint8_t *lpFlushRx)
{
    (void)lpFlushTx;
    if (bad(cyHandle)) return SI_INVALID_HANDLE;
    if (*lpFlushRx) queued = 0;
    return SI_SUCCESS;
}

int16_t SI_CheckRXQueue(intptr_t cyHandle, int32_t *lpdwNumBytesInQueue, int32_t *lpdwQueueStatus)
{
    if (bad(cyHandle)) return SI_INVALID_HANDLE;
    *lpdwNumBytesInQueue = queued;
    *lpdwQueueStatus = queued ? 2 : 0; /* SI_QUEUE_READY, or 0 when empty */
    return SI_SUCCESS;
}
