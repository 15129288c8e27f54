<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogData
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GrpLogData = New System.Windows.Forms.GroupBox()
        Me.DgvMeasureData = New System.Windows.Forms.DataGridView()
        Me.LblFileSaveTitle = New System.Windows.Forms.Label()
        Me.LblStartDateTimeTitle = New System.Windows.Forms.Label()
        Me.GrpFileInfo = New System.Windows.Forms.GroupBox()
        Me.TxtPerson = New System.Windows.Forms.TextBox()
        Me.LblPersonTitle = New System.Windows.Forms.Label()
        Me.LblMemoTitle = New System.Windows.Forms.Label()
        Me.TxtComment = New System.Windows.Forms.TextBox()
        Me.LblMeasureLocationTitle = New System.Windows.Forms.Label()
        Me.TxtMeasureLocation = New System.Windows.Forms.TextBox()
        Me.TxtEndDateTime = New System.Windows.Forms.TextBox()
        Me.TxtStartDateTime = New System.Windows.Forms.TextBox()
        Me.LblEndDateTimeTitle = New System.Windows.Forms.Label()
        Me.LblReturnTitle = New System.Windows.Forms.Label()
        Me.DlgFileSave = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnDispGraph = New System.Windows.Forms.Button()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.BtnFileSave = New System.Windows.Forms.Button()
        Me.LblDispGraphTitle = New System.Windows.Forms.Label()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTemp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHumi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPowerFail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrpLogData.SuspendLayout()
        CType(Me.DgvMeasureData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFileInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpLogData
        '
        Me.GrpLogData.Controls.Add(Me.DgvMeasureData)
        Me.GrpLogData.Location = New System.Drawing.Point(12, 12)
        Me.GrpLogData.Name = "GrpLogData"
        Me.GrpLogData.Size = New System.Drawing.Size(521, 359)
        Me.GrpLogData.TabIndex = 0
        Me.GrpLogData.TabStop = False
        Me.GrpLogData.Text = "測定データ"
        '
        'DgvMeasureData
        '
        Me.DgvMeasureData.AllowUserToAddRows = False
        Me.DgvMeasureData.AllowUserToDeleteRows = False
        Me.DgvMeasureData.AllowUserToOrderColumns = True
        Me.DgvMeasureData.AllowUserToResizeColumns = False
        Me.DgvMeasureData.AllowUserToResizeRows = False
        Me.DgvMeasureData.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMeasureData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DgvMeasureData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMeasureData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.ColDateTime, Me.ColVelo, Me.ColTemp, Me.ColHumi, Me.ColPowerFail})
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMeasureData.DefaultCellStyle = DataGridViewCellStyle24
        Me.DgvMeasureData.Location = New System.Drawing.Point(6, 17)
        Me.DgvMeasureData.MultiSelect = False
        Me.DgvMeasureData.Name = "DgvMeasureData"
        Me.DgvMeasureData.RowHeadersVisible = False
        Me.DgvMeasureData.RowHeadersWidth = 40
        Me.DgvMeasureData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvMeasureData.RowTemplate.Height = 21
        Me.DgvMeasureData.RowTemplate.ReadOnly = True
        Me.DgvMeasureData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvMeasureData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvMeasureData.Size = New System.Drawing.Size(510, 334)
        Me.DgvMeasureData.TabIndex = 1
        '
        'LblFileSaveTitle
        '
        Me.LblFileSaveTitle.Location = New System.Drawing.Point(615, 75)
        Me.LblFileSaveTitle.Name = "LblFileSaveTitle"
        Me.LblFileSaveTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblFileSaveTitle.TabIndex = 5
        Me.LblFileSaveTitle.Text = "保存"
        Me.LblFileSaveTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStartDateTimeTitle
        '
        Me.LblStartDateTimeTitle.AutoSize = True
        Me.LblStartDateTimeTitle.Location = New System.Drawing.Point(6, 21)
        Me.LblStartDateTimeTitle.Name = "LblStartDateTimeTitle"
        Me.LblStartDateTimeTitle.Size = New System.Drawing.Size(77, 12)
        Me.LblStartDateTimeTitle.TabIndex = 6
        Me.LblStartDateTimeTitle.Text = "記録開始日時"
        '
        'GrpFileInfo
        '
        Me.GrpFileInfo.Controls.Add(Me.TxtPerson)
        Me.GrpFileInfo.Controls.Add(Me.LblPersonTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblMemoTitle)
        Me.GrpFileInfo.Controls.Add(Me.TxtComment)
        Me.GrpFileInfo.Controls.Add(Me.LblMeasureLocationTitle)
        Me.GrpFileInfo.Controls.Add(Me.TxtMeasureLocation)
        Me.GrpFileInfo.Controls.Add(Me.TxtEndDateTime)
        Me.GrpFileInfo.Controls.Add(Me.TxtStartDateTime)
        Me.GrpFileInfo.Controls.Add(Me.LblEndDateTimeTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblStartDateTimeTitle)
        Me.GrpFileInfo.Location = New System.Drawing.Point(539, 117)
        Me.GrpFileInfo.Name = "GrpFileInfo"
        Me.GrpFileInfo.Size = New System.Drawing.Size(292, 254)
        Me.GrpFileInfo.TabIndex = 7
        Me.GrpFileInfo.TabStop = False
        Me.GrpFileInfo.Text = "ファイル情報"
        '
        'TxtPerson
        '
        Me.TxtPerson.Location = New System.Drawing.Point(89, 93)
        Me.TxtPerson.MaxLength = 23
        Me.TxtPerson.Name = "TxtPerson"
        Me.TxtPerson.Size = New System.Drawing.Size(197, 19)
        Me.TxtPerson.TabIndex = 6
        '
        'LblPersonTitle
        '
        Me.LblPersonTitle.AutoSize = True
        Me.LblPersonTitle.Location = New System.Drawing.Point(6, 96)
        Me.LblPersonTitle.Name = "LblPersonTitle"
        Me.LblPersonTitle.Size = New System.Drawing.Size(41, 12)
        Me.LblPersonTitle.TabIndex = 18
        Me.LblPersonTitle.Text = "記録者"
        '
        'LblMemoTitle
        '
        Me.LblMemoTitle.AutoSize = True
        Me.LblMemoTitle.Location = New System.Drawing.Point(6, 121)
        Me.LblMemoTitle.Name = "LblMemoTitle"
        Me.LblMemoTitle.Size = New System.Drawing.Size(29, 12)
        Me.LblMemoTitle.TabIndex = 15
        Me.LblMemoTitle.Text = "備考"
        '
        'TxtComment
        '
        Me.TxtComment.Location = New System.Drawing.Point(89, 118)
        Me.TxtComment.MaxLength = 200
        Me.TxtComment.Multiline = True
        Me.TxtComment.Name = "TxtComment"
        Me.TxtComment.Size = New System.Drawing.Size(197, 128)
        Me.TxtComment.TabIndex = 7
        '
        'LblMeasureLocationTitle
        '
        Me.LblMeasureLocationTitle.AutoSize = True
        Me.LblMeasureLocationTitle.Location = New System.Drawing.Point(6, 71)
        Me.LblMeasureLocationTitle.Name = "LblMeasureLocationTitle"
        Me.LblMeasureLocationTitle.Size = New System.Drawing.Size(53, 12)
        Me.LblMeasureLocationTitle.TabIndex = 13
        Me.LblMeasureLocationTitle.Text = "測定場所"
        '
        'TxtMeasureLocation
        '
        Me.TxtMeasureLocation.Location = New System.Drawing.Point(89, 68)
        Me.TxtMeasureLocation.MaxLength = 23
        Me.TxtMeasureLocation.Name = "TxtMeasureLocation"
        Me.TxtMeasureLocation.Size = New System.Drawing.Size(197, 19)
        Me.TxtMeasureLocation.TabIndex = 4
        '
        'TxtEndDateTime
        '
        Me.TxtEndDateTime.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEndDateTime.Location = New System.Drawing.Point(89, 43)
        Me.TxtEndDateTime.Name = "TxtEndDateTime"
        Me.TxtEndDateTime.ReadOnly = True
        Me.TxtEndDateTime.Size = New System.Drawing.Size(197, 19)
        Me.TxtEndDateTime.TabIndex = 2
        '
        'TxtStartDateTime
        '
        Me.TxtStartDateTime.BackColor = System.Drawing.SystemColors.Window
        Me.TxtStartDateTime.Location = New System.Drawing.Point(89, 18)
        Me.TxtStartDateTime.Name = "TxtStartDateTime"
        Me.TxtStartDateTime.ReadOnly = True
        Me.TxtStartDateTime.Size = New System.Drawing.Size(197, 19)
        Me.TxtStartDateTime.TabIndex = 1
        '
        'LblEndDateTimeTitle
        '
        Me.LblEndDateTimeTitle.AutoSize = True
        Me.LblEndDateTimeTitle.Location = New System.Drawing.Point(6, 46)
        Me.LblEndDateTimeTitle.Name = "LblEndDateTimeTitle"
        Me.LblEndDateTimeTitle.Size = New System.Drawing.Size(77, 12)
        Me.LblEndDateTimeTitle.TabIndex = 7
        Me.LblEndDateTimeTitle.Text = "記録終了日時"
        '
        'LblReturnTitle
        '
        Me.LblReturnTitle.Location = New System.Drawing.Point(780, 75)
        Me.LblReturnTitle.Name = "LblReturnTitle"
        Me.LblReturnTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblReturnTitle.TabIndex = 9
        Me.LblReturnTitle.Text = "戻る"
        Me.LblReturnTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnDispGraph
        '
        Me.BtnDispGraph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDispGraph.Image = My.Resources.Resources.imgGraph
        Me.BtnDispGraph.Location = New System.Drawing.Point(687, 29)
        Me.BtnDispGraph.Name = "BtnDispGraph"
        Me.BtnDispGraph.Size = New System.Drawing.Size(48, 43)
        Me.BtnDispGraph.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.BtnDispGraph, "測定データをグラフ表示します")
        Me.BtnDispGraph.UseVisualStyleBackColor = True
        '
        'BtnReturn
        '
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnReturn.Image = My.Resources.Resources.imgBack
        Me.BtnReturn.Location = New System.Drawing.Point(782, 29)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(48, 43)
        Me.BtnReturn.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.BtnReturn, "メイン画面に戻ります")
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'BtnFileSave
        '
        Me.BtnFileSave.Image = My.Resources.Resources.imgFileSave
        Me.BtnFileSave.Location = New System.Drawing.Point(617, 29)
        Me.BtnFileSave.Name = "BtnFileSave"
        Me.BtnFileSave.Size = New System.Drawing.Size(48, 43)
        Me.BtnFileSave.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.BtnFileSave, "データをファイルに保存します")
        Me.BtnFileSave.UseVisualStyleBackColor = True
        '
        'LblDispGraphTitle
        '
        Me.LblDispGraphTitle.Location = New System.Drawing.Point(679, 75)
        Me.LblDispGraphTitle.Name = "LblDispGraphTitle"
        Me.LblDispGraphTitle.Size = New System.Drawing.Size(70, 23)
        Me.LblDispGraphTitle.TabIndex = 11
        Me.LblDispGraphTitle.Text = "グラフ表示"
        Me.LblDispGraphTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'No
        '
        Me.No.DataPropertyName = "No"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N0"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.No.DefaultCellStyle = DataGridViewCellStyle25
        Me.No.Frozen = True
        Me.No.HeaderText = "No"
        Me.No.MinimumWidth = 50
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.No.Width = 50
        '
        'ColDateTime
        '
        Me.ColDateTime.DataPropertyName = "MeasureDateTime"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColDateTime.DefaultCellStyle = DataGridViewCellStyle26
        Me.ColDateTime.Frozen = True
        Me.ColDateTime.HeaderText = "測定日時"
        Me.ColDateTime.MinimumWidth = 60
        Me.ColDateTime.Name = "ColDateTime"
        Me.ColDateTime.ReadOnly = True
        Me.ColDateTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColDateTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColDateTime.Width = 160
        '
        'ColVelo
        '
        Me.ColVelo.DataPropertyName = "Velo"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "0.00"
        Me.ColVelo.DefaultCellStyle = DataGridViewCellStyle27
        Me.ColVelo.HeaderText = "風速" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[m/sec]"
        Me.ColVelo.MinimumWidth = 75
        Me.ColVelo.Name = "ColVelo"
        Me.ColVelo.ReadOnly = True
        Me.ColVelo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColVelo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColVelo.Width = 75
        '
        'ColTemp
        '
        Me.ColTemp.DataPropertyName = "Temp"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "0.0"
        Me.ColTemp.DefaultCellStyle = DataGridViewCellStyle28
        Me.ColTemp.HeaderText = "温度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[℃]"
        Me.ColTemp.MinimumWidth = 75
        Me.ColTemp.Name = "ColTemp"
        Me.ColTemp.ReadOnly = True
        Me.ColTemp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColTemp.Width = 75
        '
        'ColHumi
        '
        Me.ColHumi.DataPropertyName = "Humi"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "0.0"
        Me.ColHumi.DefaultCellStyle = DataGridViewCellStyle29
        Me.ColHumi.HeaderText = "湿度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[%RH]"
        Me.ColHumi.MinimumWidth = 75
        Me.ColHumi.Name = "ColHumi"
        Me.ColHumi.ReadOnly = True
        Me.ColHumi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColHumi.Width = 75
        '
        'ColPowerFail
        '
        Me.ColPowerFail.DataPropertyName = "PowerFail"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColPowerFail.DefaultCellStyle = DataGridViewCellStyle30
        Me.ColPowerFail.HeaderText = "停電"
        Me.ColPowerFail.MinimumWidth = 50
        Me.ColPowerFail.Name = "ColPowerFail"
        Me.ColPowerFail.ReadOnly = True
        Me.ColPowerFail.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPowerFail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPowerFail.Width = 50
        '
        'FrmLogData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 383)
        Me.Controls.Add(Me.LblDispGraphTitle)
        Me.Controls.Add(Me.BtnDispGraph)
        Me.Controls.Add(Me.LblReturnTitle)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.GrpFileInfo)
        Me.Controls.Add(Me.LblFileSaveTitle)
        Me.Controls.Add(Me.BtnFileSave)
        Me.Controls.Add(Me.GrpLogData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLogData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ログデータ表示"
        Me.GrpLogData.ResumeLayout(False)
        CType(Me.DgvMeasureData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFileInfo.ResumeLayout(False)
        Me.GrpFileInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpLogData As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFileSave As System.Windows.Forms.Button
    Friend WithEvents LblFileSaveTitle As System.Windows.Forms.Label
    Friend WithEvents LblStartDateTimeTitle As System.Windows.Forms.Label
    Friend WithEvents GrpFileInfo As System.Windows.Forms.GroupBox
    Friend WithEvents LblMemoTitle As System.Windows.Forms.Label
    Friend WithEvents TxtComment As System.Windows.Forms.TextBox
    Friend WithEvents LblMeasureLocationTitle As System.Windows.Forms.Label
    Friend WithEvents TxtMeasureLocation As System.Windows.Forms.TextBox
    Friend WithEvents TxtEndDateTime As System.Windows.Forms.TextBox
    Friend WithEvents TxtStartDateTime As System.Windows.Forms.TextBox
    Friend WithEvents LblEndDateTimeTitle As System.Windows.Forms.Label
    Friend WithEvents LblReturnTitle As System.Windows.Forms.Label
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents DlgFileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblDispGraphTitle As System.Windows.Forms.Label
    Friend WithEvents BtnDispGraph As System.Windows.Forms.Button
    Friend WithEvents TxtPerson As TextBox
    Friend WithEvents LblPersonTitle As Label
    Friend WithEvents DgvMeasureData As DataGridView
    Friend WithEvents No As DataGridViewTextBoxColumn
    Friend WithEvents ColDateTime As DataGridViewTextBoxColumn
    Friend WithEvents ColVelo As DataGridViewTextBoxColumn
    Friend WithEvents ColTemp As DataGridViewTextBoxColumn
    Friend WithEvents ColHumi As DataGridViewTextBoxColumn
    Friend WithEvents ColPowerFail As DataGridViewTextBoxColumn
End Class
