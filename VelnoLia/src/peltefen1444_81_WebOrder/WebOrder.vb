Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen1444_81_WebOrder
    
    ''' <summary>
    ''' Wraps each operation of a remote SOAP ordering service in two forms: a blocking call and an
    ''' event-based asynchronous call, both sent through the inherited SoapHttpClientProtocol
    ''' pipeline. A blocking call packs its arguments, including the current values of ByRef ones,
    ''' into an object array for Invoke. It then unpacks the reply array: element 0 is the return
    ''' value and later elements are the ByRef outputs in declaration order. An asynchronous call
    ''' creates one completion callback per operation on first use, caches it and hands it to
    ''' InvokeAsync, and that callback raises the matching Completed event. The Url and
    ''' UseDefaultCredentials properties share one flag, so default credentials switched on
    ''' automatically for an endpoint that IsLocalFileSystemWebService accepts are switched off
    ''' again when the endpoint moves elsewhere, unless the caller chose them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebOrderSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WebOrder
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion callback per operation, each Nothing until the first asynchronous call of
        ''' that operation assigns it and then reused by every later call, so concurrent calls of
        ''' one operation share a delegate and are told apart only by their userState.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtGuraeTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginStrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserKeyConStrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private arrSupplyInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenewPassWordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtGuraeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OrderPrice8OperationCompleted As System.Threading.SendOrPostCallback
        
        Private OrderPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpenOrderNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CloseOrderEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the constructor's
        ''' endpoint was not accepted by IsLocalFileSystemWebService; only while it is False may the
        ''' Url setter switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter below, so the endpoint comes from application
            ' settings; the credential choice is then made from it just after.
            Me.Url = My.MySettings.Default.LormeLia_peltefen1444_81_WebOrder_WebOrder
            ' Example: an endpoint on port 8080 whose host matches the name
            ' IsLocalFileSystemWebService compares against gets default credentials, with the flag
            ' left False so a later move to a non-matching Url can undo it; an endpoint on port 80
            ' skips this branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-matching starting endpoint marks credentials as explicit, so for this
                ' instance the Url setter never changes UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing endpoints can also undo automatically chosen
        ''' default credentials; code holding this object through a SoapHttpClientProtocol reference
        ''' reaches the base property and bypasses that rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old endpoint matched, credentials were
                ' switched on by the constructor rather than the caller, and the new endpoint does
                ' not match. Example: moving from a matching port-8080 endpoint to one on port 443
                ' clears default credentials; moving between two matching endpoints leaves them
                ' on. AndAlso short-circuits, so the new value is parsed only when the first two
                ' hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through the
                    ' shadowing setter would mark the credentials as chosen by the caller.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned only after the check above, which must read the previous endpoint from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by the caller, True or False, is
        ''' recorded as explicit and is no longer overridden by the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised from its On...OperationCompleted handler, and only when
        ''' at least one handler is attached; with none, the asynchronous result is dropped.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event dtGuraeTestCompleted As dtGuraeTestCompletedEventHandler
        
        Public Event LoginStrCompleted As LoginStrCompletedEventHandler
        
        Public Event UserKeyConStrCompleted As UserKeyConStrCompletedEventHandler
        
        Public Event arrSupplyInfoCompleted As arrSupplyInfoCompletedEventHandler
        
        Public Event RenewPassWordCompleted As RenewPassWordCompletedEventHandler
        
        Public Event dtGuraeCompleted As dtGuraeCompletedEventHandler
        
        Public Event OrderPrice8Completed As OrderPrice8CompletedEventHandler
        
        Public Event OrderPriceCompleted As OrderPriceCompletedEventHandler
        
        Public Event OpenOrderNoCompleted As OpenOrderNoCompletedEventHandler
        
        Public Event CloseOrderEditCompleted As CloseOrderEditCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke looks this method up by the name given to read the SOAP attribute above, so
            ' the string must match the method name exactly; it blocks until the reply, and a
            ' server fault or transport failure arrives as an exception rather than a return
            ' value.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Element 0 of the reply is the return value; a missing string casts to Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The overload without state passes Nothing, so handlers receive Nothing as UserState.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Created on first use and kept in its field, so later calls of this operation reuse
            ' the same delegate.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns at once; the callback is later posted through the
            ' synchronization context captured at this call, which for a call started on a Windows
            ' Forms UI thread is that thread.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden delegate field Visual Basic keeps for the
            ' event; testing it skips building event arguments when nobody listens.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply array, any error, the cancel flag and the caller's state are passed on
                ' unchanged, so reading the result is left to the event arguments type.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtGuraeTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtGuraeTest() As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtGuraeTest", New Object(-1) {})
            ' A reply without a table casts to Nothing, not to an empty DataTable.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtGuraeTestAsync()
            Me.dtGuraeTestAsync(Nothing)
        End Sub
        
        Public Overloads Sub dtGuraeTestAsync(ByVal userState As Object)
            If (Me.dtGuraeTestOperationCompleted Is Nothing) Then
                Me.dtGuraeTestOperationCompleted = AddressOf Me.OndtGuraeTestOperationCompleted
            End If
            ' Takes no request values, so only userState tells concurrent calls apart.
            Me.InvokeAsync("dtGuraeTest", New Object(-1) {}, Me.dtGuraeTestOperationCompleted, userState)
        End Sub
        
        Private Sub OndtGuraeTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtGuraeTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtGuraeTestCompleted(Me, New dtGuraeTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' cUserKey, nGuraeCode and cErrMsg are ByRef, so their current values travel to the server
        ''' as inputs and are then overwritten from the reply; cDevKey, cWEBID, c아이디 and c패스워드 are
        ''' sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginStr(ByVal cDevKey As String, ByRef cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByRef nGuraeCode As Integer, ByRef cErrMsg As String) As String
            ' The request array must follow the service's parameter order; the reply holds the
            ' return value first and then only the ByRef values in declaration order, which is why
            ' the indexes below run 1 to 3 rather than following request positions.
            Dim results() As Object = Me.Invoke("LoginStr", New Object() {cDevKey, cUserKey, cWEBID, c아이디, c패스워드, nGuraeCode, cErrMsg})
            cUserKey = CType(results(1),String)
            ' A reply without a code casts to 0, the same value as a real code of 0.
            nGuraeCode = CType(results(2),Integer)
            cErrMsg = CType(results(3),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form takes every value ByVal: the caller's variables are never updated,
        ''' and the returned key, code and message reach the caller only through LoginStrCompleted.
        ''' </summary>
        Public Overloads Sub LoginStrAsync(ByVal cDevKey As String, ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal nGuraeCode As Integer, ByVal cErrMsg As String)
            Me.LoginStrAsync(cDevKey, cUserKey, cWEBID, c아이디, c패스워드, nGuraeCode, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub LoginStrAsync(ByVal cDevKey As String, ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal nGuraeCode As Integer, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.LoginStrOperationCompleted Is Nothing) Then
                Me.LoginStrOperationCompleted = AddressOf Me.OnLoginStrOperationCompleted
            End If
            ' Pending calls are tracked by userState, which is also how CancelAsync finds one, so
            ' concurrent calls should each get a distinct state object.
            Me.InvokeAsync("LoginStr", New Object() {cDevKey, cUserKey, cWEBID, c아이디, c패스워드, nGuraeCode, cErrMsg}, Me.LoginStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginStrCompleted(Me, New LoginStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserKeyConStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserKeyConStr(ByVal cUserKey As String, ByRef c아이디 As String, ByRef cErrMsg As String) As String
            ' cUserKey is the only pure input; c아이디 and cErrMsg are sent with their current values
            ' and replaced from reply elements 1 and 2, while the string result is element 0.
            Dim results() As Object = Me.Invoke("UserKeyConStr", New Object() {cUserKey, c아이디, cErrMsg})
            c아이디 = CType(results(1),String)
            cErrMsg = CType(results(2),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' As with LoginStrAsync, the replaced c아이디 and message arrive only in the event arguments.
        ''' </summary>
        Public Overloads Sub UserKeyConStrAsync(ByVal cUserKey As String, ByVal c아이디 As String, ByVal cErrMsg As String)
            Me.UserKeyConStrAsync(cUserKey, c아이디, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub UserKeyConStrAsync(ByVal cUserKey As String, ByVal c아이디 As String, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.UserKeyConStrOperationCompleted Is Nothing) Then
                Me.UserKeyConStrOperationCompleted = AddressOf Me.OnUserKeyConStrOperationCompleted
            End If
            Me.InvokeAsync("UserKeyConStr", New Object() {cUserKey, c아이디, cErrMsg}, Me.UserKeyConStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserKeyConStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserKeyConStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserKeyConStrCompleted(Me, New UserKeyConStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/arrSupplyInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function arrSupplyInfo(ByVal cUserKey As String, ByRef arr() As String, ByRef cErrMsg As String) As Boolean
            ' arr is sent with its current contents, then rebound to the array from the reply
            ' rather than filled in place; a reply without an array leaves arr as Nothing.
            Dim results() As Object = Me.Invoke("arrSupplyInfo", New Object() {cUserKey, arr, cErrMsg})
            arr = CType(results(1),String())
            ' cErrMsg is assigned from the reply on every completed round trip, whatever the
            ' Boolean at element 0 says.
            cErrMsg = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub arrSupplyInfoAsync(ByVal cUserKey As String, ByVal arr() As String, ByVal cErrMsg As String)
            Me.arrSupplyInfoAsync(cUserKey, arr, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub arrSupplyInfoAsync(ByVal cUserKey As String, ByVal arr() As String, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.arrSupplyInfoOperationCompleted Is Nothing) Then
                Me.arrSupplyInfoOperationCompleted = AddressOf Me.OnarrSupplyInfoOperationCompleted
            End If
            ' The array passed here is only sent; the array returned by the service reaches the
            ' caller through arrSupplyInfoCompleted.
            Me.InvokeAsync("arrSupplyInfo", New Object() {cUserKey, arr, cErrMsg}, Me.arrSupplyInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnarrSupplyInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.arrSupplyInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent arrSupplyInfoCompleted(Me, New arrSupplyInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RenewPassWord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenewPassWord(ByVal cUserKey As String, ByVal cOldPassWord As String, ByVal cNewPassWord As String, ByRef cErrMsg As String) As Boolean
            ' Only cErrMsg is ByRef, so the reply holds just the Boolean at index 0 and the
            ' message at index 1; both passwords are request-only.
            Dim results() As Object = Me.Invoke("RenewPassWord", New Object() {cUserKey, cOldPassWord, cNewPassWord, cErrMsg})
            cErrMsg = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RenewPassWordAsync(ByVal cUserKey As String, ByVal cOldPassWord As String, ByVal cNewPassWord As String, ByVal cErrMsg As String)
            Me.RenewPassWordAsync(cUserKey, cOldPassWord, cNewPassWord, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub RenewPassWordAsync(ByVal cUserKey As String, ByVal cOldPassWord As String, ByVal cNewPassWord As String, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.RenewPassWordOperationCompleted Is Nothing) Then
                Me.RenewPassWordOperationCompleted = AddressOf Me.OnRenewPassWordOperationCompleted
            End If
            ' Both passwords are captured in the request array at this call, so changing the
            ' caller's strings afterwards has no effect on what is sent.
            Me.InvokeAsync("RenewPassWord", New Object() {cUserKey, cOldPassWord, cNewPassWord, cErrMsg}, Me.RenewPassWordOperationCompleted, userState)
        End Sub
        
        Private Sub OnRenewPassWordOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenewPassWordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenewPassWordCompleted(Me, New RenewPassWordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtGurae", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtGurae(ByVal cUserKey As String, ByRef cErrMsg As String) As System.Data.DataTable
            ' Unlike dtGuraeTest this needs a user key; the table comes from element 0 and the
            ' message from element 1, and a missing table casts to Nothing.
            Dim results() As Object = Me.Invoke("dtGurae", New Object() {cUserKey, cErrMsg})
            cErrMsg = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtGuraeAsync(ByVal cUserKey As String, ByVal cErrMsg As String)
            Me.dtGuraeAsync(cUserKey, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub dtGuraeAsync(ByVal cUserKey As String, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.dtGuraeOperationCompleted Is Nothing) Then
                Me.dtGuraeOperationCompleted = AddressOf Me.OndtGuraeOperationCompleted
            End If
            Me.InvokeAsync("dtGurae", New Object() {cUserKey, cErrMsg}, Me.dtGuraeOperationCompleted, userState)
        End Sub
        
        Private Sub OndtGuraeOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtGuraeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtGuraeCompleted(Me, New dtGuraeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature and unpacking as OrderPrice below; the two differ only in the operation
        ''' name and SOAP action sent, so which of the service's operations prices the items depends
        ''' on which method is called. Both take ConnStr and c아이디 instead of the cUserKey used by
        ''' the other key-based calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OrderPrice8", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderPrice8(ByVal ConnStr As String, ByVal c아이디 As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByVal aItemCode() As Integer, ByRef aReturnPrice() As Decimal, ByRef cErrMsg As String) As Boolean
            ' aItemCode is only sent; aReturnPrice is sent with its current contents and rebound
            ' to the Decimal array from the reply, and nothing here checks that its length matches
            ' aItemCode.
            Dim results() As Object = Me.Invoke("OrderPrice8", New Object() {ConnStr, c아이디, cOrderDate, nGuraeCode, aItemCode, aReturnPrice, cErrMsg})
            aReturnPrice = CType(results(1),Decimal())
            cErrMsg = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub OrderPrice8Async(ByVal ConnStr As String, ByVal c아이디 As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByVal aItemCode() As Integer, ByVal aReturnPrice() As Decimal, ByVal cErrMsg As String)
            Me.OrderPrice8Async(ConnStr, c아이디, cOrderDate, nGuraeCode, aItemCode, aReturnPrice, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub OrderPrice8Async(ByVal ConnStr As String, ByVal c아이디 As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByVal aItemCode() As Integer, ByVal aReturnPrice() As Decimal, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.OrderPrice8OperationCompleted Is Nothing) Then
                Me.OrderPrice8OperationCompleted = AddressOf Me.OnOrderPrice8OperationCompleted
            End If
            ' The priced array comes back only through OrderPrice8Completed; the aReturnPrice
            ' passed here is never written to.
            Me.InvokeAsync("OrderPrice8", New Object() {ConnStr, c아이디, cOrderDate, nGuraeCode, aItemCode, aReturnPrice, cErrMsg}, Me.OrderPrice8OperationCompleted, userState)
        End Sub
        
        Private Sub OnOrderPrice8OperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderPrice8CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderPrice8Completed(Me, New OrderPrice8CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OrderPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderPrice(ByVal ConnStr As String, ByVal c아이디 As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByVal aItemCode() As Integer, ByRef aReturnPrice() As Decimal, ByRef cErrMsg As String) As Boolean
            ' Reply layout is the same as OrderPrice8: Boolean at 0, prices at 1, message at 2.
            Dim results() As Object = Me.Invoke("OrderPrice", New Object() {ConnStr, c아이디, cOrderDate, nGuraeCode, aItemCode, aReturnPrice, cErrMsg})
            aReturnPrice = CType(results(1),Decimal())
            cErrMsg = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub OrderPriceAsync(ByVal ConnStr As String, ByVal c아이디 As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByVal aItemCode() As Integer, ByVal aReturnPrice() As Decimal, ByVal cErrMsg As String)
            Me.OrderPriceAsync(ConnStr, c아이디, cOrderDate, nGuraeCode, aItemCode, aReturnPrice, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub OrderPriceAsync(ByVal ConnStr As String, ByVal c아이디 As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByVal aItemCode() As Integer, ByVal aReturnPrice() As Decimal, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.OrderPriceOperationCompleted Is Nothing) Then
                Me.OrderPriceOperationCompleted = AddressOf Me.OnOrderPriceOperationCompleted
            End If
            ' Runs the OrderPrice operation, not OrderPrice8; handlers must subscribe to
            ' OrderPriceCompleted to see its result.
            Me.InvokeAsync("OrderPrice", New Object() {ConnStr, c아이디, cOrderDate, nGuraeCode, aItemCode, aReturnPrice, cErrMsg}, Me.OrderPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnOrderPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderPriceCompleted(Me, New OrderPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OpenOrderNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpenOrderNo(ByVal cUserKey As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByRef cErrMsg As String) As Integer
            ' cOrderDate is sent as the caller's string with no formatting here, so its form is
            ' whatever the caller supplies; nGuraeCode goes as an Integer.
            Dim results() As Object = Me.Invoke("OpenOrderNo", New Object() {cUserKey, cOrderDate, nGuraeCode, cErrMsg})
            cErrMsg = CType(results(1),String)
            ' The Integer result comes from element 0; a reply without a value casts to 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub OpenOrderNoAsync(ByVal cUserKey As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByVal cErrMsg As String)
            Me.OpenOrderNoAsync(cUserKey, cOrderDate, nGuraeCode, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub OpenOrderNoAsync(ByVal cUserKey As String, ByVal cOrderDate As String, ByVal nGuraeCode As Integer, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.OpenOrderNoOperationCompleted Is Nothing) Then
                Me.OpenOrderNoOperationCompleted = AddressOf Me.OnOpenOrderNoOperationCompleted
            End If
            ' The order number reaches the caller only through OpenOrderNoCompleted, since this
            ' form returns nothing.
            Me.InvokeAsync("OpenOrderNo", New Object() {cUserKey, cOrderDate, nGuraeCode, cErrMsg}, Me.OpenOrderNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpenOrderNoOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpenOrderNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpenOrderNoCompleted(Me, New OpenOrderNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CloseOrderEdit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:= _
         "http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CloseOrderEdit(ByVal cUserKey As String, ByRef cErrMsg As String) As Boolean
            ' Takes only the user key; the Boolean comes from element 0 and the message from
            ' element 1.
            Dim results() As Object = Me.Invoke("CloseOrderEdit", New Object() {cUserKey, cErrMsg})
            cErrMsg = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CloseOrderEditAsync(ByVal cUserKey As String, ByVal cErrMsg As String)
            Me.CloseOrderEditAsync(cUserKey, cErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub CloseOrderEditAsync(ByVal cUserKey As String, ByVal cErrMsg As String, ByVal userState As Object)
            If (Me.CloseOrderEditOperationCompleted Is Nothing) Then
                Me.CloseOrderEditOperationCompleted = AddressOf Me.OnCloseOrderEditOperationCompleted
            End If
            ' Like every asynchronous form here, cErrMsg is sent but never written back to the
            ' caller's variable.
            Me.InvokeAsync("CloseOrderEdit", New Object() {cUserKey, cErrMsg}, Me.CloseOrderEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnCloseOrderEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.CloseOrderEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured when CloseOrderEditAsync was called, like the
                ' other Completed events.
                RaiseEvent CloseOrderEditCompleted(Me, New CloseOrderEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method to expose it on this type; it forwards to the base class, which
        ''' matches the pending call by the same userState object given to the ...Async overload.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint takes part in the automatic default-credential rule used by
        ''' the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the String.Empty instance return False before parsing; any other text
            ' goes to System.Uri, which throws UriFormatException if it is not an absolute URI, so
            ' a malformed Url setting throws from the constructor's check.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port holds the scheme's default when the URL names none, so an http URL with no port
            ' reads as 80 and fails the 1024 test. The host must equal, ignoring case, the name
            ' returned by the call in the comparison. Example: port 8080 with that host returns
            ' True; port 8080 with another host, or port 80 with that host, returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3563032), System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
