Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

    ' Query parts and texts of the statement (F거래처) and invoice (F강제발행) listings.
    Private HJflag, mDisp발행분면세, s추가조건, s일부조건, spc1 As String
    Private nm코드표시 As Integer
    Private s권한, pub_s회사코드 As String

    ' The voucher-entry conditions that F거래처 tests against cb전표입력분조건.SelectedIndex.
    Private Enum inJUNPO_BUNGI
        매출합지금액
        매출
        현금
    End Enum

End Class
