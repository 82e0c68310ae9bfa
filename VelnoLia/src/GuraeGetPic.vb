Imports System.Data.OleDb
Partial Public Class GuraeGetPic
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The vip-prefixed buttons are WithEvents fields, so a method in any part of this partial
    ''' class can handle their events with a Handles clause that names the field. Friend access lets
    ''' other code in the same assembly reach them directly.
    ''' </summary>
    Friend WithEvents vip우편번호 As System.Windows.Forms.Button
    Friend WithEvents vipDB As System.Windows.Forms.Button
    Friend WithEvents vip버전 As System.Windows.Forms.Button
    Friend WithEvents vip상호 As System.Windows.Forms.Button
    Friend WithEvents vip전화 As System.Windows.Forms.Button
    Friend WithEvents vip업태 As System.Windows.Forms.Button
    Friend WithEvents vip종목 As System.Windows.Forms.Button
    Friend WithEvents vip팩스 As System.Windows.Forms.Button
    Friend WithEvents vip주소 As System.Windows.Forms.Button
    Friend WithEvents vip등록일 As System.Windows.Forms.Button
    Friend WithEvents vip업데이트 As System.Windows.Forms.Button
    Friend WithEvents vipDB소스 As System.Windows.Forms.Button
    Friend WithEvents vip사업번호 As System.Windows.Forms.Button
    Friend WithEvents vip대표자 As System.Windows.Forms.Button
    Friend WithEvents vip제품 As System.Windows.Forms.Button
    ''' <summary>
    ''' The text boxes are Friend fields, so code outside this form in the same assembly can read or
    ''' set their Text, and renaming one breaks those references as well as every Handles clause
    ''' that names it.
    ''' </summary>
    Friend WithEvents tb구분 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고4 As System.Windows.Forms.TextBox
    Friend WithEvents tb주소2 As System.Windows.Forms.TextBox
    Friend WithEvents tb우편번호2 As System.Windows.Forms.TextBox
    Friend WithEvents tb주소1 As System.Windows.Forms.TextBox
    Friend WithEvents tb우편번호1 As System.Windows.Forms.TextBox
    Friend WithEvents tb황외상 As System.Windows.Forms.TextBox
    Friend WithEvents tb계좌 As System.Windows.Forms.TextBox
    Friend WithEvents tb적외상 As System.Windows.Forms.TextBox
    Friend WithEvents tb통장명 As System.Windows.Forms.TextBox
    Friend WithEvents tb예금주 As System.Windows.Forms.TextBox
    Friend WithEvents tb담당 As System.Windows.Forms.TextBox
    Friend WithEvents tb종목 As System.Windows.Forms.TextBox
    Friend WithEvents tb팩스 As System.Windows.Forms.TextBox
    Friend WithEvents tb업태 As System.Windows.Forms.TextBox
    Friend WithEvents tb전화 As System.Windows.Forms.TextBox
    Friend WithEvents tb전화2 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업자번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb주민번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb대표 As System.Windows.Forms.TextBox
    Friend WithEvents tb관리코드 As System.Windows.Forms.TextBox
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Every bt-prefixed button is its own WithEvents field, and a handler binds to it by field
    ''' name, so a button renamed or removed here must also change in each Handles clause that uses
    ''' it.
    ''' </summary>
    Friend WithEvents bt구분찾기 As System.Windows.Forms.Button
    Friend WithEvents bt연간거래 As System.Windows.Forms.Button
    Friend WithEvents bt기타 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ComboBox's SelectedIndex is -1 while nothing is selected, so reading SelectedItem at that
    ''' point gives Nothing.
    ''' </summary>
    Friend WithEvents cb발수주처리 As System.Windows.Forms.ComboBox
    Friend WithEvents cb부가세입력 As System.Windows.Forms.ComboBox
    Friend WithEvents cb디엠발송지 As System.Windows.Forms.ComboBox
    Friend WithEvents bt우편번호찾기2 As System.Windows.Forms.Button
    Friend WithEvents bt우편번호찾기1 As System.Windows.Forms.Button
    Friend WithEvents cb디엠 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A DateTimePicker always holds a valid DateTime in Value, so a date taken from it needs no
    ''' parsing, unlike a date typed into a text box.
    ''' </summary>
    Friend WithEvents dt등록 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt중복검사 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt상호 As System.Windows.Forms.Button
    Friend WithEvents bt대표자 As System.Windows.Forms.Button
    Friend WithEvents bt전화 As System.Windows.Forms.Button
    Friend WithEvents bt업태 As System.Windows.Forms.Button
    Friend WithEvents bt관리코드 As System.Windows.Forms.Button
    Friend WithEvents bt사업번호 As System.Windows.Forms.Button
    Friend WithEvents bt전화2 As System.Windows.Forms.Button
    Friend WithEvents bt종목 As System.Windows.Forms.Button
    Friend WithEvents bt우편번호1 As System.Windows.Forms.Button
    Friend WithEvents bt우편번호2 As System.Windows.Forms.Button
    Friend WithEvents bt주소1 As System.Windows.Forms.Button
    Friend WithEvents bt담당 As System.Windows.Forms.Button
    Friend WithEvents bt통장명 As System.Windows.Forms.Button
    Friend WithEvents bt디엠수신자 As System.Windows.Forms.Button
    Friend WithEvents bt디엠발송지 As System.Windows.Forms.Button
    Friend WithEvents bt발수주처리 As System.Windows.Forms.Button
    Friend WithEvents bt외상황 As System.Windows.Forms.Button
    Friend WithEvents bt외상적 As System.Windows.Forms.Button
    Friend WithEvents btVAT입력 As System.Windows.Forms.Button
    Friend WithEvents bt예금주 As System.Windows.Forms.Button
    Friend WithEvents bt계좌 As System.Windows.Forms.Button
    Friend WithEvents bt등록일 As System.Windows.Forms.Button
    Friend WithEvents bt팩스 As System.Windows.Forms.Button
    Friend WithEvents bt주민번호 As System.Windows.Forms.Button
    Friend WithEvents bt주소2 As System.Windows.Forms.Button
    Friend WithEvents bt구분 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents bt휴대폰 As System.Windows.Forms.Button
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both names share one As clause, so both fields are String. Being Public, they can be set by
    ''' the caller before the form is shown.
    ''' </summary>
    Public c상호, c관리코드 As String
    ''' <summary>
    ''' These Boolean flags start False, which is the same as the default value for a Boolean.
    ''' </summary>
    Dim lp_ch우편물 As Boolean = False
    Dim tb_cnn As Boolean = False
    ''' <summary>
    ''' An OleDbCommandBuilder creates insert, update and delete commands from its adapter's
    ''' SelectCommand, and it can only do so when that query returns a primary key or unique column.
    ''' </summary>
    Dim lp_bt_상세 As OleDbCommand
    Dim lp_bt_Build As OleDbCommandBuilder
    ''' <summary>
    ''' These DataTable and adapter fields stay Nothing until they are assigned, so using one before
    ''' then throws a NullReferenceException.
    ''' </summary>
    Dim dt_title As DataTable
    Dim dt_detail As DataTable
    Dim dst_sale1 As DataTable
    Dim dat_master As OleDbDataAdapter
    Dim msg_error As String
    ''' <summary>
    ''' Integer fields with no initializer start at 0.
    ''' </summary>
    Dim lp_sale As Integer
    Dim lp_menu As Integer
    Dim lp_분류 As String
    Dim icol As Integer
    ''' <summary>
    ''' These two strings start empty, while 매출처리법 on the next line has no initializer and stays
    ''' Nothing until it is assigned.
    ''' </summary>
    Dim 보내는주처리구분 As String = ""
    Dim 부가세구분 As String = ""
    Dim 매출처리법 As String
    ''' <summary>
    ''' With no initializer, cimeE starts at 0, which is ImeMode.NoControl.
    ''' </summary>
    Dim cimeE As System.Windows.Forms.ImeMode
    Dim 분류 As Integer
    Dim irow As Integer
    Dim lp_index As Integer = 0

    ''' <summary>
    ''' InitializeComponent creates the controls, and until it runs the control fields are Nothing,
    ''' so no code may touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Same arguments as GuraeGet's: the job text, the 코드 to load, the al멀티커넥션 entry and the
    ''' 구분 index.
    ''' </summary>
    Public Sub New(ByVal p작업 As String, ByVal p코드 As Integer, ByVal p멀티 As Integer, ByVal p구분 As Integer)
        Me.New()
        s작업 = p작업 : n거래처코드 = p코드 : n멀티커넥션 = p멀티 : n거래처구분 = p구분
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when the call comes from Dispose rather than the finalizer, and
        ' only then is it correct to release managed components. components may be Nothing when no
        ' component needed a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, whichever branch was taken above, and it releases the form's
        ' window handle and its child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
