Option Explicit On

Imports VS_DSP.FTD2XX

' --------------------------------------------------------------------------------
'   USB通信処理
'       ClsUsbのインスタンスを共有し、デバイスのオープン・設定・クローズを行う
' --------------------------------------------------------------------------------
Module modUsb
    ' オープン方法
    Public Enum enumUSB_OPENTYPE As Integer
        USB_OPEN_INDEX
        USB_OPEN_SERIALNUMBER
        USB_OPEN_DESCRIPTION
    End Enum

    ' ボーレート（FT_SetBaudRateにそのまま渡す）
    Public Enum enumUSB_CONFIG_BAUDRATE As Integer
        BAUD_9600 = 9600
        BAUD_19200 = 19200
        BAUD_38400 = 38400
        BAUD_57600 = 57600
        BAUD_115200 = 115200
    End Enum

    ' パリティ（FT_SetDataCharacteristicsにそのまま渡す）
    Public Enum enumUSB_CONFIG_PARITY As Integer
        PARITY_NONE = 0
        PARITY_ODD = 1
        PARITY_EVEN = 2
    End Enum

    ' データビット
    Public Enum enumUSB_CONFIG_DATA_BITS As Integer
        DATA_7 = 7
        DATA_8 = 8
    End Enum

    ' ストップビット
    Public Enum enumUSB_CONFIG_STOP_BITS As Integer
        STOP_1 = 0
        STOP_2 = 2
    End Enum

    ''' <summary>
    ''' Every wrapper below works on this one shared instance, so the device opened through
    ''' Usb_DeviceOpen is the one that Usb_SetConfig configures and Usb_DeviceClose closes.
    ''' </summary>
    Public Usb As New ClsUsb

    ''' <summary>
    ''' 接続されているUSBデバイス数を返す。取得できない場合は0
    ''' </summary>
    Public Function Usb_GetDeviceCount() As Integer
        Dim Count As Integer
        ' A failing driver call is reported as zero devices, so callers cannot tell an error apart
        ' from nothing being plugged in.
        If FT_CreateDeviceInfoList(Count) <> FT_RESULT_t.FT_OK Then
            Return 0
        End If
        Return Count
    End Function

    ''' <summary>
    ''' For USB_OPEN_INDEX, strOpen must be numeric text such as "0", because CInt throws on
    ''' anything else. Any OpenType other than index or serial number, including an undefined value,
    ''' opens by description.
    ''' </summary>
    Public Function Usb_DeviceOpen(ByVal OpenType As enumUSB_OPENTYPE, ByVal strOpen As String) As FT_RESULT_t
        Select Case OpenType
            Case enumUSB_OPENTYPE.USB_OPEN_INDEX
                Return CType(Usb.DeviceOpenByIndex(CInt(strOpen)), FT_RESULT_t)
            Case enumUSB_OPENTYPE.USB_OPEN_SERIALNUMBER
                Return CType(Usb.DeviceOpenBySerialNumber(strOpen), FT_RESULT_t)
            Case Else
                Return CType(Usb.DeviceOpenByDescription(strOpen), FT_RESULT_t)
        End Select
    End Function

    Public Function Usb_SetConfig(ByVal baud As enumUSB_CONFIG_BAUDRATE, ByVal parity As enumUSB_CONFIG_PARITY, _
                                  ByVal databits As enumUSB_CONFIG_DATA_BITS, ByVal stopbits As enumUSB_CONFIG_STOP_BITS) As FT_RESULT_t
        Return CType(Usb.SetConfig(baud, parity, databits, stopbits), FT_RESULT_t)
    End Function

    Public Function Usb_DeviceClose() As FT_RESULT_t
        Return CType(Usb.DeviceClose(), FT_RESULT_t)
    End Function

    ''' <summary>
    ''' フレーム（STX～ETX）の全文字の排他的論理和を16進2桁の文字列で返す
    ''' </summary>
    Public Function CalcBcc(ByVal Frame As String) As String
        ' Example: a frame of STX, "A", ETX gives &H02 Xor &H41 Xor &H03 = &H40, which is returned
        ' as "40". An empty frame gives "00", and the mask keeps only the low byte when a
        ' character is above &HFF.
        Dim bcc As Integer = 0
        Dim c As Char
        For Each c In Frame
            bcc = bcc Xor AscW(c)
        Next
        Return (bcc And &HFF).ToString("X2")
    End Function

    ''' <summary>
    ''' Single値のIEEE754ビット列を16進8桁の文字列で返す
    ''' </summary>
    Public Function GetHexString(ByVal Value As Single) As String
        ' The float's four bytes are read back as an Int32, so 1.0F gives "3F800000" and 0 gives
        ' "00000000". A negative value shows its sign bit, so -1.0F gives "BF800000".
        Return BitConverter.ToInt32(BitConverter.GetBytes(Value), 0).ToString("X8")
    End Function
End Module
