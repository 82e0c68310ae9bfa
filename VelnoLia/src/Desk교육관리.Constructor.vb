Partial Public Class Desk교육관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opened from the desktop with the customer, the venue and the venue's seat limit, stored in
    ''' p거래처코드, p교육장소 and p최대인원수 for the screen to read.
    ''' </summary>
    Public Sub New(ByVal p거래처코드 As Integer, ByVal p교육장소 As String, ByVal p최대인원수 As Integer)
        MyBase.New()
        InitializeComponent()
        Me.p거래처코드 = p거래처코드
        Me.p교육장소 = p교육장소
        Me.p최대인원수 = p최대인원수
    End Sub
End Class
