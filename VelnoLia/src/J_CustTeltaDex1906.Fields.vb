Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ' Grid column maps and column numbers that the row handlers read.
    Private ColMap, 열관리 As fp유틸
    Private rC1, rC2, rG1, rG2, 품목열, 거래처열, 품목명열, 구분열 As Integer

    ' Slip writing (J_CustTeltaDex1906.Ledger): the base customer and account, the stock sequence and the counters.
    Private 기준거래처, 기준계정, 수불순번, 현재처리수, 총처리수, aapj As Integer
    Private 전표출력, 첫행처리, 화면로딩완료, 변경, edtch2, XBCTCHLT, aaro As Boolean
    Private 사원번호버퍼, 전표번호버퍼, 은행가systemTag, SACODE, SANAME, aapt As String
    Private aarn(2), ItemArr(2) As String
    Private aaCOLORJ As System.Drawing.Color
    Private color_Aqua As System.Drawing.Color = System.Drawing.Color.Aqua
    Private SearchTime As Date

End Class
