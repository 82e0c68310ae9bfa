' The settings the files read (web service addresses of the SOAP clients, the password of GitaForm's
' staff test menus, and the mail accounts of util.Smtp송신 and frmEMAIL_Web), in the shape Visual Studio generates;
' every address points at this machine's own services (web/start.sh, on 127.0.0.1:8080).
Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8080/WS_EOrder.asmx")>  _
        Public ReadOnly Property DrNet_peltefen1443_80_WS_EOrder_WS_EOrder() As String
            Get
                Return CType(Me("DrNet_peltefen1443_80_WS_EOrder_WS_EOrder"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8080/WS_EOrder.asmx")>  _
        Public ReadOnly Property DrNet_peltefen1446_84_WS_EOrder_WS_EOrder() As String
            Get
                Return CType(Me("DrNet_peltefen1446_84_WS_EOrder_WS_EOrder"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8080/WS_EOrder.asmx")>  _
        Public ReadOnly Property DrNet_peltefen86_1448_WS_EOrder_WS_EOrder() As String
            Get
                Return CType(Me("DrNet_peltefen86_1448_WS_EOrder_WS_EOrder"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8080/WS_EOrder.asmx")>  _
        Public ReadOnly Property DrNet_telvadex_1449_WS_EOrder_WS_EOrder() As String
            Get
                Return CType(Me("DrNet_telvadex_1449_WS_EOrder_WS_EOrder"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8080/Etax3.asmx")>  _
        Public ReadOnly Property DrNet_peltefen1444_81_Etax3_Etax3() As String
            Get
                Return CType(Me("DrNet_peltefen1444_81_Etax3_Etax3"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8080/WS_Shop.asmx")>  _
        Public ReadOnly Property DrNet_peltefen80_1443_WS_shop_WS_Shop() As String
            Get
                Return CType(Me("DrNet_peltefen80_1443_WS_shop_WS_Shop"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8080/WebOrder.asmx")>  _
        Public ReadOnly Property LormeLia_peltefen1444_81_WebOrder_WebOrder() As String
            Get
                Return CType(Me("LormeLia_peltefen1444_81_WebOrder_WebOrder"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ADMIN_PASSWORD")>  _
        Public ReadOnly Property 관리자암호() As String
            Get
                Return CType(Me("관리자암호"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mailer@mail.example")>  _
        Public ReadOnly Property 메일계정() As String
            Get
                Return CType(Me("메일계정"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("YOUR_SMTP_PASSWORD")>  _
        Public ReadOnly Property 메일암호() As String
            Get
                Return CType(Me("메일암호"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SMTP_USER")>  _
        Public ReadOnly Property 웹메일계정() As String
            Get
                Return CType(Me("웹메일계정"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SMTP_PASSWORD")>  _
        Public ReadOnly Property 웹메일암호() As String
            Get
                Return CType(Me("웹메일암호"),String)
            End Get
        End Property
    End Class
End Namespace
