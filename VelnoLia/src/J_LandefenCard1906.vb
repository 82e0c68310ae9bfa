Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports dzll.zdzzApi.Pub
Imports dzll.zdzzApi.Pub.MsgPro
Imports dzll.zdzzApi.Com
Imports dzll.zdzzApi.App
Imports System.ComponentModel
Imports System.Net.Json
Imports System.Threading
Imports System.Web


Imports OpenNETCF
Imports System.Web.HttpUtility
Imports VelnoLia.해당station
Imports VelnoLia.card_Common
Imports VelnoLia.KY조회인증서관리

Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "

    '폼 개체를 정리하는 데 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose always runs, even if disposing the component
        ' container throws, so the form's window handle and child controls are still released.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and not from a finalizer. The IsNot Nothing test covers a form that never created a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form is disposed last, after the components this class owns, so it runs
            ' after any objects the form created itself.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Windows 폼 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chk수수료반영여부 As System.Windows.Forms.CheckBox
    Friend WithEvents btn받을카드매칭 As System.Windows.Forms.Button
    Friend WithEvents btn설정 As System.Windows.Forms.Button
    Friend WithEvents btn가수금제외 As System.Windows.Forms.Button
    Friend WithEvents bt전표연결 As System.Windows.Forms.Button
    Friend WithEvents chk카드대장 As System.Windows.Forms.CheckBox
    Friend WithEvents btn거래처자동매칭 As System.Windows.Forms.Button
    Friend WithEvents btn전표지정해지 As System.Windows.Forms.Button
    Friend WithEvents cb검색 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn입력초기화 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lb총가수금_건수 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lb총취소_건수 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lb총매입_건수 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lb총건수 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lb총_건수 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lb총취소금액 As System.Windows.Forms.Label
    Friend WithEvents lb총가수금 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lb가수금 As System.Windows.Forms.Label
    Friend WithEvents lb총금액 As System.Windows.Forms.Label
    Friend WithEvents lb총매입금액 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lb거래처중복 As System.Windows.Forms.Label
    Friend WithEvents lbColor거래처중복 As System.Windows.Forms.Button
    Friend WithEvents chk다중선택 As System.Windows.Forms.CheckBox

