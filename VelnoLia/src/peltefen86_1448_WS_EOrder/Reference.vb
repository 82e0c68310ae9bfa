Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen86_1448_WS_EOrder
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WS_EOrderSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WS_EOrder
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion delegate for HelloWorldAsync. It stays Nothing until the first
        ''' async call and then keeps the same delegate. Every other OperationCompleted field below
        ''' follows this rule for its own operation.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtWeatherOperationCompleted As System.Threading.SendOrPostCallback
        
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
        
        ''' <summary>
        ''' Feeds OnLoadTargetItemDistrictOperationCompleted. That handler receives both the Boolean
        ''' result and the returned errMessage.
        ''' </summary>
        Private LoadTargetItemDistrictOperationCompleted As System.Threading.SendOrPostCallback
        
        Private imgDataTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VIPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SerializeImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QnaSubOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QnaSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QnaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GuraeSQLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GuraeSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CardWorkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CardSelectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchPriceBarcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSubSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The field name contains non-ASCII characters, just like the operation it serves.
        ''' Renaming must keep all spellings in step.
        ''' </summary>
        Private Error로그테스트OperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtLogin150327OperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtLoginOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginStrOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves the only async operation here with three returned strings plus a ByVal WORK
        ''' argument.
        ''' </summary>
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
        ''' Records whether UseDefaultCredentials was chosen on purpose. While it is False, moving
        ''' the Url from a local endpoint to a remote one switches default credentials off. Once it
        ''' is True, the Url setter leaves them alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' When this runs, MyBase.Url is still unset, so the first IsLocalFileSystemWebService
            ' check inside the Url setter gives False and clears nothing.
            MyBase.New
            ' Goes through the Shadows Url setter below. The endpoint comes from the application
            ' settings value read here, so every new instance starts at that address.
            Me.Url = My.MySettings.Default.DrNet_peltefen86_1448_WS_EOrder_WS_EOrder
            ' Example: a configured localhost URL on port 8080 takes the first branch and sends
            ' Windows default credentials. A remote host takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This runs through the Shadows UseDefaultCredentials setter, which also sets the
                ' explicit flag to True. The next line must follow it to put the flag back to
                ' False. Without that reset, a later switch to a remote Url would keep sending
                ' default credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is marked True, so later Url changes never touch
                ' UseDefaultCredentials, which keeps the base class value.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can also adjust default credentials.
        ''' Code that holds a base-class reference bypasses this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Return MyBase.Url
            End Get
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                ' All three conditions must hold: the current endpoint is local, credentials were
                ' never set on purpose, and the new endpoint is not local. Example: moving from a
                ' localhost URL on port 8080 to a remote host clears the credentials. Moving
                ' between two local URLs leaves them as they were.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase so that the explicit flag stays False. The setter only
                    ' ever turns credentials off, so moving back to a local URL does not turn them
                    ' on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the check, because the check needs the old
                ' URL still in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any write also marks the choice as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                ' Stores the value on the base protocol, which uses it for the next request.
                MyBase.UseDefaultCredentials = value
                ' From now on the Url setter no longer changes UseDefaultCredentials, whatever
                ' endpoints follow. Only the constructor resets this flag.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        '''<remarks/>
        Public Event dtWeatherCompleted As dtWeatherCompletedEventHandler
        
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
        Public Event CardWorkCompleted As CardWorkCompletedEventHandler
        
        '''<remarks/>
        Public Event CardSelectCompleted As CardSelectCompletedEventHandler
        
        '''<remarks/>
        Public Event ItemSearchPriceBarcodeCompleted As ItemSearchPriceBarcodeCompletedEventHandler
        
        '''<remarks/>
        Public Event ItemSubSearchCompleted As ItemSubSearchCompletedEventHandler
        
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
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke sends the request and blocks until the response arrives, returning the return
            ' value at index 0 followed by any ByRef values. Invoke finds the operation's metadata
            ' by the name string, so that string must match this function's own name. If the
            ' function is renamed alone, the call fails at run time. New Object(-1) {} is a
            ' zero-length argument array, because HelloWorld takes no parameters. A SOAP fault or
            ' transport failure comes out of Invoke as an exception, and nothing here catches it.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Under Option Strict Off, CType is checked only at run time. A non-string element
            ' would throw InvalidCastException here. A missing element gives Nothing, because
            ' CType of Nothing to String does not throw.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' Passes Nothing as the user state. The base class tracks pending calls by their state
            ' object, so two overlapping calls that both use Nothing on one instance collide. The
            ' second call is rejected because the outstanding calls need unique state objects. To
            ' run several at once, use the overload below and give each call its own state.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The completion delegate is created on the first async call and cached in its field,
            ' so later calls reuse the same delegate instead of allocating a new one.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' Returns at once. The request runs in the background and the cached delegate is
            ' called when it ends. The base class posts that call back to the
            ' SynchronizationContext that was current when this method ran. On a WinForms UI
            ' thread, HelloWorldCompleted handlers therefore run on that UI thread.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' The language exposes an event's delegate as the event name followed by Event. A
            ' Nothing value means no handler is attached, and then the response, any exception and
            ' the cancel flag are all dropped without notice.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed event args. A
                ' failed call still raises the event, so handlers should check Error and Cancelled
                ' before they use any result.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtWeather", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtWeather(ByVal key As String) As String()
            ' The single key string is the only request element. The response element is read as a
            ' string array.
            Dim results() As Object = Me.Invoke("dtWeather", New Object() {key})
            ' A response with no items can give either an empty array or Nothing, depending on how
            ' the service serialized it. Callers should test for Nothing before they read the
            ' length.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtWeatherAsync(ByVal key As String)
            ' Forwards with a Nothing state, so only one dtWeather call without its own state can
            ' be pending on this instance at a time.
            Me.dtWeatherAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtWeatherAsync(ByVal key As String, ByVal userState As Object)
            If (Me.dtWeatherOperationCompleted Is Nothing) Then
                Me.dtWeatherOperationCompleted = AddressOf Me.OndtWeatherOperationCompleted
            End If
            ' The key travels in a one-element argument array. Its position must match the key
            ' parameter of the dtWeather function above, because the async path reuses that
            ' function's SOAP metadata.
            Me.InvokeAsync("dtWeather", New Object() {key}, Me.dtWeatherOperationCompleted, userState)
        End Sub
        
        Private Sub OndtWeatherOperationCompleted(ByVal arg As Object)
            ' With no dtWeatherCompleted handler, the string array from the server is discarded.
            If (Not (Me.dtWeatherCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtWeatherCompleted(Me, New dtWeatherCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtASP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtASP(ByVal key As String) As System.Data.DataTable
            ' The key is sent and the response is deserialized into a DataTable, schema included,
            ' by the XML serializer. The table is built new for each call.
            Dim results() As Object = Me.Invoke("dtASP", New Object() {key})
            ' A null result element comes back as Nothing rather than an empty table. Callers
            ' should check for Nothing before they touch Rows.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtASPAsync(ByVal key As String)
            Me.dtASPAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtASPAsync(ByVal key As String, ByVal userState As Object)
            ' The callback field for dtASP is filled once per instance and then stays set for the
            ' life of the object.
            If (Me.dtASPOperationCompleted Is Nothing) Then
                Me.dtASPOperationCompleted = AddressOf Me.OndtASPOperationCompleted
            End If
            ' The DataTable for this call reaches the caller only through the Results array inside
            ' dtASPCompleted.
            Me.InvokeAsync("dtASP", New Object() {key}, Me.dtASPOperationCompleted, userState)
        End Sub
        
        Private Sub OndtASPOperationCompleted(ByVal arg As Object)
            ' The event args are built only when someone is listening, which avoids building args
            ' that nobody reads.
            If (Not (Me.dtASPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtASPCompleted(Me, New dtASPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeAdd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeAdd(ByVal key As String) As String
            ' One string goes in and one string comes back. The meaning of the returned text is
            ' left to the service and to the caller.
            Dim results() As Object = Me.Invoke("GuraeAdd", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GuraeAddAsync(ByVal key As String)
            ' Uses the shared Nothing state. A second GuraeAddAsync started before the first one
            ' finishes needs a distinct userState.
            Me.GuraeAddAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GuraeAddAsync(ByVal key As String, ByVal userState As Object)
            If (Me.GuraeAddOperationCompleted Is Nothing) Then
                Me.GuraeAddOperationCompleted = AddressOf Me.OnGuraeAddOperationCompleted
            End If
            ' The key argument is boxed into the parameter array. InvokeAsync looks up GuraeAdd by
            ' this name string, just as the synchronous Invoke does.
            Me.InvokeAsync("GuraeAdd", New Object() {key}, Me.GuraeAddOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeAddOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned string sits at index 0 of invokeArgs.Results when the call
                ' succeeded. On failure, Error carries the exception instead.
                RaiseEvent GuraeAddCompleted(Me, New GuraeAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemAdd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemAdd(ByVal key As String) As String
            ' ItemAdd follows the same single-string pattern as GuraeAdd. The request element is
            ' named key, after the parameter declared here.
            Dim results() As Object = Me.Invoke("ItemAdd", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemAddAsync(ByVal key As String)
            ' Forwards with no caller state, so cancelling this call later requires
            ' CancelAsync(Nothing).
            Me.ItemAddAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemAddAsync(ByVal key As String, ByVal userState As Object)
            If (Me.ItemAddOperationCompleted Is Nothing) Then
                Me.ItemAddOperationCompleted = AddressOf Me.OnItemAddOperationCompleted
            End If
            ' Any exception during the background request is not thrown to the caller. It arrives
            ' in the Error property of ItemAddCompleted.
            Me.InvokeAsync("ItemAdd", New Object() {key}, Me.ItemAddOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemAddOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive this proxy instance as sender. The same instance can be used to
                ' start the next call.
                RaiseEvent ItemAddCompleted(Me, New ItemAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/request_ASP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function request_ASP(ByVal key As String) As String
            ' The key goes out and a string result is read back from index 0.
            Dim results() As Object = Me.Invoke("request_ASP", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub request_ASPAsync(ByVal key As String)
            ' Calls with Nothing share a single slot in the base class's table of pending calls,
            ' keyed by state.
            Me.request_ASPAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub request_ASPAsync(ByVal key As String, ByVal userState As Object)
            If (Me.request_ASPOperationCompleted Is Nothing) Then
                Me.request_ASPOperationCompleted = AddressOf Me.Onrequest_ASPOperationCompleted
            End If
            ' request_ASP is sent by this exact name. The underscore is part of the operation name
            ' and must stay in both places.
            Me.InvokeAsync("request_ASP", New Object() {key}, Me.request_ASPOperationCompleted, userState)
        End Sub
        
        Private Sub Onrequest_ASPOperationCompleted(ByVal arg As Object)
            If (Not (Me.request_ASPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured synchronization context, or on a pool thread when no
                ' context existed at the time of the call.
                RaiseEvent request_ASPCompleted(Me, New request_ASPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WebPrint", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebPrint(ByVal cUserKey As String) As String
            ' cUserKey is the only argument. The service returns a single string.
            Dim results() As Object = Me.Invoke("WebPrint", New Object() {cUserKey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WebPrintAsync(ByVal cUserKey As String)
            ' Starts the call with no state object. Use the two-argument overload to tell apart
            ' several pending WebPrint calls.
            Me.WebPrintAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WebPrintAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.WebPrintOperationCompleted Is Nothing) Then
                Me.WebPrintOperationCompleted = AddressOf Me.OnWebPrintOperationCompleted
            End If
            ' The cUserKey value is captured in the array when this line runs, so changing the
            ' caller's variable afterwards does not affect the request.
            Me.InvokeAsync("WebPrint", New Object() {cUserKey}, Me.WebPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnWebPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.WebPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires once per call, whether it ended in success, failure or
                ' cancellation.
                RaiseEvent WebPrintCompleted(Me, New WebPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ArrayTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArrayTest() As String()
            ' Takes no input. The response is cast to a string array.
            Dim results() As Object = Me.Invoke("ArrayTest", New Object(-1) {})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ArrayTestAsync()
            ' With a Nothing state, CancelAsync(Nothing) is the only way to cancel this particular
            ' call.
            Me.ArrayTestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ArrayTestAsync(ByVal userState As Object)
            If (Me.ArrayTestOperationCompleted Is Nothing) Then
                Me.ArrayTestOperationCompleted = AddressOf Me.OnArrayTestOperationCompleted
            End If
            ' Uses the empty argument array, just like the synchronous path, because the operation
            ' declares no parameters.
            Me.InvokeAsync("ArrayTest", New Object(-1) {}, Me.ArrayTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnArrayTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.ArrayTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string array result is placed in the Results array of ArrayTestCompleted.
                RaiseEvent ArrayTestCompleted(Me, New ArrayTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ArrayNullTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArrayNullTest() As String()
            ' Same shape as ArrayTest. Because of the CType at the next line, a null array in the
            ' response becomes Nothing here without an exception.
            Dim results() As Object = Me.Invoke("ArrayNullTest", New Object(-1) {})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ArrayNullTestAsync()
            ' Passes Nothing for the state, so overlapping ArrayNullTestAsync calls need their own
            ' state values.
            Me.ArrayNullTestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ArrayNullTestAsync(ByVal userState As Object)
            If (Me.ArrayNullTestOperationCompleted Is Nothing) Then
                Me.ArrayNullTestOperationCompleted = AddressOf Me.OnArrayNullTestOperationCompleted
            End If
            ' No arguments are sent. The completion delegate was cached in the If just above.
            Me.InvokeAsync("ArrayNullTest", New Object(-1) {}, Me.ArrayNullTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnArrayNullTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.ArrayNullTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A Nothing array from the service reaches the handler unchanged inside Results.
                RaiseEvent ArrayNullTestCompleted(Me, New ArrayNullTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtTest(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String) As System.Data.DataTable
            ' The four strings are sent in this order: cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2.
            ' The array order must match the parameter order of this function, because values are
            ' matched to request elements by position. Swapping yyyyDATE1 and yyyyDATE2 here would
            ' send each date under the other's element name.
            Dim results() As Object = Me.Invoke("dtTest", New Object() {cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2})
            ' The returned DataTable may have zero rows. A Nothing result means the response
            ' carried no table at all.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtTestAsync(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String)
            ' Adds a Nothing state and forwards all four strings in the same order.
            Me.dtTestAsync(cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtTestAsync(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String, ByVal userState As Object)
            If (Me.dtTestOperationCompleted Is Nothing) Then
                Me.dtTestOperationCompleted = AddressOf Me.OndtTestOperationCompleted
            End If
            ' The argument array mirrors the synchronous call at the top of this operation. Keep
            ' the two in step if a parameter is added.
            Me.InvokeAsync("dtTest", New Object() {cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2}, Me.dtTestOperationCompleted, userState)
        End Sub
        
        Private Sub OndtTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable result and any fault from the dtTest request both arrive through
                ' these args.
                RaiseEvent dtTestCompleted(Me, New dtTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtBIARR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtBIARR(ByVal cUserKey As String) As String()
            ' Sends cUserKey and expects a string array back, not a DataTable as the dt prefix
            ' might suggest.
            Dim results() As Object = Me.Invoke("dtBIARR", New Object() {cUserKey})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtBIARRAsync(ByVal cUserKey As String)
            ' No state is attached, so two pending dtBIARR calls would clash on the Nothing key.
            Me.dtBIARRAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtBIARRAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtBIARROperationCompleted Is Nothing) Then
                Me.dtBIARROperationCompleted = AddressOf Me.OndtBIARROperationCompleted
            End If
            ' The callback field for dtBIARR is already set by this point, either here or on an
            ' earlier call.
            Me.InvokeAsync("dtBIARR", New Object() {cUserKey}, Me.dtBIARROperationCompleted, userState)
        End Sub
        
        Private Sub OndtBIARROperationCompleted(ByVal arg As Object)
            If (Not (Me.dtBIARRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args carry the string array at Results index 0.
                RaiseEvent dtBIARRCompleted(Me, New dtBIARRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtMagam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtMagam(ByVal key As String) As System.Data.DataTable
            ' The key string goes in and a DataTable comes out. The service decides the columns,
            ' and this code does not check them.
            Dim results() As Object = Me.Invoke("dtMagam", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtMagamAsync(ByVal key As String)
            ' Uses the shared Nothing state.
            Me.dtMagamAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtMagamAsync(ByVal key As String, ByVal userState As Object)
            If (Me.dtMagamOperationCompleted Is Nothing) Then
                Me.dtMagamOperationCompleted = AddressOf Me.OndtMagamOperationCompleted
            End If
            ' Runs dtMagam in the background. The completion delegate is posted back through the
            ' captured context.
            Me.InvokeAsync("dtMagam", New Object() {key}, Me.dtMagamOperationCompleted, userState)
        End Sub
        
        Private Sub OndtMagamOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtMagamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no listener on dtMagamCompleted, the table the service returned is lost.
                RaiseEvent dtMagamCompleted(Me, New dtMagamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtInfoBonJi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtInfoBonJi(ByVal cUserKey As String) As System.Data.DataTable
            ' cUserKey is the only input. The result is read as a DataTable.
            Dim results() As Object = Me.Invoke("dtInfoBonJi", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtInfoBonJiAsync(ByVal cUserKey As String)
            ' Forwards with Nothing as the state.
            Me.dtInfoBonJiAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtInfoBonJiAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtInfoBonJiOperationCompleted Is Nothing) Then
                Me.dtInfoBonJiOperationCompleted = AddressOf Me.OndtInfoBonJiOperationCompleted
            End If
            ' The request for dtInfoBonJi carries the same single cUserKey element as the
            ' synchronous form.
            Me.InvokeAsync("dtInfoBonJi", New Object() {cUserKey}, Me.dtInfoBonJiOperationCompleted, userState)
        End Sub
        
        Private Sub OndtInfoBonJiOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtInfoBonJiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable reaches handlers inside the Results array.
                RaiseEvent dtInfoBonJiCompleted(Me, New dtInfoBonJiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtIngumInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtIngumInfo(ByVal cUserKey As String) As System.Data.DataTable
            ' Same single-key request as dtInfoBonJi, but sent under the dtIngumInfo operation
            ' name.
            Dim results() As Object = Me.Invoke("dtIngumInfo", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtIngumInfoAsync(ByVal cUserKey As String)
            ' Overlapping calls with no state are not allowed on one instance, as with every other
            ' one-argument Async overload here.
            Me.dtIngumInfoAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtIngumInfoAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtIngumInfoOperationCompleted Is Nothing) Then
                Me.dtIngumInfoOperationCompleted = AddressOf Me.OndtIngumInfoOperationCompleted
            End If
            ' The completion delegate is reused for every dtIngumInfo call on this instance.
            Me.InvokeAsync("dtIngumInfo", New Object() {cUserKey}, Me.dtIngumInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OndtIngumInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtIngumInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error first, because a faulted call still raises
                ' dtIngumInfoCompleted.
                RaiseEvent dtIngumInfoCompleted(Me, New dtIngumInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtJunpoMain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtJunpoMain(ByVal cUserKey As String) As System.Data.DataTable
            ' Sends cUserKey and casts the reply to a DataTable.
            Dim results() As Object = Me.Invoke("dtJunpoMain", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtJunpoMainAsync(ByVal cUserKey As String)
            ' Forwards with a Nothing state.
            Me.dtJunpoMainAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtJunpoMainAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtJunpoMainOperationCompleted Is Nothing) Then
                Me.dtJunpoMainOperationCompleted = AddressOf Me.OndtJunpoMainOperationCompleted
            End If
            ' The cached delegate routes the result to OndtJunpoMainOperationCompleted.
            Me.InvokeAsync("dtJunpoMain", New Object() {cUserKey}, Me.dtJunpoMainOperationCompleted, userState)
        End Sub
        
        Private Sub OndtJunpoMainOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtJunpoMainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with this proxy instance as sender.
                RaiseEvent dtJunpoMainCompleted(Me, New dtJunpoMainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadTargetItemDistrict", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadTargetItemDistrict(ByRef errMessage As String) As Boolean
            ' errMessage is declared ByRef, so its current value goes out in the request and the
            ' service's value for it comes back as well. Here the Boolean return value is at index
            ' 0 and the updated errMessage is at index 1.
            Dim results() As Object = Me.Invoke("LoadTargetItemDistrict", New Object() {errMessage})
            ' Overwrites the caller's errMessage variable with the returned value, which may be
            ' Nothing. This happens only when Invoke returns normally, so after an exception the
            ' caller's variable keeps its old value.
            errMessage = CType(results(1),String)
            ' Index 0 holds the Boolean result. If it were missing, CType(Nothing, Boolean) under
            ' Option Strict Off would give False rather than throw.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadTargetItemDistrictAsync(ByVal errMessage As String)
            ' The async form takes errMessage ByVal, because a ByRef variable cannot be written
            ' back after the method has returned.
            Me.LoadTargetItemDistrictAsync(errMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadTargetItemDistrictAsync(ByVal errMessage As String, ByVal userState As Object)
            If (Me.LoadTargetItemDistrictOperationCompleted Is Nothing) Then
                Me.LoadTargetItemDistrictOperationCompleted = AddressOf Me.OnLoadTargetItemDistrictOperationCompleted
            End If
            ' The outgoing errMessage is sent, but in the async path the value the service returns
            ' for it is not written to any caller variable. It can only be read from the Results
            ' array held by the event args.
            Me.InvokeAsync("LoadTargetItemDistrict", New Object() {errMessage}, Me.LoadTargetItemDistrictOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadTargetItemDistrictOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadTargetItemDistrictCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results holds both the Boolean at index 0 and the returned errMessage
                ' at index 1. Both are passed into the event args.
                RaiseEvent LoadTargetItemDistrictCompleted(Me, New LoadTargetItemDistrictCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/imgDataTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function imgDataTest() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The response element is typed as base64Binary, so the bytes travel as Base64 text
            ' and the serializer decodes them into this array.
            Dim results() As Object = Me.Invoke("imgDataTest", New Object(-1) {})
            ' Returns the decoded byte array. An empty element gives a zero-length array or
            ' Nothing, and the caller has to handle both.
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub imgDataTestAsync()
            ' Passes Nothing as the state.
            Me.imgDataTestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub imgDataTestAsync(ByVal userState As Object)
            If (Me.imgDataTestOperationCompleted Is Nothing) Then
                Me.imgDataTestOperationCompleted = AddressOf Me.OnimgDataTestOperationCompleted
            End If
            ' No parameters are sent. The decoded bytes arrive later in the completed event.
            Me.InvokeAsync("imgDataTest", New Object(-1) {}, Me.imgDataTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnimgDataTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.imgDataTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The byte array sits at Results index 0 for handlers to read.
                RaiseEvent imgDataTestCompleted(Me, New imgDataTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VIP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VIP(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String) As System.Data.DataTable
            ' Three strings are sent in this order: cUserKey, P1, P2. Values are matched to
            ' request elements by position, so P1 and P2 must not be swapped here.
            Dim results() As Object = Me.Invoke("VIP", New Object() {cUserKey, P1, P2})
            ' The reply is cast to a DataTable. Nothing means the service sent no table.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String)
            ' Forwards P1 and P2 unchanged, with no state.
            Me.VIPAsync(cUserKey, P1, P2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal userState As Object)
            If (Me.VIPOperationCompleted Is Nothing) Then
                Me.VIPOperationCompleted = AddressOf Me.OnVIPOperationCompleted
            End If
            ' The argument array order must stay the same as the synchronous VIP call above.
            Me.InvokeAsync("VIP", New Object() {cUserKey, P1, P2}, Me.VIPOperationCompleted, userState)
        End Sub
        
        Private Sub OnVIPOperationCompleted(ByVal arg As Object)
            If (Not (Me.VIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the DataTable, or with the error if the call failed.
                RaiseEvent VIPCompleted(Me, New VIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SerializeImage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SerializeImage(ByVal cUserKey As String, ByVal autokey As String) As String
            ' Sends cUserKey and autokey, both as strings, and reads a single string back. In
            ' QnaSub below, autokey is an Integer instead.
            Dim results() As Object = Me.Invoke("SerializeImage", New Object() {cUserKey, autokey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SerializeImageAsync(ByVal cUserKey As String, ByVal autokey As String)
            ' Uses a Nothing state.
            Me.SerializeImageAsync(cUserKey, autokey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SerializeImageAsync(ByVal cUserKey As String, ByVal autokey As String, ByVal userState As Object)
            If (Me.SerializeImageOperationCompleted Is Nothing) Then
                Me.SerializeImageOperationCompleted = AddressOf Me.OnSerializeImageOperationCompleted
            End If
            ' autokey is passed as a string here, so no numeric conversion happens on the client
            ' side.
            Me.InvokeAsync("SerializeImage", New Object() {cUserKey, autokey}, Me.SerializeImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSerializeImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SerializeImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result reaches handlers at Results index 0.
                RaiseEvent SerializeImageCompleted(Me, New SerializeImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QnaSub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QnaSub(ByVal cUserKey As String, ByVal autokey As Integer) As System.Data.DataTable
            ' autokey is an Integer, so it is boxed into the argument array and serialized as an
            ' XML integer, not as text. Passing a value that is already a String would not compile
            ' under this signature.
            Dim results() As Object = Me.Invoke("QnaSub", New Object() {cUserKey, autokey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QnaSubAsync(ByVal cUserKey As String, ByVal autokey As Integer)
            ' Forwards the Integer key unchanged.
            Me.QnaSubAsync(cUserKey, autokey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QnaSubAsync(ByVal cUserKey As String, ByVal autokey As Integer, ByVal userState As Object)
            If (Me.QnaSubOperationCompleted Is Nothing) Then
                Me.QnaSubOperationCompleted = AddressOf Me.OnQnaSubOperationCompleted
            End If
            ' The Integer autokey is boxed again for the async request. Both forms put it in the
            ' second position.
            Me.InvokeAsync("QnaSub", New Object() {cUserKey, autokey}, Me.QnaSubOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaSubOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaSubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable result for QnaSub is carried in Results.
                RaiseEvent QnaSubCompleted(Me, New QnaSubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QnaSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QnaSearch(ByVal cUserKey As String, ByVal SEARCH As String) As System.Data.DataTable
            ' Sends cUserKey and the SEARCH text. The element name comes from the SEARCH
            ' parameter, whose uppercase spelling must be kept.
            Dim results() As Object = Me.Invoke("QnaSearch", New Object() {cUserKey, SEARCH})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QnaSearchAsync(ByVal cUserKey As String, ByVal SEARCH As String)
            ' Forwards with a Nothing state.
            Me.QnaSearchAsync(cUserKey, SEARCH, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QnaSearchAsync(ByVal cUserKey As String, ByVal SEARCH As String, ByVal userState As Object)
            If (Me.QnaSearchOperationCompleted Is Nothing) Then
                Me.QnaSearchOperationCompleted = AddressOf Me.OnQnaSearchOperationCompleted
            End If
            ' The SEARCH value is sent exactly as given. Nothing here trims or checks it.
            Me.InvokeAsync("QnaSearch", New Object() {cUserKey, SEARCH}, Me.QnaSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the matching rows as a DataTable inside Results.
                RaiseEvent QnaSearchCompleted(Me, New QnaSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Qna", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Qna(ByVal cUserKey As String, ByVal EAcomplete As Integer) As System.Data.DataTable
            ' EAcomplete is an Integer and travels as a numeric element after cUserKey.
            Dim results() As Object = Me.Invoke("Qna", New Object() {cUserKey, EAcomplete})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QnaAsync(ByVal cUserKey As String, ByVal EAcomplete As Integer)
            ' Calls the stateful overload with Nothing.
            Me.QnaAsync(cUserKey, EAcomplete, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QnaAsync(ByVal cUserKey As String, ByVal EAcomplete As Integer, ByVal userState As Object)
            If (Me.QnaOperationCompleted Is Nothing) Then
                Me.QnaOperationCompleted = AddressOf Me.OnQnaOperationCompleted
            End If
            ' Same argument order as the synchronous Qna call: cUserKey first, then EAcomplete.
            Me.InvokeAsync("Qna", New Object() {cUserKey, EAcomplete}, Me.QnaOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires once per QnaAsync call, whatever the outcome.
                RaiseEvent QnaCompleted(Me, New QnaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeSQL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeSQL(ByVal cUserKey As String, ByVal SEEK_MAIN As String) As String
            ' Sends cUserKey and SEEK_MAIN. The reply is a single string, not a table.
            Dim results() As Object = Me.Invoke("GuraeSQL", New Object() {cUserKey, SEEK_MAIN})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GuraeSQLAsync(ByVal cUserKey As String, ByVal SEEK_MAIN As String)
            ' Forwards with a Nothing state.
            Me.GuraeSQLAsync(cUserKey, SEEK_MAIN, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GuraeSQLAsync(ByVal cUserKey As String, ByVal SEEK_MAIN As String, ByVal userState As Object)
            If (Me.GuraeSQLOperationCompleted Is Nothing) Then
                Me.GuraeSQLOperationCompleted = AddressOf Me.OnGuraeSQLOperationCompleted
            End If
            ' SEEK_MAIN is passed in second position, as in the synchronous GuraeSQL call.
            Me.InvokeAsync("GuraeSQL", New Object() {cUserKey, SEEK_MAIN}, Me.GuraeSQLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeSQLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeSQLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned string is carried in Results.
                RaiseEvent GuraeSQLCompleted(Me, New GuraeSQLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeSearch(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String) As System.Data.DataTable
            ' Three strings are sent: cUserKey, WORK, SEEK_MAIN. WORK sits between the key and the
            ' search text, so keep that order when you edit.
            Dim results() As Object = Me.Invoke("GuraeSearch", New Object() {cUserKey, WORK, SEEK_MAIN})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GuraeSearchAsync(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String)
            ' Passes Nothing as the state.
            Me.GuraeSearchAsync(cUserKey, WORK, SEEK_MAIN, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GuraeSearchAsync(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String, ByVal userState As Object)
            If (Me.GuraeSearchOperationCompleted Is Nothing) Then
                Me.GuraeSearchOperationCompleted = AddressOf Me.OnGuraeSearchOperationCompleted
            End If
            ' The argument array order matches the synchronous GuraeSearch call exactly.
            Me.InvokeAsync("GuraeSearch", New Object() {cUserKey, WORK, SEEK_MAIN}, Me.GuraeSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the DataTable, or the Error, through these args.
                RaiseEvent GuraeSearchCompleted(Me, New GuraeSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CardWork", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CardWork(ByVal key As String) As String
            ' Sends one key string and reads one string back.
            Dim results() As Object = Me.Invoke("CardWork", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CardWorkAsync(ByVal key As String)
            ' Forwards with no state.
            Me.CardWorkAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CardWorkAsync(ByVal key As String, ByVal userState As Object)
            If (Me.CardWorkOperationCompleted Is Nothing) Then
                Me.CardWorkOperationCompleted = AddressOf Me.OnCardWorkOperationCompleted
            End If
            ' CardWork is sent by name. The cached delegate later hands the string result to the
            ' handler.
            Me.InvokeAsync("CardWork", New Object() {key}, Me.CardWorkOperationCompleted, userState)
        End Sub
        
        Private Sub OnCardWorkOperationCompleted(ByVal arg As Object)
            If (Not (Me.CardWorkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no CardWorkCompleted handler, the returned string is discarded.
                RaiseEvent CardWorkCompleted(Me, New CardWorkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CardSelect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CardSelect(ByVal key As String) As System.Data.DataTable
            ' Same single-key request as CardWork, but this one returns a DataTable.
            Dim results() As Object = Me.Invoke("CardSelect", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CardSelectAsync(ByVal key As String)
            ' Uses the Nothing state.
            Me.CardSelectAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CardSelectAsync(ByVal key As String, ByVal userState As Object)
            If (Me.CardSelectOperationCompleted Is Nothing) Then
                Me.CardSelectOperationCompleted = AddressOf Me.OnCardSelectOperationCompleted
            End If
            ' Sends the key in the background and caches the completion delegate.
            Me.InvokeAsync("CardSelect", New Object() {key}, Me.CardSelectOperationCompleted, userState)
        End Sub
        
        Private Sub OnCardSelectOperationCompleted(ByVal arg As Object)
            If (Not (Me.CardSelectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The table reaches handlers at Results index 0.
                RaiseEvent CardSelectCompleted(Me, New CardSelectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearchPriceBarcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearchPriceBarcode(ByVal key As String) As System.Data.DataTable
            ' Sends one key and reads a DataTable back. Item, price and barcode lookups each use a
            ' separate operation name with the same request shape.
            Dim results() As Object = Me.Invoke("ItemSearchPriceBarcode", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemSearchPriceBarcodeAsync(ByVal key As String)
            ' Forwards with Nothing as the state.
            Me.ItemSearchPriceBarcodeAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemSearchPriceBarcodeAsync(ByVal key As String, ByVal userState As Object)
            If (Me.ItemSearchPriceBarcodeOperationCompleted Is Nothing) Then
                Me.ItemSearchPriceBarcodeOperationCompleted = AddressOf Me.OnItemSearchPriceBarcodeOperationCompleted
            End If
            ' The key is the only element, just as in the synchronous call.
            Me.InvokeAsync("ItemSearchPriceBarcode", New Object() {key}, Me.ItemSearchPriceBarcodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchPriceBarcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchPriceBarcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the DataTable, or with the fault from this request.
                RaiseEvent ItemSearchPriceBarcodeCompleted(Me, New ItemSearchPriceBarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSubSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSubSearch(ByVal key As String) As System.Data.DataTable
            ' Single-key lookup returning a DataTable.
            Dim results() As Object = Me.Invoke("ItemSubSearch", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemSubSearchAsync(ByVal key As String)
            ' Uses a Nothing state.
            Me.ItemSubSearchAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemSubSearchAsync(ByVal key As String, ByVal userState As Object)
            If (Me.ItemSubSearchOperationCompleted Is Nothing) Then
                Me.ItemSubSearchOperationCompleted = AddressOf Me.OnItemSubSearchOperationCompleted
            End If
            ' Reuses the cached delegate for ItemSubSearch.
            Me.InvokeAsync("ItemSubSearch", New Object() {key}, Me.ItemSubSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSubSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSubSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result table is available to handlers in Results.
                RaiseEvent ItemSubSearchCompleted(Me, New ItemSubSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearchPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearchPrice(ByVal key As String) As System.Data.DataTable
            ' Single-key lookup returning a DataTable, sent under the ItemSearchPrice name.
            Dim results() As Object = Me.Invoke("ItemSearchPrice", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemSearchPriceAsync(ByVal key As String)
            ' Forwards with no state.
            Me.ItemSearchPriceAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemSearchPriceAsync(ByVal key As String, ByVal userState As Object)
            If (Me.ItemSearchPriceOperationCompleted Is Nothing) Then
                Me.ItemSearchPriceOperationCompleted = AddressOf Me.OnItemSearchPriceOperationCompleted
            End If
            ' The key goes out in a one-element array.
            Me.InvokeAsync("ItemSearchPrice", New Object() {key}, Me.ItemSearchPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Cancelled as well as Error before they read the table.
                RaiseEvent ItemSearchPriceCompleted(Me, New ItemSearchPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearch(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String) As System.Data.DataTable
            ' Five strings are sent in this order: cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN,
            ' SEEK_SUB. Because binding is by position, the array must list them exactly as the
            ' parameters are declared. cbBonJi_index is a String here, so a numeric index must be
            ' turned into text by the caller.
            Dim results() As Object = Me.Invoke("ItemSearch", New Object() {cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemSearchAsync(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String)
            ' Forwards all five values plus a Nothing state.
            Me.ItemSearchAsync(cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemSearchAsync(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String, ByVal userState As Object)
            If (Me.ItemSearchOperationCompleted Is Nothing) Then
                Me.ItemSearchOperationCompleted = AddressOf Me.OnItemSearchOperationCompleted
            End If
            ' The five-element array must match the synchronous ItemSearch order. A new parameter
            ' has to be added to both.
            Me.InvokeAsync("ItemSearch", New Object() {cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB}, Me.ItemSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable for this search arrives through these args.
                RaiseEvent ItemSearchCompleted(Me, New ItemSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Error로그테스트", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Error로그테스트(ByVal key As String) As String
            ' The operation name includes non-ASCII characters. Invoke needs this string to match
            ' the function name exactly, character for character, and the same name appears in the
            ' SOAP action of the attribute.
            Dim results() As Object = Me.Invoke("Error로그테스트", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Error로그테스트Async(ByVal key As String)
            ' Forwards with a Nothing state. The method name keeps the same non-ASCII characters.
            Me.Error로그테스트Async(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Error로그테스트Async(ByVal key As String, ByVal userState As Object)
            If (Me.Error로그테스트OperationCompleted Is Nothing) Then
                Me.Error로그테스트OperationCompleted = AddressOf Me.OnError로그테스트OperationCompleted
            End If
            ' The name string must match the function, the action attribute and the callback field
            ' name.
            Me.InvokeAsync("Error로그테스트", New Object() {key}, Me.Error로그테스트OperationCompleted, userState)
        End Sub
        
        Private Sub OnError로그테스트OperationCompleted(ByVal arg As Object)
            If (Not (Me.Error로그테스트CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result is carried in Results.
                RaiseEvent Error로그테스트Completed(Me, New Error로그테스트CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtLogin150327", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtLogin150327(ByVal key As String) As System.Data.DataTable
            ' Sends one key and reads a DataTable back. The digits are part of the operation name
            ' and must be kept in the string.
            Dim results() As Object = Me.Invoke("dtLogin150327", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtLogin150327Async(ByVal key As String)
            ' Uses the Nothing state.
            Me.dtLogin150327Async(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtLogin150327Async(ByVal key As String, ByVal userState As Object)
            If (Me.dtLogin150327OperationCompleted Is Nothing) Then
                Me.dtLogin150327OperationCompleted = AddressOf Me.OndtLogin150327OperationCompleted
            End If
            ' The key is sent under the dtLogin150327 operation name in the background.
            Me.InvokeAsync("dtLogin150327", New Object() {key}, Me.dtLogin150327OperationCompleted, userState)
        End Sub
        
        Private Sub OndtLogin150327OperationCompleted(ByVal arg As Object)
            If (Not (Me.dtLogin150327CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned table reaches handlers at Results index 0.
                RaiseEvent dtLogin150327Completed(Me, New dtLogin150327CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtLoginOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtLoginOrder(ByVal key As String) As System.Data.DataTable
            ' Another single-key DataTable request, under the dtLoginOrder name.
            Dim results() As Object = Me.Invoke("dtLoginOrder", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtLoginOrderAsync(ByVal key As String)
            ' Forwards with no state.
            Me.dtLoginOrderAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtLoginOrderAsync(ByVal key As String, ByVal userState As Object)
            If (Me.dtLoginOrderOperationCompleted Is Nothing) Then
                Me.dtLoginOrderOperationCompleted = AddressOf Me.OndtLoginOrderOperationCompleted
            End If
            ' Sends the key. The completion delegate was cached just above.
            Me.InvokeAsync("dtLoginOrder", New Object() {key}, Me.dtLoginOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OndtLoginOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtLoginOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the table, or with the error from this request.
                RaiseEvent dtLoginOrderCompleted(Me, New dtLoginOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginStr(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String) As String
            ' Sends three strings in this order: cWEBID, c아이디, c패스워드. They travel as plain string
            ' elements of the request body, so the URL scheme alone decides whether the transport
            ' is encrypted.
            Dim results() As Object = Me.Invoke("LoginStr", New Object() {cWEBID, c아이디, c패스워드})
            ' The reply is a single string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoginStrAsync(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String)
            ' Forwards all three strings with a Nothing state.
            Me.LoginStrAsync(cWEBID, c아이디, c패스워드, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoginStrAsync(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal userState As Object)
            If (Me.LoginStrOperationCompleted Is Nothing) Then
                Me.LoginStrOperationCompleted = AddressOf Me.OnLoginStrOperationCompleted
            End If
            ' The three strings are captured in the array now. Later changes to the caller's
            ' variables do not reach this request.
            Me.InvokeAsync("LoginStr", New Object() {cWEBID, c아이디, c패스워드}, Me.LoginStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string the service returns reaches handlers in Results.
                RaiseEvent LoginStrCompleted(Me, New LoginStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserKeyConStr_With_Log", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserKeyConStr_With_Log(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String, ByVal WORK As String) As String
            ' cWEBID, c아이디 and c패스워드 are ByRef. Their current values are sent, and the service's
            ' values for them come back after the return value. WORK is ByVal, so it is sent but
            ' never returned. The response array is laid out as [return, cWEBID, c아이디, c패스워드].
            Dim results() As Object = Me.Invoke("UserKeyConStr_With_Log", New Object() {cUserKey, cWEBID, c아이디, c패스워드, WORK})
            ' Copies index 1 back into cWEBID. If the caller passed empty strings, they now hold
            ' whatever the service returned, possibly Nothing.
            cWEBID = CType(results(1),String)
            ' Index 2 goes to c아이디. The indexes follow the order of the ByRef parameters, not the
            ' order of all five parameters.
            c아이디 = CType(results(2),String)
            ' Index 3 goes to c패스워드. These write-backs run only when Invoke returns normally.
            c패스워드 = CType(results(3),String)
            ' The function's own return string is at index 0 and is read last, after the ByRef
            ' values have been written.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserKeyConStr_With_LogAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal WORK As String)
            ' The async form takes every value ByVal, so the three values returned by the service
            ' are never written back to the caller's variables.
            Me.UserKeyConStr_With_LogAsync(cUserKey, cWEBID, c아이디, c패스워드, WORK, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserKeyConStr_With_LogAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal WORK As String, ByVal userState As Object)
            If (Me.UserKeyConStr_With_LogOperationCompleted Is Nothing) Then
                Me.UserKeyConStr_With_LogOperationCompleted = AddressOf Me.OnUserKeyConStr_With_LogOperationCompleted
            End If
            ' The values returned for cWEBID, c아이디 and c패스워드 are available only in
            ' invokeArgs.Results at indexes 1 to 3, passed along through the event args.
            Me.InvokeAsync("UserKeyConStr_With_Log", New Object() {cUserKey, cWEBID, c아이디, c패스워드, WORK}, Me.UserKeyConStr_With_LogOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserKeyConStr_With_LogOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserKeyConStr_With_LogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array, including the three returned values, is handed to
                ' UserKeyConStr_With_LogCompletedEventArgs.
                RaiseEvent UserKeyConStr_With_LogCompleted(Me, New UserKeyConStr_With_LogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserKeyConStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserKeyConStr(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String) As String
            ' Same as UserKeyConStr_With_Log but without WORK. Sends four strings and receives the
            ' return value plus the three ByRef values.
            Dim results() As Object = Me.Invoke("UserKeyConStr", New Object() {cUserKey, cWEBID, c아이디, c패스워드})
            ' Index 1 is written back to cWEBID.
            cWEBID = CType(results(1),String)
            ' Index 2 is written back to c아이디.
            c아이디 = CType(results(2),String)
            ' Index 3 is written back to c패스워드. Any failure in Invoke leaves all three variables
            ' unchanged.
            c패스워드 = CType(results(3),String)
            ' The return string at index 0 is read after the write-backs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserKeyConStrAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String)
            ' All values are passed ByVal, so the returned values do not come back to the caller's
            ' variables.
            Me.UserKeyConStrAsync(cUserKey, cWEBID, c아이디, c패스워드, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserKeyConStrAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal userState As Object)
            If (Me.UserKeyConStrOperationCompleted Is Nothing) Then
                Me.UserKeyConStrOperationCompleted = AddressOf Me.OnUserKeyConStrOperationCompleted
            End If
            ' The four values are sent in the same order as the synchronous call. Only the event
            ' args expose what the service returned for them.
            Me.InvokeAsync("UserKeyConStr", New Object() {cUserKey, cWEBID, c아이디, c패스워드}, Me.UserKeyConStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserKeyConStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserKeyConStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the three returned strings from Results, after the return value at
                ' index 0.
                RaiseEvent UserKeyConStrCompleted(Me, New UserKeyConStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/arrUserKeyConStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function arrUserKeyConStr(ByVal cUserKey As String) As String
            ' Unlike UserKeyConStr, only cUserKey is sent and a single string comes back. No ByRef
            ' values are involved.
            Dim results() As Object = Me.Invoke("arrUserKeyConStr", New Object() {cUserKey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub arrUserKeyConStrAsync(ByVal cUserKey As String)
            ' Forwards with a Nothing state.
            Me.arrUserKeyConStrAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub arrUserKeyConStrAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.arrUserKeyConStrOperationCompleted Is Nothing) Then
                Me.arrUserKeyConStrOperationCompleted = AddressOf Me.OnarrUserKeyConStrOperationCompleted
            End If
            ' Sends cUserKey in a one-element array.
            Me.InvokeAsync("arrUserKeyConStr", New Object() {cUserKey}, Me.arrUserKeyConStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnarrUserKeyConStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.arrUserKeyConStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result is carried in Results.
                RaiseEvent arrUserKeyConStrCompleted(Me, New arrUserKeyConStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtNull", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtNull() As System.Data.DataTable
            ' Takes no arguments. A null result element comes back as Nothing without an
            ' exception, because of the CType on the next line.
            Dim results() As Object = Me.Invoke("dtNull", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtNullAsync()
            ' Uses the Nothing state.
            Me.dtNullAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtNullAsync(ByVal userState As Object)
            If (Me.dtNullOperationCompleted Is Nothing) Then
                Me.dtNullOperationCompleted = AddressOf Me.OndtNullOperationCompleted
            End If
            ' Sends the empty argument array in the background.
            Me.InvokeAsync("dtNull", New Object(-1) {}, Me.dtNullOperationCompleted, userState)
        End Sub
        
        Private Sub OndtNullOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtNullCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers may see Nothing at Results index 0 even when Error is Nothing, so they
                ' should test for it.
                RaiseEvent dtNullCompleted(Me, New dtNullCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtGuraeTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtGuraeTest() As System.Data.DataTable
            ' Takes no arguments and casts the reply to a DataTable.
            Dim results() As Object = Me.Invoke("dtGuraeTest", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtGuraeTestAsync()
            ' Forwards with a Nothing state.
            Me.dtGuraeTestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtGuraeTestAsync(ByVal userState As Object)
            If (Me.dtGuraeTestOperationCompleted Is Nothing) Then
                Me.dtGuraeTestOperationCompleted = AddressOf Me.OndtGuraeTestOperationCompleted
            End If
            ' No request elements are sent. The delegate is cached for reuse.
            Me.InvokeAsync("dtGuraeTest", New Object(-1) {}, Me.dtGuraeTestOperationCompleted, userState)
        End Sub
        
        Private Sub OndtGuraeTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtGuraeTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the table, or with the error from this call.
                RaiseEvent dtGuraeTestCompleted(Me, New dtGuraeTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSqlHostBase64", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSqlHostBase64(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            ' Sends cUserKey and the sql string exactly as the caller gives them. This code does
            ' not encode or check the text. It returns whatever DataTable the service builds.
            Dim results() As Object = Me.Invoke("dtSqlHostBase64", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtSqlHostBase64Async(ByVal cUserKey As String, ByVal sql As String)
            ' Passes Nothing as the state, so overlapping calls need explicit states.
            Me.dtSqlHostBase64Async(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtSqlHostBase64Async(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlHostBase64OperationCompleted Is Nothing) Then
                Me.dtSqlHostBase64OperationCompleted = AddressOf Me.OndtSqlHostBase64OperationCompleted
            End If
            ' The sql text is copied into the array as it stands when this line runs.
            Me.InvokeAsync("dtSqlHostBase64", New Object() {cUserKey, sql}, Me.dtSqlHostBase64OperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlHostBase64OperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlHostBase64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The resulting DataTable reaches handlers in Results.
                RaiseEvent dtSqlHostBase64Completed(Me, New dtSqlHostBase64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSqlHost", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSqlHost(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            ' Same shape as dtSqlHostBase64: cUserKey and sql go out, and a DataTable comes back
            ' under the dtSqlHost name.
            Dim results() As Object = Me.Invoke("dtSqlHost", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtSqlHostAsync(ByVal cUserKey As String, ByVal sql As String)
            ' Forwards with no state.
            Me.dtSqlHostAsync(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtSqlHostAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlHostOperationCompleted Is Nothing) Then
                Me.dtSqlHostOperationCompleted = AddressOf Me.OndtSqlHostOperationCompleted
            End If
            ' The argument order is cUserKey first, then sql, matching the synchronous call.
            Me.InvokeAsync("dtSqlHost", New Object() {cUserKey, sql}, Me.dtSqlHostOperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlHostOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlHostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed query on the service side shows up here as Error, not as an exception
                ' thrown to the caller of the Async method.
                RaiseEvent dtSqlHostCompleted(Me, New dtSqlHostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSql", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSql(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            ' cUserKey and sql are sent under the dtSql name. The result is cast to a DataTable,
            ' and a missing table becomes Nothing.
            Dim results() As Object = Me.Invoke("dtSql", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dtSqlAsync(ByVal cUserKey As String, ByVal sql As String)
            ' Uses a Nothing state.
            Me.dtSqlAsync(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dtSqlAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlOperationCompleted Is Nothing) Then
                Me.dtSqlOperationCompleted = AddressOf Me.OndtSqlOperationCompleted
            End If
            ' Starts dtSql in the background with the same two arguments.
            Me.InvokeAsync("dtSql", New Object() {cUserKey, sql}, Me.dtSqlOperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the table, or the fault, through these args.
                RaiseEvent dtSqlCompleted(Me, New dtSqlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQueryHOST64", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQueryHOST64(ByVal cUserKey As String, ByVal sql64 As String) As String
            ' Sends cUserKey and sql64. The reply is a single string, not a table. This client
            ' does not interpret the text and passes it to the caller unchanged.
            Dim results() As Object = Me.Invoke("SqlNonQueryHOST64", New Object() {cUserKey, sql64})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryHOST64Async(ByVal cUserKey As String, ByVal sql64 As String)
            ' Forwards with a Nothing state.
            Me.SqlNonQueryHOST64Async(cUserKey, sql64, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryHOST64Async(ByVal cUserKey As String, ByVal sql64 As String, ByVal userState As Object)
            If (Me.SqlNonQueryHOST64OperationCompleted Is Nothing) Then
                Me.SqlNonQueryHOST64OperationCompleted = AddressOf Me.OnSqlNonQueryHOST64OperationCompleted
            End If
            ' sql64 is passed in second position, as in the synchronous call.
            Me.InvokeAsync("SqlNonQueryHOST64", New Object() {cUserKey, sql64}, Me.SqlNonQueryHOST64OperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryHOST64OperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryHOST64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned string is available at Results index 0.
                RaiseEvent SqlNonQueryHOST64Completed(Me, New SqlNonQueryHOST64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitLAN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitLAN(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String) As String
            ' Seven strings are sent in this order: cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY. The
            ' P-numbered values are matched only by position, so shifting one shifts every value
            ' after it onto the wrong element.
            Dim results() As Object = Me.Invoke("PermitLAN", New Object() {cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PermitLANAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String)
            ' Forwards all seven values with a Nothing state.
            Me.PermitLANAsync(cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PermitLANAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String, ByVal userState As Object)
            If (Me.PermitLANOperationCompleted Is Nothing) Then
                Me.PermitLANOperationCompleted = AddressOf Me.OnPermitLANOperationCompleted
            End If
            ' The seven-element array must list the values in the synchronous order.
            Me.InvokeAsync("PermitLAN", New Object() {cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY}, Me.PermitLANOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitLANOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitLANCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result is carried in Results.
                RaiseEvent PermitLANCompleted(Me, New PermitLANCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitPaper", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitPaper(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String) As String
            ' Eight strings are sent: the PermitLAN set plus P4, placed after P3 and before CPU.
            ' Keep that slot when you edit, because values are bound by position.
            Dim results() As Object = Me.Invoke("PermitPaper", New Object() {cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PermitPaperAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String)
            ' Forwards all eight values and a Nothing state.
            Me.PermitPaperAsync(cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PermitPaperAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String, ByVal userState As Object)
            If (Me.PermitPaperOperationCompleted Is Nothing) Then
                Me.PermitPaperOperationCompleted = AddressOf Me.OnPermitPaperOperationCompleted
            End If
            ' The argument order matches the synchronous PermitPaper call.
            Me.InvokeAsync("PermitPaper", New Object() {cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY}, Me.PermitPaperOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitPaperOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitPaperCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the returned string, or with the error.
                RaiseEvent PermitPaperCompleted(Me, New PermitPaperCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitVIP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitVIP(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String) As String
            ' Ten strings are sent: cUserKey, P1 to P7, then CUST and PHONE. There is no CPU or
            ' AUTOKEY here, unlike the other Permit calls.
            Dim results() As Object = Me.Invoke("PermitVIP", New Object() {cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PermitVIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String)
            ' Forwards all ten values with no state.
            Me.PermitVIPAsync(cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PermitVIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String, ByVal userState As Object)
            If (Me.PermitVIPOperationCompleted Is Nothing) Then
                Me.PermitVIPOperationCompleted = AddressOf Me.OnPermitVIPOperationCompleted
            End If
            ' The ten-element array must mirror the synchronous PermitVIP parameter order.
            Me.InvokeAsync("PermitVIP", New Object() {cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE}, Me.PermitVIPOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitVIPOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitVIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string the service returns reaches handlers in Results.
                RaiseEvent PermitVIPCompleted(Me, New PermitVIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQueryHOST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQueryHOST(ByVal cUserKey As String, ByVal sql As String) As String
            ' Sends cUserKey and sql and returns one string. It has the same shape as SqlNonQuery
            ' but goes under the SqlNonQueryHOST name.
            Dim results() As Object = Me.Invoke("SqlNonQueryHOST", New Object() {cUserKey, sql})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryHOSTAsync(ByVal cUserKey As String, ByVal sql As String)
            ' Uses the Nothing state.
            Me.SqlNonQueryHOSTAsync(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryHOSTAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.SqlNonQueryHOSTOperationCompleted Is Nothing) Then
                Me.SqlNonQueryHOSTOperationCompleted = AddressOf Me.OnSqlNonQueryHOSTOperationCompleted
            End If
            ' The two arguments go out in a background request.
            Me.InvokeAsync("SqlNonQueryHOST", New Object() {cUserKey, sql}, Me.SqlNonQueryHOSTOperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryHOSTOperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryHOSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result is carried in Results.
                RaiseEvent SqlNonQueryHOSTCompleted(Me, New SqlNonQueryHOSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQuery(ByVal cUserKey As String, ByVal sql As String) As String
            ' Sends cUserKey and sql as strings and returns the service's reply as one string.
            Dim results() As Object = Me.Invoke("SqlNonQuery", New Object() {cUserKey, sql})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryAsync(ByVal cUserKey As String, ByVal sql As String)
            ' Forwards with a Nothing state.
            Me.SqlNonQueryAsync(cUserKey, sql, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlNonQueryAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.SqlNonQueryOperationCompleted Is Nothing) Then
                Me.SqlNonQueryOperationCompleted = AddressOf Me.OnSqlNonQueryOperationCompleted
            End If
            ' Same two-element argument array as the synchronous SqlNonQuery call.
            Me.InvokeAsync("SqlNonQuery", New Object() {cUserKey, sql}, Me.SqlNonQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the string result, or with any error.
                RaiseEvent SqlNonQueryCompleted(Me, New SqlNonQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BowlingJumsu", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BowlingJumsu(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String) As String
            ' Five strings are sent in this order: cUserKey, SACODE, Jum1, Jum2, Jum3. The Jum
            ' values are strings, so any number must be formatted by the caller before the call.
            Dim results() As Object = Me.Invoke("BowlingJumsu", New Object() {cUserKey, SACODE, Jum1, Jum2, Jum3})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BowlingJumsuAsync(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String)
            ' Forwards all five with a Nothing state.
            Me.BowlingJumsuAsync(cUserKey, SACODE, Jum1, Jum2, Jum3, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BowlingJumsuAsync(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String, ByVal userState As Object)
            If (Me.BowlingJumsuOperationCompleted Is Nothing) Then
                Me.BowlingJumsuOperationCompleted = AddressOf Me.OnBowlingJumsuOperationCompleted
            End If
            ' The argument order must match the synchronous BowlingJumsu call.
            Me.InvokeAsync("BowlingJumsu", New Object() {cUserKey, SACODE, Jum1, Jum2, Jum3}, Me.BowlingJumsuOperationCompleted, userState)
        End Sub
        
        Private Sub OnBowlingJumsuOperationCompleted(ByVal arg As Object)
            If (Not (Me.BowlingJumsuCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned string reaches handlers at Results index 0.
                RaiseEvent BowlingJumsuCompleted(Me, New BowlingJumsuCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Bowling", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Bowling(ByVal cUserKey As String) As System.Data.DataTable
            ' Sends cUserKey and reads a DataTable back.
            Dim results() As Object = Me.Invoke("Bowling", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BowlingAsync(ByVal cUserKey As String)
            ' Uses the Nothing state.
            Me.BowlingAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BowlingAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.BowlingOperationCompleted Is Nothing) Then
                Me.BowlingOperationCompleted = AddressOf Me.OnBowlingOperationCompleted
            End If
            ' Starts the Bowling request in the background with the cached delegate.
            Me.InvokeAsync("Bowling", New Object() {cUserKey}, Me.BowlingOperationCompleted, userState)
        End Sub
        
        Private Sub OnBowlingOperationCompleted(ByVal arg As Object)
            If (Not (Me.BowlingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the table, or with the fault from this call.
                RaiseEvent BowlingCompleted(Me, New BowlingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which aborts the pending call registered under this
            ' exact userState. That call then completes through its own handler with Cancelled
            ' set. Passing Nothing targets the call that was started without a state.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for absolute URLs whose host is named localhost and whose port is 1024
        ''' or higher. The Url setter and the constructor use it to decide whether default
        ''' credentials belong with the endpoint.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty URL is treated as not local and is never parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Needs an absolute URL. A relative or malformed string makes the Uri constructor
            ' throw UriFormatException, which then comes out of the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: a localhost URL on port 8080 passes both tests and gives True. A localhost
            ' URL with no port uses 80 for http and gives False. A loopback IP address gives False
            ' because the host is not the literal name. The comparison ignores case.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other host and port mix falls through to False.
            Return false
        End Function
    End Class
    
End Namespace
