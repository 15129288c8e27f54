<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.LblExitTitle = New System.Windows.Forms.Label()
        Me.LblUsbTitle = New System.Windows.Forms.Label()
        Me.TmrCommTimeout = New System.Windows.Forms.Timer(Me.components)
        Me.LblVersionTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnDetail = New System.Windows.Forms.Button()
        Me.LblLogMode = New System.Windows.Forms.Label()
        Me.LblLogInterval = New System.Windows.Forms.Label()
        Me.LblClock = New System.Windows.Forms.Label()
        Me.BtnLogSetting = New System.Windows.Forms.Button()
        Me.BtnSetClock = New System.Windows.Forms.Button()
        Me.BtnLogErase = New System.Windows.Forms.Button()
        Me.BtnGetLogData = New System.Windows.Forms.Button()
        Me.BtnGetInfo = New System.Windows.Forms.Button()
        Me.BtnFileManage = New System.Windows.Forms.Button()
        Me.BtnVersion = New System.Windows.Forms.Button()
        Me.BtnUSB = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnLedSet = New System.Windows.Forms.Button()
        Me.LblFileManageTitle = New System.Windows.Forms.Label()
        Me.TmrTick = New System.Windows.Forms.Timer(Me.components)
        Me.GrpDeviceInfo = New System.Windows.Forms.GroupBox()
        Me.LblLogModeTitle = New System.Windows.Forms.Label()
        Me.PnlMessage = New System.Windows.Forms.Panel()
        Me.LblEraseMessage = New System.Windows.Forms.Label()
        Me.LblLogIntervalUnit = New System.Windows.Forms.Label()
        Me.PnlProgress = New System.Windows.Forms.Panel()
        Me.LblMessage = New System.Windows.Forms.Label()
        Me.PrgDataGetCount = New System.Windows.Forms.ProgressBar()
        Me.LblDataGetCount = New System.Windows.Forms.Label()
        Me.LblLogIntervalTitle = New System.Windows.Forms.Label()
        Me.LblClockTitle = New System.Windows.Forms.Label()
        Me.LblLogFileCount = New System.Windows.Forms.Label()
        Me.LblLogFileCountTitle = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblDeviceVersionTitle = New System.Windows.Forms.Label()
        Me.DgvLogFile = New System.Windows.Forms.DataGridView()
        Me.ColNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColStartDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEndDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLogDataCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblLogSettingTitle = New System.Windows.Forms.Label()
        Me.GrpLed = New System.Windows.Forms.GroupBox()
        Me.OptLedAutoOFF = New System.Windows.Forms.RadioButton()
        Me.OptLedON = New System.Windows.Forms.RadioButton()
        Me.OptLedOFF = New System.Windows.Forms.RadioButton()
        Me.LblMakerSetupTitle = New System.Windows.Forms.Label()
        Me.BtnMakerSetup = New System.Windows.Forms.Button()
        Me.GrpDeviceInfo.SuspendLayout()
        Me.PnlMessage.SuspendLayout()
        Me.PnlProgress.SuspendLayout()
        CType(Me.DgvLogFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLed.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblExitTitle
        '
        Me.LblExitTitle.Location = New System.Drawing.Point(532, 78)
        Me.LblExitTitle.Name = "LblExitTitle"
        Me.LblExitTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblExitTitle.TabIndex = 4
        Me.LblExitTitle.Text = "終了"
        Me.LblExitTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblUsbTitle
        '
        Me.LblUsbTitle.Location = New System.Drawing.Point(595, 78)
        Me.LblUsbTitle.Name = "LblUsbTitle"
        Me.LblUsbTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblUsbTitle.TabIndex = 6
        Me.LblUsbTitle.Text = "USB"
        Me.LblUsbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVersionTitle
        '
        Me.LblVersionTitle.Location = New System.Drawing.Point(648, 77)
        Me.LblVersionTitle.Name = "LblVersionTitle"
        Me.LblVersionTitle.Size = New System.Drawing.Size(70, 23)
        Me.LblVersionTitle.TabIndex = 8
        Me.LblVersionTitle.Text = "バージョン"
        Me.LblVersionTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnDetail
        '
        Me.BtnDetail.Enabled = False
        Me.BtnDetail.Location = New System.Drawing.Point(381, 97)
        Me.BtnDetail.Name = "BtnDetail"
        Me.BtnDetail.Size = New System.Drawing.Size(65, 27)
        Me.BtnDetail.TabIndex = 74
        Me.BtnDetail.Text = "詳細"
        Me.ToolTip1.SetToolTip(Me.BtnDetail, "PCX-1本体の設定等、詳細情報を表示します")
        Me.BtnDetail.UseVisualStyleBackColor = True
        '
        'LblLogMode
        '
        Me.LblLogMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLogMode.Location = New System.Drawing.Point(82, 77)
        Me.LblLogMode.Name = "LblLogMode"
        Me.LblLogMode.Size = New System.Drawing.Size(106, 20)
        Me.LblLogMode.TabIndex = 66
        Me.LblLogMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblLogMode, "本体に設定されているロギングモードを表示します")
        '
        'LblLogInterval
        '
        Me.LblLogInterval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLogInterval.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblLogInterval.Location = New System.Drawing.Point(82, 49)
        Me.LblLogInterval.Name = "LblLogInterval"
        Me.LblLogInterval.Size = New System.Drawing.Size(48, 20)
        Me.LblLogInterval.TabIndex = 40
        Me.LblLogInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LblLogInterval, "本体に設定されているロギング間隔を表示します")
        '
        'LblClock
        '
        Me.LblClock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblClock.Location = New System.Drawing.Point(194, 108)
        Me.LblClock.Name = "LblClock"
        Me.LblClock.Size = New System.Drawing.Size(154, 20)
        Me.LblClock.TabIndex = 37
        Me.LblClock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblClock, "本体時刻を表示します")
        '
        'BtnLogSetting
        '
        Me.BtnLogSetting.Image = My.Resources.Resources.imgLogSetting
        Me.BtnLogSetting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnLogSetting.Location = New System.Drawing.Point(731, 126)
        Me.BtnLogSetting.Name = "BtnLogSetting"
        Me.BtnLogSetting.Size = New System.Drawing.Size(48, 43)
        Me.BtnLogSetting.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.BtnLogSetting, "ロギングモード等の設定を行います")
        Me.BtnLogSetting.UseVisualStyleBackColor = True
        '
        'BtnSetClock
        '
        Me.BtnSetClock.Image = My.Resources.Resources.imgClock
        Me.BtnSetClock.Location = New System.Drawing.Point(194, 394)
        Me.BtnSetClock.Name = "BtnSetClock"
        Me.BtnSetClock.Size = New System.Drawing.Size(122, 46)
        Me.BtnSetClock.TabIndex = 38
        Me.BtnSetClock.Text = "時刻合わせ"
        Me.BtnSetClock.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnSetClock, "PCX-1本体の時刻をPCに合わせます")
        Me.BtnSetClock.UseVisualStyleBackColor = True
        '
        'BtnLogErase
        '
        Me.BtnLogErase.Image = My.Resources.Resources.imgDelete
        Me.BtnLogErase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLogErase.Location = New System.Drawing.Point(27, 394)
        Me.BtnLogErase.Name = "BtnLogErase"
        Me.BtnLogErase.Size = New System.Drawing.Size(126, 46)
        Me.BtnLogErase.TabIndex = 35
        Me.BtnLogErase.Text = "ログファイル消去"
        Me.BtnLogErase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLogErase.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnLogErase, "PCX-1本体のログファイルを全て消去します")
        Me.BtnLogErase.UseVisualStyleBackColor = True
        '
        'BtnGetLogData
        '
        Me.BtnGetLogData.Enabled = False
        Me.BtnGetLogData.Image = My.Resources.Resources.imgStart
        Me.BtnGetLogData.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGetLogData.Location = New System.Drawing.Point(358, 394)
        Me.BtnGetLogData.Name = "BtnGetLogData"
        Me.BtnGetLogData.Size = New System.Drawing.Size(122, 46)
        Me.BtnGetLogData.TabIndex = 10
        Me.BtnGetLogData.Text = "取得開始"
        Me.BtnGetLogData.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnGetLogData, "選択されているログファイルのデータを取得します")
        Me.BtnGetLogData.UseVisualStyleBackColor = True
        '
        'BtnGetInfo
        '
        Me.BtnGetInfo.Image = My.Resources.Resources.imgDownload
        Me.BtnGetInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGetInfo.Location = New System.Drawing.Point(381, 19)
        Me.BtnGetInfo.Name = "BtnGetInfo"
        Me.BtnGetInfo.Size = New System.Drawing.Size(122, 43)
        Me.BtnGetInfo.TabIndex = 9
        Me.BtnGetInfo.Text = "本体情報取得"
        Me.BtnGetInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnGetInfo, "PCX-1本体のバージョン、ログファイル情報を取得します")
        Me.BtnGetInfo.UseVisualStyleBackColor = True
        '
        'BtnFileManage
        '
        Me.BtnFileManage.Image = My.Resources.Resources.imgDataManage
        Me.BtnFileManage.Location = New System.Drawing.Point(731, 32)
        Me.BtnFileManage.Name = "BtnFileManage"
        Me.BtnFileManage.Size = New System.Drawing.Size(48, 43)
        Me.BtnFileManage.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.BtnFileManage, "保存されているファイルの管理を行ないます")
        Me.BtnFileManage.UseVisualStyleBackColor = True
        '
        'BtnVersion
        '
        Me.BtnVersion.Image = My.Resources.Resources.imgVer
        Me.BtnVersion.Location = New System.Drawing.Point(660, 32)
        Me.BtnVersion.Name = "BtnVersion"
        Me.BtnVersion.Size = New System.Drawing.Size(48, 43)
        Me.BtnVersion.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.BtnVersion, "アプリケーションのバージョン情報を表示します")
        Me.BtnVersion.UseVisualStyleBackColor = True
        '
        'BtnUSB
        '
        Me.BtnUSB.Image = My.Resources.Resources.imgUSB
        Me.BtnUSB.Location = New System.Drawing.Point(597, 32)
        Me.BtnUSB.Name = "BtnUSB"
        Me.BtnUSB.Size = New System.Drawing.Size(48, 43)
        Me.BtnUSB.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.BtnUSB, "USBの接続状況を表示します")
        Me.BtnUSB.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnExit.Image = My.Resources.Resources.imgExit
        Me.BtnExit.Location = New System.Drawing.Point(534, 32)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(48, 43)
        Me.BtnExit.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.BtnExit, "アプリケーションを終了します")
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'BtnLedSet
        '
        Me.BtnLedSet.Location = New System.Drawing.Point(177, 30)
        Me.BtnLedSet.Name = "BtnLedSet"
        Me.BtnLedSet.Size = New System.Drawing.Size(62, 42)
        Me.BtnLedSet.TabIndex = 9
        Me.BtnLedSet.Text = "設定"
        Me.ToolTip1.SetToolTip(Me.BtnLedSet, "ロギング時LEDをPCX-1本体に設定します")
        Me.BtnLedSet.UseVisualStyleBackColor = True
        '
        'LblFileManageTitle
        '
        Me.LblFileManageTitle.Location = New System.Drawing.Point(720, 78)
        Me.LblFileManageTitle.Name = "LblFileManageTitle"
        Me.LblFileManageTitle.Size = New System.Drawing.Size(67, 23)
        Me.LblFileManageTitle.TabIndex = 13
        Me.LblFileManageTitle.Text = "ファイル管理"
        Me.LblFileManageTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TmrTick
        '
        Me.TmrTick.Interval = 500
        '
        'GrpDeviceInfo
        '
        Me.GrpDeviceInfo.Controls.Add(Me.BtnDetail)
        Me.GrpDeviceInfo.Controls.Add(Me.LblLogModeTitle)
        Me.GrpDeviceInfo.Controls.Add(Me.LblLogMode)
        Me.GrpDeviceInfo.Controls.Add(Me.PnlMessage)
        Me.GrpDeviceInfo.Controls.Add(Me.LblLogIntervalUnit)
        Me.GrpDeviceInfo.Controls.Add(Me.PnlProgress)
        Me.GrpDeviceInfo.Controls.Add(Me.LblLogInterval)
        Me.GrpDeviceInfo.Controls.Add(Me.LblLogIntervalTitle)
        Me.GrpDeviceInfo.Controls.Add(Me.BtnSetClock)
        Me.GrpDeviceInfo.Controls.Add(Me.LblClock)
        Me.GrpDeviceInfo.Controls.Add(Me.LblClockTitle)
        Me.GrpDeviceInfo.Controls.Add(Me.BtnLogErase)
        Me.GrpDeviceInfo.Controls.Add(Me.BtnGetLogData)
        Me.GrpDeviceInfo.Controls.Add(Me.BtnGetInfo)
        Me.GrpDeviceInfo.Controls.Add(Me.LblLogFileCount)
        Me.GrpDeviceInfo.Controls.Add(Me.LblLogFileCountTitle)
        Me.GrpDeviceInfo.Controls.Add(Me.LblVersion)
        Me.GrpDeviceInfo.Controls.Add(Me.LblDeviceVersionTitle)
        Me.GrpDeviceInfo.Controls.Add(Me.DgvLogFile)
        Me.GrpDeviceInfo.Location = New System.Drawing.Point(12, 12)
        Me.GrpDeviceInfo.Name = "GrpDeviceInfo"
        Me.GrpDeviceInfo.Size = New System.Drawing.Size(514, 468)
        Me.GrpDeviceInfo.TabIndex = 17
        Me.GrpDeviceInfo.TabStop = False
        Me.GrpDeviceInfo.Text = "本体情報"
        '
        'LblLogModeTitle
        '
        Me.LblLogModeTitle.AutoSize = True
        Me.LblLogModeTitle.Location = New System.Drawing.Point(6, 81)
        Me.LblLogModeTitle.Name = "LblLogModeTitle"
        Me.LblLogModeTitle.Size = New System.Drawing.Size(70, 12)
        Me.LblLogModeTitle.TabIndex = 67
        Me.LblLogModeTitle.Text = "ロギングモード"
        '
        'PnlMessage
        '
        Me.PnlMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlMessage.Controls.Add(Me.LblEraseMessage)
        Me.PnlMessage.Location = New System.Drawing.Point(5, 139)
        Me.PnlMessage.Name = "PnlMessage"
        Me.PnlMessage.Size = New System.Drawing.Size(497, 231)
        Me.PnlMessage.TabIndex = 14
        Me.PnlMessage.Visible = False
        '
        'LblEraseMessage
        '
        Me.LblEraseMessage.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblEraseMessage.Location = New System.Drawing.Point(3, -1)
        Me.LblEraseMessage.Name = "LblEraseMessage"
        Me.LblEraseMessage.Size = New System.Drawing.Size(487, 223)
        Me.LblEraseMessage.TabIndex = 0
        Me.LblEraseMessage.Text = "ログデータ削除中・・・"
        Me.LblEraseMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLogIntervalUnit
        '
        Me.LblLogIntervalUnit.AutoSize = True
        Me.LblLogIntervalUnit.Location = New System.Drawing.Point(136, 55)
        Me.LblLogIntervalUnit.Name = "LblLogIntervalUnit"
        Me.LblLogIntervalUnit.Size = New System.Drawing.Size(17, 12)
        Me.LblLogIntervalUnit.TabIndex = 41
        Me.LblLogIntervalUnit.Text = "秒"
        '
        'PnlProgress
        '
        Me.PnlProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlProgress.Controls.Add(Me.LblMessage)
        Me.PnlProgress.Controls.Add(Me.PrgDataGetCount)
        Me.PnlProgress.Controls.Add(Me.LblDataGetCount)
        Me.PnlProgress.Location = New System.Drawing.Point(6, 141)
        Me.PnlProgress.Name = "PnlProgress"
        Me.PnlProgress.Size = New System.Drawing.Size(497, 227)
        Me.PnlProgress.TabIndex = 14
        Me.PnlProgress.Visible = False
        '
        'LblMessage
        '
        Me.LblMessage.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMessage.Location = New System.Drawing.Point(7, 63)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(483, 41)
        Me.LblMessage.TabIndex = 0
        Me.LblMessage.Text = "メッセージ"
        Me.LblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrgDataGetCount
        '
        Me.PrgDataGetCount.Location = New System.Drawing.Point(7, 142)
        Me.PrgDataGetCount.Name = "PrgDataGetCount"
        Me.PrgDataGetCount.Size = New System.Drawing.Size(483, 23)
        Me.PrgDataGetCount.TabIndex = 14
        '
        'LblDataGetCount
        '
        Me.LblDataGetCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDataGetCount.Location = New System.Drawing.Point(401, 119)
        Me.LblDataGetCount.Name = "LblDataGetCount"
        Me.LblDataGetCount.Size = New System.Drawing.Size(89, 19)
        Me.LblDataGetCount.TabIndex = 14
        Me.LblDataGetCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblLogIntervalTitle
        '
        Me.LblLogIntervalTitle.AutoSize = True
        Me.LblLogIntervalTitle.Location = New System.Drawing.Point(6, 55)
        Me.LblLogIntervalTitle.Name = "LblLogIntervalTitle"
        Me.LblLogIntervalTitle.Size = New System.Drawing.Size(66, 12)
        Me.LblLogIntervalTitle.TabIndex = 39
        Me.LblLogIntervalTitle.Text = "ロギング間隔"
        '
        'LblClockTitle
        '
        Me.LblClockTitle.AutoSize = True
        Me.LblClockTitle.Location = New System.Drawing.Point(160, 112)
        Me.LblClockTitle.Name = "LblClockTitle"
        Me.LblClockTitle.Size = New System.Drawing.Size(29, 12)
        Me.LblClockTitle.TabIndex = 36
        Me.LblClockTitle.Text = "時刻"
        '
        'LblLogFileCount
        '
        Me.LblLogFileCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLogFileCount.Location = New System.Drawing.Point(82, 108)
        Me.LblLogFileCount.Name = "LblLogFileCount"
        Me.LblLogFileCount.Size = New System.Drawing.Size(30, 20)
        Me.LblLogFileCount.TabIndex = 8
        Me.LblLogFileCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblLogFileCountTitle
        '
        Me.LblLogFileCountTitle.AutoSize = True
        Me.LblLogFileCountTitle.Location = New System.Drawing.Point(6, 112)
        Me.LblLogFileCountTitle.Name = "LblLogFileCountTitle"
        Me.LblLogFileCountTitle.Size = New System.Drawing.Size(69, 12)
        Me.LblLogFileCountTitle.TabIndex = 7
        Me.LblLogFileCountTitle.Text = "ログファイル数"
        '
        'LblVersion
        '
        Me.LblVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblVersion.Location = New System.Drawing.Point(82, 21)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(48, 20)
        Me.LblVersion.TabIndex = 6
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblDeviceVersionTitle
        '
        Me.LblDeviceVersionTitle.AutoSize = True
        Me.LblDeviceVersionTitle.Location = New System.Drawing.Point(6, 25)
        Me.LblDeviceVersionTitle.Name = "LblDeviceVersionTitle"
        Me.LblDeviceVersionTitle.Size = New System.Drawing.Size(50, 12)
        Me.LblDeviceVersionTitle.TabIndex = 5
        Me.LblDeviceVersionTitle.Text = "バージョン"
        '
        'DgvLogFile
        '
        Me.DgvLogFile.AllowUserToAddRows = False
        Me.DgvLogFile.AllowUserToDeleteRows = False
        Me.DgvLogFile.AllowUserToResizeColumns = False
        Me.DgvLogFile.AllowUserToResizeRows = False
        Me.DgvLogFile.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvLogFile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvLogFile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvLogFile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNo, Me.ColStartDateTime, Me.ColEndDateTime, Me.ColLogDataCount})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvLogFile.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvLogFile.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DgvLogFile.Location = New System.Drawing.Point(6, 141)
        Me.DgvLogFile.MultiSelect = False
        Me.DgvLogFile.Name = "DgvLogFile"
        Me.DgvLogFile.ReadOnly = True
        Me.DgvLogFile.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DgvLogFile.RowHeadersVisible = False
        Me.DgvLogFile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvLogFile.RowTemplate.Height = 21
        Me.DgvLogFile.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvLogFile.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvLogFile.Size = New System.Drawing.Size(497, 227)
        Me.DgvLogFile.TabIndex = 73
        '
        'ColNo
        '
        Me.ColNo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColNo.DataPropertyName = "No"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColNo.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColNo.Frozen = True
        Me.ColNo.HeaderText = "番号"
        Me.ColNo.MaxInputLength = 3
        Me.ColNo.MinimumWidth = 60
        Me.ColNo.Name = "ColNo"
        Me.ColNo.ReadOnly = True
        Me.ColNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColNo.Width = 60
        '
        'ColStartDateTime
        '
        Me.ColStartDateTime.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColStartDateTime.DataPropertyName = "StartDateTime"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColStartDateTime.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColStartDateTime.Frozen = True
        Me.ColStartDateTime.HeaderText = "記録開始日時"
        Me.ColStartDateTime.MinimumWidth = 170
        Me.ColStartDateTime.Name = "ColStartDateTime"
        Me.ColStartDateTime.ReadOnly = True
        Me.ColStartDateTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColStartDateTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColStartDateTime.Width = 170
        '
        'ColEndDateTime
        '
        Me.ColEndDateTime.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColEndDateTime.DataPropertyName = "EndDateTime"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColEndDateTime.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColEndDateTime.Frozen = True
        Me.ColEndDateTime.HeaderText = "記録終了日時"
        Me.ColEndDateTime.MinimumWidth = 170
        Me.ColEndDateTime.Name = "ColEndDateTime"
        Me.ColEndDateTime.ReadOnly = True
        Me.ColEndDateTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColEndDateTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColEndDateTime.Width = 170
        '
        'ColLogDataCount
        '
        Me.ColLogDataCount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColLogDataCount.DataPropertyName = "LogCount"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColLogDataCount.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColLogDataCount.Frozen = True
        Me.ColLogDataCount.HeaderText = "データ数"
        Me.ColLogDataCount.MinimumWidth = 70
        Me.ColLogDataCount.Name = "ColLogDataCount"
        Me.ColLogDataCount.ReadOnly = True
        Me.ColLogDataCount.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColLogDataCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColLogDataCount.Width = 70
        '
        'LblLogSettingTitle
        '
        Me.LblLogSettingTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblLogSettingTitle.Location = New System.Drawing.Point(709, 172)
        Me.LblLogSettingTitle.Name = "LblLogSettingTitle"
        Me.LblLogSettingTitle.Size = New System.Drawing.Size(93, 23)
        Me.LblLogSettingTitle.TabIndex = 24
        Me.LblLogSettingTitle.Text = "ロギング設定"
        Me.LblLogSettingTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpLed
        '
        Me.GrpLed.Controls.Add(Me.BtnLedSet)
        Me.GrpLed.Controls.Add(Me.OptLedAutoOFF)
        Me.GrpLed.Controls.Add(Me.OptLedON)
        Me.GrpLed.Controls.Add(Me.OptLedOFF)
        Me.GrpLed.Location = New System.Drawing.Point(534, 386)
        Me.GrpLed.Name = "GrpLed"
        Me.GrpLed.Size = New System.Drawing.Size(268, 94)
        Me.GrpLed.TabIndex = 25
        Me.GrpLed.TabStop = False
        Me.GrpLed.Text = "ロギング時LED"
        '
        'OptLedAutoOFF
        '
        Me.OptLedAutoOFF.AutoSize = True
        Me.OptLedAutoOFF.Location = New System.Drawing.Point(41, 65)
        Me.OptLedAutoOFF.Name = "OptLedAutoOFF"
        Me.OptLedAutoOFF.Size = New System.Drawing.Size(95, 16)
        Me.OptLedAutoOFF.TabIndex = 8
        Me.OptLedAutoOFF.Tag = "2"
        Me.OptLedAutoOFF.Text = "10秒自動消灯"
        Me.OptLedAutoOFF.UseVisualStyleBackColor = True
        '
        'OptLedON
        '
        Me.OptLedON.AutoSize = True
        Me.OptLedON.Location = New System.Drawing.Point(41, 43)
        Me.OptLedON.Name = "OptLedON"
        Me.OptLedON.Size = New System.Drawing.Size(47, 16)
        Me.OptLedON.TabIndex = 7
        Me.OptLedON.Tag = "1"
        Me.OptLedON.Text = "点灯"
        Me.OptLedON.UseVisualStyleBackColor = True
        '
        'OptLedOFF
        '
        Me.OptLedOFF.AutoSize = True
        Me.OptLedOFF.Checked = True
        Me.OptLedOFF.Location = New System.Drawing.Point(41, 21)
        Me.OptLedOFF.Name = "OptLedOFF"
        Me.OptLedOFF.Size = New System.Drawing.Size(47, 16)
        Me.OptLedOFF.TabIndex = 6
        Me.OptLedOFF.TabStop = True
        Me.OptLedOFF.Tag = "0"
        Me.OptLedOFF.Text = "消灯"
        Me.OptLedOFF.UseVisualStyleBackColor = True
        '
        'LblMakerSetupTitle
        '
        Me.LblMakerSetupTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblMakerSetupTitle.Location = New System.Drawing.Point(536, 172)
        Me.LblMakerSetupTitle.Name = "LblMakerSetupTitle"
        Me.LblMakerSetupTitle.Size = New System.Drawing.Size(105, 36)
        Me.LblMakerSetupTitle.TabIndex = 27
        Me.LblMakerSetupTitle.Text = "メーカーエンジニア" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "メニュー"
        Me.LblMakerSetupTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblMakerSetupTitle.Visible = False
        '
        'BtnMakerSetup
        '
        Me.BtnMakerSetup.Image = My.Resources.Resources.imgZalmerix
        Me.BtnMakerSetup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnMakerSetup.Location = New System.Drawing.Point(563, 126)
        Me.BtnMakerSetup.Name = "BtnMakerSetup"
        Me.BtnMakerSetup.Size = New System.Drawing.Size(48, 43)
        Me.BtnMakerSetup.TabIndex = 26
        Me.BtnMakerSetup.UseVisualStyleBackColor = True
        Me.BtnMakerSetup.Visible = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(814, 492)
        Me.Controls.Add(Me.LblMakerSetupTitle)
        Me.Controls.Add(Me.BtnMakerSetup)
        Me.Controls.Add(Me.GrpLed)
        Me.Controls.Add(Me.LblLogSettingTitle)
        Me.Controls.Add(Me.BtnLogSetting)
        Me.Controls.Add(Me.GrpDeviceInfo)
        Me.Controls.Add(Me.LblFileManageTitle)
        Me.Controls.Add(Me.BtnFileManage)
        Me.Controls.Add(Me.LblVersionTitle)
        Me.Controls.Add(Me.BtnVersion)
        Me.Controls.Add(Me.LblUsbTitle)
        Me.Controls.Add(Me.BtnUSB)
        Me.Controls.Add(Me.LblExitTitle)
        Me.Controls.Add(Me.BtnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VS-DSP"
        Me.GrpDeviceInfo.ResumeLayout(False)
        Me.GrpDeviceInfo.PerformLayout()
        Me.PnlMessage.ResumeLayout(False)
        Me.PnlProgress.ResumeLayout(False)
        CType(Me.DgvLogFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLed.ResumeLayout(False)
        Me.GrpLed.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblExitTitle As System.Windows.Forms.Label
    Friend WithEvents LblUsbTitle As System.Windows.Forms.Label
    Friend WithEvents TmrCommTimeout As System.Windows.Forms.Timer
    Friend WithEvents LblVersionTitle As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblFileManageTitle As System.Windows.Forms.Label
    Friend WithEvents TmrTick As System.Windows.Forms.Timer
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnUSB As System.Windows.Forms.Button
    Friend WithEvents BtnVersion As System.Windows.Forms.Button
    Friend WithEvents BtnFileManage As System.Windows.Forms.Button
    Friend WithEvents GrpDeviceInfo As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDetail As System.Windows.Forms.Button
    Friend WithEvents LblLogModeTitle As System.Windows.Forms.Label
    Friend WithEvents LblLogMode As System.Windows.Forms.Label
    Friend WithEvents PnlMessage As System.Windows.Forms.Panel
    Friend WithEvents LblEraseMessage As System.Windows.Forms.Label
    Friend WithEvents LblLogIntervalUnit As System.Windows.Forms.Label
    Friend WithEvents PnlProgress As System.Windows.Forms.Panel
    Friend WithEvents LblMessage As System.Windows.Forms.Label
    Friend WithEvents PrgDataGetCount As System.Windows.Forms.ProgressBar
    Friend WithEvents LblDataGetCount As System.Windows.Forms.Label
    Friend WithEvents LblLogInterval As System.Windows.Forms.Label
    Friend WithEvents LblLogIntervalTitle As System.Windows.Forms.Label
    Friend WithEvents BtnSetClock As System.Windows.Forms.Button
    Friend WithEvents LblClock As System.Windows.Forms.Label
    Friend WithEvents LblClockTitle As System.Windows.Forms.Label
    Friend WithEvents BtnLogErase As System.Windows.Forms.Button
    Friend WithEvents BtnGetLogData As System.Windows.Forms.Button
    Friend WithEvents BtnGetInfo As System.Windows.Forms.Button
    Friend WithEvents LblLogFileCount As System.Windows.Forms.Label
    Friend WithEvents LblLogFileCountTitle As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents LblDeviceVersionTitle As System.Windows.Forms.Label
    Friend WithEvents DgvLogFile As System.Windows.Forms.DataGridView
    Friend WithEvents ColNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColStartDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEndDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLogDataCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblLogSettingTitle As System.Windows.Forms.Label
    Friend WithEvents BtnLogSetting As System.Windows.Forms.Button
    Friend WithEvents GrpLed As System.Windows.Forms.GroupBox
    Friend WithEvents BtnLedSet As System.Windows.Forms.Button
    Friend WithEvents OptLedAutoOFF As System.Windows.Forms.RadioButton
    Friend WithEvents OptLedON As System.Windows.Forms.RadioButton
    Friend WithEvents OptLedOFF As System.Windows.Forms.RadioButton
    Friend WithEvents LblMakerSetupTitle As System.Windows.Forms.Label
    Friend WithEvents BtnMakerSetup As System.Windows.Forms.Button

End Class
