' Shows the current log's recording period, location, person, remarks and measurement rows, and
' lets the user edit the descriptive fields, save everything to a file, or open the graph form.
' Shared state lives in modData: the load handler reads LogFileInfo and the measurement data set
' from it. The save handler writes the edited text boxes back into LogFileInfo before calling
' Save_LogData. DataSaveFlag is cleared on load and set only after a save completes, and closing
' checks it to ask before unsaved data is discarded.
Option Strict On
Option Explicit On

Public Class FrmLogData
    ''' <summary>
    ''' データ保存済みかを示すフラグ
    ''' </summary>
    Private DataSaveFlag As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender">イベントの発生源</param>
    ''' <param name="e">イベント情報を格納しているオブジェクト</param>
    Private Sub FrmLogData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'データ保存済みフラグ初期化
        Me.DataSaveFlag = False
        'ログファイルの記録開始、終了日時を表示
        With modData.LogFileInfo
            ' The start and end times are display only, because the save handler never reads these
            ' two text boxes back.
            Me.TxtStartDateTime.Text = .LogFileData.StartDateTime.ToString(LOGFILE_DATETIME_FORMAT)
            Me.TxtEndDateTime.Text = .LogFileData.EndDateTime.ToString(LOGFILE_DATETIME_FORMAT)
            'ログファイルの測定場所を表示
            Me.TxtMeasureLocation.Text = .MeasureLocation
            'ログファイルの記録者を表示
            Me.TxtPerson.Text = .Person
            'ログファイルの備考を表示
            Me.TxtComment.Lines = If(.Comment, New String() {})
        End With
        'ログデータをデータグリッドビューに表示
        Dim dset As DataSet = modData.Get_MeasureData()
        ' Only the first table of the returned data set is shown, and Tables(0) requires
        ' Get_MeasureData to return at least one table.
        With Me.DgvMeasureData
            .DataSource = dset
            .DataMember = dset.Tables(0).TableName
        End With

    End Sub

    ''' <summary>
    ''' フォームクロージング
    ''' </summary>
    ''' <param name="sender">イベントの発生源</param>
    ''' <param name="e">イベント情報を格納しているオブジェクト</param>
    Private Sub FrmLogData_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'データ未記録の場合、メッセージボックスを表示
        If Me.DataSaveFlag = False Then
            ' Only a No answer cancels the close and keeps the form open. Every close path,
            ' including the return button, passes through this check.
            If (modDispMessage.DispMessage_Query_DataNotSave() = MsgBoxResult.No) Then
                e.Cancel = True
                Return
            End If
        End If

    End Sub

    ''' <summary>
    ''' ファイル保存ボタンクリック 
    ''' </summary>
    ''' <param name="sender">イベントの発生源</param>
    ''' <param name="e">イベント情報を格納しているオブジェクト</param>
    Private Sub BtnFileSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFileSave.Click

        'ファイル保存ダイアログボックス表示
        Dim sFileName As String
        With Me.DlgFileSave
            .InitialDirectory = DATA_SAVE_FOLDER
            .DefaultExt = DATA_FILE_EXT
            ' Pre-fills the name box with a wildcard pattern rather than a suggested file name.
            .FileName = "*.csv"
            .Filter = DATA_FILE_FILTER
            .CheckFileExists = False
            .OverwritePrompt = True
            ' Cancelling returns before LogFileInfo or DataSaveFlag is touched, so nothing is
            ' recorded as saved.
            If .ShowDialog() = DialogResult.Cancel Then
                Return
            End If
            ' The full path is kept for writing the file, while only its file-name part is stored
            ' in LogFileInfo.
            sFileName = .FileName
        End With

        'ファイル名を取得
        modData.LogFileInfo.FileName = System.IO.Path.GetFileName(sFileName)

        '測定場所を記憶
        modData.LogFileInfo.MeasureLocation = Me.TxtMeasureLocation.Text

        '記録者を記憶
        modData.LogFileInfo.Person = Me.TxtPerson.Text

        '備考を記憶
        ReDim modData.LogFileInfo.Comment(Me.TxtComment.Lines.Length)
        ' This assignment replaces the array the ReDim just created, so Comment ends up holding
        ' the text box's lines, one element per line.
        modData.LogFileInfo.Comment = Me.TxtComment.Lines

        'ログデータをファイルに保存
        modLogDataFile.Save_LogData(sFileName, modData.LogFileInfo, modData.MeasureData)

        'ログデータファイル保存完了メッセージボックスを表示
        modDispMessage.DispMessage_Finish_LogData_FileSave()

        '保存済み記録フラグセット
        Me.DataSaveFlag = True

    End Sub

    ''' <summary>
    ''' グラフ表示ボタンクリック 
    ''' </summary>
    ''' <param name="sender">イベントの発生源</param>
    ''' <param name="e">イベント情報を格納しているオブジェクト</param>
    Private Sub BtnDispGraph_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDispGraph.Click

        'グラフ表示フォームに呼び出し元のフォームを設定
        modData.GraphParentForm = UserDefine.enumFORM.FORM_MAIN

        'グラフ表示フォーム表示
        FrmDispGraph.ShowDialog()

        'グラフ表示フォーム破棄
        FrmDispGraph.Dispose()

    End Sub

    ''' <summary>
    ''' 戻るボタンクリック
    ''' </summary>
    ''' <param name="sender">イベントの発生源</param>
    ''' <param name="e">イベント情報を格納しているオブジェクト</param>
    Private Sub BtnReturn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnReturn.Click

        '自フォームのクローズ処理を実行
        Me.Close()

    End Sub

End Class
