<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDataInfo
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GrpLogData = New System.Windows.Forms.GroupBox()
        Me.DgvMeasureData = New System.Windows.Forms.DataGridView()
        Me.GrpFileInfo = New System.Windows.Forms.GroupBox()
        Me.LblComment = New System.Windows.Forms.Label()
        Me.LblPerson = New System.Windows.Forms.Label()
        Me.LblMeasureLocation = New System.Windows.Forms.Label()
        Me.LblFileName = New System.Windows.Forms.Label()
        Me.LblFileNameTitle = New System.Windows.Forms.Label()
        Me.LblPersonTitle = New System.Windows.Forms.Label()
        Me.LblEndDateTime = New System.Windows.Forms.Label()
        Me.LblStartDateTime = New System.Windows.Forms.Label()
        Me.LblCommentTitle = New System.Windows.Forms.Label()
        Me.LblMeasureLocationTitle = New System.Windows.Forms.Label()
        Me.LblEndDateTimeTitle = New System.Windows.Forms.Label()
        Me.LblStartDateTimeTitle = New System.Windows.Forms.Label()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTemp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHumi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPowerFail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrpLogData.SuspendLayout()
        CType(Me.DgvMeasureData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFileInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpLogData
        '
        Me.GrpLogData.Controls.Add(Me.DgvMeasureData)
        Me.GrpLogData.Location = New System.Drawing.Point(346, 13)
        Me.GrpLogData.Name = "GrpLogData"
        Me.GrpLogData.Size = New System.Drawing.Size(524, 359)
        Me.GrpLogData.TabIndex = 1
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMeasureData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvMeasureData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMeasureData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.ColDateTime, Me.ColVelo, Me.ColTemp, Me.ColHumi, Me.colPowerFail})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMeasureData.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvMeasureData.Location = New System.Drawing.Point(6, 15)
        Me.DgvMeasureData.MultiSelect = False
        Me.DgvMeasureData.Name = "DgvMeasureData"
        Me.DgvMeasureData.RowHeadersVisible = False
        Me.DgvMeasureData.RowHeadersWidth = 40
        Me.DgvMeasureData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvMeasureData.RowTemplate.Height = 21
        Me.DgvMeasureData.RowTemplate.ReadOnly = True
        Me.DgvMeasureData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvMeasureData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvMeasureData.Size = New System.Drawing.Size(512, 334)
        Me.DgvMeasureData.TabIndex = 0
        '
        'GrpFileInfo
        '
        Me.GrpFileInfo.Controls.Add(Me.LblComment)
        Me.GrpFileInfo.Controls.Add(Me.LblPerson)
        Me.GrpFileInfo.Controls.Add(Me.LblMeasureLocation)
        Me.GrpFileInfo.Controls.Add(Me.LblFileName)
        Me.GrpFileInfo.Controls.Add(Me.LblFileNameTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblPersonTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblEndDateTime)
        Me.GrpFileInfo.Controls.Add(Me.LblStartDateTime)
        Me.GrpFileInfo.Controls.Add(Me.LblCommentTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblMeasureLocationTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblEndDateTimeTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblStartDateTimeTitle)
        Me.GrpFileInfo.Location = New System.Drawing.Point(12, 13)
        Me.GrpFileInfo.Name = "GrpFileInfo"
        Me.GrpFileInfo.Size = New System.Drawing.Size(328, 359)
        Me.GrpFileInfo.TabIndex = 9
        Me.GrpFileInfo.TabStop = False
        Me.GrpFileInfo.Text = "ファイル情報"
        '
        'LblComment
        '
        Me.LblComment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblComment.Location = New System.Drawing.Point(125, 168)
        Me.LblComment.Name = "LblComment"
        Me.LblComment.Size = New System.Drawing.Size(197, 181)
        Me.LblComment.TabIndex = 30
        '
        'LblPerson
        '
        Me.LblPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPerson.Location = New System.Drawing.Point(125, 135)
        Me.LblPerson.Name = "LblPerson"
        Me.LblPerson.Size = New System.Drawing.Size(197, 18)
        Me.LblPerson.TabIndex = 27
        Me.LblPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblMeasureLocation
        '
        Me.LblMeasureLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblMeasureLocation.Location = New System.Drawing.Point(125, 108)
        Me.LblMeasureLocation.Name = "LblMeasureLocation"
        Me.LblMeasureLocation.Size = New System.Drawing.Size(197, 18)
        Me.LblMeasureLocation.TabIndex = 25
        Me.LblMeasureLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFileName
        '
        Me.LblFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFileName.Location = New System.Drawing.Point(125, 29)
        Me.LblFileName.Name = "LblFileName"
        Me.LblFileName.Size = New System.Drawing.Size(197, 18)
        Me.LblFileName.TabIndex = 23
        Me.LblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFileNameTitle
        '
        Me.LblFileNameTitle.AutoSize = True
        Me.LblFileNameTitle.Location = New System.Drawing.Point(20, 32)
        Me.LblFileNameTitle.Name = "LblFileNameTitle"
        Me.LblFileNameTitle.Size = New System.Drawing.Size(51, 12)
        Me.LblFileNameTitle.TabIndex = 22
        Me.LblFileNameTitle.Text = "ファイル名"
        '
        'LblPersonTitle
        '
        Me.LblPersonTitle.AutoSize = True
        Me.LblPersonTitle.Location = New System.Drawing.Point(20, 138)
        Me.LblPersonTitle.Name = "LblPersonTitle"
        Me.LblPersonTitle.Size = New System.Drawing.Size(41, 12)
        Me.LblPersonTitle.TabIndex = 21
        Me.LblPersonTitle.Text = "記録者"
        '
        'LblEndDateTime
        '
        Me.LblEndDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEndDateTime.Location = New System.Drawing.Point(125, 81)
        Me.LblEndDateTime.Name = "LblEndDateTime"
        Me.LblEndDateTime.Size = New System.Drawing.Size(197, 18)
        Me.LblEndDateTime.TabIndex = 19
        Me.LblEndDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStartDateTime
        '
        Me.LblStartDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblStartDateTime.Location = New System.Drawing.Point(125, 56)
        Me.LblStartDateTime.Name = "LblStartDateTime"
        Me.LblStartDateTime.Size = New System.Drawing.Size(197, 18)
        Me.LblStartDateTime.TabIndex = 18
        Me.LblStartDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCommentTitle
        '
        Me.LblCommentTitle.AutoSize = True
        Me.LblCommentTitle.Location = New System.Drawing.Point(20, 169)
        Me.LblCommentTitle.Name = "LblCommentTitle"
        Me.LblCommentTitle.Size = New System.Drawing.Size(29, 12)
        Me.LblCommentTitle.TabIndex = 15
        Me.LblCommentTitle.Text = "備考"
        '
        'LblMeasureLocationTitle
        '
        Me.LblMeasureLocationTitle.AutoSize = True
        Me.LblMeasureLocationTitle.Location = New System.Drawing.Point(20, 111)
        Me.LblMeasureLocationTitle.Name = "LblMeasureLocationTitle"
        Me.LblMeasureLocationTitle.Size = New System.Drawing.Size(53, 12)
        Me.LblMeasureLocationTitle.TabIndex = 13
        Me.LblMeasureLocationTitle.Text = "測定場所"
        '
        'LblEndDateTimeTitle
        '
        Me.LblEndDateTimeTitle.AutoSize = True
        Me.LblEndDateTimeTitle.Location = New System.Drawing.Point(20, 84)
        Me.LblEndDateTimeTitle.Name = "LblEndDateTimeTitle"
        Me.LblEndDateTimeTitle.Size = New System.Drawing.Size(77, 12)
        Me.LblEndDateTimeTitle.TabIndex = 7
        Me.LblEndDateTimeTitle.Text = "記録終了日時"
        '
        'LblStartDateTimeTitle
        '
        Me.LblStartDateTimeTitle.AutoSize = True
        Me.LblStartDateTimeTitle.Location = New System.Drawing.Point(20, 59)
        Me.LblStartDateTimeTitle.Name = "LblStartDateTimeTitle"
        Me.LblStartDateTimeTitle.Size = New System.Drawing.Size(77, 12)
        Me.LblStartDateTimeTitle.TabIndex = 6
        Me.LblStartDateTimeTitle.Text = "記録開始日時"
        '
        'No
        '
        Me.No.DataPropertyName = "No"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.No.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColDateTime.DefaultCellStyle = DataGridViewCellStyle4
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "0.00"
        Me.ColVelo.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColVelo.Frozen = True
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "0.0"
        Me.ColTemp.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColTemp.Frozen = True
        Me.ColTemp.HeaderText = "温度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[℃]"
        Me.ColTemp.MinimumWidth = 75
        Me.ColTemp.Name = "ColTemp"
        Me.ColTemp.ReadOnly = True
        Me.ColTemp.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColTemp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColTemp.Width = 75
        '
        'ColHumi
        '
        Me.ColHumi.DataPropertyName = "Humi"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "0.0"
        Me.ColHumi.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColHumi.Frozen = True
        Me.ColHumi.HeaderText = "湿度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[%RH]"
        Me.ColHumi.MinimumWidth = 75
        Me.ColHumi.Name = "ColHumi"
        Me.ColHumi.ReadOnly = True
        Me.ColHumi.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColHumi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColHumi.Width = 75
        '
        'colPowerFail
        '
        Me.colPowerFail.DataPropertyName = "PowerFail"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colPowerFail.DefaultCellStyle = DataGridViewCellStyle8
        Me.colPowerFail.HeaderText = "停電"
        Me.colPowerFail.MinimumWidth = 50
        Me.colPowerFail.Name = "colPowerFail"
        Me.colPowerFail.ReadOnly = True
        Me.colPowerFail.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPowerFail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPowerFail.Width = 50
        '
        'FrmDataInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(883, 384)
        Me.Controls.Add(Me.GrpFileInfo)
        Me.Controls.Add(Me.GrpLogData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDataInfo"
        Me.Text = "測定情報"
        Me.GrpLogData.ResumeLayout(False)
        CType(Me.DgvMeasureData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFileInfo.ResumeLayout(False)
        Me.GrpFileInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpLogData As GroupBox
    Friend WithEvents DgvMeasureData As DataGridView
    Friend WithEvents GrpFileInfo As GroupBox
    Friend WithEvents LblPersonTitle As Label
    Friend WithEvents LblEndDateTime As Label
    Friend WithEvents LblStartDateTime As Label
    Friend WithEvents LblCommentTitle As Label
    Friend WithEvents LblMeasureLocationTitle As Label
    Friend WithEvents LblEndDateTimeTitle As Label
    Friend WithEvents LblStartDateTimeTitle As Label
    Friend WithEvents LblPerson As Label
    Friend WithEvents LblMeasureLocation As Label
    Friend WithEvents LblFileName As Label
    Friend WithEvents LblFileNameTitle As Label
    Friend WithEvents LblComment As Label
    Friend WithEvents No As DataGridViewTextBoxColumn
    Friend WithEvents ColDateTime As DataGridViewTextBoxColumn
    Friend WithEvents ColVelo As DataGridViewTextBoxColumn
    Friend WithEvents ColTemp As DataGridViewTextBoxColumn
    Friend WithEvents ColHumi As DataGridViewTextBoxColumn
    Friend WithEvents colPowerFail As DataGridViewTextBoxColumn
End Class
