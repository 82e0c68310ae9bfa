' Holds the form's shared state: the option string with its key and default, job and progress
' flags, the totals accumulators, and the per-partner parallel lists used when the file is
' written. The two resets treat these lists differently. File_Clear empties the pass lists in
' place between passes and leaves the file lists and sums to run on. F합계표초기화 gives every
' totals-sheet list a new ArrayList, so the lookups that fill those lists find nothing left from
' an earlier run.
Imports System.Data.OleDb

Partial Public Class BugaJib

#Region " 옵션, 진행 상태 "
    ''' <summary>
    ''' The option string as read at load (IR출력_Load), its setting key and its default: card link,
    ''' e-invoice, slips, cb조건 index (2), period code, grouping code, issue filter, sort flag.
    ''' </summary>
    Dim cfgset As String = ""
    Const CFG_초기값항목 As String = "BugaJib초기값"
    Const CFG_초기값기본 As String = "0000000000"
    Dim F초기값모두저장중 As Boolean
    Dim btnControls As Object()
    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so its Length can be read before anything is
    ''' assigned to it.
    ''' </summary>
    Dim arr_ctl As Object() = New Object() {}
    Dim ck체크중 As Boolean

    Dim Thr As System.Threading.Thread
    Dim ntime As Integer
    Dim nPos As Integer
    Dim PBarCount As Integer
    Dim ok2process As Boolean
    Dim not_ok2process As Boolean
    Dim bTBF As Boolean
    Dim f3Jib As frmPRINT
    Dim BFdt1dt2 As String = ""
#End Region

#Region " 인쇄(합계표) "
    Dim gdch As String
    Dim gdcha As String
    Dim gdtm1 As Integer
    Dim gdtm2 As Integer
    Dim dbstr3 As String
    Dim dbcon As OleDbConnection
    Dim ds_거래처DB As DataSet
    Dim da_거래처DB As OleDbDataAdapter
    Dim DV_거래처DB As DataView

    ''' <summary>
    ''' In a Dim with several names the closing As applies to each one, so every total here is
    ''' Decimal and starts at zero.
    ''' </summary>
    Dim 총면세합, 총면세부가세, 총면세구매금액, 총면세건수 As Decimal
    Dim 총전체건수, 총전체금액, 총전체부가세, 총전체구매금액 As Decimal
    Dim 총과세합, 총과세부가세, 총과세구매금액 As Decimal
    Dim 총기타합, 총기타부가세, 총기타구매금액 As Decimal

    ''' <summary>
    ''' These declarations have no New, so each arr집계 list is Nothing until something assigns it.
    ''' </summary>
    Dim arr집계A01, arr집계A02, arr집계A03, arr집계A04, arr집계A05, arr집계A06, arr집계A07, arr집계A08, arr집계A09, arr집계A10 As ArrayList
    Dim arr집계A11, arr집계A12, arr집계A13, arr집계A14, arr집계A15, arr집계A16, arr집계A17, arr집계A18, arr집계A19, arr집계A20 As ArrayList
    Dim arr집계B01, arr집계B02, arr집계B03, arr집계B04, arr집계B05, arr집계B06, arr집계B07, arr집계B08, arr집계B09, arr집계B10 As ArrayList
    Dim arr집계B11, arr집계B12, arr집계B13, arr집계B14, arr집계B15, arr집계B16, arr집계B17, arr집계B18, arr집계B19, arr집계B20 As ArrayList
    Dim arr집계C01, arr집계C02, arr집계C03, arr집계C04, arr집계C05, arr집계C06, arr집계C07, arr집계C08, arr집계C09, arr집계C10, arr집계C11, arr집계C12 As ArrayList
    Dim arr집계C13, arr집계C14, arr집계C15, arr집계C16, arr집계C17, arr집계C18, arr집계C19, arr집계C20, arr집계C21, arr집계C22, arr집계C23, arr집계C24 As ArrayList
#End Region

#Region " 파일작성 "
    Dim SV_BDATE1, SV_BDATE2 As String
    Dim SV_BYY1, SV_BYY2 As String
    Dim B회계년도1, B회계년도2 As Integer
    Dim drCN As OleDbConnection
    Dim arrBuseo As DataView
    Dim wk As String
    Dim cc As String
    Dim key구분 As Integer
    Dim index As Integer
    Dim bil_doc As Integer

    ''' <summary>
    ''' Parallel lists per partner of one pass (A_), of the file (B_), and the pass totals.
    ''' </summary>
    Dim A_SAUP, A_GWAN, A_BUSEO, A_NAME, A_CASH, A_CHIT, A_JAN, A_AMT, A_MAEC, A_JEONPY As New ArrayList
    ''' <summary>
    ''' As New with several names gives each name its own ArrayList, so clearing or filling one
    ''' leaves the others alone.
    ''' </summary>
    Dim A_SAUP_jan, A_NAME_jan, A_CASH_jan, A_CHIT_jan, A_JAN_jan, A_AMT_jan As New ArrayList
    Dim A_SAUP_ju As New ArrayList
    Dim B_SAUP, B_SAUPNAME, B_GWANNAME, B_GWANCODE, B_CASH, B_CHIT, B_GCOUNT As New ArrayList
    ''' <summary>
    ''' Decimal sums start at zero, and File_Clear does not reset them.
    ''' </summary>
    Dim sum_count, sum_maech, sum_maeip As Decimal
    Dim sum_jucount, sum_juip, sum_jucash As Decimal

    ''' <summary>
    ''' Empties the A_ lists before a pass reads its slips; the B_ lists and sums run on over both passes.
    ''' </summary>
    Private Sub File_Clear()
        ' The temporary array holds references to all 17 A_ lists, so Clear empties the lists
        ' themselves. Any new A_ list must be added here, or its entries carry into the next pass.
        For Each a As ArrayList In New ArrayList() {A_SAUP, A_GWAN, A_BUSEO, A_NAME, A_CASH, A_CHIT, A_JAN, A_AMT, A_MAEC, A_JEONPY, _
                                                    A_SAUP_jan, A_NAME_jan, A_CASH_jan, A_CHIT_jan, A_JAN_jan, A_AMT_jan, A_SAUP_ju}
            a.Clear()
        Next
    End Sub
