Partial Public Class Desk서비스메신저

    ' The support request shown by F입력내용세팅: its 번호 (seq) and the customer values read from it.
    Dim 선택번호 As Integer
    Dim 업체명 As String = "", 업체구분 As String = "", 업체전화 As String = "", 업체휴대폰 As String = "", 업체메일 As String = ""
    Dim 사업자번호 As String = "", 대표자 As String = "", 담당자 As String = "", 원구분 As String = "", 비고 As String = ""
    Dim 작성일 As String = "", 작성년월 As String = "", 설치일 As String = "", 컴퓨터이름 As String = ""
    Dim 사용제품 As String = "", 구매구분 As String = "", A구분 As String = "", 기록 As String = "", 기록2 As String = ""
    Dim 사이트메모리 As Integer, 사이트디스크 As Integer
End Class
