Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opened from the desktop with the chosen customer's code, which the screen reads as
    ''' p거래처코드.
    ''' </summary>
    Public Sub New(ByVal p거래처코드 As Integer)
        MyBase.New()
        InitializeComponent()
        Me.p거래처코드 = p거래처코드
    End Sub
End Class
