Partial Public Class Desk통화관리창

    ' Staff status board: one label per staff member with the time its state began, the staff names,
    ' the per-person call counts of today's call log, and the busy labels of both departments.
    Private lbl상태() As Label
    Private lbl상태시작() As Date
    Private 지급인원목록() As String
    Private 인원로그지급콜수목록() As String
    Private 인원로그지급콜수() As Integer
    Private nTOTALLOG지급콜수 As Integer
    Private nPos As Integer
    Private lbBUSY영업부() As Label
    Private lbBUSY고객지원부() As Label
    Private 판매원미등록(,) As Control
    Private 판매원정보인덱스 As Integer = -1
    Private dt통화로그 As DataTable
    Private 통화중색 As Color, 통화중색2 As Color
    Private 통화누적시간 As String = ""
    Private 사무실명 As String = ""

    ' Recent-search menu items, most recent first.
    Private mnu최근검색 As New List(Of MenuItem)

    ' Waiting and call timers.
    Private 대기STARTIME(1) As Date
    Private stNOW_통화시간(1) As Date
    Private stNOW As Date
    Private goSTARTTIMER As Date, goSTARTTIMER_OBJ As Date
    Private n측정통화시간 As Integer, n측정최대시간 As Integer
    Private n측정시간값 As Long

    ' Blink settings handed to the LED device (자동알림).
    Private nBlink간격 As Integer, nBlink적색 As Integer, nBlink적횟수 As Integer, nBlink황색 As Integer, nBlink황횟수 As Integer

    ''' <summary>The phone LED device under the name j폼로드 uses: the window's one flasher.</summary>
    Private ReadOnly Property j전화 As MegaLock_LED_test
        Get
            Return flasher
        End Get
    End Property

    ' One-piece (원피스) incoming call notice.
    Private 원피스콜신규 As Boolean
    Private 원피스발신자 As String = ""
    Private g발신번호 As String = ""

    ' Worker threads and state flags.
    Private ctithread As System.Threading.Thread, newthread_OBJ As System.Threading.Thread
    Private ctichecking중 As Boolean
    Private is화면숨김 As Boolean, is임시개인프로그램 As Boolean, is영업대기알림 As Boolean, is고객대기알림 As Boolean
    Private is속도조절 As Boolean, 지금당일업데이트됨 As Boolean, j기본창 As Boolean, g콜속도체크 As Boolean, g실시간콜인지 As Boolean

    ''' <summary>
    ''' Run by tm2sec상태읽기 while the OpenAPI control is connected: refreshes the peers' phone status
    ''' (the PHONESTATUS reply goes to j전화상태처리 through j명령결과).
    ''' </summary>
    Private Sub CtiConnect()
        F상태강제조회()
    End Sub

    ''' <summary>
    ''' Worker thread started by tm2sec상태읽기 while the control is not connected: tries the LG U+
    ''' login again with the stored domain ID (nothing happens while it is blank) and then clears
    ''' ctichecking중 so a later tick may check again.
    ''' </summary>
    Private Sub CtiChecking()
        Try
            Th_LG_DESK_서버접속()
        Catch ex As Exception
            DebugToFile("CtiChecking: " & ex.Message, False)
        Finally
            ctichecking중 = False
        End Try
    End Sub
End Class
