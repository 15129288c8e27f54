<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFilemanage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFilemanage))
        Me.LstDataFile = New System.Windows.Forms.ListBox()
        Me.GrpFileInfo = New System.Windows.Forms.GroupBox()
        Me.LblComment = New System.Windows.Forms.Label()
        Me.LblPerson = New System.Windows.Forms.Label()
        Me.LblMeasureLocation = New System.Windows.Forms.Label()
        Me.LblPersonTitle = New System.Windows.Forms.Label()
        Me.LblEndDateTime = New System.Windows.Forms.Label()
        Me.LblStartDateTime = New System.Windows.Forms.Label()
        Me.LblCommentTitle = New System.Windows.Forms.Label()
        Me.LblMeasureLocationTitle = New System.Windows.Forms.Label()
        Me.LblEndDateTimeTitle = New System.Windows.Forms.Label()
        Me.LblStartDateTimeTitle = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblExitTitle = New System.Windows.Forms.Label()
        Me.LblPrintTitle = New System.Windows.Forms.Label()
        Me.LblDispGraphTitle = New System.Windows.Forms.Label()
        Me.LblFileDeleteTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnDispGraph = New System.Windows.Forms.Button()
        Me.BtnFileDelete = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.DlgCSVFileSave = New System.Windows.Forms.SaveFileDialog()
        Me.PrtFileDoc = New System.Drawing.Printing.PrintDocument()
        Me.PrtPreView = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrtDlg = New System.Windows.Forms.PrintDialog()
        Me.GrpFileInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LstDataFile
        '
        Me.LstDataFile.FormattingEnabled = True
        Me.LstDataFile.ItemHeight = 12
        Me.LstDataFile.Location = New System.Drawing.Point(6, 18)
        Me.LstDataFile.Name = "LstDataFile"
        Me.LstDataFile.Size = New System.Drawing.Size(212, 328)
        Me.LstDataFile.TabIndex = 0
        Me.LstDataFile.TabStop = False
        Me.ToolTip1.SetToolTip(Me.LstDataFile, "保存されているログデータファイルを表示します")
        '
        'GrpFileInfo
        '
        Me.GrpFileInfo.Controls.Add(Me.LblComment)
        Me.GrpFileInfo.Controls.Add(Me.LblPerson)
        Me.GrpFileInfo.Controls.Add(Me.LblMeasureLocation)
        Me.GrpFileInfo.Controls.Add(Me.LblPersonTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblEndDateTime)
        Me.GrpFileInfo.Controls.Add(Me.LblStartDateTime)
        Me.GrpFileInfo.Controls.Add(Me.LblCommentTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblMeasureLocationTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblEndDateTimeTitle)
        Me.GrpFileInfo.Controls.Add(Me.LblStartDateTimeTitle)
        Me.GrpFileInfo.Location = New System.Drawing.Point(264, 120)
        Me.GrpFileInfo.Name = "GrpFileInfo"
        Me.GrpFileInfo.Size = New System.Drawing.Size(328, 254)
        Me.GrpFileInfo.TabIndex = 8
        Me.GrpFileInfo.TabStop = False
        Me.GrpFileInfo.Text = "ファイル情報"
        '
        'LblComment
        '
        Me.LblComment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblComment.Location = New System.Drawing.Point(125, 124)
        Me.LblComment.Name = "LblComment"
        Me.LblComment.Size = New System.Drawing.Size(197, 122)
        Me.LblComment.TabIndex = 26
        '
        'LblPerson
        '
        Me.LblPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPerson.Location = New System.Drawing.Point(125, 96)
        Me.LblPerson.Name = "LblPerson"
        Me.LblPerson.Size = New System.Drawing.Size(197, 18)
        Me.LblPerson.TabIndex = 25
        Me.LblPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblMeasureLocation
        '
        Me.LblMeasureLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblMeasureLocation.Location = New System.Drawing.Point(125, 69)
        Me.LblMeasureLocation.Name = "LblMeasureLocation"
        Me.LblMeasureLocation.Size = New System.Drawing.Size(197, 18)
        Me.LblMeasureLocation.TabIndex = 23
        Me.LblMeasureLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPersonTitle
        '
        Me.LblPersonTitle.AutoSize = True
        Me.LblPersonTitle.Location = New System.Drawing.Point(20, 99)
        Me.LblPersonTitle.Name = "LblPersonTitle"
        Me.LblPersonTitle.Size = New System.Drawing.Size(41, 12)
        Me.LblPersonTitle.TabIndex = 21
        Me.LblPersonTitle.Text = "記録者"
        '
        'LblEndDateTime
        '
        Me.LblEndDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEndDateTime.Location = New System.Drawing.Point(125, 43)
        Me.LblEndDateTime.Name = "LblEndDateTime"
        Me.LblEndDateTime.Size = New System.Drawing.Size(197, 18)
        Me.LblEndDateTime.TabIndex = 19
        Me.LblEndDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStartDateTime
        '
        Me.LblStartDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblStartDateTime.Location = New System.Drawing.Point(125, 18)
        Me.LblStartDateTime.Name = "LblStartDateTime"
        Me.LblStartDateTime.Size = New System.Drawing.Size(197, 18)
        Me.LblStartDateTime.TabIndex = 18
        Me.LblStartDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCommentTitle
        '
        Me.LblCommentTitle.AutoSize = True
        Me.LblCommentTitle.Location = New System.Drawing.Point(20, 125)
        Me.LblCommentTitle.Name = "LblCommentTitle"
        Me.LblCommentTitle.Size = New System.Drawing.Size(29, 12)
        Me.LblCommentTitle.TabIndex = 15
        Me.LblCommentTitle.Text = "備考"
        '
        'LblMeasureLocationTitle
        '
        Me.LblMeasureLocationTitle.AutoSize = True
        Me.LblMeasureLocationTitle.Location = New System.Drawing.Point(20, 72)
        Me.LblMeasureLocationTitle.Name = "LblMeasureLocationTitle"
        Me.LblMeasureLocationTitle.Size = New System.Drawing.Size(53, 12)
        Me.LblMeasureLocationTitle.TabIndex = 13
        Me.LblMeasureLocationTitle.Text = "測定場所"
        '
        'LblEndDateTimeTitle
        '
        Me.LblEndDateTimeTitle.AutoSize = True
        Me.LblEndDateTimeTitle.Location = New System.Drawing.Point(20, 46)
        Me.LblEndDateTimeTitle.Name = "LblEndDateTimeTitle"
        Me.LblEndDateTimeTitle.Size = New System.Drawing.Size(77, 12)
        Me.LblEndDateTimeTitle.TabIndex = 7
        Me.LblEndDateTimeTitle.Text = "記録終了日時"
        '
        'LblStartDateTimeTitle
        '
        Me.LblStartDateTimeTitle.AutoSize = True
        Me.LblStartDateTimeTitle.Location = New System.Drawing.Point(20, 21)
        Me.LblStartDateTimeTitle.Name = "LblStartDateTimeTitle"
        Me.LblStartDateTimeTitle.Size = New System.Drawing.Size(77, 12)
        Me.LblStartDateTimeTitle.TabIndex = 6
        Me.LblStartDateTimeTitle.Text = "記録開始日時"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LstDataFile)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 362)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "データファイル名"
        '
        'LblExitTitle
        '
        Me.LblExitTitle.Location = New System.Drawing.Point(542, 76)
        Me.LblExitTitle.Name = "LblExitTitle"
        Me.LblExitTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblExitTitle.TabIndex = 11
        Me.LblExitTitle.Text = "戻る"
        Me.LblExitTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrintTitle
        '
        Me.LblPrintTitle.Location = New System.Drawing.Point(404, 76)
        Me.LblPrintTitle.Name = "LblPrintTitle"
        Me.LblPrintTitle.Size = New System.Drawing.Size(48, 23)
        Me.LblPrintTitle.TabIndex = 13
        Me.LblPrintTitle.Text = "印刷"
        Me.LblPrintTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblDispGraphTitle
        '
        Me.LblDispGraphTitle.Location = New System.Drawing.Point(320, 76)
        Me.LblDispGraphTitle.Name = "LblDispGraphTitle"
        Me.LblDispGraphTitle.Size = New System.Drawing.Size(78, 23)
        Me.LblDispGraphTitle.TabIndex = 15
        Me.LblDispGraphTitle.Text = "グラフ表示"
        Me.LblDispGraphTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblFileDeleteTitle
        '
        Me.LblFileDeleteTitle.Location = New System.Drawing.Point(251, 76)
        Me.LblFileDeleteTitle.Name = "LblFileDeleteTitle"
        Me.LblFileDeleteTitle.Size = New System.Drawing.Size(78, 23)
        Me.LblFileDeleteTitle.TabIndex = 16
        Me.LblFileDeleteTitle.Text = "ファイル削除"
        Me.LblFileDeleteTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnDispGraph
        '
        Me.BtnDispGraph.Image = My.Resources.Resources.imgGraph
        Me.BtnDispGraph.Location = New System.Drawing.Point(334, 30)
        Me.BtnDispGraph.Name = "BtnDispGraph"
        Me.BtnDispGraph.Size = New System.Drawing.Size(48, 43)
        Me.BtnDispGraph.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.BtnDispGraph, "選択されているファイルのデータをグラフ表示します")
        Me.BtnDispGraph.UseVisualStyleBackColor = True
        '
        'BtnFileDelete
        '
        Me.BtnFileDelete.Image = My.Resources.Resources.imgDelete
        Me.BtnFileDelete.Location = New System.Drawing.Point(264, 30)
        Me.BtnFileDelete.Name = "BtnFileDelete"
        Me.BtnFileDelete.Size = New System.Drawing.Size(48, 43)
        Me.BtnFileDelete.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.BtnFileDelete, "選択されているファイルを削除します")
        Me.BtnFileDelete.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnPrint.Image = My.Resources.Resources.imgPrint
        Me.BtnPrint.Location = New System.Drawing.Point(404, 30)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(48, 43)
        Me.BtnPrint.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.BtnPrint, "選択されているファイルの情報を印刷します")
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnReturn
        '
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnReturn.Image = My.Resources.Resources.imgBack
        Me.BtnReturn.Location = New System.Drawing.Point(544, 30)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(48, 43)
        Me.BtnReturn.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.BtnReturn, "メイン画面に戻ります")
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'PrtFileDoc
        '
        Me.PrtFileDoc.DocumentName = "ファイル情報ドキュメント"
        '
        'PrtPreView
        '
        Me.PrtPreView.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrtPreView.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrtPreView.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrtPreView.Enabled = True
        Me.PrtPreView.Icon = CType(resources.GetObject("PrtPreView.Icon"), System.Drawing.Icon)
        Me.PrtPreView.Name = "prtPreView"
        Me.PrtPreView.Visible = False
        '
        'PrtDlg
        '
        Me.PrtDlg.UseEXDialog = True
        '
        'FrmFilemanage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 386)
        Me.Controls.Add(Me.LblFileDeleteTitle)
        Me.Controls.Add(Me.BtnDispGraph)
        Me.Controls.Add(Me.BtnFileDelete)
        Me.Controls.Add(Me.LblDispGraphTitle)
        Me.Controls.Add(Me.LblPrintTitle)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.LblExitTitle)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrpFileInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFilemanage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ファイル管理"
        Me.GrpFileInfo.ResumeLayout(False)
        Me.GrpFileInfo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstDataFile As System.Windows.Forms.ListBox
    Friend WithEvents GrpFileInfo As System.Windows.Forms.GroupBox
    Friend WithEvents LblCommentTitle As System.Windows.Forms.Label
    Friend WithEvents LblMeasureLocationTitle As System.Windows.Forms.Label
    Friend WithEvents LblEndDateTimeTitle As System.Windows.Forms.Label
    Friend WithEvents LblStartDateTimeTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblExitTitle As System.Windows.Forms.Label
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents BtnDispGraph As System.Windows.Forms.Button
    Friend WithEvents BtnFileDelete As System.Windows.Forms.Button
    Friend WithEvents LblPrintTitle As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents LblDispGraphTitle As System.Windows.Forms.Label
    Friend WithEvents LblFileDeleteTitle As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblEndDateTime As System.Windows.Forms.Label
    Friend WithEvents LblStartDateTime As System.Windows.Forms.Label
    Friend WithEvents LblPersonTitle As System.Windows.Forms.Label
    Friend WithEvents DlgCSVFileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrtFileDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrtPreView As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrtDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents LblComment As System.Windows.Forms.Label
    Friend WithEvents LblPerson As System.Windows.Forms.Label
    Friend WithEvents LblMeasureLocation As System.Windows.Forms.Label
End Class
