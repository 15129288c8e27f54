<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUsbConnect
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
        Me.GrpUsb = New System.Windows.Forms.GroupBox()
        Me.LblDeviceCountTitle = New System.Windows.Forms.Label()
        Me.LblDeviceCount = New System.Windows.Forms.Label()
        Me.LblConnectTitle = New System.Windows.Forms.Label()
        Me.LblConnect = New System.Windows.Forms.Label()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.LblReturnTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GrpUsb.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpUsb
        '
        Me.GrpUsb.Controls.Add(Me.LblDeviceCountTitle)
        Me.GrpUsb.Controls.Add(Me.LblDeviceCount)
        Me.GrpUsb.Controls.Add(Me.LblConnectTitle)
        Me.GrpUsb.Controls.Add(Me.LblConnect)
        Me.GrpUsb.Location = New System.Drawing.Point(12, 12)
        Me.GrpUsb.Name = "GrpUsb"
        Me.GrpUsb.Size = New System.Drawing.Size(280, 86)
        Me.GrpUsb.TabIndex = 0
        Me.GrpUsb.TabStop = False
        Me.GrpUsb.Text = "USB接続状況"
        '
        'LblDeviceCountTitle
        '
        Me.LblDeviceCountTitle.Location = New System.Drawing.Point(10, 24)
        Me.LblDeviceCountTitle.Name = "LblDeviceCountTitle"
        Me.LblDeviceCountTitle.Size = New System.Drawing.Size(120, 23)
        Me.LblDeviceCountTitle.TabIndex = 0
        Me.LblDeviceCountTitle.Text = "USBデバイス数"
        Me.LblDeviceCountTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDeviceCount
        '
        Me.LblDeviceCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDeviceCount.Location = New System.Drawing.Point(136, 24)
        Me.LblDeviceCount.Name = "LblDeviceCount"
        Me.LblDeviceCount.Size = New System.Drawing.Size(130, 23)
        Me.LblDeviceCount.TabIndex = 1
        Me.LblDeviceCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblConnectTitle
        '
        Me.LblConnectTitle.Location = New System.Drawing.Point(10, 53)
        Me.LblConnectTitle.Name = "LblConnectTitle"
        Me.LblConnectTitle.Size = New System.Drawing.Size(120, 23)
        Me.LblConnectTitle.TabIndex = 2
        Me.LblConnectTitle.Text = "本体（COMM-01）"
        Me.LblConnectTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblConnect
        '
        Me.LblConnect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblConnect.Location = New System.Drawing.Point(136, 53)
        Me.LblConnect.Name = "LblConnect"
        Me.LblConnect.Size = New System.Drawing.Size(130, 23)
        Me.LblConnect.TabIndex = 3
        Me.LblConnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnReturn
        '
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnReturn.Image = My.Resources.Resources.imgBack
        Me.BtnReturn.Location = New System.Drawing.Point(303, 20)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(48, 43)
        Me.BtnReturn.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.BtnReturn, "メイン画面に戻ります")
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'LblReturnTitle
        '
        Me.LblReturnTitle.Location = New System.Drawing.Point(302, 66)
        Me.LblReturnTitle.Name = "LblReturnTitle"
        Me.LblReturnTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblReturnTitle.TabIndex = 2
        Me.LblReturnTitle.Text = "戻る"
        Me.LblReturnTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmUsbConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 110)
        Me.Controls.Add(Me.LblReturnTitle)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.GrpUsb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUsbConnect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "USB接続状況"
        Me.GrpUsb.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpUsb As System.Windows.Forms.GroupBox
    Friend WithEvents LblDeviceCountTitle As System.Windows.Forms.Label
    Friend WithEvents LblDeviceCount As System.Windows.Forms.Label
    Friend WithEvents LblConnectTitle As System.Windows.Forms.Label
    Friend WithEvents LblConnect As System.Windows.Forms.Label
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents LblReturnTitle As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
