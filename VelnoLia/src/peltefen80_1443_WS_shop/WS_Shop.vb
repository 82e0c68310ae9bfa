Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen80_1443_WS_shop
    
    ''' <summary>
    ''' Wraps a remote SOAP service so the application can call each of its thirteen operations
    ''' either blocking or in the background. For each operation, a blocking function passes its
    ''' arguments in order to the base Invoke and casts element 0 of the reply. A pair of Async
    ''' methods hands the same arguments to InvokeAsync together with a completion delegate that is
    ''' cached per operation. When a background call ends, the matching private
    ''' On...OperationCompleted method wraps the results, error, cancel flag and user state in an
    ''' event-args object and raises the matching Completed event. The address comes from
    ''' application settings at construction. The Url and UseDefaultCredentials properties share one
    ''' flag, so default credentials that were switched on for a local high-port address are dropped
    ''' when the address moves elsewhere, unless the caller set them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WS_ShopSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WS_Shop
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for HelloWorldAsync, created on the first background call and reused
        ''' afterwards. Every ...OperationCompleted field below follows the same lazy,
        ''' one-per-operation rule, so each operation's replies route to its own
        ''' On...OperationCompleted handler.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate pointing at OnWBAPPLOperationCompleted; it stays Nothing until
        ''' WBAPPLAsync first runs, with or without a user state.
        ''' </summary>
        Private WBAPPLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WBCANCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WBINFOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SelectGuraeUrlEncOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SqlExcuteUrlEncOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SqlExcuteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves SqlExcute2 only; SqlExcute keeps its own delegate in the field above, so the two
        ''' operations never share a completion handler.
        ''' </summary>
        Private SqlExcute2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatusOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewOrder_Insert_Gurae_UrlEncOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewOrder_Insert_GuraeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials, or when the constructor finds a
        ''' non-local address. While it stays False, moving Url from a local high-port address to
        ''' any other address turns default credentials off again. It starts False, as every Boolean
        ''' field does.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowing Url property rather than the base one, so the
            ' credential rule in that setter already applies to this first address. The value is
            ' read from the application's settings.
            Me.Url = My.MySettings.Default.DrNet_peltefen80_1443_WS_shop_WS_Shop
            ' For an address whose host is localhost on a port of 1024 or higher, the current
            ' user's default credentials are turned on. The flag is left False, which marks the
            ' choice as automatic so that a later move to another address can undo it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other address leaves UseDefaultCredentials at its base value and marks the
                ' setting as settled. No later Url change touches credentials after that, because
                ' nothing here sets the flag back to False.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the address can also undo default credentials that
        ''' were enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Compares the old address (MyBase.Url, not yet changed here) with the new value,
                ' so this check must stay before the assignment below. Example: constructed with
                ' localhost on port 8080, then pointed at a remote host, all three tests pass and
                ' default credentials go off. Pointed instead at localhost on port 9000, the third
                ' test fails and they stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through
                    ' Me.UseDefaultCredentials would mark the setting as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment by a caller, even of the value already
        ''' set, is recorded as explicit and from then on protected from the Url setter.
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
        
        '''<remarks/>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        '''<remarks/>
        Public Event WBAPPLCompleted As WBAPPLCompletedEventHandler
        
        '''<remarks/>
        Public Event WBCANCCompleted As WBCANCCompletedEventHandler
        
        '''<remarks/>
        Public Event WBINFCompleted As WBINFCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckServiceCompleted As CheckServiceCompletedEventHandler
        
        '''<remarks/>
        Public Event SelectGuraeUrlEncCompleted As SelectGuraeUrlEncCompletedEventHandler
        
        '''<remarks/>
        Public Event SqlExcuteUrlEncCompleted As SqlExcuteUrlEncCompletedEventHandler
        
        '''<remarks/>
        Public Event SqlExcuteCompleted As SqlExcuteCompletedEventHandler
        
        '''<remarks/>
        Public Event SqlExcute2Completed As SqlExcute2CompletedEventHandler
        
        '''<remarks/>
        Public Event StatusOrderCompleted As StatusOrderCompletedEventHandler
        
        '''<remarks/>
        Public Event NewOrder_Insert_Gurae_UrlEncCompleted As NewOrder_Insert_Gurae_UrlEncCompletedEventHandler
        
        '''<remarks/>
        Public Event NewOrder_Insert_GuraeCompleted As NewOrder_Insert_GuraeCompletedEventHandler
        
        '''<remarks/>
        Public Event NewOrderCompleted As NewOrderCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke finds this proxy method by name, serializes the arguments in array order
            ' against its signature, and blocks until the reply arrives; the array is empty
            ' because the operation takes no arguments. A SOAP fault from the server is thrown as
            ' SoapException and an HTTP failure as WebException, so callers of any blocking method
            ' here must catch them.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Element 0 holds the reply's return value; CType turns a missing value into Nothing
            ' rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' Passes Nothing as the user state, so this call cannot be singled out by state,
            ' either in the completion event or in CancelAsync.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Creates the delegate only once per proxy instance; every later HelloWorld background
            ' call reuses it and completes through the same handler.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' Returns at once. The reply is handled off the calling thread and then posted through
            ' the synchronization context captured here, so a call started on a Windows Forms UI
            ' thread raises its event on that UI thread.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a background HelloWorld call ends, whether it succeeded, failed or was
        ''' cancelled; arg is the InvokeCompletedEventArgs built by the base class.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden delegate field behind the event. With no
            ' subscribers it is Nothing, and the reply is dropped without building event args.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the whole results array, the error, the cancel flag and the caller's state
                ' unchanged to HelloWorldCompletedEventArgs. Nothing here inspects Error, so a
                ' failed call still raises the event.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WBAPPL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WBAPPL(ByVal key As String) As String
            ' Sends the single key argument; the array must hold exactly one value to match this
            ' method's one parameter. The first reply element is returned as a String.
            Dim results() As Object = Me.Invoke("WBAPPL", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WBAPPLAsync(ByVal key As String)
            ' Same request as the two-argument form, with no user state to tell concurrent calls
            ' apart.
            Me.WBAPPLAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WBAPPLAsync(ByVal key As String, ByVal userState As Object)
            If (Me.WBAPPLOperationCompleted Is Nothing) Then
                Me.WBAPPLOperationCompleted = AddressOf Me.OnWBAPPLOperationCompleted
            End If
            ' key is copied into a new array at call time, so what is sent is the value the caller
            ' passed at this moment.
            Me.InvokeAsync("WBAPPL", New Object() {key}, Me.WBAPPLOperationCompleted, userState)
        End Sub
        
        Private Sub OnWBAPPLOperationCompleted(ByVal arg As Object)
            If (Not (Me.WBAPPLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState object comes back unchanged in the event args, which is
                ' the only way a handler can match this completion to the call that started it.
                RaiseEvent WBAPPLCompleted(Me, New WBAPPLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WBCANC", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WBCANC(ByVal key As String) As String
            ' Same one-argument shape as WBAPPL but routed to WBCANC. The name passed to Invoke
            ' must equal this method's own name, because Invoke reads the SOAP attribute from the
            ' method of that name.
            Dim results() As Object = Me.Invoke("WBCANC", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WBCANCAsync(ByVal key As String)
            Me.WBCANCAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WBCANCAsync(ByVal key As String, ByVal userState As Object)
            If (Me.WBCANCOperationCompleted Is Nothing) Then
                Me.WBCANCOperationCompleted = AddressOf Me.OnWBCANCOperationCompleted
            End If
            ' Uses the WBCANC delegate only; a WBCANC completion is never reported through
            ' WBAPPLCompleted, even when both are pending at once.
            Me.InvokeAsync("WBCANC", New Object() {key}, Me.WBCANCOperationCompleted, userState)
        End Sub
        
        Private Sub OnWBCANCOperationCompleted(ByVal arg As Object)
            If (Not (Me.WBCANCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WBCANCCompleted(Me, New WBCANCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WBINF", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WBINF(ByVal key As String) As System.Data.DataTable
            ' Unlike the other single-key operations, the reply is read into a DataTable, so
            ' element 0 is cast to DataTable rather than String.
            Dim results() As Object = Me.Invoke("WBINF", New Object() {key})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WBINFAsync(ByVal key As String)
            Me.WBINFAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WBINFAsync(ByVal key As String, ByVal userState As Object)
            If (Me.WBINFOperationCompleted Is Nothing) Then
                Me.WBINFOperationCompleted = AddressOf Me.OnWBINFOperationCompleted
            End If
            ' The DataTable reply is not returned here; it reaches callers only inside
            ' WBINFCompleted.
            Me.InvokeAsync("WBINF", New Object() {key}, Me.WBINFOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reached through the captured context after a WBINF background call; the DataTable
        ''' travels inside invokeArgs.Results without being read here.
        ''' </summary>
        Private Sub OnWBINFOperationCompleted(ByVal arg As Object)
            If (Not (Me.WBINFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WBINFCompleted(Me, New WBINFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckService", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckService(ByVal cUserKey As String) As String
            ' Takes the caller's key as cUserKey, and every operation below also takes cUserKey as
            ' its first argument. A failed check comes back as SoapException or WebException like
            ' any other blocking call here.
            Dim results() As Object = Me.Invoke("CheckService", New Object() {cUserKey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckServiceAsync(ByVal cUserKey As String)
            Me.CheckServiceAsync(cUserKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckServiceAsync(ByVal cUserKey As String, ByVal userState As Object)
            If (Me.CheckServiceOperationCompleted Is Nothing) Then
                Me.CheckServiceOperationCompleted = AddressOf Me.OnCheckServiceOperationCompleted
            End If
            ' Starts the check in the background and returns at once. The answer arrives only
            ' through CheckServiceCompleted, so a handler must be attached before the call
            ' completes, or OnCheckServiceOperationCompleted drops the answer.
            Me.InvokeAsync("CheckService", New Object() {cUserKey}, Me.CheckServiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckServiceCompleted(Me, New CheckServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SelectGuraeUrlEnc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectGuraeUrlEnc(ByVal cUserKey As String, ByVal UrlEnc_FIELD As String, ByVal UrlEnc_WHERE As String) As System.Data.DataTable
            ' Sends three strings in the order cUserKey, UrlEnc_FIELD, UrlEnc_WHERE. Values are
            ' matched to parameter names by position, so swapping the last two in the array would
            ' send the field text as the WHERE argument.
            Dim results() As Object = Me.Invoke("SelectGuraeUrlEnc", New Object() {cUserKey, UrlEnc_FIELD, UrlEnc_WHERE})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SelectGuraeUrlEncAsync(ByVal cUserKey As String, ByVal UrlEnc_FIELD As String, ByVal UrlEnc_WHERE As String)
            Me.SelectGuraeUrlEncAsync(cUserKey, UrlEnc_FIELD, UrlEnc_WHERE, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SelectGuraeUrlEncAsync(ByVal cUserKey As String, ByVal UrlEnc_FIELD As String, ByVal UrlEnc_WHERE As String, ByVal userState As Object)
            If (Me.SelectGuraeUrlEncOperationCompleted Is Nothing) Then
                Me.SelectGuraeUrlEncOperationCompleted = AddressOf Me.OnSelectGuraeUrlEncOperationCompleted
            End If
            ' The array order must stay the same as in the blocking SelectGuraeUrlEnc above, since
            ' both send to the same operation by position.
            Me.InvokeAsync("SelectGuraeUrlEnc", New Object() {cUserKey, UrlEnc_FIELD, UrlEnc_WHERE}, Me.SelectGuraeUrlEncOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectGuraeUrlEncOperationCompleted(ByVal arg As Object)
            If (Not (Me.SelectGuraeUrlEncCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The table, if any, reaches subscribers inside the results array; the event is
                ' raised even when Error is set.
                RaiseEvent SelectGuraeUrlEncCompleted(Me, New SelectGuraeUrlEncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlExcuteUrlEnc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlExcuteUrlEnc(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal UrlEnc As String) As String
            ' Five arguments in the order cUserKey, Work, Table, CODE2, UrlEnc, answered with a
            ' single String. The strings are sent exactly as given; no encoding or checking
            ' happens in this class.
            Dim results() As Object = Me.Invoke("SqlExcuteUrlEnc", New Object() {cUserKey, Work, Table, CODE2, UrlEnc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlExcuteUrlEncAsync(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal UrlEnc As String)
            Me.SqlExcuteUrlEncAsync(cUserKey, Work, Table, CODE2, UrlEnc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlExcuteUrlEncAsync(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal UrlEnc As String, ByVal userState As Object)
            If (Me.SqlExcuteUrlEncOperationCompleted Is Nothing) Then
                Me.SqlExcuteUrlEncOperationCompleted = AddressOf Me.OnSqlExcuteUrlEncOperationCompleted
            End If
            ' Repeats the argument order of the blocking SqlExcuteUrlEnc; the two lists must be
            ' changed together.
            Me.InvokeAsync("SqlExcuteUrlEnc", New Object() {cUserKey, Work, Table, CODE2, UrlEnc}, Me.SqlExcuteUrlEncOperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlExcuteUrlEncOperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlExcuteUrlEncCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlExcuteUrlEncCompleted(Me, New SqlExcuteUrlEncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlExcute", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlExcute(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal Sql64 As String) As String
            ' Same five-argument shape as SqlExcuteUrlEnc, except that the last value is Sql64 and
            ' the call goes to the SqlExcute operation.
            Dim results() As Object = Me.Invoke("SqlExcute", New Object() {cUserKey, Work, Table, CODE2, Sql64})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlExcuteAsync(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal Sql64 As String)
            Me.SqlExcuteAsync(cUserKey, Work, Table, CODE2, Sql64, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlExcuteAsync(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal Sql64 As String, ByVal userState As Object)
            If (Me.SqlExcuteOperationCompleted Is Nothing) Then
                Me.SqlExcuteOperationCompleted = AddressOf Me.OnSqlExcuteOperationCompleted
            End If
            ' The Sql64 string is placed last, matching the blocking call above.
            Me.InvokeAsync("SqlExcute", New Object() {cUserKey, Work, Table, CODE2, Sql64}, Me.SqlExcuteOperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlExcuteOperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlExcuteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlExcuteCompleted(Me, New SqlExcuteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SqlExcute2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SqlExcute2(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal Sql64 As String, ByVal Work2 As String, ByVal Table2 As String, ByVal CODE2_2 As String, ByVal Sql64_2 As String) As String
            ' After cUserKey, sends two groups of four in one request: Work, Table, CODE2, Sql64,
            ' then Work2, Table2, CODE2_2, Sql64_2, for nine values in all. Both groups travel in
            ' one SOAP message and one String reply covers both.
            Dim results() As Object = Me.Invoke("SqlExcute2", New Object() {cUserKey, Work, Table, CODE2, Sql64, Work2, Table2, CODE2_2, Sql64_2})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SqlExcute2Async(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal Sql64 As String, ByVal Work2 As String, ByVal Table2 As String, ByVal CODE2_2 As String, ByVal Sql64_2 As String)
            ' Nothing is the tenth value, the user state, so the nine service arguments pass
            ' through in order.
            Me.SqlExcute2Async(cUserKey, Work, Table, CODE2, Sql64, Work2, Table2, CODE2_2, Sql64_2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SqlExcute2Async(ByVal cUserKey As String, ByVal Work As String, ByVal Table As String, ByVal CODE2 As String, ByVal Sql64 As String, ByVal Work2 As String, ByVal Table2 As String, ByVal CODE2_2 As String, ByVal Sql64_2 As String, ByVal userState As Object)
            If (Me.SqlExcute2OperationCompleted Is Nothing) Then
                Me.SqlExcute2OperationCompleted = AddressOf Me.OnSqlExcute2OperationCompleted
            End If
            ' The nine-element array must keep the same order as the blocking SqlExcute2; shifting
            ' one value would move every later argument into the wrong parameter.
            Me.InvokeAsync("SqlExcute2", New Object() {cUserKey, Work, Table, CODE2, Sql64, Work2, Table2, CODE2_2, Sql64_2}, Me.SqlExcute2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSqlExcute2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SqlExcute2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SqlExcute2Completed(Me, New SqlExcute2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/StatusOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatusOrder(ByVal cUserKey As String, ByVal OrderNo As String) As String
            ' Two arguments, cUserKey and OrderNo; the order number is sent as a String, so any
            ' formatting of it is up to the caller.
            Dim results() As Object = Me.Invoke("StatusOrder", New Object() {cUserKey, OrderNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StatusOrderAsync(ByVal cUserKey As String, ByVal OrderNo As String)
            Me.StatusOrderAsync(cUserKey, OrderNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StatusOrderAsync(ByVal cUserKey As String, ByVal OrderNo As String, ByVal userState As Object)
            If (Me.StatusOrderOperationCompleted Is Nothing) Then
                Me.StatusOrderOperationCompleted = AddressOf Me.OnStatusOrderOperationCompleted
            End If
            ' Starts the status query; several queries may be pending at once, and a distinct
            ' userState per call is what lets StatusOrderCompleted handlers tell their answers
            ' apart.
            Me.InvokeAsync("StatusOrder", New Object() {cUserKey, OrderNo}, Me.StatusOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnStatusOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.StatusOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StatusOrderCompleted(Me, New StatusOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/NewOrder_Insert_Gurae_UrlEnc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewOrder_Insert_Gurae_UrlEnc(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String, ByVal UrlEnc As String) As String
            ' Five arguments: the same cUserKey, info, items and ibgum that NewOrder sends, plus
            ' UrlEnc as a fifth string, all in one SOAP request.
            Dim results() As Object = Me.Invoke("NewOrder_Insert_Gurae_UrlEnc", New Object() {cUserKey, info, items, ibgum, UrlEnc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NewOrder_Insert_Gurae_UrlEncAsync(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String, ByVal UrlEnc As String)
            Me.NewOrder_Insert_Gurae_UrlEncAsync(cUserKey, info, items, ibgum, UrlEnc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewOrder_Insert_Gurae_UrlEncAsync(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String, ByVal UrlEnc As String, ByVal userState As Object)
            If (Me.NewOrder_Insert_Gurae_UrlEncOperationCompleted Is Nothing) Then
                Me.NewOrder_Insert_Gurae_UrlEncOperationCompleted = AddressOf Me.OnNewOrder_Insert_Gurae_UrlEncOperationCompleted
            End If
            ' Argument order matches the blocking NewOrder_Insert_Gurae_UrlEnc; the result string
            ' arrives in NewOrder_Insert_Gurae_UrlEncCompleted.
            Me.InvokeAsync("NewOrder_Insert_Gurae_UrlEnc", New Object() {cUserKey, info, items, ibgum, UrlEnc}, Me.NewOrder_Insert_Gurae_UrlEncOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewOrder_Insert_Gurae_UrlEncOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewOrder_Insert_Gurae_UrlEncCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewOrder_Insert_Gurae_UrlEncCompleted(Me, New NewOrder_Insert_Gurae_UrlEncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/NewOrder_Insert_Gurae", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewOrder_Insert_Gurae(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String, ByVal Sql64_insert_Gurae As String) As String
            ' Same leading four values as NewOrder, with Sql64_insert_Gurae as the fifth.
            Dim results() As Object = Me.Invoke("NewOrder_Insert_Gurae", New Object() {cUserKey, info, items, ibgum, Sql64_insert_Gurae})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NewOrder_Insert_GuraeAsync(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String, ByVal Sql64_insert_Gurae As String)
            Me.NewOrder_Insert_GuraeAsync(cUserKey, info, items, ibgum, Sql64_insert_Gurae, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewOrder_Insert_GuraeAsync(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String, ByVal Sql64_insert_Gurae As String, ByVal userState As Object)
            If (Me.NewOrder_Insert_GuraeOperationCompleted Is Nothing) Then
                Me.NewOrder_Insert_GuraeOperationCompleted = AddressOf Me.OnNewOrder_Insert_GuraeOperationCompleted
            End If
            ' Shares nothing with the UrlEnc variant above except the argument shape; each has its
            ' own delegate and event.
            Me.InvokeAsync("NewOrder_Insert_Gurae", New Object() {cUserKey, info, items, ibgum, Sql64_insert_Gurae}, Me.NewOrder_Insert_GuraeOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewOrder_Insert_GuraeOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewOrder_Insert_GuraeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewOrder_Insert_GuraeCompleted(Me, New NewOrder_Insert_GuraeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/NewOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewOrder(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String) As String
            ' Four arguments, cUserKey, info, items and ibgum; the reply string from element 0 is
            ' returned unchanged.
            Dim results() As Object = Me.Invoke("NewOrder", New Object() {cUserKey, info, items, ibgum})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NewOrderAsync(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String)
            Me.NewOrderAsync(cUserKey, info, items, ibgum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewOrderAsync(ByVal cUserKey As String, ByVal info As String, ByVal items As String, ByVal ibgum As String, ByVal userState As Object)
            If (Me.NewOrderOperationCompleted Is Nothing) Then
                Me.NewOrderOperationCompleted = AddressOf Me.OnNewOrderOperationCompleted
            End If
            ' Returns before the order is placed on the server; the reply string comes back only
            ' through NewOrderCompleted.
            Me.InvokeAsync("NewOrder", New Object() {cUserKey, info, items, ibgum}, Me.NewOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewOrderOperationCompleted(ByVal arg As Object)
            ' Like every completion handler here, it casts arg directly and so relies on the base
            ' class passing InvokeCompletedEventArgs.
            If (Not (Me.NewOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewOrderCompleted(Me, New NewOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base looks up the pending call started with this same userState and cancels it.
            ' Every overload that passes no state uses Nothing, so such calls share one state
            ' value.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is the name localhost, compared without regard
        ''' to case, and its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False before the Uri
            ' constructor runs.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw
            ' UriFormatException, which then propagates out of the constructor or the Url setter
            ' that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
