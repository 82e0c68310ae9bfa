' Stand-in for the caller-id/SMS control AxKTPCBizLib.AxKTPCBizX and its KTPCBizLib data interfaces (a telecom device service): it answers as a control that reaches no server.
Imports OutsideDevices

Namespace KTPCBizLib

    Public Interface IKTDCallMemo
        ReadOnly Property CLDBID As String
        ReadOnly Property DBID As String
        ReadOnly Property Caller As String
        ReadOnly Property CallName As String
        ReadOnly Property Callee As String
        ReadOnly Property MemoGroup As String
        ReadOnly Property ProgGroup As String
        ReadOnly Property Memo As String
        ReadOnly Property IDate As String
        ReadOnly Property UDate As String
        ReadOnly Property Type As Integer
    End Interface

    Public Interface IKTDAddressGroup
        ReadOnly Property DBID As String
        ReadOnly Property PDBID As String
        ReadOnly Property Name As String
        ReadOnly Property Type As String
    End Interface

    Public Interface IKTDAddressData
        ReadOnly Property DBID As String
        ReadOnly Property Type As String
        ReadOnly Property Name As String
        ReadOnly Property MobileNum As String
        ReadOnly Property OfficeNum As String
        ReadOnly Property HomeNum As String
        ReadOnly Property FaxNum As String
        ReadOnly Property CompanyName As String
        ReadOnly Property Department As String
        ReadOnly Property Position As String
        ReadOnly Property Email As String
        ReadOnly Property Address As String
        ReadOnly Property ZipCode As String
        ReadOnly Property BirthDay As String
        ReadOnly Property BirthType As String
        ReadOnly Property Business As String
        ReadOnly Property Favorite As String
        ReadOnly Property Keyman As String
        ReadOnly Property MetChance As String
        ReadOnly Property Memo As String
    End Interface

    Public Interface IKTDPhone
        ReadOnly Property Telnum As String
        ReadOnly Property Mainnum As String
        ReadOnly Property Cid As String
        ReadOnly Property Ctc As String
        ReadOnly Property Intercall As String
        ReadOnly Property LineState As String
        ReadOnly Property Localcall As String
        ReadOnly Property Mobile As String
        ReadOnly Property RecvTel As String
        ReadOnly Property Smsrecv As String
        ReadOnly Property Smssend As String
        ReadOnly Property Tollline As String
    End Interface

    Public Interface IKTDMobilePhone
        ReadOnly Property MobilePhoneNum As String
        ReadOnly Property MobileCID As String
        ReadOnly Property MobileStatus As String
    End Interface

    Public Interface IKTDRecvPhone
        ReadOnly Property Callee As String
    End Interface

    Public Interface IKTDSmsData
        ReadOnly Property DBID As String
        ReadOnly Property Kind As String
        ReadOnly Property Caller As String
        ReadOnly Property Callee As String
        ReadOnly Property Message As String
        ReadOnly Property Result As String
        ReadOnly Property [Date] As String
    End Interface

    Public Interface IKTDSmsDataEx
        Inherits IKTDSmsData
    End Interface

    Public Interface IKTDCallDataEx
        ReadOnly Property DBID As String
        ReadOnly Property Kind As String
        ReadOnly Property Caller As String
        ReadOnly Property Callee As String
        ReadOnly Property Result As String
        ReadOnly Property [Date] As String
    End Interface

End Namespace

