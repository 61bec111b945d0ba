Option Strict On
Option Explicit On

Namespace My.Resources

    'The program's resources from Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("EasySet_OPOS_LD.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property IDLE0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IDLE0"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
