Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up the images of the forms.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Resources
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New()
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WinInstaller.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property de() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("de", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ems_logo_horizontal_600_60() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ems_logo_horizontal_600_60", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property en() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("en", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property fr() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fr", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property information() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("information", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property it() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("it", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ru() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ru", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property warning() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
