Option Strict Off
Option Explicit On
Partial Public Class DeskTop : Inherits System.Windows.Forms.Form
    Public Sub New()
        InitializeComponent()
    End Sub
#Region " Windows Form Designer generated code "

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called from code, not from the finalizer; managed
        ' components are released only on that path, because during finalization they may already
        ' have been finalized themselves.
        If disposing Then
            ' The components field has no initializer, so it stays Nothing until a container is
            ' assigned; this test keeps Dispose from throwing a NullReferenceException when the
            ' form holds no container.
            If Not (components Is Nothing) Then
                ' Disposing the container disposes every component that was added to it, so those
                ' components need no separate cleanup here.
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths and comes last, so the Form releases its window handle
        ' and child controls only after its own components are gone.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so handler methods can attach through Handles clauses;
    ''' assigning a different object to one of these fields moves those handlers to the new object
    ''' and detaches them from the old one. Friend makes the fields reachable from other code in the
    ''' same assembly.
    ''' </summary>
    Friend WithEvents gb검색 As System.Windows.Forms.GroupBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb거래처검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt항목추가 As System.Windows.Forms.Button
    Friend WithEvents bt항목수정 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each FpSpread grid is paired with a SheetView field of the same name plus S, as here and for
    ''' Fp최근거래, Fp품목, Fp용지, Fp메신저 and Fp계산서; cell reads and writes go through the sheet, while the
    ''' FpSpread is the control placed on the form.
    ''' </summary>
    Friend WithEvents Fp거래처 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래처S As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Timer_50ms, Timer_250ms and Timer_2sec are Windows Forms timers, so their Tick events run on
    ''' the UI thread: handlers may touch controls directly, but any slow work inside them freezes
    ''' the whole form for that time.
    ''' </summary>
    Friend WithEvents Timer_50ms As System.Windows.Forms.Timer
    Friend WithEvents tb거래처정보 As System.Windows.Forms.TextBox
    Friend WithEvents Fp최근거래 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp최근거래S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp품목 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp품목S As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb서비스내역 As System.Windows.Forms.TextBox
    Friend WithEvents lb선택품목 As System.Windows.Forms.Label
    Friend WithEvents lb선택거래처 As System.Windows.Forms.Label
    Friend WithEvents lb서비스내역 As System.Windows.Forms.Label
    Friend WithEvents Fp용지 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp용지S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt상담기록 As System.Windows.Forms.Button
    ''' <summary>
    ''' MainMenu and MenuItem are the older Windows Forms menu classes; each ctm field below is a
    ''' MenuItem that raises Click when the user chooses it.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm용지승인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm기타승인윈용 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm임시사용승인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm랜승인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmDB호스팅 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다운로드전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다운로드신규 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm특수업종승인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근내역변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근내역삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표찾기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm서비스통계 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm서비스현황 As System.Windows.Forms.MenuItem
    Friend WithEvents tb거래처다운 As System.Windows.Forms.TextBox
    Friend WithEvents Fp메신저 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp메신저S As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctmMAC추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmMAC삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다운로드데모 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다운로드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다운로드데모신버전 As System.Windows.Forms.MenuItem
    Friend WithEvents lb기여금액 As System.Windows.Forms.Label
    Friend WithEvents ctm닷넷등록정보삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer_250ms As System.Windows.Forms.Timer
    Friend WithEvents ctm직원답변용메신저 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm직원게시판 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer_2sec As System.Windows.Forms.Timer
    ''' <summary>
    ''' A StatusBar draws its panels only while ShowPanels is True; otherwise its own Text is shown
    ''' instead of StatusBarPanel1 and StatusBarPanel2.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents bt등급 As System.Windows.Forms.Label
    Friend WithEvents ctm테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다운로드오늘 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm특수업종윈용 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다운로드새읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm패스워드해제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm패스워드해제윈용 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm직원용업데이트 As System.Windows.Forms.MenuItem
    Friend WithEvents menu기타관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmPDA As System.Windows.Forms.MenuItem
    Friend WithEvents ctm공급받는자패스워드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm닷넷등록정보검색일치 As System.Windows.Forms.MenuItem
    Friend WithEvents bt용지승인 As System.Windows.Forms.Button
    Friend WithEvents btVIP특수 As System.Windows.Forms.Button
    Friend WithEvents btLAN승인 As System.Windows.Forms.Button
    Friend WithEvents btASP승인 As System.Windows.Forms.Button
    Friend WithEvents bt임시승인 As System.Windows.Forms.Button
    Friend WithEvents bt전표찾기 As System.Windows.Forms.Button
    Friend WithEvents bt공급받는자패스워드 As System.Windows.Forms.Button
    Friend WithEvents bt직원게시판 As System.Windows.Forms.Button
    Friend WithEvents btDB호스팅 As System.Windows.Forms.Button
    Friend WithEvents ctm버전업데이트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm윈유틸다운로드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm근태현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmSMS관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm인터넷팩스 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm고객등급표시 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm가비아서버 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmSMS테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmPDA테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmKTPC폰서비스 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmGraphTest As System.Windows.Forms.MenuItem
    Friend WithEvents ctm볼링 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm이지팩스수신서비스 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm인증서데몬 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmeTax관리 As System.Windows.Forms.MenuItem
    Friend WithEvents bt맥추가 As System.Windows.Forms.Button
    Friend WithEvents ctm공지문자일괄발송 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm모바일웹 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmWEBID As System.Windows.Forms.MenuItem
    Friend WithEvents ctmWEB접속상태 As System.Windows.Forms.MenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents bt메신저 As System.Windows.Forms.Button
    Friend WithEvents ctm다운로드BIOS As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm사용자정보 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A NotifyIcon that is not disposed can leave its tray icon visible after the application
    ''' exits, until the mouse passes over it.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents btMY전표 As System.Windows.Forms.Button
    Friend WithEvents bt매출 As System.Windows.Forms.Button
    Friend WithEvents ctm웹서비스테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm송장조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm백업HomePage As System.Windows.Forms.MenuItem
    Friend WithEvents ctmASP_log As System.Windows.Forms.MenuItem
    Friend WithEvents bt고객초기화 As System.Windows.Forms.Button
    Friend WithEvents bt전표삭제 As System.Windows.Forms.Button
    Friend WithEvents bt전표수정 As System.Windows.Forms.Button
    Friend WithEvents bt과거검색이력 As System.Windows.Forms.Button
    ''' <summary>
    ''' Recent-search slots are fixed MenuItems, ctm최근검색1 to 10 here and 11 to 20 further down, so
    ''' offering another slot takes another declared field.
    ''' </summary>
    Friend WithEvents ct최근검색처 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm최근검색1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색5 As System.Windows.Forms.MenuItem
    Friend WithEvents bt팩스 As System.Windows.Forms.Button
    Friend WithEvents ctm최근검색6 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색8 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색9 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색10 As System.Windows.Forms.MenuItem
    Friend WithEvents bt주문 As System.Windows.Forms.Button
    Friend WithEvents ctm스마트도장업로드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmKicc2015테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm로그인공지이미지변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm앱서버단순오류체크 As System.Windows.Forms.MenuItem
    Friend WithEvents CdUnZipNET1 As CDUnZipNET
    Friend WithEvents ctm전자충전카드결제테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전자충전카드결제테스트2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmLGDCS As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' tm고객지원부 and tm영업부 are timers like those above and raise Tick only while Enabled is True.
    ''' </summary>
    Friend WithEvents tm고객지원부 As System.Windows.Forms.Timer
    Friend WithEvents tm영업부 As System.Windows.Forms.Timer
    Friend WithEvents bt영업부 As System.Windows.Forms.Button
    Friend WithEvents bt고객지원부 As System.Windows.Forms.Button
    Friend WithEvents bt입금확인 As System.Windows.Forms.Button
    Friend WithEvents Fp계산서 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp계산서S As FarPoint.Win.Spread.SheetView
    Friend WithEvents btSync As System.Windows.Forms.Button
    Friend WithEvents ck사업번호 As System.Windows.Forms.CheckBox
    Friend WithEvents tb거래처비고 As System.Windows.Forms.TextBox
    Friend WithEvents btDCS As System.Windows.Forms.Button
    Friend WithEvents bt교육 As System.Windows.Forms.Button
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대구정기교육관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색11 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색12 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색13 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색14 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색15 As System.Windows.Forms.MenuItem

