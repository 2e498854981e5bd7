Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("mitumori.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property inkan1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("inkan1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property inkan2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("inkan2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syaban() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("syaban"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
