' Lists the CSV log files in the data folder, shows the header details of the one selected, and
' lets the user delete it, open it in the graph form or print a one-page summary.
' Disp_DataFileList fills both FileList and the list box, so a list index is also an index into
' FileList. Selecting an entry loads the file through Get_LogData into the shared LogFileInfo,
' which the labels, the print routine and Print_Start all read. Printing runs through a preview
' dialog whose own print button is replaced so that a printer dialog opens first.
Imports System.Drawing.Printing
Imports System.IO

Public Class FrmFilemanage

    ''' <summary>
    ''' Holds full paths in the same order as the list box items, so LstDataFile.SelectedIndex
    ''' indexes it directly.
    ''' </summary>
    Private FileList() As String        'Logデータファイルリスト
    Private FileSelectFlag As Boolean   'True:ファイルが選択されている
    Private DataEditFlag As Boolean     'True:データファイルが編集された
    ''' <summary>
    ''' Declared WithEvents so that PrtToolBar_ButtonClick is attached whenever PrtPreView_Load
    ''' assigns it, which happens only when the preview toolbar is not a ToolStrip.
    ''' </summary>
    Private WithEvents PrtToolBar As ToolBar    'Mono のプレビューのツールバー

    ''' <summary>
    ''' フォームロード処理
    ''' フォーム初期化の為の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmFilemanage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataEditFlag = False

        'データファイルをすべて読み込む
        Disp_DataFileList()
    End Sub

    ''' <summary>
    ''' データファイル選択時の処理
    ''' ファイル内のログデータを読み込む
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LstDataFile_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LstDataFile.SelectedIndexChanged
        Dim Rtn As Integer
        Dim i As Integer

        ' SelectedIndex is -1 when nothing is selected, for example after the list is cleared, and
        ' indexing FileList with it would throw.
        If LstDataFile.SelectedIndex <> -1 Then
            '測定データの読込み
            Rtn = Get_LogData(FileList(LstDataFile.SelectedIndex))
        Else
            Exit Sub
        End If

        ' A -1 result from Get_LogData leaves the labels and the button states as they were.
        If Rtn = -1 Then
            Exit Sub
        End If

        '情報を表示する
        FileSelectFlag = True
        With LogFileInfo
            ' Stores only the name without the folder; Print_Start builds the print document name
            ' from it.
            .FileName = Path.GetFileName(FileList(LstDataFile.SelectedIndex))
            LblStartDateTime.Text = LogFileInfo.LogFileData.StartDateTime.ToString(LOGFILE_DATETIME_FORMAT)
            LblEndDateTime.Text = LogFileInfo.LogFileData.EndDateTime.ToString(LOGFILE_DATETIME_FORMAT)
            LblMeasureLocation.Text = LogFileInfo.MeasureLocation
            LblPerson.Text = LogFileInfo.Person
            LblComment.Text = ""
            ' Each element of Comment becomes one label line ending in CRLF; an empty array leaves
            ' the label blank.
            For i = 0 To .Comment.Length - 1
                LblComment.Text += .Comment(i) + vbCrLf
            Next
        End With
        FileSelectFlag = False

        'ファイル削除ボタンをEnable
        BtnFileDelete.Enabled = True
        ' Graph and print both read the data Get_LogData has just loaded, so they are enabled only
        ' after a successful load.
        BtnDispGraph.Enabled = True
        BtnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' ファイル削除ボタン押下処理
    ''' ファイル一覧から選択されているファイル削除
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnFileDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFileDelete.Click
        ' Nothing is deleted unless the user answers Yes to the query.
        If DispMessage_Query_DataFileDelete() = MsgBoxResult.Yes Then
            Try
                ' Uses the selected index, which is valid here because the delete button is
                ' enabled only after a selection.
                File.Delete(FileList(LstDataFile.SelectedIndex))

                Me.LblStartDateTime.Text = ""
                Me.LblEndDateTime.Text = ""
                Me.LblMeasureLocation.Text = ""
                Me.LblPerson.Text = ""
                Me.LblComment.Text = ""

                ' Rebuilding the list removes the deleted name and disables the three buttons
                ' again; if Delete throws, this step is skipped and the labels keep their old
                ' text.
                Disp_DataFileList()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' グラフ表示ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnDispGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispGraph.Click
        ' Sets the shared GraphParentForm and EditMeasureData before the graph form opens, so that
        ' form has them ready when shown.
        GraphParentForm = UserDefine.enumFORM.FORM_FILE_MANAGE
        EditMeasureData = MeasureData.Clone()
        My.Forms.FrmDispGraph.ShowDialog()
        ' Disposing the default instance makes the next My.Forms.FrmDispGraph access create a new
        ' form instead of reusing a closed one.
        My.Forms.FrmDispGraph.Dispose()
    End Sub

    ''' <summary>
    ''' 戻るボタン押下処理
    ''' 自分自身のフォームを閉じる
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnReturn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnReturn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' データファイルをすべて抽出し一覧を表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Disp_DataFileList()
        Dim DispFileName() As String
        Dim i As Integer

        'Dataフォルダ以下のCSVファイルをすべて取得
        FileList = Directory.GetFiles(DATA_SAVE_FOLDER, "*.csv")

        ' With no CSV files GetFiles returns an empty array, UBound gives -1, ReDim then yields an
        ' empty array and the loop body never runs.
        ReDim DispFileName(UBound(FileList))
        For i = 0 To UBound(FileList)
            DispFileName(i) = Path.GetFileName(FileList(i))
        Next

        '一覧の表示
        Me.LstDataFile.Items.Clear()
        ' Items keep the order of FileList, which keeps indices aligned with it.
        Me.LstDataFile.Items.AddRange(DispFileName)

        'ボタンをDisable
        BtnFileDelete.Enabled = False
        BtnDispGraph.Enabled = False
        ' No item is selected after the refill, so actions needing a loaded file are switched off
        ' until the next selection.
        BtnPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' ボタンのイネーブル状態に合わせてラベルをイネーブルに変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnFileDelete_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFileDelete.EnabledChanged
        'ファイル削除
        LblFileDeleteTitle.Enabled = BtnFileDelete.Enabled
    End Sub

    ''' <summary>
    ''' Keeps the caption label greyed out in step with its button.
    ''' </summary>
    Private Sub BtnDispGraph_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispGraph.EnabledChanged
        LblDispGraphTitle.Enabled = BtnDispGraph.Enabled
    End Sub

    Private Sub BtnPrint_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.EnabledChanged
        LblPrintTitle.Enabled = BtnPrint.Enabled
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Portrait is forced before each preview so every page uses the same layout.
        PrtFileDoc.DefaultPageSettings.Landscape = False
        PrtPreView.Document = PrtFileDoc
        PrtPreView.ShowDialog()
    End Sub

    ''' <summary>
    ''' 印刷処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PrtFileDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrtFileDoc.PrintPage
        ' y is the top of the current text line; each new line adds the font height to it.
        Dim i, CommentLeft, x, y As Integer
        Dim CommentRight As Single
        ' A 16-point font is created for each page and released at the end of the handler.
        Dim PrintFont As New Font("ＭＳ ゴシック", 16)
        Dim PrintString As String
        Dim Prefix As String
        Dim PrintCharString As String
        Dim TempString As String

        x = e.MarginBounds.X
        y = e.MarginBounds.Y

        'コメント欄の折り返し範囲を決める
        CommentRight = e.Graphics.MeasureString("備考　　　　　　：１２３４５６７８９０１２３４５６７８９０１２３", PrintFont).Width

        '測定場所
        PrintString = PRINT_TITLE_MEASURE_LOCATION + LogFileInfo.MeasureLocation
        e.Graphics.DrawString(PrintString, PrintFont, Brushes.Black, x, y)
        ' Only the first line needs an explicit advance here; the comment branch advances y before
        ' it draws each line.
        y = CType(y + PrintFont.GetHeight(e.Graphics), Integer)

        '記録者
        PrintString = PRINT_TITLE_PERSON + LogFileInfo.Person
        e.Graphics.DrawString(PrintString, PrintFont, Brushes.Black, x, y)

        ' With no comment lines the title is still printed, on a line of its own with no text
        ' after it.
        If LogFileInfo.Comment.Length = 0 Then
            y = CType(y + PrintFont.GetHeight(e.Graphics), Integer)
            PrintString = PRINT_TITLE_COMMENT
            e.Graphics.DrawString(PrintString, PrintFont, Brushes.Black, x, y)
        Else
            For i = 0 To LogFileInfo.Comment.Length - 1

                y = CType(y + PrintFont.GetHeight(e.Graphics), Integer)

                '最初の行は「備考」つける。２行目以降はつけない
                If i = 0 Then
                    Prefix = PRINT_TITLE_COMMENT
                Else
                    ' Seven full-width spaces indent later lines under the text of the first
                    ' comment line.
                    Prefix = "　　　　　　　"
                End If

                PrintCharString = ""
                CommentLeft = 0
                TempString = LogFileInfo.Comment(i)
                ' CRLF and lone CR are both turned into LF, so the loop below checks for one
                ' line-break character only.
                TempString = TempString.Replace(vbCrLf, vbLf)
                TempString = TempString.Replace(vbCr, vbLf)

                ' 1改行分のテキストの描画
                Do
                    ' Drawing ends when the index runs past the text or reaches a line feed.
                    If CommentLeft >= TempString.Length OrElse CStr(TempString.Chars(CommentLeft)) = vbLf Then
                        ' 改行記号か、最後まで行ったら、描画してループを抜ける
                        e.Graphics.DrawString(Prefix + PrintCharString, PrintFont, Brushes.Black, x, y)
                        Exit Do
                    End If
                    ' 1文字ずつ描画する文字列変数に追加していく
                    PrintCharString = PrintCharString + CStr(TempString.Chars(CommentLeft))
                    ' Characters are added one at a time and the line is measured again after
                    ' each, so the wrap falls on the first character that would cross
                    ' CommentRight.
                    CommentLeft += 1
                    ' 文字列の描画幅を算出して、右余白からあふれるかチェック
                    If e.Graphics.MeasureString(Prefix + PrintCharString, PrintFont).Width > CommentRight Then
                        ' 右端からあふれるので、1文字戻す
                        CommentLeft -= 1
                        ' 1文字戻した分をと描画する文字列から除去
                        PrintCharString = PrintCharString.Substring(0, PrintCharString.Length - 1)
                        ' 文字列を描画
                        e.Graphics.DrawString(Prefix + PrintCharString, PrintFont, Brushes.Black, x, y)
                        ' 描画する文字列変数をクリア
                        PrintCharString = ""
                        ' After a wrap the remaining text continues under the indent, not under
                        ' the title.
                        Prefix = "　　　　　　　" 'Prefixは最初の行だけ「備考」が入っているため削除
                        ' Moves down one line for the text that is left; the loop then resumes at
                        ' the character that did not fit.
                        y = CType(y + PrintFont.GetHeight(e.Graphics), Integer)
                    End If
                Loop
            Next

        End If

        '記録開始日時
        y = CType(y + PrintFont.GetHeight(e.Graphics), Integer)
        ' Dates use the same LOGFILE_DATETIME_FORMAT as the labels, so screen and paper match.
        PrintString = PRINT_TITLE_START_DATETIME + LogFileInfo.LogFileData.StartDateTime.ToString(LOGFILE_DATETIME_FORMAT)
        e.Graphics.DrawString(PrintString, PrintFont, Brushes.Black, x, y)

        '記録終了日時
        y = CType(y + PrintFont.GetHeight(e.Graphics), Integer)
        PrintString = PRINT_TITLE_END_DATETIME + LogFileInfo.LogFileData.EndDateTime.ToString(LOGFILE_DATETIME_FORMAT)
        e.Graphics.DrawString(PrintString, PrintFont, Brushes.Black, x, y)

        '記録間隔
        y = CType(y + PrintFont.GetHeight(e.Graphics), Integer)
        PrintString = PRINT_TITLE_LOG_INTERVAL + LogFileInfo.LogFileData.LogInterval.ToString + "秒"
        e.Graphics.DrawString(PrintString, PrintFont, Brushes.Black, x, y)

        ' The summary is always one page; text below the margin is not carried onto another page.
        e.HasMorePages = False
        PrintFont.Dispose()
    End Sub

    Private Sub PrtPreView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrtPreView.Load
        Dim MyToolStrip As ToolStrip
        Dim MyImage As System.Drawing.Image
        Dim MyNewButton As New ToolStripButton

        'プレビューウィンドのトップメニューから[印刷]ボタンを削除し
        ' プリンタを選択する機能のあるボタンを追加
        MyToolStrip = TryCast(Me.PrtPreView.Controls(1), ToolStrip)
        ' On the Windows Forms dialog Controls(1) is a ToolStrip; when it is not, the button bar
        ' is a ToolBar at Controls(0), and its first button is routed through
        ' PrtToolBar_ButtonClick instead.
        If MyToolStrip Is Nothing Then 'ツールバーが ToolStrip でない場合（Mono）はその印刷ボタンにつなぐ
            PrtToolBar = TryCast(Me.PrtPreView.Controls(0), ToolBar)
            Exit Sub
        End If
        ' Reuses the icon of the built-in print button so the replacement looks the same.
        MyImage = MyToolStrip.Items(0).Image
        With MyNewButton
            .DisplayStyle = ToolStripItemDisplayStyle.Image
            .Image = MyImage
            .ImageTransparentColor = Color.Magenta
            .Name = "ToolStripButton1"
            .Size = New Size(23, 22)
            .Text = "プリンタ選択"
        End With
        ' The built-in button would print with no printer choice; putting the new button at index
        ' 0 keeps it in the same place.
        MyToolStrip.Items.RemoveAt(0)
        MyToolStrip.Items.Insert(0, MyNewButton)
        AddHandler MyNewButton.Click, AddressOf Print_Start

    End Sub

    Private Sub PrtToolBar_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) Handles PrtToolBar.ButtonClick
        ' Only the first toolbar button is redirected; the other buttons keep their built-in
        ' behavior.
        If e.Button Is PrtToolBar.Buttons(0) Then Print_Start(sender, e)
    End Sub

    Private Sub Print_Start(ByVal sender As Object, ByVal e As EventArgs)
        PrtDlg.Document = PrtFileDoc
        ' Printing happens only when the user confirms the printer dialog; Cancel leaves the
        ' preview open with nothing printed.
        If PrtDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            '印刷時に表示する名前のデフォルトを設定
            PrtFileDoc.DocumentName = System.IO.Path.GetFileNameWithoutExtension(LogFileInfo.FileName) + "のファイル情報"
            PrtFileDoc.PrintController = New StandardPrintController 'Mono ではプレビュー用が残るのでプリンタ用に戻す（StatusDialog 付きにすると次のプレビューが印刷になる）
            PrtFileDoc.Print()
        End If
    End Sub
End Class
