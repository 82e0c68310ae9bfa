Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace telvadex_1449_WS_EOrder
    
    ''' <summary>
    ''' Turns each operation of a remote SOAP web service into methods on one client object: a
    ''' blocking function that sends the request and casts the reply, an Async pair that starts the
    ''' same request in the background, and a private handler that turns the finished call into a
    ''' public Completed event. Every blocking function and every background start goes through the
    ''' base class's Invoke or InvokeAsync. Each names its operation by a string that must equal the
    ''' function's name and passes the arguments packed in signature order. Each operation keeps one
    ''' cached callback delegate, built on its first background call and reused after that. The
    ''' endpoint is read from application settings at construction. Later changes to Url or
    ''' UseDefaultCredentials go through shadowed properties that share one flag, which decides
    ''' whether default Windows credentials are dropped when the client moves off a local test
    ''' server.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WS_EOrderSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WS_EOrder
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync for HelloWorld. It stays Nothing until the first
        ''' HelloWorldAsync call points it at OnHelloWorldOperationCompleted, and every later call
        ''' on this object reuses that same delegate. Each OperationCompleted field below follows
        ''' the same rule for its own operation, and none of them is shared between operations.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtWeatherOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtASPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GuraeAddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemAddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private request_ASP_180402OperationCompleted As System.Threading.SendOrPostCallback
        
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
        
        Private SpeechSimpleSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sqlWorkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sqlSelectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CardWorkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CardSelectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchPriceBarcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSubSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The non-ASCII identifier is part of the field name only. The operation text sent on the
        ''' wire is given separately, as a string in the attribute and in the Invoke call of
        ''' Error로그테스트.
        ''' </summary>
        Private Error로그테스트OperationCompleted As System.Threading.SendOrPostCallback
        
        Private dtLogin180402OperationCompleted As System.Threading.SendOrPostCallback
        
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
        ''' True when a caller assigned UseDefaultCredentials, or when the constructor found a
        ''' non-local endpoint. False only while the constructor's automatic choice for a local
        ''' endpoint is still in force. The Url setter reads it so that it undoes only that
        ''' automatic choice and never a value a caller picked.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the client at the endpoint stored in the application's settings and picks the
        ''' credential mode from it. A local endpoint gets default credentials with the flag left
        ''' False. Any other endpoint sets the flag True, so no later Url change will touch
        ''' credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, not straight to the
            ' base. The base holds no address yet, so the setter's check on the old value returns
            ' False and it simply stores the new address.
            Me.Url = My.MySettings.Default.DrNet_telvadex_1449_WS_EOrder_WS_EOrder
            ' Example: a stored endpoint whose host is localhost and whose port is 8080 passes,
            ' because 8080 is at least 1024. The client then authenticates as the current Windows
            ' user. A remote host, or localhost on the default port 80, takes the Else branch
            ' instead.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed UseDefaultCredentials setter also sets the flag
                ' to True as a side effect. That is why the next line has to come after this one:
                ' swapping them would leave the flag True, and the automatic choice could never be
                ' undone later.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as explicitly configured from the start. Later Url
                ' changes therefore leave UseDefaultCredentials at whatever the base class default
                ' is or a caller sets.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that moving the endpoint can also undo credentials that only the
        ''' constructor turned on. The getter is a plain pass-through and adds no logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Three tests must all hold: the current address is local, no caller has set
                ' credentials, and the new address is not local. Example: a client built against
                ' localhost on port 8080, then given a remote host, passes all three and default
                ' credentials are switched off. If a caller had set UseDefaultCredentials first,
                ' the second test fails and credentials stay as set. Because AndAlso
                ' short-circuits, the new value is only parsed when the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than the shadowed one, so the flag
                    ' stays False. Moving back to a local address later does not switch
                    ' credentials on again. Only the constructor ever turns them on automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old address has to be read before this assignment, because the first test
                ' above asks where the client pointed before the change. When that test and the
                ' flag test pass, a new value that is not an absolute URI makes the check throw
                ' before anything is stored.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment by a caller, True or False, is recorded
        ''' as explicit. From then on the Url setter leaves the value alone whatever addresses
        ''' follow.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Runs only after the base assignment has succeeded, so a throwing base setter
                ' leaves the flag unchanged. The constructor relies on this side effect and clears
                ' the flag again straight afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once for each finished HelloWorldAsync call, whether it succeeded, failed or was
        ''' cancelled. VB keeps the attached handlers in a hidden field named
        ''' HelloWorldCompletedEvent, which the completion handler tests before raising. Each
        ''' Completed event below pairs with its operation in the same way.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event dtWeatherCompleted As dtWeatherCompletedEventHandler
        
        Public Event dtASPCompleted As dtASPCompletedEventHandler
        
        Public Event GuraeAddCompleted As GuraeAddCompletedEventHandler
        
        Public Event ItemAddCompleted As ItemAddCompletedEventHandler
        
        Public Event request_ASP_180402Completed As request_ASP_180402CompletedEventHandler
        
        Public Event request_ASPCompleted As request_ASPCompletedEventHandler
        
        Public Event WebPrintCompleted As WebPrintCompletedEventHandler
        
        Public Event ArrayTestCompleted As ArrayTestCompletedEventHandler
        
        Public Event ArrayNullTestCompleted As ArrayNullTestCompletedEventHandler
        
        Public Event dtTestCompleted As dtTestCompletedEventHandler
        
        Public Event dtBIARRCompleted As dtBIARRCompletedEventHandler
        
        Public Event dtMagamCompleted As dtMagamCompletedEventHandler
        
        Public Event dtInfoBonJiCompleted As dtInfoBonJiCompletedEventHandler
        
        Public Event dtIngumInfoCompleted As dtIngumInfoCompletedEventHandler
        
        Public Event dtJunpoMainCompleted As dtJunpoMainCompletedEventHandler
        
        Public Event LoadTargetItemDistrictCompleted As LoadTargetItemDistrictCompletedEventHandler
        
        Public Event imgDataTestCompleted As imgDataTestCompletedEventHandler
        
        Public Event VIPCompleted As VIPCompletedEventHandler
        
        Public Event SerializeImageCompleted As SerializeImageCompletedEventHandler
        
        Public Event QnaSubCompleted As QnaSubCompletedEventHandler
        
        Public Event QnaSearchCompleted As QnaSearchCompletedEventHandler
        
        Public Event QnaCompleted As QnaCompletedEventHandler
        
        Public Event GuraeSQLCompleted As GuraeSQLCompletedEventHandler
        
        Public Event GuraeSearchCompleted As GuraeSearchCompletedEventHandler
        
        Public Event SpeechSimpleSearchCompleted As SpeechSimpleSearchCompletedEventHandler
        
        Public Event sqlWorkCompleted As sqlWorkCompletedEventHandler
        
        Public Event sqlSelectCompleted As sqlSelectCompletedEventHandler
        
        Public Event CardWorkCompleted As CardWorkCompletedEventHandler
        
        Public Event CardSelectCompleted As CardSelectCompletedEventHandler
        
        Public Event ItemSearchPriceBarcodeCompleted As ItemSearchPriceBarcodeCompletedEventHandler
        
        Public Event ItemSubSearchCompleted As ItemSubSearchCompletedEventHandler
        
        Public Event ItemSearchPriceCompleted As ItemSearchPriceCompletedEventHandler
        
        Public Event ItemSearchCompleted As ItemSearchCompletedEventHandler
        
        Public Event Error로그테스트Completed As Error로그테스트CompletedEventHandler
        
        Public Event dtLogin180402Completed As dtLogin180402CompletedEventHandler
        
        Public Event dtLogin150327Completed As dtLogin150327CompletedEventHandler
        
        Public Event dtLoginOrderCompleted As dtLoginOrderCompletedEventHandler
        
        Public Event LoginStrCompleted As LoginStrCompletedEventHandler
        
        Public Event UserKeyConStr_With_LogCompleted As UserKeyConStr_With_LogCompletedEventHandler
        
        Public Event UserKeyConStrCompleted As UserKeyConStrCompletedEventHandler
        
        Public Event arrUserKeyConStrCompleted As arrUserKeyConStrCompletedEventHandler
        
        Public Event dtNullCompleted As dtNullCompletedEventHandler
        
        Public Event dtGuraeTestCompleted As dtGuraeTestCompletedEventHandler
        
        Public Event dtSqlHostBase64Completed As dtSqlHostBase64CompletedEventHandler
        
        Public Event dtSqlHostCompleted As dtSqlHostCompletedEventHandler
        
        Public Event dtSqlCompleted As dtSqlCompletedEventHandler
        
        Public Event SqlNonQueryHOST64Completed As SqlNonQueryHOST64CompletedEventHandler
        
        Public Event PermitLANCompleted As PermitLANCompletedEventHandler
        
        Public Event PermitPaperCompleted As PermitPaperCompletedEventHandler
        
        Public Event PermitVIPCompleted As PermitVIPCompletedEventHandler
        
        Public Event SqlNonQueryHOSTCompleted As SqlNonQueryHOSTCompletedEventHandler
        
        Public Event SqlNonQueryCompleted As SqlNonQueryCompletedEventHandler
        
        Public Event BowlingJumsuCompleted As BowlingJumsuCompletedEventHandler
        
        Public Event BowlingCompleted As BowlingCompletedEventHandler
        
        ''' <summary>
        ''' Sends the HelloWorld request with no arguments and blocks the calling thread until the
        ''' reply arrives or the call fails. A SOAP fault comes out of Invoke as a SoapException and
        ''' a transport failure as a WebException. The attribute selects a literal, wrapped document
        ''' message, so argument element names come from the parameter names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} is a zero-length array (upper bound -1), the form used for
            ' operations that take no arguments. The string must equal this function's name,
            ' because Invoke finds the operation's SOAP mapping on this class by that name.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Index 0 of the results array holds the return value. A reply carrying no value casts
            ' to Nothing, while a value of another type makes CType throw InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload for callers that need no state. It forwards Nothing, so UserState in the
        ''' matching Completed event is Nothing.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued; the reply arrives later through
        ''' OnHelloWorldOperationCompleted. userState is handed back by reference in the event args,
        ''' so a caller with several calls in flight can tell the replies apart by it.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Builds the delegate only on the first background HelloWorld call on this object.
            ' Later calls find the field set and pass the same delegate again.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context. Started from a Windows
            ' Forms UI thread, the callback, and so the Completed event, runs back on that UI
            ' thread, where handlers may update controls directly.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished background call. arg is the InvokeCompletedEventArgs built by the
        ''' base class; it carries the results array, any exception, the cancel flag and the
        ''' caller's state.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome is dropped here, including any Error. A
            ' background HelloWorld call therefore reports nothing unless HelloWorldCompleted has
            ' a subscriber when the call ends.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The client itself is passed as sender, so one handler shared by several client
                ' objects can tell which of them finished. The four values are copied across in
                ' the same order the base class supplied them.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string, key, and returns the reply as a String array. The repeated array
        ''' elements in the response are rebuilt in their original order by the XML serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtWeather", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtWeather(ByVal key As String) As String()
            Dim results() As Object = Me.Invoke("dtWeather", New Object() {key})
            ' A reply with no array element casts to Nothing, while an empty element gives a
            ' zero-length array. Callers reading Length must allow for both outcomes.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub dtWeatherAsync(ByVal key As String)
            Me.dtWeatherAsync(key, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps the same argument layout as the blocking dtWeather. Both forms are sent against
        ''' one operation description, so a change to one argument list has to be mirrored in the
        ''' other.
        ''' </summary>
        Public Overloads Sub dtWeatherAsync(ByVal key As String, ByVal userState As Object)
            If (Me.dtWeatherOperationCompleted Is Nothing) Then
                Me.dtWeatherOperationCompleted = AddressOf Me.OndtWeatherOperationCompleted
            End If
            ' The single key travels in a one-element array, in the same position it has in the
            ' blocking call.
            Me.InvokeAsync("dtWeather", New Object() {key}, Me.dtWeatherOperationCompleted, userState)
        End Sub
        
        Private Sub OndtWeatherOperationCompleted(ByVal arg As Object)
            ' Testing the hidden event field first means no event-args object is built when nobody
            ' listens. A failed background call with no subscriber leaves no trace.
            If (Not (Me.dtWeatherCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtWeatherCompleted(Me, New dtWeatherCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends key and receives a DataTable. The response carries the table's schema and rows as
        ''' XML, and the serializer builds a new DataTable on this side, so the returned table
        ''' belongs to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtASP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtASP(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtASP", New Object() {key})
            ' If the reply holds no table, the cast yields Nothing. Code that binds the result to
            ' a grid has to test for that first.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtASPAsync(ByVal key As String)
            Me.dtASPAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub dtASPAsync(ByVal key As String, ByVal userState As Object)
            If (Me.dtASPOperationCompleted Is Nothing) Then
                Me.dtASPOperationCompleted = AddressOf Me.OndtASPOperationCompleted
            End If
            ' Every overlapping dtASP call uses this same callback. Each completion still raises
            ' its own dtASPCompleted event, carrying its own userState.
            Me.InvokeAsync("dtASP", New Object() {key}, Me.dtASPOperationCompleted, userState)
        End Sub
        
        Private Sub OndtASPOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtASPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array handed over still holds the DataTable at index 0, laid out
                ' exactly as the blocking dtASP reads it.
                RaiseEvent dtASPCompleted(Me, New dtASPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends key and returns the service's String reply unchanged. Nothing here parses or
        ''' checks that string, so any success or error coding it carries is for callers to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeAdd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeAdd(ByVal key As String) As String
            Dim results() As Object = Me.Invoke("GuraeAdd", New Object() {key})
            ' A String return makes the cast trivial. It yields Nothing when the response has no
            ' value element, so callers comparing the text should guard against Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GuraeAddAsync(ByVal key As String)
            Me.GuraeAddAsync(key, Nothing)
        End Sub
        
        ''' <summary>
        ''' Calls may overlap; each one queues its own request and later raises GuraeAddCompleted
        ''' separately.
        ''' </summary>
        Public Overloads Sub GuraeAddAsync(ByVal key As String, ByVal userState As Object)
            If (Me.GuraeAddOperationCompleted Is Nothing) Then
                Me.GuraeAddOperationCompleted = AddressOf Me.OnGuraeAddOperationCompleted
            End If
            Me.InvokeAsync("GuraeAdd", New Object() {key}, Me.GuraeAddOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeAddOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Runs on the context captured when GuraeAddAsync was called, not on the thread
                ' that received the HTTP reply.
                RaiseEvent GuraeAddCompleted(Me, New GuraeAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GuraeAdd, one key in and one String out, blocking until the reply, but
        ''' bound to the ItemAdd operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemAdd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemAdd(ByVal key As String) As String
            Dim results() As Object = Me.Invoke("ItemAdd", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ItemAddAsync(ByVal key As String)
            Me.ItemAddAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub ItemAddAsync(ByVal key As String, ByVal userState As Object)
            If (Me.ItemAddOperationCompleted Is Nothing) Then
                Me.ItemAddOperationCompleted = AddressOf Me.OnItemAddOperationCompleted
            End If
            ' The operation name string is the only thing that sets this call apart from
            ' GuraeAdd's. A name matching no method on this class makes the base class fail to
            ' find the operation, and a name matching another method would dispatch that one
            ' instead.
            Me.InvokeAsync("ItemAdd", New Object() {key}, Me.ItemAddOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemAddOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemAddCompleted(Me, New ItemAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking String-to-String call. The name, digits included, is sent both as the SOAP
        ''' action and as the wrapper element, so it must not be shortened to request_ASP.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/request_ASP_180402", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function request_ASP_180402(ByVal key As String) As String
            ' The Invoke string repeats the full name with its digits. Invoke resolves the
            ' operation by this text, so it has to match the function name exactly.
            Dim results() As Object = Me.Invoke("request_ASP_180402", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub request_ASP_180402Async(ByVal key As String)
            Me.request_ASP_180402Async(key, Nothing)
        End Sub
        
        Public Overloads Sub request_ASP_180402Async(ByVal key As String, ByVal userState As Object)
            If (Me.request_ASP_180402OperationCompleted Is Nothing) Then
                Me.request_ASP_180402OperationCompleted = AddressOf Me.Onrequest_ASP_180402OperationCompleted
            End If
            ' Passes the full name with its digits here as well. A mismatch between this string
            ' and the blocking call's would make the two forms reach different operations.
            Me.InvokeAsync("request_ASP_180402", New Object() {key}, Me.request_ASP_180402OperationCompleted, userState)
        End Sub
        
        Private Sub Onrequest_ASP_180402OperationCompleted(ByVal arg As Object)
            If (Not (Me.request_ASP_180402CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent request_ASP_180402Completed(Me, New request_ASP_180402CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same one-key-in, String-out shape as request_ASP_180402, but a separate operation. Which
        ''' of the two a caller uses decides which entry point on the service handles the key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/request_ASP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function request_ASP(ByVal key As String) As String
            Dim results() As Object = Me.Invoke("request_ASP", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub request_ASPAsync(ByVal key As String)
            Me.request_ASPAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub request_ASPAsync(ByVal key As String, ByVal userState As Object)
            If (Me.request_ASPOperationCompleted Is Nothing) Then
                Me.request_ASPOperationCompleted = AddressOf Me.Onrequest_ASPOperationCompleted
            End If
            ' The background form sends the same single-key array as the blocking call, so both
            ' reach the same entry point with the same element name.
            Me.InvokeAsync("request_ASP", New Object() {key}, Me.request_ASPOperationCompleted, userState)
        End Sub
        
        Private Sub Onrequest_ASPOperationCompleted(ByVal arg As Object)
            If (Not (Me.request_ASPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent request_ASPCompleted(Me, New request_ASPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the user key as cUserKey and returns a String. Under the wrapped style the
        ''' parameter name becomes the XML element name, so renaming cUserKey here would stop the
        ''' service from matching the argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WebPrint", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebPrint(ByVal cUserKey As String) As String
            Dim results() As Object = Me.Invoke("WebPrint", New Object() {cUserKey})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub WebPrintAsync(ByVal cUserKey As String)
            Me.WebPrintAsync(cUserKey, Nothing)
        End Sub
        
        Public Overloads Sub WebPrintAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.WebPrintOperationCompleted Is Nothing) Then
                Me.WebPrintOperationCompleted = AddressOf Me.OnWebPrintOperationCompleted
            End If
            ' Only the stored cUserKey value is sent. Changing the caller's variable after this
            ' returns has no effect on the request already queued.
            Me.InvokeAsync("WebPrint", New Object() {cUserKey}, Me.WebPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnWebPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.WebPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WebPrintCompleted(Me, New WebPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a String array. Like HelloWorld, it sends an empty
        ''' argument array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ArrayTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArrayTest() As String()
            Dim results() As Object = Me.Invoke("ArrayTest", New Object(-1) {})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub ArrayTestAsync()
            Me.ArrayTestAsync(Nothing)
        End Sub
        
        Public Overloads Sub ArrayTestAsync(ByVal userState As Object)
            If (Me.ArrayTestOperationCompleted Is Nothing) Then
                Me.ArrayTestOperationCompleted = AddressOf Me.OnArrayTestOperationCompleted
            End If
            ' The background form also passes an empty argument array; the userState is the only
            ' value the caller adds.
            Me.InvokeAsync("ArrayTest", New Object(-1) {}, Me.ArrayTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnArrayTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.ArrayTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ArrayTestCompleted(Me, New ArrayTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another operation with no arguments that returns a String array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ArrayNullTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArrayNullTest() As String()
            Dim results() As Object = Me.Invoke("ArrayNullTest", New Object(-1) {})
            ' Where the service sends no array, this cast yields Nothing instead of throwing, so
            ' callers must allow for Nothing before indexing the result.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub ArrayNullTestAsync()
            Me.ArrayNullTestAsync(Nothing)
        End Sub
        
        Public Overloads Sub ArrayNullTestAsync(ByVal userState As Object)
            If (Me.ArrayNullTestOperationCompleted Is Nothing) Then
                Me.ArrayNullTestOperationCompleted = AddressOf Me.OnArrayNullTestOperationCompleted
            End If
            ' Nothing is sent besides the operation name. The Completed event's results array
            ' holds only the returned array at index 0.
            Me.InvokeAsync("ArrayNullTest", New Object(-1) {}, Me.ArrayNullTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnArrayNullTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.ArrayNullTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ArrayNullTestCompleted(Me, New ArrayNullTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four strings go out in the order cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2, and a
        ''' DataTable comes back. The date arguments are plain strings, sent without parsing or
        ''' format checks on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtTest(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String) As System.Data.DataTable
            ' Invoke pairs array slots with the method's parameters by position, so this order
            ' must match the signature. Example: swapping yyyyDATE1 and yyyyDATE2 here would send
            ' the second date under the first date's element name with no error on this side.
            Dim results() As Object = Me.Invoke("dtTest", New Object() {cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtTestAsync(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String)
            Me.dtTestAsync(cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2, Nothing)
        End Sub
        
        ''' <summary>
        ''' The background form repeats the same four-slot array. A change to either list must be
        ''' made in both, and in the signature of the blocking form.
        ''' </summary>
        Public Overloads Sub dtTestAsync(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String, ByVal userState As Object)
            If (Me.dtTestOperationCompleted Is Nothing) Then
                Me.dtTestOperationCompleted = AddressOf Me.OndtTestOperationCompleted
            End If
            Me.InvokeAsync("dtTest", New Object() {cUserKey, nGuraeCode, yyyyDATE1, yyyyDATE2}, Me.dtTestOperationCompleted, userState)
        End Sub
        
        Private Sub OndtTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On failure, invokeArgs.Error is set; handlers should test Error and Cancelled
                ' before using the table in Results.
                RaiseEvent dtTestCompleted(Me, New dtTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One user key in, a String array out. Unlike the DataTable operations, the reply has no
        ''' schema, only the strings in the order the service wrote them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtBIARR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtBIARR(ByVal cUserKey As String) As String()
            Dim results() As Object = Me.Invoke("dtBIARR", New Object() {cUserKey})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub dtBIARRAsync(ByVal cUserKey As String)
            Me.dtBIARRAsync(cUserKey, Nothing)
        End Sub
        
        Public Overloads Sub dtBIARRAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtBIARROperationCompleted Is Nothing) Then
                Me.dtBIARROperationCompleted = AddressOf Me.OndtBIARROperationCompleted
            End If
            ' Queues the request and returns at once. Any network failure surfaces later as the
            ' Error of dtBIARRCompleted, not as an exception from this call.
            Me.InvokeAsync("dtBIARR", New Object() {cUserKey}, Me.dtBIARROperationCompleted, userState)
        End Sub
        
        Private Sub OndtBIARROperationCompleted(ByVal arg As Object)
            If (Not (Me.dtBIARRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtBIARRCompleted(Me, New dtBIARRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named key rather than cUserKey, so the request element is key. Because
        ''' the element names differ, a value meant for a cUserKey operation is read under a
        ''' different name when sent here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtMagam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtMagam(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtMagam", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtMagamAsync(ByVal key As String)
            Me.dtMagamAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub dtMagamAsync(ByVal key As String, ByVal userState As Object)
            If (Me.dtMagamOperationCompleted Is Nothing) Then
                Me.dtMagamOperationCompleted = AddressOf Me.OndtMagamOperationCompleted
            End If
            ' The key is sent in a one-slot array with the same name as in the blocking call.
            Me.InvokeAsync("dtMagam", New Object() {key}, Me.dtMagamOperationCompleted, userState)
        End Sub
        
        Private Sub OndtMagamOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtMagamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtMagamCompleted(Me, New dtMagamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends cUserKey and returns a DataTable. The call is blocking, so calling it on the UI
        ''' thread freezes the form until the reply arrives or the base class's Timeout runs out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtInfoBonJi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtInfoBonJi(ByVal cUserKey As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtInfoBonJi", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtInfoBonJiAsync(ByVal cUserKey As String)
            Me.dtInfoBonJiAsync(cUserKey, Nothing)
        End Sub
        
        Public Overloads Sub dtInfoBonJiAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtInfoBonJiOperationCompleted Is Nothing) Then
                Me.dtInfoBonJiOperationCompleted = AddressOf Me.OndtInfoBonJiOperationCompleted
            End If
            ' The background form is the one to use from the UI thread. The table reaches handlers
            ' through dtInfoBonJiCompleted on the captured context.
            Me.InvokeAsync("dtInfoBonJi", New Object() {cUserKey}, Me.dtInfoBonJiOperationCompleted, userState)
        End Sub
        
        Private Sub OndtInfoBonJiOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtInfoBonJiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtInfoBonJiCompleted(Me, New dtInfoBonJiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-key, DataTable-out shape as dtInfoBonJi and dtJunpoMain; only the operation
        ''' name sent differs among the three.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtIngumInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtIngumInfo(ByVal cUserKey As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtIngumInfo", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtIngumInfoAsync(ByVal cUserKey As String)
            Me.dtIngumInfoAsync(cUserKey, Nothing)
        End Sub
        
        Public Overloads Sub dtIngumInfoAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtIngumInfoOperationCompleted Is Nothing) Then
                Me.dtIngumInfoOperationCompleted = AddressOf Me.OndtIngumInfoOperationCompleted
            End If
            ' Shares nothing with the dtInfoBonJi or dtJunpoMain background calls except the base
            ' class. Each operation has its own callback field and its own event.
            Me.InvokeAsync("dtIngumInfo", New Object() {cUserKey}, Me.dtIngumInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OndtIngumInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtIngumInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtIngumInfoCompleted(Me, New dtIngumInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends cUserKey and returns the reply as a new DataTable, blocking like the other
        ''' single-key lookups.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtJunpoMain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtJunpoMain(ByVal cUserKey As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtJunpoMain", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtJunpoMainAsync(ByVal cUserKey As String)
            Me.dtJunpoMainAsync(cUserKey, Nothing)
        End Sub
        
        Public Overloads Sub dtJunpoMainAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.dtJunpoMainOperationCompleted Is Nothing) Then
                Me.dtJunpoMainOperationCompleted = AddressOf Me.OndtJunpoMainOperationCompleted
            End If
            ' The completion for this call raises dtJunpoMainCompleted only. Handlers attached to
            ' the other table events are never called for it.
            Me.InvokeAsync("dtJunpoMain", New Object() {cUserKey}, Me.dtJunpoMainOperationCompleted, userState)
        End Sub
        
        Private Sub OndtJunpoMainOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtJunpoMainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtJunpoMainCompleted(Me, New dtJunpoMainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here that returns a Boolean and takes a ByRef string. errMessage is
        ''' sent to the service and then overwritten with the string the service returns for it.
        ''' Example: called with an empty errMessage and a reply of False plus a message, the
        ''' function returns False and errMessage holds that message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadTargetItemDistrict", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadTargetItemDistrict(ByRef errMessage As String) As Boolean
            ' The current value of errMessage is sent, so whatever the caller left in it reaches
            ' the service as input.
            Dim results() As Object = Me.Invoke("LoadTargetItemDistrict", New Object() {errMessage})
            ' ByRef outputs follow the return value in the results array, and slot 1 is the first
            ' ByRef parameter. Assigning it back is what changes the caller's variable.
            errMessage = CType(results(1),String)
            ' A missing value converts to False through CType. A value of another type throws
            ' InvalidCastException.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The background form takes errMessage ByVal, so it is only sent. The value the service
        ''' returns for it stays at index 1 of the results array and never reaches the caller's
        ''' variable.
        ''' </summary>
        Public Overloads Sub LoadTargetItemDistrictAsync(ByVal errMessage As String)
            Me.LoadTargetItemDistrictAsync(errMessage, Nothing)
        End Sub
        
        Public Overloads Sub LoadTargetItemDistrictAsync(ByVal errMessage As String, ByVal userState As Object)
            If (Me.LoadTargetItemDistrictOperationCompleted Is Nothing) Then
                Me.LoadTargetItemDistrictOperationCompleted = AddressOf Me.OnLoadTargetItemDistrictOperationCompleted
            End If
            Me.InvokeAsync("LoadTargetItemDistrict", New Object() {errMessage}, Me.LoadTargetItemDistrictOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadTargetItemDistrictOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadTargetItemDistrictCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both the Boolean at index 0 and the returned message at index 1 reach handlers
                ' inside invokeArgs.Results.
                RaiseEvent LoadTargetItemDistrictCompleted(Me, New LoadTargetItemDistrictCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return attribute marks the reply as base64Binary. The bytes travel as base64 text in
        ''' the XML and the serializer decodes them into a Byte array, which makes the wire size
        ''' about four thirds of the byte count. Example: a 300,000-byte image arrives as 400,000
        ''' characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/imgDataTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function imgDataTest() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("imgDataTest", New Object(-1) {})
            ' No image decoding happens here. The caller gets the raw bytes and must build any
            ' Image from them itself.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub imgDataTestAsync()
            Me.imgDataTestAsync(Nothing)
        End Sub
        
        Public Overloads Sub imgDataTestAsync(ByVal userState As Object)
            If (Me.imgDataTestOperationCompleted Is Nothing) Then
                Me.imgDataTestOperationCompleted = AddressOf Me.OnimgDataTestOperationCompleted
            End If
            ' Sends no arguments. Large replies still arrive in one piece, and only when the whole
            ' response has been read does the callback run.
            Me.InvokeAsync("imgDataTest", New Object(-1) {}, Me.imgDataTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnimgDataTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.imgDataTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent imgDataTestCompleted(Me, New imgDataTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three strings go out in the order cUserKey, P1, P2, and a DataTable comes back. P1 and
        ''' P2 are passed as given, so their meaning is fixed only by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VIP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VIP(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String) As System.Data.DataTable
            ' Slots must follow the signature order. Moving P2 ahead of P1 in this array would
            ' send each value under the other's element name.
            Dim results() As Object = Me.Invoke("VIP", New Object() {cUserKey, P1, P2})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub VIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String)
            Me.VIPAsync(cUserKey, P1, P2, Nothing)
        End Sub
        
        Public Overloads Sub VIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal userState As Object)
            If (Me.VIPOperationCompleted Is Nothing) Then
                Me.VIPOperationCompleted = AddressOf Me.OnVIPOperationCompleted
            End If
            ' The background array has the same three slots in the same order as the blocking one.
            Me.InvokeAsync("VIP", New Object() {cUserKey, P1, P2}, Me.VIPOperationCompleted, userState)
        End Sub
        
        Private Sub OnVIPOperationCompleted(ByVal arg As Object)
            If (Not (Me.VIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VIPCompleted(Me, New VIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the user key and autokey as strings and returns a String rather than bytes. By
        ''' contrast, imgDataTest receives a Byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SerializeImage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SerializeImage(ByVal cUserKey As String, ByVal autokey As String) As String
            Dim results() As Object = Me.Invoke("SerializeImage", New Object() {cUserKey, autokey})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SerializeImageAsync(ByVal cUserKey As String, ByVal autokey As String)
            Me.SerializeImageAsync(cUserKey, autokey, Nothing)
        End Sub
        
        Public Overloads Sub SerializeImageAsync(ByVal cUserKey As String, ByVal autokey As String, ByVal userState As Object)
            If (Me.SerializeImageOperationCompleted Is Nothing) Then
                Me.SerializeImageOperationCompleted = AddressOf Me.OnSerializeImageOperationCompleted
            End If
            ' Both strings are sent in a two-slot array. The returned String sits at index 0 of
            ' the handler's results array.
            Me.InvokeAsync("SerializeImage", New Object() {cUserKey, autokey}, Me.SerializeImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSerializeImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SerializeImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SerializeImageCompleted(Me, New SerializeImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' autokey here is an Integer, not a String as in SerializeImage. The serializer writes it
        ''' as an XML integer, so the service's parameter type must match.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QnaSub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QnaSub(ByVal cUserKey As String, ByVal autokey As Integer) As System.Data.DataTable
            ' The Integer is boxed into the Object array, and Invoke writes it by the parameter's
            ' declared type. Passing a value beyond the Integer range would already fail at the
            ' call site, before anything is sent.
            Dim results() As Object = Me.Invoke("QnaSub", New Object() {cUserKey, autokey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub QnaSubAsync(ByVal cUserKey As String, ByVal autokey As Integer)
            Me.QnaSubAsync(cUserKey, autokey, Nothing)
        End Sub
        
        Public Overloads Sub QnaSubAsync(ByVal cUserKey As String, ByVal autokey As Integer, ByVal userState As Object)
            If (Me.QnaSubOperationCompleted Is Nothing) Then
                Me.QnaSubOperationCompleted = AddressOf Me.OnQnaSubOperationCompleted
            End If
            ' The boxed Integer is captured when the call is queued, so changing the caller's
            ' variable afterwards does not alter the request.
            Me.InvokeAsync("QnaSub", New Object() {cUserKey, autokey}, Me.QnaSubOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaSubOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaSubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QnaSubCompleted(Me, New QnaSubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SEARCH is sent exactly as typed. XML element names are case-sensitive, so the upper-case
        ''' parameter name must match the service's element exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QnaSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QnaSearch(ByVal cUserKey As String, ByVal SEARCH As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("QnaSearch", New Object() {cUserKey, SEARCH})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub QnaSearchAsync(ByVal cUserKey As String, ByVal SEARCH As String)
            Me.QnaSearchAsync(cUserKey, SEARCH, Nothing)
        End Sub
        
        Public Overloads Sub QnaSearchAsync(ByVal cUserKey As String, ByVal SEARCH As String, ByVal userState As Object)
            If (Me.QnaSearchOperationCompleted Is Nothing) Then
                Me.QnaSearchOperationCompleted = AddressOf Me.OnQnaSearchOperationCompleted
            End If
            ' The search text goes out without trimming or escaping on this side. The serializer
            ' handles XML escaping of characters such as < and &.
            Me.InvokeAsync("QnaSearch", New Object() {cUserKey, SEARCH}, Me.QnaSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QnaSearchCompleted(Me, New QnaSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EAcomplete is an Integer sent after the user key, and the reply is a DataTable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Qna", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Qna(ByVal cUserKey As String, ByVal EAcomplete As Integer) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("Qna", New Object() {cUserKey, EAcomplete})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub QnaAsync(ByVal cUserKey As String, ByVal EAcomplete As Integer)
            Me.QnaAsync(cUserKey, EAcomplete, Nothing)
        End Sub
        
        Public Overloads Sub QnaAsync(ByVal cUserKey As String, ByVal EAcomplete As Integer, ByVal userState As Object)
            If (Me.QnaOperationCompleted Is Nothing) Then
                Me.QnaOperationCompleted = AddressOf Me.OnQnaOperationCompleted
            End If
            ' Two slots, a String and a boxed Integer, in signature order.
            Me.InvokeAsync("Qna", New Object() {cUserKey, EAcomplete}, Me.QnaOperationCompleted, userState)
        End Sub
        
        Private Sub OnQnaOperationCompleted(ByVal arg As Object)
            If (Not (Me.QnaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QnaCompleted(Me, New QnaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the user key and SEEK_MAIN and returns a String. GuraeSearch, given the same
        ''' SEEK_MAIN plus WORK, returns a DataTable instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeSQL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeSQL(ByVal cUserKey As String, ByVal SEEK_MAIN As String) As String
            Dim results() As Object = Me.Invoke("GuraeSQL", New Object() {cUserKey, SEEK_MAIN})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GuraeSQLAsync(ByVal cUserKey As String, ByVal SEEK_MAIN As String)
            Me.GuraeSQLAsync(cUserKey, SEEK_MAIN, Nothing)
        End Sub
        
        Public Overloads Sub GuraeSQLAsync(ByVal cUserKey As String, ByVal SEEK_MAIN As String, ByVal userState As Object)
            If (Me.GuraeSQLOperationCompleted Is Nothing) Then
                Me.GuraeSQLOperationCompleted = AddressOf Me.OnGuraeSQLOperationCompleted
            End If
            ' The reply String reaches handlers at index 0 of the results array. With Error set,
            ' that value should not be relied on.
            Me.InvokeAsync("GuraeSQL", New Object() {cUserKey, SEEK_MAIN}, Me.GuraeSQLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeSQLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeSQLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GuraeSQLCompleted(Me, New GuraeSQLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three strings go out, cUserKey, WORK and SEEK_MAIN, and a DataTable comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GuraeSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuraeSearch(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String) As System.Data.DataTable
            ' Three slots in signature order. WORK sits between the user key and the search text
            ' in both this array and the background one.
            Dim results() As Object = Me.Invoke("GuraeSearch", New Object() {cUserKey, WORK, SEEK_MAIN})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GuraeSearchAsync(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String)
            Me.GuraeSearchAsync(cUserKey, WORK, SEEK_MAIN, Nothing)
        End Sub
        
        Public Overloads Sub GuraeSearchAsync(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String, ByVal userState As Object)
            If (Me.GuraeSearchOperationCompleted Is Nothing) Then
                Me.GuraeSearchOperationCompleted = AddressOf Me.OnGuraeSearchOperationCompleted
            End If
            Me.InvokeAsync("GuraeSearch", New Object() {cUserKey, WORK, SEEK_MAIN}, Me.GuraeSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuraeSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuraeSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GuraeSearchCompleted(Me, New GuraeSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument list as GuraeSearch, and only the operation name sent differs. Calling one
        ''' where the other was meant compiles cleanly and fails only in the data returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SpeechSimpleSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SpeechSimpleSearch(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("SpeechSimpleSearch", New Object() {cUserKey, WORK, SEEK_MAIN})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub SpeechSimpleSearchAsync(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String)
            Me.SpeechSimpleSearchAsync(cUserKey, WORK, SEEK_MAIN, Nothing)
        End Sub
        
        Public Overloads Sub SpeechSimpleSearchAsync(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String, ByVal userState As Object)
            If (Me.SpeechSimpleSearchOperationCompleted Is Nothing) Then
                Me.SpeechSimpleSearchOperationCompleted = AddressOf Me.OnSpeechSimpleSearchOperationCompleted
            End If
            ' The queued request uses its own callback field, so its completion never raises
            ' GuraeSearchCompleted, even though the arguments are the same.
            Me.InvokeAsync("SpeechSimpleSearch", New Object() {cUserKey, WORK, SEEK_MAIN}, Me.SpeechSimpleSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnSpeechSimpleSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.SpeechSimpleSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SpeechSimpleSearchCompleted(Me, New SpeechSimpleSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one key string and returns the reply String as is, blocking until it arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sqlWork", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sqlWork(ByVal key As String) As String
            Dim results() As Object = Me.Invoke("sqlWork", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub sqlWorkAsync(ByVal key As String)
            Me.sqlWorkAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub sqlWorkAsync(ByVal key As String, ByVal userState As Object)
            If (Me.sqlWorkOperationCompleted Is Nothing) Then
                Me.sqlWorkOperationCompleted = AddressOf Me.OnsqlWorkOperationCompleted
            End If
            ' The key is the only argument. A caller wanting to tell overlapping sqlWork calls
            ' apart must pass a distinct userState.
            Me.InvokeAsync("sqlWork", New Object() {key}, Me.sqlWorkOperationCompleted, userState)
        End Sub
        
        Private Sub OnsqlWorkOperationCompleted(ByVal arg As Object)
            If (Not (Me.sqlWorkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sqlWorkCompleted(Me, New sqlWorkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One key in, a DataTable out. The table's columns are whatever the reply's schema
        ''' describes; nothing here fixes or checks them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sqlSelect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sqlSelect(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("sqlSelect", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub sqlSelectAsync(ByVal key As String)
            Me.sqlSelectAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub sqlSelectAsync(ByVal key As String, ByVal userState As Object)
            If (Me.sqlSelectOperationCompleted Is Nothing) Then
                Me.sqlSelectOperationCompleted = AddressOf Me.OnsqlSelectOperationCompleted
            End If
            ' Completion raises sqlSelectCompleted with the table at index 0 of Results.
            Me.InvokeAsync("sqlSelect", New Object() {key}, Me.sqlSelectOperationCompleted, userState)
        End Sub
        
        Private Sub OnsqlSelectOperationCompleted(ByVal arg As Object)
            If (Not (Me.sqlSelectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sqlSelectCompleted(Me, New sqlSelectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CardWork returns a String reply while CardSelect returns a DataTable; both take a single
        ''' key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CardWork", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CardWork(ByVal key As String) As String
            Dim results() As Object = Me.Invoke("CardWork", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CardWorkAsync(ByVal key As String)
            Me.CardWorkAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub CardWorkAsync(ByVal key As String, ByVal userState As Object)
            If (Me.CardWorkOperationCompleted Is Nothing) Then
                Me.CardWorkOperationCompleted = AddressOf Me.OnCardWorkOperationCompleted
            End If
            ' The background form sends the same single key. The result String is delivered
            ' through CardWorkCompleted.
            Me.InvokeAsync("CardWork", New Object() {key}, Me.CardWorkOperationCompleted, userState)
        End Sub
        
        Private Sub OnCardWorkOperationCompleted(ByVal arg As Object)
            If (Not (Me.CardWorkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CardWorkCompleted(Me, New CardWorkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The table-returning counterpart to CardWork; its reply is rebuilt from the schema and
        ''' rows the service sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CardSelect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CardSelect(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("CardSelect", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub CardSelectAsync(ByVal key As String)
            Me.CardSelectAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub CardSelectAsync(ByVal key As String, ByVal userState As Object)
            If (Me.CardSelectOperationCompleted Is Nothing) Then
                Me.CardSelectOperationCompleted = AddressOf Me.OnCardSelectOperationCompleted
            End If
            ' Queued like the blocking form. A null table reply shows up as Nothing at index 0 of
            ' the results array.
            Me.InvokeAsync("CardSelect", New Object() {key}, Me.CardSelectOperationCompleted, userState)
        End Sub
        
        Private Sub OnCardSelectOperationCompleted(ByVal arg As Object)
            If (Not (Me.CardSelectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CardSelectCompleted(Me, New CardSelectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One key in, a DataTable out. Whatever the key holds is sent unchanged as a string, so
        ''' any leading zeros survive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearchPriceBarcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearchPriceBarcode(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("ItemSearchPriceBarcode", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub ItemSearchPriceBarcodeAsync(ByVal key As String)
            Me.ItemSearchPriceBarcodeAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub ItemSearchPriceBarcodeAsync(ByVal key As String, ByVal userState As Object)
            If (Me.ItemSearchPriceBarcodeOperationCompleted Is Nothing) Then
                Me.ItemSearchPriceBarcodeOperationCompleted = AddressOf Me.OnItemSearchPriceBarcodeOperationCompleted
            End If
            ' The background form sends the same key string, so its leading characters also reach
            ' the service untouched.
            Me.InvokeAsync("ItemSearchPriceBarcode", New Object() {key}, Me.ItemSearchPriceBarcodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchPriceBarcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchPriceBarcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemSearchPriceBarcodeCompleted(Me, New ItemSearchPriceBarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-key lookup that returns a DataTable, with the same shape as ItemSearchPrice.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSubSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSubSearch(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("ItemSubSearch", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub ItemSubSearchAsync(ByVal key As String)
            Me.ItemSubSearchAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub ItemSubSearchAsync(ByVal key As String, ByVal userState As Object)
            If (Me.ItemSubSearchOperationCompleted Is Nothing) Then
                Me.ItemSubSearchOperationCompleted = AddressOf Me.OnItemSubSearchOperationCompleted
            End If
            ' Each call queues a new request; earlier ones still in flight are not cancelled by
            ' starting another.
            Me.InvokeAsync("ItemSubSearch", New Object() {key}, Me.ItemSubSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSubSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSubSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemSubSearchCompleted(Me, New ItemSubSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-key DataTable lookup under its own operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearchPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearchPrice(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("ItemSearchPrice", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub ItemSearchPriceAsync(ByVal key As String)
            Me.ItemSearchPriceAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub ItemSearchPriceAsync(ByVal key As String, ByVal userState As Object)
            If (Me.ItemSearchPriceOperationCompleted Is Nothing) Then
                Me.ItemSearchPriceOperationCompleted = AddressOf Me.OnItemSearchPriceOperationCompleted
            End If
            ' Completion raises ItemSearchPriceCompleted. The other item-search events never fire
            ' for this call.
            Me.InvokeAsync("ItemSearchPrice", New Object() {key}, Me.ItemSearchPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemSearchPriceCompleted(Me, New ItemSearchPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five strings go out in the order cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB,
        ''' and a DataTable comes back. cbBonJi_index is typed String, so a numeric value must be
        ''' converted before the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemSearch(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String) As System.Data.DataTable
            ' All five slots must stay in signature order. Example: exchanging SEEK_MAIN and
            ' SEEK_SUB here would send each value under the other's element name without any error
            ' on this side.
            Dim results() As Object = Me.Invoke("ItemSearch", New Object() {cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub ItemSearchAsync(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String)
            Me.ItemSearchAsync(cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB, Nothing)
        End Sub
        
        Public Overloads Sub ItemSearchAsync(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String, ByVal userState As Object)
            If (Me.ItemSearchOperationCompleted Is Nothing) Then
                Me.ItemSearchOperationCompleted = AddressOf Me.OnItemSearchOperationCompleted
            End If
            ' Same five-slot array as the blocking form. Both lists must change together.
            Me.InvokeAsync("ItemSearch", New Object() {cUserKey, cbBonJi_index, PARTCODE, SEEK_MAIN, SEEK_SUB}, Me.ItemSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ItemSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ItemSearchCompleted(Me, New ItemSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The non-ASCII identifier is also the operation name in the attribute's action and in the
        ''' Invoke string. All three must stay identical, and the source file's encoding must keep
        ''' these characters for the call to reach the right operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Error로그테스트", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Error로그테스트(ByVal key As String) As String
            ' Invoke looks the operation up by this exact text, so retyping it with different
            ' characters makes the lookup fail at run time rather than at compile time.
            Dim results() As Object = Me.Invoke("Error로그테스트", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Error로그테스트Async(ByVal key As String)
            Me.Error로그테스트Async(key, Nothing)
        End Sub
        
        Public Overloads Sub Error로그테스트Async(ByVal key As String, ByVal userState As Object)
            If (Me.Error로그테스트OperationCompleted Is Nothing) Then
                Me.Error로그테스트OperationCompleted = AddressOf Me.OnError로그테스트OperationCompleted
            End If
            ' Uses the same non-ASCII name, which must match the blocking call's string character
            ' for character.
            Me.InvokeAsync("Error로그테스트", New Object() {key}, Me.Error로그테스트OperationCompleted, userState)
        End Sub
        
        Private Sub OnError로그테스트OperationCompleted(ByVal arg As Object)
            If (Not (Me.Error로그테스트CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Error로그테스트Completed(Me, New Error로그테스트CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One key in, a DataTable out. The digits are part of the operation name and set it apart
        ''' from dtLogin150327.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtLogin180402", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtLogin180402(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtLogin180402", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtLogin180402Async(ByVal key As String)
            Me.dtLogin180402Async(key, Nothing)
        End Sub
        
        Public Overloads Sub dtLogin180402Async(ByVal key As String, ByVal userState As Object)
            If (Me.dtLogin180402OperationCompleted Is Nothing) Then
                Me.dtLogin180402OperationCompleted = AddressOf Me.OndtLogin180402OperationCompleted
            End If
            ' Raises dtLogin180402Completed when done. The dtLogin150327 and dtLoginOrder events
            ' do not fire for this call.
            Me.InvokeAsync("dtLogin180402", New Object() {key}, Me.dtLogin180402OperationCompleted, userState)
        End Sub
        
        Private Sub OndtLogin180402OperationCompleted(ByVal arg As Object)
            If (Not (Me.dtLogin180402CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtLogin180402Completed(Me, New dtLogin180402CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-key, DataTable-out shape as dtLogin180402, but a separate operation with its
        ''' own element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtLogin150327", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtLogin150327(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtLogin150327", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtLogin150327Async(ByVal key As String)
            Me.dtLogin150327Async(key, Nothing)
        End Sub
        
        Public Overloads Sub dtLogin150327Async(ByVal key As String, ByVal userState As Object)
            If (Me.dtLogin150327OperationCompleted Is Nothing) Then
                Me.dtLogin150327OperationCompleted = AddressOf Me.OndtLogin150327OperationCompleted
            End If
            ' Its own callback field keeps this completion separate from the other login
            ' operations.
            Me.InvokeAsync("dtLogin150327", New Object() {key}, Me.dtLogin150327OperationCompleted, userState)
        End Sub
        
        Private Sub OndtLogin150327OperationCompleted(ByVal arg As Object)
            If (Not (Me.dtLogin150327CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtLogin150327Completed(Me, New dtLogin150327CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-key DataTable operation under the dtLoginOrder name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtLoginOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtLoginOrder(ByVal key As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtLoginOrder", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtLoginOrderAsync(ByVal key As String)
            Me.dtLoginOrderAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub dtLoginOrderAsync(ByVal key As String, ByVal userState As Object)
            If (Me.dtLoginOrderOperationCompleted Is Nothing) Then
                Me.dtLoginOrderOperationCompleted = AddressOf Me.OndtLoginOrderOperationCompleted
            End If
            ' The reply table arrives at index 0 of the handler's results array.
            Me.InvokeAsync("dtLoginOrder", New Object() {key}, Me.dtLoginOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OndtLoginOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtLoginOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtLoginOrderCompleted(Me, New dtLoginOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends cWEBID, c아이디 and c패스워드 as plain string elements in that order and returns a
        ''' String. All three are ByVal, so unlike UserKeyConStr nothing comes back in them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginStr(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String) As String
            ' The three values are serialized as ordinary XML text in the request body; this
            ' method adds no encoding of its own.
            Dim results() As Object = Me.Invoke("LoginStr", New Object() {cWEBID, c아이디, c패스워드})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoginStrAsync(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String)
            Me.LoginStrAsync(cWEBID, c아이디, c패스워드, Nothing)
        End Sub
        
        Public Overloads Sub LoginStrAsync(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal userState As Object)
            If (Me.LoginStrOperationCompleted Is Nothing) Then
                Me.LoginStrOperationCompleted = AddressOf Me.OnLoginStrOperationCompleted
            End If
            ' Same three-slot array as the blocking form. The returned String is at index 0 of
            ' Results.
            Me.InvokeAsync("LoginStr", New Object() {cWEBID, c아이디, c패스워드}, Me.LoginStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginStrCompleted(Me, New LoginStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' cUserKey and WORK are inputs only. cWEBID, c아이디 and c패스워드 are ByRef: they are sent with
        ''' their current values and then replaced by the values the service returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserKeyConStr_With_Log", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserKeyConStr_With_Log(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String, ByVal WORK As String) As String
            ' All five parameters are sent, including the three ByRef ones, in signature order.
            Dim results() As Object = Me.Invoke("UserKeyConStr_With_Log", New Object() {cUserKey, cWEBID, c아이디, c패스워드, WORK})
            ' Slots 1 to 3 follow the ByRef parameters in declaration order, skipping the ByVal
            ' ones. WORK comes last in the signature but gets no slot because nothing is returned
            ' for it. Example: results of {r, w, i, p} leave cWEBID = w, c아이디 = i, c패스워드 = p and
            ' the function returns r.
            cWEBID = CType(results(1),String)
            c아이디 = CType(results(2),String)
            c패스워드 = CType(results(3),String)
            ' The return value is read last, after the ByRef variables are written. If a cast
            ' above throws, the return line is never reached and the earlier ByRef assignments
            ' stay as already made.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' ByVal copies only. After completion, the returned cWEBID, c아이디 and c패스워드 sit in the
        ''' handler's results array at indexes 1 to 3, not in the caller's variables.
        ''' </summary>
        Public Overloads Sub UserKeyConStr_With_LogAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal WORK As String)
            Me.UserKeyConStr_With_LogAsync(cUserKey, cWEBID, c아이디, c패스워드, WORK, Nothing)
        End Sub
        
        Public Overloads Sub UserKeyConStr_With_LogAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal WORK As String, ByVal userState As Object)
            If (Me.UserKeyConStr_With_LogOperationCompleted Is Nothing) Then
                Me.UserKeyConStr_With_LogOperationCompleted = AddressOf Me.OnUserKeyConStr_With_LogOperationCompleted
            End If
            Me.InvokeAsync("UserKeyConStr_With_Log", New Object() {cUserKey, cWEBID, c아이디, c패스워드, WORK}, Me.UserKeyConStr_With_LogOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserKeyConStr_With_LogOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserKeyConStr_With_LogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the same layout as in the blocking call: the return value at 0,
                ' then the three returned strings.
                RaiseEvent UserKeyConStr_With_LogCompleted(Me, New UserKeyConStr_With_LogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as UserKeyConStr_With_Log without the WORK argument. The results layout is
        ''' identical, so indexes 1 to 3 still map to cWEBID, c아이디 and c패스워드.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserKeyConStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserKeyConStr(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String) As String
            Dim results() As Object = Me.Invoke("UserKeyConStr", New Object() {cUserKey, cWEBID, c아이디, c패스워드})
            ' Each ByRef variable is overwritten even when the service returns no value for it, in
            ' which case it becomes Nothing.
            cWEBID = CType(results(1),String)
            c아이디 = CType(results(2),String)
            c패스워드 = CType(results(3),String)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UserKeyConStrAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String)
            Me.UserKeyConStrAsync(cUserKey, cWEBID, c아이디, c패스워드, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByVal copies again: the returned strings stay in the results array for
        ''' UserKeyConStrCompleted handlers.
        ''' </summary>
        Public Overloads Sub UserKeyConStrAsync(ByVal cUserKey As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String, ByVal userState As Object)
            If (Me.UserKeyConStrOperationCompleted Is Nothing) Then
                Me.UserKeyConStrOperationCompleted = AddressOf Me.OnUserKeyConStrOperationCompleted
            End If
            Me.InvokeAsync("UserKeyConStr", New Object() {cUserKey, cWEBID, c아이디, c패스워드}, Me.UserKeyConStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserKeyConStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserKeyConStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserKeyConStrCompleted(Me, New UserKeyConStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the user key goes out and one String comes back. None of the ByRef outputs of
        ''' UserKeyConStr exist here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/arrUserKeyConStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function arrUserKeyConStr(ByVal cUserKey As String) As String
            Dim results() As Object = Me.Invoke("arrUserKeyConStr", New Object() {cUserKey})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub arrUserKeyConStrAsync(ByVal cUserKey As String)
            Me.arrUserKeyConStrAsync(cUserKey, Nothing)
        End Sub
        
        Public Overloads Sub arrUserKeyConStrAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.arrUserKeyConStrOperationCompleted Is Nothing) Then
                Me.arrUserKeyConStrOperationCompleted = AddressOf Me.OnarrUserKeyConStrOperationCompleted
            End If
            ' The background form sends only the key, so its handler's Results holds a single
            ' slot.
            Me.InvokeAsync("arrUserKeyConStr", New Object() {cUserKey}, Me.arrUserKeyConStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnarrUserKeyConStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.arrUserKeyConStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent arrUserKeyConStrCompleted(Me, New arrUserKeyConStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No arguments and a DataTable return. The cast yields Nothing when the reply holds no
        ''' table.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtNull", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtNull() As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtNull", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtNullAsync()
            Me.dtNullAsync(Nothing)
        End Sub
        
        Public Overloads Sub dtNullAsync(ByVal userState As Object)
            If (Me.dtNullOperationCompleted Is Nothing) Then
                Me.dtNullOperationCompleted = AddressOf Me.OndtNullOperationCompleted
            End If
            ' The empty argument array is passed again; only userState varies between calls.
            Me.InvokeAsync("dtNull", New Object(-1) {}, Me.dtNullOperationCompleted, userState)
        End Sub
        
        Private Sub OndtNullOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtNullCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtNullCompleted(Me, New dtNullCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another operation with no arguments that returns a DataTable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtGuraeTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtGuraeTest() As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtGuraeTest", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtGuraeTestAsync()
            Me.dtGuraeTestAsync(Nothing)
        End Sub
        
        Public Overloads Sub dtGuraeTestAsync(ByVal userState As Object)
            If (Me.dtGuraeTestOperationCompleted Is Nothing) Then
                Me.dtGuraeTestOperationCompleted = AddressOf Me.OndtGuraeTestOperationCompleted
            End If
            ' Completion raises dtGuraeTestCompleted on the captured context.
            Me.InvokeAsync("dtGuraeTest", New Object(-1) {}, Me.dtGuraeTestOperationCompleted, userState)
        End Sub
        
        Private Sub OndtGuraeTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtGuraeTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtGuraeTestCompleted(Me, New dtGuraeTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends cUserKey and sql and returns a DataTable. The sql string is passed through
        ''' unchanged, with no encoding applied here, so whatever form the service expects must
        ''' already be in the string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSqlHostBase64", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSqlHostBase64(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtSqlHostBase64", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtSqlHostBase64Async(ByVal cUserKey As String, ByVal sql As String)
            Me.dtSqlHostBase64Async(cUserKey, sql, Nothing)
        End Sub
        
        Public Overloads Sub dtSqlHostBase64Async(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlHostBase64OperationCompleted Is Nothing) Then
                Me.dtSqlHostBase64OperationCompleted = AddressOf Me.OndtSqlHostBase64OperationCompleted
            End If
            ' Queues the same two strings and delivers the table through dtSqlHostBase64Completed.
            Me.InvokeAsync("dtSqlHostBase64", New Object() {cUserKey, sql}, Me.dtSqlHostBase64OperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlHostBase64OperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlHostBase64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtSqlHostBase64Completed(Me, New dtSqlHostBase64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dtSql, dtSqlHost and dtSqlHostBase64 share one signature, cUserKey and sql returning a
        ''' DataTable. Only the operation name decides how the service handles the text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSqlHost", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSqlHost(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtSqlHost", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtSqlHostAsync(ByVal cUserKey As String, ByVal sql As String)
            Me.dtSqlHostAsync(cUserKey, sql, Nothing)
        End Sub
        
        Public Overloads Sub dtSqlHostAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlHostOperationCompleted Is Nothing) Then
                Me.dtSqlHostOperationCompleted = AddressOf Me.OndtSqlHostOperationCompleted
            End If
            ' The two-slot array matches the blocking form's order: key first, then sql.
            Me.InvokeAsync("dtSqlHost", New Object() {cUserKey, sql}, Me.dtSqlHostOperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlHostOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlHostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtSqlHostCompleted(Me, New dtSqlHostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the statement text as sql and returns the table the service builds from it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dtSql", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dtSql(ByVal cUserKey As String, ByVal sql As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("dtSql", New Object() {cUserKey, sql})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub dtSqlAsync(ByVal cUserKey As String, ByVal sql As String)
            Me.dtSqlAsync(cUserKey, sql, Nothing)
        End Sub
        
        Public Overloads Sub dtSqlAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.dtSqlOperationCompleted Is Nothing) Then
                Me.dtSqlOperationCompleted = AddressOf Me.OndtSqlOperationCompleted
            End If
            ' A large table in the reply is built completely before the handler runs.
            Me.InvokeAsync("dtSql", New Object() {cUserKey, sql}, Me.dtSqlOperationCompleted, userState)
        End Sub
        
        Private Sub OndtSqlOperationCompleted(ByVal arg As Object)
            If (Not (Me.dtSqlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dtSqlCompleted(Me, New dtSqlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String rather than a table. Its second parameter is named sql64, and that name
        ''' becomes the request element, unlike sql in SqlNonQueryHOST.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQueryHOST64", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQueryHOST64(ByVal cUserKey As String, ByVal sql64 As String) As String
            Dim results() As Object = Me.Invoke("SqlNonQueryHOST64", New Object() {cUserKey, sql64})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SqlNonQueryHOST64Async(ByVal cUserKey As String, ByVal sql64 As String)
            Me.SqlNonQueryHOST64Async(cUserKey, sql64, Nothing)
        End Sub
        
        Public Overloads Sub SqlNonQueryHOST64Async(ByVal cUserKey As String, ByVal sql64 As String, ByVal userState As Object)
            If (Me.SqlNonQueryHOST64OperationCompleted Is Nothing) Then
                Me.SqlNonQueryHOST64OperationCompleted = AddressOf Me.OnSqlNonQueryHOST64OperationCompleted
            End If
            ' Because the element is named sql64, sending the same text through SqlNonQueryHOST
            ' would put it under a different element name.
            Me.InvokeAsync("SqlNonQueryHOST64", New Object() {cUserKey, sql64}, Me.SqlNonQueryHOST64OperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryHOST64OperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryHOST64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlNonQueryHOST64Completed(Me, New SqlNonQueryHOST64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven strings go out: cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY. A String comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitLAN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitLAN(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String) As String
            ' Inserting a parameter into the signature without adding it at the same place here
            ' shifts every later value into the wrong element.
            Dim results() As Object = Me.Invoke("PermitLAN", New Object() {cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PermitLANAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String)
            Me.PermitLANAsync(cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY, Nothing)
        End Sub
        
        Public Overloads Sub PermitLANAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String, ByVal userState As Object)
            If (Me.PermitLANOperationCompleted Is Nothing) Then
                Me.PermitLANOperationCompleted = AddressOf Me.OnPermitLANOperationCompleted
            End If
            ' The background array must list the same seven values in the same order.
            Me.InvokeAsync("PermitLAN", New Object() {cUserKey, P1, P2, P3, CPU, PHONE, AUTOKEY}, Me.PermitLANOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitLANOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitLANCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PermitLANCompleted(Me, New PermitLANCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight strings go out, with P4 added between P3 and CPU compared with PermitLAN. A String
        ''' comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitPaper", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitPaper(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String) As String
            ' P4 takes the fifth slot, so CPU, PHONE and AUTOKEY each sit one position later than
            ' in PermitLAN's array.
            Dim results() As Object = Me.Invoke("PermitPaper", New Object() {cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PermitPaperAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String)
            Me.PermitPaperAsync(cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY, Nothing)
        End Sub
        
        Public Overloads Sub PermitPaperAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String, ByVal userState As Object)
            If (Me.PermitPaperOperationCompleted Is Nothing) Then
                Me.PermitPaperOperationCompleted = AddressOf Me.OnPermitPaperOperationCompleted
            End If
            ' The eight slots in the background array match the blocking one.
            Me.InvokeAsync("PermitPaper", New Object() {cUserKey, P1, P2, P3, P4, CPU, PHONE, AUTOKEY}, Me.PermitPaperOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitPaperOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitPaperCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PermitPaperCompleted(Me, New PermitPaperCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten strings go out: cUserKey, P1 to P7, CUST and PHONE; unlike the other permit calls
        ''' there is no CPU or AUTOKEY. A String comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PermitVIP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PermitVIP(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String) As String
            ' The array's length must equal the parameter count. A missing slot fails at run time
            ' when Invoke pairs values with parameters, not when compiling.
            Dim results() As Object = Me.Invoke("PermitVIP", New Object() {cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PermitVIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String)
            Me.PermitVIPAsync(cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE, Nothing)
        End Sub
        
        Public Overloads Sub PermitVIPAsync(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal P5 As String, ByVal P6 As String, ByVal P7 As String, ByVal CUST As String, ByVal PHONE As String, ByVal userState As Object)
            If (Me.PermitVIPOperationCompleted Is Nothing) Then
                Me.PermitVIPOperationCompleted = AddressOf Me.OnPermitVIPOperationCompleted
            End If
            ' Ten values are captured when the call is queued. Later edits to the caller's
            ' variables do not reach the request.
            Me.InvokeAsync("PermitVIP", New Object() {cUserKey, P1, P2, P3, P4, P5, P6, P7, CUST, PHONE}, Me.PermitVIPOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermitVIPOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermitVIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PermitVIPCompleted(Me, New PermitVIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends cUserKey and sql and returns the service's String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQueryHOST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQueryHOST(ByVal cUserKey As String, ByVal sql As String) As String
            Dim results() As Object = Me.Invoke("SqlNonQueryHOST", New Object() {cUserKey, sql})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SqlNonQueryHOSTAsync(ByVal cUserKey As String, ByVal sql As String)
            Me.SqlNonQueryHOSTAsync(cUserKey, sql, Nothing)
        End Sub
        
        Public Overloads Sub SqlNonQueryHOSTAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.SqlNonQueryHOSTOperationCompleted Is Nothing) Then
                Me.SqlNonQueryHOSTOperationCompleted = AddressOf Me.OnSqlNonQueryHOSTOperationCompleted
            End If
            ' The reply String reaches SqlNonQueryHOSTCompleted handlers at index 0 of Results.
            Me.InvokeAsync("SqlNonQueryHOST", New Object() {cUserKey, sql}, Me.SqlNonQueryHOSTOperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryHOSTOperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryHOSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlNonQueryHOSTCompleted(Me, New SqlNonQueryHOSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature as SqlNonQueryHOST under a different operation name; the name sent
        ''' decides which handling the service applies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlNonQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlNonQuery(ByVal cUserKey As String, ByVal sql As String) As String
            Dim results() As Object = Me.Invoke("SqlNonQuery", New Object() {cUserKey, sql})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SqlNonQueryAsync(ByVal cUserKey As String, ByVal sql As String)
            Me.SqlNonQueryAsync(cUserKey, sql, Nothing)
        End Sub
        
        Public Overloads Sub SqlNonQueryAsync(ByVal cUserKey As String, ByVal sql As String, ByVal userState As Object)
            If (Me.SqlNonQueryOperationCompleted Is Nothing) Then
                Me.SqlNonQueryOperationCompleted = AddressOf Me.OnSqlNonQueryOperationCompleted
            End If
            ' Kept separate from SqlNonQueryHOST by its own callback field and its own event.
            Me.InvokeAsync("SqlNonQuery", New Object() {cUserKey, sql}, Me.SqlNonQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlNonQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlNonQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlNonQueryCompleted(Me, New SqlNonQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five strings go out: cUserKey, SACODE, Jum1, Jum2, Jum3. Jum1 to Jum3 are typed String,
        ''' so numeric values must be converted by callers, and nothing here checks their range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BowlingJumsu", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BowlingJumsu(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String) As String
            Dim results() As Object = Me.Invoke("BowlingJumsu", New Object() {cUserKey, SACODE, Jum1, Jum2, Jum3})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BowlingJumsuAsync(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String)
            Me.BowlingJumsuAsync(cUserKey, SACODE, Jum1, Jum2, Jum3, Nothing)
        End Sub
        
        Public Overloads Sub BowlingJumsuAsync(ByVal cUserKey As String, ByVal SACODE As String, ByVal Jum1 As String, ByVal Jum2 As String, ByVal Jum3 As String, ByVal userState As Object)
            If (Me.BowlingJumsuOperationCompleted Is Nothing) Then
                Me.BowlingJumsuOperationCompleted = AddressOf Me.OnBowlingJumsuOperationCompleted
            End If
            ' The five slots keep Jum1, Jum2 and Jum3 in that order, so their positions in the
            ' request match the signature.
            Me.InvokeAsync("BowlingJumsu", New Object() {cUserKey, SACODE, Jum1, Jum2, Jum3}, Me.BowlingJumsuOperationCompleted, userState)
        End Sub
        
        Private Sub OnBowlingJumsuOperationCompleted(ByVal arg As Object)
            If (Not (Me.BowlingJumsuCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BowlingJumsuCompleted(Me, New BowlingJumsuCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One user key in, a DataTable out, blocking until the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Bowling", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Bowling(ByVal cUserKey As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("Bowling", New Object() {cUserKey})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BowlingAsync(ByVal cUserKey As String)
            Me.BowlingAsync(cUserKey, Nothing)
        End Sub
        
        Public Overloads Sub BowlingAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.BowlingOperationCompleted Is Nothing) Then
                Me.BowlingOperationCompleted = AddressOf Me.OnBowlingOperationCompleted
            End If
            ' Delivers the table through BowlingCompleted, the last of the operation events.
            Me.InvokeAsync("Bowling", New Object() {cUserKey}, Me.BowlingOperationCompleted, userState)
        End Sub
        
        Private Sub OnBowlingOperationCompleted(ByVal arg As Object)
            If (Not (Me.BowlingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BowlingCompleted(Me, New BowlingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Public wrapper over the base class's CancelAsync. Pass the same userState object given
        ''' to an Async call to cancel that pending call; blocking calls are not affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the empty string count as not local. This is also the result the
            ' constructor gets before any address has been stored.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other text must parse as an absolute URI. A relative or malformed address throws
            ' UriFormatException out of this function, and so out of the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests are needed: without the host test, any remote server on a high port would
            ' count as local and keep default credentials.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localhost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
