Option Strict On
Option Explicit On


Namespace My.Resources

    'This class was generated in the style of the StronglyTypedResourceBuilder
    'class from the .resx file beside it; it holds only the members the program reads.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Barcode.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property barcode_49233() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("barcode_49233"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zxing() As Byte()
            Get
                Return CType(ResourceManager.GetObject("zxing"), Byte())
            End Get
        End Property
    End Module
End Namespace
