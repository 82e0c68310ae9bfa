Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    '폼 개체가 디스포즈되는 걸 지우는데 사용한다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, so a call coming from the
        ' finalizer skips them and only the base cleanup runs.
        If disposing Then
            ' The designer container is only created when the form holds components that need it,
            ' so it can be Nothing here and is checked first.
            If Not (bwp Is Nothing) Then
                bwp.Dispose()
            End If
        End If
        ' The base form's Dispose runs whether or not disposing is True, so the form's own window
        ' and controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요하다.
    Private bwp As System.ComponentModel.IContainer
    Friend WithEvents gb거래처 As System.Windows.Forms.GroupBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    Friend WithEvents lb거래처 As System.Windows.Forms.Label
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents myFp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFps As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents Fp태성 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp태성S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp태성_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp태성_Sheet3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck선택사항 As System.Windows.Forms.CheckBox
    Friend WithEvents tb스킵위치 As System.Windows.Forms.TextBox
    Friend WithEvents gb출력양식 As System.Windows.Forms.GroupBox
    Friend WithEvents ck미수금합계출력 As System.Windows.Forms.CheckBox
    Friend WithEvents cb일자표시 As System.Windows.Forms.ComboBox
    Friend WithEvents ck기간표시 As System.Windows.Forms.CheckBox
    Friend WithEvents dt3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck계좌번호표시 As System.Windows.Forms.CheckBox
    Friend WithEvents fp고정 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp고정S As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck기간입금액_현재 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents lb품목줄수 As System.Windows.Forms.Label
    Friend WithEvents tb품목줄수 As System.Windows.Forms.TextBox
    Friend WithEvents ck항목9개고정 As System.Windows.Forms.CheckBox

#End Region

    ''' <summary>
    ''' These two are Public, so code outside the form can read or set them, unlike every other
    ''' state field below.
    ''' </summary>
    Public mCust As Integer
    Public mCustName As String

    ''' <summary>
    ''' The connection, adapter and command are declared but not created here, so each stays Nothing
    ''' until it is assigned.
    ''' </summary>
    Private myCON As OleDb.OleDbConnection
    Private myADT As OleDb.OleDbDataAdapter
    Private myCMD As OleDb.OleDbCommand
    ''' <summary>
    ''' With one As clause on a comma list, VB gives every name that type, so both tables are
    ''' DataTable and both views on the next line are DataView.
    ''' </summary>
    Private myDT1, myDT2 As DataTable
    Private myDV1, myDV2 As DataView
    Private myPath1, myPath2 As String
    ''' <summary>
    ''' Integer fields start at 0 and the Boolean mOK starts at False until code sets them.
    ''' </summary>
    Private mPageNo As Integer
    Private mPageNumb As Integer
    Private mOK As Boolean
    ''' <summary>
    ''' Each of these comma-listed names is Decimal and starts at 0.
    ''' </summary>
    Private mTotSum1, mTotSum2, mTotSum3, mTotSum4 As Decimal
    Private mAcc1, mAcc2, mAcc3, mAcc4 As Decimal
    Private mNowJan, mNowD, mNowC As Decimal

    ''' <summary>
    ''' These arrays have no size, so they stay Nothing until ReDim or an assignment, and indexing
    ''' them earlier throws a NullReferenceException.
    ''' </summary>
    Private mNowJanArr() As Decimal
    Private mNowDArr() As Decimal
    Private mNowCArr() As Decimal
    Private mNowGArr() As Decimal
    Private mNowBlank() As String '전표구분
    Private mNowRemark() As String '적요
    Private mpViewW1() As String
    Private mpInsa() As String

    ''' <summary>
    ''' The page count and base page are kept as String, not Integer, so arithmetic on them needs a
    ''' conversion first.
    ''' </summary>
    Private mTotalPage As String
    Private mBASEPAGE As String
    Private mBASEYOUNG As String '2008.12.26 추가
    Private mPrintDate As String
    Private mTitle1 As String
    Private mTitle2 As String
    Private mAcCbm As Integer
    Private mDir As String
    Private mJango As Decimal
    ''' <summary>
    ''' ArrayList is untyped, so items read back come out as Object and must be cast before use.
    ''' </summary>
    Private mAc1List As ArrayList
    Private mAc2List As ArrayList
    Private mIwol As Decimal
    ''' <summary>
    ''' Every name in this list is Integer and starts at 0.
    ''' </summary>
    Private pFileNo, pLastNo, pNextNo, p전기유무, p페이지Freez, pEnd, pNowcount, pRowCount, pColCount As Integer

    Private mNowCusomJan, mNowCusomD, mNowCustomC, mNowCusomG, mTotalCustomJan As Decimal

    ''' <summary>
    ''' All six names are String and start as Nothing, not as an empty string.
    ''' </summary>
    Private mpCustomNames, mpcustomeds, mpcustomnos, mpcustmemos, mpCustomWws, mpCustomJanTotal As String
    Private mpSangho, mpsangho1 As String

    Private mCustomJan, mCustomD, mCustomC, mCustomG, pTotalCustomJan As Decimal
    Private mNowG, mNowArr, mNowR As Decimal

    ''' <summary>
    ''' Both print forms are Nothing until assigned, so code must set them before calling members on
    ''' them.
    ''' </summary>
    Private mPrint1 As frmPRINT
    Private mPrint2 As frmPRINT
    Private mPrintName As String
    Private mPrintRow As Integer
    Private mPrintCol As Integer
    Private mPrintLine As Integer
    ''' <summary>
    ''' A Color field starts as Color.Empty until it is assigned.
    ''' </summary>
    Private mBackColor As System.Drawing.Color

    ''' <summary>
    ''' The five borders are Nothing until created, so applying one earlier passes no border object.
    ''' </summary>
    Private mBorder1 As FarPoint.Win.ComplexBorder
    Private mBorder2 As FarPoint.Win.ComplexBorder
    Private mBorder3 As FarPoint.Win.ComplexBorder
    Private mBorder4 As FarPoint.Win.ComplexBorder
    Private mBorder5 As FarPoint.Win.ComplexBorder
    ''' <summary>
    ''' DT is its own table field, apart from myDT1 and myDT2.
    ''' </summary>
    Private DT As DataTable

    ''' <summary>
    ''' mForm starts at False.
    ''' </summary>
    Private mForm As Boolean

End Class
