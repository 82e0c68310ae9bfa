' Stand-in for the embedded browser AxSHDocVw.AxWebBrowser and its SHDocVw enums (an engine this machine lacks): a blank control on which every navigation fails.
Imports OutsideDevices

Namespace SHDocVw

    Public Enum OLECMDID
        OLECMDID_PRINT = 6
        OLECMDID_PRINTPREVIEW = 7
    End Enum

    Public Enum OLECMDEXECOPT
        OLECMDEXECOPT_DODEFAULT = 0
        OLECMDEXECOPT_PROMPTUSER = 1
        OLECMDEXECOPT_DONTPROMPTUSER = 2
    End Enum

End Namespace

Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public pDisp As Object
        Public URL As Object
        Public Sub New(ByVal pDisp As Object, ByVal URL As Object)
            Me.pDisp = pDisp
            Me.URL = URL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NavigateErrorEvent
        Public pDisp As Object
        Public URL As Object
        Public Frame As Object
        Public StatusCode As Object
        Public Cancel As Boolean
        Public Sub New(ByVal pDisp As Object, ByVal URL As Object, ByVal Frame As Object, ByVal StatusCode As Object, ByVal Cancel As Boolean)
            Me.pDisp = pDisp
            Me.URL = URL
            Me.Frame = Frame
            Me.StatusCode = StatusCode
            Me.Cancel = Cancel
        End Sub
    End Class

    ''' <summary>No browser engine: Navigate raises NavigateError, there is no history to go back or
    ''' forward in, and no document to print.</summary>
    Public Class AxWebBrowser
        Inherits DeviceControl

        Public Event DocumentComplete As EventHandler(Of DWebBrowserEvents2_DocumentCompleteEvent)
        Public Event NavigateError As EventHandler(Of DWebBrowserEvents2_NavigateErrorEvent)

        ' The status an engine reports when it cannot load the address (INET_E_CANNOT_CONNECT).
        Private Const CannotConnect As Integer = &H800C0004

        Public Sub Navigate(ByVal URL As String, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing,
                            Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
            RaiseEvent NavigateError(Me, New DWebBrowserEvents2_NavigateErrorEvent(Nothing, URL, TargetFrameName, CannotConnect, False))
        End Sub

        Public Sub GoBack()
        End Sub

        Public Sub GoForward()
        End Sub

        Public Sub GoHome()
            Navigate("about:home")
        End Sub

        Public Sub ExecWB(ByVal cmdID As SHDocVw.OLECMDID, ByVal cmdexecopt As SHDocVw.OLECMDEXECOPT, Optional ByRef pvaIn As Object = Nothing, Optional ByRef pvaOut As Object = Nothing)
        End Sub

    End Class

End Namespace
