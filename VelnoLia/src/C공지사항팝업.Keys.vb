''' <summary>
''' Setting keys that C공지사항팝업 reads and writes through util.cfgRead, cfg숫자 and cfg: the last
''' notice id seen by staff, the last one seen by customers, and the switch that turns customer
''' notices off.
''' </summary>
Public NotInheritable Class FIELD
    Public Const 공지사항최종확인 As String = "공지사항최종확인"
    Public Const 공지사항최종확인2 As String = "공지사항최종확인2"
    Public Const 외부공지사항 As String = "외부공지사항"
End Class
