Imports System.Data.OleDb


''' <summary>
''' Run starts thFunction on a worker thread; Timer1 then polls the shared fields cnt, s안내 and
''' bBreak on the UI thread to update the progress bar, status text and elapsed time, and to restore
''' the controls when the worker finishes.
''' </summary>
Public Class IWOL_DANGA
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When set before the form loads, tm자동실행 clicks Run about 300 ms after Load, and the
    ''' completion message box is skipped.
    ''' </summary>
    Public is자동실행 As Boolean = False
    ''' <summary>
    ''' When set, the worker closes the form itself after the loop finishes.
    ''' </summary>
    Public is작업후닫기 As Boolean = False
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region " 전역변수 설정 "
    Dim thLongwork As System.Threading.Thread
    ''' <summary>
    ''' Count of item rows processed, written by the worker and read by SetTimeBar.
    ''' </summary>
    Dim cnt As Integer
    ''' <summary>
    ''' Set True by the worker at the end; the next Timer1 tick calls SetEndForm(False), which
    ''' clears it again.
    ''' </summary>
    Dim bBreak As Boolean
    ''' <summary>
    ''' Start time in seconds from ToSECOND(x가상시계); the elapsed time shown is the current value
    ''' minus this.
    ''' </summary>
    Dim dbtime As Integer
    Dim s안내 As String = ""
    ''' <summary>
    ''' Stays False during Load so that assigning DataSource and SelectedIndex does not write the
    ''' valuation setting back through svWrite.
    ''' </summary>
    Dim bLoaded As Boolean = False
    Dim sNewYear As String
    Dim sOldYear As String

#End Region

#Region " 폼이벤트 정의 "
    Private Sub form_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(Me.BackColor, bt실행, bt종료)
        End If

        ' The upper limit is the next clock year, and the lower limit is raised only if
        ' svSTARTYEAR + 1 fits under it; for example, a clock of 2024 gives a maximum of 2025.
        newYear.Maximum = x가상시계.Year + 1
        If svSTARTYEAR + 1 <= newYear.Maximum Then newYear.Minimum = svSTARTYEAR + 1

        ' From November on the next year is proposed (a clock of 2024-11 gives 2025); earlier in
        ' the year the current year is proposed, each only if it lies inside the range.
        If x가상시계.Month >= 11 Then
            If x가상시계.Year + 1 >= newYear.Minimum AndAlso x가상시계.Year + 1 <= newYear.Maximum Then
                newYear.Value = x가상시계.Year + 1
            End If
        Else
            If x가상시계.Year >= newYear.Minimum AndAlso x가상시계.Year <= newYear.Maximum Then
                newYear.Value = x가상시계.Year
            End If
        End If

        cb재고평가법.DataSource = New String() {"총평균법", "선입선출법", "이동평균법", "후입선출법", "개별법"}
        ' svFJEGOGUM is one-based in the order of the list above, so value 4 selects 후입선출법 at
        ' index 3.
        cb재고평가법.SelectedIndex = svFJEGOGUM - 1


        lb안내.Text = ""
        bLoaded = True

        If is자동실행 Then
            tm자동실행.Enabled = True
        End If
    End Sub

    Private Sub newYear_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles newYear.ValueChanged
        tbOldYear.Text = newYear.Value - 1


        ' The warning label is shown whenever the chosen year is not after the clock year.
        If newYear.Value <= YEAR(x가상시계) Then
            lbAlert.Visible = True
        Else
            lbAlert.Visible = False
        End If

    End Sub
    Private Sub dcb재고평가법_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb재고평가법.SelectedIndexChanged
        If bLoaded = False Then Exit Sub
        ' The choice is saved at once, so the worker's svFJEGOGUM check sees it.
        svFJEGOGUM = cb재고평가법.SelectedIndex + 1
        svWrite("재고평가방법", PSTR(svFJEGOGUM), True, "")
    End Sub
    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' The button text doubles as state: "종  료" means idle, and any other text ("중지" while
        ' running) aborts the worker and restores the controls.
        If bt종료.Text.Trim = "종  료" Then
            Me.Close()
        Else
            thLongwork.Abort()
            SetEndForm(False)
        End If
    End Sub
    Private Sub bt실행_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt실행.Click

        ' Writes a job log entry on its own connection before any work starts.
        Dim cnS As New OleDbConnection(ConnStr)
        cnS.Open()
        F작업로그기록(cnS, "기초/기말" & cYY(newYear.Value), "재고단가산출", False, "", 0, "")
        cnS.Close()

        ' 기초/기말 자료생성
        sNewYear = cYY(newYear.Value)
        sOldYear = cYY(newYear.Value - 1)
        ' Must run before the thread starts, so dbtime is set, Timer1 runs and the year and method
        ' controls are locked.
        SetEndForm(True)

        Cursor = Cursors.WaitCursor
        thLongwork = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf thFunction))
        thLongwork.Start()
    End Sub
    Private Sub oTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        SetTimeBar()
        Dim tSecond As Integer = ToSECOND(x가상시계) - dbtime
        If tSecond > 0 Then
            '경과시간 표시
            lb안내.Text = s안내
            lbTIME.Text = ToTIME(tSecond, False)
        End If
        If bBreak Then
            SetEndForm(False)
        End If
    End Sub
    ''' <summary>
    ''' Skips the update when Maximum is not positive or cnt exceeds it, because ProgressBar.Value
    ''' rejects values outside its range; for example, cnt 50 of 200 shows 25 %.
    ''' </summary>
    Private Sub SetTimeBar()
        '작업마다 변경
        If PBar1.Maximum <= 0 Or cnt > PBar1.Maximum Then Exit Sub
        PBar1.Value = cnt
        lbPer.Text = ROUND(((PBar1.Value / PBar1.Maximum) * 100), 1) & " %"
    End Sub
    ''' <summary>
    ''' True enters the running state and False restores the idle state; both reset cnt to zero and
    ''' redraw the bar.
    ''' </summary>
    Private Sub SetEndForm(ByVal bf As Boolean)
        'UI보정용
        bBreak = False
        Timer1.Enabled = bf
        gb연도.Enabled = Not bf
        cb재고평가법.Enabled = Not bf
        If bf Then
            dbtime = ToSECOND(x가상시계)
            bt종료.Text = "중지"
        Else
            Cursor = Cursors.Arrow
            bt종료.Text = "종  료"
        End If
        cnt = 0
        '작업마다 변경
        SetTimeBar()
    End Sub
#End Region

#Region " 사용자 정의함수 정의 "
    Private Sub thFunction()
        '작업내용 작성

        '기초/기말재고 평가
        Dim da As OleDbDataAdapter
        Dim cmd As OleDbCommand

        Dim cn As OleDbConnection
        Dim i, j, k, n As Integer
        Dim dq, dy As DataTable

        Dim v單價, 합계수량 As Decimal

        cn = New OleDbConnection(ConnStr)
        cn.Open()
        Try

        '새 년도 기초데이터가 생성된것이 있으면 중복이므로 alert
        If Not BeTable(cn, "dgBMOV" & sNewYear) Then
            ' Both guards close the connection, reset the UI and return before any table is
            ' created.
            Me.Invoke(New MethodInvoker(AddressOf SetEndFormUI))
            MsgBox("기초자료를 이미 생성한 연도입니다." & vbCr & _
                    vbCr & "기존 자료를 삭제하고 다시 시작하십시요.", MsgBoxStyle.Information, "기초자료 생성-" & sNewYear)
            Exit Sub
        End If
        '전기말 기초데이터가 존재하지 않으면 종료 alert
        If Not BeTable(cn, "dgBMOV" & sOldYear) Then
            Me.Invoke(New MethodInvoker(AddressOf SetEndFormUI))
            MsgBox("전기가 존재하지 않는 데이터입니다." & vbCr & vbCr & _
                    "해당년도의 마감을 실행하지 않았거나, 기초자료가 없습니다.", MsgBoxStyle.Information, "기말자료 생성-" & sOldYear)
            Exit Sub
        End If

		'신년도 기초 테이블 생성
		cmd = cn.CreateCommand

		s안내 = "신년도 기초테이블 생성 테이블"
        ' SELECT INTO with WHERE false copies only the column layout of dgBMOV99awx into a new
        ' empty table.
        cmd.CommandText = "SELECT * INTO dgBMOV" & sNewYear & "awx" & _
                         " FROM dgBMOV99awx WHERE false"
		cmd.ExecuteNonQuery()

		s안내 = "기초작업 중…"
		'-대상품목코드추출
        Dim sql As String = "SELECT jakCODE KEY품목ID FROM jakMSTawx ORDER BY jakCODE"
        da = New OleDbDataAdapter(sql, cn)
		dy = New DataTable
		da.Fill(dy)
        ' Each sorted DefaultView below is needed because DefaultView.Find searches on the sort
        ' key.
        dy.DefaultView.Sort = "KEY품목ID"

		s안내 = "전년기초테이블 적색로드"
        ' dq supplies each item's starting quantity from the 금액 column of the new year's table.
        sql = "SELECT K품목ID, 금액 " & _
              " FROM dgBMOV" & sNewYear
        da = New OleDbDataAdapter(sql, cn)
		dq = New DataTable
		da.Fill(dq)
        dq.DefaultView.Sort = "K품목ID"

		s안내 = "기초잔액 품목로드"
        ' 수량 is aliased to 금액 so these rows add into 합계수량 in the same way as dq.
        sql = "SELECT K품목ID, 수량 AS 금액 " & _
              " FROM dgBMOV" & sNewYear & _
              " WHERE 발생구분 = '40' and 금액=0" & _
              " ORDER BY 일련번호"
        da = New OleDbDataAdapter(sql, cn)
		Dim dt기초품목 As DataTable = New DataTable
		da.Fill(dt기초품목)
        dt기초품목.DefaultView.Sort = "K품목ID"

        Dim sOldMonth As String = sOldYear & "12" '전기데이터의 마지막월

        Dim s기준월 As String
        s기준월 = sOldMonth

        s안내 = "기초작업"
        ' CSUNIB is given December of the old year as both the data month and the reference month.
        Dim U As New CSUNIB(cn, sOldMonth, s기준월)


        '--------------------------------------------------------
        Dim bf, af, cf As Integer
        '이월금액잔액
        Dim D잔액 As Decimal

        ' The bar is sized to the item count on the worker, and cnt rises by one for each item.
        Me.Invoke(New Action(Of Integer)(AddressOf SetBarStart), dy.Rows.Count)
        cnt = 0
        Dim cntJakMstRecord As Integer

        For j = 0 To dy.Rows.Count - 1
            s안내 = "기초작업 중… [" & j + 1 & "/" & dy.Rows.Count & "] " & cntJakMstRecord & ""
            cnt += 1

            '처리-----
            i = dy.Rows(j)("KEY품목ID")

            '년간 총 합계금액, 합계수량 검색
            bf = dq.DefaultView.Find(i)
            합계수량 = 0
            v單價 = 0
            If bf > -1 Then
                합계수량 = dq.DefaultView(bf)("금액")
            End If

            af = dt기초품목.DefaultView.Find(i)
            If af > -1 Then
                ' Rows for one item sit together in the sorted view, so the scan stops at the
                ' first row with a different K품목ID.
                For n = af To dt기초품목.DefaultView.Count - 1
                    If Not dt기초품목.DefaultView(n)("K품목ID") = i Then Exit For
                    합계수량 += dt기초품목.DefaultView(n)("금액")
                Next
            End If


			' And binds tighter than OrElse, so with the box checked and a method other than 4
			' every item is written; otherwise only items whose quantity is not zero.
			If ck이월재고0포함.Checked = True And Not svFJEGOGUM = 4 OrElse 합계수량 <> 0 Then
				cntJakMstRecord += 1

				'수량 0일 경우 이자재의 다른 종목에서 단가 확인
                '  이거 또 말썽이냐 도대체 이전년도 전표가 사라지면 기초기액 및 수량이 발생인데 이는 유효재가 아닌가?
				If 합계수량 = 0 Then
                    ' For zero quantity, the price starts from U.dv기초품목 and is replaced by the
                    ' first earlier-month slip whose Idx is in 단가전표 and whose 실수량 is positive.
                    cf = U.dv기초품목.Find(i)
                    If cf > -1 Then v單價 = NullToNum(U.dv기초품목(cf)("금액"))

                    With U.dt기말전표.DefaultView
                        .RowFilter = "K품목ID = " & i & " AND 月 < '" & s기준월 & "' "
                        For k = 0 To .Count - 1
                            Dim 단가전표() As Integer = New Integer() {2, 4, 10, 15, 16, 20, 23, 27}
                            If ASCAN(단가전표, .Item(k)("Idx")) > -1 And .Item(k)("실수량") > 0 Then
                                v單價 = .Item(k)("금액")
                                Exit For
                            End If
                        Next
                    End With
                Else
                    '기말금액 산정
                    D잔액 = SUNIBF(U, i, s기준월, 합계수량, 1)
                    ' The price is the carried balance divided by quantity; for example, 1,000
                    ' over 4 gives 250.
                    v單價 = D잔액 / 합계수량 '단가
                End If


                ' Items missing from dq get a new '40' row dated 01-01 with zero quantity and
                ' amount; existing items have 단가 updated on all their '40' rows, rounded to 4
                ' places.
                If bf = -1 Then   '경영자원 전체가 누락되어 전기 기초자료까지 없어아 하는 경우
                    cmd.CommandText = "INSERT INTO dgBMOV" & sNewYear & "awx" & _
                                        " (月, 일, 일련번호, 발생구분, K품목ID, 수량, 단가, 금액)" & _
                                        " VALUES ('01', '01', 0, '40', " & _
                                        i & ", " & _
                                        0 & ", " & _
                                        ROUND(v單價, 4) & REPL(" ", 12) & ", 0)"
				Else
					cmd.CommandText = "UPDATE dgBMOV" & sNewYear & "awx a" & _
							 " SET a.단가 = " & ROUND(v單價, 4) & _
							 " WHERE a.발생구분='40' AND a.K품목ID=" & i
                End If
                cmd.ExecuteNonQuery()
            End If
        Next
        Finally
            cn.Close()
        End Try
        '--------------------------------------------------------

        bBreak = True
        ' The completion message is shown only for manual runs.
        If is자동실행 = False Then MsgBox("작업완료", vbOKOnly)

        If is작업후닫기 Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If


    End Sub
    Private Sub SetEndFormUI()
        SetEndForm(False)
    End Sub
    Private Sub SetBarStart(ByVal nMax As Integer)
        Cursor = Cursors.Arrow
        PBar1.Maximum = nMax
    End Sub
	''' <summary>
	''' Any running worker is aborted when the form closes.
	''' </summary>
	Private Sub IWOL_DANGA_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		'UI보정용
        If Not thLongwork Is Nothing Then thLongwork.Abort()
	End Sub
    Private Sub lb도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim f As New QNAhelp
        f.url = url_Help(1625)
        f.Show()
    End Sub


    Private Sub tm자동실행_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm자동실행.Tick
        ' The timer disables itself first so the automatic run fires only once.
        tm자동실행.Enabled = False
        Call bt실행_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Enabled from design time, it fires once after load to give the form focus.
    ''' </summary>
    Private Sub tmFocus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmFocus.Tick
        '로딩후 주요 작업에 포커스 부여
        tmFocus.Enabled = False
        Me.Focus()
    End Sub
#End Region


End Class
