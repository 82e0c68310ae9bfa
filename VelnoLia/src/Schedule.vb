Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container's components
        ' throws, so the form's own handle and child controls are still released.
        Try
            ' components stays Nothing when no container-owned component was ever added. The
            ' disposing flag is False on the finalizer path, where other managed objects must not
            ' be touched, so the container is disposed only on an explicit Dispose call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on both the explicit and the finalizer path and passes the same flag on,
            ' so the base Form decides for itself what to release.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents cb오늘 As System.Windows.Forms.ComboBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents bt연수원 As System.Windows.Forms.Button
    Friend WithEvents ck가로인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents tm_500ms As System.Windows.Forms.Timer

    ''' <summary>
    ''' This is the only Public field. Every Dim field below is Private by default at class level,
    ''' so it is reachable only from inside Schedule.
    ''' </summary>
    Public initWORK As String

    ''' <summary>
    ''' DataTable fields start as Nothing. Any use before assignment throws NullReferenceException.
    ''' </summary>
    Dim SchDs As DataTable
    Dim SchDs스케줄 As DataTable
    Dim SchDs스케줄코드 As DataTable

    Dim Font1 As System.Drawing.Font
    Dim Font2 As System.Drawing.Font
    Dim Font3 As System.Drawing.Font

    Dim ToDay As String
    ''' <summary>
    ''' These arrays are declared without bounds, so they are Nothing until sized or assigned.
    ''' Reading Length or indexing them before that throws.
    ''' </summary>
    Dim ToDayList(,) As String
    Dim 날짜셑 As String()

    Dim 공개체크 As Boolean

    Dim 시작년도_월 As String
    Dim 시작분_월 As String
    Dim 종료년도_월 As String
    Dim 종료분_월 As String

    ''' <summary>
    ''' At construction, Boolean fields start as False and Integer fields as 0.
    ''' </summary>
    Dim 초기화완료 As Boolean
    Dim 선택Tag As Integer
    Dim 수정모드 As Boolean

    ''' <summary>
    ''' The Month, Week and Day views each keep a parallel set of 해당ROW, 시점, 시작열, 종료열, 겹침열1 and 겹침열2
    ''' integers. A change to one view's set does not touch the others.
    ''' </summary>
    Dim ROW_Month_컬럼수 As Integer
    Dim ROW_Month_해당ROW As Integer
    Dim ROW_Month_시점 As Integer
    Dim ROW_Month_시작열 As Integer
    Dim ROW_Month_종료열 As Integer
    Dim ROW_Month_겹침열1 As Integer
    Dim ROW_Month_겹침열2 As Integer
    Dim ROW_Week_해당ROW As Integer
    Dim ROW_Week_시점 As Integer
    Dim ROW_Week_시작열 As Integer
    Dim ROW_Week_종료열 As Integer
    Dim ROW_Week_겹침열1 As Integer
    Dim ROW_Week_겹침열2 As Integer
    Dim ROW_Day_해당ROW As Integer
    Dim ROW_Day_시점 As Integer

    Dim 요일명 As String()
    Dim 휴일목록 As String()
    ''' <summary>
    ''' This is a two-dimensional Integer array with no bounds. It stays Nothing until it is sized.
    ''' </summary>
    Dim 겹침배열(,) As Integer

    Dim ROW_Day_시작열 As Integer
    Dim ROW_Day_종료열 As Integer
    Dim ROW_Day_겹침열1 As Integer
    Dim ROW_Day_겹침열2 As Integer
    Dim 증복cnt As Integer
    Dim 증복cnt2 As Integer
    Dim ma As Integer
    Dim mb As Integer
    Dim mc As Integer

    ''' <summary>
    ''' Month and Week hold a TextCellType, while Day holds a RichTextCellType. Code that assigns
    ''' these to cells must use the matching type for each view.
    ''' </summary>
    Dim 셀잠금_Month As FarPoint.Win.Spread.CellType.TextCellType
    Dim 셀잠금_Week As FarPoint.Win.Spread.CellType.TextCellType
    Dim 셀잠금_Day As FarPoint.Win.Spread.CellType.RichTextCellType

    Dim 주0 As String

    Dim 증복체크 As Boolean

    Dim SCH_수정 As CSchedule

    ''' <summary>
    ''' Color is a structure, so these fields are never Nothing. They start as Color.Empty, and
    ''' IsEmpty reports True until a color is assigned.
    ''' </summary>
    Dim 분류색1 As Color

    Dim 분류1 As Color
    Dim 분류2 As Color
    Dim 분류3 As Color
    Dim 분류4 As Color
    Dim 분류5 As Color
    Dim 분류6 As Color
    Dim 분류7 As Color

    Dim i건수분류 As Integer
    ''' <summary>
    ''' This DataTable starts as Nothing, and the Integer beside it starts at 0.
    ''' </summary>
    Dim ds분류 As DataTable

End Class
