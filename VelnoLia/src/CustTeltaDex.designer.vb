<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt계좌거래내역 As System.Windows.Forms.Button
    Friend WithEvents tm결과찾기 As System.Windows.Forms.Timer
    Friend WithEvents bt리스트검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents tm자동검색 As System.Windows.Forms.Timer
    Friend WithEvents lb조회일시 As System.Windows.Forms.Label
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt예금주 As System.Windows.Forms.Button
    Friend WithEvents tb예금주계좌 As System.Windows.Forms.TextBox
    Friend WithEvents lb예금주 As System.Windows.Forms.Label
    Friend WithEvents cb은행코드 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
    Friend WithEvents btDB검색 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt이체등록 As System.Windows.Forms.Button
    Friend WithEvents cb입출금 As System.Windows.Forms.ComboBox
    Friend WithEvents bt액셀출력 As System.Windows.Forms.Button
    Friend WithEvents gb매출전표작성 As System.Windows.Forms.GroupBox
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    Friend WithEvents bt매출 As System.Windows.Forms.Button
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents bt품목선택 As System.Windows.Forms.Button
    Friend WithEvents bt전표연결 As System.Windows.Forms.Button
    Friend WithEvents bt검색열지우기 As System.Windows.Forms.Button
    Friend WithEvents lb품목코드 As System.Windows.Forms.Label
    Friend WithEvents bt품명지우기 As System.Windows.Forms.Button
    Friend WithEvents bt거래처지우기 As System.Windows.Forms.Button
    Friend WithEvents bt품목붙여넣기 As System.Windows.Forms.Button
    Friend WithEvents bt거래처붙여넣기 As System.Windows.Forms.Button
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    Friend WithEvents tm1000ms컨트롤 As System.Windows.Forms.Timer
    Friend WithEvents bt검색붙여넣기 As System.Windows.Forms.Button
    Friend WithEvents lb합계 As System.Windows.Forms.Label
    Friend WithEvents fpCopy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpCopyS As FarPoint.Win.Spread.SheetView
    Friend WithEvents lb지연시간 As System.Windows.Forms.Label
    Friend WithEvents gb안내 As System.Windows.Forms.GroupBox
    Friend WithEvents lst안내 As System.Windows.Forms.ListBox
    Friend WithEvents fp가수금 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp가수금S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt저장된계좌조회 As System.Windows.Forms.Button
    Friend WithEvents cb조회계좌 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt검색법도움말 As System.Windows.Forms.Button
    Friend WithEvents ctFAQ As System.Windows.Forms.ContextMenu
    Friend WithEvents ctmJavaCheck As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm도움말 As System.Windows.Forms.MenuItem

    Private cov As String
    Private str값2 As String
    Private str값3 As String
    Private str값4 As String
    Private str값5 As String
    Private int값1 As Integer
    Private str값6 As String
    Private cpc As Boolean
    Private lst값1 As System.Collections.Generic.List(Of String)
    Private lst값2 As System.Collections.Generic.List(Of String)
    Private str값7 As String
    Private str값8 As String
    Private psi실행정보 As System.Diagnostics.ProcessStartInfo
    Private prc실행 As System.Diagnostics.Process
    Private str값9 As String
    Private str값10 As String
    Private str값11 As String
    Private str값12 As String
    Private str값13 As String
    Private dt시작시간 As DateTime
    Private dt종료시간 As DateTime
    Private ts경과시간 As TimeSpan
    Private cpr As String
    Private cps As String
    Private cpt As String
    Private cpu As String
    Private fpU As fp유틸
    Private cpw As fp유틸
    Private cpx As fp유틸
    Private bln값2 As Boolean
    Private bln값3 As Boolean
    Private dt조회시간 As DateTime
    Private int값2 As Integer
    Private bln값4 As Boolean
    Private bln값5 As Boolean
    Private bln값6 As Boolean
    Private arr값1 As String()
    Private arr값2 As Object()
    Private str값18 As String
    Private str값19 As String
    Private str값20 As String
    Private str값21 As String
    Private str값22 As String
    Private str값23 As String
End Class
