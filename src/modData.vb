Option Explicit On

''' <summary>
''' 各フォーム・モジュールで共有するデータ
''' </summary>
Module modData
    Public LogFileInfo As LogFileInfo_t                 '操作中のログファイル情報
    Public MeasureData() As MeasureData_t               '計測データ
    Public EditMeasureData() As MeasureData_t           '編集用計測データ
    Public DeviceInfo As DeviceInfo_t                   '本体情報
    ''' <summary>
    ''' One shared instance: every screen reads and edits the same settings, and FrmMakerSetup
    ''' writes into its StdTemp and StdHumi arrays in place.
    ''' </summary>
    Public SetData As New ClsSetData                    '設定データ
    Public OperatorInfo As OperatorInfo_t               'オペレーター情報
    Public SystemPassword As String                     'システムパスワード
    Public DataSaveFolder As String                     'データ保存先フォルダー
    ''' <summary>
    ''' Shared retry counter: each command loop resets it to 0 before sending and gives up once
    ''' timeouts bring it to RETRY_MAX.
    ''' </summary>
    Public RetryCount As Short                          '通信リトライ回数
    Public LogDataGetCount As Integer                   'ログデータ取得数
    Public GraphParentForm As UserDefine.enumFORM       'グラフ表示の呼び出し元
    Public Graph_DataSet As DataSet                     'グラフ表示用データセット

    ''' <summary>
    ''' 計測データをグリッド表示用のデータセットで返す
    ''' </summary>
    Public Function Get_MeasureData() As DataSet
        Return MakeMeasureDataSet(MeasureData)
    End Function

    ''' <summary>
    ''' 編集用計測データをグリッド表示用のデータセットで返す
    ''' </summary>
    Public Function Get_EditMeasureData() As DataSet
        Return MakeMeasureDataSet(EditMeasureData)
    End Function

    ''' <summary>
    ''' Both public getters share this layout, so grids bound to either see the same six columns;
    ''' when the array is Nothing the table keeps its columns but has no rows.
    ''' </summary>
    Private Function MakeMeasureDataSet(ByVal Data() As MeasureData_t) As DataSet
        Dim dset As New DataSet
        Dim tbl As DataTable = dset.Tables.Add("MeasureData")
        Dim i As Integer

        tbl.Columns.Add("No", GetType(Integer))
        tbl.Columns.Add("MeasureDateTime", GetType(DateTime))
        tbl.Columns.Add("Velo", GetType(Single))
        tbl.Columns.Add("Temp", GetType(Single))
        tbl.Columns.Add("Humi", GetType(Single))
        tbl.Columns.Add("PowerFail", GetType(Integer))
        If Data Is Nothing Then Return dset
        For i = 0 To UBound(Data)
            With Data(i)
                ' No is 1-based: element 0 becomes row No 1, element 4 row No 5.
                tbl.Rows.Add(i + 1, .MeasureDateTime, .Velo, .Temp, .Humi, .PowerFail)
            End With
        Next
        Return dset
    End Function
End Module
