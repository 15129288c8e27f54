Option Strict On
Option Explicit On

Namespace My.Resources

    ' 画像リソース（Resources.resx）へのアクセス
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("VS_DSP.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property imgBack() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgBack", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgClock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgClock", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDataManage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgDataManage", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDelete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgDelete", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDownload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgDownload", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgExit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgExit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgFileSave() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgFileSave", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgGraph() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgGraph", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgInfo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgInfo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgLogSetting() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgLogSetting", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgPrint() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgPrint", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgStart() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgStart", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgStop() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgStop", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgUSB() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgUSB", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgVer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgVer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgZalmerix() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgZalmerix", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
