Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen86_1448_WS_EOrder
    
    ''' <summary>
    ''' This namespace repeats most delegate names of peltefen1446_84_WS_EOrder as separate types; it
    ''' adds CardSelect, CardWork and ItemSubSearch, and it stops at WebPrint with no arr, dt,
    ''' imgDataTest or request_ASP types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ArrayNullTestCompletedEventHandler(ByVal sender As Object, ByVal e As ArrayNullTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ArrayTestCompletedEventHandler(ByVal sender As Object, ByVal e As ArrayTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub BowlingCompletedEventHandler(ByVal sender As Object, ByVal e As BowlingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub BowlingJumsuCompletedEventHandler(ByVal sender As Object, ByVal e As BowlingJumsuCompletedEventArgs)
    
    ''' <summary>
    ''' CardSelectCompletedEventHandler and CardWorkCompletedEventHandler exist only in this
    ''' namespace among those shown.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub CardSelectCompletedEventHandler(ByVal sender As Object, ByVal e As CardSelectCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub CardWorkCompletedEventHandler(ByVal sender As Object, ByVal e As CardWorkCompletedEventArgs)
    
    ''' <summary>
    ''' This Error로그테스트CompletedEventHandler differs from the one in peltefen1446_84_WS_EOrder only
    ''' by namespace, and the Hangul part of its name has to match exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Error로그테스트CompletedEventHandler(ByVal sender As Object, ByVal e As Error로그테스트CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeAddCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeAddCompletedEventArgs)
    
    ''' <summary>
    ''' GuraeSQLCompletedEventHandler takes GuraeSQLCompletedEventArgs from this namespace, not the
    ''' like-named class of peltefen1446_84_WS_EOrder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeSQLCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeSQLCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeSearchCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeSearchCompletedEventArgs)
    
    ''' <summary>
    ''' HelloWorldCompletedEventHandler is declared in four of the namespaces shown, and this copy
    ''' is bound to the args class of this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemAddCompletedEventHandler(ByVal sender As Object, ByVal e As ItemAddCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchPriceBarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchPriceBarcodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchPriceCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchPriceCompletedEventArgs)
    
    ''' <summary>
    ''' ItemSubSearchCompletedEventHandler has no counterpart in peltefen1446_84_WS_EOrder, so
    ''' handler code written against that namespace finds no matching type for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSubSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSubSearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub LoadTargetItemDistrictCompletedEventHandler(ByVal sender As Object, ByVal e As LoadTargetItemDistrictCompletedEventArgs)
    
    ''' <summary>
    ''' LoginStrCompletedEventHandler here is a separate type from the LoginStr delegates of
    ''' WebOrder and peltefen1446_84_WS_EOrder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub LoginStrCompletedEventHandler(ByVal sender As Object, ByVal e As LoginStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitLANCompletedEventHandler(ByVal sender As Object, ByVal e As PermitLANCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitPaperCompletedEventHandler(ByVal sender As Object, ByVal e As PermitPaperCompletedEventArgs)
    
    ''' <summary>
    ''' PermitVIPCompletedEventHandler appears in three namespaces, and a handler declared with this
    ''' namespace's args type fits only this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitVIPCompletedEventHandler(ByVal sender As Object, ByVal e As PermitVIPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaCompletedEventHandler(ByVal sender As Object, ByVal e As QnaCompletedEventArgs)
    
    ''' <summary>
    ''' QnaSearchCompletedEventHandler binds its e to this namespace's QnaSearchCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaSearchCompletedEventHandler(ByVal sender As Object, ByVal e As QnaSearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaSubCompletedEventHandler(ByVal sender As Object, ByVal e As QnaSubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SerializeImageCompletedEventHandler(ByVal sender As Object, ByVal e As SerializeImageCompletedEventArgs)
    
    ''' <summary>
    ''' SqlNonQueryCompletedEventHandler and its HOST and HOST64 forms below are three unrelated
    ''' delegate types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryCompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryHOST64CompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryHOST64CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryHOSTCompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryHOSTCompletedEventArgs)
    
    ''' <summary>
    ''' This is the fourth separate UserKeyConStrCompletedEventHandler among the namespaces shown.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStrCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStr_With_LogCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStr_With_LogCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub VIPCompletedEventHandler(ByVal sender As Object, ByVal e As VIPCompletedEventArgs)
    
    ''' <summary>
    ''' WebPrintCompletedEventHandler closes this namespace, and like-named types exist in
    ''' peltefen1443_80_WS_EOrder and peltefen1446_84_WS_EOrder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub WebPrintCompletedEventHandler(ByVal sender As Object, ByVal e As WebPrintCompletedEventArgs)
    
End Namespace