#End Region

#Region " 합계표 "
    ''' <summary>
    ''' Starts every list of the totals sheet (F합계표작성) empty, so a second run does not add to the first.
    ''' </summary>
    Private Sub F합계표초기화()
        수출상호 = New ArrayList : 수출거래월 = New ArrayList : 수출건수 = New ArrayList : bit = New ArrayList : 수출관리코드 = New ArrayList : 수출검색키 = New ArrayList : biw = New ArrayList : 수출소재지 = New ArrayList
        수출공급가 = New ArrayList : 수출세액 = New ArrayList : 전표상호 = New ArrayList : 전표거래월 = New ArrayList : 전표건수 = New ArrayList : 전표계산서번호 = New ArrayList : 전표관리코드 = New ArrayList : 전표검색키 = New ArrayList
        전표사업자번호 = New ArrayList : 전표소재지 = New ArrayList : 전표공급가 = New ArrayList : 전표세액 = New ArrayList : 카드대장상호 = New ArrayList : 카드대장거래월 = New ArrayList : 카드대장건수 = New ArrayList : 카드대장계산서번호 = New ArrayList
        카드대장관리코드 = New ArrayList : 카드대장검색키 = New ArrayList : 카드대장사업자번호 = New ArrayList : 카드대장소재지 = New ArrayList : 카드대장공급가 = New ArrayList : 카드대장세액 = New ArrayList : bju = New ArrayList : bjv = New ArrayList
        ' A new list is assigned rather than Clear being called, so a reference taken to an old
        ' list keeps its contents. F전자계산서읽기 finds entries by IndexOf on these lists and adds to
        ' any match, so without this reset a second run would fold into the first run's figures.
        bjw = New ArrayList : bjx = New ArrayList : bjy = New ArrayList : bjz = New ArrayList : bkb = New ArrayList : bkc = New ArrayList : bkd = New ArrayList : 카드상호 = New ArrayList
        카드거래월 = New ArrayList : 카드건수 = New ArrayList : 카드계산서번호 = New ArrayList : 카드검색키 = New ArrayList : 카드사업자번호 = New ArrayList : 카드소재지 = New ArrayList : 카드공급가 = New ArrayList : 카드세액 = New ArrayList
        시간외상호 = New ArrayList : 시간외거래월 = New ArrayList : 시간외건수 = New ArrayList : 시간외계산서번호 = New ArrayList : 시간외검색키 = New ArrayList : 시간외사업자번호 = New ArrayList : 시간외소재지 = New ArrayList : 시간외공급가 = New ArrayList
        시간외세액 = New ArrayList : bkw = New ArrayList : bky = New ArrayList : bkz = New ArrayList : bla = New ArrayList : blc = New ArrayList : bld = New ArrayList
    End Sub
#End Region

End Class
