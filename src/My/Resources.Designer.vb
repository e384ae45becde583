Option Strict On
Option Explicit On

Namespace My.Resources

    'Blank placeholder images, kept in Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property haltico() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("haltico", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hookico1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hookico1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property todo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("todo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stock", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property orders() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("orders", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sync() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sync", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
