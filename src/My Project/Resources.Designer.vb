Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The images of My Project\Resources.resx that the forms load.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TeldaLio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property hareketler16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hareketler16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refreshallpivottable_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refreshallpivottable_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refreshallpivottable_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refreshallpivottable_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property siparis16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("siparis16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trackingchanges_trackchanges_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("trackingchanges_trackchanges_16x16"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
