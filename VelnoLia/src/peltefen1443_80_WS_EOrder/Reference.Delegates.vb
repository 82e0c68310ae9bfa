Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen1443_80_WS_EOrder
    
    ''' <summary>
    ''' The GeneratedCodeAttribute spelled here and the shorter GeneratedCode on the declarations
    ''' below name the same attribute, because Visual Basic lets the Attribute suffix be left off;
    ''' either form tags the delegate as produced by the System.Web.Services tooling.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitVIPCompletedEventHandler(ByVal sender As Object, ByVal e As PermitVIPCompletedEventArgs)
    
    ''' <summary>
    ''' Each handler type here is a Sub, so a handler returns nothing; whatever it needs from the
    ''' finished call, whether a result or a failure, has to be read from e, which here is a
    ''' QnaCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaCompletedEventHandler(ByVal sender As Object, ByVal e As QnaCompletedEventArgs)
    
    ''' <summary>
    ''' QnaSearchCompletedEventArgs is written without a namespace, so it resolves inside
    ''' VelnoLia.peltefen1443_80_WS_EOrder first; a class of the same name in another namespace is a
    ''' different type and cannot be passed as e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaSearchCompletedEventHandler(ByVal sender As Object, ByVal e As QnaSearchCompletedEventArgs)
    
    ''' <summary>
    ''' sender is typed Object, so a handler that needs the object that raised the event has to cast
    ''' it, and nothing in this declaration fixes what that object is.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaSubCompletedEventHandler(ByVal sender As Object, ByVal e As QnaSubCompletedEventArgs)
    
    ''' <summary>
    ''' As a delegate type, this one is multicast: several handlers can be attached, they run in the
    ''' order they were added, and an exception thrown by one stops the ones after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SerializeImageCompletedEventHandler(ByVal sender As Object, ByVal e As SerializeImageCompletedEventArgs)
    
    ''' <summary>
    ''' SqlNonQueryCompletedEventHandler and the two HOST forms below are three separate delegate
    ''' types, each tied to its own args class, so a handler written for one will not attach to
    ''' another unless its e parameter changes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryCompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryCompletedEventArgs)
    
    ''' <summary>
    ''' The 64 suffix is part of the name, so this type and SqlNonQueryHOSTCompletedEventHandler are
    ''' distinct and cannot stand in for each other in AddHandler or AddressOf.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryHOST64CompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryHOST64CompletedEventArgs)
    
    ''' <summary>
    ''' e is passed ByVal, so a handler that assigns a new object to e changes only its own copy of
    ''' the reference, while changes made to the object itself are seen by any handler that runs
    ''' later.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryHOSTCompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryHOSTCompletedEventArgs)
    
    ''' <summary>
    ''' The WebOrder namespace further down declares its own UserKeyConStrCompletedEventHandler, so
    ''' code that imports both namespaces has to qualify this name or the reference is ambiguous.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStrCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStrCompletedEventArgs)
    
    ''' <summary>
    ''' The underscores belong to the identifier; this type pairs only with
    ''' UserKeyConStr_With_LogCompletedEventArgs and not with the args class of UserKeyConStr above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStr_With_LogCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStr_With_LogCompletedEventArgs)
    
    ''' <summary>
    ''' VIPCompletedEventArgs has to exist in this same namespace for this declaration to compile,
    ''' so renaming that class also means renaming it here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub VIPCompletedEventHandler(ByVal sender As Object, ByVal e As VIPCompletedEventArgs)
    
    ''' <summary>
    ''' Visual Basic relaxed delegate conversion lets a method with no parameters at all be attached
    ''' through this type, as well as one that takes sender and e in this order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub WebPrintCompletedEventHandler(ByVal sender As Object, ByVal e As WebPrintCompletedEventArgs)
    
    ''' <summary>
    ''' Visual Basic names ignore case, so arrUserKeyConStrCompletedEventHandler and
    ''' ArrUserKeyConStrCompletedEventHandler are the same type, and this namespace cannot hold both
    ''' spellings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub arrUserKeyConStrCompletedEventHandler(ByVal sender As Object, ByVal e As arrUserKeyConStrCompletedEventArgs)
    
    ''' <summary>
    ''' From here through request_ASP every delegate has the same two-parameter shape as those
    ''' above; only the args class named for e tells them apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtASPCompletedEventHandler(ByVal sender As Object, ByVal e As dtASPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtBIARRCompletedEventHandler(ByVal sender As Object, ByVal e As dtBIARRCompletedEventArgs)
    
    ''' <summary>
    ''' dtGuraeTestCompletedEventHandler is declared again in the WebOrder namespace of this file
    ''' and in peltefen1446_84_WS_EOrder, and each declaration is a separate type bound to its own
    ''' args class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtGuraeTestCompletedEventHandler(ByVal sender As Object, ByVal e As dtGuraeTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtInfoBonJiCompletedEventHandler(ByVal sender As Object, ByVal e As dtInfoBonJiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtIngumInfoCompletedEventHandler(ByVal sender As Object, ByVal e As dtIngumInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtJunpoMainCompletedEventHandler(ByVal sender As Object, ByVal e As dtJunpoMainCompletedEventArgs)
    
    ''' <summary>
    ''' The digits in dtLogin150327 are part of the identifier and have to be written exactly as
    ''' they stand wherever the type is referenced.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtLogin150327CompletedEventHandler(ByVal sender As Object, ByVal e As dtLogin150327CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtLoginOrderCompletedEventHandler(ByVal sender As Object, ByVal e As dtLoginOrderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtMagamCompletedEventHandler(ByVal sender As Object, ByVal e As dtMagamCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtNullCompletedEventHandler(ByVal sender As Object, ByVal e As dtNullCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlCompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlCompletedEventArgs)
    
    ''' <summary>
    ''' dtSqlHostBase64CompletedEventHandler and dtSqlHostCompletedEventHandler on the next
    ''' declaration differ only by suffix, yet they are separate types with separate args classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlHostBase64CompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlHostBase64CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlHostCompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlHostCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtTestCompletedEventHandler(ByVal sender As Object, ByVal e As dtTestCompletedEventArgs)
    
    ''' <summary>
    ''' dtWeatherCompletedEventHandler has no counterpart in peltefen1446_84_WS_EOrder, so handler
    ''' code moved to that namespace finds no matching type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtWeatherCompletedEventHandler(ByVal sender As Object, ByVal e As dtWeatherCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub imgDataTestCompletedEventHandler(ByVal sender As Object, ByVal e As imgDataTestCompletedEventArgs)
    
    ''' <summary>
    ''' Because this type sits in VelnoLia.peltefen1443_80_WS_EOrder, code in another namespace
    ''' reaches it only through an Imports of that namespace or by its qualified name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub request_ASPCompletedEventHandler(ByVal sender As Object, ByVal e As request_ASPCompletedEventArgs)
    
End Namespace

Namespace peltefen1444_81_Etax3
    
    ''' <summary>
    ''' The Etax3 namespace opened here shares no delegate names with the other two namespaces in
    ''' this file, so importing it next to them causes no ambiguity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Hello_WebEtax3CompletedEventHandler(ByVal sender As Object, ByVal e As Hello_WebEtax3CompletedEventArgs)
    
    ''' <summary>
    ''' HomeExcute_cmd2CompletedEventHandler and HomeExcute_cmdCompletedEventHandler below are
    ''' distinct types; the trailing 2 is part of the name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub HomeExcute_cmd2CompletedEventHandler(ByVal sender As Object, ByVal e As HomeExcute_cmd2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub HomeExcute_cmdCompletedEventHandler(ByVal sender As Object, ByVal e As HomeExcute_cmdCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub HostReadyCompletedEventHandler(ByVal sender As Object, ByVal e As HostReadyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub NoneQryHome64CompletedEventHandler(ByVal sender As Object, ByVal e As NoneQryHome64CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QryETaxCompletedEventHandler(ByVal sender As Object, ByVal e As QryETaxCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QryHomeCompletedEventHandler(ByVal sender As Object, ByVal e As QryHomeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QryHostConnDebugCompletedEventHandler(ByVal sender As Object, ByVal e As QryHostConnDebugCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Test_ArrayCompletedEventHandler(ByVal sender As Object, ByVal e As Test_ArrayCompletedEventArgs)
    
    ''' <summary>
    ''' Test_String64 and Test_String each get their own handler and args type, so a handler for one
    ''' cannot serve the other without a different e parameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Test_String64CompletedEventHandler(ByVal sender As Object, ByVal e As Test_String64CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Test_StringCompletedEventHandler(ByVal sender As Object, ByVal e As Test_StringCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Test_TABLECompletedEventHandler(ByVal sender As Object, ByVal e As Test_TABLECompletedEventArgs)
    
    ''' <summary>
    ''' Case is ignored in Visual Basic names, so a reference written as
    ''' GetDateCompletedEventHandler still binds to this getdateCompletedEventHandler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub getdateCompletedEventHandler(ByVal sender As Object, ByVal e As getdateCompletedEventArgs)
    
End Namespace

Namespace peltefen1444_81_WebOrder
    
    ''' <summary>
    ''' WebOrder, the last namespace in this file, reuses the names HelloWorld, LoginStr,
    ''' UserKeyConStr and dtGuraeTest from elsewhere, but each declaration here is a new type tied
    ''' only to the args classes of this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub CloseOrderEditCompletedEventHandler(ByVal sender As Object, ByVal e As CloseOrderEditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub LoginStrCompletedEventHandler(ByVal sender As Object, ByVal e As LoginStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub OpenOrderNoCompletedEventHandler(ByVal sender As Object, ByVal e As OpenOrderNoCompletedEventArgs)
    
    ''' <summary>
    ''' OrderPrice8CompletedEventHandler and OrderPriceCompletedEventHandler below are separate
    ''' types with separate args classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub OrderPrice8CompletedEventHandler(ByVal sender As Object, ByVal e As OrderPrice8CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub OrderPriceCompletedEventHandler(ByVal sender As Object, ByVal e As OrderPriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub RenewPassWordCompletedEventHandler(ByVal sender As Object, ByVal e As RenewPassWordCompletedEventArgs)
    
    ''' <summary>
    ''' This UserKeyConStrCompletedEventHandler is not the one declared in peltefen1443_80_WS_EOrder
    ''' above, and a handler attached to one will not fit the other unless its e type matches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStrCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub arrSupplyInfoCompletedEventHandler(ByVal sender As Object, ByVal e As arrSupplyInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtGuraeCompletedEventHandler(ByVal sender As Object, ByVal e As dtGuraeCompletedEventArgs)
    
    ''' <summary>
    ''' This dtGuraeTestCompletedEventHandler differs from the one in peltefen1443_80_WS_EOrder only
    ''' by namespace, so qualify it whenever both namespaces are imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtGuraeTestCompletedEventHandler(ByVal sender As Object, ByVal e As dtGuraeTestCompletedEventArgs)
    
End Namespace
