Imports VelnoLia.XcardAPi
Imports System.Data.SqlClient
Imports System.Net.Json
Partial Public Class XCARD
#Region " Windows Form에서 생성한 코드 "

  Inherits System.Windows.Forms.Form

  'Form에서 dispose를 재정의하여 구성 요소 목록을 정리합니다.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Managed components are released only when disposing is True, which means an explicit Dispose
    ' call; on the finalizer path other managed objects may already be finalized, so they are left
    ' alone.
    If disposing Then
      ' components stays Nothing when the designer adds no container-owned components, so this
      ' check prevents a NullReferenceException.
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    ' The base call runs on both paths, so the form's window handle and its own resources are
    ' always freed after the container.
    MyBase.Dispose(disposing)
  End Sub

  'Windows Form 디자이너에 필요합니다.
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' Friend WithEvents lets any method in this partial class attach handlers with a Handles clause,
  ''' and reassigning the field moves those handlers to the new object. The spread control and a
  ''' SheetView are held as separate fields, so cells can be reached through the sheet without going
  ''' through the control.
  ''' </summary>
  Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
  Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
  Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
  Friend WithEvents tb검색 As System.Windows.Forms.TextBox
  Friend WithEvents bt검색 As System.Windows.Forms.Button
  Friend WithEvents bt종료 As System.Windows.Forms.Button
  Friend WithEvents bt승인일시 As System.Windows.Forms.Button
  Friend WithEvents dt승인일 As System.Windows.Forms.DateTimePicker
  Friend WithEvents bt카드번호 As System.Windows.Forms.Button
  Friend WithEvents tb카드번호 As System.Windows.Forms.TextBox
  Friend WithEvents bt승인금액 As System.Windows.Forms.Button
  Friend WithEvents bt거래처 As System.Windows.Forms.Button
  Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
  Friend WithEvents tb승인번호 As System.Windows.Forms.TextBox
  Friend WithEvents bt승인번호 As System.Windows.Forms.Button
  Friend WithEvents tb카드회사 As System.Windows.Forms.TextBox
  Friend WithEvents Button9 As System.Windows.Forms.Button
  Friend WithEvents tb비고 As System.Windows.Forms.TextBox
  Friend WithEvents Button10 As System.Windows.Forms.Button
  Friend WithEvents bt추가 As System.Windows.Forms.Button
  Friend WithEvents bt수정 As System.Windows.Forms.Button
  Friend WithEvents bt삭제 As System.Windows.Forms.Button
  Friend WithEvents tb승인금액 As System.Windows.Forms.TextBox
  Friend WithEvents bt저장 As System.Windows.Forms.Button
  ''' <summary>
  ''' WinForms radio buttons that share a parent container uncheck each other automatically, so the
  ''' group box each one is placed in decides which choices exclude each other.
  ''' </summary>
  Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
  Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
  Friend WithEvents bt카드대장인쇄 As System.Windows.Forms.Button
  Friend WithEvents gb검색 As System.Windows.Forms.GroupBox
  Friend WithEvents gb입력 As System.Windows.Forms.GroupBox
  Friend WithEvents bt승인일이후읽기 As System.Windows.Forms.Button
  Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents ck추가시공백으로초기화 As System.Windows.Forms.CheckBox
  Friend WithEvents gb과세면세 As System.Windows.Forms.GroupBox
  Friend WithEvents gb매출매입 As System.Windows.Forms.GroupBox
  Friend WithEvents rd영세 As System.Windows.Forms.RadioButton
  Friend WithEvents rd면세 As System.Windows.Forms.RadioButton
  Friend WithEvents rd과세 As System.Windows.Forms.RadioButton
  Friend WithEvents bt부가세 As System.Windows.Forms.Button
  Friend WithEvents tb과세금액 As System.Windows.Forms.TextBox
  Friend WithEvents bt과세금액 As System.Windows.Forms.Button
  Friend WithEvents cb할부개월수 As System.Windows.Forms.ComboBox
  Friend WithEvents tb승인시각 As System.Windows.Forms.TextBox
  Friend WithEvents tb봉사료 As System.Windows.Forms.TextBox
  Friend WithEvents bt봉사료 As System.Windows.Forms.Button
  Friend WithEvents tb승인취소시각 As System.Windows.Forms.TextBox
  Friend WithEvents bt승인취소일시 As System.Windows.Forms.Button
  Friend WithEvents dt승인취소일 As System.Windows.Forms.DateTimePicker
  Friend WithEvents tb사업번호 As System.Windows.Forms.TextBox
  Friend WithEvents Button3 As System.Windows.Forms.Button
  Friend WithEvents gb승인 As System.Windows.Forms.GroupBox
  Friend WithEvents rd승인 As System.Windows.Forms.RadioButton
  Friend WithEvents rd승인취소 As System.Windows.Forms.RadioButton
  Friend WithEvents Button5 As System.Windows.Forms.Button
  Friend WithEvents tb단말기번호 As System.Windows.Forms.TextBox
  Friend WithEvents gb신용현금 As System.Windows.Forms.GroupBox
  Friend WithEvents rd신용카드 As System.Windows.Forms.RadioButton
  Friend WithEvents rd현금영수증 As System.Windows.Forms.RadioButton
  Friend WithEvents cb매입용카드구분 As System.Windows.Forms.ComboBox
  Friend WithEvents rd전체보기 As System.Windows.Forms.RadioButton
  Friend WithEvents rd매출만 As System.Windows.Forms.RadioButton
  Friend WithEvents rd매입만 As System.Windows.Forms.RadioButton
  Friend WithEvents bt승인및취소요청 As System.Windows.Forms.Button
  Friend WithEvents bt상태 As System.Windows.Forms.Button
  Friend WithEvents bt양식변경 As System.Windows.Forms.Button
  Friend WithEvents rd환불 As System.Windows.Forms.RadioButton
  Friend WithEvents tb면세금액 As System.Windows.Forms.TextBox
  Friend WithEvents bt면세금액 As System.Windows.Forms.Button
  Friend WithEvents bt더미 As System.Windows.Forms.Button
  Friend WithEvents bt로고저장 As System.Windows.Forms.Button
  Friend WithEvents tb부가세 As System.Windows.Forms.TextBox
  ''' <summary>
  ''' NumericUpDown keeps its Value as Decimal, so it can feed the Decimal amount fields without a
  ''' floating-point conversion.
  ''' </summary>
  Friend WithEvents UpDown부가세 As System.Windows.Forms.NumericUpDown
  Friend WithEvents gb현금영수증 As System.Windows.Forms.GroupBox
  Friend WithEvents rd소득공제 As System.Windows.Forms.RadioButton
  Friend WithEvents rd지출증빙 As System.Windows.Forms.RadioButton
  Friend WithEvents bt영세 As System.Windows.Forms.Button
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents tb매입사 As System.Windows.Forms.TextBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents bt미니영수증인쇄 As System.Windows.Forms.Button
  ''' <summary>
  ''' ContextMenu and MenuItem belong to the older WinForms menu API. The menu appears only after it
  ''' is assigned to a control's ContextMenu property, and an item's Click fires only while the menu
  ''' is shown.
  ''' </summary>
  Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
  Friend WithEvents ctm사용사업자변경 As System.Windows.Forms.MenuItem
  Friend WithEvents rb경비기타 As System.Windows.Forms.RadioButton
  Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region

  ''' <summary>
  ''' These Public fields have no validation, and any code holding the form instance can set them,
  ''' including while the form is open.
  ''' </summary>
  Public mDate As String
  Public mJunNo As Integer
  Public InWorkKind As Integer '1:일반, 2:찾아들어오기 처리

  Public p승인번호 As String
  Public p수정코드 As Integer
  ''' <summary>
  ''' Decimal stores amounts exactly in base ten, so adding and comparing amounts gives no binary
  ''' rounding error.
  ''' </summary>
  Public p카드금액 As Decimal
  Public p거래처코드 As Integer
  Public p카드회사 As String
  Public p카드번호 As String
  Public p비고 As String
  Public is현금영수증 As Boolean
  Public is카드승인_승인취소_완료 As Boolean
  ''' <summary>
  ''' ArrayList is untyped, so its items come back as Object and must be cast when read.
  ''' </summary>
  Public al미니프린터_인쇄정보 As ArrayList
  Public f전표 As fp유틸
  Public Fps전표 As FarPoint.Win.Spread.SheetView

  Public gum수정전 As Decimal
  Public vat수정전 As Decimal

  Public p면세금액 As Decimal

  ''' <summary>
  ''' Private Boolean fields start as False and Integer fields start as 0 until they are assigned,
  ''' so fRowIndex and fColIndex begin at row 0 and column 0.
  ''' </summary>
  Private f매출 As Boolean
  Private f매입 As Boolean
  Private fRowIndex As Integer
  Private fColIndex As Integer
  Private strDate As String
  Private strEnd As String
  Private strVat As String
  Private strGum As String
  Private strFree As String
  Private strCardNo As String

  Private str거래처코드 As String
  Private str거래처명 As String
  Private str사업번호 As String

  Private f영세 As Boolean
  Private f과세 As Boolean
  Private f면세 As Boolean
  Private finit As Integer
  Private f환불 As Boolean

  ''' <summary>
  ''' The array is declared without bounds, so it is Nothing until ReDim or an assignment gives it a
  ''' size, and indexing it before that throws a NullReferenceException.
  ''' </summary>
  Private arr매입구분() As Integer

  ''' <summary>
  ''' fp2 has the same fp유틸 type as the public f전표 but is private to the form, so only code inside
  ''' XCARD can reach it.
  ''' </summary>
  Private fp2 As fp유틸

End Class
