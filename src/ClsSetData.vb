Option Explicit On

''' <summary>
''' レジストリに保存する設定データ
''' </summary>
Public Class ClsSetData
    ' ロギング設定
    Public LogInterval As Integer                       'ロギング間隔(秒)
    Public LoggingTimerFlag As Boolean                  'False:手動 True:タイマー
    Public LoggingDateEnableFlag As Boolean             '日付設定
    Public LoggingStartTime As DateTime                 'ロギング開始日時
    Public LoggingEndSelect As Integer                  '0:終了日時 1:終了時間
    Public LoggingEndTime As DateTime                   'ロギング終了日時
    Public LoggingTime As Integer                       'ロギング時間(分)
    Public LedMode As Integer                           'ロギング時LED 0:消灯 1:点灯 2:10秒自動消灯
    ' 校正設定（基準値は1～6を使用）
    Public StdTemp(MAX_POINT_TEMP) As Single            '基準温度
    Public StdHumi(MAX_POINT_HUMI) As Single            '基準湿度
    Public Temp_LineType As Integer                     '温度 線種
    Public Humi_LineType As Integer                     '湿度 線種
    Public Temp_SampleTime As Integer                   '温度 サンプリング時間(秒)
    Public Humi_SampleTime As Integer                   '湿度 サンプリング時間(秒)
End Class
