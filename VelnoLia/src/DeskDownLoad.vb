Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call; from the finalizer it is False, and
        ' managed objects such as components must not be touched then.
        If disposing Then
            ' components stays Nothing when the designer created no component needing disposal, so
            ' this check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths and releases the window handle and child controls, so
        ' it must stay outside the If.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class attach to these controls with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents bt상호 As System.Windows.Forms.Button
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers may update grids
    ''' and labels directly, unlike code run on Myth.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm최근거래현황 As System.Windows.Forms.MenuItem
    Friend WithEvents cb거래처 As System.Windows.Forms.ComboBox
    Friend WithEvents bt상호검색 As System.Windows.Forms.Button
    Friend WithEvents bt상호일치 As System.Windows.Forms.Button
    Friend WithEvents cb그래프 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Fp세부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS세부 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
    Friend WithEvents ctm서비스등록으로검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm상호제외 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm동맥검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm백업HomePage As System.Windows.Forms.MenuItem
    Friend WithEvents ctm주의ON As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근맥검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm상호VIP As System.Windows.Forms.MenuItem
    Friend WithEvents ctm새서버머지 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최초등록일 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm새로고침 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm맥머지 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm세부조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm직접입력수정 As System.Windows.Forms.MenuItem
    Friend WithEvents bt상호등록 As System.Windows.Forms.Button
    Friend WithEvents ctm자동갱신 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm멀티라인 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ck앞자검색 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm상호강제등록 As System.Windows.Forms.MenuItem
    Friend WithEvents cb작업 As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents ctm제품등록첫제품복구 As System.Windows.Forms.MenuItem

    Public p검색조건 As Integer
    Public pSQL검색 As String
    Dim mCmd As System.Data.OleDb.OleDbCommand
    Dim MyDataReader As System.Data.OleDb.OleDbDataReader
    ''' <summary>
    ''' An OleDbCommandBuilder generates insert, update and delete commands only for the adapter it
    ''' is built on, and only when that adapter's select returns a key or unique column.
    ''' </summary>
    Dim mAdapter As System.Data.OleDb.OleDbDataAdapter
    Dim mBuilder As System.Data.OleDb.OleDbCommandBuilder
    Dim mTable As DataTable
    ''' <summary>
    ''' A DataView filters and sorts its table's rows without copying them, so edits made through a
    ''' view land in the underlying DataTable.
    ''' </summary>
    Dim mView As DataView
    Dim mView2 As DataView
    Dim MyOleDbConnection As System.Data.OleDb.OleDbConnection
    Dim MyCommandBuilder1 As System.Data.OleDb.OleDbCommandBuilder
    Dim MyCommandBuilder2 As System.Data.OleDb.OleDbCommandBuilder
    Dim MyDataAdapter1 As OleDbDataAdapter
    Dim MyDataAdapter2 As OleDbDataAdapter
    Dim MyDataTable1 As DataTable
    Dim MyDataTable2 As DataTable
    Dim MyDataView3 As DataView
    Dim MyDataView4 As DataView
    ''' <summary>
    ''' Code on a separate Thread must not touch the form's controls directly; Windows Forms
    ''' requires Control.Invoke or BeginInvoke to get back onto the UI thread.
    ''' </summary>
    Dim Myth As System.Threading.Thread
    Dim MinimizeYN As Boolean
    Dim RefreshTF As Boolean

    Dim ar서비스 As String
    Dim ar서비스버전 As String
    Dim ar서비스교육일 As String
    Dim ar서비스교육일상세 As String
    Dim ar서비스이상 As Boolean
    ''' <summary>
    ''' ArrayList stores Object, so reads come back untyped; with Option Strict Off they convert
    ''' implicitly and fail only at run time on a bad cast.
    ''' </summary>
    Dim ar작업 As ArrayList
    Dim ar제품Key As ArrayList
    Dim ar제품약칭 As ArrayList
    Dim ar제품가격 As ArrayList
    Dim ar제품분류 As ArrayList
    Dim ar제품명 As ArrayList
    Dim ar판매가 As ArrayList
    Dim ar단위 As ArrayList
    Dim ar규격 As ArrayList
    Dim ar제조사 As ArrayList
    Dim ar거래처 As ArrayList
    Dim ar바코드 As ArrayList
    Dim ar비고 As ArrayList
    Dim ar포장단위 As ArrayList
    Dim ar사업자번호 As ArrayList
    Dim ar서비스Key As ArrayList
    Dim ar서비스일자 As ArrayList
    Dim ar전화번호 As ArrayList

    ''' <summary>
    ''' These class-level counters keep their value between calls, so any method reading one sees
    ''' what the last writer left rather than a fresh zero.
    ''' </summary>
    Dim br키 As Integer
    Dim br행 As Integer
    Dim br열 As Integer
    Dim br행카운트 As Integer
    Dim br열카운트 As Integer
    Dim br숫자 As Integer
    Dim i행 As Integer
    Dim i열 As Integer
    Dim i시작행 As Integer
    Dim i끝행 As Integer
    Dim i선택행 As Integer
    Dim i선택열 As Integer
    Dim i카운트 As Integer
    Dim i인덱스 As Integer
    Dim i위치 As Integer
    Dim i총개수 As Integer
    Dim i상태 As Integer
    ''' <summary>
    ''' ar자료 is a two-dimensional array left Nothing until a ReDim sizes it, and indexing it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Dim ar자료(,) As String

    ''' <summary>
    ''' Both fields are Nothing until an fp유틸 instance is assigned, and calls through them before
    ''' that throw NullReferenceException.
    ''' </summary>
    Dim mCol As fp유틸
    Dim c_ju As fp유틸
End Class
