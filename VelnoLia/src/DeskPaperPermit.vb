Imports System.Data.Odbc
Imports FarPoint.Win.Spread
Imports System.ComponentModel

Partial Public Class DeskPaperPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for designer-created components. Dispose releases it only when disposing is True,
    ''' so a component that was added to it is released together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt승인취소 As System.Windows.Forms.Button
    Friend WithEvents bt승인 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents cb박스 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents cb승인처조건 As System.Windows.Forms.ComboBox
    Friend WithEvents bt승인라벨 As System.Windows.Forms.Button
    Friend WithEvents bt구버전승인 As System.Windows.Forms.Button
    Friend WithEvents bt주문 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents ck전체보기 As System.Windows.Forms.CheckBox
    Friend WithEvents bt인쇄해제 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lb상호 As System.Windows.Forms.Label
    Friend WithEvents lb승인코드 As System.Windows.Forms.Label
    Friend WithEvents CdUnZipNET1 As CDUnZipNET
    Friend WithEvents lb다운로드중 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb승인처 As System.Windows.Forms.Label
    Friend WithEvents ck승인일기준 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Main FarPoint grid. FpS is the sheet view that holds its rows and columns, so cell reads and
    ''' writes on this grid go through FpS.
    ''' </summary>
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt택배엑셀 As System.Windows.Forms.Button
    Friend WithEvents bt소장님 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents cb발송완료 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Second FarPoint grid, kept apart from Fp. Fp외부S is its sheet view and is used the same way.
    ''' </summary>
    Friend WithEvents Fp외부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp외부S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt송장번호불러오기 As System.Windows.Forms.Button
    Friend WithEvents dt송장번호 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt송장조회 As System.Windows.Forms.Button
    Friend WithEvents bt송장전송 As System.Windows.Forms.Button
    Friend WithEvents ck소장님only As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Public, so other code can set it before or after the form is shown. It is 0 until it is
    ''' assigned.
    ''' </summary>
    Public p거래처코드 As Integer
    Private myThread As System.Threading.Thread
    Private 제품스캔기록유 As Boolean
    Private 부가세별도여부 As Boolean
    Private 테스트중 As String
    Private 조합원ONLY As String
    Private 모두인쇄 As String
    Private 인쇄중 As String
    Private 승인코드 As String
    Private CNT As Integer
    Private 틀린거찾기 As String
    Private strSql As String
    Private 생산일 As String
    Private 다운중 As String
    Private 개별 As String
    Private 조건동작등록 As String
    Private command2 As String
    Private 임시문자열1 As String
    Private 임시문자열2 As String
    Private 임시문자열3 As String
    Private 임시문자열4 As String
    ''' <summary>
    ''' ODBC objects kept as fields so that several methods can share one connection. An
    ''' OdbcConnection allows only one open data reader at a time, so Reader must be closed before
    ''' another command runs on the same connection.
    ''' </summary>
    Private conn2 As System.Data.Odbc.OdbcConnection
    Private strConnect As String
    Private Command As System.Data.Odbc.OdbcCommand
    Private Reader As System.Data.Odbc.OdbcDataReader
    Private 임시문자열5 As String

    ''' <summary>
    ''' Arrays declared without a size are Nothing until they are assigned or ReDim'd. Reading
    ''' Length or an element before that throws a NullReferenceException.
    ''' </summary>
    Private 배열번호() As String
    Private 배열이름() As String
    Private 배열품No() As String
    Private 배열품명() As String
    Private 배열품수량() As String

    ''' <summary>
    ''' Spread combo cell types stay Nothing until they are created. A column can use one only after
    ''' that.
    ''' </summary>
    Private Combo6정렬 As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private Combo상태 As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private Combo등록번호 As FarPoint.Win.Spread.CellType.ComboBoxCellType

    Private 배열0() As String
    Private 배열1() As String
    Private 배열2() As String

    Private NewFile As String
    Private 상품가격테이블 As String
    Private strClass As String
    Private 거래처명 As String
    Private 임시문자열6 As String
    Private 임시문자열7 As String

    Private 이미출고처리 As Boolean
    Private 다시인쇄 As Integer

    Private 임시문자열8 As String
    Private 임시문자열9 As String
    Private 임시문자열10 As String
    Private 임시문자열11 As String
    Private 반복확인 As Boolean
    Private 임시여부 As Boolean
    ''' <summary>
    ''' Untyped ArrayList, so each item comes back as Object and needs a cast. It is Nothing until
    ''' it is created.
    ''' </summary>
    Private SaveitemList As System.Collections.ArrayList
    Private COL_제품명숨김 As Integer
    Private 제품명 As Integer
    Private fp도구 As fp유틸

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, not for finalization. Managed
        ' components are released only on that path.
        If disposing Then
            ' components can be Nothing when the designer created no container. This check avoids
            ' a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always releases its own resources and window handle.
        MyBase.Dispose(disposing)
    End Sub

End Class
