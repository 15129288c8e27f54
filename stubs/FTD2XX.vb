' ================================================================================
'   Stand-in for FTDI's D2XX driver binding (FTD2XX.DLL), which can't be had here.
'   It holds only the calls that ClsUsb and modUsb make. Behind it stands the logger
'   stand-in (stubs/LoggerDevice.vb): one "COMM-01" device is attached while the
'   folder named by the environment variable VSDSP_DEVICE exists; once that folder is
'   gone, an open handle's reads and writes fail as after unplugging.
' ================================================================================
Module FTD2XX
    ' D2XX's status codes
    Public Enum FT_RESULT_t As Integer
        FT_OK = 0
        FT_INVALID_HANDLE = 1
        FT_DEVICE_NOT_FOUND = 2
        FT_DEVICE_NOT_OPENED = 3
        FT_IO_ERROR = 4
        FT_INVALID_PARAMETER = 6
    End Enum

    Private Const DEVICE_HANDLE As Integer = 1
    Private Const DEVICE_DESCRIPTION As String = "COMM-01"
    Private Const DEVICE_SERIAL As String = "VS000001"
    Private OpenFlag As Boolean

    Public Function FT_CreateDeviceInfoList(ByRef NumDevs As Integer) As FT_RESULT_t
        NumDevs = If(LoggerDevice.Attached(), 1, 0)
        Return FT_RESULT_t.FT_OK
    End Function

    Public Function FT_OpenByIndex(ByVal Index As Integer, ByRef Handle As Integer) As FT_RESULT_t
        Return OpenDevice(Index = 0, Handle)
    End Function

    ''' <summary>
    ''' Flags is ignored here and the text is always compared with the serial number, whereas the
    ''' driver uses Flags to decide how to read the text.
    ''' </summary>
    Public Function FT_OpenBySerialNumber(ByVal SerialNumber As String, ByVal Flags As Integer, ByRef Handle As Integer) As FT_RESULT_t
        Return OpenDevice(SerialNumber = DEVICE_SERIAL, Handle)
    End Function

    Public Function FT_OpenByDescription(ByVal Description As String, ByVal Flags As Integer, ByRef Handle As Integer) As FT_RESULT_t
        Return OpenDevice(Description = DEVICE_DESCRIPTION, Handle)
    End Function

    Private Function OpenDevice(ByVal Match As Boolean, ByRef Handle As Integer) As FT_RESULT_t
        If Not (Match And LoggerDevice.Attached()) Then Return FT_RESULT_t.FT_DEVICE_NOT_FOUND
        OpenFlag = True
        Handle = DEVICE_HANDLE
        Return FT_RESULT_t.FT_OK
    End Function

    Public Function FT_Close(ByVal Handle As Integer) As FT_RESULT_t
        If Not IsOpen(Handle) Then Return FT_RESULT_t.FT_INVALID_HANDLE
        OpenFlag = False
        Return FT_RESULT_t.FT_OK
    End Function

    Private Function IsOpen(ByVal Handle As Integer) As Boolean
        Return OpenFlag And Handle = DEVICE_HANDLE
    End Function

    Private Function Check(ByVal Handle As Integer) As FT_RESULT_t
        Return If(IsOpen(Handle), FT_RESULT_t.FT_OK, FT_RESULT_t.FT_INVALID_HANDLE)
    End Function

    ''' <summary>
    ''' Only the handle is checked here. The rate is not applied, and neither are the word length,
    ''' stop bits and parity in the call below.
    ''' </summary>
    Public Function FT_SetBaudRate(ByVal Handle As Integer, ByVal BaudRate As Integer) As FT_RESULT_t
        Return Check(Handle)
    End Function

    Public Function FT_SetDataCharacteristics(ByVal Handle As Integer, ByVal WordLength As Integer, ByVal StopBits As Integer, ByVal Parity As Integer) As FT_RESULT_t
        Return Check(Handle)
    End Function

    ''' <summary>
    ''' The timeouts are ignored, so reads here return at once with whatever reply is queued, where
    ''' the driver waits up to ReadTimeout for the bytes asked for.
    ''' </summary>
    Public Function FT_SetTimeouts(ByVal Handle As Integer, ByVal ReadTimeout As Integer, ByVal WriteTimeout As Integer) As FT_RESULT_t
        Return Check(Handle)
    End Function

    Public Function FT_Purge(ByVal Handle As Integer, ByVal Mask As Integer) As FT_RESULT_t
        If IsOpen(Handle) Then LoggerDevice.Read()
        Return Check(Handle)
    End Function

    Public Function FT_Write_String(ByVal Handle As Integer, ByVal Buffer As String, ByVal BytesToWrite As Integer, ByRef BytesWritten As Integer) As FT_RESULT_t
        BytesWritten = 0
        If Not IsOpen(Handle) Then Return FT_RESULT_t.FT_INVALID_HANDLE
        If Not LoggerDevice.Attached() Then Return FT_RESULT_t.FT_IO_ERROR
        LoggerDevice.Write(Left(Buffer, BytesToWrite))
        BytesWritten = Math.Min(BytesToWrite, Len(Buffer))
        Return FT_RESULT_t.FT_OK
    End Function

    ''' <summary>
    ''' The real call fills the caller's buffer; here the buffer is passed ByRef and its start replaced.
    ''' </summary>
    Public Function FT_Read_String(ByVal Handle As Integer, ByRef Buffer As String, ByVal BytesToRead As Integer, ByRef BytesReturned As Integer) As FT_RESULT_t
        BytesReturned = 0
        If Not IsOpen(Handle) Then Return FT_RESULT_t.FT_INVALID_HANDLE
        If Not LoggerDevice.Attached() Then Return FT_RESULT_t.FT_IO_ERROR
        Dim Data As String = LoggerDevice.Read(BytesToRead)
        BytesReturned = Len(Data)
        Buffer = Data & Mid(Buffer, BytesReturned + 1)
        Return FT_RESULT_t.FT_OK
    End Function
End Module
