Option Strict Off
Option Explicit On
Partial Class XVATedit
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt발주일자 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents rd영수 As System.Windows.Forms.RadioButton
    Friend WithEvents rd청구 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dt작성 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt입력취소 As System.Windows.Forms.Button
    Friend WithEvents dt거래4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gb실거래내역검색 As System.Windows.Forms.GroupBox
    Friend WithEvents dt거래검색2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래검색1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt거래검색 As System.Windows.Forms.Button
    Friend WithEvents rd공란 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rd과세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd비과세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd면세 As System.Windows.Forms.RadioButton
    Friend WithEvents gb거래처 As System.Windows.Forms.GroupBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    Friend WithEvents Fp수정2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp수정2S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ck작성일자생략 As System.Windows.Forms.CheckBox
    Friend WithEvents ck비과세나누기 As System.Windows.Forms.CheckBox
    Friend WithEvents rd영세 As System.Windows.Forms.RadioButton
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ck수금액기준 As System.Windows.Forms.CheckBox
    Friend WithEvents cb부서담당호출 As System.Windows.Forms.ComboBox
    Friend WithEvents bt수정사유일 As System.Windows.Forms.Button
    Friend WithEvents dt수정사유 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt수정사유등록 As System.Windows.Forms.Button
    Friend WithEvents bt저장후전자발행_수정2 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Fp수정1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp수정1S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt저장후전자발행_수정1 As System.Windows.Forms.Button
    Friend WithEvents bt취소_수정1 As System.Windows.Forms.Button
    Friend WithEvents tb당초승인번호2 As System.Windows.Forms.TextBox
    Friend WithEvents bt당초승인번호2 As System.Windows.Forms.Button
    Friend WithEvents tb당초승인번호1 As System.Windows.Forms.TextBox
    Friend WithEvents bt당초승인번호1 As System.Windows.Forms.Button
    Friend WithEvents bt품목내역초기화1 As System.Windows.Forms.Button
    Friend WithEvents bt품목내역초기화2 As System.Windows.Forms.Button
    Friend WithEvents bt입력완료_수정1 As System.Windows.Forms.Button
#End Region

    Public c사용사업자 As String
    Public oXVAT As XVAT
    Public oVATedited As VATedited
    Public al입력위치 As System.Collections.ArrayList
    Public WORK As Integer
    Public p과세면세 As Integer
    Public rd면세_수정1 As System.Windows.Forms.RadioButton
    Public rd영세_수정1 As System.Windows.Forms.RadioButton
    Public rd비과세_수정1 As System.Windows.Forms.RadioButton
    Public 원본전표기간 As String
    Public 원본전표번호 As String
    Private mSpread As FarPoint.Win.Spread.FpSpread
    Private mSheet As FarPoint.Win.Spread.SheetView
    Public mCust As Integer
    Public mCustName As String
    Private mSelRow As Integer
    Private mText1 As String
    Private mText2 As String
    Private mText3 As String
    Private mText4 As String
    Private mText5 As String
    Private mText6 As String
    Private mText7 As String
    Private mIndex1 As Integer
    Private mIndex2 As Integer
    Private mIndex3 As Integer
    Private mIndex4 As Integer
    Private mIndex5 As Integer
    Private mIndex6 As Integer
    Private mIndex7 As Integer
    Private mAmount1 As Decimal
    Private mAmount2 As Decimal
    Private mAmount3 As Decimal
    Private mAmount4 As Decimal
    Private mAmount5 As Decimal
    Private mIndex8 As Integer
    Private mIndex9 As Integer
    Private mIndex10 As Integer
    Private mIndex11 As Integer
    Private mFlag1 As Boolean
    Private mRowValues1 As Object()
    Private mFlag2 As Boolean
    Private mFlag3 As Boolean
    Private mFlag4 As Boolean
    Private mText8 As String
    Private mFlag5 As Boolean
    Private mFlag6 As Boolean
    Private mText9 As String
    Private mText10 As String
    Private mText11 As String
    Private mIndex12 As Integer
    Private mIndex13 As Integer
    Private mIndex14 As Integer
    Private mIndex15 As Integer
    Private mIndex16 As Integer
    Private mIndex17 As Integer
    Private mIndex18 As Integer
    Private mIndex19 As Integer
    Private mIndex20 As Integer
    Private mAmount6 As Decimal
    Private mAmount7 As Decimal
    Private mIndex21 As Integer
    Private mRowValues2 As Object()
    Private mPoint1 As System.Drawing.Point
    Private mPoint2 As System.Drawing.Point
    Private mText12 As String
    Private mColor1 As System.Drawing.Color
    Private mComboCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private mText13 As String
    Private mList As System.Collections.ArrayList
    Private mText14 As String
    Private mFlag7 As Boolean
    Private mAdapter As System.Data.OleDb.OleDbDataAdapter
    Private mTable As System.Data.DataTable
    Private mIndex22 As Integer
    Private mColor2 As System.Drawing.Color
    Private mColor3 As System.Drawing.Color
    Private mColor4 As System.Drawing.Color
    Private mFlag8 As Boolean
End Class
