Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen1446_84_WS_EOrder
    
    ''' <summary>
    ''' Most delegate names here also appear in peltefen1443_80_WS_EOrder and
    ''' peltefen86_1448_WS_EOrder, but each copy is its own type bound to its own namespace's args
    ''' class, so a handler whose e is declared with one namespace's args type fits only that
    ''' namespace's delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ArrayNullTestCompletedEventHandler(ByVal sender As Object, ByVal e As ArrayNullTestCompletedEventArgs)
    
    ''' <summary>
    ''' ArrayTestCompletedEventHandler and ArrayNullTestCompletedEventHandler above are separate
    ''' types with separate args classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ArrayTestCompletedEventHandler(ByVal sender As Object, ByVal e As ArrayTestCompletedEventArgs)
    
    ''' <summary>
    ''' Bowling and BowlingJumsu, on the next declaration, share only a prefix; each handler type
    ''' expects a different e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub BowlingCompletedEventHandler(ByVal sender As Object, ByVal e As BowlingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub BowlingJumsuCompletedEventHandler(ByVal sender As Object, ByVal e As BowlingJumsuCompletedEventArgs)
    
    ''' <summary>
    ''' The identifier mixes Latin letters with Hangul, which Visual Basic accepts in names; every
    ''' reference has to use the same characters, and so does the args type
    ''' Error로그테스트CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Error로그테스트CompletedEventHandler(ByVal sender As Object, ByVal e As Error로그테스트CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeAddCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeAddCompletedEventArgs)
    
    ''' <summary>
    ''' GuraeSQL, GuraeAdd and GuraeSearch share a prefix only, and each delegate names a different
    ''' args class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeSQLCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeSQLCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeSearchCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeSearchCompletedEventArgs)
    
    ''' <summary>
    ''' HelloWorldCompletedEventHandler is also declared in the WebOrder, shop and
    ''' peltefen86_1448_WS_EOrder namespaces, so importing two of those makes the bare name
    ''' ambiguous.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemAddCompletedEventHandler(ByVal sender As Object, ByVal e As ItemAddCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchCompletedEventArgs)
    
    ''' <summary>
    ''' Delegate types are sealed, so ItemSearchPriceBarcodeCompletedEventHandler cannot be a
    ''' subtype of ItemSearchPriceCompletedEventHandler; the two are unrelated despite the shared
    ''' prefix.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchPriceBarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchPriceBarcodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchPriceCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchPriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub LoadTargetItemDistrictCompletedEventHandler(ByVal sender As Object, ByVal e As LoadTargetItemDistrictCompletedEventArgs)
    
    ''' <summary>
    ''' LoginStrCompletedEventHandler is declared in WebOrder and peltefen86_1448_WS_EOrder as well,
    ''' each as a distinct type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub LoginStrCompletedEventHandler(ByVal sender As Object, ByVal e As LoginStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitLANCompletedEventHandler(ByVal sender As Object, ByVal e As PermitLANCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitPaperCompletedEventHandler(ByVal sender As Object, ByVal e As PermitPaperCompletedEventArgs)
    
    ''' <summary>
    ''' PermitVIPCompletedEventHandler also exists in peltefen1443_80_WS_EOrder; the two are separate
    ''' types even though their declarations read alike.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitVIPCompletedEventHandler(ByVal sender As Object, ByVal e As PermitVIPCompletedEventArgs)
    
    ''' <summary>
    ''' Qna, QnaSearch and QnaSub need separate handlers unless one method declares e As Object,
    ''' which relaxed delegate conversion accepts for all three because every class widens to
    ''' Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaCompletedEventHandler(ByVal sender As Object, ByVal e As QnaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaSearchCompletedEventHandler(ByVal sender As Object, ByVal e As QnaSearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaSubCompletedEventHandler(ByVal sender As Object, ByVal e As QnaSubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SerializeImageCompletedEventHandler(ByVal sender As Object, ByVal e As SerializeImageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryCompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryCompletedEventArgs)
    
    ''' <summary>
    ''' SqlNonQueryHOST64CompletedEventHandler and SqlNonQueryHOSTCompletedEventHandler below are
    ''' not interchangeable; the suffix is part of the type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryHOST64CompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryHOST64CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryHOSTCompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryHOSTCompletedEventArgs)
    
    ''' <summary>
    ''' UserKeyConStrCompletedEventHandler is declared in four of the namespaces shown, and this one
    ''' binds only to this namespace's UserKeyConStrCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStrCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStr_With_LogCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStr_With_LogCompletedEventArgs)
    
    ''' <summary>
    ''' VIPCompletedEventHandler and PermitVIPCompletedEventHandler above are unrelated types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub VIPCompletedEventHandler(ByVal sender As Object, ByVal e As VIPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub WebPrintCompletedEventHandler(ByVal sender As Object, ByVal e As WebPrintCompletedEventArgs)
    
    ''' <summary>
    ''' From here to the end of the namespace, the arr, dt, imgDataTest and request_ASP delegates
    ''' have no counterpart in peltefen86_1448_WS_EOrder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub arrUserKeyConStrCompletedEventHandler(ByVal sender As Object, ByVal e As arrUserKeyConStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtASPCompletedEventHandler(ByVal sender As Object, ByVal e As dtASPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtBIARRCompletedEventHandler(ByVal sender As Object, ByVal e As dtBIARRCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtGuraeTestCompletedEventHandler(ByVal sender As Object, ByVal e As dtGuraeTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtInfoBonJiCompletedEventHandler(ByVal sender As Object, ByVal e As dtInfoBonJiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtIngumInfoCompletedEventHandler(ByVal sender As Object, ByVal e As dtIngumInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtJunpoMainCompletedEventHandler(ByVal sender As Object, ByVal e As dtJunpoMainCompletedEventArgs)
    
    ''' <summary>
    ''' dtLogin150327 has to be spelled with its digits exactly wherever this type is referenced.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtLogin150327CompletedEventHandler(ByVal sender As Object, ByVal e As dtLogin150327CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtLoginOrderCompletedEventHandler(ByVal sender As Object, ByVal e As dtLoginOrderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtMagamCompletedEventHandler(ByVal sender As Object, ByVal e As dtMagamCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtNullCompletedEventHandler(ByVal sender As Object, ByVal e As dtNullCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlCompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlHostBase64CompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlHostBase64CompletedEventArgs)
    
    ''' <summary>
    ''' dtSqlHostCompletedEventHandler and dtSqlHostBase64CompletedEventHandler above each take
    ''' their own args class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlHostCompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlHostCompletedEventArgs)
    
    ''' <summary>
    ''' dtWeather, which follows dtTest in peltefen1443_80_WS_EOrder, is not declared in this
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtTestCompletedEventHandler(ByVal sender As Object, ByVal e As dtTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub imgDataTestCompletedEventHandler(ByVal sender As Object, ByVal e As imgDataTestCompletedEventArgs)
    
    ''' <summary>
    ''' request_ASPCompletedEventHandler closes this namespace, and its e type has to resolve within
    ''' it just as the others do.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub request_ASPCompletedEventHandler(ByVal sender As Object, ByVal e As request_ASPCompletedEventArgs)
    
End Namespace
