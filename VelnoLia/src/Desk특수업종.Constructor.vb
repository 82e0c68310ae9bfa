Partial Public Class Desk특수업종

    ''' <summary>
    ''' The special-trade options of the customer p거래처코드 (0 when opened without one).
    ''' </summary>
    Public Sub New(Optional ByVal p거래처코드 As Integer = 0)
        MyBase.New()
        InitializeComponent()
        Me.p거래처코드 = p거래처코드
    End Sub

End Class
