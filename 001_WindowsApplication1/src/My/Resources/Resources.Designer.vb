Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal Value As Global.System.Globalization.CultureInfo)
                resourceCulture = Value
            End Set
        End Property
        
        Friend ReadOnly Property l466837() As System.Drawing.Bitmap
            Get
                Dim obj As System.Drawing.Bitmap = CType(ResourceManager.GetObject("l466837", resourceCulture), System.Drawing.Bitmap)
                Return obj
            End Get
        End Property
        
        Friend ReadOnly Property pos_printer() As System.Drawing.Bitmap
            Get
                Dim obj As System.Drawing.Bitmap = CType(ResourceManager.GetObject("pos_printer", resourceCulture), System.Drawing.Bitmap)
                Return obj
            End Get
        End Property
        
        Friend ReadOnly Property Samsung_POS_Printer() As System.Drawing.Bitmap
            Get
                Dim obj As System.Drawing.Bitmap = CType(ResourceManager.GetObject("Samsung_POS_Printer", resourceCulture), System.Drawing.Bitmap)
                Return obj
            End Get
        End Property
    End Module
End Namespace
