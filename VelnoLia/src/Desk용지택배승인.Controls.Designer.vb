Partial Class Desk용지택배승인
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄해제 As System.Windows.Forms.Button
    Friend WithEvents CdUnZipNET1 As CDUnZipNET
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt택배엑셀 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents cb발송완료 As System.Windows.Forms.ComboBox
    Friend WithEvents Fp외부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp외부S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt송장번호불러오기 As System.Windows.Forms.Button
    Friend WithEvents dt송장번호 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt송장조회 As System.Windows.Forms.Button
    Friend WithEvents bt승인취소 As System.Windows.Forms.Button
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lb다운로드중 As System.Windows.Forms.Label
    Friend WithEvents ck전체보기 As System.Windows.Forms.CheckBox
    Friend WithEvents ck주문발송 As System.Windows.Forms.CheckBox
    Friend WithEvents bt문자발송 As System.Windows.Forms.Button
    Friend WithEvents bt송장전송 As System.Windows.Forms.Button

    Private workerThread As System.Threading.Thread
    Private flag1 As Boolean
    Private flag2 As Boolean
    Private text1 As String
    Private text2 As String
    Private text3 As String
    Private text4 As String
    Private text5 As String
    Private count1 As Integer
    Private text6 As String
    Private text7 As String
    Private text8 As String
    Private text9 As String
    Private text10 As String
    Private text11 As String
    Private text12 As String
    Private text13 As String
    Private text14 As String
    Private text15 As String
    Private text16 As String
    Private odbcConnection As System.Data.Odbc.OdbcConnection
    Private connectionString As String
    Private odbcCommand As System.Data.Odbc.OdbcCommand
    Private odbcReader As System.Data.Odbc.OdbcDataReader
    Private sqlText As String
    Private items1 As String()
    Private comboCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private comboCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private comboCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private items2 As String()
    Private items3 As String()
    Private items4 As String()
    Private text17 As String
    Private text18 As String
    Private text19 As String
    Private text20 As String
    Private text21 As String
    Private text22 As String
    Private flag3 As Boolean
    Private count2 As Integer
    Private text23 As String
    Private text24 As String
    Private text25 As String
    Private text26 As String
    Private flag4 As Boolean
    Private flag5 As Boolean
    Private list1 As System.Collections.ArrayList
    Private count3 As Integer
    Private count4 As Integer
    Private fpUtil As fp유틸
End Class
