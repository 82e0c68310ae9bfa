' Declares the per-instance state that the WS_TioSeek routines share, grouped under comments
' naming the routine that uses each group. Because the fields live on the instance and nothing
' here resets them, a value one call writes stays in place for later calls on that instance, so
' callers must set what a routine reads before calling it.
Partial Public Class WS_TioSeek

    ' TGPR: the fields of the request key and the column flags read from field 12 (suupJa).
    Private 스캔전표번호 As String
    Private 발행자ID, rtotyp, hposan, eobuhs, sangho_bunho, iado, 양식구분 As Integer
    Private sonkgg, hamsae As Decimal
    Private rsangho, rdaepo, rsaupn, rjongk, ruptae, rupjong, rjuso, rdamdang As String
    Private seonta As Boolean
    Private Wtp, erromsg, s_best, 발송처 As String
    Private mu_iljaDeuliral, mu_iljaYongbanwi, mu_iljaSaripoom, mu_filteSay, mu_filT3, mu_filT333, mu_filT6, mu_filsun, mu_filST, mu_filST45, mu_ittyo, mu_ittyoSP1, mu_ittyoSP2, mu_ittyoSP3, mu_ittstd, mu_ittstdSP1, mu_ittstdSP2, mu_ittdan, mu_ittdanSP1, mu_ittdanSP2, mu_ittba, mu_ittsu, mu_ittkg, mu_ittgong, mu_ittse, mu_ittbi, mu_ittbiSP1, mu_ittbiSP2, mu_ittbu, mu_ittho, mu_ittdae, mu_ittnam, mu_ittdantxt, mu_ittTxt, mu_ittyou, mu_ittgi, mu_ittgong99, mu_ittmun, mu_ittmemo, mu_ittBC, mu_ittRP, mu_ittGG As Boolean
    Private crp As Dr_Web
    Private cfp As Cfps
    Private nDanData, nDayData As Object(,)

    ' ETAX_Send: the request fields and the issue flags that its helper routines share.
    Private s발행일자, s역발행부분, s발행구분, s물품명, s공급자선택, s공급받는자주소, sv물품명, sup_addr As String
    Private 일련번호, i거래처번호, i공급자번호, i계정과목, i작성일자 As Integer
    Private sv정발행, sv역발행, sv생성방법, sv면세, sv영세율 As Boolean
    Private bv해제, bv변경, bv면세구분, bv영세구분, bv과세구분, bv생성번호 As Boolean
    Private sv거래처전체금액, sv거래처전체금액_세액 As Decimal
    Private wsEnv As Dr_Web
    Private vbGrdA, vbGrdB As Cfps

    ' TioSPR_Load
    Private idr_CD매출마감일 As String
    Private idr_CD계산서자동, idr_CD부가세신고, idr_CD계약명칭_계산서, idr_CD취소계산서자동, xC복수공급자 As Integer
    Private drDB As Dr_Web

    ' 거래처원장 (WS_TioSeek.VoucherSummary)
    Private Grid As Cfps
    Private gd As DataTable
    Private 전표입력종류, 감사지점 As Integer
    Private 기간From, 기간To As String

    ' GetPrintHeader and the item columns (WS_TioSeek.PrintHeader and WS_TioSeek.ItemRows)
    Private conn, oWeb As Dr_Web
    Private nSEQNO As Integer
    Private aPrtMap, arr품목출력필드 As Object(,)
    Private bPRNT_FORMAT1, bPRNT_FORMAT2, bPRNT_FORMAT3, bSKIP헤더 As Boolean
    Private nPRINT_TYPE, n적요모드 As Integer
    Private sSYA8_ADD, sdATE, aie_보험자부호, aie_피보험자부호, t_보험자부호, sBUNHO_ES, sS의사성명 As String
    ''' <summary>
    ''' F품목란 sets s기본단위 only while it is empty, so it must be cleared before a new default can take
    ''' effect.
    ''' </summary>
    Private s기본단위, s전표번호 As String
    Private nBF4 As Integer
    ''' <summary>
    ''' F품목란's tax columns multiply d11 by these rates, so a rate of 0.1 yields ten percent of the
    ''' amount.
    ''' </summary>
    Private d정상율, d반품율 As Decimal

End Class