Namespace AxKTPCBizLib

    Public Class _IKTPCBizXEvents_EventLoginEvent
        Public nResult As Integer
        Public Sub New(ByVal nResult As Integer)
            Me.nResult = nResult
        End Sub
    End Class

    Public Class _IKTPCBizXEvents_EventConnectEvent
        Public nResult As Integer
        Public Sub New(ByVal nResult As Integer)
            Me.nResult = nResult
        End Sub
    End Class

    ''' <summary>
    ''' This class has only the default constructor, so every field starts as Nothing. The generated
    ''' wrapper classes for ActiveX events have no parameterless constructor and take each field as
    ''' a constructor argument.
    ''' </summary>
    Public Class _IKTPCBizXEvents_EventCIDEvent
        Public sCaller, sCallee, sResult, sClSeqno, sMiSeqno As String
    End Class

    Public Class _IKTPCBizXEvents_EventCTCEvent
        Public sCaller, sCallee, sResult, sMiSeqno As String
    End Class

    Public Class _IKTPCBizXEvents_EventCONEvent
        Public sCaller, sCallee, sResult, sCallBackID As String
    End Class

    Public Class _IKTPCBizXEvents_EventSMSEvent
        Public sCaller, sCallee, sMessage, sSlSeqno As String
    End Class

    Public Class _IKTPCBizXEvents_EventMMSEvent
    End Class

    Public Class _IKTPCBizXEvents_EventAddinCallEvent
        Public nCount, nSelectType As Integer
        Public sAddinType As String
    End Class

    Public Class _IKTPCBizXEvents_EventChangePasswdEvent
        Public sPasswd As String
    End Class

    Public Class _IKTPCBizXEvents_EventSyncAddressDataEvent
        Public nMode As Integer
        Public sAdParentSeqno, sAdSeqno As String
    End Class

    Public Class _IKTPCBizXEvents_EventSyncAddressGroupEvent
        Public nMode As Integer
        Public sAgParentSeqno, sAgSeqno As String
    End Class

    Public Class _IKTPCBizXEvents_EventSyncCallMemoEvent
        Public nMode As Integer
        Public sCmType, sCmSeqno, sClSeqno, sCaller, sCallee, sCallName, sCallGroup, sMemo As String
    End Class

    ''' <summary>No server is reached: a login is answered with result 1001 (no web connection),
    ''' every other request with 1001, an empty id or Nothing, and no list holds an entry.</summary>
    Public Class AxKTPCBizX
        Inherits DeviceControl

        Public Const NotConnected As Integer = 1001

        Public Event EventLogin As EventHandler(Of _IKTPCBizXEvents_EventLoginEvent)
        Public Event EventConnect As EventHandler(Of _IKTPCBizXEvents_EventConnectEvent)
        Public Event EventCID As EventHandler(Of _IKTPCBizXEvents_EventCIDEvent)
        Public Event EventCTC As EventHandler(Of _IKTPCBizXEvents_EventCTCEvent)
        Public Event EventCON As EventHandler(Of _IKTPCBizXEvents_EventCONEvent)
        Public Event EventSMS As EventHandler(Of _IKTPCBizXEvents_EventSMSEvent)
        Public Event EventMMS As EventHandler(Of _IKTPCBizXEvents_EventMMSEvent)
        Public Event EventAddinCall As EventHandler(Of _IKTPCBizXEvents_EventAddinCallEvent)
        Public Event EventChangePasswd As EventHandler(Of _IKTPCBizXEvents_EventChangePasswdEvent)
        Public Event EventSyncAddressData As EventHandler(Of _IKTPCBizXEvents_EventSyncAddressDataEvent)
        Public Event EventSyncAddressGroup As EventHandler(Of _IKTPCBizXEvents_EventSyncAddressGroupEvent)
        Public Event EventSyncCallMemo As EventHandler(Of _IKTPCBizXEvents_EventSyncCallMemoEvent)

        ''' <summary>
        ''' This wrapper answers even when no ActiveX object was ever created. A Windows Forms
        ''' ActiveX wrapper generated under these names throws AxHost.InvalidActiveXStateException
        ''' from its methods while the underlying object is absent, so a call made before the
        ''' control is created succeeds only in this stub.
        ''' </summary>
        Public Function Login(ByVal nServerType As Integer, ByVal sAuthKey As String, ByVal sUserID As String, ByVal sUserPW As String) As Integer
            RaiseEvent EventLogin(Me, New _IKTPCBizXEvents_EventLoginEvent(NotConnected))
            Return NotConnected
        End Function

        Public Function LoginKickOut() As Integer
            Return NotConnected
        End Function

        Public Sub Logout()
        End Sub

        Public Sub SetMyInfo()
        End Sub

        Public Sub FindPasswdEx(ByVal nServerType As Integer)
        End Sub

        Public Sub HelpEx(ByVal nServerType As Integer)
        End Sub

        Public Sub UserJoinEx(ByVal nServerType As Integer)
        End Sub

        Public Sub LineJoin(ByVal sAuthKey As String)
        End Sub

        Public Function NewCallMemo(ByVal nType As Short, ByVal sClSeqno As String, ByVal sCallName As String, ByVal sCallGroup As String, ByVal sProgGroup As String, ByVal sMemo As String) As String
            Return ""
        End Function

        Public Function EditCallMemo(ByVal nType As Short, ByVal sCmSeqno As String, ByVal sCallName As String, ByVal sCallGroup As String, ByVal sProgGroup As String, ByVal sMemo As String) As Integer
            Return NotConnected
        End Function

        Public Function DelCallMemo(ByVal nType As Short, ByVal sCmSeqno As String) As Integer
            Return NotConnected
        End Function

        Public Function GetCallmemo(ByVal nType As Short, ByVal sCmSeqno As String) As Object
            Return Nothing
        End Function

        Public Function GetCallMemoList(ByVal nType As Integer, ByVal nIndex As Integer, ByVal nCount As Integer) As Object
            Return Nothing
        End Function

        Public Function GetCallMemoCount(ByVal nType As Integer) As Integer
            Return 0
        End Function

        Public Function NewAddressGroup(ByVal nType As Integer, ByVal sName As String, ByVal sParentSeqno As String) As String
            Return ""
        End Function

        Public Function EditAddressGroup(ByVal nType As Integer, ByVal sName As String, ByVal sParentSeqno As String, ByVal sSeqno As String) As Integer
            Return NotConnected
        End Function

        Public Function DelAddressGroup(ByVal nType As Integer, ByVal sSeqno As String) As Integer
            Return NotConnected
        End Function

        Public Function GetAddressGroup(ByVal nType As Integer, ByVal sSeqno As String) As Object
            Return Nothing
        End Function

        Public Function GetAddressGroupList(ByVal nType As Integer, ByVal sParentSeqno As String) As Object
            Return Nothing
        End Function

        Public Function NewAddressData(ByVal nType As Integer, ByVal ParamArray Fields As Object()) As String
            Return ""
        End Function

        Public Function EditAddressData(ByVal nType As Integer, ByVal ParamArray Fields As Object()) As Integer
            Return NotConnected
        End Function

        Public Function DelAddressData(ByVal nType As Integer, ByVal sParentSeqno As String, ByVal sSeqno As String) As Integer
            Return NotConnected
        End Function

        Public Function GetAddressData(ByVal nType As Integer, ByVal sSeqno As String) As Object
            Return Nothing
        End Function

        Public Function GetAddressDataList(ByVal nType As Integer, ByVal sParentSeqno As String) As Object
            Return Nothing
        End Function

        Public Function SetRecvPhone(ByVal sPhone As String) As Integer
            Return NotConnected
        End Function

        Public Function RemoveRecvPhone(ByVal sPhone As String) As Integer
            Return NotConnected
        End Function

        Public Function RemoveAllRecvPhone() As Integer
            Return NotConnected
        End Function

        Public Function GetRecvPhone() As Object
            Return Nothing
        End Function

        Public Function GetPhoneList() As Object
            Return Nothing
        End Function

        Public Function GetMobilePhoneList() As Object
            Return Nothing
        End Function

        Public Function SetLineState(ByVal sLine As String, ByVal nState As Short, ByVal sRecvNumber As String) As Integer
            Return NotConnected
        End Function

        Public Function SendCTC(ByVal sCaller As String, ByVal sCallee As String) As Integer
            Return NotConnected
        End Function

        Public Function SendCON(ByVal sMembers As String) As Integer
            Return NotConnected
        End Function

        Public Function SendCONAddUser(ByVal sConSeqno As String, ByVal sCaller As String, ByVal sCallee As String) As Integer
            Return NotConnected
        End Function

        Public Function SendCONKickOutUser(ByVal sConSeqno As String, ByVal sCaller As String, ByVal sCallee As String) As Integer
            Return NotConnected
        End Function

        Public Function SendSMS(ByVal sDisplayNumber As String, ByVal sCallee As String, ByVal sMessage As String) As Integer
            Return NotConnected
        End Function

        Public Function SendReserveSMS(ByVal sDisplayNumber As String, ByVal sCallee As String, ByVal sMessage As String, ByVal sReserveTime As String) As String
            Return ""
        End Function

        Public Function EditReserveSMS(ByVal sDisplayNumber As String, ByVal sSeqno As String, ByVal sMessage As String, ByVal sReserveTime As String) As Integer
            Return NotConnected
        End Function

        Public Function CancelReserveSMS(ByVal sDisplayNumber As String, ByVal sSeqno As String) As Integer
            Return NotConnected
        End Function

        Public Function GetSmsCount(ByVal nType As Integer) As Integer
            Return 0
        End Function

        Public Function GetSmsListEx(ByVal nType As Integer, ByVal nIndex As Integer, ByVal nCount As Integer) As Object
            Return Nothing
        End Function

        Public Function GetSmsEx(ByVal sSeqno As String) As Object
            Return Nothing
        End Function

        Public Function DelSms(ByVal sSeqno As String) As Integer
            Return NotConnected
        End Function

        Public Function GetAbsenceSmsList() As Object
            Return Nothing
        End Function

        Public Function GetCallCount(ByVal nType As Integer) As Integer
            Return 0
        End Function

        Public Function GetCallListEx(ByVal nType As Integer, ByVal nIndex As Integer, ByVal nCount As Integer) As Object
            Return Nothing
        End Function

        Public Function GetCallEx(ByVal sSeqno As String) As Object
            Return Nothing
        End Function

        Public Function DelCall(ByVal sSeqno As String) As Integer
            Return NotConnected
        End Function

        Public Function GetAbsenceCallListEx() As Object
            Return Nothing
        End Function

    End Class

End Namespace
