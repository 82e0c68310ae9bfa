Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports ADODB
Imports System.Threading
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win
Imports System.ComponentModel
Imports FarPoint.Win.Spread.SpreadActions
Imports FarPoint.Win.Spread.CellType
Imports System.Management
Imports System.Threading.Thread
Imports FarPoint.Win.Spread.Model

Imports System.Net.Json.JsonConvert
Imports System.Net.Json
Imports System.Threading.Timer
Imports VelnoLia.SMS_kt


Partial Class SMS_kt
#Region " Windows Form Designer generated code "
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tmxSMS메시지 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cb위치1 As System.Windows.Forms.ComboBox
    Friend WithEvents bt위치코드1 As System.Windows.Forms.Button
    Friend WithEvents tb전화걸기1 As System.Windows.Forms.TextBox
    Friend WithEvents bt전화1 As System.Windows.Forms.Button
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstitem As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb전화걸기2 As System.Windows.Forms.TextBox
    Friend WithEvents bt전화2 As System.Windows.Forms.Button
    Friend WithEvents bt안서비스도움말 As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents bt거래표입력 As System.Windows.Forms.Button
    Friend WithEvents bt발신자정보초기화 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt번호추가 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb수신처메모 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고사항메모 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Fp메시지 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt가변항목미리보기 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt열기 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents lb송신건수 As System.Windows.Forms.Label
    Friend WithEvents Fp메시지S As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb거래처정보 As System.Windows.Forms.TextBox
    Friend WithEvents Fp최근거래 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp최근거래S As FarPoint.Win.Spread.SheetView
    Friend WithEvents lb선택거래처 As System.Windows.Forms.Label
    Friend WithEvents bt주문서입력 As System.Windows.Forms.Button
    Friend WithEvents txtUserMsg As System.Windows.Forms.TextBox
    Friend WithEvents bt메뉴 As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm매출입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm주문입력 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm예비용 As System.Windows.Forms.MenuItem
    Friend WithEvents bt재로그인 As System.Windows.Forms.Button
    Friend WithEvents gbCID As System.Windows.Forms.GroupBox
    Friend WithEvents bt다시쓰기 As System.Windows.Forms.Button
    Friend WithEvents bt문자일괄발송 As System.Windows.Forms.Button
    Friend WithEvents tb휴대폰번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb발신전화콜백 As System.Windows.Forms.TextBox
    Friend WithEvents bt1건미리보기 As System.Windows.Forms.Button
    Friend WithEvents bt송신 As System.Windows.Forms.Button
    Friend WithEvents bt패스워드 As System.Windows.Forms.Button
    Friend WithEvents bt아이디 As System.Windows.Forms.Button
    Friend WithEvents ck80자초과복수전송 As System.Windows.Forms.CheckBox
    Friend WithEvents lb글자수 As System.Windows.Forms.Label
    Friend WithEvents tb전달내용 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm메시지숨기기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm자동갱신 As System.Windows.Forms.MenuItem
    Friend WithEvents cb읽을날짜수 As System.Windows.Forms.ComboBox
    Friend WithEvents bt견적입력 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents lb지역번호 As System.Windows.Forms.Label
    Friend WithEvents tb강제지역번호 As System.Windows.Forms.TextBox
    Friend WithEvents bt대량SMS As System.Windows.Forms.Button
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents g_pUserMsgWnd As VelnoLia.KT_frmUserMsg
    Private components As System.ComponentModel.IContainer


#End Region

    Private mIndex As Integer
    Private mCode As String
    Private mTable As System.Data.DataTable
    Private mSql As String
    Private mLoading As Boolean
    Private mFpUtil As fp유틸
    Private mFpUtilMessage As fp유틸
    Private mRow As Integer
    Private mCol As Integer
    Private mCount As Integer
    Private mPhone As String
    Private mList As System.Collections.ArrayList
    Private mFlag1 As Boolean
    Private mFlag2 As Boolean
    Private mFlag3 As Boolean
    Private mValue1 As Integer
    Private mValue2 As Integer
    Private mText1 As String
    Private mText2 As String
    Private mText3 As String
    Private mText4 As String
    Private mValue3 As Integer
    Private mValue4 As Integer
    Private mText5 As String
    Private mFlag4 As Boolean
    Private mFlag5 As Boolean
    Private mText6 As String
    Private mText7 As String
    Private mText8 As String
    Private mText9 As String
    Private mText10 As String
    Private mText11 As String
    Private mText12 As String
    Private mList2 As System.Collections.ArrayList
    Private mTcpClient As System.Net.Sockets.TcpClient
    Private mNetworkStream As System.Net.Sockets.NetworkStream
    Private mConnected As Boolean
    Private mReceived As String
    Private mFlag6 As Boolean

End Class
