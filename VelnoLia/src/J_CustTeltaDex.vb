Imports System.Windows.Forms.Control
Imports VelnoLia.C_Public
Imports VelnoLia.F_Helper
Imports ADODB

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Imports System.Threading

Imports System.Threading.Thread
Imports System.Web
Imports System.Security.Cryptography

Imports BarcodeLib


Imports System.Runtime.InteropServices.Marshal

Imports System
Imports System.Data.OleDb
Imports System.Xml.XPath
Imports System.Security.Permissions
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose calls the base cleanup in a Finally block, so the form's window handle and child
        ' controls are released even if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing is True);
            ' during finalization other managed objects may already be collected, so they are left
            ' untouched. The null check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                ' One call disposes every component registered in the container, including
                ' components such as timers and the tooltip when they were added to it.
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' dt2 and dt1 are Private, unlike the Friend controls, so only this class can read or change
    ''' their dates.
    ''' </summary>
    Private WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Private WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Private WithEvents bt계좌거래내역 As System.Windows.Forms.Button
    Private WithEvents bt리스트검색 As System.Windows.Forms.Button
    Private WithEvents tb검색 As System.Windows.Forms.TextBox
    Private WithEvents lb조회일시 As System.Windows.Forms.Label
    Private WithEvents lb안내 As System.Windows.Forms.Label
    Private WithEvents pb시디 As System.Windows.Forms.PictureBox
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents cb입출금 As System.Windows.Forms.ComboBox
    Private WithEvents bt액셀출력 As System.Windows.Forms.Button
    Private WithEvents bt더미 As System.Windows.Forms.Button
    ''' <summary>
    ''' Public WithEvents makes this button reachable from code outside the assembly, wider access
    ''' than any other control here except btn통장등록.
    ''' </summary>
    Public WithEvents bt저장된계좌조회 As System.Windows.Forms.Button
    Private WithEvents cb은행명 As System.Windows.Forms.ComboBox
    Private WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents btn통장등록 As System.Windows.Forms.Button
    Friend WithEvents bt품목선택 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tb적요 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Private WithEvents bt계정찾기 As System.Windows.Forms.Button
    Private WithEvents tb계정 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Private WithEvents lb계정코드 As System.Windows.Forms.Label
    Private WithEvents lb가수금_가지급금 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents Panel6 As System.Windows.Forms.Panel
    Private WithEvents btn사원찾기1 As System.Windows.Forms.Button
    Private WithEvents tb사원1 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Private WithEvents lb사원코드1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The progress bar is a control and may be updated only from the UI thread, for example from
    ''' the JTimerPer Tick handler.
    ''' </summary>
    Private WithEvents JProgressBar As System.Windows.Forms.ProgressBar
    Private WithEvents JTimerPer As System.Windows.Forms.Timer
    Private WithEvents lbPer As System.Windows.Forms.Label
    Private WithEvents JTimerChkError As System.Windows.Forms.Timer
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents lb회사정보 As System.Windows.Forms.Label
    Private WithEvents btn회사변경 As System.Windows.Forms.Button
    Private WithEvents btnHistory As System.Windows.Forms.Button
    Private WithEvents btn설정 As System.Windows.Forms.Button
    Private WithEvents lb통장내역안내 As System.Windows.Forms.Label
    Private WithEvents btn도움말 As System.Windows.Forms.Button
    Private WithEvents btn가수금제외 As System.Windows.Forms.Button
    ''' <summary>
    ''' fpCopy and fpCopyS are a third spread and sheet pair, separate from fp, so changes to one do
    ''' not touch the sheet shown in fp.
    ''' </summary>
    Friend WithEvents fpCopy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpCopyS As FarPoint.Win.Spread.SheetView
    Private WithEvents ctxMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem가수금 As System.Windows.Forms.MenuItem
    Private WithEvents btn매출일괄 As System.Windows.Forms.Button
    Private WithEvents btn매입일괄 As System.Windows.Forms.Button
    Private WithEvents btn경비일괄 As System.Windows.Forms.Button
    ''' <summary>
    ''' DoWork runs on a thread-pool thread and must not touch controls; ProgressChanged and
    ''' RunWorkerCompleted return to the UI thread when the worker was started from it.
    ''' </summary>
    Private WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A SheetView shows data only after it is added to an FpSpread's Sheets collection.
    ''' </summary>
    Friend WithEvents fpCopyTest As FarPoint.Win.Spread.SheetView


#Region "<<필드선언>>"

    ''' <summary>
    ''' This command object stays alive between calls. It is not in the components container, so the
    ''' Dispose override above does not release it.
    ''' </summary>
    Private m_Cmd As OleDbCommand
    Private m_Str1 As String
    Private m_Str2 As String
    Private m_Str3 As String
    Private m_Str4 As String
    Private m_Str5 As String
    Private m_Int1 As Integer
    Private m_Int2 As Integer
    Private m_Str6 As String
    Private m_Bool1 As Boolean
    ''' <summary>
    ''' Both lists start as Nothing because they have no New here; calling Add before one is created
    ''' throws NullReferenceException.
    ''' </summary>
    Private m_List1 As List(Of String)
    Private m_List2 As List(Of String)
    Private m_Str7 As String
    Private m_Str8 As String
    ''' <summary>
    ''' Process holds an operating system handle once started. Like m_Cmd, it is not in the
    ''' components container and is not released by the Dispose override.
    ''' </summary>
    Private m_StartInfo As ProcessStartInfo
    Private m_Process As Process
    Private m_Str9 As String
    Private m_Str10 As String
    Private m_Str11 As String
    Private m_Str12 As String
    Private m_Str13 As String
    ''' <summary>
    ''' Until assigned, both DateTime fields hold DateTime.MinValue and m_Span holds TimeSpan.Zero;
    ''' for example, subtracting an unassigned m_Date1 from today yields a span of over 700,000
    ''' days.
    ''' </summary>
    Private m_Date1 As DateTime
    Private m_Date2 As DateTime
    Private m_Span As TimeSpan
    Private m_Str14 As String
    Private m_Str15 As String
    Private m_Str16 As String
    Private m_Str17 As String
    Private m_Str18 As String
    Private m_Str19 As String
    Private m_Str20 As String
    Private m_Str21 As String
    Private m_Str22 As String
    Private m_Str23 As String
    Private m_Str24 As String
    Private m_Str25 As String
    Private m_Str26 As String
    Private m_Str27 As String
    Private m_Str28 As String
    Private m_Str29 As String
    Private m_Str30 As String
    Private m_Str31 As String
    ''' <summary>
    ''' The array starts as Nothing, so reading Length or an index before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Private m_StrArr1 As String()
    ''' <summary>
    ''' The three fp유틸 fields are Nothing until assigned and share no instance unless code assigns
    ''' one to another.
    ''' </summary>
    Private m_fpUtil1 As fp유틸
    Private m_fpUtil2 As fp유틸
    Private m_fpUtil3 As fp유틸
    ''' <summary>
    ''' Boolean fields start False and Integer fields start 0, so any check on them before
    ''' assignment sees those defaults.
    ''' </summary>
    Private m_Bool2 As Boolean
    Private m_Bool3 As Boolean
    Private m_Date3 As DateTime
    Private m_Int3 As Integer
    Private m_Bool4 As Boolean
    Private m_Bool5 As Boolean
    Private m_Bool6 As Boolean
    Private m_StrArr2 As String()
    Private m_ObjArr As Object()
    Private m_Str32 As String
    Private m_Str33 As String
    Private m_Str34 As String
    Private m_Str35 As String
    Private m_Str36 As String
    Private m_Str37 As String
    Private m_Str38 As String
    Private m_Str39 As String
    Private m_Str40 As String
    Private m_Bool7 As Boolean
    Private m_Bool8 As Boolean
    ''' <summary>
    ''' Code on this thread must not touch controls directly; control updates must be marshalled to
    ''' the UI thread with Invoke or BeginInvoke.
    ''' </summary>
    Private m_Thread As Thread
    Private m_Str41 As String
    Private m_Str42 As String
    Private m_Str43 As String
    Private m_Str44 As String
    ''' <summary>
    ''' A single CheckBoxCellType instance can be assigned as the CellType of many cells or columns,
    ''' so changing its properties affects every cell that uses it.
    ''' </summary>
    Private m_CheckType As CheckBoxCellType
    Private m_Str45 As String
    Private m_Bool9 As Boolean
    Private m_Bool10 As Boolean
    Private m_Bool11 As Boolean
    Private m_Bool12 As Boolean
    Private m_Str46 As String
    Private m_Int4 As Integer
    Private m_Int5 As Integer
    Private m_Int6 As Integer
    Private m_Int7 As Integer
    ''' <summary>
    ''' is엑셀헤더표시 is the only Public field in this region, so other classes can set it directly; it
    ''' stays False until set.
    ''' </summary>
    Public is엑셀헤더표시 As Boolean
    Private m_Bool13 As Boolean
    Private m_Bool14 As Boolean

#End Region
End Class
