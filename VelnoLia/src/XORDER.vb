Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports system.data.odbc


Partial Public Class XORDER
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents so that handler methods with a Handles clause on these
    ''' names are bound and unbound automatically whenever the field is assigned.
    ''' </summary>
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt읽기 As System.Windows.Forms.Button
    Friend WithEvents gb검색 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt공란삭제 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm강제완료번호일괄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm강제완료라인별 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표에서다시불러오기 As System.Windows.Forms.MenuItem
    Friend WithEvents bt발주등록 As System.Windows.Forms.Button
    Friend WithEvents bt매출등록 As System.Windows.Forms.Button
    Friend WithEvents ck건별조회 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FpGTIT As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpGTITS As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctm온라인주문신청알림 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents tm온라인주문신청 As System.Windows.Forms.Timer
    Friend WithEvents cb온라인수주 As System.Windows.Forms.ComboBox
    Friend WithEvents ctm적요수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm검색기간기억 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm온라인주문신청알림0 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm온라인주문신청알림1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm온라인주문신청알림2 As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' These public fields start at 0 and False until other code assigns them, so callers that show
    ''' the form must set them first if the defaults are not wanted.
    ''' </summary>
    Public WORK As Integer
    Public pITEMCODE As Integer
    Public is모달폼 As Boolean
    '==============================================================================================================
    Private 체크상태 As Boolean
    Private 현재행 As Integer
    Private 현재값 As String
    Private 최대행 As Integer
    Private 이전값 As String
    Private 선택행 As Integer
    Private 일괄번호 As String
    ''' <summary>
    ''' Until assigned, these String fields hold Nothing rather than an empty string, so code
    ''' reading them before a selection must allow for Nothing.
    ''' </summary>
    Private 선택거래처번호 As String
    Private 선택거래처이름 As String
    Private 선택지점번호 As String
    Private 선택지점이름 As String
    Private 선택발주일자 As String
    Private 선택입고예정일자 As String
    Private 선택배송방법 As String
    Private 선택배송비지급 As String
    Private 선택지점거래처번호 As String
    Private 선택지점거래처이름 As String
    Private 마지막열이룸이상 As Boolean
    Private 마지막행이룸이상 As Boolean
    ''' <summary>
    ''' These counters start at 0 and are only as accurate as the code that resets them between
    ''' runs.
    ''' </summary>
    Private 출고건수 As Integer
    Private 출고처리건수 As Integer
    Private 작업건수 As Integer

    '==============================================================================================================
    Private d2Fp2 As fp유틸
    Private shareSheet2 As fp유틸

    Private table2 As System.Data.DataTable
    Private table4 As System.Data.DataTable

    ''' <summary>
    ''' The command and reader live at class level, so they persist across calls; an open
    ''' OleDbDataReader keeps its connection busy until it is closed.
    ''' </summary>
    Private cmd As OleDbCommand
    Private reader As OleDbDataReader
    Private 이노드 As Integer
    Private 구분 As String
    ''' <summary>
    ''' Int32 is the same type as Integer, so these mix freely with the Integer fields above.
    ''' </summary>
    Private 이동된 As Int32
    Private 이동 As Int32
    '==============================================================================================================
    Private 온라인주문테이블 As System.Data.DataTable
    Private 선택전표번호 As String
    ''' <summary>
    ''' Both flags start as False and keep whatever value they were last given until code resets
    ''' them.
    ''' </summary>
    Private 온라인주문추가Flag As Boolean
    Private 온라인주문수정Flag As Boolean
    '==============================================================================================================

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; when disposing is False the
        ' call came from the finalizer, and other managed objects must not be touched then.
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        ' The base Form cleanup runs on every path, even when components is Nothing, so the window
        ' handle and child controls are still released.
        MyBase.Dispose(disposing)
    End Sub
End Class
