Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports dzNet
Imports System.Drawing.Color
Imports System.Windows.Forms.DialogResult
Imports Microsoft.Win32
Imports System.IO
Imports System.IO.Ports
Imports System.ComponentModel.Container

Partial Public Class TIOSHEET 
    Inherits System.Windows.Forms.Form

    Private is닫기확인생략 As Boolean
    Private aodh As Boolean
    Private aods As Boolean
    Private aoep As Boolean
    ''' <summary>
    ''' First scanner port, opened in TIOSHEET_Load from SetInfo.Scanner1Port and closed in
    ''' TIOSHEET_FormClosed under the same DalteVel.txt condition; m스캐너포트2 is the second scanner's port.
    ''' </summary>
    Private m스캐너포트1 As SerialPort
    Private m스캐너포트2 As SerialPort
    ''' <summary>
    ''' Receives the last scanned barcode text, which CheckFocus then copies into the grid; it is
    ''' created only when DalteVel.txt exists at load.
    ''' </summary>
    Private m스캔바코드 As TextBox
    Private aofa As Boolean
    ''' <summary>
    ''' Holds the ten recent-search menu items, filled in load order 1 to 10.
    ''' </summary>
    Private al최근검색메뉴 As New ArrayList
    ''' <summary>
    ''' Menu items whose Checked state is compared at closing; its index order must match al체크메뉴값,
    ''' which is built from it.
    ''' </summary>
    Private al체크메뉴 As New ArrayList
    ''' <summary>
    ''' Snapshot of each al체크메뉴 item's Checked value as the string "True" or "False", taken after
    ''' FormLoad so that settings FormLoad applies are not logged as changes.
    ''' </summary>
    Private al체크메뉴값 As ArrayList

    Private Sub Init(ByVal mySerial As SerialPort, ByVal PortName As String, _
           ByVal IsCutTok As Boolean)

        ' An empty port name leaves the port untouched and attaches no handler, so that scanner is
        ' simply not used.
        If PortName.Length > 0 Then
            If (mySerial.IsOpen = True) Then
                mySerial.Close()
                mySerial = New SerialPort   ' 다른 포트 닫을떄 이쪽 이벤트 사라지는 현상 해결
            End If
            Try
                With mySerial
                    .PortName = PortName

                    ' The configured value n picks the speed as 2400 times 2 to the power n-1: n=1
                    ' gives 2400, n=2 gives 4800, n=3 gives 9600; zero or less falls back to 4800.
                    If cfg숫자("포트번호", "그룹1", "") > 0 Then
                        .BaudRate = 2400 * (2 ^ (cfg숫자("포트번호", "그룹1", "") - 1))
                    Else
                        .BaudRate = 4800
                    End If

                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                    .Handshake = Handshake.None
                    .DtrEnable = True
                    .RtsEnable = True
                End With

                ' A failed open only shows the exception text; the handler below is still
                ' attached.
                mySerial.Open()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' 바코드를 인식하면 이 핸들러에 의해 값을 리턴
            ' SerialPort에 이벤트 핸들러를 달아 놓습니다.
            If IsCutTok = True Then
                ' The cut flag chooses the framing: DataReceived reads up to "W" and drops the
                ' first character, DataReceived2 reads up to "%" and keeps all of it.
                AddHandler mySerial.DataReceived, AddressOf DataReceived
            Else
                AddHandler mySerial.DataReceived, AddressOf DataReceived2
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on the port's event thread when data arrives and blocks in ReadTo until the "W"
    ''' delimiter is received.
    ''' </summary>
    Private Sub DataReceived(ByVal sender As Object, _
           ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)

        ' sender로 들어온 SerialPort를 변수에 담습니다.
        Dim sport As SerialPort = CType(sender, SerialPort)

        ' 구분자로 바코드의 끝을 알린다 -- 시작부터 읽은 모든 스트링을 ReceivedString에 담는다.
        ' 옵션에서 설정한 값 중 SetInfo.Scanner1Cut = True 일경우 맨앞의 %를 제거로 문구 변화
        Dim receivedString As String = sport.ReadTo("W")
        ' ReadTo returns the text before "W" without the delimiter, and Substring(1) removes its
        ' first character, so a read of "%12345" becomes "12345".
        PaintBarCodeDataToControl(receivedString.Substring(1))

        ' 혹시 모를 에러에 대비하기 위해 입력 버퍼를 비워준다.
        sport.DiscardInBuffer()
    End Sub

    ''' <summary>
    ''' Same as DataReceived, except that "%" ends the barcode and no character is removed.
    ''' </summary>
    Private Sub DataReceived2(ByVal sender As Object, _
           ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)

        ' sender로 들어온 SerialPort를 변수에 담습니다.
        Dim sport As SerialPort = CType(sender, SerialPort)

        ' 구분자로 바코드의 끝을 알린다 -- 시작부터 읽은 모든 스트링을 ReceivedString에 담는다.
        Dim receivedString As String = sport.ReadTo("%")
        ' The "%" delimiter is consumed by ReadTo and is not part of the text passed on.
        PaintBarCodeDataToControl(receivedString)

        ' 혹시 모를 에러에 대비하기 위해 입력 버퍼를 비워준다.
        sport.DiscardInBuffer()
    End Sub

    'Text박스 콘트롤에 받은 문자열을 입력
    Private Sub PaintBarCodeDataToControl(ByVal message As String)

        ' TextBox 컨트롤은 Windows Form(UI) 스레드에서 사용되기 때문에
        ' Main(Handler) 스레드에서 직접 접근할 수 없다.

        If m스캔바코드.InvokeRequired() = True Then
            ' invoke를 사용하여, Windows Form 스레드에서 내가 선언한 
            ' 주소값을 호출한다.
            ' 그 후 내가 선언한 주소값에서 txtBar.Text = message; 가
            ' 실행되도록 한다.
        Else
            ' invoke 사용이 필요없다면 바로 적용한다.
            m스캔바코드.Text = message
            ' CheckFocus runs only on this direct path, so the grid is updated only when m스캔바코드
            ' needs no Invoke.
            CheckFocus()
        End If

    End Sub

    ''' <summary>
    ''' Shared so it can be called with either scanner port; an empty port name skips closing
    ''' entirely.
    ''' </summary>
    Public Shared Sub CloseScanner(ByVal MySerial As SerialPort, ByVal PortName As String)

        If PortName.Length > 0 Then
            Try
                MySerial.Close()
                MySerial = New SerialPort
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub
    
    'FarPoint포커스 확인
    Private Sub CheckFocus()
        Dim nRow As Integer
        Dim nCol As Integer
        nRow = fpS.ActiveRowIndex
        nCol = fpS.ActiveColumnIndex
        ' The scan is written only while the grid is in edit mode, the row's 규격 cell is unlocked
        ' and the active column is the 영업란고정 column; any other cell ignores the scan.
        If fp.EditMode = True And fpS.Cells(nRow, f.pos("규격", True, True)).Locked = False And nCol = f.pos("영업란고정", True, True) Then
            ' Edit mode is turned off before setting the cell text and turned back on at the end,
            ' leaving the cursor in the same editable cell.
            fp.EditMode = False
            fpS.Cells(nRow, f.pos("영업란고정", True, True)).Text = m스캔바코드.Text
            ' Marks the row as filled by a scan and clears aodh before the follow-up handler runs.
            aofa = True
            aodh = False
            ' bt품목_Click is called with placeholder sender and arguments; setting aods beforehand
            ' suppresses this one call, and the next line clears it so the suppression lasts for a
            ' single scan.
            If aods = False Then bt품목_Click(New Object, New EventArgs)
            aods = False
            fp.EditMode = True
        End If
    End Sub

    '토큰 인식기 리더기 사용시 작동 이벤트
    Private Sub TIOSHEET_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' 호출하는 작동이벤트가 없음  
        ' 모양을 유지시키기 위해서 사용.
    End Sub

    '토큰 인식기 리더기 사용시 닫는 이벤트
    Private Sub TIOSHEET_Closing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Closing happens only when aoep is set; otherwise this handler does nothing. FormLoad sets
        ' aoep when F전표보호 refuses the slip and leaves the close to this tick of Timer1.
        If aoep = True Then
            Me.Close()
        End If

    End Sub

    Private Sub TIOSHEET_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' When the config value is 1, WOLGEMAGAM is run on its own connection before the form is
        ' released.
        If cfg숫자("트랙백", "사용", "") = 1 Then
            ' CLICK저장
            Me.Cursor = Cursors.WaitCursor
            Dim tmpCon As New OleDb.OleDbConnection(ConnStr)
            tmpCon.Open()

            WOLGEMAGAM(tmpCon, "Fp", True)
            tmpCon.Close()

            Me.Cursor = Cursors.Arrow
        End If

        ' The ports are closed under the same two conditions under which TIOSHEET_Load opened
        ' them.
        If xDR_POS작동중 = False Then
            If File.Exists(Application.StartupPath & "\DalteVel.txt") Then
                '바코드 사용시
                CloseScanner(m스캐너포트1, SetInfo.Scanner1Port)
                CloseScanner(m스캐너포트2, SetInfo.Scanner2Port)
                'ComPort: Com1 문자열로 입력
            End If
        End If

        ' Both spread controls are handed to releaseObject after the scanner ports are dealt with.
        releaseObject(fp)
        releaseObject(Fp달력)
    End Sub

    Private Sub TIOSHEET_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal

        ' 종료시 메뉴내용 체크후 변화가 있으면 작업로그기록
        ' 작업로그기록
        Dim i As Integer
        Dim myStr As String
        Dim tmpCon As OleDb.OleDbConnection

        ' With is닫기확인생략 set, closing skips the F닫기확인 check and the change log entirely.
        If Me.is닫기확인생략 = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' When F닫기확인 returns False the close is cancelled, but the menu comparison below still
        ' runs.
        If F닫기확인() = False Then
            Me.Cursor = Cursors.Arrow
            e.Cancel = True
        End If
        myStr = ""
        For i = 0 To al체크메뉴.Count - 1
            ' A change is recorded as text, old value and new value, for example
            ' "수량입력▶False▶True●"; unchanged items add nothing.
            If al체크메뉴값(i) <> CType(al체크메뉴(i), System.Windows.Forms.MenuItem).Checked.ToString Then
                myStr &= CType(al체크메뉴(i), System.Windows.Forms.MenuItem).Text & "▶" & al체크메뉴값(i) & "▶" & CType(al체크메뉴(i), System.Windows.Forms.MenuItem).Checked.ToString & "●"
            End If
        Next
        ' No changed menu items means no database connection is opened and nothing is logged.
        If myStr.Trim.Length = 0 Then Exit Sub

        tmpCon = New OleDb.OleDbConnection(ConnStr)
        tmpCon.Open()
        ' All changes go into one log entry under the 환경변경(단축키) category.
        F작업로그기록(tmpCon, myStr, "환경변경(단축키)", False, "", 0)
        tmpCon.Close()
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub TIOSHEET_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 시간단축을 위해서
        If xDR_POS작동중 = False Then
            ' Scanners are set up only when DalteVel.txt sits next to the executable and xDR_POS작동중
            ' is False; otherwise m스캔바코드 stays unset and no ports are opened.
            If File.Exists(Application.StartupPath & "\DalteVel.txt") Then
                '바코드 사용시
                SetInfo = New clsSetInfo
                Init(m스캐너포트1, SetInfo.Scanner1Port, SetInfo.Scanner1Cut)
                Init(m스캐너포트2, SetInfo.Scanner2Port, SetInfo.Scanner2Cut)
                m스캔바코드 = New TextBox()
            End If
        End If

        al최근검색메뉴.Add(ctm최근검색1)
        al최근검색메뉴.Add(ctm최근검색2)
        al최근검색메뉴.Add(ctm최근검색3)
        al최근검색메뉴.Add(ctm최근검색4)
        al최근검색메뉴.Add(ctm최근검색5)
        al최근검색메뉴.Add(ctm최근검색6)
        al최근검색메뉴.Add(ctm최근검색7)
        al최근검색메뉴.Add(ctm최근검색8)
        al최근검색메뉴.Add(ctm최근검색9)
        al최근검색메뉴.Add(ctm최근검색10)

        ' The order added here fixes the index pairing with al체크메뉴값 used in TIOSHEET_FormClosing.
        al체크메뉴.Add(ctm영업란대표입력)
        al체크메뉴.Add(ctm영업란라인별입력)
        al체크메뉴.Add(ctm영업란고정)
        al체크메뉴.Add(ctm지점고정)
        al체크메뉴.Add(ctm비고환경0)
        al체크메뉴.Add(ctm비고환경1)
        al체크메뉴.Add(ctm비고환경2)
        al체크메뉴.Add(ctm금액환경1)
        al체크메뉴.Add(ctm금액환경2)
        al체크메뉴.Add(ctm금액환경3)
        al체크메뉴.Add(ctm금액환경4)
        al체크메뉴.Add(ctm금액환경5)
        al체크메뉴.Add(ctm금액환경6)
        al체크메뉴.Add(ctm금액환경7)
        al체크메뉴.Add(ctm수량입력)
        al체크메뉴.Add(ctm단가입력)
        al체크메뉴.Add(ctm부가세입력)
        al체크메뉴.Add(ctm규격검색)
        al체크메뉴.Add(ctm수량2입력)
        FormLoad()

        Dim i As Integer
        ' Built after FormLoad so the snapshot records the menu state the user starts with on this
        ' screen.
        al체크메뉴값 = New ArrayList
        For i = 0 To al체크메뉴.Count - 1
            al체크메뉴값.Add(CType(al체크메뉴(i), System.Windows.Forms.MenuItem).Checked.ToString)
        Next
    End Sub

End Class
