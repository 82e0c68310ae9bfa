Partial Public Class DeskDownLoad

    ''' <summary>
    ''' p검색 selects the list to show (p검색조건); pSQL is an extra condition for it (pSQL검색).
    ''' </summary>
    Public Sub New(ByVal p검색 As Integer, ByVal pSQL As String)
        InitializeComponent()
        p검색조건 = p검색
        pSQL검색 = pSQL
    End Sub

    ''' <summary>
    ''' Counters of the last LoadList run: versions on the server, rows shown, duplicates, and
    ''' the latest 차수 read; mLoaded is True once the list is filled.
    ''' </summary>
    Dim mVerCount, mYCount, mDupCount, mChaNo As Integer
    Dim mLoaded As Boolean
    ''' <summary>
    ''' Per-row lists LoadList rebuilds beside aJikwon ... aTelRemark.
    ''' </summary>
    Private aOldSayu, aMSyou, aLSyou, aBirth, aFeel, aSaup, aPriceView, aSaveGubun, aMstDesign As ArrayList
    Private aMoney, aCarNo, aTAXPRINTGUBUN, aGoldTel, aQLevel, aMobile, aIsPc As ArrayList

    ''' <summary>
    ''' Counters of F코드연결집계 beside fnw, foc ... fom: this version, older than a week, older than a month,
    ''' the last row's code and the not-absorbed count.
    ''' </summary>
    Private fnx As Integer, fny As Integer, fnz As Integer, fod As Integer, foh As Integer, foi As Integer, foa As Integer, fob As Integer
    ''' <summary>
    ''' Bar labels and counts that F코드연결집계 appends to for the month, week, day, weekday, area and
    ''' symptom charts.
    ''' </summary>
    Private vtBar월 As New ArrayList, vtSum월 As New ArrayList, vtBar월2 As New ArrayList, vtSum월2 As New ArrayList
    Private vtBar주 As New ArrayList, vtSum주 As New ArrayList, vtBar주MMDD As New ArrayList, vtSum주일 As New ArrayList
    Private vtBar일 As New ArrayList, vtSum일 As New ArrayList, vtBar요일 As New ArrayList, vtSum요일 As New ArrayList
    Private vtBar지역 As New ArrayList, vtSum지역 As New ArrayList, vtBar증상 As New ArrayList, vtSum증상 As New ArrayList

    ''' <summary>
    ''' Column index of a field of the main grid Fp, looked up through m주그리드.
    ''' </summary>
    Private Function pos(ByVal nStr As String, Optional ByVal is오류창표시 As Boolean = True, Optional ByVal is확장필드검사 As Boolean = True) As Integer
        Return m주그리드.pos(nStr, is오류창표시, is확장필드검사)
    End Function

End Class
