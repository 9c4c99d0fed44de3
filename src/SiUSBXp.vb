''' <summary>
''' The DPC-11 interface's USB driver. Each call returns 0 on success.
''' </summary>
Module SiUSBXp
    Declare Function SI_GetNumDevices Lib "SiUSBXp.dll" (ByRef numDevices As Integer) As Integer
    ''' <summary>
    ''' Callers pass the first element of a byte array, such as buffer(0), so the driver fills the
    ''' array from that byte onward.
    ''' </summary>
    Declare Function SI_GetProductString Lib "SiUSBXp.dll" (ByVal deviceNum As Integer, ByRef buffer As Byte, ByVal flags As Integer) As Integer
    ''' <summary>
    ''' The handle written here is the value Close, Read, Write and the other calls take back by
    ''' value.
    ''' </summary>
    Declare Function SI_Open Lib "SiUSBXp.dll" (ByVal deviceNum As Integer, ByRef handle As Long) As Integer
    Declare Function SI_Close Lib "SiUSBXp.dll" (ByVal handle As Long) As Integer
    ''' <summary>
    ''' bytesReturned can be less than bytesToRead, so callers keep only the first bytesReturned
    ''' bytes.
    ''' </summary>
    Declare Function SI_Read Lib "SiUSBXp.dll" (ByVal handle As Long, ByRef buffer As Byte, ByVal bytesToRead As Integer, ByRef bytesReturned As Integer, ByVal overlapped As Integer) As Integer
    Declare Function SI_Write Lib "SiUSBXp.dll" (ByVal handle As Long, ByRef buffer As Byte, ByVal bytesToWrite As Integer, ByRef bytesWritten As Integer, ByVal overlapped As Integer) As Integer
    ''' <summary>
    ''' Takes no handle, so it is not tied to any one open device.
    ''' </summary>
    Declare Function SI_SetTimeouts Lib "SiUSBXp.dll" (ByVal readTimeout As Integer, ByVal writeTimeout As Integer) As Integer
    Declare Function SI_SetBaudRate Lib "SiUSBXp.dll" (ByVal handle As Long, ByVal baudRate As Integer) As Integer
    Declare Function SI_SetFlowControl Lib "SiUSBXp.dll" (ByVal handle As Long, ByVal maskCTS As Byte, ByVal maskRTS As Byte, ByVal maskDTR As Byte, ByVal maskDSR As Byte, ByVal maskDCD As Byte, ByVal flowXonXoff As Integer) As Integer
    ''' <summary>
    ''' bytesInQueue tells callers how large a read to make.
    ''' </summary>
    Declare Function SI_CheckRXQueue Lib "SiUSBXp.dll" (ByVal handle As Long, ByRef bytesInQueue As Integer, ByRef queueStatus As Integer) As Integer
End Module
