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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values handed back by the finished call; only slot 0 is read here, as a
        ''' String. The constructor stores the same array object it is given, so anything else
        ''' holding that array shares it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build one. The caller supplies the result
        ''' slots, any error raised by the call, whether it was cancelled, and the state object it
        ''' passed when it started the call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and user state and exposes them as
            ' Error, Cancelled and UserState. VB requires this base call to be the first statement
            ' of the constructor.
            MyBase.New(exception, cancelled, userState)
            ' Nothing checks the array here, so a Nothing or too-short array only shows up later,
            ' when Result indexes it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the slot is touched: a TargetInvocationException wrapping Error if
                ' the call failed, or InvalidOperationException if it was cancelled. Because of
                ' this order, a failure is reported as itself and not as an index or cast error
                ' from a missing value.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType from Object to String uses VB's runtime
                ' conversion. Nothing stays Nothing, a String passes through unchanged, and a
                ' number such as 42 comes back as "42". A Nothing array throws
                ' NullReferenceException here and an empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtWeatherCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries a String array for this call; no other slot is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same parameter order as every wrapper in this file: result slots, error, cancel flag,
        ''' user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing the error and cancel flag up is what lets the getter refuse to hand out data
            ' from a failed call.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' The check sits in the getter and nothing is cached, so every read of Result
                ' after a failure throws again, not just the first read.
                Me.RaiseExceptionIfNecessary
                ' Casting to String() converts the reference only. Nothing gives Nothing, and a
                ' String array comes back as the same object, so element changes made by one
                ' reader are seen by the next. Any other type throws InvalidCastException.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtASPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a DataTable; the wrapper exposes nothing else.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built with the outcome of one call; the result slots are not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Cancellation is checked here too, so a cancelled call raises
                ' InvalidOperationException and does not return whatever slot 0 holds.
                Me.RaiseExceptionIfNecessary
                ' Every read returns the same DataTable object, so rows one handler adds or
                ' deletes are visible to the next. If slot 0 is Nothing, Result is Nothing, and
                ' touching Rows on it throws NullReferenceException.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GuraeAddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as String; any further slots in the array are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the four values the base class and this wrapper need; nothing is validated on
        ''' entry.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Must come before the index: if the call failed, slot 0 has no meaning, and the
                ' check turns that case into the call's own exception.
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot gives a Nothing string, not an empty one. Callers comparing with
                ' "" see a difference unless they use String.IsNullOrEmpty.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ItemAddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One slot is used, index 0, converted to String on each read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend visibility keeps construction inside this assembly; outside code only reads the
        ''' results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The debugger steps over this getter because the class is marked
                ' DebuggerStepThrough, so an exception thrown here appears at the line that read
                ' Result.
                Me.RaiseExceptionIfNecessary
                ' The conversion runs on every read, so reading Result twice converts slot 0 twice
                ' and yields equal strings.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class request_ASPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries this call's text result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor receives the error and cancel flag before the array is stored.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A call that ended with an error never yields a value from this property; the
                ' wrapped exception is thrown instead.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as String; slot 0 must exist, so a zero-length array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class WebPrintCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-slot layout: index 0 only, read as String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor contract as the others: results, error, cancelled, user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checked on every read, because Result can be read long after the event was
                ' raised.
                Me.RaiseExceptionIfNecessary
                ' Non-string values in slot 0 are turned into text by VB's conversion rules, not
                ' rejected.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ArrayTestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is expected to hold a String array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The results array is stored by reference after the base constructor has run.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Rethrows any failure before the array cast, so a cast error never hides the real
                ' cause.
                Me.RaiseExceptionIfNecessary
                ' An empty String array is returned as an empty array with Length 0. A Nothing
                ' slot gives Nothing, so check for Nothing before reading Length.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ArrayNullTestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Like ArrayTest's wrapper, slot 0 is read as String().
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four arguments, stored the same way.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' The cancelled and failed cases throw here, whatever slot 0 holds.
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot passes the cast and comes back as Nothing. A String() passes
                ' through as the same array object.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtTestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No defensive copy is made of the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Guards the DataTable read against a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' A DataTable with zero rows is returned as is; only the value Nothing yields
                ' Nothing.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtBIARRCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a String array for this call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only from inside the assembly, with the same four values as the other wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' The error from the call reaches the caller wrapped in TargetInvocationException;
                ' its InnerException holds the original error.
                Me.RaiseExceptionIfNecessary
                ' Example: if slot 0 holds an array of three strings, Result.Length is 3 and
                ' Result(2) is the last string; a read of Result(3) throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtMagamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One DataTable in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the call outcome for later reads by the completion handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Failure or cancellation takes priority over any data in slot 0.
                Me.RaiseExceptionIfNecessary
                ' Casting to DataTable does not convert. Any value that is neither a DataTable nor
                ' Nothing throws InvalidCastException.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtInfoBonJiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The user state passed here is the same object the caller handed in when it started the
        ''' call, so a handler can use it to tell overlapping calls apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Checks the base class's Error and Cancelled before touching the array.
                Me.RaiseExceptionIfNecessary
                ' Returns the shared DataTable, not a copy.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtIngumInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single DataTable slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor layout as the rest of the file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Reading Result is the point where a failed call surfaces as an exception;
                ' reading Error or Cancelled does not throw.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is cast as a reference; Nothing comes back unchanged.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtJunpoMainCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing is checked at construction; all checks happen in the getter.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' A handler can test Error and Cancelled first and skip Result, avoiding the throw
                ' this line would raise.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataTable held in slot 0.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LoadTargetItemDistrictCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots are used: 0 as the Boolean Result and 1 as the text exposed by errMessage.
        ''' Both come from the same call, so they should be read from the same instance.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The same array feeds both properties, so it needs at least two elements for both to be
        ''' readable.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The error and cancel flag stored here guard both getters.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Both getters run this same check, so after a failed call each of them throws.
                Me.RaiseExceptionIfNecessary
                ' Runtime conversion to Boolean: Nothing in slot 0 gives False, a Boolean passes
                ' through, and text such as "True" also converts. Any other text throws
                ' InvalidCastException. A False here can therefore mean either a real False or no
                ' value at all.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property errMessage() As String
            Get
                ' Repeated because a caller may read errMessage without ever reading Result.
                Me.RaiseExceptionIfNecessary
                ' Index 1 must exist. With the array {True, Nothing}, Result is True and
                ' errMessage is Nothing.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class imgDataTestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries a Byte array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the outcome of one call for the completion handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Throws before any bytes are handed out, so a partial or missing array from a
                ' failed call is never returned.
                Me.RaiseExceptionIfNecessary
                ' The same array object comes back on every read, so a handler that writes into it
                ' changes what later readers get. For example, a 1,024-element array gives
                ' Result.Length = 1024, and a Nothing slot gives Nothing.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VIPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-argument constructor as the other wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Guards the read as in every wrapper here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataTable from slot 0 without copying it.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SerializeImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array reference is kept as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A cancelled call throws InvalidOperationException here, not a null string.
                Me.RaiseExceptionIfNecessary
                ' Whatever text slot 0 holds is returned exactly as stored; no decoding happens
                ' here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class QnaSubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds this call's DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built with the results, error, cancel flag and user state of one finished call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Ensures that a caller never receives data from a call that failed.
                Me.RaiseExceptionIfNecessary
                ' A DataTable or Nothing; any other type throws InvalidCastException.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class QnaSearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One slot, read as a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same contract as the neighbouring wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Runs on every read, so the exception repeats on each access after a failure.
                Me.RaiseExceptionIfNecessary
                ' The same DataTable instance is shared by all readers.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class QnaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results array after the base constructor has taken the error and cancel flag.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Checked before indexing the array.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as a DataTable, or Nothing if the slot is empty.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GuraeSQLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the same four values as the other wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed call surfaces here as TargetInvocationException, with the original
                ' error as InnerException.
                Me.RaiseExceptionIfNecessary
                ' VB's runtime conversion turns a non-string slot into text instead of failing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GuraeSearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The results array is shared by reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Cancellation or failure throws before the cast.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as a DataTable.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CardWorkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One text slot at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor shape as every wrapper here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The check is needed because the event is raised for failed calls too, not only
                ' successful ones.
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot returns Nothing; the conversion never substitutes an empty
                ' string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CardSelectCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outcome.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Throws if Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                ' The DataTable is returned as stored in the array.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ItemSearchPriceBarcodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One DataTable slot at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-argument contract.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Checked on each read, not once at construction.
                Me.RaiseExceptionIfNecessary
                ' A DataTable with no rows is a valid result and is returned as is.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ItemSubSearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor does no validation; problems with the array appear on the first read of
        ''' Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Failure takes precedence over data.
                Me.RaiseExceptionIfNecessary
                ' Returns the shared DataTable from slot 0.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ItemSearchPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same layout as the other search wrappers in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Guards the read against a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' A reference cast to DataTable; Nothing passes through.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ItemSearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One DataTable in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference after the base constructor has run.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Rethrows before indexing, as in every wrapper here.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as a DataTable.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Error로그테스트CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as String; the class name is used as it stands.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor contract as the other wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A cancelled call throws InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Text in slot 0 is returned exactly as stored; a Nothing slot gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtLogin150327CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built from one call's outcome.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Any error is rethrown before the data is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataTable from slot 0, shared rather than copied.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtLoginOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One DataTable slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four arguments, stored the same way.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Checks Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 gives Nothing; a row count check needs a Nothing check first.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LoginStrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The Friend constructor keeps creation inside this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed call throws here rather than returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to String with VB's runtime rules.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UserKeyConStr_With_LogCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Four slots are read: 0 for Result, 1 for cWEBID, 2 for c아이디 and 3 for c패스워드, all
        ''' converted to String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' One array carries all four values, so each property depends on it having enough
        ''' elements.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The error and cancel flag set here guard all four getters.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Every one of the four getters repeats this check, so reading any of them after a
                ' failed or cancelled call throws.
                Me.RaiseExceptionIfNecessary
                ' Index 0 only needs a one-element array; the later properties need more.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property cWEBID() As String
            Get
                ' A handler reading only cWEBID still gets the failure check.
                Me.RaiseExceptionIfNecessary
                ' Needs at least two elements; with a one-element array this throws
                ' IndexOutOfRangeException even though Result reads fine.
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property c아이디() As String
            Get
                ' Same guard before the third slot.
                Me.RaiseExceptionIfNecessary
                ' Example: the array {"a","b","c","d"} gives Result "a", cWEBID "b", c아이디 "c" and
                ' c패스워드 "d".
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property c패스워드() As String
            Get
                ' Checked again, since the properties can be read in any order.
                Me.RaiseExceptionIfNecessary
                ' Index 3 is the highest used, so the array must hold four elements for every
                ' property to be readable.
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UserKeyConStrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same four-slot layout as UserKeyConStr_With_Log: index 0 to 3 map to Result, cWEBID,
        ''' c아이디 and c패스워드.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is stored as given; its length is not checked here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call before slot 0 is read.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 converted to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property cWEBID() As String
            Get
                ' The guard is repeated per property because nothing records that an earlier
                ' property already passed it.
                Me.RaiseExceptionIfNecessary
                ' Slot 1; a shorter array throws IndexOutOfRangeException here.
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property c아이디() As String
            Get
                ' Same check as the other getters.
                Me.RaiseExceptionIfNecessary
                ' Slot 2, converted to String; Nothing stays Nothing.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property c패스워드() As String
            Get
                ' Guarded like the rest.
                Me.RaiseExceptionIfNecessary
                ' Slot 3, the last one read by this class.
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class arrUserKeyConStrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 is read, as String, even though the class name starts with arr.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor contract as the other wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows any failure before the read.
                Me.RaiseExceptionIfNecessary
                ' Any further elements in the array are ignored.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtNullCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the outcome of one call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Failure or cancellation throws before the slot is read.
                Me.RaiseExceptionIfNecessary
                ' If slot 0 holds Nothing, Result is Nothing.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtGuraeTestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One DataTable slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four arguments as elsewhere.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Guarded read, as in every wrapper.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataTable from slot 0.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtSqlHostBase64CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is kept by reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' A cancelled call throws InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' The DataTable is returned as received; this getter does no decoding or
                ' conversion of its contents.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtSqlHostCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One DataTable in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor layout as the other wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Checks Error and Cancelled before the read.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 cast to DataTable.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dtSqlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only from inside the assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Any error from the call is rethrown before the data is read.
                Me.RaiseExceptionIfNecessary
                ' A DataTable or Nothing; any other type throws InvalidCastException.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SqlNonQueryHOST64CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries this call's text result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same contract as the other single-slot wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure or cancellation throws before the read.
                Me.RaiseExceptionIfNecessary
                ' Text is returned as stored; a number in the slot would be converted to its text
                ' form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PermitLANCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results array along with the base-class state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed call throws TargetInvocationException instead of returning an answer.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as text; Nothing stays Nothing, so a missing answer differs from
                ' an empty one.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PermitPaperCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One text slot at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-argument constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checked on every read.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PermitVIPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is read as String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor contract as PermitLAN's and PermitPaper's wrappers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Cancellation or error throws here before any answer is returned.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as String; an empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
