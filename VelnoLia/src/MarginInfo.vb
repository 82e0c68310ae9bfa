''' <summary>
''' The printer's hard margins, in hundredths of an inch, for the device context of a page being
''' printed: Left and Top are where the printable area starts on the paper, and the print routines
''' shift their origin back by them so positions are measured from the paper's corner. Plain
''' stand-in for the printer driver's figures, which only the Windows device context gives: here
''' the printable area is taken to start at the paper's corner.
''' </summary>
Public Class MarginInfo

    Dim mLeft As Single = 0
    Dim mTop As Single = 0

    Public Sub New(ByVal hDC As Integer)
    End Sub

    Public ReadOnly Property Left() As Single
        Get
            Return mLeft
        End Get
    End Property

    Public ReadOnly Property Top() As Single
        Get
            Return mTop
        End Get
    End Property

End Class
