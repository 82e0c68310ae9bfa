Partial Public Class ITEMWON
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callers add the item codes to al품목코드기억 right after New; n본지점지정 -1 keeps the first
    ''' branch entry.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        al품목코드기억 = New ArrayList
        n본지점지정 = -1
    End Sub

    '------------------------------
    '원장 자료 (FillLedgerSheet)
    '------------------------------
    ''' <summary>
    ''' One entry per ledger row of the item, parallel arrays read by FillLedgerSheet at one index.
    ''' SCMT starts empty, so a ledger with no rows prints its header and totals only.
    ''' </summary>
    Private SCMT() As String = New String() {}  '일자
    Private SCMD(), SCMA(), SCMB(), SCRE() As String
    Private SCEX2(), SCEX3(), SCEX4(), SCAVAT(), SCLINK() As String
    Private SCBT4(), SCBT7(), SCBT8(), SCNOT(), SCAX1(), SCAX2(), SCPWR(), SCOPR() As String
    Private SCBX2(), SCBX3() As Integer        '출고지점, 입고지점
    Private SCBJ() As Integer                  '거래구분
    Private SCBN() As Integer
    Private SCDS(), SCAMT(), SCPANA(), SCPANB(), SCEX1() As Decimal  '수량, 금액

    ''' <summary>
    ''' The current row's values, copied from the arrays above at the top of each pass.
    ''' </summary>
    Private curMT, curMD, curMA, curMB, curRE As String
    Private curBX2, curBX3, curBJ, curBN As Integer
    Private curDS, curAMT, curPANA, curPANB, curEX1 As Decimal

    ''' <summary>
    ''' Running balances and totals that FillLedgerSheet moves row by row; kindTotal is indexed by
    ''' the kind groups 1 to 10.
    ''' </summary>
    Private balQty1, balQty2, balQty3, balAmt, sumAmt As Decimal
    Private costBalance, saleCostSum, buyQtySum, buyCostSum, dcCostSum As Decimal
    Private kindTotal(10) As Decimal
    Private headTitle As String = ""   '이월행 제목

    ''' <summary>
    ''' The print form (frm) whose column layout FillLedgerSheet writes through.
    ''' </summary>
    Private ReadOnly Property colMap As frmPRINT
        Get
            Return frm
        End Get
    End Property

    Private Const CS_PRT3 As String = "ITEMWON양식"  '출력양식 설정키 (폼로드시 읽는 키)
End Class
