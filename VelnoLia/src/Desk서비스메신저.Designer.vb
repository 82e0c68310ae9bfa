Partial Class Desk서비스메신저
	Inherits System.Windows.Forms.Form

	'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		Mybase.Dispose(disposing)
	End Sub

	'Windows Form 디자이너에 필요합니다.
	Private components As System.ComponentModel.IContainer

	Friend WithEvents ctm관련MAC등록자료 As System.Windows.Forms.MenuItem
	Friend WithEvents bt저장 As System.Windows.Forms.Button
	Friend WithEvents ctmMAC검색 As System.Windows.Forms.MenuItem
	Friend WithEvents ctmMAC복사 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm단문FAQ As System.Windows.Forms.MenuItem
	Friend WithEvents ctm서비스등록으로검색 As System.Windows.Forms.MenuItem
	Friend WithEvents gb입력 As System.Windows.Forms.GroupBox
	Friend WithEvents lbVIP As System.Windows.Forms.Label
	Friend WithEvents bt상세도움말1 As System.Windows.Forms.Button
	Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
	Friend WithEvents cb단답형 As System.Windows.Forms.ComboBox
	Friend WithEvents bt첨부파일 As System.Windows.Forms.Button
	Friend WithEvents lb간이 As System.Windows.Forms.Label
	Friend WithEvents lb영업 As System.Windows.Forms.Label
	Friend WithEvents lb회계 As System.Windows.Forms.Label
	Friend WithEvents lb제조 As System.Windows.Forms.Label
	Friend WithEvents lb지점 As System.Windows.Forms.Label
	Friend WithEvents tb답변자 As System.Windows.Forms.TextBox
	Friend WithEvents tb답변 As System.Windows.Forms.TextBox
	Friend WithEvents tb질문 As System.Windows.Forms.TextBox
	Friend WithEvents lb상세도움말1 As System.Windows.Forms.Label
	Friend WithEvents bt수정 As System.Windows.Forms.Button
	Friend WithEvents bt종료 As System.Windows.Forms.Button
	Friend WithEvents bt추가 As System.Windows.Forms.Button
	Friend WithEvents bt새로고침 As System.Windows.Forms.Button
	Friend WithEvents ck자동갱신 As System.Windows.Forms.CheckBox
	Friend WithEvents cb검색조건 As System.Windows.Forms.ComboBox
	Friend WithEvents lb평균처리시간 As System.Windows.Forms.Label
	Friend WithEvents lb당일 As System.Windows.Forms.Label
	Friend WithEvents tb검색 As System.Windows.Forms.TextBox
	Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
	Friend WithEvents ct팝업메뉴 As System.Windows.Forms.ContextMenu
	Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ctm상호검색 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
	Friend WithEvents bt등급 As System.Windows.Forms.Label
	Friend WithEvents tb맥 As System.Windows.Forms.TextBox
	Friend WithEvents ctm고객등급표시 As System.Windows.Forms.MenuItem
	Friend WithEvents bt서비스등록 As System.Windows.Forms.Button
	Friend WithEvents ctm닷넷FAQ As System.Windows.Forms.MenuItem
	Friend WithEvents ctm윈FAQ As System.Windows.Forms.MenuItem
	Friend WithEvents bt닷넷FAQ As System.Windows.Forms.Button
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents ctm서비스현황 As System.Windows.Forms.MenuItem
	Friend WithEvents cb고정답변 As System.Windows.Forms.ComboBox
	Friend WithEvents ctm알람3 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm알람2 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm알람 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm알람OFF As System.Windows.Forms.MenuItem
	Friend WithEvents ctm알람1 As System.Windows.Forms.MenuItem
	Friend WithEvents lb평균처리시간라벨 As System.Windows.Forms.Label
	Friend WithEvents i평가아이콘 As System.Windows.Forms.ImageList
	Friend WithEvents ctm용지주문서인쇄 As System.Windows.Forms.MenuItem
	Friend WithEvents lb첨부파일 As System.Windows.Forms.Label
	Friend WithEvents tb질문업체정보 As System.Windows.Forms.TextBox
	Friend WithEvents tb질문업체 As System.Windows.Forms.TextBox
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm전자인증서검색 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm일반QnA As System.Windows.Forms.MenuItem
	Friend WithEvents ctm전체 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm전자인증서만료일검색 As System.Windows.Forms.MenuItem
	Friend WithEvents imgUP As System.Windows.Forms.Button
	Friend WithEvents imgDN As System.Windows.Forms.Button
	Friend WithEvents ctm용지주문검색날짜 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm이지팩스_쇼핑몰상호등록 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm새로고침후수동갱신 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm완료답변제외 As System.Windows.Forms.MenuItem
	Friend WithEvents bt공지쓰기 As System.Windows.Forms.Button
	Friend WithEvents tm보조메신저요청 As System.Windows.Forms.Timer
	Friend WithEvents bt상호새로고침 As System.Windows.Forms.Button
	Friend WithEvents bt메신저보조창모두닫기 As System.Windows.Forms.Button
	Friend WithEvents ctm모바일신청 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
	Friend WithEvents tb사업번호 As System.Windows.Forms.TextBox
	Friend WithEvents ctm쇼핑몰주문검색 As System.Windows.Forms.MenuItem
	Friend WithEvents tb메일 As System.Windows.Forms.TextBox
	Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
	Friend WithEvents bt휴대폰 As System.Windows.Forms.Button
	Friend WithEvents bt메일 As System.Windows.Forms.Button
	Friend WithEvents bt상세도움말2 As System.Windows.Forms.Button
	Friend WithEvents bt닷넷FAQ2 As System.Windows.Forms.Button
	Friend WithEvents ctm닷넷FAQ2 As System.Windows.Forms.MenuItem
	Friend WithEvents lb상세도움말2 As System.Windows.Forms.Label
	Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
	Friend WithEvents ctm기술요청검색 As System.Windows.Forms.MenuItem
	Friend WithEvents bt전담직원 As System.Windows.Forms.Button
	Friend WithEvents ctm유사답변검색 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm휴대폰인증검색 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm자동결제검색 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm계좌조회 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm입금검색 As System.Windows.Forms.MenuItem
	Friend WithEvents bt입금확인 As System.Windows.Forms.Button
	Friend WithEvents ctm용지주문메신저 As System.Windows.Forms.MenuItem
	Friend WithEvents bt가상주문 As System.Windows.Forms.Button
	Friend WithEvents ct가상주문 As System.Windows.Forms.ContextMenu
	Friend WithEvents ctm신규용지주문 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm이지팩스용지주문 As System.Windows.Forms.MenuItem
	Friend WithEvents bt전일 As System.Windows.Forms.Button
	Friend WithEvents ctm전자충전관리메신저 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm신규전자충전WEB작성 As System.Windows.Forms.MenuItem
	Friend WithEvents tm1000ms컨트롤 As System.Windows.Forms.Timer
	Friend WithEvents bt전자Msg As System.Windows.Forms.Button
	Friend WithEvents bt용지Msg As System.Windows.Forms.Button
	Friend WithEvents ctm질문내용교정 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm메뉴바로가기안내1 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm메뉴바로가기안내2 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm창고정 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm푸쉬알람서비스 As System.Windows.Forms.MenuItem
	Friend WithEvents bt고객지원부 As System.Windows.Forms.Button
	Friend WithEvents bt영업부 As System.Windows.Forms.Button
	Friend WithEvents tm고객지원부 As System.Windows.Forms.Timer
	Friend WithEvents tm영업부 As System.Windows.Forms.Timer
	Friend WithEvents Timer_2sec As System.Windows.Forms.Timer
	Friend WithEvents ctm직원게시판 As System.Windows.Forms.MenuItem
	Friend WithEvents bt택배관리 As System.Windows.Forms.Button
	Friend WithEvents ctm세무법률상담전송 As System.Windows.Forms.MenuItem
	Friend WithEvents lb사용제품 As System.Windows.Forms.Label

	Public p초기검색모드 As Integer
	Private mNumber1 As Integer
	Private mText1 As String
	Private mText2 As String
	Private mFlag1 As Boolean
	Private mFlag2 As Boolean
	Private mTime1 As DateTime
	Private mTime2 As DateTime
	Private mTime3 As DateTime
	Private mElapsed As TimeSpan
	Private mText3 As String
	Private mText4 As String
	Private mText5 As String
	Private mText6 As String
	Private mText7 As String
	Private mText8 As String
	Private mText9 As String
	Private mFlag3 As Boolean
	Private mFlag4 As Boolean
	Private mFlag5 As Boolean
	Private mFlag6 As Boolean
	Private mNumber2 As Integer
	Private mFlag7 As Boolean
	Private mTable1 As DataTable
	Private mTable2 As DataTable
	Private mTable3 As DataTable
	Private mTable4 As DataTable
	Private mTable5 As DataTable
	Private mText10 As String
	Private mNumber3 As Integer
	Private mFont As Font
	Private mFpUtil As fp유틸
	Private mNumber4 As Integer
	Private mNumber5 As Integer
	Private mNumber6 As Integer
	Private mText11 As String
	Private mText12 As String
	Private mText13 As String
	Private mText14 As String
	Private mText15 As String
	Private mText16 As String
	Private mText17 As String
	Private mText18 As String
	Private mText19 As String
	Private mText20 As String
	Private mText21 As String
	Private mText22 As String
	Private mText23 As String
	Private mText24 As String
	Private mText25 As String
	Private mText26 As String
	Private mText27 As String
	Private mText28 As String
	Private mText29 As String
	Private mText30 As String
	Private mText31 As String
	Private mText32 As String
	Private mTextList As String()
	Private mNumber7 As Integer
	Private mFlag8 As Boolean
	Private mText33 As String
	Private mText34 As String
	Private mOrderMsn As COrderMsn
End Class
