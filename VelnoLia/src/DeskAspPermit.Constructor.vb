Partial Public Class DeskAspPermit

    ''' <summary>
    ''' The ASP rental permits of the customer p거래처코드, as the desk menu opens them.
    ''' </summary>
    Public Sub New(Optional ByVal p거래처코드 As Integer = 0)
        MyBase.New()
        InitializeComponent()
        Me.p거래처코드 = p거래처코드
    End Sub

    ''' <summary>
    ''' The last listed row's 허용만기일 and 접속제한만기일, and whether the list has been loaded once.
    ''' </summary>
    Private str허용만기일 As String
    Private str접속제한만기일 As String
    Private b명단조회 As Boolean

    ''' <summary>
    ''' Column index of a field of FpS (and of FpS세부, which shares its layout), through fp_1.
    ''' </summary>
    Private Function pos(ByVal nStr As String, Optional ByVal is오류창표시 As Boolean = True, Optional ByVal is확장필드검사 As Boolean = True) As Integer
        Return fp_1.pos(nStr, is오류창표시, is확장필드검사)
    End Function

End Class
