Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BriveLix
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker

    Friend WithEvents Label10 As System.Windows.Forms.Label 
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label 
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer예약실행 As System.Windows.Forms.Timer
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Tab지점 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents gb품목구분 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ck영세 As System.Windows.Forms.CheckBox
    Friend WithEvents ck예비 As System.Windows.Forms.CheckBox
    Friend WithEvents ck면세 As System.Windows.Forms.CheckBox
    Friend WithEvents ck과세 As System.Windows.Forms.CheckBox
    Friend WithEvents ck반제품 As System.Windows.Forms.CheckBox
    Friend WithEvents ck재공품 As System.Windows.Forms.CheckBox
    Friend WithEvents ck부재료 As System.Windows.Forms.CheckBox
    Friend WithEvents ck원재료 As System.Windows.Forms.CheckBox
    Friend WithEvents ck제품 As System.Windows.Forms.CheckBox
    Friend WithEvents ck상품 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt일괄취소 As System.Windows.Forms.Button
    Friend WithEvents bt일괄선택 As System.Windows.Forms.Button
    Friend WithEvents gb본지점선택 As System.Windows.Forms.GroupBox
    Friend WithEvents rd본지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    Friend WithEvents lst지점 As System.Windows.Forms.ListView
    Friend WithEvents bt판매일보 As System.Windows.Forms.Button
    Friend WithEvents bt구매수금지출일보 As System.Windows.Forms.Button
    Friend WithEvents bt매출액지점별증감현황전년대비 As System.Windows.Forms.Button
    Friend WithEvents bt일계표 As System.Windows.Forms.Button
    Friend WithEvents myfp판매일보 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfp판매일보_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents myFp구매 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFp구매_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents myFP일계표 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFP일계표_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents myFp증감 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFp증감_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt거래처담당리스트 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rd담당 As System.Windows.Forms.RadioButton
    Friend WithEvents rd부서 As System.Windows.Forms.RadioButton
    Friend WithEvents tb담당리스트1 As System.Windows.Forms.TextBox
    Friend WithEvents tb담당리스트2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rd증감현황_닛세이 As System.Windows.Forms.RadioButton
    Friend WithEvents rd증감현황_모토바리오 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rd증감현황_지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd증감현황_부서 As System.Windows.Forms.RadioButton

    Private adcm As New System.Collections.ArrayList
    Private mList2 As New System.Collections.ArrayList
    Private mBusy As Boolean = False
    Private mThread As System.Threading.Thread
    Private mStep As Integer
    Private mReserved As Boolean
    Private mCount As Integer
    Private mStartTime As DateTime
    Private mDate1 As String
    Private mDate2 As String
    Private mRow As Integer
    Private mCol As Integer
    Private mDatePrice As CDatePrice
    Private mStr1 As String
    Private mStr2 As String
    Private mStr3 As String
    Private addt As Integer
    Private mIdx2 As Integer
    Private mIdx3 As Integer
    Private mIdx4 As Integer
    Private mIdx5 As Integer
    Private mIdx6 As Integer
    Private mIdx7 As Integer
    Private mIdx8 As Integer
    Private mSum1 As Decimal
    Private mSum2 As Decimal
    Private mSum3 As Decimal
    Private mSum4 As Decimal
    Private mPage As Integer = 1
    Private mColWidths() As Integer
    Private addp() As String
    Private mPrintForm As frmPRINT
    Private m지점고정 As New C지점고정
    Private mFilter As String = ""
    Private mSelCount As Integer
End Class
