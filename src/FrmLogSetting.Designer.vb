<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogSetting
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
        Me.LblLogIntervalTitle = New System.Windows.Forms.Label()
        Me.NudLogInterval = New System.Windows.Forms.NumericUpDown()
        Me.LblLogIntervalUnit = New System.Windows.Forms.Label()
        Me.GrpLogMode = New System.Windows.Forms.GroupBox()
        Me.OptManual = New System.Windows.Forms.RadioButton()
        Me.OptTimer = New System.Windows.Forms.RadioButton()
        Me.GrpTimer = New System.Windows.Forms.GroupBox()
        Me.LblDateEnableTitle = New System.Windows.Forms.Label()
        Me.ChkDateEnable = New System.Windows.Forms.CheckBox()
        Me.LblStartDateTimeTitle = New System.Windows.Forms.Label()
        Me.DtpStartDateTime = New System.Windows.Forms.DateTimePicker()
        Me.GrpLogEndSelect = New System.Windows.Forms.GroupBox()
        Me.OptEndDateTime = New System.Windows.Forms.RadioButton()
        Me.DtpEndDateTime = New System.Windows.Forms.DateTimePicker()
        Me.OptEndTime = New System.Windows.Forms.RadioButton()
        Me.NudLoggingTime = New System.Windows.Forms.NumericUpDown()
        Me.LblLoggingTimeUnit = New System.Windows.Forms.Label()
        Me.BtnSet = New System.Windows.Forms.Button()
        Me.LblSetTitle = New System.Windows.Forms.Label()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.LblReturnTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.NudLogInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLogMode.SuspendLayout()
        Me.GrpTimer.SuspendLayout()
        Me.GrpLogEndSelect.SuspendLayout()
        CType(Me.NudLoggingTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblLogIntervalTitle
        '
        Me.LblLogIntervalTitle.AutoSize = True
        Me.LblLogIntervalTitle.Location = New System.Drawing.Point(16, 20)
        Me.LblLogIntervalTitle.Name = "LblLogIntervalTitle"
        Me.LblLogIntervalTitle.Size = New System.Drawing.Size(66, 12)
        Me.LblLogIntervalTitle.TabIndex = 0
        Me.LblLogIntervalTitle.Text = "ロギング間隔"
        '
        'NudLogInterval
        '
        Me.NudLogInterval.Location = New System.Drawing.Point(116, 16)
        Me.NudLogInterval.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NudLogInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NudLogInterval.Name = "NudLogInterval"
        Me.NudLogInterval.Size = New System.Drawing.Size(70, 19)
        Me.NudLogInterval.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.NudLogInterval, "ロギング間隔を秒で設定します")
        Me.NudLogInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LblLogIntervalUnit
        '
        Me.LblLogIntervalUnit.AutoSize = True
        Me.LblLogIntervalUnit.Location = New System.Drawing.Point(192, 20)
        Me.LblLogIntervalUnit.Name = "LblLogIntervalUnit"
        Me.LblLogIntervalUnit.Size = New System.Drawing.Size(17, 12)
        Me.LblLogIntervalUnit.TabIndex = 2
        Me.LblLogIntervalUnit.Text = "秒"
        '
        'GrpLogMode
        '
        Me.GrpLogMode.Controls.Add(Me.OptManual)
        Me.GrpLogMode.Controls.Add(Me.OptTimer)
        Me.GrpLogMode.Location = New System.Drawing.Point(12, 46)
        Me.GrpLogMode.Name = "GrpLogMode"
        Me.GrpLogMode.Size = New System.Drawing.Size(330, 48)
        Me.GrpLogMode.TabIndex = 3
        Me.GrpLogMode.TabStop = False
        Me.GrpLogMode.Text = "ロギングモード"
        '
        'OptManual
        '
        Me.OptManual.AutoSize = True
        Me.OptManual.Checked = True
        Me.OptManual.Location = New System.Drawing.Point(12, 20)
        Me.OptManual.Name = "OptManual"
        Me.OptManual.Size = New System.Drawing.Size(89, 16)
        Me.OptManual.TabIndex = 0
        Me.OptManual.TabStop = True
        Me.OptManual.Text = "手動ロギング"
        Me.OptManual.UseVisualStyleBackColor = True
        '
        'OptTimer
        '
        Me.OptTimer.AutoSize = True
        Me.OptTimer.Location = New System.Drawing.Point(140, 20)
        Me.OptTimer.Name = "OptTimer"
        Me.OptTimer.Size = New System.Drawing.Size(137, 16)
        Me.OptTimer.TabIndex = 1
        Me.OptTimer.Text = "タイマー自動ロギング"
        Me.OptTimer.UseVisualStyleBackColor = True
        '
        'GrpTimer
        '
        Me.GrpTimer.Controls.Add(Me.LblDateEnableTitle)
        Me.GrpTimer.Controls.Add(Me.ChkDateEnable)
        Me.GrpTimer.Controls.Add(Me.LblStartDateTimeTitle)
        Me.GrpTimer.Controls.Add(Me.DtpStartDateTime)
        Me.GrpTimer.Controls.Add(Me.GrpLogEndSelect)
        Me.GrpTimer.Enabled = False
        Me.GrpTimer.Location = New System.Drawing.Point(12, 100)
        Me.GrpTimer.Name = "GrpTimer"
        Me.GrpTimer.Size = New System.Drawing.Size(330, 166)
        Me.GrpTimer.TabIndex = 4
        Me.GrpTimer.TabStop = False
        Me.GrpTimer.Text = "タイマー設定"
        '
        'LblDateEnableTitle
        '
        Me.LblDateEnableTitle.AutoSize = True
        Me.LblDateEnableTitle.Location = New System.Drawing.Point(12, 22)
        Me.LblDateEnableTitle.Name = "LblDateEnableTitle"
        Me.LblDateEnableTitle.Size = New System.Drawing.Size(53, 12)
        Me.LblDateEnableTitle.TabIndex = 0
        Me.LblDateEnableTitle.Text = "日付設定"
        '
        'ChkDateEnable
        '
        Me.ChkDateEnable.AutoSize = True
        Me.ChkDateEnable.Location = New System.Drawing.Point(104, 20)
        Me.ChkDateEnable.Name = "ChkDateEnable"
        Me.ChkDateEnable.Size = New System.Drawing.Size(48, 16)
        Me.ChkDateEnable.TabIndex = 1
        Me.ChkDateEnable.Text = "有効"
        Me.ChkDateEnable.UseVisualStyleBackColor = True
        '
        'LblStartDateTimeTitle
        '
        Me.LblStartDateTimeTitle.AutoSize = True
        Me.LblStartDateTimeTitle.Location = New System.Drawing.Point(12, 48)
        Me.LblStartDateTimeTitle.Name = "LblStartDateTimeTitle"
        Me.LblStartDateTimeTitle.Size = New System.Drawing.Size(53, 12)
        Me.LblStartDateTimeTitle.TabIndex = 2
        Me.LblStartDateTimeTitle.Text = "開始日時"
        '
        'DtpStartDateTime
        '
        Me.DtpStartDateTime.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DtpStartDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpStartDateTime.Location = New System.Drawing.Point(104, 44)
        Me.DtpStartDateTime.MaxDate = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DtpStartDateTime.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DtpStartDateTime.Name = "DtpStartDateTime"
        Me.DtpStartDateTime.ShowUpDown = True
        Me.DtpStartDateTime.Size = New System.Drawing.Size(160, 19)
        Me.DtpStartDateTime.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.DtpStartDateTime, "ロギングを開始する日時を設定します")
        '
        'GrpLogEndSelect
        '
        Me.GrpLogEndSelect.Controls.Add(Me.OptEndDateTime)
        Me.GrpLogEndSelect.Controls.Add(Me.DtpEndDateTime)
        Me.GrpLogEndSelect.Controls.Add(Me.OptEndTime)
        Me.GrpLogEndSelect.Controls.Add(Me.NudLoggingTime)
        Me.GrpLogEndSelect.Controls.Add(Me.LblLoggingTimeUnit)
        Me.GrpLogEndSelect.Location = New System.Drawing.Point(6, 74)
        Me.GrpLogEndSelect.Name = "GrpLogEndSelect"
        Me.GrpLogEndSelect.Size = New System.Drawing.Size(318, 82)
        Me.GrpLogEndSelect.TabIndex = 4
        Me.GrpLogEndSelect.TabStop = False
        Me.GrpLogEndSelect.Text = "ロギング終了条件"
        '
        'OptEndDateTime
        '
        Me.OptEndDateTime.AutoSize = True
        Me.OptEndDateTime.Checked = True
        Me.OptEndDateTime.Location = New System.Drawing.Point(10, 22)
        Me.OptEndDateTime.Name = "OptEndDateTime"
        Me.OptEndDateTime.Size = New System.Drawing.Size(71, 16)
        Me.OptEndDateTime.TabIndex = 0
        Me.OptEndDateTime.TabStop = True
        Me.OptEndDateTime.Text = "終了日時"
        Me.OptEndDateTime.UseVisualStyleBackColor = True
        '
        'DtpEndDateTime
        '
        Me.DtpEndDateTime.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DtpEndDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpEndDateTime.Location = New System.Drawing.Point(98, 20)
        Me.DtpEndDateTime.MaxDate = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DtpEndDateTime.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DtpEndDateTime.Name = "DtpEndDateTime"
        Me.DtpEndDateTime.ShowUpDown = True
        Me.DtpEndDateTime.Size = New System.Drawing.Size(160, 19)
        Me.DtpEndDateTime.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.DtpEndDateTime, "ロギングを終了する日時を設定します")
        '
        'OptEndTime
        '
        Me.OptEndTime.AutoSize = True
        Me.OptEndTime.Location = New System.Drawing.Point(10, 50)
        Me.OptEndTime.Name = "OptEndTime"
        Me.OptEndTime.Size = New System.Drawing.Size(71, 16)
        Me.OptEndTime.TabIndex = 2
        Me.OptEndTime.Text = "終了時間"
        Me.OptEndTime.UseVisualStyleBackColor = True
        '
        'NudLoggingTime
        '
        Me.NudLoggingTime.Enabled = False
        Me.NudLoggingTime.Location = New System.Drawing.Point(98, 48)
        Me.NudLoggingTime.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NudLoggingTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NudLoggingTime.Name = "NudLoggingTime"
        Me.NudLoggingTime.Size = New System.Drawing.Size(70, 19)
        Me.NudLoggingTime.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.NudLoggingTime, "開始からロギングを続ける時間を分で設定します")
        Me.NudLoggingTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LblLoggingTimeUnit
        '
        Me.LblLoggingTimeUnit.AutoSize = True
        Me.LblLoggingTimeUnit.Location = New System.Drawing.Point(174, 52)
        Me.LblLoggingTimeUnit.Name = "LblLoggingTimeUnit"
        Me.LblLoggingTimeUnit.Size = New System.Drawing.Size(17, 12)
        Me.LblLoggingTimeUnit.TabIndex = 4
        Me.LblLoggingTimeUnit.Text = "分"
        '
        'BtnSet
        '
        Me.BtnSet.Image = My.Resources.Resources.imgLogSetting
        Me.BtnSet.Location = New System.Drawing.Point(358, 20)
        Me.BtnSet.Name = "BtnSet"
        Me.BtnSet.Size = New System.Drawing.Size(48, 43)
        Me.BtnSet.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.BtnSet, "ロギング設定を保存し、本体に設定します")
        Me.BtnSet.UseVisualStyleBackColor = True
        '
        'LblSetTitle
        '
        Me.LblSetTitle.Location = New System.Drawing.Point(357, 66)
        Me.LblSetTitle.Name = "LblSetTitle"
        Me.LblSetTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblSetTitle.TabIndex = 6
        Me.LblSetTitle.Text = "設定"
        Me.LblSetTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnReturn
        '
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnReturn.Image = My.Resources.Resources.imgBack
        Me.BtnReturn.Location = New System.Drawing.Point(418, 20)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(48, 43)
        Me.BtnReturn.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.BtnReturn, "メイン画面に戻ります")
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'LblReturnTitle
        '
        Me.LblReturnTitle.Location = New System.Drawing.Point(417, 66)
        Me.LblReturnTitle.Name = "LblReturnTitle"
        Me.LblReturnTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblReturnTitle.TabIndex = 8
        Me.LblReturnTitle.Text = "戻る"
        Me.LblReturnTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmLogSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 278)
        Me.Controls.Add(Me.LblReturnTitle)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.LblSetTitle)
        Me.Controls.Add(Me.BtnSet)
        Me.Controls.Add(Me.GrpTimer)
        Me.Controls.Add(Me.GrpLogMode)
        Me.Controls.Add(Me.LblLogIntervalUnit)
        Me.Controls.Add(Me.NudLogInterval)
        Me.Controls.Add(Me.LblLogIntervalTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLogSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ロギング設定"
        CType(Me.NudLogInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLogMode.ResumeLayout(False)
        Me.GrpLogMode.PerformLayout()
        Me.GrpTimer.ResumeLayout(False)
        Me.GrpTimer.PerformLayout()
        Me.GrpLogEndSelect.ResumeLayout(False)
        Me.GrpLogEndSelect.PerformLayout()
        CType(Me.NudLoggingTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblLogIntervalTitle As System.Windows.Forms.Label
    Friend WithEvents NudLogInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblLogIntervalUnit As System.Windows.Forms.Label
    Friend WithEvents GrpLogMode As System.Windows.Forms.GroupBox
    Friend WithEvents OptManual As System.Windows.Forms.RadioButton
    Friend WithEvents OptTimer As System.Windows.Forms.RadioButton
    Friend WithEvents GrpTimer As System.Windows.Forms.GroupBox
    Friend WithEvents LblDateEnableTitle As System.Windows.Forms.Label
    Friend WithEvents ChkDateEnable As System.Windows.Forms.CheckBox
    Friend WithEvents LblStartDateTimeTitle As System.Windows.Forms.Label
    Friend WithEvents DtpStartDateTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents GrpLogEndSelect As System.Windows.Forms.GroupBox
    Friend WithEvents OptEndDateTime As System.Windows.Forms.RadioButton
    Friend WithEvents DtpEndDateTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents OptEndTime As System.Windows.Forms.RadioButton
    Friend WithEvents NudLoggingTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblLoggingTimeUnit As System.Windows.Forms.Label
    Friend WithEvents BtnSet As System.Windows.Forms.Button
    Friend WithEvents LblSetTitle As System.Windows.Forms.Label
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents LblReturnTitle As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
