Imports System.Drawing.Printing
Imports System.Data.SqlClient

Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports OpenNETCF.Desktop.Communication
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports ADOX

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "
    ''' <summary>
    ''' These public fields can be read or written directly by any code that holds the form; nothing
    ''' in this class guards them or checks their values. The Integer fields start at 0 and the
    ''' String fields start as Nothing.
    ''' </summary>
    Public initWork As Integer, InWork As String
    Public mDate As String
    Public mJunNo As Integer
    Public mCustKey As String
    Public mCust As Integer, mCustName As String
    Public mSa As Integer, mSaName As String
    Public mJi As Integer, mJiName As String
    Public mCust2 As Integer, mCust2Name As String
    ''' <summary>
    ''' Both fields take the single As Integer clause, so both are Integer and start at 0.
    ''' </summary>
    Private m입력행, m입력열 As Integer
    Private mFP As FarPoint.Win.Spread.FpSpread
    Private m전표Key As String
    ''' <summary>
    ''' Both fields are String and start as Nothing, not as an empty string.
    ''' </summary>
    Private m거래처, m거래처이름 As String
    Private m색처리거래처 As String
    ''' <summary>
    ''' Both fields are Decimal, including the one whose name ends in str. Decimal keeps exact
    ''' base-10 values, so sums of amounts carry no binary rounding error.
    ''' </summary>
    Private m색처리금액, m색처리금액str As Decimal
    ''' <summary>
    ''' These Boolean flags and the ones that follow start False until code sets them.
    ''' </summary>
    Private m대체적요 As Boolean
    Private mC단가보정 As Boolean
    Private m금액포커스 As Boolean
    Private m빈줄입력 As Boolean
    Private m색처리금액포함 As Boolean
    Private m리스트ON As Boolean
    ''' <summary>
    ''' This declaration creates four String fields, each Nothing until assigned.
    ''' </summary>
    Private m대체처리 As String, m비고_대체처리 As String, m복사처리 As String, m복사처리1 As String
    Private mC복체거래처 As Boolean
    Private mC단가찾기 As Boolean
    Private mC금액DB체크 As Boolean
    Private m색상 As Boolean
    Private m복사 As Boolean
    Private md적요키 As Boolean
    Private m선택 As Boolean


    ''' <summary>
    ''' This is a typed String array. The two ArrayList fields after it store their items as Object,
    ''' so values read back from them need a cast, and any type can be added to them.
    ''' </summary>
    Private mW전표리스트 As String()
    Private mW전표복사리스트 As ArrayList
    Private mW전표리스트1 As ArrayList
    Private cb배경색 As System.Drawing.Color
    Private cb글자색 As System.Drawing.Color
    ''' <summary>
    ''' This Integer starts at 0 until code sets it.
    ''' </summary>
    Private mW전표상태 As Integer
    Private mIOSheet As TIOSHEET
    ''' <summary>
    ''' The array is Nothing until it is created. Indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private 전표상태 As String()
    Private m전표내역보기 As Boolean
    Private m회계적요 As Boolean
    Private m전표수정 As Integer
    ''' <summary>
    ''' The cell type and the editor references start as Nothing until they are created and
    ''' assigned.
    ''' </summary>
    Private mCombo셀 As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private mGeneral편집 As FarPoint.Win.Spread.CellType.GeneralEditor
    Private m조회금액 As Decimal
    ''' <summary>
    ''' Dim at class level gives Private access, the same as the Private fields around it.
    ''' </summary>
    Dim mDatePrice As CDatePrice
    ''' <summary>
    ''' The command and the reader are OleDb types, so queries through them go through an OLE DB
    ''' provider rather than SqlClient. An open OleDbDataReader keeps its connection busy until the
    ''' reader is closed.
    ''' </summary>
    Dim mSqlcmd As OleDb.OleDbCommand
    Dim mSqlRE As OleDbDataReader
    Private Sa As String
    Private sJun As Integer
    Private sCust As Integer
    Private mCust명 As String
    Private mYY As String
    Private m달력 As C달력
    Private m초기일자 As Integer
    Private mC_CFSJ As Cilutil
    Private mC단가 As ArrayList
    Private mC금액 As ArrayList

    '구성 요소 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ' 폼 Dispose가 코드에 의해 덮어쓰여졌습니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. On the finalizer path, managed
        ' objects such as the container must not be touched, so they are skipped.
        If disposing Then
            ' components stays Nothing when no components were added to the container, so the check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the Form still releases its
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    '폼 디자이너에 필요합니다.
    Friend WithEvents ct리스트 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm빈줄삽입 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제처음부터 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기처음부터 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사쓰기뒤 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사쓰기앞 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다시읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm리스트취소 As System.Windows.Forms.MenuItem
    Friend WithEvents ct금액환경 As System.Windows.Forms.ContextMenu
    Friend WithEvents ct비고환경 As System.Windows.Forms.ContextMenu
    Friend WithEvents bt기타 As System.Windows.Forms.Button
    Friend WithEvents ct기타 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm기타취소 As System.Windows.Forms.MenuItem
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents ct사원환경 As System.Windows.Forms.ContextMenu
    Friend WithEvents bt최근거래 As System.Windows.Forms.Button
    Friend WithEvents ct최근거래 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목수정 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근거래취소 As System.Windows.Forms.MenuItem
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt상호 As System.Windows.Forms.Button
    Friend WithEvents bt찾기 As System.Windows.Forms.Button
    Friend WithEvents UpDownNO As System.Windows.Forms.NumericUpDown
    Friend WithEvents bt신규 As System.Windows.Forms.Button
    Friend WithEvents cb입력구분 As System.Windows.Forms.ComboBox
    Friend WithEvents bt입력구분 As System.Windows.Forms.Button
    Friend WithEvents bt거래일자 As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly. It raises nothing until Enabled is True or Start is called.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb거래처 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lb전일액 As System.Windows.Forms.Label
    Friend WithEvents lb매출합계액 As System.Windows.Forms.Label
    Friend WithEvents lb매출액 As System.Windows.Forms.Label
    Friend WithEvents lb매출부가세액 As System.Windows.Forms.Label
    Friend WithEvents lb발생액 As System.Windows.Forms.Label
    Friend WithEvents lb매입합계액 As System.Windows.Forms.Label
    Friend WithEvents lb매입액 As System.Windows.Forms.Label
    Friend WithEvents lb경비액 As System.Windows.Forms.Label
    Friend WithEvents lb입금액 As System.Windows.Forms.Label
    Friend WithEvents lb출금액 As System.Windows.Forms.Label
    Friend WithEvents lb금일액 As System.Windows.Forms.Label
    Friend WithEvents lb매입부가세액 As System.Windows.Forms.Label
    Friend WithEvents ctm삭제끝까지 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기끝까지 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제선택 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기선택 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm붙여넣기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작업전환 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작업전환1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작업전환2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작업전환3 As System.Windows.Forms.MenuItem
    Friend WithEvents Up날짜 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ctm거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목원장 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가처리법 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm일계표인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm회계전표현라인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm회계전표전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표수정내역조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표삭제내역조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm화일읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm화일쓰기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래명세표 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표입력환경 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    ''' <summary>
    ''' These fields are Button controls, so each one can raise Click. This differs from the Label
    ''' fields declared above with matching names.
    ''' </summary>
    Friend WithEvents lb매출 As System.Windows.Forms.Button
    Friend WithEvents lb매입 As System.Windows.Forms.Button
    Friend WithEvents lb입금 As System.Windows.Forms.Button
    Friend WithEvents lb출금 As System.Windows.Forms.Button
    Friend WithEvents lb매입부가세 As System.Windows.Forms.Button
    Friend WithEvents lb매출부가세 As System.Windows.Forms.Button
    Friend WithEvents lb경비 As System.Windows.Forms.Button
    Friend WithEvents lb매입합계 As System.Windows.Forms.Button
    Friend WithEvents lb매출합계 As System.Windows.Forms.Button
    Friend WithEvents lb금일 As System.Windows.Forms.Button
    Friend WithEvents lb발생 As System.Windows.Forms.Button
    Friend WithEvents lb전일 As System.Windows.Forms.Button
    Friend WithEvents bt다음달 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    ''' <summary>
    ''' This pair repeats the control-and-sheet arrangement of fp and fpS with its own spread. Its
    ''' cells are independent of the main grid.
    ''' </summary>
    Friend WithEvents Fp달력 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps달력 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt내일 As System.Windows.Forms.Button
    Friend WithEvents bt어제 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    ''' <summary>
    ''' This second Timer keeps its own interval and Enabled state, separate from Timer1.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Like every MenuItem here, it raises Click only after it is placed in a ContextMenu or menu
    ''' that is shown.
    ''' </summary>
    Friend WithEvents ctm라인정보 As System.Windows.Forms.MenuItem
#End Region
End Class
