Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports <xmlns:ns="C:\Program Files\Microsoft Office\OFFICE11\EXCEL.EXE">
Imports System.Management
Imports System.Data.OleDb
Imports Microsoft.Win32     '윈도우 레지스트리 관련
Imports System.Runtime.InteropServices      '윈도우 레지스트리 관련
Imports LormeLia

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposal runs inside Try so that the Finally block always reaches the base Form's
        ' Dispose, even when releasing the component container throws; without that base call the
        ' window handle and child controls would not be released.
        Try
            ' Container-owned components are released only on the explicit disposing path; when
            ' Dispose(False) runs from finalization, other managed objects may already be
            ' finalized, so only the base call runs.
            If disposing Then
                ' components stays Nothing until a container is actually created, so this check
                ' avoids a NullReferenceException on forms that hold no container-owned
                ' components.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '필수 변수입니다.
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents bt확인 As System.Windows.Forms.Button

    ''' <summary>
    ''' In a comma list under one As clause, all five names share the String type; being Public,
    ''' they can be read or set by any code holding the form, and they stay Nothing, with p전표번호 at
    ''' 0, until assigned.
    ''' </summary>
    Public pID, p입금일자, p입금자, p입금액, p전표일자 As String
    Public p전표번호 As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the screen on one client: its name goes into tb거래처 and its code into lb거래처코드
    ''' (in that order, as tb거래처_TextChanged blanks the code), where the screen's queries read
    ''' them. n화면 is taken as the caller gives it; nothing here reads it.
    ''' </summary>
    Public Sub New(ByVal p거래처코드 As Integer, ByVal n화면 As Integer)
        Me.New()
        s거래처코드 = CStr(p거래처코드)
        Dim conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        tb거래처.Text = CStr(DBUtil.GuraeReadFast(conn, "상호", p거래처코드, False, False))
        conn.Close()
        lb거래처코드.Text = s거래처코드
    End Sub

    ''' <summary>
    ''' Boolean fields here start False, so every flag in this class reads False until code sets it.
    ''' </summary>
    Private erh As Boolean
    Private eri As String
    Private s출력종료 As String
    Private s메신저입금자 As String
    Private s메신저입금액 As String
    Private s메신저입금일시 As String
    Private ern As Boolean
    ''' <summary>
    ''' Both lists are only declared, so they hold Nothing until a List is created; calling Add or
    ''' Count before that throws NullReferenceException.
    ''' </summary>
    Private s은행거래처명 As List(Of String)
    Private s은행계정과목 As List(Of String)
    Private s처리상태 As String
    Private s최근거래처 As String

    Private p As System.Diagnostics.ProcessStartInfo
    Private m As System.Diagnostics.Process
#Region "변수"
    '전역변수***********************************************************************************
    Private sf1 As String   '해당영업소의 사업자번호
    Private sf2 As String   '전체출력 또는 영업소별
    Private sf3 As String   '출력시작일
    Private sf4 As String   '출력종료일
    Private sf5 As String   '출력영업소

    ''' <summary>
    ''' Date fields start at Date.MinValue; subtracting one Date from another yields a TimeSpan like
    ''' ts시간, for example 10:00:05 minus 10:00:00 gives five seconds.
    ''' </summary>
    Private d시작시간 As Date
    Private d종료시간 As Date
    Private ts시간 As TimeSpan
    Private s화면설정기본값 As String
    Private s화면설정키 As String
    Private s화면설정값 As String
    Private s열너비설정 As String
    Private su1 As fp유틸
    Private su가수금 As fp유틸
    Private su복사 As fp유틸

    Private b메신저확인여부 As Boolean
    Private b전표입력중복확인 As Boolean
    ''' <summary>
    ''' DateTime and Date are the same type in VB, so d전체처리 can be compared with or subtracted from
    ''' the Date fields directly.
    ''' </summary>
    Private d전체처리 As DateTime
    ''' <summary>
    ''' i처리건수 starts at 0 when the form is created.
    ''' </summary>
    Private i처리건수 As Integer
    Private b품목선택 As Boolean
    Private b거래처선택 As Boolean
    Private b자동검색 As Boolean
    ''' <summary>
    ''' Both arrays stay Nothing until assigned, so reading Length or an element first throws; an
    ''' Object array can hold mixed types, so its elements need conversion before numeric or string
    ''' use.
    ''' </summary>
    Private s배열 As String()
    Private ob전표번호 As Object()

    ''' <summary>
    ''' These strings start as Nothing; String.IsNullOrEmpty treats Nothing and an empty string
    ''' alike, while calling a member such as Length on Nothing throws.
    ''' </summary>
    Private s매입매출구분 As String
    Private s전표번호 As String
    Private s거래처코드 As String
    Private s거래처명 As String
    Private s부가세적용 As String
    Private s첨부 As String

#End Region

End Class
