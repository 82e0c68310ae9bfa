Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The menu opens the ledger with 6 (sales book) or 7 (purchase book), which F로딩초기화 reads from
    ''' ROOTSEL to lock the book choice, or with nothing for the free choice.
    ''' </summary>
    Public Sub New(ByVal P1 As Object)
        Me.New()
        If P1 IsNot Nothing AndAlso IsNumeric(P1) Then ROOTSEL = CInt(P1)
    End Sub
End Class
