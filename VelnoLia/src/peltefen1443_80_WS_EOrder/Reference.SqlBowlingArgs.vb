Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace peltefen1443_80_WS_EOrder
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SqlNonQueryHOSTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned by the call; only element zero is read, as the command's text
        ''' result.
        ''' </summary>
        Private aqdb() As Object
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any value is read: InvalidOperationException when the call was
                ' cancelled, or a TargetInvocationException wrapping Error when it failed, so a
                ' failed call never yields a result.
                Me.RaiseExceptionIfNecessary
                ' Element zero is converted to String; an element that is Nothing comes back as
                ' Nothing.
                Return CType(Me.aqdb(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SqlNonQueryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as aqdb: element zero holds the text result.
        ''' </summary>
        Private aqdc() As Object
        
        Public ReadOnly Property Result() As String
            Get
                ' Same check as the other result holders, so reading Result after a failure throws
                ' instead of returning a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.aqdc(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class BowlingJumsuCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private aqdd() As Object
        
        ''' <summary>
        ''' The bowling total is returned as text, not as a number, so callers must parse it
        ''' themselves.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.aqdd(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class BowlingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element zero holds a DataTable rather than text.
        ''' </summary>
        Private aqde() As Object
        
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' This is a reference cast, so an element of any other type throws
                ' InvalidCastException, while Nothing passes through as Nothing.
                Return CType(Me.aqde(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
End Namespace
