Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's images, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TaldeRa.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property angel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("angel", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bottombar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bottombar", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property burst() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("burst", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cross() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cross", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property downarrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("downarrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flags() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("flags", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property helpbgsmall() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("helpbgsmall", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jackpot() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("jackpot", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reportt1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reportt1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property slbg0() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("slbg0", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property slbgsmall() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("slbgsmall", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property star0() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("star0", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uparrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uparrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warningbig() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warningbig", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
