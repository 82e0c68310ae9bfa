' The constructors of four result holders of the peltefen1443_80_WS_EOrder proxy that the commit lacks (the other pieces are in Reference.SqlBowlingArgs.vb), in the shape wsdl.exe generates.
Option Strict Off
Option Explicit On

Namespace peltefen1443_80_WS_EOrder
    
    Partial Public Class SqlNonQueryHOSTCompletedEventArgs
        
        ''' <summary>
        ''' Friend lets only code in the same assembly build this object. The error, cancellation
        ''' flag and caller state go to the base class first, and then the results array is kept by
        ''' reference in aqdb, so later writes to that array show through.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.aqdb = results
        End Sub
    End Class
    
    Partial Public Class SqlNonQueryCompletedEventArgs
        
        ''' <summary>
        ''' The steps run in the same order, but the array goes to aqdc; a Nothing array is stored
        ''' as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.aqdc = results
        End Sub
    End Class
    
    Partial Public Class BowlingJumsuCompletedEventArgs
        
        ''' <summary>
        ''' Each of these four classes keeps its array in its own field; here it is aqdd.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.aqdd = results
        End Sub
    End Class
    
    Partial Public Class BowlingCompletedEventArgs
        
        ''' <summary>
        ''' Only the array is stored here, in aqde, so code that needs the exception or cancellation
        ''' state reads it through the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.aqde = results
        End Sub
    End Class
    
End Namespace
