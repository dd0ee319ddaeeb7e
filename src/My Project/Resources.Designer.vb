Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The program's images, from My Project\Resources.resx.</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("NcMirror.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property NCsoft_for_Machineshop() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NCsoft_for_Machineshop"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ObdeNo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ObdeNo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 現場で使う() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("現場で使う"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
