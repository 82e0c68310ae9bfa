Imports System.Data.OleDb

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form is closing: the window is set back to Normal first, and the close goes
    ''' ahead only if F종료저장확인() returns True.
    ''' </summary>
    Private Sub ILMAIN_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        WindowState = FormWindowState.Normal
        ' When F종료저장확인() reports False the close is cancelled, so the form stays open, and the cursor
        ' is reset to the arrow.
        If F종료저장확인() = False Then Cursor = Cursors.Arrow : e.Cancel = True
    End Sub

    Private Sub ILMAIN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' m로드완료 stays False until setup ends, so F전표초기화 exits at once and cb입력구분_SelectedIndexChanged skips its re-switch block
        ' while the controls are being filled.
        m로드완료 = False : Timer1.Enabled = True
        m인쇄크기 = CType(cfg숫자("DIPMAIN", "bls인쇄크기", ""), Integer)
        m인쇄크기 = IntIF(VIP유료(False), m인쇄크기, 0) '.인쇄크기,VIP아님-->0
        ctm전표입력환경.Enabled = ChkPass("DIP전표입력환경", 9, "")
        If MAINWORK = "talnerix" Then cfgFJUNINP5 = 1

        ' F화면배치적용 applies the saved bounds and column widths before the sheet helper and calendar are
        ' built on fpS.
        F그리드구성() : F화면배치적용()

        ' m전표시트 holds the shared sheet state: F전표초기화 later calls its init전표 and initSum, and F전표입력사용 calls
        ' F마스타보호, all on the f and fpS references set here.
        m전표시트 = New TIOSHEET : m전표시트.is전체입력 = True
        m전표시트.f = f : m전표시트.fpS = fpS : m전표시트.OilUtil = New Cilutil(m전표시트)

        m달력그리드 = New C달력(Fp달력, Fps달력, bt오늘, x가상시계, 20, Color.WhiteSmoke)

        bt오늘.Text = Format(x가상시계, "MM월dd/") + "일-" + YOIL(x가상시계, False)
        dt날짜.Format = DateTimePickerFormat.Custom : dt날짜.CustomFormat = "yyyy/MM/dd"
        ' The earliest selectable date is January 1 of the year taken by drSTR(svSTARTYEAR, 4).
        dt날짜.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "/01/01")
        dt날짜.Value = x가상시계

        ' Each list position maps to a Case in cb입력구분_SelectedIndexChanged through SelectedIndex + 1, so the single-entry
        ' talnerix list can only ever reach Case 1.
        m작업구분목록 = If(MAINWORK = "talnerix", New String() {"판매(단위실장)"}, New String() {"판매(코드사용)", "판매(단위사용)", "판매(묶음무게)", "판매(사과농장)"})
        ctm단가처리법.Enabled = ChkPass("DIP단가처리법", 38, "")
        ' The find button is shown only outside talnerix and only when bls전표찾기 is 0, and UpDownNO
        ' follows its visibility.
        With bt찾기 : .Visible = (MAINWORK <> "talnerix") AndAlso BooIF(cfg숫자("DIPMAIN", "bls전표찾기", "") = 0, True, False) : End With
        With UpDownNO : .Visible = bt찾기.Visible : End With

        ' m작업구분선택됨 is cleared before the index is set, so the first SelectedIndexChanged only sets m작업구분선택됨
        ' True in cb입력구분_SelectedIndexChanged and loads nothing; initWork counts from 1.
        m작업구분선택됨 = False : With cb입력구분 : .DataSource = m작업구분목록 : .SelectedIndex = initWork - 1 : End With
        If MAINWORK = "talnerix" Then cb입력구분.SelectedIndex = 0 : ctm회계전표현라인.Enabled = False : ctm회계전표전체.Enabled = False

        With CType(Fp달력, Control)
            .Enabled = BooIF(cfg숫자("DIPMAIN", "bls전표달력", "") = 0, True, False) '달력 스프레드의 사용여부
            ' The date-step buttons and the date spinner are usable only when the calendar sheet
            ' is enabled.
            bt전월.Enabled = .Enabled : bt어제.Enabled = .Enabled : bt오늘.Enabled = .Enabled : bt내일.Enabled = .Enabled : bt다음달.Enabled = .Enabled
            dt날짜.ShowUpDown = .Enabled
        End With
        m로드완료 = True

        F전표초기화(False) : KeyPreview = True : Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The layout string falls back to wle when blank. The SUBS slices at 1, 5, 9 and 14 feed
    ''' F폼조정_독립, and from position 19 every three characters give one column width; column 2, for
    ''' example, reads SUBS(m열너비, 7, 3), and a zero or blank width becomes 2.
    ''' </summary>
    Private Sub F화면배치적용()
        wlg = cfgRead(wlf, wle, "") : If wlg.Trim = "" Then wlg = wle
        F폼조정_독립(Me, CType(drVAL(SUBS(wlg, 9, 5), True), Integer), CType(drVAL(SUBS(wlg, 14, 5), True), Integer), CType(drVAL(SUBS(wlg, 5, 4), True), Integer), CType(drVAL(SUBS(wlg, 1, 4), True), Integer), False)
        m열너비 = SUBS(wlg, 19, 10000000)
        With m열너비
            For lng대M As Integer = 0 To fpS.Columns.Count - 1
                Dim lng간격 As Integer : lng간격 = CType(drVAL(SUBS(m열너비, lng대M * 3 + 1, 3), True), Integer)
                fpS.Columns(lng대M).Width = IIf(lng간격 = 0, 2, lng간격)
            Next lng대M
        End With
    End Sub

    ''' <summary>
    ''' m전표초기화됨 is set here and cleared only by F전표입력사용 with bl사용 True, so repeated calls are ignored until
    ''' the entry is re-enabled; the call also does nothing before setup sets m로드완료.
    ''' </summary>
    Private Sub F전표초기화(Optional ByVal bl거래처유지 As Boolean = False)
        If m로드완료 = False Or m전표초기화됨 Then Exit Sub
        m전표초기화됨 = True : m변경됨 = False : F현재줄표시(True)
        m전표시트.init전표() : m전표시트.al원본전표 = New ArrayList

        bt상호.Enabled = False : tb거래처.Visible = False : lb거래처.Visible = True
        ' Passing True keeps the customer name shown in tb거래처 and lb거래처.
        If bl거래처유지 = False Then tb거래처.Text = "" : lb거래처.Text = ""
        lb매출.Text = "매　　출" : lb매출부가세.Text = "부  가  세" : lb매출합계.Text = "합　　계"
        lb매입.Text = "매　　입" : lb매입부가세.Text = "부  가  세" : lb매입합계.Text = "합　　계"
        lb입금.Text = "입　　금" : lb출금.Text = "출　　금" : lb경비.Text = "경　　비"
        lb전일.Text = "전일미수(미지급)" : lb금일.Text = "금일미수(미지급)" : lb발생.Text = "발생미수(미지급)"

        ' All twelve amount labels restart at "0".
        lb매출액.Text = CStr(0) : lb매출부가세액.Text = CStr(0) : lb매출합계액.Text = CStr(0)
        lb매입액.Text = CStr(0) : lb매입부가세액.Text = CStr(0) : lb매입합계액.Text = CStr(0)
        lb입금액.Text = CStr(0) : lb출금액.Text = CStr(0) : lb경비액.Text = CStr(0)
        lb전일액.Text = CStr(0) : lb금일액.Text = CStr(0) : lb발생액.Text = CStr(0)

        ' F전표입력사용(Nothing, False) disables the entry commands and locks the sheet through F전체행잠금; no
        ' connection is needed for that path.
        fpS.RowCount = 0 : F줄추가(m거래처키강제, True) : m전표시트.initSum(False) : F전표입력사용(Nothing, False)
    End Sub

    Private Sub cb입력구분_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb입력구분.GotFocus
        wpl()
    End Sub

    Private Sub cb입력구분_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb입력구분.SelectedIndexChanged
        Dim str거래처약칭 As String = ""
        Dim lng거래처키 As Integer, lng전표번호 As Integer
        Dim conn As New OleDbConnection(ConnStr) : conn.Open()
        Try

        ' m값설정중 is True only while this handler restores the index itself, so that nested change
        ' skips the checks.
        If m로드완료 And m값설정중 = False Then '재전환
            If m변경됨 Then
                ' If F일자확인 fails for mDate, the user is warned that switching cancels saving and
                ' deleting, and m변경됨 is cleared.
                If F일자확인(CTOD(mDate)) = False Then SIGN("전표입력 작업전환을 실행하면, 전체저장, 삭제등이 취소됩니다", 2, "", True, False, True) : m변경됨 = False
            End If
            Dim row As Integer = F줄번호(fpS.ActiveRowIndex)
            lng전표번호 = CType(fpS.Cells(L1(row), f.pos("전표번호", True, True)).Value, Integer)
            lng거래처키 = CType(fpS.Cells(L1(row), f.pos("거래처키", True, True)).Value, Integer)
            str거래처약칭 = fpS.Cells(L1(row), f.pos("거래처/품명", True, True)).Text
            If F저장(conn) = False Then
                ' InWork still holds the previous mode here, because it is reassigned only further
                ' down, so StrASCAN(m작업구분값, InWork) finds the old index.
                m값설정중 = True : cb입력구분.SelectedIndex = StrASCAN(m작업구분값, InWork) : m값설정중 = False '전표내용 콘트롤이 클리어되기전에 콤보박스 인텍스를 복구시킨다
                F다음줄이동(True, True) : Exit Sub
            End If
            F전표초기화()
        End If

        Me.Text = "일반전표입력( " + cb입력구분.Text + " )"
        Select Case cb입력구분.SelectedIndex + 1
            Case 1 : InWork = "년월일" : mCustKey = "NULL" : mCust = 0 : mJunNo = 0 : lb거래처.Text = "" : tb거래처.Text = ""
                bt신규.Enabled = False : UpDownNO.Enabled = False : bt상호.Enabled = False
                ctm작업전환1.Text = "元郞(CTL+S)" : ctm작업전환2.Text = "元郞(CTL+A)" : ctm작업전환3.Text = "元郞(CTL+N)"
            Case 2 : InWork = "거래처" : mCustKey = "거래처" : mJunNo = 0 : bt상호.Enabled = True : bt신규.Enabled = True : UpDownNO.Enabled = False
                ctm작업전환1.Text = "年月日(CTL+D)" : ctm작업전환2.Text = "元郞(CTL+A)" : ctm작업전환3.Text = "元郞(CTL+N)"
            Case 3 : InWork = "元郞" : mCustKey = "元郞" : mCust = 0 : lb거래처.Text = "" : tb거래처.Text = ""
                bt상호.Enabled = False : bt신규.Enabled = True : UpDownNO.Enabled = True
                ctm작업전환1.Text = "年月日(CTL+D)" : ctm작업전환2.Text = "거래처(CTL+S)" : ctm작업전환3.Text = "元郞(CTL+N)"
            Case 4 : InWork = "元號" : mCustKey = "元號"
                With UpDownNO : .Enabled = True : End With : bt상호.Enabled = True : bt신규.Enabled = True : UpDownNO.Enabled = True
                ctm작업전환1.Text = "年月日" : ctm작업전환2.Text = "거래처(CTL+S)" : ctm작업전환3.Text = "거래처(CTL+A)"
        End Select

        ' m선택전표읽기 is a one-shot flag: it is cleared, the data is loaded through F전표읽기, and the entry is
        ' enabled before returning, which skips the carry-over below.
        If m선택전표읽기 Then
            m선택전표읽기 = False : bt상호.Enabled = False : lb거래처.Visible = True : tb거래처.Visible = False
            F전표읽기(conn, "") : F전표입력사용(conn, True) : Exit Sub
        End If

        ' m작업구분선택됨 is False only on the first selection made during load.
        If m작업구분선택됨 Then
            mCust = 0 : mCustName = "" : tb거래처.Visible = bt상호.Enabled : lb거래처.Visible = Not bt상호.Enabled
            If mCustKey = "NULL" Then
                bt불러오기_Click(sender, e)
            ElseIf mCustKey = "거래처" AndAlso lng거래처키 > 0 Then
                mCust = lng거래처키 : mCustName = str거래처약칭
                wlb = NullToNum(GuraeRead("paper", mCust, False, False))
                wlc = NullToNum(GuraeRead("custspace", mCust, False, False))
                tb거래처.Text = mCustName : lb거래처.Text = mCustName : bt상호.Enabled = False : tb거래처.Visible = False : lb거래처.Visible = True
                bt불러오기_Click(sender, e)
            ElseIf mCustKey = "元號" AndAlso lng전표번호 > 0 Then
                UpDownNO.Value = CType(lng전표번호, Decimal) : mJunNo = lng전표번호 : bt불러오기_Click(sender, e)
            ElseIf mCustKey = "元郞" AndAlso lng전표번호 > 0 Then
                UpDownNO.Value = CType(lng전표번호, Decimal) : mJunNo = lng전표번호 : bt불러오기_Click(sender, e)
            Else
                ' Reached when the row gives no usable customer or voucher, for example a key of
                ' 0.
                F신규전표(conn)
            End If
        Else
            m작업구분선택됨 = True
        End If
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every command is gated by bl사용 and, for most, by ChkPass. The enabled path also protects
    ''' master data, clears m전표초기화됨 and applies row locks, while the disabled path locks the sheet
    ''' through F전체행잠금.
    ''' </summary>
    Private Sub F전표입력사용(ByVal conn As OleDbConnection, ByVal bl사용 As Boolean)
        m전표입력사용중 = bl사용 : F합계표시()
        ctm거래처최근거래.Enabled = bl사용 And ChkPass("DIP거래처최근조회", 9, "")
        ctm품목최근거래.Enabled = bl사용 And ChkPass("DIP품목및거래처최근매출", 23, "")
        bt최근거래.Enabled = bl사용 And ctm거래처최근거래.Enabled
        ctm거래처품목최근거래.Enabled = bl사용 And ctm거래처최근거래.Enabled AndAlso ctm품목최근거래.Enabled
        ctm거래처조회.Enabled = bl사용 And ChkPass("DIP거래처조회", 4, "")
        ctm대체거래처조회.Enabled = bl사용 And ChkPass("DIP대체거래처조회", 4, "")
        ctm품목조회.Enabled = bl사용 And ChkPass("DIP식품목조회", 19, "")
        ctm거래처수정.Enabled = bl사용 And ChkPass("DIP거래처수정", 2, "")
        ctm대체거래처수정.Enabled = bl사용 And ChkPass("DIP대체거래처수정", 2, "")
        ctm품목수정.Enabled = bl사용 And ChkPass("DIP식품목수정", 16, "")
        ' The ledger needs both ledger permissions, and the alternate-customer ledger follows it.
        ctm거래처원장.Enabled = bl사용 And ChkPass("DIP증권1980원장", 1, "") And ChkPass("DIP거래처원장출력", 2, "")
        ctm품목원장.Enabled = bl사용 And ChkPass("DIP품목수불", 3, "") And ChkPass("DIP품목수불조회", 4, "")
        ctm대체거래처원장.Enabled = bl사용 And ctm거래처원장.Enabled
        ctm작업전환.Enabled = False
        ctm복사읽기.Enabled = bl사용 : ctm붙여넣기.Enabled = False : ctm화일쓰기.Enabled = False
        ctm빈줄삽입.Enabled = bl사용 And ChkPass("DIP빈줄삽입", 26, "")
        With bt삭제 : .Enabled = bl사용 And ChkPass("DIP전표삭제", 26, "") : End With
        ctm삭제.Enabled = bl사용 And ChkPass("DIP라인삭제", 26, "")
        ctm다시읽기.Enabled = bl사용 : bt저장.Enabled = bl사용
        ctm회계전표전체.Enabled = bl사용 And Not (MAINWORK = "talnerix")
        ctm회계전표현라인.Enabled = bl사용 And Not (MAINWORK = "talnerix")
        ctm거래명세표.Enabled = False
        If bl사용 = True Then
            ' Both statements depend on conn, so m전표시트 gets mCust and runs F마스타보호 only when a
            ' connection is passed.
            If Not conn Is Nothing Then m전표시트.mCust = mCust : m전표시트.F마스타보호(conn)
            m전표초기화됨 = False
            ' Paste and file writing are enabled only when wmc holds items.
            If wmc.Count > 0 Then ctm화일쓰기.Enabled = True : ctm붙여넣기.Enabled = True
            ctm거래명세표.Enabled = ChkPass("DIP거래명세표", 65, "") And (mCustKey = "거래처" Or mCustKey = "元郞")
            wno(conn, -1, -1, False)

            Dim row As Integer = F빈줄() - 1
            ' Without the price and discount-rate permission, every column is locked from row 0
            ' through L2 of the last row; if F빈줄() returns 5, row is 4.
            If row >= 0 Then If Not ChkPass("DIP식품목단가및할인율변경", 26, "") Then fpS.Cells(0, 0, L2(row), fpS.ColumnCount - 1).Locked = True
            F입력줄이동(False)
        Else
            F전체행잠금()
        End If
    End Sub

    ''' <summary>
    ''' Locks all rows from column 0 through f2's 부가세액 column; called when the entry is disabled.
    ''' </summary>
    Private Sub F전체행잠금()
        fpS.Cells(0, 0, fpS.RowCount - 1, f2.pos("부가세액", True, True)).Locked = True
    End Sub

End Class
