Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

#Region " 디자이너에서 생성한 코드입니다. "

Friend WithEvents ctm최근검색16 As System.Windows.Forms.MenuItem
Friend WithEvents ctm최근검색17 As System.Windows.Forms.MenuItem
Friend WithEvents ctm최근검색18 As System.Windows.Forms.MenuItem
Friend WithEvents ctm최근검색19 As System.Windows.Forms.MenuItem
Friend WithEvents ctm최근검색20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
Friend WithEvents ctm로그인화면테스트 As System.Windows.Forms.MenuItem
Friend WithEvents ctm프로젝트관리개발부 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm프로젝트관리고객지원부 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm프로젝트관리기술영업부 As System.Windows.Forms.MenuItem
    Friend WithEvents bt포인트 As System.Windows.Forms.Button
    Friend WithEvents ct거래처추가팝업 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm신규거래처추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm기존거래처복사 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmPOST방식테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmDB등록 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm웹서비스key디코딩 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm클라우드백업관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm타이머 As System.Windows.Forms.MenuItem
    Friend WithEvents bt연수 As System.Windows.Forms.Button
    Friend WithEvents ctmLGDCS복사창 As System.Windows.Forms.MenuItem
    Friend WithEvents ck세부 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm통화기록표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm통화량분포 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm로그인화면선택기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm클라우드백업관리통합 As System.Windows.Forms.MenuItem
    Friend WithEvents ctQnA팝업 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctmQnA전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmQnA선택거래처 As System.Windows.Forms.MenuItem
    Friend WithEvents ct주문보조메뉴 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm신규용지주문작성 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm신규전자충전작성 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmKTPC폰관리페이지 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmKTCID테스트2018 As System.Windows.Forms.MenuItem
    Friend WithEvents ck고속모드 As System.Windows.Forms.CheckBox
    Friend WithEvents cb단답형 As System.Windows.Forms.ComboBox
    Friend WithEvents bt견적 As System.Windows.Forms.Button
    Friend WithEvents ctm클라우드이미지관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm홈피이벤트관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm매출집계표 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm알디스리스트 As System.Windows.Forms.MenuItem
    Friend WithEvents bt일정 As System.Windows.Forms.Button
    Friend WithEvents ctm소프트키인증ASP임대 As System.Windows.Forms.MenuItem
#End Region

End Class
