Imports JNF

Partial Public Class JEGOINQR
    Inherits System.Windows.Forms.Form

    'Form는 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called from code; when it is False, other managed
        ' objects may already be finalized, so the container is left alone.
        If disposing Then
            ' components stays Nothing when the designer created no container-owned parts, so this
            ' check keeps the call from throwing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, whatever the flag, so the form's handle and child controls
        ' are released even when there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers be attached to these controls with Handles clauses; assigning
    ''' a new instance to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents bt품목추가 As System.Windows.Forms.Button
    Friend WithEvents bt품목수정 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt품목조회 As System.Windows.Forms.Button
    ''' <summary>
    ''' FpItem is a FarPoint Spread grid control, and lstItem is typed as one of its sheet views,
    ''' which holds the rows and cells.
    ''' </summary>
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents cb검색 As System.Windows.Forms.ComboBox
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents lb주검색 As System.Windows.Forms.Label
    Friend WithEvents lb보조검색 As System.Windows.Forms.Label
    ''' <summary>
    ''' ContextMenu and MenuItem are the older Windows Forms menu classes, so the ctm items below
    ''' raise Click rather than ToolStrip events.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm품목원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm양식변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm확인 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch the controls
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm중간문자검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm공란보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외품목보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외복구 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근판매현황 As System.Windows.Forms.MenuItem
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents ctm특수코드보기 As System.Windows.Forms.MenuItem
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    Friend WithEvents ctm품목처리법 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다중선택모드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다중선택비우기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm바코드인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm지점재고조회 As System.Windows.Forms.MenuItem
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents ctm폰트 As System.Windows.Forms.MenuItem
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt검색법도움말 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt최근거래 As System.Windows.Forms.Button
    Friend WithEvents bt위로 As System.Windows.Forms.Button
    Friend WithEvents bt아래로 As System.Windows.Forms.Button
    Friend WithEvents ctm품목복사본만들기 As System.Windows.Forms.MenuItem
    Friend WithEvents ck거래품목만보기 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm다중선택시순서기억 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm발주현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm수주현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ck결과내재검색 As System.Windows.Forms.CheckBox
    Friend WithEvents ck거래품목굵게표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmLOT조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' This second menu has a fixed ten slots, so no more than ten entries can be shown in it at
    ''' once.
    ''' </summary>
    Friend WithEvents ct최근검색처 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm최근검색1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색6 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색8 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색9 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색10 As System.Windows.Forms.MenuItem
    Friend WithEvents bt과거검색이력 As System.Windows.Forms.Button
    Friend WithEvents ctm출력대분류선택 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목코드합병 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목사진보기 As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' Public fields can be set by whichever code opens the form; Integer and Boolean fields start
    ''' at 0 and False until they are assigned.
    ''' </summary>
    Public INITCODE As Integer


    ''' <summary>
    ''' The DataTable and the String start as Nothing, not as an empty table or an empty string.
    ''' </summary>
    Public dt_pub As DataTable
    Public sql검색 As String
    Public isLoad As Boolean
    Public is멀티체크 As Boolean
    Public is메인메뉴 As Boolean
    Public is포스 As Boolean
    Public p거래처코드 As Integer


    ''' <summary>
    ''' A Stopwatch field starts as Nothing, so it must be created before Start or Elapsed is used
    ''' on it.
    ''' </summary>
    Dim mSW As Stopwatch

    Dim msreach As Boolean
    ''' <summary>
    ''' These counters start at 0, so a row or column count of zero cannot be told apart from one
    ''' that was never set.
    ''' </summary>
    Dim m전체행수 As Integer
    Dim m컬럼수 As Integer
    Dim m검색이력번호색인 As Integer
    Dim m엑셀사이즈 As String
    Dim m검색키워드 As String
    Dim m검색품명옵션 As String
    Dim m검색이력번호상한 As Integer
    Dim m검색절대이력번호상한 As Integer
    Dim m이력버튼클릭 As Boolean
    Dim m더미클릭시 As Boolean


#Region "속도를 위한변수"
    ''' <summary>
    ''' Fields in this region also start as Nothing or 0, so the first comparison made against a
    ''' stored previous value never matches.
    ''' </summary>
    Dim m검색이력번호 As String
    Dim m콤보검색키워드선택시이전값 As String
    Dim m규격입력시이전값 As String
    Dim m품명입력시이전값 As String
    Dim m행수 As Integer
    Dim m셀전행 As Integer
    Dim mis첫행 As Boolean
    Dim mc세로스크롤값 As Integer
    Dim bt검색id As Integer
    Dim m이력검색모드 As Boolean
#End Region

    ''' <summary>
    ''' fp유틸 is used here only as a field type; the field is Nothing until it is assigned.
    ''' </summary>
    Dim mfp유틸 As fp유틸
    Dim m최근검색건수 As Integer
    ''' <summary>
    ''' ArrayList stores items as Object, so values read back from these lists must be cast to their
    ''' real type.
    ''' </summary>
    Dim m최근검색리스트 As ArrayList
    Dim m자동완성리스트 As ArrayList
    Dim m콤보검색키워드선택확인 As Integer
    Dim m최근검색목록 As DataTable
    Dim m검색목록 As DataTable
    Dim m핵심정보목록 As DataTable
    Dim m회사정보목록 As DataTable
    ''' <summary>
    ''' This Font is a separate field and is not one of the objects held by the components
    ''' container.
    ''' </summary>
    Dim m매입매출자동완성 As System.Drawing.Font
    Dim m전체포커스확인 As String
    Dim m포커스확인 As String
    Dim m전체문구확인 As String
    ''' <summary>
    ''' Long is 64-bit, so a running total held here can grow far past the Integer limit of about
    ''' 2.1 billion before it overflows.
    ''' </summary>
    Dim mlong매출총액 As Long
    ''' <summary>
    ''' DateTime is a value type, so this field is never Nothing; until it is set it holds
    ''' DateTime.MinValue, which is 0001-01-01.
    ''' </summary>
    Dim m거래된적있음 As DateTime
    Dim m다중선택리스트 As ArrayList
    Dim mck거래품목만보기 As CheckBox
    ''' <summary>
    ''' Two fields share the type ITEM_로트, so each one can hold a different value.
    ''' </summary>
    Dim m로트정보 As ITEM_로트
    Dim ml로트정보 As ITEM_로트
    Dim m속성정보 As ITEM_CODE4
    Dim mc본사재고 As C본사재고


    ''' <summary>
    ''' These tables are instance fields, so their contents last for as long as the form instance
    ''' exists.
    ''' </summary>
    Dim m품목목록 As DataTable
    Dim m검색대상목록 As DataTable
End Class
