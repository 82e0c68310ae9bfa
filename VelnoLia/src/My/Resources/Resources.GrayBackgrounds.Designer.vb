Namespace My.Resources

    Partial Friend Module Resources

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_CtlSubY_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879430), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_CtlSubY_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879460), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_G_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879488), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879510), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879534), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879558), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879584), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879610), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879634), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879660), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879686), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879710), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879734), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879758), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879784), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879810), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879834), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879860), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879886), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879910), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879934), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879958), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879984), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880010), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880034), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880060), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880086), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880110), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880134), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880158), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880184), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880210), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880234), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880260), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880286), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880310), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880334), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880358), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880384), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880410), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880434), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880460), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880486), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880510), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_BodyDk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880532), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_BodyLite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880564), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_L1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880600), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_L2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880624), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_Lb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880648), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bg_Main_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880672), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bg_Main_R1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880696), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bg_Main_R2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880720), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_Rb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880744), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_Rt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880768), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880792), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_P_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880814), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_W_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880836), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_Y_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880858), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bgGrayG_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880880), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bgGrayW_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880902), LookupCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
