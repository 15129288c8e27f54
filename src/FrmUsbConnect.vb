Imports VS_DSP.FTD2XX

''' <summary>
''' USB接続状況表示画面：接続されているUSBデバイス数と、本体（COMM-01）がオープンできるかを表示する。
''' 確認後デバイスはクローズしたままにする。
''' </summary>
Public Class FrmUsbConnect

    ''' <summary>
    ''' Reports the number of attached USB devices and whether the logger named by USB_DEVICE_NAME
    ''' opens by its description; only FT_OK counts as connected, and the device is closed on both
    ''' outcomes so no handle stays open after the check.
    ''' </summary>
    Private Sub FrmUsbConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'USBデバイス数表示
        LblDeviceCount.Text = Usb_GetDeviceCount().ToString
        '本体のオープン確認
        If Usb_DeviceOpen(enumUSB_OPENTYPE.USB_OPEN_DESCRIPTION, USB_DEVICE_NAME) = FT_RESULT_t.FT_OK Then
            LblConnect.Text = "接続されています"
        Else
            LblConnect.Text = "接続されていません"
        End If
        'USB切断
        Usb_DeviceClose()
    End Sub

    Private Sub BtnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturn.Click
        Me.Close()
    End Sub

End Class
