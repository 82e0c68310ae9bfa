Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' 출력_양식 (CHUNGU.Print): the yearly rows read into bym and viewed through byo, the year range bys
    ' to byt, the merged item lines bzg to bzn, and the fields of the row being read.
    Private bym As DataTable
    Private byo As DataView
    Private bys, byt, bzu As Integer
    Private byz, bza, bzc, bze, bzz As Decimal
    Private bzg(), bzh(), bzi(), bzj() As Decimal
    Private bzk(), bzl(), bzm(), bzn() As String
    Private bzt, cbg As String
    Private cab, cac, cad, cae, caf, cag, cah As Integer
    Private caj, cak, cal, cam, can As Decimal
    Private cao, cap As String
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
