Imports System.Web

''' <summary>
''' The application of the ASMX services (web/Global.asax): before the first call it sets what the desktop
''' start sets before a service reaches its databases. The host database is the SMART database, as the
''' desktop's start sets it when it runs in place of the host server (MainStart: HostConnStr = SMARTconnStr).
''' </summary>
Public Class WS_Global
    Inherits HttpApplication

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        config.HostConnStr = config.SMARTconnStr
    End Sub

End Class
