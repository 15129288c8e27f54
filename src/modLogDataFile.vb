' Saves and loads one measurement log as Shift-JIS comma-separated text that begins with APP_NAME
' as a signature line. Save_LogData writes "title,value" header rows, the logging settings, a
' column-title row, and then one six-field row per sample. Get_LogData reads that same layout back
' into the shared LogFileInfo and MeasureData, choosing each row's handling by its first field.
' Both sides must agree on the titles, the row texts, the date formats and the six-field data row.
Option Explicit On

Module modLogDataFile
    ''' <summary>
    ''' The second argument False to OpenTextFileWriter overwrites any existing file; the caller's
    ''' LogData must hold at least LogFileInfo.LogFileData.LogDataCount elements.
    ''' </summary>
    Public Sub Save_LogData(ByVal FileName As String, ByRef LogFileInfo As modUserType.LogFileInfo_t, ByRef LogData() As modUserType.MeasureData_t)
        Dim streamWriter As System.IO.StreamWriter

        'ファイル名取り出し
        Dim saveFileName As String
        ' Only the bare file name is recorded, without its folder; the loader skips this row on
        ' reading.
        saveFileName = System.IO.Path.GetFileName(FileName)

        'ファイルオープン
        streamWriter = My.Computer.FileSystem.OpenTextFileWriter(FileName, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        'ファイル名 記録
        streamWriter.WriteLine(APP_NAME)
        streamWriter.WriteLine(TITLE_SAVE_FILE_NAME & "," & saveFileName)
        streamWriter.WriteLine(TITLE_MEASURE_LOCATION & "," & LogFileInfo.MeasureLocation)
        streamWriter.WriteLine(TITLE_PERSON & "," & LogFileInfo.Person)

        'コメント 記録
        streamWriter.Write(TITLE_COMMENT)
        Dim idx As Integer
        ' Every comment element goes on one row, each with a leading comma, so {"a","b"} becomes
        ' "title,a,b"; a comma inside an element would come back as two elements after loading.
        For idx = 1 To LogFileInfo.Comment.Length
            streamWriter.Write("," & LogFileInfo.Comment(idx - 1))
        Next
        ' Write adds no line end, so the comment row has to be ended by hand here.
        streamWriter.Write(vbCrLf)

        'YDデータ収集情報 記録
        streamWriter.WriteLine(TITLE_START_DATETIME & "," & LogFileInfo.LogFileData.StartDateTime.ToString(LOGFILE_DATETIME_FORMAT))
        streamWriter.WriteLine(TITLE_END_DATETIME & "," & LogFileInfo.LogFileData.EndDateTime.ToString(LOGFILE_DATETIME_FORMAT))
        streamWriter.WriteLine(TITLE_LOG_INTERVAL & "," & LogFileInfo.LogFileData.LogInterval.ToString)
        ' This count sizes MeasureData on load and also limits the data loop below.
        streamWriter.WriteLine(TITLE_LOG_DATA_COUNT & "," & CStr(LogFileInfo.LogFileData.LogDataCount))

        ' Manual mode still writes the five setting rows, with empty values; the loader skips
        ' empty values and keeps what it already held.
        If LogFileInfo.LogFileData.LoggingTimerFlag = False Then
            '「手動ロギング」
            streamWriter.WriteLine(TITLE_SET_LOG_MODE & ",手動ロギング")
            streamWriter.WriteLine(TITLE_SET_DATE_ENABLE & ",")
            streamWriter.WriteLine(TITLE_SET_START_DATETIME & ",")
            streamWriter.WriteLine(TITLE_SET_LOG_END_SELECT & ",")
            streamWriter.WriteLine(TITLE_SET_END_DATETIME & ",")
            streamWriter.WriteLine(TITLE_SET_END_TIME & ",")
        Else
            '「タイマー自動ロギング」
            streamWriter.WriteLine(TITLE_SET_LOG_MODE & ",タイマー自動ロギング")

            If LogFileInfo.LogFileData.Logging_DateEnable = True Then
                streamWriter.WriteLine(TITLE_SET_DATE_ENABLE & ",有効")
            Else
                streamWriter.WriteLine(TITLE_SET_DATE_ENABLE & ",無効")
            End If
            ' These dates use LOGDATA_DATETIME_FORMAT because the loader reads them back with
            ' ParseExact in that format.
            streamWriter.WriteLine(TITLE_SET_START_DATETIME & "," & LogFileInfo.LogFileData.LoggingStartDateTime.ToString(LOGDATA_DATETIME_FORMAT))

            ' 0 means end by date and time, and any other value means end by duration; the loader
            ' maps the text back to 0 or 1 only.
            If LogFileInfo.LogFileData.LoggingEndSelect = 0 Then
                streamWriter.WriteLine(TITLE_SET_LOG_END_SELECT & ",終了日時")
            Else
                streamWriter.WriteLine(TITLE_SET_LOG_END_SELECT & ",終了時間")
            End If
            streamWriter.WriteLine(TITLE_SET_END_DATETIME & "," & LogFileInfo.LogFileData.LoggingEndDateTime.ToString(LOGDATA_DATETIME_FORMAT))
            ' Written with a minutes suffix, for example 30 becomes "30分"; the loader strips the
            ' non-digits to get 30 back.
            streamWriter.WriteLine(TITLE_SET_END_TIME & "," & LogFileInfo.LogFileData.LoggingTime.ToString & "分")
        End If

        ' A LogLedMode outside 0 to 2 writes no LED row, and the loader then leaves that field
        ' unchanged.
        Select Case LogFileInfo.LogFileData.LogLedMode
            Case 0
                streamWriter.WriteLine(TITLE_SET_LED & ",消灯")
            Case 1
                streamWriter.WriteLine(TITLE_SET_LED & ",点灯")
            Case 2
                streamWriter.WriteLine(TITLE_SET_LED & ",10秒自動消灯")
        End Select

        '------------------------------------
        '               データ保存
        '------------------------------------
        '情報行フォーマット
        streamWriter.WriteLine(TITLE_LOG_DATA_ITEM)

        Dim idx1 As Integer
        ' The first field is a 1-based sequence number, while LogData is read at idx1 - 1; a count
        ' of 0 writes no data rows.
        For idx1 = 1 To LogFileInfo.LogFileData.LogDataCount
            ' The loader recognises data rows only by their six fields, so adding a column means
            ' changing both methods.
            streamWriter.WriteLine("{0},{1},{2},{3},{4},{5}",
                                   idx1.ToString, LogData(idx1 - 1).MeasureDateTime.ToString(LOGDATA_DATETIME_FORMAT),
                                   LogData(idx1 - 1).Velo.ToString(VELO_FORMAT),
                                   LogData(idx1 - 1).Temp.ToString(TEMP_FORMAT),
                                   LogData(idx1 - 1).Humi.ToString(HUMI_FORMAT),
                                   LogData(idx1 - 1).PowerFail.ToString)
        Next

        'ファイルフラッシュ、クローズ
        streamWriter.Flush()
        streamWriter.Close()

    End Sub

    '--------------------------------------------------------------------------------------------------
    '   戻り値：   -1  読込ファイル形式エラー
    '--------------------------------------------------------------------------------------------------
    Public Function Get_LogData(ByVal FileName As String) As Integer
        ' A fixed ja-JP culture keeps parsing of the start and end header dates independent of the
        ' machine's settings.
        Dim cul As New System.Globalization.CultureInfo("ja-JP")

        '---------- データ記録データ読込み設定処理 Start
        Dim strData() As String, strRow() As String
        Dim RowIdx As Integer, CommaIdx As Integer, DataCount As Integer

        Try
            ' DataCount stays -1 until the count row is read, so a data row that comes before it
            ' indexes -1, throws, and makes the result -1.
            DataCount = -1

            'ファイルの内容を取得
            strData = System.IO.File.ReadAllLines(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))

            '「"」があればｶﾝﾏとして処理されてしまうため削除
            strData(0) = strData(0).Replace("""", "")
            ' An empty file fails here on index 0 and a missing file fails on ReadAllLines; both
            ' are caught below and give -1.
            If strData(0) = APP_NAME Then

                'データの行数分loopして各パラメータ設定
                For RowIdx = 1 To UBound(strData)
                    '「"」があればｶﾝﾏとして処理されてしまうため削除
                    strData(RowIdx) = strData(RowIdx).Replace("""", "")

                    '行をカンマ区切りで分割
                    strRow = strData(RowIdx).Split(","c)

                    ' Header rows can appear in any order; the only ordering rule is that the
                    ' count row comes before the data rows.
                    Select Case strRow(0)
                        Case TITLE_SAVE_FILE_NAME
                            Continue For

                        Case TITLE_MEASURE_LOCATION
                            ' The whole rest of the row, so a comma in the text is kept.
                            LogFileInfo.MeasureLocation = strData(RowIdx).Substring(strRow(0).Length + 1)

                        Case TITLE_PERSON
                            LogFileInfo.Person = strData(RowIdx).Substring(strRow(0).Length + 1)

                        Case TITLE_COMMENT
                            ' Sizes the array to one element per field after the title, for
                            ' example "title,a,b" gives Comment(0)="a" and Comment(1)="b".
                            ReDim LogFileInfo.Comment(strRow.Length - 2)
                            For CommaIdx = 1 To strRow.Length - 1
                                LogFileInfo.Comment(CommaIdx - 1) = strRow(CommaIdx)
                            Next CommaIdx

                        Case TITLE_START_DATETIME
                            LogFileInfo.LogFileData.StartDateTime = DateTime.Parse(strRow(1), cul,
                                                                                   System.Globalization.DateTimeStyles.AssumeLocal)
                            ' The graph start is the start time cut to the whole hour, for example
                            ' 10:37:15 becomes 10:00:00.
                            LogFileInfo.LogFileData.GraphStartDateTime =
                                New DateTime(LogFileInfo.LogFileData.StartDateTime.Year, LogFileInfo.LogFileData.StartDateTime.Month,
                                             LogFileInfo.LogFileData.StartDateTime.Day, LogFileInfo.LogFileData.StartDateTime.Hour, 0, 0)

                        Case TITLE_END_DATETIME
                            LogFileInfo.LogFileData.EndDateTime = DateTime.Parse(strRow(1), cul,
                                                                                 System.Globalization.DateTimeStyles.AssumeLocal)
                        Case TITLE_LOG_INTERVAL
                            LogFileInfo.LogFileData.LogInterval = CInt(strRow(1))

                        Case TITLE_LOG_DATA_COUNT
                            ' MeasureData is sized from this count; if more data rows follow than
                            ' the count allows, the index overflows and the result is -1.
                            LogFileInfo.LogFileData.LogDataCount = CLng(strRow(1))
                            DataCount = 0
                            ReDim MeasureData(LogFileInfo.LogFileData.LogDataCount - 1)

                        Case TITLE_SET_LOG_MODE
                            ' Any text other than the exact manual-mode text selects timer
                            ' logging.
                            If strRow(1) = "手動ロギング" Then
                                LogFileInfo.LogFileData.LoggingTimerFlag = False
                            Else
                                LogFileInfo.LogFileData.LoggingTimerFlag = True
                            End If

                        Case TITLE_SET_DATE_ENABLE
                            If strRow(1) = "有効" Then
                                LogFileInfo.LogFileData.Logging_DateEnable = True
                            Else
                                LogFileInfo.LogFileData.Logging_DateEnable = False
                            End If

                        Case TITLE_SET_START_DATETIME
                            ' An empty value, as written in manual mode, keeps the previously held
                            ' date.
                            If strRow(1) = "" Then
                                Continue For
                            Else
                                LogFileInfo.LogFileData.LoggingStartDateTime = DateTime.ParseExact(strRow(1), LOGDATA_DATETIME_FORMAT, Nothing)
                            End If

                        Case TITLE_SET_LOG_END_SELECT
                            If strRow(1) = "終了日時" Then
                                LogFileInfo.LogFileData.LoggingEndSelect = 0
                            Else
                                LogFileInfo.LogFileData.LoggingEndSelect = 1
                            End If

                        Case TITLE_SET_END_DATETIME
                            If strRow(1) = "" Then
                                Continue For
                            Else
                                LogFileInfo.LogFileData.LoggingEndDateTime = DateTime.ParseExact(strRow(1), LOGDATA_DATETIME_FORMAT, Nothing)
                            End If

                        Case TITLE_SET_END_TIME
                            If strRow(1) = "" Then
                                Continue For
                            Else
                                ' Removes every non-digit, so "30分" becomes 30; if no digits
                                ' remain, CInt fails and the result is -1.
                                LogFileInfo.LogFileData.LoggingTime = CInt(System.Text.RegularExpressions.Regex.Replace(strRow(1), "[^0-9]", ""))
                            End If

                        Case TITLE_SET_LED
                            ' Unknown LED text leaves LogLedMode as it was.
                            Select Case strRow(1)
                                Case "消灯"
                                    LogFileInfo.LogFileData.LogLedMode = 0
                                Case "点灯"
                                    LogFileInfo.LogFileData.LogLedMode = 1
                                Case "10秒自動消灯"
                                    LogFileInfo.LogFileData.LogLedMode = 2
                            End Select

                        Case Else
                            ' Rows with any field count other than six are ignored; the six-field
                            ' row whose first field is "No." is the column-title row and is
                            ' skipped.
                            If strRow.Length = 6 Then
                                If strRow(0) <> "No." Then
                                    ' This parse uses the current culture, unlike the header
                                    ' dates, which use ja-JP.
                                    MeasureData(DataCount).MeasureDateTime = DateTime.Parse(strRow(1))
                                    MeasureData(DataCount).Velo = CSng(strRow(2))
                                    MeasureData(DataCount).Temp = CSng(strRow(3))
                                    MeasureData(DataCount).Humi = CSng(strRow(4))
                                    MeasureData(DataCount).PowerFail = CInt(strRow(5))
                                    DataCount = DataCount + 1      'loop内位置入れる
                                End If
                            End If
                    End Select

                Next RowIdx
            Else
                ' A wrong signature clears the descriptive fields and reports -1 without reading
                ' any further rows.
                LogFileInfo.MeasureLocation = ""
                LogFileInfo.Person = ""
                ReDim LogFileInfo.Comment(1)
                LogFileInfo.Comment(0) = ""
                Get_LogData = -1
            End If

            '---------- データ記録データ読込み設定処理 End

        Catch ex As Exception
            ' On success the function returns the default 0; on failure, fields assigned before
            ' the error keep their new values.
            Get_LogData = -1
        End Try
    End Function



End Module
