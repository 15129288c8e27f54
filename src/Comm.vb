''' <summary>
''' Turns each device command into a framed text message, sends it through the shared Usb object and
''' waits for one framed reply. Comm_DeviceCheck comes first: it counts devices, opens one by
''' description and sets 115200 baud, no parity, 8 data bits and 1 stop bit. Each Comm_ function
''' calls its Send_ builder, which formats the body and passes it to SendCommand, where the module's
''' receive buffers are cleared and STX, ETX, a BCC and EOT are added. GetReceiveData then polls the
''' device and feeds each chunk to CommReceive. The wait ends on a complete STX-to-EOT frame, on a
''' timeout from the FrmMain timer, or on a cancel.
''' </summary>
Module Comm
    ''' <summary>
    ''' Chunks received since the last complete frame; CommReceive searches this for STX and EOT.
    ''' </summary>
    Private ReceiveData As String
    ''' <summary>
    ''' Holds the last complete frame found by CommReceive; a non-empty value ends the wait loop in
    ''' GetReceiveData.
    ''' </summary>
    Private ReceiveBuff As String
    ''' <summary>
    ''' Every chunk received since the last SendCommand, including bytes dropped while framing.
    ''' </summary>
    Private AllReceiveData As String
    Private myUsbDeviceCount As Integer

    Public CommPortErrFlag As Boolean
    Public CommErrorFlag As Boolean
    ''' <summary>
    ''' Cleared each time the timeout timer is started; the wait loop stops once other code sets it.
    ''' </summary>
    Public CommTimeoutFlag As Boolean
    ''' <summary>
    ''' Reset at the start of each GetReceiveData; setting it during the wait ends the call with
    ''' COMM_RES_CANCEL.
    ''' </summary>
    Public CommCancelFlag As Boolean

    Public Function Comm_DeviceCheck() As FTD2XX.FT_RESULT_t
        ' 接続するUSBのデバイス数
        myUsbDeviceCount = Usb_GetDeviceCount()
        ' With no device attached, the user is told and FT_IO_ERROR is returned without any
        ' attempt to open.
        If myUsbDeviceCount = 0 Then
            DispMessage_Error_UsbDeviceNone()
            Comm_DeviceCheck = FTD2XX.FT_RESULT_t.FT_IO_ERROR
            Exit Function
        End If

        ' USBデバイスオープン
        Comm_DeviceCheck = Usb_DeviceOpen(enumUSB_OPENTYPE.USB_OPEN_DESCRIPTION, USB_DEVICE_NAME)
        If Comm_DeviceCheck <> FTD2XX.FT_RESULT_t.FT_OK Then
            DispMessage_Error_UsbDeviceNone()
            Exit Function
        End If

        ' シリアルポイント設定
        Comm_DeviceCheck = Usb_SetConfig(enumUSB_CONFIG_BAUDRATE.BAUD_115200, enumUSB_CONFIG_PARITY.PARITY_NONE, _
                                        enumUSB_CONFIG_DATA_BITS.DATA_8, enumUSB_CONFIG_STOP_BITS.STOP_1)
        ' FT_OK from this function means both the open and the configuration calls reported FT_OK.
        If Comm_DeviceCheck <> FTD2XX.FT_RESULT_t.FT_OK Then
            DispMessage_Error_NoResponse()
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Every Comm_ wrapper follows this pattern: a reply is awaited only when the send status
    ''' equals COMM_RES_OK. Otherwise that status is returned and rdt is left unchanged.
    ''' </summary>
    Public Function Comm_RID(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_RID = Send_RID()
        If Comm_RID = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_RID = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_RLF(Index As Integer, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_RLF = Send_RLF(Index)
        If Comm_RLF = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_RLF = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_ELF(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_ELF = Send_ELF()
        If Comm_ELF = EnumCOMM_RESPONSE.COMM_RES_OK Then
            ' Log erase waits using its own separately named timeout.
            Comm_ELF = GetReceiveData(rdt, COMM_LOG_ERASE_TIMEOUT)
        End If
    End Function

    Public Function Comm_RLG(LogFileNo As Integer, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_RLG = Send_RLG(LogFileNo)
        If Comm_RLG = EnumCOMM_RESPONSE.COMM_RES_OK Then
            ' Log transfer has a dedicated timeout, but because GetReceiveData restarts the timer
            ' on each chunk, it limits the gap between chunks rather than the whole transfer.
            Comm_RLG = GetReceiveData(rdt, COMM_LOG_DATA_RECEIVE_TIMEOUT)
        End If
    End Function

    Public Function Comm_RCL(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_RCL = Send_RCL()
        If Comm_RCL = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_RCL = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_WCL(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_WCL = Send_WCL()
        If Comm_WCL = EnumCOMM_RESPONSE.COMM_RES_OK Then
            ' A fixed 10000 is passed directly as the timer interval instead of a named constant.
            Comm_WCL = GetReceiveData(rdt, 10000)
        End If
    End Function

    Public Function Comm_WST(interval As Integer, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_WST = Send_WST(interval)
        If Comm_WST = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_WST = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_OCT(ByRef mode As Integer, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_OCT = Send_OCT(mode)
        If Comm_OCT = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_OCT = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_TCI(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_TCI = Send_TCI()
        If Comm_TCI = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_TCI = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_RMT(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_RMT = Send_RMT()
        If Comm_RMT = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_RMT = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_RTC(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_RTC = Send_RTC()
        If Comm_RTC = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_RTC = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_WTC(type As Integer, t_coefs() As TempCoefs_t, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_WTC = Send_WTC(type, t_coefs)
        If Comm_WTC = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_WTC = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_OCH(mode As Integer, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_OCH = Send_OCH(mode)
        If Comm_OCH = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_OCH = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_HCI(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_HCI = Send_HCI()
        If Comm_HCI = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_HCI = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_RMH(ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_RMH = Send_RMH()
        If Comm_RMH = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_RMH = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_RHC(sel As Integer, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_RHC = Send_RHC(sel)
        If Comm_RHC = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_RHC = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_WHC(type As Integer, h_coefs() As HumiCoefs_t, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_WHC = Send_WHC(type, h_coefs)
        If Comm_WHC = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_WHC = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_WLG(ByRef SetData As ClsSetData, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_WLG = Send_WLG(SetData)
        If Comm_WLG = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_WLG = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Comm_WLL(mode As Integer, ByRef rdt As String) As EnumCOMM_RESPONSE
        Comm_WLL = Send_WLL(mode)
        If Comm_WLL = EnumCOMM_RESPONSE.COMM_RES_OK Then
            Comm_WLL = GetReceiveData(rdt, COMM_RECEIVEDATA_TIMEOUT)
        End If
    End Function

    Public Function Send_RID() As EnumCOMM_RESPONSE
        Return SendCommand("RID:")
    End Function

    Public Function Send_RLF(No As Integer) As Integer
        ' No is zero-padded to three digits, so 7 gives "RLF:007"; values above 999 give more
        ' digits.
        Return SendCommand(String.Format("RLF:{0}", No.ToString("000")))
    End Function

    Public Function Send_ELF() As Integer
        Return SendCommand("ELF:")
    End Function

    Public Function Send_RLG(No As Integer) As Integer
        Return SendCommand(String.Format("RLG:{0}", No.ToString("000")))
    End Function

    Public Function Send_ROC() As Integer
        Return SendCommand("ROC:")
    End Function

    Public Function Send_RCL() As Integer
        Return SendCommand("RCL:")
    End Function

    Public Function Send_WCL() As Integer
        ' Sends the PC's current local time as 14 digits, from the four-digit year down to
        ' seconds.
        Return SendCommand(String.Format("WCL:{0}", Now.ToString("yyyyMMddHHmmss")))
    End Function

    Public Function Send_WST(interval As Integer) As EnumCOMM_RESPONSE
        ' The interval is zero-padded to four digits, so 60 gives "WST:0060".
        Return SendCommand(String.Format("WST:{0}", interval.ToString("0000")))
    End Function

    Public Function Send_OCT(mode As Integer) As Integer
        Return SendCommand(String.Format("OCT:{0}", mode.ToString))
    End Function

    Public Function Send_TCI() As Integer
        Return SendCommand("TCI:")
    End Function

    Public Function Send_RMT() As Integer
        Return SendCommand("RMT:")
    End Function

    Public Function Send_RTC() As Integer
        Return SendCommand("RTC:")
    End Function

    Public Function Send_WTC(type As Integer, t_coefs() As TempCoefs_t) As Integer
        Dim cmd As String
        Dim i As Integer
        Dim v As Integer

        cmd = String.Format("WTC:{0}", type.ToString)

        ' Reads elements 1 to 5, so the array must reach index 5 and element 0 is never sent. Temp
        ' is scaled by 10 and rounded by CInt, so 25.3 becomes 253 and is sent as "0253". Each
        ' element adds three comma-separated fields.
        For i = 1 To 5
            v = CInt(t_coefs(i).Temp * 10)
            cmd += "," & v.ToString("0000")
            cmd += "," & GetHexString(t_coefs(i).a)
            cmd += "," & GetHexString(t_coefs(i).b)
        Next

        Return SendCommand(cmd)
    End Function

    Public Function Send_OCH(mode As Integer) As Integer
        Return SendCommand(String.Format("OCH:{0}", mode.ToString))
    End Function

    Public Function Send_HCI() As Integer
        Return SendCommand("HCI:")
    End Function

    Public Function Send_RMH() As Integer
        Return SendCommand("RMH:")
    End Function

    Public Function Send_RHC(id As Integer) As Integer
        Return SendCommand(String.Format("RHC:{0}", id.ToString))
    End Function

    Public Function Send_WHC(type As Integer, h_coefs() As HumiCoefs_t) As Integer
        Dim cmd As String
        Dim i As Integer
        Dim v As Integer

        cmd = String.Format("WHC:{0}", type.ToString)

        ' Same layout as Send_WTC with Humi in place of Temp, so 60.2 becomes 602 and is sent as
        ' "0602".
        For i = 1 To 5
            v = CInt(h_coefs(i).Humi * 10)
            cmd += "," & v.ToString("0000")
            cmd += "," & GetHexString(h_coefs(i).a)
            cmd += "," & GetHexString(h_coefs(i).b)
        Next

        Return SendCommand(cmd)
    End Function

    Public Function Send_WLG(ByRef SetData As ClsSetData) As EnumCOMM_RESPONSE
        Dim cmd As String

        cmd = String.Format("WLG:{0}", SetData.LogInterval.ToString("0000"))
        ' Both branches append six fields after the interval, so the message always has the same
        ' field count. With the timer off, the fields are filled with fixed values in the same
        ' widths, including 12-digit yyMMddHHmmss times.
        If SetData.LoggingTimerFlag Then
            cmd += ",1"
            If SetData.LoggingDateEnableFlag Then
                cmd += ",1"
            Else
                cmd += ",0"
            End If
            cmd += String.Format(",{0}", SetData.LoggingStartTime.ToString("yyMMddHHmmss"))
            cmd += String.Format(",{0},{1},{2}", SetData.LoggingEndSelect.ToString(),
                                SetData.LoggingEndTime.ToString("yyMMddHHmmss"),
                                SetData.LoggingTime.ToString("0000"))
        Else
            cmd += ",0,0,000101000000,0,000101000000,0001"
        End If

        Return SendCommand(cmd)
    End Function

    Public Function Send_WLL(mode As Integer) As EnumCOMM_RESPONSE
        Return SendCommand(String.Format("WLL:{0}", mode.ToString))
    End Function

    Private Function SendCommand(ByRef cmd As String) As Integer
        Dim sendstr As String
        Dim bcc As String

        ' Clearing all three buffers drops leftovers from an earlier exchange, so the next reply
        ' is framed from fresh data only.
        AllReceiveData = ""
        ReceiveData = ""
        ReceiveBuff = ""

        ' The BCC is computed over the already framed text, so it covers STX and ETX as well as
        ' the body. Because cmd is ByRef, a variable passed by the caller is left holding the
        ' framed text.
        cmd = Chr(STX) & cmd & Chr(ETX)
        bcc = CalcBcc(cmd)
        sendstr = cmd & bcc & Chr(EOT)

        Usb.Send(sendstr)

        ' Returns the driver's write status, not the number of bytes written.
        Return Usb.SendStatus
    End Function

    Public Function GetReceiveData(ByRef rdt As String, ByRef tm As Integer) As Integer
        Dim dt As String
        Dim res As Integer

        CommCancelFlag = False
        StartCommTimeoutTimer(tm)

        Do
            ' DoEvents lets the timeout timer and any cancel handler run. The loop never sets
            ' either flag to True itself, so it relies on that other code to stop without a frame.
            Application.DoEvents()

            dt = ""

            res = Usb.Receive(dt)
            ' A read error ends the wait with COMM_RES_ERROR_NOTACCEPT and empty rdt. If the user
            ' has already cancelled, the loop exits instead and COMM_RES_CANCEL is returned.
            If Usb.ReceiveStatus <> 0 Then
                If CommCancelFlag = True Then
                    Exit Do
                End If
                rdt = ""
                Return EnumCOMM_RESPONSE.COMM_RES_ERROR_NOTACCEPT
            End If

            ' Restarting the timer after every chunk makes tm a limit on silence. With tm 3000 and
            ' a chunk every second, the wait goes on until a frame completes.
            If res Then
                ' 受信したデータを処理する
                CommReceive(dt)
                '受信のたびにタイムアウトのタイマーをセットしなおす
                StartCommTimeoutTimer(tm)
            End If
        Loop While (ReceiveBuff = "" And CommTimeoutFlag = False And CommCancelFlag = False)

        StopCommTimeoutTimer()

        ' Cancel takes precedence over timeout, and timeout over a completed frame, when flags
        ' were set by the time the loop ended. ReceiveBuff is cleared after a timeout or success;
        ' after a cancel it keeps its value until the next SendCommand.
        If CommCancelFlag = True Then
            rdt = ""
            GetReceiveData = EnumCOMM_RESPONSE.COMM_RES_CANCEL
        Else
            If CommTimeoutFlag = True Then
                rdt = ""
                GetReceiveData = EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
            Else
                rdt = ReceiveBuff
                GetReceiveData = EnumCOMM_RESPONSE.COMM_RES_OK
            End If

            ReceiveBuff = ""
        End If

    End Function

    Public Sub CommReceive(ByRef rdt As String)
        Dim StartP As Integer
        Dim EndP As Integer

        AllReceiveData = AllReceiveData & rdt
        ReceiveData = ReceiveData & rdt
        ' InStr gives 1-based positions of the first STX and first EOT in the accumulated data,
        ' and a frame is taken only when STX comes first. For "Z", STX, "OK", ETX, a BCC
        ' character, EOT, StartP is 2 and EndP is 7. Mid then copies the 6 characters from STX to
        ' EOT, and the leading "Z" is dropped.
        StartP = InStr(ReceiveData, Chr(STX))
        EndP = InStr(ReceiveData, Chr(EOT))
        If StartP <> 0 And EndP <> 0 And StartP < EndP Then
            ReceiveBuff = Mid(ReceiveData, StartP, EndP - StartP + 1)
            ' Anything received after the EOT is discarded along with the rest of ReceiveData.
            ReceiveData = ""

            ' The count is the length integer-divided by 31, so 100 characters give 3; before a
            ' frame completes, the count comes from the partial data.
            LogDataGetCount = Len(ReceiveBuff) \ 31 ' 取得したログデータの数
        Else
            LogDataGetCount = Len(ReceiveData) \ 31 ' 取得したログデータの数
        End If
    End Sub

    Private Sub StartCommTimeoutTimer(ByRef tm As Integer)
        ' Disabling first restarts the countdown when the timer is already running. Clearing
        ' CommTimeoutFlag stops an earlier timeout from ending the new wait.
        With FrmMain.TmrCommTimeout
            .Enabled = False
            CommTimeoutFlag = False

            .Interval = tm

            .Enabled = True
        End With
    End Sub

    Private Sub StopCommTimeoutTimer()
        FrmMain.TmrCommTimeout.Enabled = False
    End Sub
End Module
