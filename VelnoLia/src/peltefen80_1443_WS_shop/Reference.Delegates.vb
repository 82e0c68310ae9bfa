Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen80_1443_WS_shop
    
    ''' <summary>
    ''' CheckServiceCompletedEventHandler opens a namespace whose delegate names, apart from
    ''' HelloWorld, appear in no other namespace shown.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub CheckServiceCompletedEventHandler(ByVal sender As Object, ByVal e As CheckServiceCompletedEventArgs)
    
    ''' <summary>
    ''' This HelloWorld handler type is separate from the HelloWorld types in the EOrder and
    ''' WebOrder namespaces, so qualify it when several of them are imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    ''' <summary>
    ''' NewOrder and its two Insert_Gurae forms below are three separate types, and a handler typed
    ''' for NewOrderCompletedEventArgs fits only this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub NewOrderCompletedEventHandler(ByVal sender As Object, ByVal e As NewOrderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub NewOrder_Insert_GuraeCompletedEventHandler(ByVal sender As Object, ByVal e As NewOrder_Insert_GuraeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub NewOrder_Insert_Gurae_UrlEncCompletedEventHandler(ByVal sender As Object, ByVal e As NewOrder_Insert_Gurae_UrlEncCompletedEventArgs)
    
    ''' <summary>
    ''' UrlEnc is part of the identifier, so SelectGuraeUrlEncCompletedEventHandler has to be
    ''' written with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SelectGuraeUrlEncCompletedEventHandler(ByVal sender As Object, ByVal e As SelectGuraeUrlEncCompletedEventArgs)
    
    ''' <summary>
    ''' SqlExcute2, SqlExcute and SqlExcuteUrlEnc each get a distinct delegate and args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlExcute2CompletedEventHandler(ByVal sender As Object, ByVal e As SqlExcute2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlExcuteCompletedEventHandler(ByVal sender As Object, ByVal e As SqlExcuteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SqlExcuteUrlEncCompletedEventHandler(ByVal sender As Object, ByVal e As SqlExcuteUrlEncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub StatusOrderCompletedEventHandler(ByVal sender As Object, ByVal e As StatusOrderCompletedEventArgs)
    
    ''' <summary>
    ''' WBAPPL, WBCANC and WBINF are distinct delegate types, each bound to its own args class, and
    ''' because case is ignored they may be referenced in any capitalisation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub WBAPPLCompletedEventHandler(ByVal sender As Object, ByVal e As WBAPPLCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub WBCANCCompletedEventHandler(ByVal sender As Object, ByVal e As WBCANCCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub WBINFCompletedEventHandler(ByVal sender As Object, ByVal e As WBINFCompletedEventArgs)
    
End Namespace
