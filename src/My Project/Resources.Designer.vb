Option Strict On
Option Explicit On

Namespace My.Resources

    'The program's images (My.Resources), read from Resources.resx; all are blank placeholders.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("VelteRa.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property VelteRa() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("VelteRa"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Pause() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pause"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Play() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Play"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Connect32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Connect32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Info32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Info32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ITA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ITA"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ING() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ING"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property POL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("POL"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TED() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TED"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Porta_COM() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Porta_COM"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Remote() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Remote"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
