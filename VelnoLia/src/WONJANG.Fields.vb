Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    ' 개발용 스위치 : 켜면 로드/닫기/인쇄 처리를 건너뛴다 (운용시 False)
    Private DEVMOD As Boolean
    Private NotInheritable Class MEMBER
        Public Shared LOADSW As Boolean
    End Class

    ' 저장된 옵션 문자열 (한 글자에 한 옵션, F로딩초기화에서 읽고 FormClosing에서 비교)
    Private 옵션값 As String = ""
    ' 화면이 열려 있는 동안 바꿔 둔 cfgFPART 와 그 설정값 (닫을 때 되돌린다)
    Private 원래FPART As String
    Private 원래FPART설정 As String
End Class
