Partial Class frmSPACE
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Fp세금_합계금액 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp세금_합계금액S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp세금_책번호 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp세금_책번호S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp세금_상호 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp세금_상호S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp세금_품목 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp세금_품목S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp세금_작성일 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp세금_작성일S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt여백정보호출 As System.Windows.Forms.Button
    Friend WithEvents ck격자선 As System.Windows.Forms.CheckBox
    Friend WithEvents ck48라인 As System.Windows.Forms.CheckBox
    Friend WithEvents Fp거래_상호 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래_상호_S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt테스트인쇄 As System.Windows.Forms.Button
    Friend WithEvents Fp거래_품목48 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래_품목 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래_품목48S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp거래_품목S As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Fp회계전표 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS회계전표 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt기본폰트 As System.Windows.Forms.Button
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents up윗여백 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents up하단조정 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lb왼쪽여백 As System.Windows.Forms.Label
    Friend WithEvents up왼쪽여백 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PrtDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents lb양식종류 As System.Windows.Forms.Label
    Friend WithEvents cb프린터모델 As System.Windows.Forms.ComboBox
    Friend WithEvents cb폰트 As System.Windows.Forms.ComboBox
    Friend WithEvents ck공통폰트사용 As System.Windows.Forms.CheckBox
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents bt4등분거래명세표 As System.Windows.Forms.Button
    Friend WithEvents bt축산업체용 As System.Windows.Forms.Button
    Friend WithEvents pb확인 As System.Windows.Forms.PictureBox

    Public ROOTSEL As Integer
    Public n시작위치 As Integer
    Public ck끝페이지총계 As Boolean
    Public f As fp유틸
    Public p거래표광고문구 As String
    Public p지점이동공급자 As String
    Public is확인인쇄 As Boolean
    Public is공거래표인쇄 As Boolean
    Public is매입 As Boolean
    Public is개별환경적용 As Boolean
    Public is미리보기 As Boolean
    Public is공급자란인쇄 As Boolean
    Public is도장인쇄 As Boolean
    Public p대표비고1_삭제용 As String
    Private m_isLoaded As Boolean
    Private strValue01 As String
    Private strValue02 As String
    Private strValue03 As String
    Private strValue04 As String
    Private strValue05 As String
    Private strValue06 As String
    Private strValue07 As String
    Private strValue08 As String
    Private strValue09 As String
    Private strValue10 As String
    Private strValue11 As String
    Private strValue12 As String
    Private strValue13 As String
    Private strValue14 As String
    Private strValue15 As String
    Private strValue16 As String
    Private strValue17 As String
    Private strValue18 As String
    Private strValue19 As String
    Private strValue20 As String
    Private list01 As ArrayList
    Private list02 As ArrayList
    Private list03 As ArrayList
    Private list04 As ArrayList
    Private list05 As ArrayList
    Private strValue21 As String
    Private strValue22 As String
    Private strValue23 As String
    Private strValue24 As String
    Private strValue25 As String
    Private strValue26 As String
    Private strValue27 As String
    Private strValue28 As String
    Private strValue29 As String
    Private strValue30 As String
    Private strValue31 As String
    Private strValue32 As String
    Private list06 As ArrayList
    Private list07 As ArrayList
    Private list08 As ArrayList
    Private list09 As ArrayList
    Private strValue33 As String
    Private strValue34 As String
    Private intValue1 As Integer
    Private intValue2 As Integer
    Private intValue3 As Integer
    Private currentSheet As FarPoint.Win.Spread.SheetView
    Private font1 As System.Drawing.Font
    Private font2 As System.Drawing.Font
    Private font3 As System.Drawing.Font
    Private font4 As System.Drawing.Font
    Private font5 As System.Drawing.Font
    Private textCell1 As FarPoint.Win.Spread.CellType.TextCellType
    Private textCell2 As FarPoint.Win.Spread.CellType.TextCellType
    Private textCell3 As FarPoint.Win.Spread.CellType.TextCellType
    Private flag1 As Boolean
    Private flag2 As Boolean
    Private tableValues As String(,)
    Private strValue35 As String
End Class
