Namespace My.Resources

    Partial Friend Module Resources

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_CtlSubY_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879430), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_CtlSubY_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879460), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_G_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879488), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879510), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879534), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879558), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879584), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879610), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879634), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879660), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayB_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879686), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879710), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879734), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879758), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879784), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879810), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879834), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879860), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayG_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879886), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879910), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879934), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879958), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2879984), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880010), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880034), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880060), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayP_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880086), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880110), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880134), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880158), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880184), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880210), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880234), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880260), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayW_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880286), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880310), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880334), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_LB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880358), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880384), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880410), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_RB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880434), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_RT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880460), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_GrayY_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880486), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880510), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_BodyDk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880532), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_BodyLite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880564), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_L1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880600), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_L2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880624), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_Lb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880648), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bg_Main_LT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880672), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bg_Main_R1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880696), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bg_Main_R2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880720), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_Rb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880744), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_Rt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880768), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Bg_Main_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880792), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_P_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880814), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_W_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880836), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BG_Y_Body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880858), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bgGrayG_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880880), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bgGrayW_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.VelnoLia.My.Resources.ResourceManager.GetObject(StringDecryptor.Decrypt(2880902), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
