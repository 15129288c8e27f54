' Wraps FTDI D2XX driver calls around a single device handle. An open method must succeed before
' SetConfig, SetTimeout or Purge reach the driver; until then they return FT_DEVICE_NOT_OPENED.
' Open, configuration and purge calls return the raw D2XX status. Send and Receive instead return
' a byte count and leave the status in a property to be read afterwards.
Option Explicit On

Imports VS_DSP.FTD2XX

' --------------------------------------------------------------------------------
'   USB通信処理
'       Ftd2xx.dllの関数をラッパー
' --------------------------------------------------------------------------------
''' <summary>
''' Thin wrapper over the D2XX calls holding one device handle. Open state is tracked only here;
''' Send and Receive do not check it and report the D2XX status through SendStatus and
''' ReceiveStatus.
''' </summary>
Class ClsUsb
    ''' <summary>
    ''' Largest read requested per Receive call; the buffer handed to the driver is one character
    ''' longer.
    ''' </summary>
    Private Const FT_IN_BUFFER_SZ As Integer = 65536&
    Private Const FT_OUT_BUFFER_SZ As Integer = 1024
    Private FT_Result As FT_RESULT_t
    Private FT_IoStatus As Integer

    ''' <summary>
    ''' Written by whichever open call succeeds and passed to every later driver call.
    ''' </summary>
    Private myHandle As Integer

    Private myDeviceCount As Integer

    ''' <summary>
    ''' True only after an open returned FT_OK; it blocks a second open and gates configuration,
    ''' timeout and purge.
    ''' </summary>
    Private myDeviceOpenFlag As Boolean

    Private mySendStatus As Integer
    Private myReceiveStatus As Integer

    Private myCbusDirection As Integer
    Private myCbusData As Integer

    Public Sub New()
        myDeviceCount = 0
        myDeviceOpenFlag = False

        mySendStatus = 0
        myReceiveStatus = 0
    End Sub

    Public ReadOnly Property SendStatus() As Integer
        Get
            SendStatus = mySendStatus
        End Get
    End Property

    Public ReadOnly Property ReceiveStatus() As Integer
        Get
            ReceiveStatus = myReceiveStatus
        End Get
    End Property

    Public Function DeviceOpenByIndex(ByVal Index As Integer) As Integer
        ' A second open returns -1, which is not FT_OK, without calling the driver, so the active
        ' handle is not overwritten; the other two open methods behave the same way.
        If (myDeviceOpenFlag = True) Then
            FT_Result = -1
        Else
            FT_Result = FT_OpenByIndex(Index, myHandle)
            If (FT_Result = FT_RESULT_t.FT_OK) Then
                myDeviceOpenFlag = True
            Else
                myDeviceOpenFlag = False
            End If
        End If

        DeviceOpenByIndex = FT_Result
    End Function

    Public Function DeviceOpenBySerialNumber(ByVal strSerialNo As String) As Integer
        If (myDeviceOpenFlag = True) Then
            FT_Result = -1
        Else
            FT_Result = FT_OpenBySerialNumber(strSerialNo, 1, myHandle) ' シリアルナンバーによるオープン
            If (FT_Result = FT_RESULT_t.FT_OK) Then
                myDeviceOpenFlag = True
            Else
                myDeviceOpenFlag = False
            End If
        End If

        DeviceOpenBySerialNumber = FT_Result
    End Function

    Public Function DeviceOpenByDescription(ByVal strDescription As String) As Integer
        If (myDeviceOpenFlag = True) Then
            FT_Result = -1
        Else
            FT_Result = FT_OpenByDescription(strDescription, 2, myHandle) ' デバイス記述名によるオープン
            If (FT_Result = FT_RESULT_t.FT_OK) Then
                myDeviceOpenFlag = True
            Else
                myDeviceOpenFlag = False
            End If
        End If

        DeviceOpenByDescription = FT_Result
    End Function

    Public Function DeviceClose() As Integer
        ' The flag is cleared before FT_Close runs, so the object counts as closed, and may be
        ' reopened, whatever status FT_Close returns.
        myDeviceOpenFlag = False

        DeviceClose = FT_Close(myHandle)
    End Function

    ''' <summary>
    ''' The baud rate is set first and the data characteristics only if that returned FT_OK, so the
    ''' result is the first failing status or FT_OK; the enum values go straight to the driver.
    ''' </summary>
    Public Function SetConfig(ByVal baud As enumUSB_CONFIG_BAUDRATE, _
                              ByVal parity As enumUSB_CONFIG_PARITY, _
                              ByVal databits As enumUSB_CONFIG_DATA_BITS, _
                              ByVal stopbits As enumUSB_CONFIG_STOP_BITS) As Integer
        If (myDeviceOpenFlag = False) Then
            FT_Result = FT_RESULT_t.FT_DEVICE_NOT_OPENED
        Else
            FT_Result = FT_SetBaudRate(myHandle, baud) ' ボーレートを設定

            If (FT_Result = FT_RESULT_t.FT_OK) Then
                FT_Result = FT_SetDataCharacteristics(myHandle, databits, stopbits, parity) ' ビットの設定
            End If
        End If

        SetConfig = FT_Result
    End Function

    Public Function SetTimeout(ByVal ReceiveTimeout As Integer, _
                                 ByVal SendTimeout As Integer) As Integer
        If (myDeviceOpenFlag = False) Then
            FT_Result = FT_RESULT_t.FT_DEVICE_NOT_OPENED
        Else
            FT_Result = FT_SetTimeouts(myHandle, ReceiveTimeout, SendTimeout)
        End If

        SetTimeout = FT_Result
    End Function

    Public Function Purge() As FT_RESULT_t
        If (myDeviceOpenFlag = False) Then
            FT_Result = FT_RESULT_t.FT_DEVICE_NOT_OPENED
        Else
            FT_Result = FT_Purge(myHandle, 3) ' 送受信バッファのクリア
        End If

        Purge = FT_Result
    End Function

    Public Function Send(ByVal strSendData As String) As Integer
        Dim SendLength As Integer
        Dim SizeWritten As Integer

        SendLength = Len(strSendData)
        ' The character count from Len is the requested length; SizeWritten, filled by the driver,
        ' becomes the return value while the status goes to SendStatus.
        FT_IoStatus = FT_Write_String(myHandle, strSendData, SendLength, SizeWritten)

        mySendStatus = FT_IoStatus

        Send = SizeWritten
    End Function

    Public Function Receive(ByRef strReceiveData As String) As Integer
        Dim BufferString As String
        Dim ReadBufferLength As Integer

        BufferString = Space(FT_IN_BUFFER_SZ + 1&)

        FT_IoStatus = FT_Read_String(myHandle, BufferString, FT_IN_BUFFER_SZ, ReadBufferLength)

        ' A nonzero length counts as True, and Left strips the buffer's unused trailing spaces; a
        ' zero return means either nothing was read or the read failed, and ReceiveStatus tells
        ' the two apart.
        If (ReadBufferLength) Then
            strReceiveData = Left(BufferString, ReadBufferLength)
        Else
            strReceiveData = ""
        End If

        myReceiveStatus = FT_IoStatus

        Receive = ReadBufferLength
    End Function
End Class
