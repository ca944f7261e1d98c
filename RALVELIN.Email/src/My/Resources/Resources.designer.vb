Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(cBKUnZEXOpSKqPidRK.D0LccpuxSR2Sdg8LRG.Wfktz1IhUh(0), GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageOne() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(cBKUnZEXOpSKqPidRK.D0LccpuxSR2Sdg8LRG.Wfktz1IhUh(42), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageTwo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(cBKUnZEXOpSKqPidRK.D0LccpuxSR2Sdg8LRG.Wfktz1IhUh(50), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageThree() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(cBKUnZEXOpSKqPidRK.D0LccpuxSR2Sdg8LRG.Wfktz1IhUh(58), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icon_align_center() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(cBKUnZEXOpSKqPidRK.D0LccpuxSR2Sdg8LRG.Wfktz1IhUh(66), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icon_align_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(cBKUnZEXOpSKqPidRK.D0LccpuxSR2Sdg8LRG.Wfktz1IhUh(104), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icon_align_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(cBKUnZEXOpSKqPidRK.D0LccpuxSR2Sdg8LRG.Wfktz1IhUh(138), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property InProgress() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(cBKUnZEXOpSKqPidRK.D0LccpuxSR2Sdg8LRG.Wfktz1IhUh(174), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