#End Region

    ''' <summary>
    ''' A class-level Dim is Private and a Boolean starts False, so the form begins in the stopped
    ''' state until a method sets this to True.
    ''' </summary>
    Dim 흐름상태 As Boolean 'False면 정지상태, True면 흐르는 상태
    ''' <summary>
    ''' These scratch fields are shared by every method of the form and nothing resets them between
    ''' calls: Integers start at 0, Strings at Nothing, and each keeps whatever the last writer
    ''' left.
    ''' </summary>
    Dim tempInt1, tempInt2 As Integer
    Dim tempText1, tempText2, tempText3, tempText4, tempText5, tempText6, tempText7 As String
    ''' <summary>
    ''' The six fp유틸 references start as Nothing; each must be given an instance before any of its
    ''' members is called.
    ''' </summary>
    Dim m최근거래열, m메신저목록열, m용지열, m메신저열, fpHelper5, fpHelper6 As fp유틸
    ''' <summary>
    ''' Held as a String, so comparing two values as they stand orders them as text, for example
    ''' "10" sorts before "9"; convert them before any numeric comparison.
    ''' </summary>
    Dim 입력전표Index As String ' 입력된 전표Index no
    ''' <summary>
    ''' All six Integers start at 0, which is also a valid first index, so a value that was never
    ''' set looks the same as one set to the first position.
    ''' </summary>
    Dim 거래처항목Index, 거래처항목활성Index, 품목항목Index, 품목항목활성Index, 서비스내역항목, 품목필수품목체크 As Integer
    ''' <summary>
    ''' Starts False; as a plain field it reflects an edit only as long as every path that opens or
    ''' closes an edit also updates it.
    ''' </summary>
    Dim Spread편집중 As Boolean ' 현재 Spread에서 Edit에 있다는 사실을 알림
    ''' <summary>
    ''' Starts as Nothing until a Font is assigned; reading its members before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim 표시글꼴 As Font
    Dim 상태바임시값 As Integer ' status바에 사용되는 임시용 변수
    ''' <summary>
    ''' An ArrayList stores items as Object, so each entry has to be cast back when read; the field
    ''' is Nothing until created with New, and calling Add before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim 검색이력 As ArrayList ' 검색 history 담기위한 변수
    ''' <summary>
    ''' Nothing until a DataTable is assigned; reading its Rows before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim 자동입력목록 As DataTable ' 서비스와 품목을 매출주기에 따라 자동입력하기위한 변수
End Class
