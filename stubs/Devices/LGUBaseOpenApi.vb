' Stand-in for the office-phone control AxLGUBASEOPENAPILib.AxLGUBaseOpenApi (a telecom device service): it answers as a control that reaches no server.
Imports OutsideDevices

Namespace AxLGUBASEOPENAPILib

    Public Class _DLGUBaseOpenApiEvents_SendLoginResultEventEvent
        Public bstrLoginResult As String
    End Class

    Public Class _DLGUBaseOpenApiEvents_SendCommandResultEventEvent
        Public bstrCommandResult As String
    End Class

    Public Class _DLGUBaseOpenApiEvents_SendCmdErrorEventEvent
        Public bstrMsgValue As String
    End Class

    Public Class _DLGUBaseOpenApiEvents_SendRingEventEvent
        Public bstrRingEvent As String
    End Class

    Public Class _DLGUBaseOpenApiEvents_SendSMSEventEvent
        Public bstrSMSValue As String
    End Class

    Public Class _DLGUBaseOpenApiEvents_SendEtcEventEvent
        Public bstrEventValue As String
    End Class

    Public Class _DLGUBaseOpenApiEvents_SendChannelListEventEvent
        Public bstrChannelList As String
    End Class

    Public Class _DLGUBaseOpenApiEvents_SendChannelOutEventEvent
    End Class

    ''' <summary>No server is reached: a login ends in the network-error event, IsConnected stays
    ''' False and the call commands do nothing.</summary>
    Public Class AxLGUBaseOpenApi
        Inherits DeviceControl

        Public Event SendLoginResultEvent As EventHandler(Of _DLGUBaseOpenApiEvents_SendLoginResultEventEvent)
        Public Event SendCommandResultEvent As EventHandler(Of _DLGUBaseOpenApiEvents_SendCommandResultEventEvent)
        Public Event SendCmdErrorEvent As EventHandler(Of _DLGUBaseOpenApiEvents_SendCmdErrorEventEvent)
        Public Event SendRingEvent As EventHandler(Of _DLGUBaseOpenApiEvents_SendRingEventEvent)
        Public Event SendSMSEvent As EventHandler(Of _DLGUBaseOpenApiEvents_SendSMSEventEvent)
        Public Event SendEtcEvent As EventHandler(Of _DLGUBaseOpenApiEvents_SendEtcEventEvent)
        Public Event SendChannelListEvent As EventHandler(Of _DLGUBaseOpenApiEvents_SendChannelListEventEvent)
        Public Event SendChannelOutEvent As EventHandler(Of _DLGUBaseOpenApiEvents_SendChannelOutEventEvent)
        Public Event SendNetworkErrorEvent As EventHandler

        Public ReadOnly Property IsConnected As Boolean = False

        Public Sub LoginServer(ByVal bstrDomainID As String, ByVal bstrDomainPW As String, ByVal bstrDeskPW As String)
            RaiseEvent SendNetworkErrorEvent(Me, EventArgs.Empty)
        End Sub

        Public Sub DisconnectServer()
        End Sub

        Public Sub Click2Call(ByVal bstrNumber As String, ByVal bstrOption1 As String, ByVal bstrOption2 As String)
        End Sub

        Public Sub Answer()
        End Sub

        Public Sub Pickup(ByVal bstrNumber As String)
        End Sub

        Public Sub HangUp()
        End Sub

        Public Sub HangUpDst()
        End Sub

        Public Sub Hold()
        End Sub

        Public Sub Unhold()
        End Sub

        Public Sub Transfer(ByVal bstrNumber As String)
        End Sub

        Public Sub AtXfer(ByVal bstrNumber As String)
        End Sub

        Public Sub StartRecord()
        End Sub

        Public Sub StopRecord()
        End Sub

        Public Sub GetCallHistory(ByVal nKind As Integer, ByVal nType As Integer, ByVal bstrFrom As String, ByVal bstrTo As String, ByVal bstrOption As String)
        End Sub

        Public Sub GetRecordList(ByVal nKind As Integer, ByVal bstrFrom As String, ByVal bstrTo As String, ByVal bstrOption As String)
        End Sub

        Public Sub GetPeerInfo(ByVal bstrPeer As String)
        End Sub

        Public Sub GetStatusPeers(ByVal bstrPeers As String, ByVal bstrOption As String)
        End Sub

    End Class

End Namespace
