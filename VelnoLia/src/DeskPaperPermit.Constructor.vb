Partial Public Class DeskPaperPermit

    ''' <summary>
    ''' The paper-form permits of the customer p거래처코드, as the desk menu opens them.
    ''' </summary>
    Public Sub New(Optional ByVal p거래처코드 As Integer = 0)
        MyBase.New()
        InitializeComponent()
        Me.p거래처코드 = p거래처코드
    End Sub

End Class
