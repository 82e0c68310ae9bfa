Imports System.Data.OleDb
Imports ADODB

Imports dzcomm_vb
Imports dznet

Imports System.Math
Imports System.Management
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread
Imports System
Imports System.Data.OleDb.OleDbException
Imports System.Runtime.InteropServices
Imports System.Web.UI.HtmlControls
Imports VelnoLia.기초정보.거래처
Imports VelnoLia.영업판매

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Container for components registered with it; Dispose releases them all at once. It can be
    ''' Nothing, which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ctxMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem가수금 As System.Windows.Forms.MenuItem
    Friend WithEvents btn매출일괄 As System.Windows.Forms.Button
    ''' <summary>
    ''' DoWork runs on a thread-pool thread and must not touch controls. ProgressChanged and
    ''' RunWorkerCompleted are raised on the UI thread when RunWorkerAsync is called from it.
    ''' Calling RunWorkerAsync while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk한전표 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lb총가수금 As System.Windows.Forms.Label
    Friend WithEvents lb총가지급금 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lb총입금액 As System.Windows.Forms.Label
    Friend WithEvents lb총출금액 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lb총입금_건수 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lb총건수 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lb총가지급금_건수 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lb총가수금_건수 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lb총출금_건수 As System.Windows.Forms.Label
    Friend WithEvents chk전표입력숨기기 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chk반품처리 As System.Windows.Forms.CheckBox
    Friend WithEvents btn예금주자동매칭 As System.Windows.Forms.Button
    Friend WithEvents btn전표지정해지 As System.Windows.Forms.Button
    Friend WithEvents btn입력초기화 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lb계좌내역안내 As System.Windows.Forms.Label
    Friend WithEvents lbColor거래처중복 As System.Windows.Forms.Button
    Friend WithEvents lb거래처중복 As System.Windows.Forms.Label
    Friend WithEvents chk다중선택 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Marked DebuggerNonUserCode so the debugger steps over it. The Try/Finally makes
    ''' MyBase.Dispose run even if components.Dispose throws. When disposing is False the call comes
    ''' from finalization, where other managed objects must not be touched, so only the base class
    ''' is disposed.
    ''' </summary>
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
#End Region

    ''' <summary>
    ''' One command object held at form level, so every use shares its CommandText, Parameters and
    ''' Connection. Each use must set all three before executing, or it inherits whatever the
    ''' previous use left behind.
    ''' </summary>
    Private oleCmd As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' String fields are Nothing until assigned. VB's = and Len treat Nothing as empty, but calling
    ''' Trim, Length or Substring on Nothing throws NullReferenceException.
    ''' </summary>
    Private str01 As String
    Private str02 As String
    Private str03 As String
    Private str04 As String
    Private str05 As String
    ''' <summary>
    ''' Integer fields start at 0. VB checks arithmetic overflow by default, so 2147483647 + 1
    ''' throws OverflowException instead of wrapping to a negative number.
    ''' </summary>
    Private int01 As Integer
    Private int02 As Integer
    Private str06 As String
    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Private bool01 As Boolean
    ''' <summary>
    ''' The list is Nothing until a New List is assigned; calling Add or Count before that throws
    ''' NullReferenceException.
    ''' </summary>
    Private list01 As System.Collections.Generic.List(Of String)
    Private list02 As System.Collections.Generic.List(Of String)
    Private str07 As String
    Private str08 As String
    ''' <summary>
    ''' Process.Start reads FileName, Arguments and the redirect settings from this object only at
    ''' start. Changing it afterwards does not affect a process that is already running.
    ''' </summary>
    Private procStartInfo As System.Diagnostics.ProcessStartInfo
    Private proc As System.Diagnostics.Process
    Private str09 As String
    Private str10 As String
    Private str11 As String
    Private str12 As String
    Private str13 As String
    Private date01 As DateTime
    Private date02 As DateTime
    ''' <summary>
    ''' TimeSpan is what subtracting two DateTime values yields. For example, 1 minute 45 seconds
    ''' has Seconds 45 but TotalSeconds 105, so code timing an interval must choose the Total
    ''' property.
    ''' </summary>
    Private timeSpan01 As TimeSpan
    Private str14 As String
    Private str15 As String
    Private str16 As String
    Private str17 As String
    Private str18 As String
    Private str19 As String
    Private str20 As String
    Private str21 As String
    Private str22 As String
    Private str23 As String
    Private str24 As String
    Private str25 As String
    Private str26 As String
    Private str27 As String
    Private bool02 As Boolean
    Private str28 As String
    Private str29 As String
    Private str30 As String
    ''' <summary>
    ''' Array fields are Nothing until assigned, which is not the same as a zero-length array.
    ''' Reading Length on Nothing throws, while an empty array gives 0.
    ''' </summary>
    Private arr01 As String()
    Private str31 As String
    Private str32 As String
    Private str33 As String
    Private str34 As String
    Private str35 As String
    Private str36 As String
    Private str37 As String
    Private arr02 As String()
    Private fpUtil1 As fp유틸
    Private fpUtil2 As fp유틸
    Private fpUtil3 As fp유틸
    Private bool03 As Boolean
    Private bool04 As Boolean
    ''' <summary>
    ''' An unassigned DateTime field holds DateTime.MinValue, not Nothing. Checks for "not set yet"
    ''' must compare against that value.
    ''' </summary>
    Private date03 As DateTime
    Private int03 As Integer
    Private bool05 As Boolean
    Private bool06 As Boolean
    Private bool07 As Boolean
    Private arr03 As String()
    ''' <summary>
    ''' Elements of an Object array come back as Object, so each read needs a conversion such as
    ''' CStr or CInt. That conversion throws InvalidCastException when the stored value does not fit
    ''' the target type.
    ''' </summary>
    Private objArr01 As Object()
    Private str38 As String
    Private str39 As String
    Private str40 As String
    Private str41 As String
    Private str42 As String
    Private str43 As String
    Private str44 As String
    Private str45 As String
    Private str46 As String
    Private bool08 As Boolean
    Private bool09 As Boolean
    ''' <summary>
    ''' A Thread object can be started only once; calling Start again throws ThreadStateException,
    ''' so every run needs a new Thread. Code on that thread must reach controls through Invoke or
    ''' BeginInvoke.
    ''' </summary>
    Private thread01 As System.Threading.Thread
    Private str47 As String
    Private str48 As String
    Private str49 As String
    Private str50 As String
    Private ctCheckBox As FarPoint.Win.Spread.CellType.CheckBoxCellType
    Private ctComboBox As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private ctText As FarPoint.Win.Spread.CellType.TextCellType
    Private str51 As String
    Private str52 As String
    Private str53 As String
    Private bool10 As Boolean
    Private bool11 As Boolean
    Private bool12 As Boolean
    Private str54 As String
    Private int04 As Integer
    Private int05 As Integer
    Private int06 As Integer
    Private int07 As Integer
    Private bool13 As Boolean
    Private str55 As String
    Private str56 As String
    Private int08 As Integer
    Private int09 As Integer
    Private int10 As Integer
    Private int11 As Integer
    Private int12 As Integer
    Private int13 As Integer
    Private bool14 As Boolean
    Private bool15 As Boolean
    Private bool16 As Boolean
    ''' <summary>
    ''' Color is a structure, so an unassigned field holds Color.Empty rather than Nothing. Color
    ''' equality also compares the named state, so Color.Empty is not equal to Color.FromArgb(0, 0,
    ''' 0, 0).
    ''' </summary>
    Private color01 As System.Drawing.Color
    Private color02 As System.Drawing.Color
    Private color03 As System.Drawing.Color
    Private color04 As System.Drawing.Color
    Private int14 As Integer
    Private int15 As Integer
    Private int16 As Integer
    Private objArr02 As Object()
    Private objArr03 As Object()
    Private bool17 As Boolean
    ''' <summary>
    ''' The only Public field here, so code outside the form can set it, for example before the form
    ''' is shown.
    ''' </summary>
    Public is엑셀헤더표시 As Boolean
    Private bool18 As Boolean
    Private bool19 As Boolean
    Private bool20 As Boolean
    Private int17 As Integer
    Private int18 As Integer
    Private int19 As Integer

End Class
