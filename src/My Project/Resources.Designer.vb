Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Dalritec.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property border() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("border"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_close() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tb_close"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_close_ov() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tb_close_ov"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_maximize() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tb_maximize"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_maximize_ov() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tb_maximize_ov"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_minimize() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tb_minimize"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_minimize_ov() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tb_minimize_ov"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waitraw() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("waitraw"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAW_rgbicon_r() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RAW_rgbicon_r"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAW_rgbicon_g() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RAW_rgbicon_g"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAW_rgbicon_b() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RAW_rgbicon_b"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ffmpeg() As Byte()
            Get
                Return CType(ResourceManager.GetObject("ffmpeg"), Byte())
            End Get
        End Property

        Friend ReadOnly Property ffmbc() As Byte()
            Get
                Return CType(ResourceManager.GetObject("ffmbc"), Byte())
            End Get
        End Property

        Friend ReadOnly Property dcraw() As Byte()
            Get
                Return CType(ResourceManager.GetObject("dcraw"), Byte())
            End Get
        End Property

        Friend ReadOnly Property simple_dcraw() As Byte()
            Get
                Return CType(ResourceManager.GetObject("simple_dcraw"), Byte())
            End Get
        End Property

        Friend ReadOnly Property ffmpeg32() As Byte()
            Get
                Return CType(ResourceManager.GetObject("ffmpeg32"), Byte())
            End Get
        End Property

        Friend ReadOnly Property mkvmerge() As Byte()
            Get
                Return CType(ResourceManager.GetObject("mkvmerge"), Byte())
            End Get
        End Property

        Friend ReadOnly Property mp4box() As Byte()
            Get
                Return CType(ResourceManager.GetObject("mp4box"), Byte())
            End Get
        End Property

        Friend ReadOnly Property js() As Byte()
            Get
                Return CType(ResourceManager.GetObject("js"), Byte())
            End Get
        End Property

        Friend ReadOnly Property libeay32() As Byte()
            Get
                Return CType(ResourceManager.GetObject("libeay32"), Byte())
            End Get
        End Property

        Friend ReadOnly Property libgpac() As Byte()
            Get
                Return CType(ResourceManager.GetObject("libgpac"), Byte())
            End Get
        End Property

        Friend ReadOnly Property ssleay32() As Byte()
            Get
                Return CType(ResourceManager.GetObject("ssleay32"), Byte())
            End Get
        End Property

    End Module

End Namespace
