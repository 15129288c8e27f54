<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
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
        Me.PicZalmerix = New System.Windows.Forms.PictureBox()
        Me.LblProductName = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblCopyright = New System.Windows.Forms.Label()
        Me.LblCompanyName = New System.Windows.Forms.Label()
        Me.BtnOK = New System.Windows.Forms.Button()
        CType(Me.PicZalmerix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicZalmerix
        '
        Me.PicZalmerix.Image = My.Resources.Resources.imgZalmerix
        Me.PicZalmerix.Location = New System.Drawing.Point(12, 11)
        Me.PicZalmerix.Name = "PicZalmerix"
        Me.PicZalmerix.Size = New System.Drawing.Size(32, 32)
        Me.PicZalmerix.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicZalmerix.TabIndex = 1
        Me.PicZalmerix.TabStop = False
        '
        'LblProductName
        '
        Me.LblProductName.Location = New System.Drawing.Point(72, 11)
        Me.LblProductName.Name = "LblProductName"
        Me.LblProductName.Size = New System.Drawing.Size(230, 18)
        Me.LblProductName.TabIndex = 2
        Me.LblProductName.Text = "製品名"
        Me.LblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVersion
        '
        Me.LblVersion.Location = New System.Drawing.Point(70, 29)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(232, 18)
        Me.LblVersion.TabIndex = 3
        Me.LblVersion.Text = "バージョン"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCopyright
        '
        Me.LblCopyright.Location = New System.Drawing.Point(68, 60)
        Me.LblCopyright.Name = "LblCopyright"
        Me.LblCopyright.Size = New System.Drawing.Size(234, 18)
        Me.LblCopyright.TabIndex = 4
        Me.LblCopyright.Text = "商標"
        Me.LblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCompanyName
        '
        Me.LblCompanyName.Location = New System.Drawing.Point(66, 78)
        Me.LblCompanyName.Name = "LblCompanyName"
        Me.LblCompanyName.Size = New System.Drawing.Size(236, 18)
        Me.LblCompanyName.TabIndex = 5
        Me.LblCompanyName.Text = "ZALMERIX SCIENTIFIC TECHNOLOGY LTD."
        Me.LblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(308, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(54, 23)
        Me.BtnOK.TabIndex = 6
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'FrmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 110)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.LblCompanyName)
        Me.Controls.Add(Me.LblCopyright)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblProductName)
        Me.Controls.Add(Me.PicZalmerix)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.Padding = New System.Windows.Forms.Padding(9, 8, 9, 8)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FrmAbout"
        CType(Me.PicZalmerix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PicZalmerix As PictureBox
    Friend WithEvents LblProductName As Label
    Friend WithEvents LblVersion As Label
    Friend WithEvents LblCopyright As Label
    Friend WithEvents LblCompanyName As Label
    Friend WithEvents BtnOK As Button
End Class
