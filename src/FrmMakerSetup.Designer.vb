<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMakerSetup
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
    ' The six point rows of each group (standard value, unit, start button, measured value,
    ' status) are added in code by FrmMakerSetup_Load.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GrpTemp = New System.Windows.Forms.GroupBox()
        Me.LblTempLineTypeTitle = New System.Windows.Forms.Label()
        Me.CmbTempLineType = New System.Windows.Forms.ComboBox()
        Me.LblTempSampleTimeTitle = New System.Windows.Forms.Label()
        Me.NudTempSampleTime = New System.Windows.Forms.NumericUpDown()
        Me.LblTempSecond = New System.Windows.Forms.Label()
        Me.DgvTempCoefs = New System.Windows.Forms.DataGridView()
        Me.LblTempReadType = New System.Windows.Forms.Label()
        Me.BtnTempCalc = New System.Windows.Forms.Button()
        Me.BtnTempWrite = New System.Windows.Forms.Button()
        Me.BtnTempRead = New System.Windows.Forms.Button()
        Me.BtnTempInit = New System.Windows.Forms.Button()
        Me.LblTempMessage = New System.Windows.Forms.Label()
        Me.GrpHumi = New System.Windows.Forms.GroupBox()
        Me.LblHumiLineTypeTitle = New System.Windows.Forms.Label()
        Me.CmbHumiLineType = New System.Windows.Forms.ComboBox()
        Me.LblHumiSampleTimeTitle = New System.Windows.Forms.Label()
        Me.NudHumiSampleTime = New System.Windows.Forms.NumericUpDown()
        Me.LblHumiSecond = New System.Windows.Forms.Label()
        Me.DgvHumiCoefs = New System.Windows.Forms.DataGridView()
        Me.LblHumiReadType = New System.Windows.Forms.Label()
        Me.BtnHumiCalc = New System.Windows.Forms.Button()
        Me.BtnHumiWrite = New System.Windows.Forms.Button()
        Me.BtnHumiRead = New System.Windows.Forms.Button()
        Me.BtnHumiInit = New System.Windows.Forms.Button()
        Me.LblHumiMessage = New System.Windows.Forms.Label()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.LblReturnTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GrpTemp.SuspendLayout()
        CType(Me.NudTempSampleTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvTempCoefs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpHumi.SuspendLayout()
        CType(Me.NudHumiSampleTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvHumiCoefs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrpTemp
        '
        Me.GrpTemp.Controls.Add(Me.LblTempLineTypeTitle)
        Me.GrpTemp.Controls.Add(Me.CmbTempLineType)
        Me.GrpTemp.Controls.Add(Me.LblTempSampleTimeTitle)
        Me.GrpTemp.Controls.Add(Me.NudTempSampleTime)
        Me.GrpTemp.Controls.Add(Me.LblTempSecond)
        Me.GrpTemp.Controls.Add(Me.DgvTempCoefs)
        Me.GrpTemp.Controls.Add(Me.LblTempReadType)
        Me.GrpTemp.Controls.Add(Me.BtnTempCalc)
        Me.GrpTemp.Controls.Add(Me.BtnTempWrite)
        Me.GrpTemp.Controls.Add(Me.BtnTempRead)
        Me.GrpTemp.Controls.Add(Me.BtnTempInit)
        Me.GrpTemp.Controls.Add(Me.LblTempMessage)
        Me.GrpTemp.Location = New System.Drawing.Point(12, 12)
        Me.GrpTemp.Name = "GrpTemp"
        Me.GrpTemp.Size = New System.Drawing.Size(665, 262)
        Me.GrpTemp.TabIndex = 0
        Me.GrpTemp.TabStop = False
        Me.GrpTemp.Text = "温度校正"
        '
        'LblTempLineTypeTitle
        '
        Me.LblTempLineTypeTitle.Location = New System.Drawing.Point(385, 20)
        Me.LblTempLineTypeTitle.Name = "LblTempLineTypeTitle"
        Me.LblTempLineTypeTitle.Size = New System.Drawing.Size(95, 20)
        Me.LblTempLineTypeTitle.TabIndex = 1
        Me.LblTempLineTypeTitle.Text = "線種"
        Me.LblTempLineTypeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTempLineType
        '
        Me.CmbTempLineType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTempLineType.Items.AddRange(New Object() {"0", "1"})
        Me.CmbTempLineType.Location = New System.Drawing.Point(480, 20)
        Me.CmbTempLineType.Name = "CmbTempLineType"
        Me.CmbTempLineType.Size = New System.Drawing.Size(60, 20)
        Me.CmbTempLineType.TabIndex = 2
        '
        'LblTempSampleTimeTitle
        '
        Me.LblTempSampleTimeTitle.Location = New System.Drawing.Point(385, 46)
        Me.LblTempSampleTimeTitle.Name = "LblTempSampleTimeTitle"
        Me.LblTempSampleTimeTitle.Size = New System.Drawing.Size(95, 20)
        Me.LblTempSampleTimeTitle.TabIndex = 3
        Me.LblTempSampleTimeTitle.Text = "サンプリング時間"
        Me.LblTempSampleTimeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NudTempSampleTime
        '
        Me.NudTempSampleTime.Location = New System.Drawing.Point(480, 46)
        Me.NudTempSampleTime.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NudTempSampleTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NudTempSampleTime.Name = "NudTempSampleTime"
        Me.NudTempSampleTime.Size = New System.Drawing.Size(60, 19)
        Me.NudTempSampleTime.TabIndex = 4
        Me.NudTempSampleTime.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'LblTempSecond
        '
        Me.LblTempSecond.Location = New System.Drawing.Point(545, 46)
        Me.LblTempSecond.Name = "LblTempSecond"
        Me.LblTempSecond.Size = New System.Drawing.Size(30, 20)
        Me.LblTempSecond.TabIndex = 5
        Me.LblTempSecond.Text = "秒"
        Me.LblTempSecond.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DgvTempCoefs
        '
        Me.DgvTempCoefs.AllowUserToAddRows = False
        Me.DgvTempCoefs.AllowUserToDeleteRows = False
        Me.DgvTempCoefs.AllowUserToResizeRows = False
        Me.DgvTempCoefs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvTempCoefs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvTempCoefs.Location = New System.Drawing.Point(385, 72)
        Me.DgvTempCoefs.Name = "DgvTempCoefs"
        Me.DgvTempCoefs.ReadOnly = True
        Me.DgvTempCoefs.RowHeadersVisible = False
        Me.DgvTempCoefs.RowTemplate.Height = 21
        Me.DgvTempCoefs.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DgvTempCoefs.Size = New System.Drawing.Size(270, 130)
        Me.DgvTempCoefs.TabIndex = 6
        '
        'LblTempReadType
        '
        Me.LblTempReadType.Location = New System.Drawing.Point(385, 206)
        Me.LblTempReadType.Name = "LblTempReadType"
        Me.LblTempReadType.Size = New System.Drawing.Size(270, 20)
        Me.LblTempReadType.TabIndex = 7
        Me.LblTempReadType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnTempCalc
        '
        Me.BtnTempCalc.Location = New System.Drawing.Point(10, 200)
        Me.BtnTempCalc.Name = "BtnTempCalc"
        Me.BtnTempCalc.Size = New System.Drawing.Size(85, 25)
        Me.BtnTempCalc.TabIndex = 8
        Me.BtnTempCalc.Text = "係数計算"
        Me.ToolTip1.SetToolTip(Me.BtnTempCalc, "6ポイントの測定値と基準値から補正係数を計算します")
        Me.BtnTempCalc.UseVisualStyleBackColor = True
        '
        'BtnTempWrite
        '
        Me.BtnTempWrite.Location = New System.Drawing.Point(100, 200)
        Me.BtnTempWrite.Name = "BtnTempWrite"
        Me.BtnTempWrite.Size = New System.Drawing.Size(85, 25)
        Me.BtnTempWrite.TabIndex = 9
        Me.BtnTempWrite.Text = "係数書込み"
        Me.ToolTip1.SetToolTip(Me.BtnTempWrite, "計算した補正係数を本体に書き込みます")
        Me.BtnTempWrite.UseVisualStyleBackColor = True
        '
        'BtnTempRead
        '
        Me.BtnTempRead.Location = New System.Drawing.Point(190, 200)
        Me.BtnTempRead.Name = "BtnTempRead"
        Me.BtnTempRead.Size = New System.Drawing.Size(85, 25)
        Me.BtnTempRead.TabIndex = 10
        Me.BtnTempRead.Text = "係数読出し"
        Me.ToolTip1.SetToolTip(Me.BtnTempRead, "本体の補正係数を読み出します")
        Me.BtnTempRead.UseVisualStyleBackColor = True
        '
        'BtnTempInit
        '
        Me.BtnTempInit.Location = New System.Drawing.Point(280, 200)
        Me.BtnTempInit.Name = "BtnTempInit"
        Me.BtnTempInit.Size = New System.Drawing.Size(85, 25)
        Me.BtnTempInit.TabIndex = 11
        Me.BtnTempInit.Text = "係数初期化"
        Me.ToolTip1.SetToolTip(Me.BtnTempInit, "本体の補正係数を初期値に戻します")
        Me.BtnTempInit.UseVisualStyleBackColor = True
        '
        'LblTempMessage
        '
        Me.LblTempMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTempMessage.Location = New System.Drawing.Point(10, 232)
        Me.LblTempMessage.Name = "LblTempMessage"
        Me.LblTempMessage.Size = New System.Drawing.Size(355, 20)
        Me.LblTempMessage.TabIndex = 12
        Me.LblTempMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpHumi
        '
        Me.GrpHumi.Controls.Add(Me.LblHumiLineTypeTitle)
        Me.GrpHumi.Controls.Add(Me.CmbHumiLineType)
        Me.GrpHumi.Controls.Add(Me.LblHumiSampleTimeTitle)
        Me.GrpHumi.Controls.Add(Me.NudHumiSampleTime)
        Me.GrpHumi.Controls.Add(Me.LblHumiSecond)
        Me.GrpHumi.Controls.Add(Me.DgvHumiCoefs)
        Me.GrpHumi.Controls.Add(Me.LblHumiReadType)
        Me.GrpHumi.Controls.Add(Me.BtnHumiCalc)
        Me.GrpHumi.Controls.Add(Me.BtnHumiWrite)
        Me.GrpHumi.Controls.Add(Me.BtnHumiRead)
        Me.GrpHumi.Controls.Add(Me.BtnHumiInit)
        Me.GrpHumi.Controls.Add(Me.LblHumiMessage)
        Me.GrpHumi.Location = New System.Drawing.Point(12, 284)
        Me.GrpHumi.Name = "GrpHumi"
        Me.GrpHumi.Size = New System.Drawing.Size(665, 262)
        Me.GrpHumi.TabIndex = 1
        Me.GrpHumi.TabStop = False
        Me.GrpHumi.Text = "湿度校正"
        '
        'LblHumiLineTypeTitle
        '
        Me.LblHumiLineTypeTitle.Location = New System.Drawing.Point(385, 20)
        Me.LblHumiLineTypeTitle.Name = "LblHumiLineTypeTitle"
        Me.LblHumiLineTypeTitle.Size = New System.Drawing.Size(95, 20)
        Me.LblHumiLineTypeTitle.TabIndex = 1
        Me.LblHumiLineTypeTitle.Text = "線種"
        Me.LblHumiLineTypeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbHumiLineType
        '
        Me.CmbHumiLineType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbHumiLineType.Items.AddRange(New Object() {"0", "1"})
        Me.CmbHumiLineType.Location = New System.Drawing.Point(480, 20)
        Me.CmbHumiLineType.Name = "CmbHumiLineType"
        Me.CmbHumiLineType.Size = New System.Drawing.Size(60, 20)
        Me.CmbHumiLineType.TabIndex = 2
        '
        'LblHumiSampleTimeTitle
        '
        Me.LblHumiSampleTimeTitle.Location = New System.Drawing.Point(385, 46)
        Me.LblHumiSampleTimeTitle.Name = "LblHumiSampleTimeTitle"
        Me.LblHumiSampleTimeTitle.Size = New System.Drawing.Size(95, 20)
        Me.LblHumiSampleTimeTitle.TabIndex = 3
        Me.LblHumiSampleTimeTitle.Text = "サンプリング時間"
        Me.LblHumiSampleTimeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NudHumiSampleTime
        '
        Me.NudHumiSampleTime.Location = New System.Drawing.Point(480, 46)
        Me.NudHumiSampleTime.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NudHumiSampleTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NudHumiSampleTime.Name = "NudHumiSampleTime"
        Me.NudHumiSampleTime.Size = New System.Drawing.Size(60, 19)
        Me.NudHumiSampleTime.TabIndex = 4
        Me.NudHumiSampleTime.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'LblHumiSecond
        '
        Me.LblHumiSecond.Location = New System.Drawing.Point(545, 46)
        Me.LblHumiSecond.Name = "LblHumiSecond"
        Me.LblHumiSecond.Size = New System.Drawing.Size(30, 20)
        Me.LblHumiSecond.TabIndex = 5
        Me.LblHumiSecond.Text = "秒"
        Me.LblHumiSecond.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DgvHumiCoefs
        '
        Me.DgvHumiCoefs.AllowUserToAddRows = False
        Me.DgvHumiCoefs.AllowUserToDeleteRows = False
        Me.DgvHumiCoefs.AllowUserToResizeRows = False
        Me.DgvHumiCoefs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvHumiCoefs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvHumiCoefs.Location = New System.Drawing.Point(385, 72)
        Me.DgvHumiCoefs.Name = "DgvHumiCoefs"
        Me.DgvHumiCoefs.ReadOnly = True
        Me.DgvHumiCoefs.RowHeadersVisible = False
        Me.DgvHumiCoefs.RowTemplate.Height = 21
        Me.DgvHumiCoefs.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DgvHumiCoefs.Size = New System.Drawing.Size(270, 130)
        Me.DgvHumiCoefs.TabIndex = 6
        '
        'LblHumiReadType
        '
        Me.LblHumiReadType.Location = New System.Drawing.Point(385, 206)
        Me.LblHumiReadType.Name = "LblHumiReadType"
        Me.LblHumiReadType.Size = New System.Drawing.Size(270, 20)
        Me.LblHumiReadType.TabIndex = 7
        Me.LblHumiReadType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnHumiCalc
        '
        Me.BtnHumiCalc.Location = New System.Drawing.Point(10, 200)
        Me.BtnHumiCalc.Name = "BtnHumiCalc"
        Me.BtnHumiCalc.Size = New System.Drawing.Size(85, 25)
        Me.BtnHumiCalc.TabIndex = 8
        Me.BtnHumiCalc.Text = "係数計算"
        Me.ToolTip1.SetToolTip(Me.BtnHumiCalc, "6ポイントの測定値と基準値から補正係数を計算します")
        Me.BtnHumiCalc.UseVisualStyleBackColor = True
        '
        'BtnHumiWrite
        '
        Me.BtnHumiWrite.Location = New System.Drawing.Point(100, 200)
        Me.BtnHumiWrite.Name = "BtnHumiWrite"
        Me.BtnHumiWrite.Size = New System.Drawing.Size(85, 25)
        Me.BtnHumiWrite.TabIndex = 9
        Me.BtnHumiWrite.Text = "係数書込み"
        Me.ToolTip1.SetToolTip(Me.BtnHumiWrite, "計算した補正係数を本体に書き込みます")
        Me.BtnHumiWrite.UseVisualStyleBackColor = True
        '
        'BtnHumiRead
        '
        Me.BtnHumiRead.Location = New System.Drawing.Point(190, 200)
        Me.BtnHumiRead.Name = "BtnHumiRead"
        Me.BtnHumiRead.Size = New System.Drawing.Size(85, 25)
        Me.BtnHumiRead.TabIndex = 10
        Me.BtnHumiRead.Text = "係数読出し"
        Me.ToolTip1.SetToolTip(Me.BtnHumiRead, "本体の補正係数を読み出します")
        Me.BtnHumiRead.UseVisualStyleBackColor = True
        '
        'BtnHumiInit
        '
        Me.BtnHumiInit.Location = New System.Drawing.Point(280, 200)
        Me.BtnHumiInit.Name = "BtnHumiInit"
        Me.BtnHumiInit.Size = New System.Drawing.Size(85, 25)
        Me.BtnHumiInit.TabIndex = 11
        Me.BtnHumiInit.Text = "係数初期化"
        Me.ToolTip1.SetToolTip(Me.BtnHumiInit, "本体の補正係数を初期値に戻します")
        Me.BtnHumiInit.UseVisualStyleBackColor = True
        '
        'LblHumiMessage
        '
        Me.LblHumiMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblHumiMessage.Location = New System.Drawing.Point(10, 232)
        Me.LblHumiMessage.Name = "LblHumiMessage"
        Me.LblHumiMessage.Size = New System.Drawing.Size(355, 20)
        Me.LblHumiMessage.TabIndex = 12
        Me.LblHumiMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnReturn
        '
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnReturn.Image = My.Resources.Resources.imgBack
        Me.BtnReturn.Location = New System.Drawing.Point(691, 20)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(48, 43)
        Me.BtnReturn.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.BtnReturn, "メイン画面に戻ります")
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'LblReturnTitle
        '
        Me.LblReturnTitle.Location = New System.Drawing.Point(690, 66)
        Me.LblReturnTitle.Name = "LblReturnTitle"
        Me.LblReturnTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblReturnTitle.TabIndex = 3
        Me.LblReturnTitle.Text = "戻る"
        Me.LblReturnTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmMakerSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 558)
        Me.Controls.Add(Me.LblReturnTitle)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.GrpHumi)
        Me.Controls.Add(Me.GrpTemp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMakerSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "メーカーエンジニアメニュー"
        Me.GrpTemp.ResumeLayout(False)
        CType(Me.NudTempSampleTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvTempCoefs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpHumi.ResumeLayout(False)
        CType(Me.NudHumiSampleTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvHumiCoefs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpTemp As GroupBox
    Friend WithEvents LblTempLineTypeTitle As Label
    Friend WithEvents CmbTempLineType As ComboBox
    Friend WithEvents LblTempSampleTimeTitle As Label
    Friend WithEvents NudTempSampleTime As NumericUpDown
    Friend WithEvents LblTempSecond As Label
    Friend WithEvents DgvTempCoefs As DataGridView
    Friend WithEvents LblTempReadType As Label
    Friend WithEvents BtnTempCalc As Button
    Friend WithEvents BtnTempWrite As Button
    Friend WithEvents BtnTempRead As Button
    Friend WithEvents BtnTempInit As Button
    Friend WithEvents LblTempMessage As Label
    Friend WithEvents GrpHumi As GroupBox
    Friend WithEvents LblHumiLineTypeTitle As Label
    Friend WithEvents CmbHumiLineType As ComboBox
    Friend WithEvents LblHumiSampleTimeTitle As Label
    Friend WithEvents NudHumiSampleTime As NumericUpDown
    Friend WithEvents LblHumiSecond As Label
    Friend WithEvents DgvHumiCoefs As DataGridView
    Friend WithEvents LblHumiReadType As Label
    Friend WithEvents BtnHumiCalc As Button
    Friend WithEvents BtnHumiWrite As Button
    Friend WithEvents BtnHumiRead As Button
    Friend WithEvents BtnHumiInit As Button
    Friend WithEvents LblHumiMessage As Label
    Friend WithEvents BtnReturn As Button
    Friend WithEvents LblReturnTitle As Label
    Friend WithEvents ToolTip1 As ToolTip
End Class
