<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DeskLoginSelector
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form release its window handle and child controls even when
        ' disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone; components stays Nothing if the designer never created it, which is
            ' why it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents fp1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents rd베너 As System.Windows.Forms.RadioButton
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    ''' <summary>
    ''' Class-level Dim fields are Private to the class, and String fields start as Nothing until
    ''' assigned.
    ''' </summary>
    Dim ls화면코드 As String
    Dim ls화면URL As String
    Dim ls화면명 As String
    Dim ls화면번호 As String
    Dim ls화면이동 As String
    ''' <summary>
    ''' Public fields can be set and read by whatever code creates the form, unlike the Dim fields
    ''' around them.
    ''' </summary>
    Public platform As String
    Public platform1 As String
    Public platform2 As String
    Public platform베너 As String
    '/// <자료DB 연결문자열>
    Public HostConnStr As String
    '/// <접속타임아웃>
    Public Const x타임아웃 As String = "Connect Timeout=500"
    Public Const 클라우드HOME As String = "db.example,1632"
    Dim ss공지 As String
    Dim mydate As String
    ''' <summary>
    ''' Each Font field stays Nothing until the form creates a font for it.
    ''' </summary>
    Dim f1 As Font, f2 As Font, f3 As Font
    Dim ls화면명1 As String
    ''' <summary>
    ''' Color is a structure, so these fields start as Color.Empty, not Nothing, until assigned.
    ''' </summary>
    Dim d_클릭창 As Color
    Dim d_미클릭창 As Color
    Dim d_클릭화면 As Color
    Dim d_클릭시 As Color
    Dim d_클릭화면테두리 As Color
    Dim d_클릭안내 As Color
    Dim d_미클릭화면 As Color
    Dim d_클릭글자 As Color
    Dim d_미클릭글자 As Color

    ''' <summary>
    ''' This two-dimensional array has no storage until it is allocated or ReDim'd, and its bounds
    ''' come from that allocation.
    ''' </summary>
    Dim As1(,) As String
    Dim ls화면목록() As String
    Dim ls화면명2 As String
    ''' <summary>
    ''' ArrayList is non-generic, so items come back as Object and must be converted when read.
    ''' </summary>
    Dim al화면코드 As ArrayList
    Dim al화면번호 As ArrayList
    ''' <summary>
    ''' Boolean fields start False and Integer fields start at 0 until code sets them.
    ''' </summary>
    Dim b전체화면 As Boolean
    Dim n전체행 As Integer
    Dim n선택화면1 As Integer
    Dim n선택화면2 As Integer
    Dim n선택화면3 As Integer
    Dim n선택Fp행 As Integer
    Dim n화면번호 As Integer
    Dim n선택화면N As Integer
    Dim n선택행 As Integer
    Dim n선택열 As Integer

    Dim b첫진입 As Boolean
    Dim b변경 As Boolean
    Dim ls화면번호이동 As String
End Class
