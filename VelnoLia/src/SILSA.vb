Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers elsewhere in this partial class attach to these controls
    ''' with a Handles clause, and leaves them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents lb대분류명 As System.Windows.Forms.Label
    Friend WithEvents lb대분류코드 As System.Windows.Forms.Label
    Friend WithEvents Fps대분류 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp대분류 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    ''' <summary>
    ''' Auto-checking radio buttons that share a parent container exclude each other, so choosing
    ''' head office or branch depends on both sitting in the same container.
    ''' </summary>
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    Friend WithEvents cb지점 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown returns its Value as Decimal, so code reading a year from it must convert
    ''' before integer use.
    ''' </summary>
    Friend WithEvents up이월연도 As System.Windows.Forms.NumericUpDown
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt실사처리 As System.Windows.Forms.Button
    ''' <summary>
    ''' ContextMenu and MenuItem are the older Windows Forms menu classes; each item below raises
    ''' its own Click event.
    ''' </summary>
    Friend WithEvents cmPDA As System.Windows.Forms.ContextMenu
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm품목원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근판매현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmPDA변환 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmPDA수신자료확인 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' This pair picks whole-item or per-category processing and only excludes the other when both
    ''' share a parent container.
    ''' </summary>
    Friend WithEvents rd전체품목처리 As System.Windows.Forms.RadioButton
    Friend WithEvents rd대분류별처리 As System.Windows.Forms.RadioButton
    Friend WithEvents bt자료호출 As System.Windows.Forms.Button
    Friend WithEvents bt전표발행 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cm핸디터미널 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm핸디터미널수신 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm핸디터미널변환 As System.Windows.Forms.MenuItem
    Friend WithEvents cm실사초기화 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm현재고복사 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm현재고복사0 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제로 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm현재고반영 As System.Windows.Forms.MenuItem
    Friend WithEvents ck제외품목보기 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents bt품목검색 As System.Windows.Forms.Button
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents bt반복 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents Fp외부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp외부S As FarPoint.Win.Spread.SheetView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ctm로트재고초기화0처리 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents cb장비선택 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cb검색 As System.Windows.Forms.ComboBox
    Friend WithEvents bt도움말 As System.Windows.Forms.Button

    ''' <summary>
    ''' These strings start as Nothing, not empty, until code assigns them.
    ''' </summary>
    Private Sell_시작 As String '이벤트에서 쓸거
    Private Sell_종료 As String
    Private salse_장부SEQ As String

    Private SQL_업체조회 As String '실제 바코드라벨인쇄에 사용

    ''' <summary>
    ''' Both flags start False, so code must set them explicitly before any check relies on True.
    ''' </summary>
    Private Edit_Flag As Boolean '코드중복체크용
    Private PDA_Flag As Boolean '핸디터미널 수신여부체크

    Private isStore As Boolean '핸디터미널수신후 로트엿장체크

    ''' <summary>
    ''' Integer fields start at 0, which is also a valid row and column index, so these cannot by
    ''' themselves show that no cell was chosen.
    ''' </summary>
    Private FpS_row, FpS_Col As Integer '이벤트용

    Private Fps외부_row, Fps외부_col As Integer

    '새로 생성한 객체 FP 유틸 객체..
    Private FP유틸 As fp유틸
    Private unicls1 As fp유틸

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, so managed components are released
        ' only then and never from the finalizer path.
        If disposing Then
            ' components stays Nothing when the designer created no container-owned components,
            ' and this check avoids calling Dispose on Nothing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, in either branch, so the form's window handle and child
        ' controls are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
End Class