#End Region


    ''' <summary>
    ''' This OleDb command is held at form level, so one instance can be reused across calls.
    ''' OleDbCommand instances are not thread-safe, so it should be used from one thread at a time.
    ''' </summary>
    Private mCommand As System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' Fields declared with Dim in a class are Private. They start at 0, Nothing or False until
    ''' code assigns them.
    ''' </summary>
    Dim mInt1 As Integer
    Dim mInt2 As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. VB's = operator treats Nothing and
    ''' "" as equal, but calling a member such as Length or Trim on an unassigned one throws
    ''' NullReferenceException.
    ''' </summary>
    Dim mStr1 As String
    Dim mInt3 As Integer
    Dim mInt4 As Integer


    Dim mStr2 As String


    Dim mStr3 As String
    Dim mStr4 As String
    Dim mStr5 As String
    Dim mStr6 As String
    Dim mStr7 As String
    Dim mStr8 As String
    Dim mStr9 As String
    Dim mStr10 As String
    Dim mStr11 As String

    Dim mStr12 As String
    Dim mStr13 As String

    Dim mStr14 As String
    Dim mStr15 As String
    Dim mStr16 As String
    Dim mStr17 As String
    Dim mStr18 As String
    Dim mStr19 As String
    Dim mStr20 As String
    Dim mStr21 As String
    Dim mStr22 As String
    Dim mStr23 As String
    Dim mStr24 As String
    ''' <summary>
    ''' These arrays are declared without bounds, so they are Nothing until assigned or given bounds
    ''' with ReDim. Indexing them or reading Length before that throws.
    ''' </summary>
    Dim mObjArr1() As Object
    Dim mObjArr2() As Object

    Dim mStr25 As String
    Dim mStr26 As String
    Dim mFlag1 As Boolean

    Dim mStr27 As String
    Dim mStr28 As String
    Dim mStr29 As String
    Dim mStr30 As String
    Dim mStr31 As String
    ''' <summary>
    ''' Like the object arrays above, this string array is Nothing until assigned. Use UBound or
    ''' Length on it only after it has been filled.
    ''' </summary>
    Dim mStrArr1() As String

    Dim mStr32 As String
    Dim mStr33 As String
    Dim mStr34 As String
    Dim mStr35 As String

    Dim mStr36 As String
    Dim mStr37 As String
    Dim mStr38 As String
    Dim mStr39 As String
    Dim mStr40 As String
    Dim mStrArr2() As String
    Dim mStr41 As String
    Dim mInt5 As Integer

    ''' <summary>
    ''' These fp유틸 references are Nothing until code creates or assigns the instances. Any member
    ''' call before that throws.
    ''' </summary>
    Dim mFpUtil1 As fp유틸
    Dim mFpUtil2 As fp유틸

    Dim mStr42 As String
    Dim mStr43 As String


    Dim mFlag2 As Boolean

    Dim mInt6 As Integer
    Dim mStr44 As String

    Dim mStr45 As String
    Dim mStr46 As String
    Dim mStr47 As String
    Dim mStr48 As String
    Dim mInt7 As Integer
    ''' <summary>
    ''' is엑셀헤더표시 is the only Public field, so code outside the form can set it. It defaults to
    ''' False.
    ''' </summary>
    Public is엑셀헤더표시 As Boolean

    Dim mInt8 As Integer
    Dim mInt9 As Integer


    Dim mInt10 As Integer

    Dim mInt11 As Integer


    Dim mInt12 As Integer

    Dim mInt13 As Integer

    Dim mInt14 As Integer

    Dim mInt15 As Integer


    Dim mInt16 As Integer


    ''' <summary>
    ''' These hold cell-type objects by reference, so one instance can be assigned to many grid
    ''' cells. Changing its settings later therefore affects every cell that uses it.
    ''' </summary>
    Dim mCheckBoxCellType As FarPoint.Win.Spread.CellType.CheckBoxCellType
    Dim mComboBoxCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim mTextCellType As FarPoint.Win.Spread.CellType.TextCellType


    ''' <summary>
    ''' Boolean fields such as this one start as False on each new form instance. They are not reset
    ''' between uses of the same instance unless code does so.
    ''' </summary>
    Dim mFlag3 As Boolean
    ''' <summary>
    ''' Color is a value type, so these fields default to Color.Empty and never to Nothing.
    ''' Color.Empty has an alpha of zero, so painting with a color that was never assigned draws
    ''' nothing visible.
    ''' </summary>
    Dim mColor1 As System.Drawing.Color
    Dim mColor2 As System.Drawing.Color
    Dim mColor3 As System.Drawing.Color
    Dim mColor4 As System.Drawing.Color
    ''' <summary>
    ''' This counter, like the other Integer fields, starts at 0. Used as a grid row or column index
    ''' before being set, it points at the first row or column.
    ''' </summary>
    Dim mInt17 As Integer

    Dim mFlag4 As Boolean

    Dim mStr49 As String
    Dim mStr50 As String
    Dim mFlag5 As Boolean
    Dim mFlag6 As Boolean
    Dim mFlag7 As Boolean
    Dim mFlag8 As Boolean
    Dim mStr51 As String
    Dim mInt18 As Integer
    Dim mInt19 As Integer
    Dim mInt20 As Integer
    Dim mInt21 As Integer

    Dim mFlag9 As Boolean
    Dim mInt22 As Integer
    Dim mInt23 As Integer
    Dim mInt24 As Integer
    Dim mFlag10 As Boolean

    ''' <summary>
    ''' This object array is also Nothing until assigned, so it must be filled before any element is
    ''' read.
    ''' </summary>
    Dim mObjArr3() As Object
    Dim mStr52 As String
    Dim mStr53 As String
    Dim mStr54 As String
    Dim mFlag11 As Boolean
    Dim mFlag12 As Boolean
    Dim mFlag13 As Boolean

    Dim mStr55 As String
    Dim mInt25 As Integer

    ''' <summary>
    ''' This last flag starts as False, like the other Boolean fields declared above.
    ''' </summary>
    Dim mFlag14 As Boolean


End Class
