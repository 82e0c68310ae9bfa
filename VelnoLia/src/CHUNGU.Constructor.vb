Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' 출력_양식 (CHUNGU.Print): the yearly rows read into 거래내역표 and viewed through 거래내역뷰, the year range bys
    ' to byt, the merged item lines 병합단가 to bzn, and the fields of the row being read.
    Private 거래내역표 As DataTable
    Private 거래내역뷰 As DataView
    Private bys, byt, 양식번호 As Integer
    Private byz, 기말미수액, bzc, bze, 기간후입금액 As Decimal
    Private 병합단가(), 병합판매단가(), 병합수량(), 병합금액() As Decimal
    Private 병합키(), 병합품명(), 병합비고(), bzn() As String
    Private 인쇄팩스번호, 출력제목 As String
    Private cab, 행루틴구분, 행비고번호, 행상품코드, 행거래순번, 행판매거래처, 행매입거래처 As Integer
    Private 행단가, 행판매단가, 행수량, 행금액, can As Decimal
    Private 행거래일자, 행규격 As String
    Private cbq As DataTable

    ' F표준간결 (CHUNGU.Compact): the statement rows read into dt청구 and the totals taken from them.
    Private mConn As OleDb.OleDbConnection
    Private mAdapter As OleDb.OleDbDataAdapter
    Private dt청구 As DataTable
    Private dv청구 As DataView
    Private frm인쇄 As frmPRINT
    Private al거래내역 As ArrayList
    Private a품목키(), a품명(), a규격(), a비고() As String
    Private a수량(), a소비자가(), a단가(), a공급가액() As Decimal
    Private m공급가액합, m세액합, m발생금액합, m수량합, m기간입금액, m미수잔액, m전월미수, m누계합 As Decimal
    Private s시작일자, s종료일자, s출고일자, s전월말일, g양식여백 As String
    Private nDb년, nDb년년, n미수표시, n전표번호 As Integer
    Private cn비고 As DataTable

    ''' <summary>
    ''' Sets the first year whose yearly table F표준간결 reads: the year of s시작일자. The last year
    ''' nDb년 is the year of s종료일자 unless the caller has already moved it to the virtual clock.
    ''' </summary>
    Private Sub us년도범위설정(ByVal conn As OleDb.OleDbConnection)
        nDb년년 = util.CTOD(util.YEAR4(s시작일자)).Year
        If Not ck기간입금액_현재.Checked Then nDb년 = util.CTOD(util.YEAR4(s종료일자)).Year
    End Sub

End Class
