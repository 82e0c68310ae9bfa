Partial Module Initial
    ' Menu names that config.a특수서비스Menu lists and config.F메뉴포인터 maps to permission positions:
    ' each is the menu's name as its constant spells it.

    Public Const MAIN_ALARM모니터링 As String = "ALARM모니터링"
    Public Const MAIN바코드계산서 As String = "바코드계산서"
    Public Const MAIN전자계산서 As String = "전자계산서"
    Public Const MAIN택배검색 As String = "택배검색"
    Public Const MAIN택배매출 As String = "택배매출"
    Public Const MAIN신용카드검사 As String = "신용카드검사"
    Public Const MAIN날씨 As String = "날씨"
    Public Const MAIN은행관리 As String = "은행관리"
    Public Const MAIN인터넷통장 As String = "인터넷통장"
    Public Const MAIN팩스보내기 As String = "팩스보내기"
    Public Const MAIN팩스검색 As String = "팩스검색"
    Public Const MAIN팩스통지창 As String = "팩스통지창"
    Public Const MAIN표준거래처 As String = "표준거래처"
    Public Const MAIN표준품목 As String = "표준품목"
    Public Const MAIN바코드수집 As String = "바코드수집"
    Public Const MAINShopLinker As String = "ShopLinker"
    Public Const MAIN플라젠 As String = "플라젠"
    Public Const MAIN바코드출력 As String = "바코드출력"
    Public Const MAIN바코드인건비 As String = "바코드인건비"
    Public Const MAIN바코드건물관리비 As String = "바코드건물관리비"
    Public Const M판매거래표입력 As String = "판매거래표입력"
    Public Const MAIN판매 As String = "판매"
    Public Const MAIN고객 As String = "고객"
    Public Const MAIN재고 As String = "재고"
    Public Const MAIN원장 As String = "원장"
    Public Const MAIN어음 As String = "어음"
    Public Const MAIN기타 As String = "기타"
    Public Const M판매거래처관리 As String = "판매거래처관리"
    Public Const M판매월계표 As String = "판매월계표"
    Public Const M판매순위표 As String = "판매순위표"
    Public Const M판매통신기록 As String = "판매통신기록"
    Public Const M판매온라인발주 As String = "판매온라인발주"
    Public Const M판매상품 As String = "판매상품"
    Public Const M판매제품 As String = "판매제품"
    Public Const M고객거래처관리 As String = "고객거래처관리"
    Public Const M고객확장DB As String = "고객확장DB"
    Public Const M고객영업실적 As String = "고객영업실적"
    Public Const M고객일보월보 As String = "고객일보월보"
    Public Const M고객명함관리 As String = "고객명함관리"
    Public Const M재고조사서 As String = "재고조사서"
    Public Const M재고재고조정 As String = "재고재고조정"
    Public Const M재고정리품관리 As String = "재고정리품관리"
    Public Const M재고입고확인 As String = "재고입고확인"
    Public Const M재고출고확인 As String = "재고출고확인"
    Public Const M재고유통기한 As String = "재고유통기한"
    Public Const M재고운송장 As String = "재고운송장"
    Public Const M재고운송조회 As String = "재고운송조회"

    ' LoadCfg reads the settings only while the system is in use (it is, from the start).
    Public 시스템사용 As Boolean = True

    ''' <summary>Fixed texts that LoadCfg hands on.</summary>
    Public Class 문자
        ' cfg팩스's marker for a read (its cWrite default): LoadCfg reads the fax name and port from the fax ini.
        Public Const 이지팩스 As String = "$Nothing$"
    End Class
End Module
