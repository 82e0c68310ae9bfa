' A client proxy for a remote SOAP web service: class WS_EOrder inherits SoapHttpClientProtocol
' and offers each remote operation as a blocking function plus a pair of Async overloads. The
' blocking function packs its arguments into an Object array, calls Invoke with the operation name
' and casts the first result. The Async overloads pass the same array to InvokeAsync with a cached
' SendOrPostCallback, whose private handler raises a Completed event. The endpoint comes from
' application settings, and the Url and UseDefaultCredentials properties share a flag that decides
' whether automatic credentials are dropped when the endpoint changes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen1446_84_WS_EOrder
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' DesignerCategory("code") makes the designer open the class as code rather than as a
    ''' component surface. WebServiceBinding names the SOAP binding that every SoapDocumentMethod
    ''' below belongs to. The base class carries the HTTP and SOAP machinery, so every member here
    ''' only maps operation names and argument arrays onto Invoke and InvokeAsync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WS_EOrderSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WS_EOrder
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback field exists per remote operation, down to the last one before
        ''' the credentials flag. Each stays Nothing until the first Async call of its operation,
        ''' which stores a delegate to the matching On...OperationCompleted handler. Later calls
        ''' reuse that cached delegate instead of allocating a new one.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtASPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GuraeAddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemAddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private request_ASPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WebPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ArrayTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ArrayNullTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtBIARROperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtMagamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtInfoBonJiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtIngumInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtJunpoMainOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadTargetItemDistrictOperationCompleted As System.Threading.SendOrPostCallback
        
        Private imgDataTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VIPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SerializeImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QnaSubOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QnaSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QnaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GuraeSQLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GuraeSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchPriceBarcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' VB accepts Unicode identifiers, so this field, its event, its handler and its methods
        ''' all keep the Hangul part of the operation name exactly as the server spells it.
        ''' </summary>
        Private Error로그테스트OperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtLogin150327OperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtLoginOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginStrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserKeyConStr_With_LogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserKeyConStrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private arrUserKeyConStrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtNullOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtGuraeTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtSqlHostBase64OperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtSqlHostOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtSqlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SqlNonQueryHOST64OperationCompleted As System.Threading.SendOrPostCallback
        
        Private PermitLANOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PermitPaperOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PermitVIPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SqlNonQueryHOSTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SqlNonQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BowlingJumsuOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BowlingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only in one state: the constructor turned default credentials on by itself because
        ''' the endpoint was local. The Url setter reads this flag to decide whether moving to a
        ''' remote endpoint should switch those credentials back off. Any explicit assignment
        ''' through the UseDefaultCredentials property sets it to True for good.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run before any property is touched, because Url and
            ' UseDefaultCredentials read and write state that the base class owns.
            MyBase.New
            ' The endpoint is read from the application settings entry with this exact name. It is
            ' assigned through the shadowed Url setter, so the credential rule in that setter
            ' already applies to this first assignment.
            Me.Url = My.MySettings.Default.DrNet_peltefen1446_84_WS_EOrder_WS_EOrder
            ' IsLocalFileSystemWebService returns True only for host localhost with a port of 1024
            ' or above. An endpoint on localhost port 8080 takes this branch. The same host on
            ' port 80, or any other host, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials setter, which
                ' also sets the flag to True as a side effect.
                Me.UseDefaultCredentials = true
                ' This line must follow the one above. It undoes the side effect so that the flag
                ' records the credentials as automatic. If the order were swapped, the flag would
                ' stay True and the Url setter would never remove them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is True from the start, so later Url changes
                ' never alter the credentials the caller chooses.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url, so this logic runs only when code holds a reference typed as
        ''' WS_EOrder. Through a SoapHttpClientProtocol-typed reference the base property is called
        ''' directly and no credential adjustment happens.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three parts must hold. The current endpoint is local, the credentials were
                ' switched on automatically and not by the caller, and the new endpoint is not
                ' local. For example, after construction with localhost on port 8080, assigning a
                ' remote address switches the credentials off. If the caller had set
                ' UseDefaultCredentials at any point, they are kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase directly rather than Me.UseDefaultCredentials, because
                    ' the shadowed setter would mark the credentials as explicit and end the
                    ' automatic tracking.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check must read the
                ' old address through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment made through a WS_EOrder reference is
        ''' recorded in useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as explicit, even one that stores the value already in
                ' place. After that, Url changes never override the caller's choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        '''<remarks/>
        Public Event dtASPCompleted As dtASPCompletedEventHandler
        
        '''<remarks/>
        Public Event GuraeAddCompleted As GuraeAddCompletedEventHandler
        
        '''<remarks/>
        Public Event ItemAddCompleted As ItemAddCompletedEventHandler
        
        '''<remarks/>
        Public Event request_ASPCompleted As request_ASPCompletedEventHandler
        
        '''<remarks/>
        Public Event WebPrintCompleted As WebPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event ArrayTestCompleted As ArrayTestCompletedEventHandler
        
        '''<remarks/>
        Public Event ArrayNullTestCompleted As ArrayNullTestCompletedEventHandler
        
        '''<remarks/>
        Public Event dtTestCompleted As dtTestCompletedEventHandler
        
        '''<remarks/>
        Public Event dtBIARRCompleted As dtBIARRCompletedEventHandler
        
        '''<remarks/>
        Public Event dtMagamCompleted As dtMagamCompletedEventHandler
        
        '''<remarks/>
        Public Event dtInfoBonJiCompleted As dtInfoBonJiCompletedEventHandler
        
        '''<remarks/>
        Public Event dtIngumInfoCompleted As dtIngumInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event dtJunpoMainCompleted As dtJunpoMainCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadTargetItemDistrictCompleted As LoadTargetItemDistrictCompletedEventHandler
        
        '''<remarks/>
        Public Event imgDataTestCompleted As imgDataTestCompletedEventHandler
        
        '''<remarks/>
        Public Event VIPCompleted As VIPCompletedEventHandler
        
        '''<remarks/>
        Public Event SerializeImageCompleted As SerializeImageCompletedEventHandler
        
        '''<remarks/>
        Public Event QnaSubCompleted As QnaSubCompletedEventHandler
        
        '''<remarks/>
        Public Event QnaSearchCompleted As QnaSearchCompletedEventHandler
        
        '''<remarks/>
        Public Event QnaCompleted As QnaCompletedEventHandler
        
        '''<remarks/>
        Public Event GuraeSQLCompleted As GuraeSQLCompletedEventHandler
        
        '''<remarks/>
        Public Event GuraeSearchCompleted As GuraeSearchCompletedEventHandler
        
        '''<remarks/>
        Public Event ItemSearchPriceBarcodeCompleted As ItemSearchPriceBarcodeCompletedEventHandler
        
        '''<remarks/>
        Public Event ItemSearchPriceCompleted As ItemSearchPriceCompletedEventHandler
        
        '''<remarks/>
        Public Event ItemSearchCompleted As ItemSearchCompletedEventHandler
        
        '''<remarks/>
        Public Event Error로그테스트Completed As Error로그테스트CompletedEventHandler
        
        '''<remarks/>
        Public Event dtLogin150327Completed As dtLogin150327CompletedEventHandler
        
        '''<remarks/>
        Public Event dtLoginOrderCompleted As dtLoginOrderCompletedEventHandler
        
        '''<remarks/>
        Public Event LoginStrCompleted As LoginStrCompletedEventHandler
        
        '''<remarks/>
        Public Event UserKeyConStr_With_LogCompleted As UserKeyConStr_With_LogCompletedEventHandler
        
        '''<remarks/>
        Public Event UserKeyConStrCompleted As UserKeyConStrCompletedEventHandler
        
        '''<remarks/>
        Public Event arrUserKeyConStrCompleted As arrUserKeyConStrCompletedEventHandler
        
        '''<remarks/>
        Public Event dtNullCompleted As dtNullCompletedEventHandler
        
        '''<remarks/>
        Public Event dtGuraeTestCompleted As dtGuraeTestCompletedEventHandler
        
        '''<remarks/>
        Public Event dtSqlHostBase64Completed As dtSqlHostBase64CompletedEventHandler
        
        '''<remarks/>
        Public Event dtSqlHostCompleted As dtSqlHostCompletedEventHandler
        
        '''<remarks/>
        Public Event dtSqlCompleted As dtSqlCompletedEventHandler
        
        '''<remarks/>
        Public Event SqlNonQueryHOST64Completed As SqlNonQueryHOST64CompletedEventHandler
        
        '''<remarks/>
        Public Event PermitLANCompleted As PermitLANCompletedEventHandler
        
        '''<remarks/>
        Public Event PermitPaperCompleted As PermitPaperCompletedEventHandler
        
        '''<remarks/>
        Public Event PermitVIPCompleted As PermitVIPCompletedEventHandler
        
        '''<remarks/>
        Public Event SqlNonQueryHOSTCompleted As SqlNonQueryHOSTCompletedEventHandler
        
        '''<remarks/>
        Public Event SqlNonQueryCompleted As SqlNonQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event BowlingJumsuCompleted As BowlingJumsuCompletedEventHandler
        
        '''<remarks/>
        Public Event BowlingCompleted As BowlingCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} is a zero-length array, with an upper bound of -1, because the
            ' operation takes no parameters. Invoke finds the operation's SOAP description by
            ' looking up the method name given as the string, so the string must match this
            ' function's name exactly. A SOAP fault surfaces here as a SoapException, and a
            ' network failure as a WebException.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Invoke returns the return value at index 0. A response with no value gives Nothing,
            ' and CType passes Nothing through as a Nothing String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' The short overload passes Nothing as userState. The completed event then carries no
            ' state to tell concurrent calls apart.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The callback delegate is created lazily on the first Async call and kept in the
            ' field, so every later call for this operation reuses the same delegate.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the base class posts the callback
            ' through the SynchronizationContext captured at this point, so in a forms application
            ' the handler runs on the calling UI thread. Without such a context, it runs on a pool
            ' thread.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs that the base class built for this call. It holds
        ''' the results array, any Error, the Cancelled flag and the userState passed in.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden backing field VB creates for the
            ' HelloWorldCompleted event. When nobody is subscribed it is Nothing, and the result
            ' of the call is dropped without notice.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed over as is. Errors and cancellation are not
                ' thrown here; they arrive through the event arguments for the handler to inspect.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtASP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtASP(ByVal [key] As String) As System.Data.DataTable
            ' Brackets escape the identifier, but the parameter still goes on the wire as an
            ' element named key. With the Wrapped parameter style each VB parameter name becomes
            ' an element name in the request. Renaming a parameter therefore changes the message
            ' the server receives.
            Dim results() As Object = Me.Invoke("dtASP", New Object() {[key]})
            ' The DataTable is deserialized from the response together with the schema the server
            ' sends. Its columns are whatever the server defined, and a response without a table
            ' gives Nothing.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtASPAsync(ByVal [key] As String)
            ' This overload forwards to the full one with a Nothing userState.
            Me.dtASPAsync([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtASPAsync(ByVal [key] As String, ByVal userState As Object)
            If (Me.dtASPOperationCompleted Is Nothing) Then
                Me.dtASPOperationCompleted = AddressOf Me.OndtASPOperationCompleted
            End If
            ' The argument array must match the one built by the blocking dtASP in length and
            ' order, because both are serialized by the same operation description.
            Me.InvokeAsync("dtASP", New Object() {[key]}, Me.dtASPOperationCompleted, userState)
        End Sub
        
        Private Sub OndtASPOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtASPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args class receives the untyped results array. Reading the table from it is
                ' up to that class and the subscriber.
                RaiseEvent dtASPCompleted(Me, New dtASPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeAdd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeAdd(ByVal [key] As String) As String
            ' The single key argument is sent unchanged as text. The server's reply text is
            ' returned as is, with Nothing when the response carries no value.
            Dim results() As Object = Me.Invoke("GuraeAdd", New Object() {[key]})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GuraeAddAsync(ByVal [key] As String)
            Me.GuraeAddAsync([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GuraeAddAsync(ByVal [key] As String, ByVal userState As Object)
            If (Me.GuraeAddOperationCompleted Is Nothing) Then
                Me.GuraeAddOperationCompleted = AddressOf Me.OnGuraeAddOperationCompleted
            End If
            ' The userState given here comes back as UserState in GuraeAddCompleted, which is the
            ' only way a handler can pair a result with the call that produced it.
            Me.InvokeAsync("GuraeAdd", New Object() {[key]}, Me.GuraeAddOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeAddOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GuraeAddCompleted(Me, New GuraeAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemAdd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemAdd(ByVal [key] As String) As String
            ' Follows the same single-argument, string-result shape as GuraeAdd. The string
            ' "ItemAdd" must stay equal to the method name for Invoke to find the operation
            ' description.
            Dim results() As Object = Me.Invoke("ItemAdd", New Object() {[key]})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemAddAsync(ByVal [key] As String)
            Me.ItemAddAsync([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemAddAsync(ByVal [key] As String, ByVal userState As Object)
            If (Me.ItemAddOperationCompleted Is Nothing) Then
                Me.ItemAddOperationCompleted = AddressOf Me.OnItemAddOperationCompleted
            End If
            ' The Object array is built again for each call, so a later change to the caller's
            ' variable cannot alter a request already queued.
            Me.InvokeAsync("ItemAdd", New Object() {[key]}, Me.ItemAddOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemAddOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemAddCompleted(Me, New ItemAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/request_ASP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function request_ASP(ByVal [key] As String) As String
            ' The operation name contains an underscore. Invoke matches it literally against this
            ' method's name, so the method, the string and the SOAP action must stay identical.
            Dim results() As Object = Me.Invoke("request_ASP", New Object() {[key]})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub request_ASPAsync(ByVal [key] As String)
            Me.request_ASPAsync([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub request_ASPAsync(ByVal [key] As String, ByVal userState As Object)
            If (Me.request_ASPOperationCompleted Is Nothing) Then
                Me.request_ASPOperationCompleted = AddressOf Me.Onrequest_ASPOperationCompleted
            End If
            ' Completion is reported only through request_ASPCompleted. Errors from the server do
            ' not throw from this Sub; they travel in the event arguments.
            Me.InvokeAsync("request_ASP", New Object() {[key]}, Me.request_ASPOperationCompleted, userState)
        End Sub
        
        Private Sub Onrequest_ASPOperationCompleted(ByVal arg As Object)
            If (Not (Me.request_ASPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent request_ASPCompleted(Me, New request_ASPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WebPrint", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebPrint(ByVal cUserKey As String) As String
            ' The parameter is named cUserKey here and on the wire. Wrapped parameters are matched
            ' by element name, so this name has to agree with the name the server declares.
            Dim results() As Object = Me.Invoke("WebPrint", New Object() {cUserKey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WebPrintAsync(ByVal cUserKey As String)
            Me.WebPrintAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WebPrintAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.WebPrintOperationCompleted Is Nothing) Then
                Me.WebPrintOperationCompleted = AddressOf Me.OnWebPrintOperationCompleted
            End If
            ' Only cUserKey and the operation name go to the base class. The userState is kept by
            ' the base class until the call ends and is returned unchanged in WebPrintCompleted.
            Me.InvokeAsync("WebPrint", New Object() {cUserKey}, Me.WebPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnWebPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.WebPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WebPrintCompleted(Me, New WebPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ArrayTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArrayTest() As String()
            ' The operation takes no input, so it sends an empty argument array, as HelloWorld
            ' does.
            Dim results() As Object = Me.Invoke("ArrayTest", New Object(-1) {})
            ' The result is cast to a String array. Callers should be ready for both Nothing and a
            ' zero-length array, depending on how the response element is shaped.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ArrayTestAsync()
            Me.ArrayTestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ArrayTestAsync(ByVal userState As Object)
            If (Me.ArrayTestOperationCompleted Is Nothing) Then
                Me.ArrayTestOperationCompleted = AddressOf Me.OnArrayTestOperationCompleted
            End If
            Me.InvokeAsync("ArrayTest", New Object(-1) {}, Me.ArrayTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnArrayTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.ArrayTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ArrayTestCompleted(Me, New ArrayTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ArrayNullTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArrayNullTest() As String()
            ' Same shape as ArrayTest: no arguments, and a String array is expected at index 0 of
            ' the results.
            Dim results() As Object = Me.Invoke("ArrayNullTest", New Object(-1) {})
            ' CType on a missing result gives a Nothing array, so callers that read Length must
            ' check for Nothing first.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ArrayNullTestAsync()
            Me.ArrayNullTestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ArrayNullTestAsync(ByVal userState As Object)
            If (Me.ArrayNullTestOperationCompleted Is Nothing) Then
                Me.ArrayNullTestOperationCompleted = AddressOf Me.OnArrayNullTestOperationCompleted
            End If
            Me.InvokeAsync("ArrayNullTest", New Object(-1) {}, Me.ArrayNullTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnArrayNullTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.ArrayNullTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ArrayNullTestCompleted(Me, New ArrayNullTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtTest(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String) As System.Data.DataTable
            ' The four strings are sent in the order cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2.
            ' None is parsed or checked on the client, so the date parameters travel exactly as
            ' the caller formats them.
            Dim results() As Object = Me.Invoke("dtTest", New Object() {cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtTestAsync(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String)
            Me.dtTestAsync(cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtTestAsync(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String, ByVal userState As Object)
            If (Me.dtTestOperationCompleted Is Nothing) Then
                Me.dtTestOperationCompleted = AddressOf Me.OndtTestOperationCompleted
            End If
            ' The array repeats the blocking call's argument order. Swapping two entries would
            ' silently send, for example, yyyyDATE2 in the yyyyDATE1 element.
            Me.InvokeAsync("dtTest", New Object() {cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2}, Me.dtTestOperationCompleted, userState)
        End Sub
        
        Private Sub OndtTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtTestCompleted(Me, New dtTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtBIARR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtBIARR(ByVal cUserKey As String) As String()
            ' Although the name starts like the table operations, the declared result is a String
            ' array, not a DataTable. Casting index 0 to String() fails with an
            ' InvalidCastException if the response were deserialized as anything else.
            Dim results() As Object = Me.Invoke("dtBIARR", New Object() {cUserKey})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtBIARRAsync(ByVal cUserKey As String)
            Me.dtBIARRAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtBIARRAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtBIARROperationCompleted Is Nothing) Then
                Me.dtBIARROperationCompleted = AddressOf Me.OndtBIARROperationCompleted
            End If
            ' The Async variant returns nothing to the caller. The String array arrives later
            ' inside dtBIARRCompletedEventArgs.
            Me.InvokeAsync("dtBIARR", New Object() {cUserKey}, Me.dtBIARROperationCompleted, userState)
        End Sub
        
        Private Sub OndtBIARROperationCompleted(ByVal arg As Object)
            If (Not (Me.dtBIARRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtBIARRCompleted(Me, New dtBIARRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtMagam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtMagam(ByVal [key] As String) As System.Data.DataTable
            ' Sends one key string and expects a DataTable. The same caveats as dtASP apply to its
            ' columns and to a Nothing result.
            Dim results() As Object = Me.Invoke("dtMagam", New Object() {[key]})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtMagamAsync(ByVal [key] As String)
            Me.dtMagamAsync([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtMagamAsync(ByVal [key] As String, ByVal userState As Object)
            If (Me.dtMagamOperationCompleted Is Nothing) Then
                Me.dtMagamOperationCompleted = AddressOf Me.OndtMagamOperationCompleted
            End If
            ' The delegate cached in dtMagamOperationCompleted points only at
            ' OndtMagamOperationCompleted, so each operation's results reach only its own event.
            Me.InvokeAsync("dtMagam", New Object() {[key]}, Me.dtMagamOperationCompleted, userState)
        End Sub
        
        Private Sub OndtMagamOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtMagamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtMagamCompleted(Me, New dtMagamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtInfoBonJi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtInfoBonJi(ByVal cUserKey As String) As System.Data.DataTable
            ' Takes cUserKey and returns a DataTable. The blocking call ties up the calling thread
            ' until the response arrives or the base class Timeout expires.
            Dim results() As Object = Me.Invoke("dtInfoBonJi", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtInfoBonJiAsync(ByVal cUserKey As String)
            Me.dtInfoBonJiAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtInfoBonJiAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtInfoBonJiOperationCompleted Is Nothing) Then
                Me.dtInfoBonJiOperationCompleted = AddressOf Me.OndtInfoBonJiOperationCompleted
            End If
            ' The same cUserKey value used for the blocking form is accepted here. No client-side
            ' check is made on empty or Nothing keys; they are serialized as sent.
            Me.InvokeAsync("dtInfoBonJi", New Object() {cUserKey}, Me.dtInfoBonJiOperationCompleted, userState)
        End Sub
        
        Private Sub OndtInfoBonJiOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtInfoBonJiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtInfoBonJiCompleted(Me, New dtInfoBonJiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtIngumInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtIngumInfo(ByVal cUserKey As String) As System.Data.DataTable
            ' One of several single-key table lookups: the argument array holds only cUserKey, and
            ' index 0 of the results is cast to DataTable.
            Dim results() As Object = Me.Invoke("dtIngumInfo", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtIngumInfoAsync(ByVal cUserKey As String)
            Me.dtIngumInfoAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtIngumInfoAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtIngumInfoOperationCompleted Is Nothing) Then
                Me.dtIngumInfoOperationCompleted = AddressOf Me.OndtIngumInfoOperationCompleted
            End If
            ' Starting a second dtIngumInfoAsync before the first completes reuses the same
            ' callback. The calls are told apart in handlers only by distinct userState values.
            Me.InvokeAsync("dtIngumInfo", New Object() {cUserKey}, Me.dtIngumInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OndtIngumInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtIngumInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtIngumInfoCompleted(Me, New dtIngumInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtJunpoMain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtJunpoMain(ByVal cUserKey As String) As System.Data.DataTable
            ' Identical request shape to dtIngumInfo; only the operation name and the SOAP action
            ' differ, so each string must stay paired with its own method.
            Dim results() As Object = Me.Invoke("dtJunpoMain", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtJunpoMainAsync(ByVal cUserKey As String)
            Me.dtJunpoMainAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtJunpoMainAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtJunpoMainOperationCompleted Is Nothing) Then
                Me.dtJunpoMainOperationCompleted = AddressOf Me.OndtJunpoMainOperationCompleted
            End If
            ' The operation name given to InvokeAsync selects which server operation runs. The
            ' callback field only decides which local event reports the outcome.
            Me.InvokeAsync("dtJunpoMain", New Object() {cUserKey}, Me.dtJunpoMainOperationCompleted, userState)
        End Sub
        
        Private Sub OndtJunpoMainOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtJunpoMainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtJunpoMainCompleted(Me, New dtJunpoMainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadTargetItemDistrict", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadTargetItemDistrict(ByRef errMessage As String) As Boolean
            ' errMessage is ByRef. Its current value is sent to the server, and the server's value
            ' comes back at index 1 of the results. The Boolean return value stays at index 0.
            Dim results() As Object = Me.Invoke("LoadTargetItemDistrict", New Object() {errMessage})
            ' Out values follow the return value in parameter order, so results(1) is errMessage.
            ' The caller's variable is overwritten even when the server returns Nothing for it.
            errMessage = CType(results(1),String)
            ' CType(Nothing, Boolean) yields False, so a response without a return value reads as
            ' False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadTargetItemDistrictAsync(ByVal errMessage As String)
            ' The Async form takes errMessage ByVal. The caller's variable is never updated; the
            ' server's message is reachable only through the results array in the completed event.
            Me.LoadTargetItemDistrictAsync(errMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadTargetItemDistrictAsync(ByVal errMessage As String, ByVal userState As Object)
            If (Me.LoadTargetItemDistrictOperationCompleted Is Nothing) Then
                Me.LoadTargetItemDistrictOperationCompleted = AddressOf Me.OnLoadTargetItemDistrictOperationCompleted
            End If
            ' errMessage is still sent as input, so its value at call time reaches the server just
            ' as in the blocking form.
            Me.InvokeAsync("LoadTargetItemDistrict", New Object() {errMessage}, Me.LoadTargetItemDistrictOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadTargetItemDistrictOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadTargetItemDistrictCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadTargetItemDistrictCompleted(Me, New LoadTargetItemDistrictCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/imgDataTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function imgDataTest() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The XmlElement attribute on the return value declares the bytes as base64Binary. The
            ' XML serializer decodes that text into the Byte array cast here.
            Dim results() As Object = Me.Invoke("imgDataTest", New Object(-1) {})
            ' A missing element gives a Nothing array rather than a zero-length one, so image
            ' consumers should test for Nothing first.
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub imgDataTestAsync()
            Me.imgDataTestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub imgDataTestAsync(ByVal userState As Object)
            If (Me.imgDataTestOperationCompleted Is Nothing) Then
                Me.imgDataTestOperationCompleted = AddressOf Me.OnimgDataTestOperationCompleted
            End If
            ' No arguments are sent. The decoded bytes reach the handler inside
            ' imgDataTestCompletedEventArgs once the response is read.
            Me.InvokeAsync("imgDataTest", New Object(-1) {}, Me.imgDataTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnimgDataTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.imgDataTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent imgDataTestCompleted(Me, New imgDataTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VIP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VIP(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String) As System.Data.DataTable
            ' Three string arguments in the order cUserKey, P1, P2. P1 and P2 are positional names
            ' here, but on the wire they are element names that the server matches exactly.
            Dim results() As Object = Me.Invoke("VIP", New Object() {cUserKey, P1, P2})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String)
            Me.VIPAsync(cUserKey, P1, P2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal userState As Object)
            If (Me.VIPOperationCompleted Is Nothing) Then
                Me.VIPOperationCompleted = AddressOf Me.OnVIPOperationCompleted
            End If
            ' The argument array mirrors the blocking VIP call. A handler on VIPCompleted receives
            ' the same DataTable that VIP would have returned.
            Me.InvokeAsync("VIP", New Object() {cUserKey, P1, P2}, Me.VIPOperationCompleted, userState)
        End Sub
        
        Private Sub OnVIPOperationCompleted(ByVal arg As Object)
            If (Not (Me.VIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VIPCompleted(Me, New VIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SerializeImage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SerializeImage(ByVal cUserKey As String, ByVal autokey As String) As String
            ' autokey is a String in this operation, while QnaSub declares an Integer parameter of
            ' the same name. Each operation serializes its own declared type.
            Dim results() As Object = Me.Invoke("SerializeImage", New Object() {cUserKey, autokey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SerializeImageAsync(ByVal cUserKey As String, ByVal autokey As String)
            Me.SerializeImageAsync(cUserKey, autokey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SerializeImageAsync(ByVal cUserKey As String, ByVal autokey As String, ByVal userState As Object)
            If (Me.SerializeImageOperationCompleted Is Nothing) Then
                Me.SerializeImageOperationCompleted = AddressOf Me.OnSerializeImageOperationCompleted
            End If
            ' Both strings are passed on unchanged. The String result, or the error, reaches the
            ' handler through SerializeImageCompleted.
            Me.InvokeAsync("SerializeImage", New Object() {cUserKey, autokey}, Me.SerializeImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSerializeImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SerializeImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SerializeImageCompleted(Me, New SerializeImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QnaSub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QnaSub(ByVal cUserKey As String, ByVal autokey As Integer) As System.Data.DataTable
            ' autokey is an Integer boxed into the Object array and written as an XML integer. For
            ' example 42 is sent as the text 42. Because the type is Integer, Nothing cannot be
            ' sent; it becomes 0.
            Dim results() As Object = Me.Invoke("QnaSub", New Object() {cUserKey, autokey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QnaSubAsync(ByVal cUserKey As String, ByVal autokey As Integer)
            Me.QnaSubAsync(cUserKey, autokey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QnaSubAsync(ByVal cUserKey As String, ByVal autokey As Integer, ByVal userState As Object)
            If (Me.QnaSubOperationCompleted Is Nothing) Then
                Me.QnaSubOperationCompleted = AddressOf Me.OnQnaSubOperationCompleted
            End If
            ' Boxing happens here too, so the value captured is the one at call time, regardless
            ' of later changes to the caller's variable.
            Me.InvokeAsync("QnaSub", New Object() {cUserKey, autokey}, Me.QnaSubOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaSubOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaSubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QnaSubCompleted(Me, New QnaSubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QnaSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QnaSearch(ByVal cUserKey As String, ByVal SEARCH As String) As System.Data.DataTable
            ' SEARCH is sent as plain text in an element named SEARCH. Any wildcard or escaping
            ' rules are the server's concern, since this method forwards the text untouched.
            Dim results() As Object = Me.Invoke("QnaSearch", New Object() {cUserKey, SEARCH})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QnaSearchAsync(ByVal cUserKey As String, ByVal SEARCH As String)
            Me.QnaSearchAsync(cUserKey, SEARCH, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QnaSearchAsync(ByVal cUserKey As String, ByVal SEARCH As String, ByVal userState As Object)
            If (Me.QnaSearchOperationCompleted Is Nothing) Then
                Me.QnaSearchOperationCompleted = AddressOf Me.OnQnaSearchOperationCompleted
            End If
            ' The search text is carried in the request without client-side trimming or
            ' validation. Empty and Nothing values are forwarded as they are.
            Me.InvokeAsync("QnaSearch", New Object() {cUserKey, SEARCH}, Me.QnaSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QnaSearchCompleted(Me, New QnaSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Qna", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Qna(ByVal cUserKey As String, ByVal EAcomplete As Integer) As System.Data.DataTable
            ' EAcomplete is declared Integer, so only whole numbers can be sent. A value such as 1
            ' goes on the wire as the text 1 in an element named EAcomplete.
            Dim results() As Object = Me.Invoke("Qna", New Object() {cUserKey, EAcomplete})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QnaAsync(ByVal cUserKey As String, ByVal EAcomplete As Integer)
            Me.QnaAsync(cUserKey, EAcomplete, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QnaAsync(ByVal cUserKey As String, ByVal EAcomplete As Integer, ByVal userState As Object)
            If (Me.QnaOperationCompleted Is Nothing) Then
                Me.QnaOperationCompleted = AddressOf Me.OnQnaOperationCompleted
            End If
            ' The completed handler for Qna is distinct from those of QnaSub and QnaSearch, even
            ' though all three return DataTables.
            Me.InvokeAsync("Qna", New Object() {cUserKey, EAcomplete}, Me.QnaOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QnaCompleted(Me, New QnaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeSQL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeSQL(ByVal cUserKey As String, ByVal SEEK_MAIN As String) As String
            ' Returns a String, not a DataTable, despite the SQL in the name. SEEK_MAIN is
            ' forwarded exactly as the caller supplies it.
            Dim results() As Object = Me.Invoke("GuraeSQL", New Object() {cUserKey, SEEK_MAIN})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GuraeSQLAsync(ByVal cUserKey As String, ByVal SEEK_MAIN As String)
            Me.GuraeSQLAsync(cUserKey, SEEK_MAIN, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GuraeSQLAsync(ByVal cUserKey As String, ByVal SEEK_MAIN As String, ByVal userState As Object)
            If (Me.GuraeSQLOperationCompleted Is Nothing) Then
                Me.GuraeSQLOperationCompleted = AddressOf Me.OnGuraeSQLOperationCompleted
            End If
            ' The reply string reaches the handler through GuraeSQLCompleted. Nothing is cached on
            ' the client between calls.
            Me.InvokeAsync("GuraeSQL", New Object() {cUserKey, SEEK_MAIN}, Me.GuraeSQLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeSQLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeSQLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GuraeSQLCompleted(Me, New GuraeSQLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeSearch(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String) As System.Data.DataTable
            ' Three strings in the order cUserKey, WORK, SEEK_MAIN. The same SEEK_MAIN element
            ' name appears in GuraeSQL and ItemSearch, but each operation's request is built
            ' independently.
            Dim results() As Object = Me.Invoke("GuraeSearch", New Object() {cUserKey, WORK, SEEK_MAIN})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GuraeSearchAsync(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String)
            Me.GuraeSearchAsync(cUserKey, WORK, SEEK_MAIN, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GuraeSearchAsync(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String, ByVal userState As Object)
            If (Me.GuraeSearchOperationCompleted Is Nothing) Then
                Me.GuraeSearchOperationCompleted = AddressOf Me.OnGuraeSearchOperationCompleted
            End If
            ' The order in this array must stay WORK before SEEK_MAIN to match the operation
            ' description built from the blocking method's signature.
            Me.InvokeAsync("GuraeSearch", New Object() {cUserKey, WORK, SEEK_MAIN}, Me.GuraeSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GuraeSearchCompleted(Me, New GuraeSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearchPriceBarcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearchPriceBarcode(ByVal [key] As String) As System.Data.DataTable
            ' A single key lookup returning a DataTable. The bracketed [key] parameter is sent as
            ' an element named key.
            Dim results() As Object = Me.Invoke("ItemSearchPriceBarcode", New Object() {[key]})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemSearchPriceBarcodeAsync(ByVal [key] As String)
            Me.ItemSearchPriceBarcodeAsync([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemSearchPriceBarcodeAsync(ByVal [key] As String, ByVal userState As Object)
            If (Me.ItemSearchPriceBarcodeOperationCompleted Is Nothing) Then
                Me.ItemSearchPriceBarcodeOperationCompleted = AddressOf Me.OnItemSearchPriceBarcodeOperationCompleted
            End If
            ' The key value is sent as given. The DataTable, or the failure, arrives through
            ' ItemSearchPriceBarcodeCompleted.
            Me.InvokeAsync("ItemSearchPriceBarcode", New Object() {[key]}, Me.ItemSearchPriceBarcodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchPriceBarcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchPriceBarcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemSearchPriceBarcodeCompleted(Me, New ItemSearchPriceBarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearchPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearchPrice(ByVal [key] As String) As System.Data.DataTable
            ' Same request shape as ItemSearchPriceBarcode; the server tells the two apart only by
            ' operation name and SOAP action.
            Dim results() As Object = Me.Invoke("ItemSearchPrice", New Object() {[key]})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemSearchPriceAsync(ByVal [key] As String)
            Me.ItemSearchPriceAsync([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemSearchPriceAsync(ByVal [key] As String, ByVal userState As Object)
            If (Me.ItemSearchPriceOperationCompleted Is Nothing) Then
                Me.ItemSearchPriceOperationCompleted = AddressOf Me.OnItemSearchPriceOperationCompleted
            End If
            ' Uses its own callback field, so results of ItemSearchPrice and
            ' ItemSearchPriceBarcode cannot end up in each other's events.
            Me.InvokeAsync("ItemSearchPrice", New Object() {[key]}, Me.ItemSearchPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemSearchPriceCompleted(Me, New ItemSearchPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearch(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String) As System.Data.DataTable
            ' Five strings in the order cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB.
            ' cbBonJi_index is declared as a String, so an index number must be converted to text
            ' before the call.
            Dim results() As Object = Me.Invoke("ItemSearch", New Object() {cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemSearchAsync(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String)
            Me.ItemSearchAsync(cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemSearchAsync(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String, ByVal userState As Object)
            If (Me.ItemSearchOperationCompleted Is Nothing) Then
                Me.ItemSearchOperationCompleted = AddressOf Me.OnItemSearchOperationCompleted
            End If
            ' The five-element array must keep exactly the blocking call's order. Passing SEEK_SUB
            ' before SEEK_MAIN would swap their meanings on the server without any client error.
            Me.InvokeAsync("ItemSearch", New Object() {cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB}, Me.ItemSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemSearchCompleted(Me, New ItemSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Error로그테스트", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Error로그테스트(ByVal [key] As String) As String
            ' The operation name mixes Latin and Hangul characters. Invoke matches this string to
            ' the method name by exact comparison, so both must be edited together if either
            ' changes.
            Dim results() As Object = Me.Invoke("Error로그테스트", New Object() {[key]})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Error로그테스트Async(ByVal [key] As String)
            Me.Error로그테스트Async([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Error로그테스트Async(ByVal [key] As String, ByVal userState As Object)
            If (Me.Error로그테스트OperationCompleted Is Nothing) Then
                Me.Error로그테스트OperationCompleted = AddressOf Me.OnError로그테스트OperationCompleted
            End If
            ' The same mixed-script name is passed to InvokeAsync and must match the method that
            ' carries the SoapDocumentMethod attribute.
            Me.InvokeAsync("Error로그테스트", New Object() {[key]}, Me.Error로그테스트OperationCompleted, userState)
        End Sub
        
        Private Sub OnError로그테스트OperationCompleted(ByVal arg As Object)
            If (Not (Me.Error로그테스트CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Error로그테스트Completed(Me, New Error로그테스트CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtLogin150327", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtLogin150327(ByVal [key] As String) As System.Data.DataTable
            ' The digits are part of the operation name and must stay as they are, since Invoke
            ' looks up the operation description by this exact name.
            Dim results() As Object = Me.Invoke("dtLogin150327", New Object() {[key]})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtLogin150327Async(ByVal [key] As String)
            Me.dtLogin150327Async([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtLogin150327Async(ByVal [key] As String, ByVal userState As Object)
            If (Me.dtLogin150327OperationCompleted Is Nothing) Then
                Me.dtLogin150327OperationCompleted = AddressOf Me.OndtLogin150327OperationCompleted
            End If
            ' Completion raises dtLogin150327Completed. That event is separate from
            ' dtLoginOrderCompleted, even though both send a single key.
            Me.InvokeAsync("dtLogin150327", New Object() {[key]}, Me.dtLogin150327OperationCompleted, userState)
        End Sub
        
        Private Sub OndtLogin150327OperationCompleted(ByVal arg As Object)
            If (Not (Me.dtLogin150327CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtLogin150327Completed(Me, New dtLogin150327CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtLoginOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtLoginOrder(ByVal [key] As String) As System.Data.DataTable
            ' Sends one key and returns a DataTable. A response without a table gives Nothing,
            ' which callers must handle before reading rows.
            Dim results() As Object = Me.Invoke("dtLoginOrder", New Object() {[key]})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtLoginOrderAsync(ByVal [key] As String)
            Me.dtLoginOrderAsync([key], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtLoginOrderAsync(ByVal [key] As String, ByVal userState As Object)
            If (Me.dtLoginOrderOperationCompleted Is Nothing) Then
                Me.dtLoginOrderOperationCompleted = AddressOf Me.OndtLoginOrderOperationCompleted
            End If
            ' Handlers attached after this call may still receive the result, because the event is
            ' raised only when the response comes back. A handler attached after completion misses
            ' it.
            Me.InvokeAsync("dtLoginOrder", New Object() {[key]}, Me.dtLoginOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OndtLoginOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtLoginOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtLoginOrderCompleted(Me, New dtLoginOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginStr(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String) As String
            ' Three strings in the order cWEBID, c아이디, c패스워드, each sent as an element with that
            ' exact Unicode name. They go out as plain strings within the SOAP body, and the
            ' method only returns the server's reply text.
            Dim results() As Object = Me.Invoke("LoginStr", New Object() {cWEBID, c아이디, c패스워드})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoginStrAsync(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String)
            Me.LoginStrAsync(cWEBID, c아이디, c패스워드, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoginStrAsync(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal userState As Object)
            If (Me.LoginStrOperationCompleted Is Nothing) Then
                Me.LoginStrOperationCompleted = AddressOf Me.OnLoginStrOperationCompleted
            End If
            ' The Async form sends the same three values. The reply string becomes available only
            ' in LoginStrCompletedEventArgs.
            Me.InvokeAsync("LoginStr", New Object() {cWEBID, c아이디, c패스워드}, Me.LoginStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginStrCompleted(Me, New LoginStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserKeyConStr_With_Log", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserKeyConStr_With_Log(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String, ByVal WORK As String) As String
            ' cUserKey and WORK are inputs only. cWEBID, c아이디 and c패스워드 are ByRef, so their
            ' current values are sent and the server's values replace them after the call.
            Dim results() As Object = Me.Invoke("UserKeyConStr_With_Log", New Object() {cUserKey, cWEBID, c아이디, c패스워드, WORK})
            ' results(1) through results(3) follow the ByRef parameters in declaration order,
            ' skipping the ByVal ones. So index 1 is cWEBID, index 2 is c아이디 and index 3 is c패스워드,
            ' while WORK is not echoed back.
            cWEBID = CType(results(1),String)
            c아이디 = CType(results(2),String)
            c패스워드 = CType(results(3),String)
            ' The return value is read last, but it sits at index 0, ahead of the out values.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserKeyConStr_With_LogAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal WORK As String)
            ' In the Async overloads every parameter is ByVal. The caller's variables are never
            ' rewritten; the server's values sit in the results array of the completed event.
            Me.UserKeyConStr_With_LogAsync(cUserKey, cWEBID, c아이디, c패스워드, WORK, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserKeyConStr_With_LogAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal WORK As String, ByVal userState As Object)
            If (Me.UserKeyConStr_With_LogOperationCompleted Is Nothing) Then
                Me.UserKeyConStr_With_LogOperationCompleted = AddressOf Me.OnUserKeyConStr_With_LogOperationCompleted
            End If
            ' The array has the same five elements as the blocking call, including the three
            ' values the server may send back.
            Me.InvokeAsync("UserKeyConStr_With_Log", New Object() {cUserKey, cWEBID, c아이디, c패스워드, WORK}, Me.UserKeyConStr_With_LogOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserKeyConStr_With_LogOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserKeyConStr_With_LogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserKeyConStr_With_LogCompleted(Me, New UserKeyConStr_With_LogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserKeyConStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserKeyConStr(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String) As String
            ' Same ByRef mapping as UserKeyConStr_With_Log but without WORK: four inputs, and
            ' results(1) to results(3) written back to the three ByRef strings.
            Dim results() As Object = Me.Invoke("UserKeyConStr", New Object() {cUserKey, cWEBID, c아이디, c패스워드})
            cWEBID = CType(results(1),String)
            c아이디 = CType(results(2),String)
            c패스워드 = CType(results(3),String)
            ' results(0) is the String return value. It is independent of the three out values
            ' already copied back.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserKeyConStrAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String)
            Me.UserKeyConStrAsync(cUserKey, cWEBID, c아이디, c패스워드, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserKeyConStrAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal userState As Object)
            If (Me.UserKeyConStrOperationCompleted Is Nothing) Then
                Me.UserKeyConStrOperationCompleted = AddressOf Me.OnUserKeyConStrOperationCompleted
            End If
            ' Unlike the blocking form, this call cannot update the caller's cWEBID, c아이디 or c패스워드
            ' variables.
            Me.InvokeAsync("UserKeyConStr", New Object() {cUserKey, cWEBID, c아이디, c패스워드}, Me.UserKeyConStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserKeyConStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserKeyConStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserKeyConStrCompleted(Me, New UserKeyConStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/arrUserKeyConStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function arrUserKeyConStr(ByVal cUserKey As String) As String
            ' Despite the arr prefix, the declared result is a single String, not an array, and it
            ' is cast as such.
            Dim results() As Object = Me.Invoke("arrUserKeyConStr", New Object() {cUserKey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub arrUserKeyConStrAsync(ByVal cUserKey As String)
            Me.arrUserKeyConStrAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub arrUserKeyConStrAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.arrUserKeyConStrOperationCompleted Is Nothing) Then
                Me.arrUserKeyConStrOperationCompleted = AddressOf Me.OnarrUserKeyConStrOperationCompleted
            End If
            ' Sends only cUserKey. The single String reply reaches arrUserKeyConStrCompleted.
            Me.InvokeAsync("arrUserKeyConStr", New Object() {cUserKey}, Me.arrUserKeyConStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnarrUserKeyConStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.arrUserKeyConStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent arrUserKeyConStrCompleted(Me, New arrUserKeyConStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtNull", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtNull() As System.Data.DataTable
            ' Takes no arguments. The result is cast to DataTable and may be Nothing when the
            ' response holds no table, so callers should test it before use.
            Dim results() As Object = Me.Invoke("dtNull", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtNullAsync()
            Me.dtNullAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtNullAsync(ByVal userState As Object)
            If (Me.dtNullOperationCompleted Is Nothing) Then
                Me.dtNullOperationCompleted = AddressOf Me.OndtNullOperationCompleted
            End If
            ' Sends an empty argument array like the other parameterless operations, with its own
            ' callback field and event.
            Me.InvokeAsync("dtNull", New Object(-1) {}, Me.dtNullOperationCompleted, userState)
        End Sub
        
        Private Sub OndtNullOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtNullCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtNullCompleted(Me, New dtNullCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtGuraeTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtGuraeTest() As System.Data.DataTable
            ' Parameterless DataTable operation. Its columns come entirely from the server's
            ' schema in the response.
            Dim results() As Object = Me.Invoke("dtGuraeTest", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtGuraeTestAsync()
            Me.dtGuraeTestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtGuraeTestAsync(ByVal userState As Object)
            If (Me.dtGuraeTestOperationCompleted Is Nothing) Then
                Me.dtGuraeTestOperationCompleted = AddressOf Me.OndtGuraeTestOperationCompleted
            End If
            ' The handler for this operation raises only dtGuraeTestCompleted, keeping its results
            ' apart from dtNull and other parameterless calls.
            Me.InvokeAsync("dtGuraeTest", New Object(-1) {}, Me.dtGuraeTestOperationCompleted, userState)
        End Sub
        
        Private Sub OndtGuraeTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtGuraeTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtGuraeTestCompleted(Me, New dtGuraeTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSqlHostBase64", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSqlHostBase64(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            ' The sql string is sent exactly as passed. This method does no encoding or decoding
            ' itself, so the caller must supply the text in the form the server expects.
            Dim results() As Object = Me.Invoke("dtSqlHostBase64", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtSqlHostBase64Async(ByVal cUserKey As String, ByVal sql As String)
            Me.dtSqlHostBase64Async(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtSqlHostBase64Async(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlHostBase64OperationCompleted Is Nothing) Then
                Me.dtSqlHostBase64OperationCompleted = AddressOf Me.OndtSqlHostBase64OperationCompleted
            End If
            ' The text passes to the server unchanged in the Async form as well.
            Me.InvokeAsync("dtSqlHostBase64", New Object() {cUserKey, sql}, Me.dtSqlHostBase64OperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlHostBase64OperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlHostBase64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtSqlHostBase64Completed(Me, New dtSqlHostBase64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSqlHost", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSqlHost(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            ' Two strings, cUserKey then sql. The reply is cast to DataTable, so a server reply of
            ' any other shape fails the cast in the blocking form.
            Dim results() As Object = Me.Invoke("dtSqlHost", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtSqlHostAsync(ByVal cUserKey As String, ByVal sql As String)
            Me.dtSqlHostAsync(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtSqlHostAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlHostOperationCompleted Is Nothing) Then
                Me.dtSqlHostOperationCompleted = AddressOf Me.OndtSqlHostOperationCompleted
            End If
            ' Same two-element array as the blocking call. A DataTable result, or the error, is
            ' delivered in dtSqlHostCompleted.
            Me.InvokeAsync("dtSqlHost", New Object() {cUserKey, sql}, Me.dtSqlHostOperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlHostOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlHostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtSqlHostCompleted(Me, New dtSqlHostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSql", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSql(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            ' Same request shape as dtSqlHost; only the operation name differs, and that alone
            ' decides which server operation handles the text.
            Dim results() As Object = Me.Invoke("dtSql", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtSqlAsync(ByVal cUserKey As String, ByVal sql As String)
            Me.dtSqlAsync(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtSqlAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlOperationCompleted Is Nothing) Then
                Me.dtSqlOperationCompleted = AddressOf Me.OndtSqlOperationCompleted
            End If
            ' Uses its own callback field, so concurrent dtSql and dtSqlHost calls report to
            ' separate events.
            Me.InvokeAsync("dtSql", New Object() {cUserKey, sql}, Me.dtSqlOperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtSqlCompleted(Me, New dtSqlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQueryHOST64", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQueryHOST64(ByVal cUserKey As String, ByVal sql64 As String) As String
            ' sql64 is sent unchanged. The String reply is returned, with Nothing if the response
            ' has no value.
            Dim results() As Object = Me.Invoke("SqlNonQueryHOST64", New Object() {cUserKey, sql64})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryHOST64Async(ByVal cUserKey As String, ByVal sql64 As String)
            Me.SqlNonQueryHOST64Async(cUserKey, sql64, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryHOST64Async(ByVal cUserKey As String, ByVal sql64 As String, ByVal userState As Object)
            If (Me.SqlNonQueryHOST64OperationCompleted Is Nothing) Then
                Me.SqlNonQueryHOST64OperationCompleted = AddressOf Me.OnSqlNonQueryHOST64OperationCompleted
            End If
            ' The reply string reaches SqlNonQueryHOST64Completed. No state is kept on the client
            ' between calls.
            Me.InvokeAsync("SqlNonQueryHOST64", New Object() {cUserKey, sql64}, Me.SqlNonQueryHOST64OperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryHOST64OperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryHOST64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlNonQueryHOST64Completed(Me, New SqlNonQueryHOST64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitLAN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitLAN(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String) As String
            ' Seven strings in the order cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY. Here AUTOKEY
            ' is uppercase and a String, and element names are case-sensitive in XML, so it
            ' differs from the autokey elements of other operations.
            Dim results() As Object = Me.Invoke("PermitLAN", New Object() {cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PermitLANAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String)
            Me.PermitLANAsync(cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PermitLANAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String, ByVal userState As Object)
            If (Me.PermitLANOperationCompleted Is Nothing) Then
                Me.PermitLANOperationCompleted = AddressOf Me.OnPermitLANOperationCompleted
            End If
            ' The seven-element array must keep the blocking call's order exactly, because the
            ' wrapped request is written element by element in that sequence.
            Me.InvokeAsync("PermitLAN", New Object() {cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY}, Me.PermitLANOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitLANOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitLANCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PermitLANCompleted(Me, New PermitLANCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitPaper", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitPaper(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String) As String
            ' Eight strings, the same as PermitLAN but with P4 between P3 and CPU. A caller moving
            ' from PermitLAN must insert that extra value at the fifth position.
            Dim results() As Object = Me.Invoke("PermitPaper", New Object() {cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PermitPaperAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String)
            Me.PermitPaperAsync(cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PermitPaperAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String, ByVal userState As Object)
            If (Me.PermitPaperOperationCompleted Is Nothing) Then
                Me.PermitPaperOperationCompleted = AddressOf Me.OnPermitPaperOperationCompleted
            End If
            ' Arguments go out in the same eight-slot order as the blocking call. The reply string
            ' arrives through PermitPaperCompleted.
            Me.InvokeAsync("PermitPaper", New Object() {cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY}, Me.PermitPaperOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitPaperOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitPaperCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PermitPaperCompleted(Me, New PermitPaperCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitVIP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitVIP(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String) As String
            ' Ten strings in the order cUserKey, P1 to P7, CUST, PHONE. Unlike PermitLAN and
            ' PermitPaper, there is no CPU or AUTOKEY here.
            Dim results() As Object = Me.Invoke("PermitVIP", New Object() {cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PermitVIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String)
            Me.PermitVIPAsync(cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PermitVIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String, ByVal userState As Object)
            If (Me.PermitVIPOperationCompleted Is Nothing) Then
                Me.PermitVIPOperationCompleted = AddressOf Me.OnPermitVIPOperationCompleted
            End If
            ' The ten values are boxed into the array at call time. Changing the caller's
            ' variables afterwards does not affect the request.
            Me.InvokeAsync("PermitVIP", New Object() {cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE}, Me.PermitVIPOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitVIPOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitVIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PermitVIPCompleted(Me, New PermitVIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQueryHOST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQueryHOST(ByVal cUserKey As String, ByVal sql As String) As String
            ' Sends cUserKey and sql, and returns the server's reply string rather than a table.
            Dim results() As Object = Me.Invoke("SqlNonQueryHOST", New Object() {cUserKey, sql})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryHOSTAsync(ByVal cUserKey As String, ByVal sql As String)
            Me.SqlNonQueryHOSTAsync(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryHOSTAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.SqlNonQueryHOSTOperationCompleted Is Nothing) Then
                Me.SqlNonQueryHOSTOperationCompleted = AddressOf Me.OnSqlNonQueryHOSTOperationCompleted
            End If
            ' The reply string reaches SqlNonQueryHOSTCompleted. Server faults come back as the
            ' Error of those event arguments.
            Me.InvokeAsync("SqlNonQueryHOST", New Object() {cUserKey, sql}, Me.SqlNonQueryHOSTOperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryHOSTOperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryHOSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlNonQueryHOSTCompleted(Me, New SqlNonQueryHOSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQuery(ByVal cUserKey As String, ByVal sql As String) As String
            ' Same two-string request as SqlNonQueryHOST; the operation name alone selects the
            ' server-side handling.
            Dim results() As Object = Me.Invoke("SqlNonQuery", New Object() {cUserKey, sql})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryAsync(ByVal cUserKey As String, ByVal sql As String)
            Me.SqlNonQueryAsync(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.SqlNonQueryOperationCompleted Is Nothing) Then
                Me.SqlNonQueryOperationCompleted = AddressOf Me.OnSqlNonQueryOperationCompleted
            End If
            ' Has its own cached callback. Results never cross between SqlNonQuery and
            ' SqlNonQueryHOST events.
            Me.InvokeAsync("SqlNonQuery", New Object() {cUserKey, sql}, Me.SqlNonQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlNonQueryCompleted(Me, New SqlNonQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BowlingJumsu", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BowlingJumsu(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String) As String
            ' Jum1, Jum2 and Jum3 are strings, so no numeric check happens on the client. A value
            ' such as 10 is sent as text, and any conversion is left to the server.
            Dim results() As Object = Me.Invoke("BowlingJumsu", New Object() {cUserKey, SACODE, Jum1, Jum2, Jum3})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BowlingJumsuAsync(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String)
            Me.BowlingJumsuAsync(cUserKey, SACODE, Jum1, Jum2, Jum3, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BowlingJumsuAsync(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String, ByVal userState As Object)
            If (Me.BowlingJumsuOperationCompleted Is Nothing) Then
                Me.BowlingJumsuOperationCompleted = AddressOf Me.OnBowlingJumsuOperationCompleted
            End If
            ' Sends the same five strings in the order cUserKey, SACODE, Jum1, Jum2, Jum3 as the
            ' blocking BowlingJumsu.
            Me.InvokeAsync("BowlingJumsu", New Object() {cUserKey, SACODE, Jum1, Jum2, Jum3}, Me.BowlingJumsuOperationCompleted, userState)
        End Sub
        
        Private Sub OnBowlingJumsuOperationCompleted(ByVal arg As Object)
            If (Not (Me.BowlingJumsuCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BowlingJumsuCompleted(Me, New BowlingJumsuCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Bowling", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Bowling(ByVal cUserKey As String) As System.Data.DataTable
            ' Takes cUserKey and casts the reply to DataTable. A response without a table gives
            ' Nothing.
            Dim results() As Object = Me.Invoke("Bowling", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BowlingAsync(ByVal cUserKey As String)
            Me.BowlingAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BowlingAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.BowlingOperationCompleted Is Nothing) Then
                Me.BowlingOperationCompleted = AddressOf Me.OnBowlingOperationCompleted
            End If
            ' The last operation follows the same pattern: cached delegate, argument array and
            ' InvokeAsync, with completion reported by BowlingCompleted.
            Me.InvokeAsync("Bowling", New Object() {cUserKey}, Me.BowlingOperationCompleted, userState)
        End Sub
        
        Private Sub OnBowlingOperationCompleted(ByVal arg As Object)
            If (Not (Me.BowlingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BowlingCompleted(Me, New BowlingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending Async call registered with the
            ' same userState. A call started through a short Async overload has Nothing as its
            ' state, and the cancelled outcome is reported through Cancelled in its completed
            ' event.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local, for the constructor and the Url setter. A
        ''' URL that is not an absolute URI makes the Uri constructor throw a UriFormatException,
        ''' which reaches whoever assigned the URL.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the shared empty-string instance are treated as not local, so no Uri is
            ' built for them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
