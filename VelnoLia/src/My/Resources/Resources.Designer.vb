Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleName(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")>  _
    Partial Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringDecoder.Decode(2875884), GetType(Resources).Assembly)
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
            Set(ByVal Value As Global.System.Globalization.CultureInfo)
                resourceCulture = Value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property _EXIT() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2875926), resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property addnew() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2875940), resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property attach() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2875956), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property attach_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2875972), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_B_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876000), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876022), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876050), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876084), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_L2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876112), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876142), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876172), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_LT2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876202), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876234), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_R2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876262), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876292), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876322), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_RT2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876352), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876384), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMain_T2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876412), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876442), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876472), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876508), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876538), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876570), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876602), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876632), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876664), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainB_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876696), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876726), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876756), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876792), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876822), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876854), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876886), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876916), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876948), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainG_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2876980), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877010), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877040), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877076), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877106), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877138), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877170), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877200), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877232), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainJ_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877264), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877294), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877324), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877360), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877390), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877422), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877454), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877484), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877516), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainR_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877548), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainY_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877578), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BG_CtlMainY_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringDecoder.Decode(2877608), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
