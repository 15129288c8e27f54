<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDetail
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GrpDetail = New System.Windows.Forms.GroupBox()
        Me.LblVersionTitle = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblLogFileCountTitle = New System.Windows.Forms.Label()
        Me.LblLogFileCount = New System.Windows.Forms.Label()
        Me.LblLogIntervalTitle = New System.Windows.Forms.Label()
        Me.LblLogInterval = New System.Windows.Forms.Label()
        Me.LblLogIntervalUnit = New System.Windows.Forms.Label()
        Me.LblLogModeTitle = New System.Windows.Forms.Label()
        Me.LblLogMode = New System.Windows.Forms.Label()
        Me.LblDateEnableTitle = New System.Windows.Forms.Label()
        Me.LblDateEnable = New System.Windows.Forms.Label()
        Me.LblStartDateTimeTitle = New System.Windows.Forms.Label()
        Me.LblStartDateTime = New System.Windows.Forms.Label()
        Me.LblLogEndSelectTitle = New System.Windows.Forms.Label()
        Me.LblLogEndSelect = New System.Windows.Forms.Label()
        Me.LblEndDateTimeTitle = New System.Windows.Forms.Label()
        Me.LblEndDateTime = New System.Windows.Forms.Label()
        Me.LblLoggingTimeTitle = New System.Windows.Forms.Label()
        Me.LblLoggingTime = New System.Windows.Forms.Label()
        Me.LblLoggingTimeUnit = New System.Windows.Forms.Label()
        Me.LblLedTitle = New System.Windows.Forms.Label()
        Me.LblLed = New System.Windows.Forms.Label()
        Me.LblClockTitle = New System.Windows.Forms.Label()
        Me.LblClock = New System.Windows.Forms.Label()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.LblReturnTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GrpDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpDetail
        '
        Me.GrpDetail.Controls.Add(Me.LblVersionTitle)
        Me.GrpDetail.Controls.Add(Me.LblVersion)
        Me.GrpDetail.Controls.Add(Me.LblLogFileCountTitle)
        Me.GrpDetail.Controls.Add(Me.LblLogFileCount)
        Me.GrpDetail.Controls.Add(Me.LblLogIntervalTitle)
        Me.GrpDetail.Controls.Add(Me.LblLogInterval)
        Me.GrpDetail.Controls.Add(Me.LblLogIntervalUnit)
        Me.GrpDetail.Controls.Add(Me.LblLogModeTitle)
        Me.GrpDetail.Controls.Add(Me.LblLogMode)
        Me.GrpDetail.Controls.Add(Me.LblDateEnableTitle)
        Me.GrpDetail.Controls.Add(Me.LblDateEnable)
        Me.GrpDetail.Controls.Add(Me.LblStartDateTimeTitle)
        Me.GrpDetail.Controls.Add(Me.LblStartDateTime)
        Me.GrpDetail.Controls.Add(Me.LblLogEndSelectTitle)
        Me.GrpDetail.Controls.Add(Me.LblLogEndSelect)
        Me.GrpDetail.Controls.Add(Me.LblEndDateTimeTitle)
        Me.GrpDetail.Controls.Add(Me.LblEndDateTime)
        Me.GrpDetail.Controls.Add(Me.LblLoggingTimeTitle)
        Me.GrpDetail.Controls.Add(Me.LblLoggingTime)
        Me.GrpDetail.Controls.Add(Me.LblLoggingTimeUnit)
        Me.GrpDetail.Controls.Add(Me.LblLedTitle)
        Me.GrpDetail.Controls.Add(Me.LblLed)
        Me.GrpDetail.Controls.Add(Me.LblClockTitle)
        Me.GrpDetail.Controls.Add(Me.LblClock)
        Me.GrpDetail.Location = New System.Drawing.Point(12, 12)
        Me.GrpDetail.Name = "GrpDetail"
        Me.GrpDetail.Size = New System.Drawing.Size(282, 312)
        Me.GrpDetail.TabIndex = 0
        Me.GrpDetail.TabStop = False
        Me.GrpDetail.Text = "詳細情報"
        '
        'LblVersionTitle
        '
        Me.LblVersionTitle.AutoSize = True
        Me.LblVersionTitle.Location = New System.Drawing.Point(10, 24)
        Me.LblVersionTitle.Name = "LblVersionTitle"
        Me.LblVersionTitle.Size = New System.Drawing.Size(60, 12)
        Me.LblVersionTitle.TabIndex = 0
        Me.LblVersionTitle.Text = "バージョン"
        '
        'LblVersion
        '
        Me.LblVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblVersion.Location = New System.Drawing.Point(116, 20)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(60, 20)
        Me.LblVersion.TabIndex = 1
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblVersion, "本体のバージョンを表示します")
        '
        'LblLogFileCountTitle
        '
        Me.LblLogFileCountTitle.AutoSize = True
        Me.LblLogFileCountTitle.Location = New System.Drawing.Point(10, 50)
        Me.LblLogFileCountTitle.Name = "LblLogFileCountTitle"
        Me.LblLogFileCountTitle.Size = New System.Drawing.Size(84, 12)
        Me.LblLogFileCountTitle.TabIndex = 2
        Me.LblLogFileCountTitle.Text = "ログファイル数"
        '
        'LblLogFileCount
        '
        Me.LblLogFileCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLogFileCount.Location = New System.Drawing.Point(116, 46)
        Me.LblLogFileCount.Name = "LblLogFileCount"
        Me.LblLogFileCount.Size = New System.Drawing.Size(60, 20)
        Me.LblLogFileCount.TabIndex = 3
        Me.LblLogFileCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LblLogFileCount, "本体のログファイル数を表示します")
        '
        'LblLogIntervalTitle
        '
        Me.LblLogIntervalTitle.AutoSize = True
        Me.LblLogIntervalTitle.Location = New System.Drawing.Point(10, 76)
        Me.LblLogIntervalTitle.Name = "LblLogIntervalTitle"
        Me.LblLogIntervalTitle.Size = New System.Drawing.Size(72, 12)
        Me.LblLogIntervalTitle.TabIndex = 4
        Me.LblLogIntervalTitle.Text = "ロギング間隔"
        '
        'LblLogInterval
        '
        Me.LblLogInterval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLogInterval.Location = New System.Drawing.Point(116, 72)
        Me.LblLogInterval.Name = "LblLogInterval"
        Me.LblLogInterval.Size = New System.Drawing.Size(60, 20)
        Me.LblLogInterval.TabIndex = 5
        Me.LblLogInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LblLogInterval, "本体に設定されているロギング間隔を表示します")
        '
        'LblLogIntervalUnit
        '
        Me.LblLogIntervalUnit.AutoSize = True
        Me.LblLogIntervalUnit.Location = New System.Drawing.Point(180, 76)
        Me.LblLogIntervalUnit.Name = "LblLogIntervalUnit"
        Me.LblLogIntervalUnit.Size = New System.Drawing.Size(17, 12)
        Me.LblLogIntervalUnit.TabIndex = 6
        Me.LblLogIntervalUnit.Text = "秒"
        '
        'LblLogModeTitle
        '
        Me.LblLogModeTitle.AutoSize = True
        Me.LblLogModeTitle.Location = New System.Drawing.Point(10, 102)
        Me.LblLogModeTitle.Name = "LblLogModeTitle"
        Me.LblLogModeTitle.Size = New System.Drawing.Size(84, 12)
        Me.LblLogModeTitle.TabIndex = 7
        Me.LblLogModeTitle.Text = "ロギングモード"
        '
        'LblLogMode
        '
        Me.LblLogMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLogMode.Location = New System.Drawing.Point(116, 98)
        Me.LblLogMode.Name = "LblLogMode"
        Me.LblLogMode.Size = New System.Drawing.Size(150, 20)
        Me.LblLogMode.TabIndex = 8
        Me.LblLogMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblLogMode, "本体に設定されているロギングモードを表示します")
        '
        'LblDateEnableTitle
        '
        Me.LblDateEnableTitle.AutoSize = True
        Me.LblDateEnableTitle.Location = New System.Drawing.Point(10, 128)
        Me.LblDateEnableTitle.Name = "LblDateEnableTitle"
        Me.LblDateEnableTitle.Size = New System.Drawing.Size(48, 12)
        Me.LblDateEnableTitle.TabIndex = 9
        Me.LblDateEnableTitle.Text = "日付設定"
        '
        'LblDateEnable
        '
        Me.LblDateEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDateEnable.Location = New System.Drawing.Point(116, 124)
        Me.LblDateEnable.Name = "LblDateEnable"
        Me.LblDateEnable.Size = New System.Drawing.Size(60, 20)
        Me.LblDateEnable.TabIndex = 10
        Me.LblDateEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblDateEnable, "本体に設定されている日付設定を表示します")
        '
        'LblStartDateTimeTitle
        '
        Me.LblStartDateTimeTitle.AutoSize = True
        Me.LblStartDateTimeTitle.Location = New System.Drawing.Point(10, 154)
        Me.LblStartDateTimeTitle.Name = "LblStartDateTimeTitle"
        Me.LblStartDateTimeTitle.Size = New System.Drawing.Size(48, 12)
        Me.LblStartDateTimeTitle.TabIndex = 11
        Me.LblStartDateTimeTitle.Text = "開始日時"
        '
        'LblStartDateTime
        '
        Me.LblStartDateTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblStartDateTime.Location = New System.Drawing.Point(116, 150)
        Me.LblStartDateTime.Name = "LblStartDateTime"
        Me.LblStartDateTime.Size = New System.Drawing.Size(150, 20)
        Me.LblStartDateTime.TabIndex = 12
        Me.LblStartDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblStartDateTime, "本体に設定されているロギング開始日時を表示します")
        '
        'LblLogEndSelectTitle
        '
        Me.LblLogEndSelectTitle.AutoSize = True
        Me.LblLogEndSelectTitle.Location = New System.Drawing.Point(10, 180)
        Me.LblLogEndSelectTitle.Name = "LblLogEndSelectTitle"
        Me.LblLogEndSelectTitle.Size = New System.Drawing.Size(96, 12)
        Me.LblLogEndSelectTitle.TabIndex = 13
        Me.LblLogEndSelectTitle.Text = "ロギング終了条件"
        '
        'LblLogEndSelect
        '
        Me.LblLogEndSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLogEndSelect.Location = New System.Drawing.Point(116, 176)
        Me.LblLogEndSelect.Name = "LblLogEndSelect"
        Me.LblLogEndSelect.Size = New System.Drawing.Size(150, 20)
        Me.LblLogEndSelect.TabIndex = 14
        Me.LblLogEndSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblLogEndSelect, "本体に設定されているロギング終了条件を表示します")
        '
        'LblEndDateTimeTitle
        '
        Me.LblEndDateTimeTitle.AutoSize = True
        Me.LblEndDateTimeTitle.Location = New System.Drawing.Point(10, 206)
        Me.LblEndDateTimeTitle.Name = "LblEndDateTimeTitle"
        Me.LblEndDateTimeTitle.Size = New System.Drawing.Size(48, 12)
        Me.LblEndDateTimeTitle.TabIndex = 15
        Me.LblEndDateTimeTitle.Text = "終了日時"
        '
        'LblEndDateTime
        '
        Me.LblEndDateTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblEndDateTime.Location = New System.Drawing.Point(116, 202)
        Me.LblEndDateTime.Name = "LblEndDateTime"
        Me.LblEndDateTime.Size = New System.Drawing.Size(150, 20)
        Me.LblEndDateTime.TabIndex = 16
        Me.LblEndDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblEndDateTime, "本体に設定されているロギング終了日時を表示します")
        '
        'LblLoggingTimeTitle
        '
        Me.LblLoggingTimeTitle.AutoSize = True
        Me.LblLoggingTimeTitle.Location = New System.Drawing.Point(10, 232)
        Me.LblLoggingTimeTitle.Name = "LblLoggingTimeTitle"
        Me.LblLoggingTimeTitle.Size = New System.Drawing.Size(48, 12)
        Me.LblLoggingTimeTitle.TabIndex = 17
        Me.LblLoggingTimeTitle.Text = "終了時間"
        '
        'LblLoggingTime
        '
        Me.LblLoggingTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLoggingTime.Location = New System.Drawing.Point(116, 228)
        Me.LblLoggingTime.Name = "LblLoggingTime"
        Me.LblLoggingTime.Size = New System.Drawing.Size(60, 20)
        Me.LblLoggingTime.TabIndex = 18
        Me.LblLoggingTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LblLoggingTime, "本体に設定されているロギング時間を表示します")
        '
        'LblLoggingTimeUnit
        '
        Me.LblLoggingTimeUnit.AutoSize = True
        Me.LblLoggingTimeUnit.Location = New System.Drawing.Point(180, 232)
        Me.LblLoggingTimeUnit.Name = "LblLoggingTimeUnit"
        Me.LblLoggingTimeUnit.Size = New System.Drawing.Size(17, 12)
        Me.LblLoggingTimeUnit.TabIndex = 19
        Me.LblLoggingTimeUnit.Text = "分"
        '
        'LblLedTitle
        '
        Me.LblLedTitle.AutoSize = True
        Me.LblLedTitle.Location = New System.Drawing.Point(10, 258)
        Me.LblLedTitle.Name = "LblLedTitle"
        Me.LblLedTitle.Size = New System.Drawing.Size(96, 12)
        Me.LblLedTitle.TabIndex = 20
        Me.LblLedTitle.Text = "ロギング時LED"
        '
        'LblLed
        '
        Me.LblLed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLed.Location = New System.Drawing.Point(116, 254)
        Me.LblLed.Name = "LblLed"
        Me.LblLed.Size = New System.Drawing.Size(150, 20)
        Me.LblLed.TabIndex = 21
        Me.LblLed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblLed, "本体に設定されているロギング時LEDを表示します")
        '
        'LblClockTitle
        '
        Me.LblClockTitle.AutoSize = True
        Me.LblClockTitle.Location = New System.Drawing.Point(10, 284)
        Me.LblClockTitle.Name = "LblClockTitle"
        Me.LblClockTitle.Size = New System.Drawing.Size(24, 12)
        Me.LblClockTitle.TabIndex = 22
        Me.LblClockTitle.Text = "時刻"
        '
        'LblClock
        '
        Me.LblClock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblClock.Location = New System.Drawing.Point(116, 280)
        Me.LblClock.Name = "LblClock"
        Me.LblClock.Size = New System.Drawing.Size(150, 20)
        Me.LblClock.TabIndex = 23
        Me.LblClock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblClock, "本体時刻を表示します")
        '
        'BtnReturn
        '
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnReturn.Image = My.Resources.Resources.imgBack
        Me.BtnReturn.Location = New System.Drawing.Point(308, 20)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(48, 43)
        Me.BtnReturn.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.BtnReturn, "メイン画面に戻ります")
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'LblReturnTitle
        '
        Me.LblReturnTitle.Location = New System.Drawing.Point(307, 66)
        Me.LblReturnTitle.Name = "LblReturnTitle"
        Me.LblReturnTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblReturnTitle.TabIndex = 2
        Me.LblReturnTitle.Text = "戻る"
        Me.LblReturnTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 336)
        Me.Controls.Add(Me.LblReturnTitle)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.GrpDetail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "詳細情報"
        Me.GrpDetail.ResumeLayout(False)
        Me.GrpDetail.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpDetail As System.Windows.Forms.GroupBox
    Friend WithEvents LblVersionTitle As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents LblLogFileCountTitle As System.Windows.Forms.Label
    Friend WithEvents LblLogFileCount As System.Windows.Forms.Label
    Friend WithEvents LblLogIntervalTitle As System.Windows.Forms.Label
    Friend WithEvents LblLogInterval As System.Windows.Forms.Label
    Friend WithEvents LblLogIntervalUnit As System.Windows.Forms.Label
    Friend WithEvents LblLogModeTitle As System.Windows.Forms.Label
    Friend WithEvents LblLogMode As System.Windows.Forms.Label
    Friend WithEvents LblDateEnableTitle As System.Windows.Forms.Label
    Friend WithEvents LblDateEnable As System.Windows.Forms.Label
    Friend WithEvents LblStartDateTimeTitle As System.Windows.Forms.Label
    Friend WithEvents LblStartDateTime As System.Windows.Forms.Label
    Friend WithEvents LblLogEndSelectTitle As System.Windows.Forms.Label
    Friend WithEvents LblLogEndSelect As System.Windows.Forms.Label
    Friend WithEvents LblEndDateTimeTitle As System.Windows.Forms.Label
    Friend WithEvents LblEndDateTime As System.Windows.Forms.Label
    Friend WithEvents LblLoggingTimeTitle As System.Windows.Forms.Label
    Friend WithEvents LblLoggingTime As System.Windows.Forms.Label
    Friend WithEvents LblLoggingTimeUnit As System.Windows.Forms.Label
    Friend WithEvents LblLedTitle As System.Windows.Forms.Label
    Friend WithEvents LblLed As System.Windows.Forms.Label
    Friend WithEvents LblClockTitle As System.Windows.Forms.Label
    Friend WithEvents LblClock As System.Windows.Forms.Label
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents LblReturnTitle As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
