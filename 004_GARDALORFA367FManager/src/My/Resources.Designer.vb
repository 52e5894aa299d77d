Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GARDALOR.FA367.FManager.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Kreise_Gelb16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kreise_Gelb16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rot24x24_klein() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rot24x24_klein"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Transparent16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Transparent16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property accept16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("accept16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property alert16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("alert16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property attachment_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("attachment_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
