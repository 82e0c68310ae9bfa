Partial Public Class XORDER

    ''' <summary>
    ''' The order list as the menu and the item screens open it: WORK 1 lists online orders, 2 the
    ''' orders to edit; a positive pITEMCODE limits the list to that item.
    ''' </summary>
    Public Sub New(Optional ByVal WORK As Integer = 1, Optional ByVal pITEMCODE As Integer = 0)
        MyBase.New()
        InitializeComponent()
        Me.WORK = WORK
        Me.pITEMCODE = pITEMCODE
    End Sub

End Class
