Option Strict On
Option Explicit On

Imports System

Namespace ImageResources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module ImageResourceAccess
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceStore() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RALVELIN.GIS.Resources", GetType(ImageResourceAccess).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage01() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("iPhoto", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage02() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("IJG Logo", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage03() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("Image1", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage04() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("hand", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage05() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("iFence", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage06() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("zoom-in", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage07() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("iDelete", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage08() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("Pan", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage09() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("IFocusOnMap", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetImage10() As System.Drawing.Bitmap
            Dim obj As Object = ResourceStore.GetObject("lock", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
    End Module
End Namespace
