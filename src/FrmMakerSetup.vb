''' <summary>
''' Calibration screen for the logger's temperature and humidity sensors. Both kinds share every
''' code path: k is the kind (0 temperature, 1 humidity) and i the point (1 to 6). Every exchange
''' with the logger goes through Exchange, which follows FrmMain's pattern.
''' </summary>
Public Class FrmMakerSetup
    Private Delegate Function CommFunc(ByRef rdt As String) As EnumCOMM_RESPONSE

    ' MAX_POINT_HUMI is the same 6; the points give 5 coefficient entries, as WTC/WHC send.
    Private Const MAX_POINT As Integer = MAX_POINT_TEMP

    ' EnumMSGID の順のメッセージ
    Private ReadOnly MsgText() As String = {MSG_BLANK, MSG_NO_SAMPLE, MSG_NO_FINISH_POINT, MSG_EXEC_SAMPLE,
        MSG_STOP_SAMPLE, MSG_FINISH_SAMPLE, MSG_FINISH_CAL_COEFS, MSG_FINISH_TEMP_COEFS, MSG_FINISH_HUMI_COEFS,
        MSG_ERROR_COMM, MSG_ERROR_TEMP_COEFS, MSG_ERROR_HUMI_COEFS}
    ' EnumSampleStatus の順の状態表示
    Private ReadOnly StatusMsg() As EnumMSGID = {EnumMSGID.MSGID_NO_SAMPLE, EnumMSGID.MSGID_EXEC_SAMPLE,
        EnumMSGID.MSGID_STOP_SAMPLE, EnumMSGID.MSGID_FINISH_SAMPLE, EnumMSGID.MSGID_ERROR_COMM}

    ' ポイント毎のコントロール（New で作成）と状態
    Private NudStd(1, MAX_POINT) As NumericUpDown      '基準値
    Private BtnStart(1, MAX_POINT) As Button           '開始/停止
    Private LblMeas(1, MAX_POINT) As Label             '測定値
    Private LblStatus(1, MAX_POINT) As Label           '状態
    Private Status(1, MAX_POINT) As EnumSampleStatus
    Private Meas(1, MAX_POINT) As Single
    ' 計算した係数（1～5）
    Private CoefP(1, MAX_POINT - 1), CoefA(1, MAX_POINT - 1), CoefB(1, MAX_POINT - 1) As Single
    Private CoefReady(1) As Boolean
    Private StopRequest As Boolean

    ' The point rows are built here, before the form is shown, so they scale with the designer's
    ' controls.
    Public Sub New()
        InitializeComponent()

        Dim grp() As GroupBox = {GrpTemp, GrpHumi}
        Dim kind() As String = {"Temp", "Humi"}
        Dim unit() As String = {EDIT_VALUE_TEMP_UNIT, EDIT_VALUE_HUMI_UNIT}
        Dim min() As Integer = {EDIT_VALUE_TEMP_MIN, EDIT_VALUE_HUMI_MIN}
        Dim max() As Integer = {EDIT_VALUE_TEMP_MAX, EDIT_VALUE_HUMI_MAX}
        Dim y As Integer

        'ポイント行を作成
        For k = 0 To 1
            AddLabel(grp(k), "No.", 10, 18, 25)
            AddLabel(grp(k), "基準値", 40, 18, 100)
            AddLabel(grp(k), "測定値", 215, 18, 50)
            AddLabel(grp(k), "状態", 270, 18, 100)
            For i = 1 To MAX_POINT
                y = 18 + 24 * i
                AddLabel(grp(k), i.ToString, 10, y, 25)
                NudStd(k, i) = Place(grp(k), New NumericUpDown With {.Name = "Nud" & kind(k) & "Std" & i, .DecimalPlaces = 1,
                    .Increment = 0.1D, .Minimum = min(k), .Maximum = max(k), .Tag = i}, 40, y, 70, 19)
                AddLabel(grp(k), unit(k), 112, y, 35)
                BtnStart(k, i) = Place(grp(k), New Button With {.Name = "Btn" & kind(k) & "Start" & i, .Text = STR_START_BTN,
                    .Tag = i, .UseVisualStyleBackColor = True}, 150, y - 2, 60, 23)
                AddHandler BtnStart(k, i).Click, AddressOf BtnStart_Click
                LblMeas(k, i) = AddLabel(grp(k), "", 215, y, 50)
                LblMeas(k, i).TextAlign = ContentAlignment.MiddleRight
                LblStatus(k, i) = AddLabel(grp(k), "", 270, y, 100)
                SetStatus(k, i, EnumSampleStatus.mcSAMPLE_NONE)
            Next
        Next

        '係数読出し結果の列
        For Each dgv As DataGridView In {DgvTempCoefs, DgvHumiCoefs}
            dgv.Columns.Add("ColNo", "No.")
            dgv.Columns.Add("ColPoint", "ポイント")
            dgv.Columns.Add("ColA", "a")
            dgv.Columns.Add("ColB", "b")
            dgv.Columns(0).FillWeight = 50
            dgv.Columns(1).DefaultCellStyle.Format = "0.0"
            dgv.Columns(2).DefaultCellStyle.Format = "0.00000"
            dgv.Columns(3).DefaultCellStyle.Format = "0.00000"
        Next

    End Sub

    Private Sub FrmMakerSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '基準値・線種・サンプリング時間を表示してから、変更時の保存を有効にする
        For k = 0 To 1
            For i = 1 To MAX_POINT
                NudStd(k, i).Value = Math.Min(Math.Max(CDec(StdValues(k)(i)), NudStd(k, i).Minimum), NudStd(k, i).Maximum)
                AddHandler NudStd(k, i).ValueChanged, AddressOf NudStd_ValueChanged
            Next
        Next
        CmbTempLineType.SelectedIndex = If(SetData.Temp_LineType = 1, 1, 0)
        CmbHumiLineType.SelectedIndex = If(SetData.Humi_LineType = 1, 1, 0)
        NudTempSampleTime.Value = Math.Min(Math.Max(SetData.Temp_SampleTime, 1), 9999)
        NudHumiSampleTime.Value = Math.Min(Math.Max(SetData.Humi_SampleTime, 1), 9999)
        AddHandler CmbTempLineType.SelectedIndexChanged, AddressOf CmbLineType_SelectedIndexChanged
        AddHandler CmbHumiLineType.SelectedIndexChanged, AddressOf CmbLineType_SelectedIndexChanged
        AddHandler NudTempSampleTime.ValueChanged, AddressOf NudSampleTime_ValueChanged
        AddHandler NudHumiSampleTime.ValueChanged, AddressOf NudSampleTime_ValueChanged
    End Sub

    ' Puts a control built in code into a group, scaled as the designer's controls were (they are
    ' laid out for AutoScaleDimensions 6 x 12).
    Private Function Place(Of T As Control)(ByVal grp As GroupBox, ByVal c As T, ByVal x As Integer, ByVal y As Integer,
                                           ByVal w As Integer, ByVal h As Integer) As T
        c.Bounds = New Rectangle(x, y, w, h)
        c.Scale(New SizeF(CurrentAutoScaleDimensions.Width / 6.0F, CurrentAutoScaleDimensions.Height / 12.0F))
        grp.Controls.Add(c)
        Return c
    End Function

    Private Function AddLabel(ByVal grp As GroupBox, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer) As Label
        Return Place(grp, New Label With {.Text = text, .TextAlign = ContentAlignment.MiddleLeft}, x, y, w, 19)
    End Function

    ' The group box a control sits in gives its kind.
    Private Function KindOf(ByVal sender As Object) As Integer
        Return If(CType(sender, Control).Parent Is GrpHumi, 1, 0)
    End Function

    ' The array itself, so writing an element changes SetData.
    Private Function StdValues(ByVal k As Integer) As Single()
        Return If(k = 0, SetData.StdTemp, SetData.StdHumi)
    End Function

    Private Sub SetStatus(ByVal k As Integer, ByVal i As Integer, ByVal s As EnumSampleStatus)
        Status(k, i) = s
        LblStatus(k, i).Text = MsgText(StatusMsg(s))
    End Sub

    Private Sub ShowMessage(ByVal k As Integer, ByVal id As EnumMSGID)
        Dim lbl As Label = If(k = 0, LblTempMessage, LblHumiMessage)
        lbl.Text = MsgText(id)
    End Sub

    ''' <summary>
    ''' Locks (or unlocks) every button and entry of the screen; keep stays enabled so a sampling
    ''' point can still be stopped.
    ''' </summary>
    Private Sub Buttons_Enable(ByVal en As Boolean, Optional ByVal keep As Control = Nothing)
        For Each c As Control In GrpTemp.Controls.Cast(Of Control).Concat(GrpHumi.Controls.Cast(Of Control))
            If Not TypeOf c Is Label AndAlso Not TypeOf c Is DataGridView Then c.Enabled = en OrElse c Is keep
        Next
        BtnReturn.Enabled = en
    End Sub

    ''' <summary>
    ''' Runs one command as FrmMain does: device check, up to three timeout retries, USB closed
    ''' afterwards. True when the logger answers code 0; fields then holds the reply split on ","
    ''' with ETX, BCC and EOT cut from the last field.
    ''' </summary>
    Private Function Exchange(ByVal func As CommFunc, Optional ByRef fields() As String = Nothing) As Boolean
        Dim response As EnumCOMM_RESPONSE
        Dim rcd As String
        Dim done As Boolean = False
        Dim last As Integer

        '本体接続確認
        If Comm_DeviceCheck() = FTD2XX.FT_RESULT_t.FT_OK Then
            RetryCount = 0S
            Do
                Application.DoEvents()
                rcd = ""
                response = func(rcd)
                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                        'タイムアウトの場合リトライ
                        RetryCount += 1S
                        If RetryCount >= RETRY_MAX Then
                            DispMessage_Error_NoResponse()
                            Exit Do
                        End If
                    Case EnumCOMM_RESPONSE.COMM_RES_OK
                        fields = rcd.Split(","c)
                        last = UBound(fields)
                        fields(last) = fields(last).Substring(0, fields(last).Length - 4)
                        'レスポンス=0 正常処理、4 エラー
                        done = (fields(0).Substring(1, 1) = "0")
                    Case Else
                        Exit Do
                End Select
            Loop While response <> EnumCOMM_RESPONSE.COMM_RES_OK
        End If

        'USB切断
        Usb_DeviceClose()
        Return done
    End Function

    ' Exchange for the write / read / initialise buttons, with the screen locked and the result
    ' shown in the kind's status label.
    Private Function RunCommand(ByVal k As Integer, ByVal func As CommFunc, ByVal okMsg As EnumMSGID, ByVal ngMsg As EnumMSGID,
                             Optional ByRef fields() As String = Nothing) As Boolean
        Buttons_Enable(False)
        ShowMessage(k, EnumMSGID.MSGID_BLANK)
        RunCommand = Exchange(func, fields)
        ShowMessage(k, If(RunCommand, okMsg, ngMsg))
        Buttons_Enable(True)
    End Function

    Private Sub NudStd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim k As Integer = KindOf(sender)
        Dim nud As NumericUpDown = CType(sender, NumericUpDown)

        StdValues(k)(CInt(nud.Tag)) = CSng(nud.Value)
        If k = 0 Then Reg_Save_StdTemp() Else Reg_Save_StdHumi()
    End Sub

    Private Sub CmbLineType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If KindOf(sender) = 0 Then
            SetData.Temp_LineType = CmbTempLineType.SelectedIndex
            Reg_Save_Temp_LineType()
        Else
            SetData.Humi_LineType = CmbHumiLineType.SelectedIndex
            Reg_Save_Humi_LineType()
        End If
    End Sub

    Private Sub NudSampleTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If KindOf(sender) = 0 Then
            SetData.Temp_SampleTime = CInt(NudTempSampleTime.Value)
            Reg_Save_TempSampleTime()
        Else
            SetData.Humi_SampleTime = CInt(NudHumiSampleTime.Value)
            Reg_Save_HumiSampleTime()
        End If
    End Sub

    ''' <summary>
    ''' Start: calibration mode on, sample time sent, the reading taken once a second for the sample
    ''' time and its mean kept, calibration mode off. While a point samples its button reads
    ''' STR_STOP_BTN and is the only one enabled; clicking it stops the sampling.
    ''' </summary>
    Private Sub BtnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim k As Integer = KindOf(sender)
        Dim i As Integer = CInt(CType(sender, Button).Tag)
        Dim time As Integer = CInt(If(k = 0, NudTempSampleTime, NudHumiSampleTime).Value)
        Dim f() As String = Nothing
        Dim sum As Long, n As Integer
        Dim calOn, ok As Boolean
        Dim sw As Stopwatch

        If Status(k, i) = EnumSampleStatus.mcSAMPLE_BUSY Then
            StopRequest = True
            Exit Sub
        End If

        StopRequest = False
        Buttons_Enable(False, BtnStart(k, i))
        BtnStart(k, i).Text = STR_STOP_BTN
        LblMeas(k, i).Text = ""
        SetStatus(k, i, EnumSampleStatus.mcSAMPLE_BUSY)

        '校正モードON、サンプリング時間送信
        calOn = Exchange(Function(ByRef r As String) If(k = 0, Comm_OCT(1, r), Comm_OCH(1, r)))
        ok = calOn AndAlso Exchange(Function(ByRef r As String) Comm_WST(time, r))
        '1秒毎に測定値（10倍値）を取得
        sw = Stopwatch.StartNew()
        Do While ok And n < time And Not StopRequest
            ok = Exchange(Function(ByRef r As String) If(k = 0, Comm_RMT(r), Comm_RMH(r)), f)
            If ok Then
                sum += CInt(f(1))
                n += 1
                LblMeas(k, i).Text = (sum / n / 10).ToString("0.00")
            End If
            Do While ok And sw.ElapsedMilliseconds < n * 1000L And Not StopRequest
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
        Loop
        '校正モードOFF
        If calOn Then Exchange(Function(ByRef r As String) If(k = 0, Comm_OCT(0, r), Comm_OCH(0, r)))

        If StopRequest Then
            SetStatus(k, i, EnumSampleStatus.mcSAMPLE_STOP)
        ElseIf ok Then
            Meas(k, i) = CSng(sum / n / 10)
            SetStatus(k, i, EnumSampleStatus.mcSAMPLE_FINISH)
        Else
            SetStatus(k, i, EnumSampleStatus.mcSAMPLE_ERROR_STOP)
        End If
        If Status(k, i) <> EnumSampleStatus.mcSAMPLE_FINISH Then LblMeas(k, i).Text = ""
        BtnStart(k, i).Text = STR_START_BTN
        Buttons_Enable(True)
    End Sub

    ''' <summary>
    ''' Entry i (1 to 5) is the line through points i and i+1 taking the measured value to the
    ''' standard value, starting at point i's measured value.
    ''' </summary>
    Private Sub BtnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTempCalc.Click, BtnHumiCalc.Click
        Dim k As Integer = KindOf(sender)
        Dim std() As Single = StdValues(k)

        CoefReady(k) = False
        For i = 1 To MAX_POINT
            If Status(k, i) <> EnumSampleStatus.mcSAMPLE_FINISH Then
                ShowMessage(k, EnumMSGID.MSGID_NO_FINISH_POINT)
                Exit Sub
            End If
        Next
        For i = 1 To MAX_POINT - 1
            CoefA(k, i) = (std(i + 1) - std(i)) / (Meas(k, i + 1) - Meas(k, i))
            CoefB(k, i) = std(i) - CoefA(k, i) * Meas(k, i)
            CoefP(k, i) = Meas(k, i)
        Next
        CoefReady(k) = True
        ShowMessage(k, EnumMSGID.MSGID_FINISH_CAL_COEFS)
    End Sub

    Private Sub BtnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTempWrite.Click, BtnHumiWrite.Click
        Dim k As Integer = KindOf(sender)
        Dim func As CommFunc

        If Not CoefReady(k) Then
            ShowMessage(k, EnumMSGID.MSGID_NO_FINISH_POINT)
            Exit Sub
        End If
        If k = 0 Then
            Dim c(MAX_POINT - 1) As TempCoefs_t
            For j = 1 To MAX_POINT - 1
                c(j).Temp = CShort(CoefP(k, j))
                c(j).a = CoefA(k, j)
                c(j).b = CoefB(k, j)
            Next
            func = Function(ByRef r As String) Comm_WTC(CmbTempLineType.SelectedIndex, c, r)
        Else
            Dim c(MAX_POINT - 1) As HumiCoefs_t
            For j = 1 To MAX_POINT - 1
                c(j).Humi = CShort(CoefP(k, j))
                c(j).a = CoefA(k, j)
                c(j).b = CoefB(k, j)
            Next
            func = Function(ByRef r As String) Comm_WHC(CmbHumiLineType.SelectedIndex, c, r)
        End If
        RunCommand(k, func, EnumMSGID.MSGID_FINISH_TEMP_COEFS + k, EnumMSGID.MSGID_ERROR_TEMP_COEFS + k)
    End Sub

    ''' <summary>
    ''' The reply is the code, the type, then five times point x10, a and b as IEEE754 hex.
    ''' </summary>
    Private Sub BtnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTempRead.Click, BtnHumiRead.Click
        Dim k As Integer = KindOf(sender)
        Dim dgv As DataGridView = If(k = 0, DgvTempCoefs, DgvHumiCoefs)
        Dim lbl As Label = If(k = 0, LblTempReadType, LblHumiReadType)
        Dim f() As String = Nothing

        dgv.Rows.Clear()
        lbl.Text = ""
        If Not RunCommand(k, Function(ByRef r As String) If(k = 0, Comm_RTC(r), Comm_RHC(0, r)),
                       EnumMSGID.MSGID_BLANK, EnumMSGID.MSGID_ERROR_COMM, f) Then Exit Sub

        lbl.Text = "線種 " & f(1)
        For j = 1 To MAX_POINT - 1
            dgv.Rows.Add(j, CInt(f(3 * j - 1)) / 10.0F, HexToSingle(f(3 * j)), HexToSingle(f(3 * j + 1)))
        Next
        dgv.ClearSelection()
    End Sub

    Private Function HexToSingle(ByVal hex As String) As Single
        Return BitConverter.ToSingle(BitConverter.GetBytes(Convert.ToInt32(hex, 16)), 0)
    End Function

    Private Sub BtnInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTempInit.Click, BtnHumiInit.Click
        Dim k As Integer = KindOf(sender)

        RunCommand(k, Function(ByRef r As String) If(k = 0, Comm_TCI(r), Comm_HCI(r)),
                EnumMSGID.MSGID_FINISH_TEMP_COEFS + k, EnumMSGID.MSGID_ERROR_TEMP_COEFS + k)
    End Sub

    Private Sub BtnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturn.Click
        Me.Close()
    End Sub

    ' Not while sampling or talking to the logger: the return button is locked then.
    Private Sub FrmMakerSetup_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        e.Cancel = Not BtnReturn.Enabled
    End Sub
End Class
