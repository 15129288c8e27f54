' Keeps the application's settings in the Visual Basic per-user settings store through GetSetting
' and SaveSetting, almost all under APP_NAME, section "SYSTEM". Load_Registry compares the stored
' version key and runs Init_Registry when that key is missing or differs. Each Reg_Init_* calls
' its load and then its save, which writes defaults for keys that are missing while keeping stored
' values. After that, the loads fill the shared OperatorInfo, SetData, DataSaveFolder and
' SystemPassword, and each Save routine writes under the same key name its Load routine reads.
Option Explicit On

Module modRegistry

    Public Sub Load_Registry()
        Dim version As String

        version = GetSetting(APP_NAME, "SYSTEM", "Version", "")
        ' A matching version skips initialisation; an empty string means nothing was ever stored,
        ' and any other value means an older layout.
        If version = REGISTRY_VERSION Then
            'バージョンが同じ場合、何もしない
        ElseIf version = "" Then
            'レジストリ新規作成時
            DispMessage_Registry_NewMake()
            Call Init_Registry()         'レジストリ初期化(バージョン更新)
            DispMessage_Registry_NewMake_Finish()
        Else
            'レジストリの内容が最新ではな場合、レジストリの内容を更新
            DispMessage_Registry_Update()
            Call Init_Registry()         'レジストリ初期化(バージョン更新)
            DispMessage_Registry_Update_Finish()
        End If

        '各種データ読み込み
        Call Reg_Load_SystemPassword()      'システムPW
        Call Reg_Load_OperatorInfo()        'オペレーター情報

        Call Reg_Load_DataSaveFolder()      'データファイル保存場所

        Call Reg_Load_Setup()               'セットアップじ情報
        Call Reg_Load_StdTemp()             '基準温度
        Call Reg_Load_Temp_LineType()       '温度 線種
        Call Reg_Load_TempSampleTime()      '温度 サンプリング時間
        Call Reg_Load_StdHumi()             '基準湿度
        Call Reg_Load_Humi_LineType()       '湿度 線種
        Call Reg_Load_HumiSampleTime()      '湿度 サンプリング時間

    End Sub

    Public Sub Init_Registry()
        ' The version is written before the per-setting initialisation, so it is stored even if a
        ' later step throws.
        SaveSetting(APP_NAME, "SYSTEM", "Version", REGISTRY_VERSION)

        Call Reg_Init_OperatorInfo()        'オペレーター
        Call Reg_Init_SaveFolder()          '保存場所
        Call Reg_Init_Setup()               'セットアップ情報
        Call Reg_Init_StdTemp()             '基準温度
        Call Reg_Init_TempLineType()        '温度 線種
        Call Reg_Init_TempSampleTime()      '温度 サンプリング時間
        Call Reg_Init_StdHumi()             '基準湿度
        Call Reg_Init_HumiLineType()        '湿度 線種
        Call Reg_Init_HumiSampleTime()      '湿度 サンプリング時間

    End Sub


    'システムパスワード
    Public Sub Reg_Load_SystemPassword()
        ' Read from a different application name than everything else and not written anywhere in
        ' this module; a missing key gives "".
        SystemPassword = GetSetting("VS_DSP", "SYSTEM", "Pwd", "")
    End Sub


    '----------オペレーター
    Public Sub Reg_Init_OperatorInfo()

        ' Loading first means stored values are written back unchanged, and only missing keys take
        ' their defaults.
        Call Reg_Load_OperatorInfo()
        Call Reg_Save_OperatorInfo()

    End Sub

    Public Sub Reg_Load_OperatorInfo()
        Dim OpeIdx As Int16, OpeReg As String, OpeName As String

        With OperatorInfo
            .OperatorRegCount = CShort(GetSetting(APP_NAME, "SYSTEM", "OperatorRegCount", "0"))
            .OperatorNames = New Collection()

            ' Reading stops at the first missing or empty name, so the collection can hold fewer
            ' names than OperatorRegCount says.
            For OpeIdx = 1 To .OperatorRegCount
                OpeReg = "Operator" & OpeIdx.ToString
                OpeName = GetSetting(APP_NAME, "SYSTEM", OpeReg, "")

                If OpeName = "" Then
                    Exit For
                End If
                .OperatorNames.Add(OpeName)
            Next OpeIdx

            .LastOperator = GetSetting(APP_NAME, "SYSTEM", "LastOperator", "")
        End With
    End Sub

    Public Sub Reg_Save_OperatorInfo()
        Dim OpeIdx As Int16, OpeReg As String

        With OperatorInfo
            ' The stored count always follows the collection; Collection indexes start at 1, which
            ' matches the loop.
            .OperatorRegCount = CShort(.OperatorNames.Count)

            ' Names saved earlier beyond the new count stay in storage but are never read, because
            ' loading stops at the count.
            For OpeIdx = 1 To .OperatorNames.Count
                OpeReg = "Operator" & OpeIdx.ToString
                SaveSetting(APP_NAME, "SYSTEM", OpeReg, CStr(.OperatorNames(OpeIdx)))
            Next OpeIdx

            SaveSetting(APP_NAME, "SYSTEM", "OperatorRegCount", .OperatorRegCount.ToString)
            SaveSetting(APP_NAME, "SYSTEM", "LastOperator", .LastOperator.ToString)
        End With

    End Sub


    'データ保存先フォルダー（テンポラリ）
    Public Sub Reg_Init_SaveFolder()

        Call Reg_Load_DataSaveFolder()
        Call Reg_Save_DataSaveFolder()

    End Sub

    Public Sub Reg_Load_DataSaveFolder()
        DataSaveFolder = GetSetting(APP_NAME, "SYSTEM", "DataSaveFolder", DATA_SAVE_FOLDER)
    End Sub

    Public Sub Reg_Save_DataSaveFolder()
        SaveSetting(APP_NAME, "SYSTEM", "DataSaveFolder", DataSaveFolder)
    End Sub

    'セットアップ
    Public Sub Reg_Init_Setup()

        Call Reg_Load_Setup()
        Call Reg_Save_Setup()
    End Sub

    Public Sub Reg_Load_Setup()
        SetData.LogInterval = CInt(GetSetting(APP_NAME, "SYSTEM", "LogInterval", "1"))
        ' CBool accepts the "True" and "False" text that Boolean.ToString writes on save.
        SetData.LoggingTimerFlag = CBool(GetSetting(APP_NAME, "SYSTEM", "LoggingTimerFlag", "False"))
        SetData.LoggingDateEnableFlag = CBool(GetSetting(APP_NAME, "SYSTEM", "LoggingDateEnable", "False"))

        ' Dates are stored as fixed 14-digit text in yyyyMMddHHmmss, which Reg_Save_Setup writes
        ' in the same pattern; anything finer than seconds is lost on saving.
        Dim strDateTime As String = GetSetting(APP_NAME, "SYSTEM", "LoggingStartDateTime", "20240101000000")
        SetData.LoggingStartTime = DateTime.ParseExact(strDateTime, "yyyyMMddHHmmss", Nothing)

        strDateTime = GetSetting(APP_NAME, "SYSTEM", "LoggingEndDateTime", "20240101000000")
        SetData.LoggingEndTime = DateTime.ParseExact(strDateTime, "yyyyMMddHHmmss", Nothing)

        SetData.LoggingTime = CInt(GetSetting(APP_NAME, "SYSTEM", "LoggingTime", "1"))
        SetData.LoggingEndSelect = CInt(GetSetting(APP_NAME, "SYSTEM", "LoggingEndSelect", "0"))

        'LED点灯時間設定
        SetData.LedMode = CInt(GetSetting(APP_NAME, "SYSTEM", "LedMode", "1"))
    End Sub

    Public Sub Reg_Save_Setup()
        SaveSetting(APP_NAME, "SYSTEM", "LogInterval", SetData.LogInterval.ToString)
        SaveSetting(APP_NAME, "SYSTEM", "LoggingTimerFlag", SetData.LoggingTimerFlag.ToString)
        SaveSetting(APP_NAME, "SYSTEM", "LoggingDateEnable", SetData.LoggingDateEnableFlag.ToString)

        SaveSetting(APP_NAME, "SYSTEM", "LoggingStartDateTime", SetData.LoggingStartTime.ToString("yyyyMMddHHmmss"))
        SaveSetting(APP_NAME, "SYSTEM", "LoggingEndDateTime", SetData.LoggingEndTime.ToString("yyyyMMddHHmmss"))

        SaveSetting(APP_NAME, "SYSTEM", "LoggingTime", SetData.LoggingTime.ToString)
        SaveSetting(APP_NAME, "SYSTEM", "LoggingEndSelect", SetData.LoggingEndSelect.ToString)
        SaveSetting(APP_NAME, "SYSTEM", "LedMode", SetData.LedMode.ToString)
    End Sub

    '----------基準温度設定
    Public Sub Reg_Init_StdTemp()

        Call Reg_Load_StdTemp()
        Call Reg_Save_StdTemp()
    End Sub

    Public Sub Reg_Load_StdTemp()
        Dim Std_Idx As Int16, sField As String

        ' Slots 1 to MAX_POINT_TEMP are used, so StdTemp needs at least that upper bound; a
        ' missing key falls back to whatever value is already held in memory.
        For Std_Idx = 1 To MAX_POINT_TEMP
            sField = "StdTemp" & Std_Idx.ToString
            ' The value is written and read as text in the current culture, so changing the
            ' decimal separator between runs can make CSng fail.
            SetData.StdTemp(Std_Idx) = CSng(GetSetting(APP_NAME, "SYSTEM", sField, SetData.StdTemp(Std_Idx).ToString))
        Next Std_Idx

    End Sub

    Public Sub Reg_Save_StdTemp()
        Dim Std_Idx As Int16, sField As String

        For Std_Idx = 1 To MAX_POINT_TEMP
            sField = "StdTemp" & Std_Idx.ToString
            SaveSetting(APP_NAME, "SYSTEM", sField, SetData.StdTemp(Std_Idx).ToString)
        Next Std_Idx

    End Sub

    ' Temp_LineType
    Public Sub Reg_Init_TempLineType()

        Call Reg_Load_Temp_LineType()
        Call Reg_Save_Temp_LineType()
    End Sub

    Public Sub Reg_Load_Temp_LineType()
        Dim sField As String

        ' The temperature key has no prefix, unlike "Humi_LineType"; renaming it would leave
        ' stored values unread and fall back to 0.
        sField = "LineType"
        SetData.Temp_LineType = CInt(GetSetting(APP_NAME, "SYSTEM", sField, "0"))

    End Sub

    Public Sub Reg_Save_Temp_LineType()
        Dim sField As String

        sField = "LineType"
        SaveSetting(APP_NAME, "SYSTEM", sField, SetData.Temp_LineType.ToString)

    End Sub

    ' 温度サンプリング時間設定(秒)
    Public Sub Reg_Init_TempSampleTime()

        Call Reg_Load_TempSampleTime()
        Call Reg_Save_TempSampleTime()
    End Sub

    Public Sub Reg_Load_TempSampleTime()
        Dim sField As String

        sField = "TempSampleTime"
        ' The default is 10 seconds when no value has been stored.
        SetData.Temp_SampleTime = CInt(GetSetting(APP_NAME, "SYSTEM", sField, "10"))

    End Sub

    Public Sub Reg_Save_TempSampleTime()
        Dim sField As String

        sField = "TempSampleTime"
        SaveSetting(APP_NAME, "SYSTEM", sField, SetData.Temp_SampleTime.ToString)

    End Sub


    Public Sub Reg_Init_StdHumi()

        Call Reg_Load_StdHumi()
        Call Reg_Save_StdHumi()
    End Sub

    Public Sub Reg_Load_StdHumi()
        Dim Std_Idx As Int16, sField As String

        For Std_Idx = 1 To MAX_POINT_HUMI
            sField = "StdHumi" & Std_Idx.ToString
            ' Works like the temperature version: slots 1 to MAX_POINT_HUMI, falling back to the
            ' value already in memory.
            SetData.StdHumi(Std_Idx) = CSng(GetSetting(APP_NAME, "SYSTEM", sField, SetData.StdHumi(Std_Idx).ToString))
        Next Std_Idx

    End Sub

    Public Sub Reg_Save_StdHumi()
        Dim Std_Idx As Int16, sField As String

        For Std_Idx = 1 To MAX_POINT_HUMI
            sField = "StdHumi" & Std_Idx.ToString
            SaveSetting(APP_NAME, "SYSTEM", sField, SetData.StdHumi(Std_Idx).ToString)
        Next Std_Idx
    End Sub

    'Humi_LineType
    Public Sub Reg_Init_HumiLineType()

        Call Reg_Load_Humi_LineType()
        Call Reg_Save_Humi_LineType()
    End Sub

    Public Sub Reg_Load_Humi_LineType()
        Dim sField As String

        sField = "Humi_LineType"
        ' Uses a separate key from the temperature line type, so the two settings never overwrite
        ' each other.
        SetData.Humi_LineType = CInt(GetSetting(APP_NAME, "SYSTEM", sField, "0"))

    End Sub

    Public Sub Reg_Save_Humi_LineType()
        Dim sField As String

        sField = "Humi_LineType"
        SaveSetting(APP_NAME, "SYSTEM", sField, SetData.Humi_LineType.ToString)

    End Sub

    '湿度サンプリング時間設定(秒)
    Public Sub Reg_Init_HumiSampleTime()

        Call Reg_Load_HumiSampleTime()
        Call Reg_Save_HumiSampleTime()
    End Sub

    Public Sub Reg_Load_HumiSampleTime()
        Dim sField As String

        sField = "HumiSampleTime"
        ' The default is 10 seconds, the same as for temperature, when the key is missing.
        SetData.Humi_SampleTime = CInt(GetSetting(APP_NAME, "SYSTEM", sField, "10"))

    End Sub

    Public Sub Reg_Save_HumiSampleTime()
        Dim sField As String

        sField = "HumiSampleTime"
        SaveSetting(APP_NAME, "SYSTEM", sField, SetData.Humi_SampleTime.ToString)
    End Sub

End Module
