Imports System.Windows.Forms
Imports ADOX
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Drawing2D
Imports System.IO.StringWriter
Imports System.Management
Imports System.Collections
Imports System
Imports FarPoint.Win
Imports adodb.Connection
Imports adodb.Fields
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Json
Imports System.Math
Imports System.Reflection.Assembly
Imports System.Convert
Imports System.Drawing.Bitmap
Imports BarcodeLib
Imports BarcodeLib.Barcode
Imports BarcodeLib.Barcode.Linear
Imports System.Management.ManagementObject
Imports System.Management.ManagementClass
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports adodb
Imports System.Web
Imports System.Web.Mail
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Security.Cryptography

Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so the owned components are
        ' skipped and only the base class cleans up.
        If disposing Then
            ' components stays Nothing if no container was ever created for this form, so this
            ' test guards the Dispose call against a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call sits outside both If blocks, so it runs whatever the flag is; the form's
        ' own handle and child controls are released here.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.

    ''' <summary>
    ''' Being Public, these fields can be set or read by any code that holds a reference to the form
    ''' instance.
    ''' </summary>
    Public INITCODE As Integer

    Public dt_pub As DataTable
    Public sql검색 As String
    Public isLoad As Boolean
    Public is멀티체크 As Boolean
    Public is메인메뉴 As Boolean
    Public is포스 As Boolean
    Public p거래처코드 As Integer
    ''' <summary>
    ''' Until assigned, the Integer fields are 0, the Booleans False and the Strings Nothing, so a
    ''' code of 0 cannot be told apart from a code never set.
    ''' </summary>
    Public Now대분류코드 As Integer
    Public Now품목코드 As Integer
    Public Now대분류명 As String
    Public Now품명 As String
    Public Now규격 As String
    Public p외부호출작업 As Boolean
    Public p추가취소 As Boolean  '중복상황에서 취소를 눌렀는지

    Private sNew파일 As String
    Private sFile대분류 As String
    Private s대분류명 As String
    Private s품목코드 As String
    Private isFound As Boolean
    ''' <summary>
    ''' A DataView filters and sorts the rows of its table without copying them, so edits made
    ''' through it land in the underlying DataTable.
    ''' </summary>
    Private dt_search As DataView
    Private Li_load As Integer
    ''' <summary>
    ''' ArrayList stores items as Object, so value types are boxed and each read needs a cast; this
    ''' field and the other ArrayLists are Nothing until created.
    ''' </summary>
    Private myarray As ArrayList
    ''' <summary>
    ''' The types of these two fields match the sender and e parameters of a standard event handler,
    ''' so a stored pair can be passed on to a handler later.
    ''' </summary>
    Private obj검색키 As Object
    Private ev검색키 As EventArgs
    Private bl키이벤트 As Boolean
    Private bl대분류변경 As Boolean
    Private bl검색초기화 As Boolean
    ''' <summary>
    ''' Despite their names, these two flags are declared Integer, so they hold a number rather than
    ''' True or False.
    ''' </summary>
    Private Is대분류수정 As Integer
    Private Is대분류추가 As Integer
    Private fp As fp유틸
    Private li_now As Integer
    Private al_selectitemcode As ArrayList
    Private arr_prv_filelist As ArrayList
    Private bl_프로그램실행 As Boolean
    Private li_row As Integer
    Private li_col As Integer

    Private aspa As DataTable
    Private aspb As DataTable
    ''' <summary>
    ''' A Long keeps the total in 64 bits, so sums beyond the Integer range do not overflow.
    ''' </summary>
    Private L_LOT합계 As Long
    ''' <summary>
    ''' DateTime is a value type, so this field holds DateTime.MinValue until it is assigned, never
    ''' Nothing.
    ''' </summary>
    Private D_LOT일자 As DateTime
    Private li_입출구분 As Integer
    Private s행추가 As String
    ''' <summary>
    ''' The ITEM_로트, ITEM_CODE4 and C본사재고 fields are object references that are Nothing until
    ''' instances are created.
    ''' </summary>
    Private itemlot As ITEM_로트
    Private aspg As ITEM_로트
    Private asph As ITEM_로트
    Private aspi As New ITEM_CODE4
    Private my본사재고 As C본사재고
    ''' <summary>
    ''' These two DataTables are separate objects from aspa and aspb, so filling one leaves
    ''' the others unchanged.
    ''' </summary>
    Private dt_ds_로트 As DataTable
    Private dt_cash_로트 As DataTable

End Class
