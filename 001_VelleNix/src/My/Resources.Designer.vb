Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up images from My/Resources.resx.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("VelleNix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ControlPointFinder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlPointFinder"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenFolder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenFolder"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
