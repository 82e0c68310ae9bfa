Partial Public Class GURMAN

    ''' <summary>
    ''' True while a print job runs (F실행상태설정 has switched the form to running), so the option handlers
    ''' leave the inputs alone.
    ''' </summary>
    Private Function 입력금지상태() As Boolean
        Return Timer1.Enabled
    End Function

#Region " 복수거래처출력 "
    ''' <summary>
    ''' State of the multi-partner print (복수거래처출력): the kept partners in sheet order with one
    ''' DataTable each in xa거래일 (nLastIdxDT the newest, WheDT the one being read), the chosen
    ''' form (nPRN폼), the period as slip-number prefixes, the month labels of the summary rows,
    ''' the print windows and the partner fields shown on each sheet.
    ''' </summary>
    Private 순서배열() As Integer = New Integer() {}
    Private xa거래일 As New ArrayList
    Private nLastIdxDT As Integer
    Private WheDT As DataTable
    Private a전표 As DataTable
    Private a전표테이블 As Integer
    Private 호표시 As String = ""
    Private nPRN폼 As Integer
    Private ntmp As Integer
    Private yymmdd전표시 As String = ""
    Private yymmdd전표 As String = ""
    Private nowYYMM1 As String = ""
    Private 전월YYMM As String = ""
    Private 전전월YYMM As String = ""
    Private a월(9, 2) As String
    Private fpPRINT As frmPRINT
    Private fpPRINT3 As frmPRINT
    Private Temp_Title As String = ""
    Private PBar1_Variable As Integer
    Private bl_복수거래처Flag As Boolean
    Private 사업번호, 관리번호, 전화번호, 팩스번호, 주소, 담당, EMAIL, 휴대폰 As String
    ''' <summary>
    ''' The chosen form's layout array and the setting keys its widths are saved under.
    ''' </summary>
    Private Temp_aU As Array
    Private Temp_KEY As String = ""
    Private Temp_SUBKEY As String = ""
#End Region

#Region " 자재별수불부 (sub_자재별수불부_제품별) "
    ''' <summary>
    ''' State of the per-product stock ledger: the yearly tables read (cfgWinTblList, arrINTBLstart
    ''' to arrINTBLend) with their counts (cfgWinVar), the running and carried totals, the current
    ''' slip's kind and parties, the inbound ratio columns and the sheets being filled.
    ''' </summary>
    Private cfgWinTblList() As String = New String() {}
    Private cfgWinVar() As Decimal = New Decimal() {}
    Private arrINTBLstart, arrINTBLend As Integer
    Private sSaveTable As String = ""
    Private s기준년월 As String = ""
    Private PRINT_MODEL As Integer
    Private s구분전표, s상대방, s조정구분 As Integer
    Private nIn1, nOut1, nSumIn, nSumSell, nSumInOld, nSumSellOld As Decimal
    Private nTotCnt, nTotCntOld, nTotCntNew, nTotInOld, nRemainOld As Decimal
    Private nRes1, nRes2, nRes3, nRes4, nRes5, nRes6 As Decimal
    Private nn, AddCnt As Integer
    Private bInitIn, bInitOut As Boolean
    Private sel입고1, sel입고2, sel입고3, sel입고4, sel입고5 As String
    Private ss전체테이블ArrayList As New ArrayList
    Private grid_ss전체테이블 As DataTable
    Private grid_copy As DataTable
    Private ss양식명 As frmPRINT
    Private s제품명 As String = ""
    Private s제품코드 As String = ""
    Private s상세제품코드 As String = ""
#End Region

End Class
