Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  Le risorse del programma: le immagini delle maschere.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LeggiRedditi.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property update() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("update"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gedat() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gedat"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property erase1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("erase1"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
