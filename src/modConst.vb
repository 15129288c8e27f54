''' <summary>
''' Keeps the application's fixed values in one place: device identification, data folders, header
''' and print labels, edit ranges, number and date formats, serial control codes, timeouts, response
''' codes and status messages. Each message string has a matching EnumMSGID member declared in the
''' same order.
''' </summary>
Module modConst
    ' Application name
    Public Const APP_NAME As String = "VS_DSP"
    Public Const APP_TITLE As String = "VS-DSP"
    ' 対象デバイス名定数
    Public Const TARGET_DEVICE_NAME As String = "VS-1"
    ''' <summary>
    ''' This equals the first two characters of TARGET_DEVICE_NAME, so renaming the device may need
    ''' both values changed.
    ''' </summary>
    Public Const DEVICE_CHECK_CODE As String = "VS"    ' デバイスINFOの先頭２バイトがこの値と一致している場合に対象デバイスとして判断する。
    Public Const USB_DEVICE_NAME As String = "COMM-01"
    ' 現バージョン情報
    Public Const REGISTRY_VERSION As String = "0.02"
    ' Password
    Public Const SYSTEM_PASSWORD As String = "PASSWORD_PLACEHOLDER"

    ''' <summary>
    ''' Because this is a Const, any branch on it is fixed when the program is built, and changing
    ''' it requires a rebuild.
    ''' </summary>
    Public Const AXIS_X_TYPE_DATETIME As Boolean = True

    ' Maximum number
    Public Const MAX_POINT_TEMP As Integer = 6
    Public Const MAX_POINT_HUMI As Integer = 6

    ' Button string
    Public Const STR_START_BTN As String = "＞開始"
    Public Const STR_STOP_BTN As String = "■停止"

    ' Logging file data folder
    Public Const DATA_SAVE_FOLDER = "C:\VS_DSP\Data"
    Public Const DATA_FILE_EXT As String = ".csv"
    ''' <summary>
    ''' Uses the file dialog filter form of description, then "|", then pattern.
    ''' </summary>
    Public Const DATA_FILE_FILTER As String = "カンマ区切りファイル(*.csv)|*.csv"
    Public Const ERROR_LOG_FILE As String = "C:\VS_DSP\Data\ErrorLog.txt"

    ' Data title
    Public Const TITLE_FILE_NAME As String = "ファイル名"
    Public Const TITLE_SAVE_FILE_NAME As String = "保存ファイル名"
    Public Const TITLE_MEASURE_LOCATION As String = "測定場所"
    Public Const TITLE_PERSON As String = "記録者"
    Public Const TITLE_COMMENT As String = "備考"
    Public Const TITLE_START_DATETIME As String = "記録開始日時"
    Public Const TITLE_END_DATETIME As String = "記録終了日時"
    Public Const TITLE_LOG_INTERVAL As String = "記録間隔"
    Public Const TITLE_LOG_DATA_COUNT As String = "データ数"
    Public Const TITLE_SET_LOG_MODE As String = "ロギングモード"
    Public Const TITLE_SET_DATE_ENABLE As String = "日付設定"
    Public Const TITLE_SET_START_DATETIME As String = "開始日時"
    Public Const TITLE_SET_LOG_END_SELECT As String = "ロギング終了条件"
    Public Const TITLE_SET_END_DATETIME As String = "終了日時"
    Public Const TITLE_SET_END_TIME As String = "終了時間"
    Public Const TITLE_SET_LED As String = "ロギング時LED"
    ' Sampling log data
    Public Const TITLE_LOG_DATA_ITEM As String = "No.,日時,風速[m/sec],温度[℃],湿度[%RH],停電"
    ' 係数設定時の編集値 Maximum/Minimum/Unit
    Public Const EDIT_VALUE_VELO_MAX As Integer = 10
    Public Const EDIT_VALUE_VELO_MIN As Integer = 0
    Public Const EDIT_VALUE_VELO_UNIT As String = "m/sec"
    Public Const EDIT_VALUE_TEMP_MAX As Integer = 100
    Public Const EDIT_VALUE_TEMP_MIN As Integer = -20
    Public Const EDIT_VALUE_TEMP_UNIT As String = "℃"
    Public Const EDIT_VALUE_HUMI_MAX As Integer = 100
    Public Const EDIT_VALUE_HUMI_MIN As Integer = 0
    Public Const EDIT_VALUE_HUMI_UNIT As String = "%rh"
    ' Limit of data length and input
    Public Const LIMIT_MEASURE_LOCATION_LENGTH As Integer = 46
    Public Const LIMIT_PERSON_LENGTH As Integer = 46
    Public Const LIMIT_COMMENT_LENGTH As Integer = 400
    ' Print title string
    Public Const PRINT_TITLE_MEASURE_LOCATION As String = "測定場所　　　　："
    Public Const PRINT_TITLE_PERSON As String = "記録者　　　　　："
    Public Const PRINT_TITLE_COMMENT As String = "備考　　　　　　："
    Public Const PRINT_TITLE_START_DATETIME As String = "記録開始日時　　："
    Public Const PRINT_TITLE_END_DATETIME As String = "記録終了日時　　："
    Public Const PRINT_TITLE_LOG_INTERVAL As String = "記録間隔　　　　："
    Public Const PRINT_TITLE_LOG_DATA_COUNT As String = "データ数　　　　："
    Public Const PRINT_TITLE_SET_LOG_MODE As String = "ロギングモード　："
    Public Const PRINT_TITLE_SET_DATE_ENABLE As String = "日付設定　　　　："
    Public Const PRINT_TITLE_SET_START_DATETIME As String = "開始日時　　　　："
    Public Const PRINT_TITLE_SET_LOG_END_SELECT As String = "ロギング終了条件："
    Public Const PRINT_TITLE_SET_END_DATETIME As String = "終了日時　　　　："
    Public Const PRINT_TITLE_SET_END_TIME As String = "終了時間　　　　："
    Public Const PRINT_TITLE_SET_LED As String = "ロギング時LED 　："

    ''' <summary>
    ''' With "0.00", a speed of 3.456 renders as "3.46". With "#0", zero still prints as "0" because
    ''' the last digit is required.
    ''' </summary>
    Public Const VELO_FORMAT As String = "0.00"
    Public Const TEMP_FORMAT As String = "0.0"
    Public Const HUMI_FORMAT As String = "0.0"
    Public Const LOG_INTERVAL_FORMAT As String = "#0"
    ' datetime format
    Public Const CLOCK_DATETIME_FORMAT As String = "yyyy/MM/dd HH:mm:ss"
    Public Const LOGFILE_DATETIME_FORMAT As String = "yyyy年MM月dd日 HH時mm分ss秒"
    Public Const LOGDATA_DATE_FORMAT As String = "yyyy/MM/dd"
    Public Const LOGDATA_TIME_FORMAT As String = "HH:mm:ss"
    Public Const LOGDATA_DATETIME_FORMAT As String = "yyyy/MM/dd HH:mm:ss"
    ''' <summary>
    ''' This form shows only the day of month and the time, with no year or month.
    ''' </summary>
    Public Const GRAPH_DATETIME_FORMAT As String = "dd日HH:mm:ss"
    ' Label string
    Public Const LABEL_GET_LOGDATA_START As String = "取得開始"
    Public Const LABEL_GET_LOGDATA_STOP As String = "取得中止"

    ' Control Code
    Public Enum EnumCOMM_RESPONSE As Integer
        COMM_RES_OK = 0
        COMM_RES_ERROR_FORMAT = 1
        COMM_RES_ERROR_VALUE = 2
        COMM_RES_ERROR_EEPROM = 3
        COMM_RES_ERROR_NOTACCEPT = 4
        COMM_RES_ERROR_DATA = 5
        COMM_RES_ERROR_CMD_VOID = 8
        COMM_RES_ERROR_CMD = 9
        COMM_RES_CANCEL = -1
        COMM_RES_TIMEOUT = -2
        COMM_RES_ERASE_NG = -3
        COMM_RES_IO_ERROR = 4
    End Enum
    ''' <summary>
    ''' These are the standard ASCII control character values, typed Short.
    ''' </summary>
    Public Const SOH As Short = 1       ' Start of header
    Public Const STX As Short = 2       ' Start of text
    Public Const ETX As Short = 3       ' End of text
    Public Const EOT As Short = 4       ' End of transmission
    Public Const ACK As Short = 6
    Public Const NAK As Short = 21
    Public Const RETRY_MAX As Short = 3

    ' Log file data max
    Public Const LOG_DATA_MAX As Integer = 520192

    ' USBデータの受信タイムアウト時間
    Public Const COMM_RECEIVEDATA_TIMEOUT As Integer = 500              ' mSec

    ' Log data save response timeout
    Public Const COMM_DATASAVE_RESPONSE_TIMEOUT As Integer = 1000       ' mSec

    ' Log data erase timeout
    Public Const COMM_LOG_ERASE_TIMEOUT As Integer = 10000              ' mSec

    ' Log data receive timeout
    Public Const COMM_LOG_DATA_RECEIVE_TIMEOUT As Integer = 3000        ' mSec

    ' Message string
    Public Const MSG_BLANK As String = ""
    Public Const MSG_NO_SAMPLE As String = "未サンプリング"
    Public Const MSG_NO_FINISH_POINT As String = "未測定のポイントあり"
    Public Const MSG_EXEC_SAMPLE As String = "サンプリング中"
    Public Const MSG_STOP_SAMPLE As String = "サンプリング中止"
    Public Const MSG_FINISH_SAMPLE As String = "サンプリング終了"
    Public Const MSG_FINISH_CAL_COEFS As String = "係数計算完了"
    Public Const MSG_FINISH_TEMP_COEFS As String = "温度補正係数設定完了"
    Public Const MSG_FINISH_HUMI_COEFS As String = "湿度補正係数設定完了"
    Public Const MSG_ERROR_COMM As String = "通信エラー"
    Public Const MSG_ERROR_TEMP_COEFS As String = "温度補正係数設定エラー"
    Public Const MSG_ERROR_HUMI_COEFS As String = "湿度補正係数設定エラー"

    ''' <summary>
    ''' Members have no explicit values, so they number from 0 in declaration order, running from
    ''' MSGID_BLANK = 0 to MSGID_ERROR_HUMI_COEFS = 11. Inserting a member shifts every later value.
    ''' </summary>
    Public Enum EnumMSGID As Integer
        MSGID_BLANK
        MSGID_NO_SAMPLE
        MSGID_NO_FINISH_POINT
        MSGID_EXEC_SAMPLE
        MSGID_STOP_SAMPLE
        MSGID_FINISH_SAMPLE
        MSGID_FINISH_CAL_COEFS
        MSGID_FINISH_TEMP_COEFS
        MSGID_FINISH_HUMI_COEFS
        MSGID_ERROR_COMM
        MSGID_ERROR_TEMP_COEFS
        MSGID_ERROR_HUMI_COEFS
    End Enum

End Module
