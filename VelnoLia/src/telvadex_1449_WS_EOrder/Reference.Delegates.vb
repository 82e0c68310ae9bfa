' Completion delegates of the telvadex_1449_WS_EOrder proxy that the commit lacks, in the shape wsdl.exe generates.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace telvadex_1449_WS_EOrder
    
    ''' <summary>
    ''' Every delegate in this namespace is a Sub that takes the sender and a typed argument object.
    ''' The argument types are named without a namespace, so name lookup starts in
    ''' telvadex_1449_WS_EOrder, not in peltefen1443_80_WS_EOrder or peltefen86_1448_WS_EOrder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ArrayNullTestCompletedEventHandler(ByVal sender As Object, ByVal e As ArrayNullTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ArrayTestCompletedEventHandler(ByVal sender As Object, ByVal e As ArrayTestCompletedEventArgs)
    
    ''' <summary>
    ''' The Bowling, BowlingJumsu, SqlNonQuery and SqlNonQueryHOST argument classes whose
    ''' constructors sit in peltefen1443_80_WS_EOrder belong to that namespace. A handler written
    ''' against them does not fit these delegates unless the two resolve to the same type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub BowlingCompletedEventHandler(ByVal sender As Object, ByVal e As BowlingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub BowlingJumsuCompletedEventHandler(ByVal sender As Object, ByVal e As BowlingJumsuCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub CardSelectCompletedEventHandler(ByVal sender As Object, ByVal e As CardSelectCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub CardWorkCompletedEventHandler(ByVal sender As Object, ByVal e As CardWorkCompletedEventArgs)
    
    ''' <summary>
    ''' VB identifiers may contain non-ASCII letters. Every reference must spell this name exactly,
    ''' and the source file must be saved in an encoding that keeps those characters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Error로그테스트CompletedEventHandler(ByVal sender As Object, ByVal e As Error로그테스트CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeAddCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeAddCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeSQLCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeSQLCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub GuraeSearchCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeSearchCompletedEventArgs)
    
    ''' <summary>
    ''' If an event typed by one of these delegates has no handler attached, RaiseEvent does nothing
    ''' and throws nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemAddCompletedEventHandler(ByVal sender As Object, ByVal e As ItemAddCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchPriceCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchPriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSearchPriceBarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchPriceBarcodeCompletedEventArgs)
    
    ''' <summary>
    ''' The declarations follow ordinal order, with uppercase initials before lowercase ones. VB
    ''' names are case-insensitive, so a new delegate whose name differs from an existing one only
    ''' in case cannot be declared in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ItemSubSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSubSearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub LoadTargetItemDistrictCompletedEventHandler(ByVal sender As Object, ByVal e As LoadTargetItemDistrictCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub LoginStrCompletedEventHandler(ByVal sender As Object, ByVal e As LoginStrCompletedEventArgs)
    
    ''' <summary>
    ''' An attached handler holds a strong reference to its target object. A subscriber therefore
    ''' stays alive as long as the object raising the event keeps the delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitLANCompletedEventHandler(ByVal sender As Object, ByVal e As PermitLANCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitPaperCompletedEventHandler(ByVal sender As Object, ByVal e As PermitPaperCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub PermitVIPCompletedEventHandler(ByVal sender As Object, ByVal e As PermitVIPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaCompletedEventHandler(ByVal sender As Object, ByVal e As QnaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaSearchCompletedEventHandler(ByVal sender As Object, ByVal e As QnaSearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub QnaSubCompletedEventHandler(ByVal sender As Object, ByVal e As QnaSubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SerializeImageCompletedEventHandler(ByVal sender As Object, ByVal e As SerializeImageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SpeechSimpleSearchCompletedEventHandler(ByVal sender As Object, ByVal e As SpeechSimpleSearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryCompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryHOSTCompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryHOSTCompletedEventArgs)
    
    ''' <summary>
    ''' SqlNonQueryHOST64 and SqlNonQueryHOST are separate delegates with separate argument types,
    ''' so each event needs its own handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlNonQueryHOST64CompletedEventHandler(ByVal sender As Object, ByVal e As SqlNonQueryHOST64CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStrCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStrCompletedEventArgs)
    
    ''' <summary>
    ''' UserKeyConStr, UserKeyConStr_With_Log and arrUserKeyConStr are three unrelated types even
    ''' though their names overlap.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub UserKeyConStr_With_LogCompletedEventHandler(ByVal sender As Object, ByVal e As UserKeyConStr_With_LogCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub VIPCompletedEventHandler(ByVal sender As Object, ByVal e As VIPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub WebPrintCompletedEventHandler(ByVal sender As Object, ByVal e As WebPrintCompletedEventArgs)
    
    ''' <summary>
    ''' The eighteen delegates from arrUserKeyConStr down to request_ASP, with the exception of
    ''' dtLogin180402, also exist by name in peltefen86_1448_WS_EOrder. A variable typed by one of
    ''' them cannot hold an instance of the other.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtLogin150327CompletedEventHandler(ByVal sender As Object, ByVal e As dtLogin150327CompletedEventArgs)
    
    ''' <summary>
    ''' dtLogin180402 and dtLogin150327 are distinct delegates. An event of one type cannot take a
    ''' handler instance of the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtLogin180402CompletedEventHandler(ByVal sender As Object, ByVal e As dtLogin180402CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtLoginOrderCompletedEventHandler(ByVal sender As Object, ByVal e As dtLoginOrderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtMagamCompletedEventHandler(ByVal sender As Object, ByVal e As dtMagamCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtNullCompletedEventHandler(ByVal sender As Object, ByVal e As dtNullCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlCompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlHostCompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlHostCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlHostBase64CompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlHostBase64CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtTestCompletedEventHandler(ByVal sender As Object, ByVal e As dtTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtWeatherCompletedEventHandler(ByVal sender As Object, ByVal e As dtWeatherCompletedEventArgs)
    
    ''' <summary>
    ''' A Handles clause can bind a method to an event of one of these types only through a field
    ''' declared WithEvents. Otherwise AddHandler attaches it at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub imgDataTestCompletedEventHandler(ByVal sender As Object, ByVal e As imgDataTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub request_ASPCompletedEventHandler(ByVal sender As Object, ByVal e As request_ASPCompletedEventArgs)
    
    ''' <summary>
    ''' request_ASP_180402 is separate from request_ASP, and each has its own argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub request_ASP_180402CompletedEventHandler(ByVal sender As Object, ByVal e As request_ASP_180402CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub sqlSelectCompletedEventHandler(ByVal sender As Object, ByVal e As sqlSelectCompletedEventArgs)
    
    ''' <summary>
    ''' With relaxed delegate conversion, a handler that leaves out both parameters can serve any of
    ''' these delegates, but it then cannot read the results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub sqlWorkCompletedEventHandler(ByVal sender As Object, ByVal e As sqlWorkCompletedEventArgs)
    
End Namespace
