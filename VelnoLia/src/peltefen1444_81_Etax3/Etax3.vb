' Wraps a remote SOAP service in a client class that exposes each operation as a blocking call
' plus an event-based asynchronous pair. Blocking methods pass their arguments to Invoke and
' unpack the returned object array: slot 0 holds the result, and later slots hold the ByRef values
' in parameter order. Async methods create one SendOrPostCallback per operation on first use and
' hand it to InvokeAsync. That callback repackages the InvokeCompletedEventArgs into an
' operation-specific event. The Url and UseDefaultCredentials overrides share a flag, so
' credentials switched on automatically for a localhost endpoint are switched off again when the
' endpoint moves elsewhere, unless the caller chose them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen1444_81_Etax3
    
    ''' <summary>
    ''' SoapHttpClientProtocol supplies Invoke, InvokeAsync, CancelAsync and the HTTP transport. The
    ''' binding attribute ties the SOAP methods below to the Etax3Soap binding, and
    ''' DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Etax3Soap", [Namespace]:="http://sybeza.co.kr/WebEtax3/")>  _
    Public Class Etax3
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds one completion callback per operation. Each is created on the first async call to
        ''' that operation and reused after that, and each points at the matching private
        ''' On...OperationCompleted method.
        ''' </summary>
        Private Hello_WebEtax3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private HostReadyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QryHomeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QryETaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NoneQryHome64OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Test_TABLEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Test_ArrayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Test_String64OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Test_StringOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HomeExcute_cmd2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private HomeExcute_cmdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QryHostConnDebugOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays false only while credentials were turned on automatically by the constructor for a
        ''' localhost endpoint. It becomes true as soon as the caller sets UseDefaultCredentials, or
        ''' when the configured endpoint is not local. The Url setter reads it to decide whether it
        ''' may undo the automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, and the assignment goes through the
            ' overriding Url setter below, not straight to the base property.
            Me.Url = My.MySettings.Default.DrNet_peltefen1444_81_Etax3_Etax3
            ' A localhost endpoint on port 1024 or higher is sent with the process's default
            ' credentials without the caller asking.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above, because the UseDefaultCredentials
                ' setter always sets the flag to true. Resetting it here marks the credentials as
                ' automatic, so a later move to a remote URL may clear them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint counts as explicitly configured, so later Url changes leave
                ' the credential setting alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every change of endpoint first passes through the
        ''' credential check.
        ''' </summary>
        Public Overloads Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, its credentials
                ' were set automatically, and the new endpoint is not local. Example: moving from
                ' a localhost URL on port 8080 to a URL on another host clears the credentials.
                ' Moving from a localhost URL on port 8080 to one on port 9090 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase rather than Me so the explicit flag stays false. Going
                    ' through the overriding property would mark the setting as caller-chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check needs the old value
                ' still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so any caller assignment is recorded as a deliberate choice.
        ''' </summary>
        Public Overloads Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After this, the Url setter never clears credentials again, whatever endpoints
                ' follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event Hello_WebEtax3Completed As Hello_WebEtax3CompletedEventHandler
        
        '''<remarks/>
        Public Event HostReadyCompleted As HostReadyCompletedEventHandler
        
        '''<remarks/>
        Public Event getdateCompleted As getdateCompletedEventHandler
        
        '''<remarks/>
        Public Event QryHomeCompleted As QryHomeCompletedEventHandler
        
        '''<remarks/>
        Public Event QryETaxCompleted As QryETaxCompletedEventHandler
        
        '''<remarks/>
        Public Event NoneQryHome64Completed As NoneQryHome64CompletedEventHandler
        
        '''<remarks/>
        Public Event Test_TABLECompleted As Test_TABLECompletedEventHandler
        
        '''<remarks/>
        Public Event Test_ArrayCompleted As Test_ArrayCompletedEventHandler
        
        '''<remarks/>
        Public Event Test_String64Completed As Test_String64CompletedEventHandler
        
        '''<remarks/>
        Public Event Test_StringCompleted As Test_StringCompletedEventHandler
        
        '''<remarks/>
        Public Event HomeExcute_cmd2Completed As HomeExcute_cmd2CompletedEventHandler
        
        '''<remarks/>
        Public Event HomeExcute_cmdCompleted As HomeExcute_cmdCompletedEventHandler
        
        '''<remarks/>
        Public Event QryHostConnDebugCompleted As QryHostConnDebugCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/Hello_WebEtax3", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Hello_WebEtax3() As <System.Xml.Serialization.XmlElementAttribute("Hello_WebEtax3Result")> String
            ' An operation with no parameters sends an empty Object array with upper bound -1. The
            ' name passed to Invoke must match this method, whose SoapDocumentMethod attribute
            ' supplies the SOAP action and namespaces.
            Dim results() As Object = Me.Invoke("Hello_WebEtax3", New Object(-1) {})
            ' Slot 0 holds the unwrapped Hello_WebEtax3Result element as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Hello_WebEtax3Async()
            ' This overload forwards Nothing as userState, and that is what comes back in the
            ' completed event's UserState.
            Me.Hello_WebEtax3Async(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Hello_WebEtax3Async(ByVal userState As Object)
            ' Builds the delegate only once and keeps it in its field for later calls.
            If (Me.Hello_WebEtax3OperationCompleted Is Nothing) Then
                Me.Hello_WebEtax3OperationCompleted = AddressOf Me.OnHello_WebEtax3OperationCompleted
            End If
            ' Returns at once. The reply, an error or a cancellation reaches
            ' OnHello_WebEtax3OperationCompleted through the stored callback.
            Me.InvokeAsync("Hello_WebEtax3", New Object(-1) {}, Me.Hello_WebEtax3OperationCompleted, userState)
        End Sub
        
        Private Sub OnHello_WebEtax3OperationCompleted(ByVal arg As Object)
            ' Hello_WebEtax3CompletedEvent is the hidden delegate field that VB creates for the
            ' event. When no handler is attached, the reply is dropped without building event
            ' args.
            If (Not (Me.Hello_WebEtax3CompletedEvent) Is Nothing) Then
                ' InvokeAsync passes its completion data as Object, so the cast recovers the
                ' results array, error, cancel flag and userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are carried over unchanged into the
                ' operation-specific args.
                RaiseEvent Hello_WebEtax3Completed(Me, New Hello_WebEtax3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/HostReady", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HostReady(ByVal MyIp As String) As <System.Xml.Serialization.XmlElementAttribute("HostReadyResult")> Boolean
            ' MyIp is sent as the single wrapped parameter of HostReady.
            Dim results() As Object = Me.Invoke("HostReady", New Object() {MyIp})
            ' The HostReadyResult element is unwrapped from slot 0 as a Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HostReadyAsync(ByVal MyIp As String)
            Me.HostReadyAsync(MyIp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HostReadyAsync(ByVal MyIp As String, ByVal userState As Object)
            ' The HostReady callback is created once per proxy instance, in the same way as the
            ' other operations.
            If (Me.HostReadyOperationCompleted Is Nothing) Then
                Me.HostReadyOperationCompleted = AddressOf Me.OnHostReadyOperationCompleted
            End If
            Me.InvokeAsync("HostReady", New Object() {MyIp}, Me.HostReadyOperationCompleted, userState)
        End Sub
        
        Private Sub OnHostReadyOperationCompleted(ByVal arg As Object)
            ' This does nothing unless a HostReadyCompleted handler is attached.
            If (Not (Me.HostReadyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HostReadyCompleted(Me, New HostReadyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/getdate", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getdate() As <System.Xml.Serialization.XmlElementAttribute("DateTime", DataType:="dateTime")> Date
            ' getdate takes no parameters; its reply element is named DateTime and is read as an
            ' XML dateTime value.
            Dim results() As Object = Me.Invoke("getdate", New Object(-1) {})
            ' The deserialized dateTime is returned as a VB Date.
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getdateAsync()
            Me.getdateAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getdateAsync(ByVal userState As Object)
            If (Me.getdateOperationCompleted Is Nothing) Then
                Me.getdateOperationCompleted = AddressOf Me.OngetdateOperationCompleted
            End If
            ' The completed event delivers the Date through getdateCompletedEventArgs instead of a
            ' return value.
            Me.InvokeAsync("getdate", New Object(-1) {}, Me.getdateOperationCompleted, userState)
        End Sub
        
        Private Sub OngetdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.getdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getdateCompleted(Me, New getdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/QryHome", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QryHome(ByVal sql As String) As System.Data.DataTable
            ' The sql text is sent exactly as given. The reply is deserialized into a DataTable
            ' and returned from slot 0.
            Dim results() As Object = Me.Invoke("QryHome", New Object() {sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QryHomeAsync(ByVal sql As String)
            Me.QryHomeAsync(sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QryHomeAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.QryHomeOperationCompleted Is Nothing) Then
                Me.QryHomeOperationCompleted = AddressOf Me.OnQryHomeOperationCompleted
            End If
            ' Same request shape as QryHome, delivered later through QryHomeCompleted.
            Me.InvokeAsync("QryHome", New Object() {sql}, Me.QryHomeOperationCompleted, userState)
        End Sub
        
        Private Sub OnQryHomeOperationCompleted(ByVal arg As Object)
            If (Not (Me.QryHomeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QryHomeCompleted(Me, New QryHomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/QryETax", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QryETax(ByVal sql As String) As System.Data.DataTable
            ' Same request and reply shape as QryHome but with a different SOAP action, so the
            ' service decides how the two differ.
            Dim results() As Object = Me.Invoke("QryETax", New Object() {sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QryETaxAsync(ByVal sql As String)
            Me.QryETaxAsync(sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QryETaxAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.QryETaxOperationCompleted Is Nothing) Then
                Me.QryETaxOperationCompleted = AddressOf Me.OnQryETaxOperationCompleted
            End If
            ' The DataTable arrives through QryETaxCompletedEventArgs once the call finishes.
            Me.InvokeAsync("QryETax", New Object() {sql}, Me.QryETaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnQryETaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.QryETaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QryETaxCompleted(Me, New QryETaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/NoneQryHome64", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NoneQryHome64(ByVal sql As String, ByRef ErrMsg As String) As <System.Xml.Serialization.XmlElementAttribute("NoneQryHome64Result")> Boolean
            ' ErrMsg is both sent and returned. Its incoming value travels in the request as the
            ' second parameter.
            Dim results() As Object = Me.Invoke("NoneQryHome64", New Object() {sql, ErrMsg})
            ' Slot 1 holds the returned ErrMsg, which overwrites the caller's variable through
            ' ByRef before the Boolean result is returned.
            ErrMsg = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NoneQryHome64Async(ByVal sql As String, ByVal ErrMsg As String)
            ' Here ErrMsg is ByVal. The updated message reaches the caller only through the
            ' completed event args, never through this argument.
            Me.NoneQryHome64Async(sql, ErrMsg, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NoneQryHome64Async(ByVal sql As String, ByVal ErrMsg As String, ByVal userState As Object)
            If (Me.NoneQryHome64OperationCompleted Is Nothing) Then
                Me.NoneQryHome64OperationCompleted = AddressOf Me.OnNoneQryHome64OperationCompleted
            End If
            ' Sends both sql and ErrMsg in the same order as the synchronous call.
            Me.InvokeAsync("NoneQryHome64", New Object() {sql, ErrMsg}, Me.NoneQryHome64OperationCompleted, userState)
        End Sub
        
        Private Sub OnNoneQryHome64OperationCompleted(ByVal arg As Object)
            If (Not (Me.NoneQryHome64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NoneQryHome64Completed(Me, New NoneQryHome64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/Test_TABLE", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Test_TABLE(ByRef dtQry As System.Data.DataTable) As <System.Xml.Serialization.XmlElementAttribute("Test_TABLEResult")> Boolean
            ' The whole table is serialized into the request.
            Dim results() As Object = Me.Invoke("Test_TABLE", New Object() {dtQry})
            ' The caller's reference is rebound to the table deserialized from slot 1. It is a
            ' different object from the one passed in, so references held elsewhere keep the old
            ' table.
            dtQry = CType(results(1),System.Data.DataTable)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Test_TABLEAsync(ByVal dtQry As System.Data.DataTable)
            Me.Test_TABLEAsync(dtQry, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Test_TABLEAsync(ByVal dtQry As System.Data.DataTable, ByVal userState As Object)
            If (Me.Test_TABLEOperationCompleted Is Nothing) Then
                Me.Test_TABLEOperationCompleted = AddressOf Me.OnTest_TABLEOperationCompleted
            End If
            ' The returned table is available only from Test_TABLECompletedEventArgs, because this
            ' parameter is ByVal.
            Me.InvokeAsync("Test_TABLE", New Object() {dtQry}, Me.Test_TABLEOperationCompleted, userState)
        End Sub
        
        Private Sub OnTest_TABLEOperationCompleted(ByVal arg As Object)
            If (Not (Me.Test_TABLECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Test_TABLECompleted(Me, New Test_TABLECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/Test_Array", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Test_Array(ByRef dtQry() As String) As <System.Xml.Serialization.XmlElementAttribute("Test_ArrayResult")> Boolean
            ' The string array is sent as one parameter.
            Dim results() As Object = Me.Invoke("Test_Array", New Object() {dtQry})
            ' The caller's array variable is replaced by the array deserialized from slot 1.
            dtQry = CType(results(1),String())
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Test_ArrayAsync(ByVal dtQry() As String)
            Me.Test_ArrayAsync(dtQry, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Test_ArrayAsync(ByVal dtQry() As String, ByVal userState As Object)
            If (Me.Test_ArrayOperationCompleted Is Nothing) Then
                Me.Test_ArrayOperationCompleted = AddressOf Me.OnTest_ArrayOperationCompleted
            End If
            ' Async form of Test_Array; the replacement array comes back only in the event args.
            Me.InvokeAsync("Test_Array", New Object() {dtQry}, Me.Test_ArrayOperationCompleted, userState)
        End Sub
        
        Private Sub OnTest_ArrayOperationCompleted(ByVal arg As Object)
            If (Not (Me.Test_ArrayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Test_ArrayCompleted(Me, New Test_ArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/Test_String64", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Test_String64(ByRef sql As String) As <System.Xml.Serialization.XmlElementAttribute("Test_String64Result")> Boolean
            ' sql goes out as the only parameter.
            Dim results() As Object = Me.Invoke("Test_String64", New Object() {sql})
            ' The caller's sql variable receives the string returned in slot 1.
            sql = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Test_String64Async(ByVal sql As String)
            Me.Test_String64Async(sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Test_String64Async(ByVal sql As String, ByVal userState As Object)
            If (Me.Test_String64OperationCompleted Is Nothing) Then
                Me.Test_String64OperationCompleted = AddressOf Me.OnTest_String64OperationCompleted
            End If
            ' The returned string is reachable only through Test_String64CompletedEventArgs.
            Me.InvokeAsync("Test_String64", New Object() {sql}, Me.Test_String64OperationCompleted, userState)
        End Sub
        
        Private Sub OnTest_String64OperationCompleted(ByVal arg As Object)
            If (Not (Me.Test_String64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Test_String64Completed(Me, New Test_String64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/Test_String", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Test_String(ByRef sql As String) As <System.Xml.Serialization.XmlElementAttribute("Test_StringResult")> Boolean
            ' Same shape as Test_String64 under a different SOAP action.
            Dim results() As Object = Me.Invoke("Test_String", New Object() {sql})
            ' Slot 1 replaces the caller's sql string.
            sql = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Test_StringAsync(ByVal sql As String)
            Me.Test_StringAsync(sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Test_StringAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.Test_StringOperationCompleted Is Nothing) Then
                Me.Test_StringOperationCompleted = AddressOf Me.OnTest_StringOperationCompleted
            End If
            ' Async form of Test_String; the result arrives through Test_StringCompleted.
            Me.InvokeAsync("Test_String", New Object() {sql}, Me.Test_StringOperationCompleted, userState)
        End Sub
        
        Private Sub OnTest_StringOperationCompleted(ByVal arg As Object)
            If (Not (Me.Test_StringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Test_StringCompleted(Me, New Test_StringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/HomeExcute_cmd2", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HomeExcute_cmd2(ByVal dtQry As System.Data.DataTable) As <System.Xml.Serialization.XmlElementAttribute("HomeExcute_cmd2Result")> Boolean
            ' dtQry is ByVal here, so the reply carries only the Boolean in slot 0 and the table
            ' is never returned.
            Dim results() As Object = Me.Invoke("HomeExcute_cmd2", New Object() {dtQry})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HomeExcute_cmd2Async(ByVal dtQry As System.Data.DataTable)
            Me.HomeExcute_cmd2Async(dtQry, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HomeExcute_cmd2Async(ByVal dtQry As System.Data.DataTable, ByVal userState As Object)
            If (Me.HomeExcute_cmd2OperationCompleted Is Nothing) Then
                Me.HomeExcute_cmd2OperationCompleted = AddressOf Me.OnHomeExcute_cmd2OperationCompleted
            End If
            ' Async form of HomeExcute_cmd2; its completion is raised as HomeExcute_cmd2Completed.
            Me.InvokeAsync("HomeExcute_cmd2", New Object() {dtQry}, Me.HomeExcute_cmd2OperationCompleted, userState)
        End Sub
        
        Private Sub OnHomeExcute_cmd2OperationCompleted(ByVal arg As Object)
            If (Not (Me.HomeExcute_cmd2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HomeExcute_cmd2Completed(Me, New HomeExcute_cmd2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/HomeExcute_cmd", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HomeExcute_cmd(ByVal dtQry As System.Data.DataTable, ByVal SQL As String, ByRef ErrMsg As String, ByVal require_ID As Boolean, ByRef identity As Integer) As <System.Xml.Serialization.XmlElementAttribute("HomeExcute_cmdResult")> Boolean
            ' The array order must match the parameter order above. Only the ByRef parameters
            ' ErrMsg and identity come back, so dtQry, SQL and require_ID never appear in the
            ' results.
            Dim results() As Object = Me.Invoke("HomeExcute_cmd", New Object() {dtQry, SQL, ErrMsg, require_ID, identity})
            ' Slot 1 is ErrMsg, the first ByRef parameter in declaration order.
            ErrMsg = CType(results(1),String)
            ' Slot 2 is identity, the second ByRef parameter. It is unboxed to Integer and written
            ' back to the caller.
            identity = CType(results(2),Integer)
            ' Slot 0 is the Boolean outcome, read last after both ByRef values have been copied
            ' back.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HomeExcute_cmdAsync(ByVal dtQry As System.Data.DataTable, ByVal SQL As String, ByVal ErrMsg As String, ByVal require_ID As Boolean, ByVal identity As Integer)
            ' All five values, including ErrMsg and identity, are passed ByVal here. Their updated
            ' values reach the caller only through HomeExcute_cmdCompletedEventArgs.
            Me.HomeExcute_cmdAsync(dtQry, SQL, ErrMsg, require_ID, identity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HomeExcute_cmdAsync(ByVal dtQry As System.Data.DataTable, ByVal SQL As String, ByVal ErrMsg As String, ByVal require_ID As Boolean, ByVal identity As Integer, ByVal userState As Object)
            If (Me.HomeExcute_cmdOperationCompleted Is Nothing) Then
                Me.HomeExcute_cmdOperationCompleted = AddressOf Me.OnHomeExcute_cmdOperationCompleted
            End If
            ' Sends the same five-element array as the synchronous form, with the callback and
            ' userState added.
            Me.InvokeAsync("HomeExcute_cmd", New Object() {dtQry, SQL, ErrMsg, require_ID, identity}, Me.HomeExcute_cmdOperationCompleted, userState)
        End Sub
        
        Private Sub OnHomeExcute_cmdOperationCompleted(ByVal arg As Object)
            ' This does nothing unless a HomeExcute_cmdCompleted handler is attached.
            If (Not (Me.HomeExcute_cmdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HomeExcute_cmdCompleted(Me, New HomeExcute_cmdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sybeza.co.kr/WebEtax3/QryHostConnDebug", RequestNamespace:="http://sybeza.co.kr/WebEtax3/", ResponseNamespace:="http://sybeza.co.kr/WebEtax3/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QryHostConnDebug(ByVal sql As String) As <System.Xml.Serialization.XmlElementAttribute("QryHostConnDebugResult")> String
            ' sql is sent as the only parameter, and slot 0 returns the QryHostConnDebugResult
            ' element as a String.
            Dim results() As Object = Me.Invoke("QryHostConnDebug", New Object() {sql})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QryHostConnDebugAsync(ByVal sql As String)
            Me.QryHostConnDebugAsync(sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QryHostConnDebugAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.QryHostConnDebugOperationCompleted Is Nothing) Then
                Me.QryHostConnDebugOperationCompleted = AddressOf Me.OnQryHostConnDebugOperationCompleted
            End If
            ' Async form of QryHostConnDebug; the string comes back through
            ' QryHostConnDebugCompleted.
            Me.InvokeAsync("QryHostConnDebug", New Object() {sql}, Me.QryHostConnDebugOperationCompleted, userState)
        End Sub
        
        Private Sub OnQryHostConnDebugOperationCompleted(ByVal arg As Object)
            If (Not (Me.QryHostConnDebugCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QryHostConnDebugCompleted(Me, New QryHostConnDebugCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which matches the pending async call by the userState
            ' object given when it was started.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local: the host must be localhost and the port
        ''' must be 1024 or higher. It is used by the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' A URL of Nothing returns false before the Uri constructor runs.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for relative or malformed text, so
            ' such a URL fails inside the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other URL, including remote hosts and low-numbered localhost ports, is treated
            ' as not local.
            Return false
        End Function
    End Class
    
End Namespace
