Imports VelnoLia.FpUtil
Imports VelnoLia.Util
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    'Windows Form Designer에 필요합니다.

    ''' <summary>
    ''' This is the only Public field, so code outside this form can read or set it. The fields
    ''' declared with Dim at class level are Private under VB rules, the same as those marked
    ''' Private.
    ''' </summary>
    Public 예약거래ddate조건 As String
    Dim wild As Integer
    Dim old전표번호 As String
    Private lg지사 As Integer
    Private lg지사명 As String

    Private xip발행번호 As String
    Private xip관리번호 As String
    Private xip세금계산서번호 As String

    Dim vat장부번호 As String
    '문자열 비교를 위한 변수
    Dim vat거br_code As String
    Dim vat거br_name As String
    '출력원리 계산 변수들
    Dim aphx As Integer
    Dim vat배수 As Integer   'each  계산서의 한계 레코드 건수 ex) 30건 (vantype에 의해서 결정됨)
    '현재 계산서에 출력할 실제 건수
    Dim vat출력갯수 As Integer
    '은행 총 건수
    Dim apia As Integer
    '현재 계산서 출력 번호
    Dim vat현재페이지 As Integer

    Dim vat모든건수 As Integer
    Dim apid As Integer

    ''' <summary>
    ''' Money totals are Decimal, which keeps base-ten amounts exact when added up. The counts and
    ''' page numbers above are Integer.
    ''' </summary>
    Dim apie As Decimal
    Dim vat소득 As Decimal
    Dim vat주세 As Decimal
    Dim apih As Decimal
    Dim apii As Decimal    '지기와 상계한 후 실제 지급할 액

    Dim vat암호 As Integer
    Dim vat장부구분 As Integer
    Dim pair_cnt As Integer
    Dim pair_val As Integer

    Dim apin As String
    Dim apio As String
    Dim apip As Integer
    Private apiq As Integer
    Private v전표번호 As String
    Private v사원_id As String
    Private v발행일 As String
    Private lc_vats거br_name As String
    Private sg_total As Boolean
    Private sg_filter As Boolean
    Private Ch발행내역 As Boolean
    Private Ch사원합산처리 As Boolean
    Dim ck품목별합산처리_value As Boolean
    ''' <summary>
    ''' Dt, Da and Dv start as Nothing. Each needs an assignment before any of its members is used,
    ''' or a NullReferenceException is thrown.
    ''' </summary>
    Dim apja As DataTable
    Dim apjb As OleDb.OleDbDataAdapter

    Dim apjc As Data.DataView
    ' 기존값 유지
    Dim vat배열() As Collections.ArrayList
    ''' <summary>
    ''' These arrays are declared without bounds, so each is Nothing until it is sized with ReDim or
    ''' assigned. p_수량 and p_단가 hold whole numbers only, while the amount and tax arrays are
    ''' Decimal.
    ''' </summary>
    Dim p_품명 As String()
    Dim p_수량 As Integer()
    Dim p_단가 As Integer()
    Dim p_금액 As Decimal()
    Dim p_공급가액 As Decimal()
    Dim p_주세 As Decimal()
    Dim p_부가세 As Decimal()
    Dim p_건수 As Integer()
    Dim p_적요 As String()
    Dim p_적요2 As String()
    Dim fp1 As fp유틸
    Dim fp2 As fp유틸
    ''' <summary>
    ''' ComboBoxCellType is the FarPoint cell type that turns sheet cells into drop-down lists.
    ''' </summary>
    Private combo As ComboBoxCellType
    '텍스트박스에 입력된 내용을 변환시KEY리턴할 변수 
    Private nReturnRow As Integer

    ''' <summary>
    ''' This is an array of cell types that stays Nothing until sized, and it is separate from the
    ''' single combo field above.
    ''' </summary>
    Dim apjs As ComboBoxCellType()
    Dim gb집계방법2_value As String
    Private strVatNo가능 As String '############전산화법령개정########
    '##### select relation_REFRESH #####
    Private apjv As GS_Selector

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method and treat it as non-user code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is disposed only on the explicit Dispose path, not from a finalizer, and only
        ' if the container was created. When disposing is False, the managed objects it holds may
        ' already have been finalized.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This line is reached on both paths, so the base Form always releases its window handle
        ' and child controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
