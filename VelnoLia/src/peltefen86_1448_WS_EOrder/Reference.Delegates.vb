' Completion delegates of the peltefen86_1448_WS_EOrder proxy that the commit lacks, in the shape wsdl.exe generates.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen86_1448_WS_EOrder
    
    ''' <summary>
    ''' Each delegate here is a Sub that takes the sender and a typed argument object, so a handler
    ''' reads e without casting. Every one of these eighteen delegates has a namesake in
    ''' telvadex_1449_WS_EOrder. Those are distinct types: an instance of one cannot be assigned to
    ''' a variable of the other, although one method that matches both signatures can be wrapped by
    ''' either.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub arrUserKeyConStrCompletedEventHandler(ByVal sender As Object, ByVal e As arrUserKeyConStrCompletedEventArgs)
    
    ''' <summary>
    ''' The GeneratedCode attribute is metadata only and changes nothing at run time; code-analysis
    ''' tools use it to skip these declarations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtASPCompletedEventHandler(ByVal sender As Object, ByVal e As dtASPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtBIARRCompletedEventHandler(ByVal sender As Object, ByVal e As dtBIARRCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtGuraeTestCompletedEventHandler(ByVal sender As Object, ByVal e As dtGuraeTestCompletedEventArgs)
    
    ''' <summary>
    ''' AddHandler with AddressOf builds a new instance. RemoveHandler detaches a handler only when
    ''' given a delegate to the same method on the same target object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtInfoBonJiCompletedEventHandler(ByVal sender As Object, ByVal e As dtInfoBonJiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtIngumInfoCompletedEventHandler(ByVal sender As Object, ByVal e As dtIngumInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtJunpoMainCompletedEventHandler(ByVal sender As Object, ByVal e As dtJunpoMainCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtLogin150327CompletedEventHandler(ByVal sender As Object, ByVal e As dtLogin150327CompletedEventArgs)
    
    ''' <summary>
    ''' When several handlers are combined, they run in the order they were attached, and an
    ''' exception in one of them stops the rest from running.
    ''' </summary>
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
    
    ''' <summary>
    ''' Relaxed delegate conversion lets a handler declare e as a base type of the argument class,
    ''' or leave out both parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtSqlHostBase64CompletedEventHandler(ByVal sender As Object, ByVal e As dtSqlHostBase64CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtTestCompletedEventHandler(ByVal sender As Object, ByVal e As dtTestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub dtWeatherCompletedEventHandler(ByVal sender As Object, ByVal e As dtWeatherCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub imgDataTestCompletedEventHandler(ByVal sender As Object, ByVal e As imgDataTestCompletedEventArgs)
    
    ''' <summary>
    ''' A lambda can serve as a handler. To detach it later, keep the delegate reference, because a
    ''' second, identical lambda is a different instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub request_ASPCompletedEventHandler(ByVal sender As Object, ByVal e As request_ASPCompletedEventArgs)
    
End Namespace
