' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ILEST
    Private Class xxENV
        Inherits HiddenRuntime
    End Class
    Private Shared Function sj(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared Function U(ByVal n As Integer) As Object
        Return HiddenRuntime.TextOrGuard(n, 9672)
    End Function
    Private Shared Function d6(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private ReadOnly mgum As String = HiddenRuntime.eaFkVdCf4("mgum")
    Private ReadOnly 정보읽기_양식지_행열 As String = HiddenRuntime.eaFkVdCf4("정보읽기_양식지_행열")
    Private ReadOnly 정보읽기_양식지_합계줄 As String = HiddenRuntime.eaFkVdCf4("정보읽기_양식지_합계줄")
    Private ReadOnly 정보읽기_양식지_줄 As String = HiddenRuntime.eaFkVdCf4("정보읽기_양식지_줄")
    Private NotInheritable Class ENV
        Public Shared ReadOnly U6Inc As String = HiddenRuntime.eaFkVdCf4("ENV.U6Inc")
        Public Shared ReadOnly U6Bill As String = HiddenRuntime.eaFkVdCf4("ENV.U6Bill")
        Public Shared ReadOnly U6etc As String = HiddenRuntime.eaFkVdCf4("ENV.U6etc")
    End Class
    Private NotInheritable Class Drvb6
        Public NotInheritable Class visual_basic_6_0
            Public NotInheritable Class Global_Renamed
                Public NotInheritable Class 상수
                    Public Shared ReadOnly ILEST전표폰트 As String = HiddenRuntime.eaFkVdCf4("상수.ILEST전표폰트")
                    Public Shared ReadOnly 기본폰트 As String = HiddenRuntime.eaFkVdCf4("상수.기본폰트")
                    Public Shared ReadOnly 복수공급자선택 As String = HiddenRuntime.eaFkVdCf4("상수.복수공급자선택")
                    Public Shared ReadOnly 에스텍코리아ILEST전표의정보파일 As String = HiddenRuntime.eaFkVdCf4("상수.에스텍코리아ILEST전표의정보파일")
                    Public Shared ReadOnly 파일을삭제하지없습니다프로그램실행중이라면종료하시고다시실행하시면됩니다 As String = HiddenRuntime.eaFkVdCf4("상수.파일을삭제하지없습니다프로그램실행중이라면종료하시고다시실행하시면됩니다")
                End Class
            End Class
        End Class
    End Class
End Class
