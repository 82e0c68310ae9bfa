Imports FarPoint.Win.Spread

Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mDate is kept as a String, not a date type, so any parsing or formatting is left to the code
    ''' that reads it. These public fields have no initializers, so strings start as Nothing,
    ''' numbers at 0 and Booleans at False until something assigns them.
    ''' </summary>
    Public mDate As String
    Public mJunNo As Integer
    Public InWorkKind As Integer
    Public InWork As String
    ''' <summary>
    ''' Each number and its name are separate fields, so nothing here keeps them consistent with
    ''' each other. The same applies to the 지사 pair below.
    ''' </summary>
    Public mCust As Integer  '거래처번호
    Public mCustName As String   '거래처명
    Public mJi As Integer    '지사번호
    Public mJiName As String '지사명
    Public mSa As Integer    '사원번호

    ''' <summary>
    ''' All three totals are Decimal and start at 0. Decimal keeps money exact, without the rounding
    ''' of binary floating point. The item count uses Decimal too, not an integer type.
    ''' </summary>
    Public RSUMEX As Decimal         '공급가
    Public RSUMVAT As Decimal        '부가세
    Public RSUMEXEA As Decimal       '품목수

    ''' <summary>
    ''' These are Public, so code outside the form can read or set them directly. Until assigned
    ''' they are Nothing.
    ''' </summary>
    Public p기타1 As String
    Public p기타2 As String
    Public p송장 As String

    Public is납품예정일체크 As Boolean

    Public is카드영수증_계정인쇄 As Boolean
    Public is미니프린터 As Boolean
    ''' <summary>
    ''' The list is declared but never created here, so it stays Nothing until assigned. As an
    ''' ArrayList, its elements are untyped Object values that must be cast on the way out.
    ''' </summary>
    Public al미니프린터_인쇄정보 As System.Collections.ArrayList

    ''' <summary>
    ''' These fields only hold references; declaring them creates no utility object or sheet. They
    ''' stay Nothing until code assigns them.
    ''' </summary>
    Public f전표 As fp유틸
    Public Fps전표 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' The flag defaults to False and both amounts to 0 until set.
    ''' </summary>
    Public is인쇄완료버튼 As Boolean
    Public n받은금액 As Decimal
    Public n거스름돈 As Decimal

    ''' <summary>
    ''' These Private fields are visible only inside this class. Strings start as Nothing and
    ''' numbers at 0, so code that reads them before assigning them gets those defaults.
    ''' </summary>
    Private vxb As String
    Private vxc As String
    Private vxd As String
    Private vxe As String
    Private vxf As String
    Private vxg As String

    Private n출력열 As Integer

    ''' <summary>
    ''' Decimal keeps these money totals exact, and the page count and page range fields below use
    ''' Decimal as well.
    ''' </summary>
    Private d수량합계 As Decimal
    Private vxr As Decimal
    Private vxs As Decimal
    Private vxt As Decimal
    Private vxv As Integer

    ''' <summary>
    ''' This is another untyped ArrayList, and it stays Nothing until created.
    ''' </summary>
    Private al페이지소계 As System.Collections.ArrayList

#Region " Windows Form Designer generated code "

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, that is, on an explicit
        ' Dispose call. On the finalizer path, other managed objects may already be finalized, so
        ' they are left alone.
        If disposing Then
            ' components is Nothing when the designer created no container, and this check avoids
            ' a NullReferenceException in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, even when disposing is False, so the Form can release its own
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, handlers can attach to these controls through Handles clauses. Friend makes
    ''' them reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tb건명 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents dt납기 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt유효 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents tb중도금 As System.Windows.Forms.TextBox
    Friend WithEvents tb계약금 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tb기타1 As System.Windows.Forms.TextBox
    Friend WithEvents tb기타2 As System.Windows.Forms.TextBox
    Friend WithEvents tb제목 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ck적요 As System.Windows.Forms.CheckBox
    Friend WithEvents ck단가금액 As System.Windows.Forms.CheckBox
    Friend WithEvents ck영문 As System.Windows.Forms.CheckBox
    Friend WithEvents ck특수 As System.Windows.Forms.CheckBox
    Friend WithEvents tb납품장소 As System.Windows.Forms.TextBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each FpSpread is declared next to a SheetView field, such as myFp with myFps, myMINI with
    ''' myMINIs, and fp고정 with fp고정S.
    ''' </summary>
    Friend WithEvents myFp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFps As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents myMINI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myMINIs As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck납품예정일 As System.Windows.Forms.CheckBox
    Friend WithEvents bt기본폰트 As System.Windows.Forms.Button
    Friend WithEvents cb폰트 As System.Windows.Forms.ComboBox
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents cb일자표시 As System.Windows.Forms.ComboBox
    Friend WithEvents ck납품장소 As System.Windows.Forms.CheckBox
    Friend WithEvents ck기타 As System.Windows.Forms.CheckBox
    Friend WithEvents ck계약금 As System.Windows.Forms.CheckBox
    Friend WithEvents ck중도금 As System.Windows.Forms.CheckBox
    Friend WithEvents ck유효일 As System.Windows.Forms.CheckBox
    Friend WithEvents bt출력추가항목 As System.Windows.Forms.Button
    ''' <summary>
    ''' MenuItem and ContextMenu are the older Windows Forms menu classes, not the ToolStrip-based
    ''' ContextMenuStrip.
    ''' </summary>
    Friend WithEvents ctm거래처전화 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처전화2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처팩스 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm사원명 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm사원전화 As System.Windows.Forms.MenuItem
    Friend WithEvents ct기타 As System.Windows.Forms.ContextMenu
    Friend WithEvents fp고정 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp고정S As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck관리코드고정양식 As System.Windows.Forms.CheckBox
    Friend WithEvents ck기타메모확대 As System.Windows.Forms.CheckBox
    Friend WithEvents ck합계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ck공급가부가세표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm거래처주소 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처이메일 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처휴대폰 As System.Windows.Forms.MenuItem
    Friend WithEvents ck기타제목기억 As System.Windows.Forms.CheckBox
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctm거래처담당 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm사원휴대폰 As System.Windows.Forms.MenuItem
    Friend WithEvents ck고정항목총계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm거래처관리코드 As System.Windows.Forms.MenuItem
    Friend WithEvents ck품목가나다순인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck사용자엑셀파일1 As System.Windows.Forms.CheckBox
    Friend WithEvents Fp외부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp외부S As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctm사원주소 As System.Windows.Forms.MenuItem
    Friend WithEvents tb주문번호 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ck고정항목소계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm사원비고 As System.Windows.Forms.MenuItem
    Friend WithEvents fp고정을 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp고정을S As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck사용자엑셀파일2 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm계좌번호 As System.Windows.Forms.MenuItem

#End Region

End Class
