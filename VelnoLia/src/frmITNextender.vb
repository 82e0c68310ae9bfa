Public Class frmITNextender
    ''' <summary>
    ''' Shared connection that 년월일재고통합 uses for every read and write. The caller sets it, along with
    ''' OLDYEAR, MYEAR and ddate조건, before the form loads, because Load starts the job at once.
    ''' </summary>
    Public conn As OleDb.OleDbConnection
    ''' <summary>
    ''' Chooses the job in Start실행. Any value other than "재고통합" or "년월일재고이월" starts no thread, so
    ''' the form stays open with only the timer running.
    ''' </summary>
    Public WORK As String = ""
    ''' <summary>
    ''' Suffix for the source table: the job reads 본사재고 &amp; OLDYEAR &amp; "B".
    ''' </summary>
    Public OLDYEAR As String = ""
    ''' <summary>
    ''' Builds the 지점금고/본사금고 table names (with suffix "A"). It is also placed unquoted after 년도= in
    ''' the 월납금 query, so it must be numeric text.
    ''' </summary>
    Public MYEAR As String = ""
    ''' <summary>
    ''' Raw SQL predicate, wrapped in parentheses and appended to the 본사재고 query. An empty string
    ''' loads every row.
    ''' </summary>
    Public ddate조건 As String = ""


    ''' <summary>
    ''' Worker thread for the chosen job, kept so FormClosing can abort it.
    ''' </summary>
    Private th As Threading.Thread
    ''' <summary>
    ''' Units processed so far (products or branch rows). The worker writes it and Timer1_Tick reads
    ''' it to move the bar.
    ''' </summary>
    Private cnt As Integer
    ''' <summary>
    ''' Seconds value of config.x가상시계 when progress display started. Elapsed time is measured from
    ''' it.
    ''' </summary>
    Private timersecond As Integer
    ''' <summary>
    ''' Only stores the job name; nothing runs until Load.
    ''' </summary>
    Public Sub New(ByVal WORK As String)
        InitializeComponent()
        Me.WORK = WORK
    End Sub
    '----------------------------------------------------------------------------
    Private Sub frmIme_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the worker if the form is closed while a job is still running.
        If Not th Is Nothing Then th.Abort()
    End Sub
    '----------------------------------------------------------------------------
    Private Sub frmIme_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' cfgFCOLOR 0 keeps the system colour; any other value uses the configured background.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
        End If
        ' Runs last in Load, so the job starts as soon as the form is shown.
        Start실행()
    End Sub
    '----------------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        프로그래스바표시()

        ' Elapsed seconds since cf프로그래스바표시(True). A zero or negative difference leaves the
        ' previous text, so the label reads "00:00:00" until a second has passed.
        Dim t2 As Integer = util.ToSECOND(config.x가상시계) - timersecond
        If t2 > 0 Then
            Me.lbTIME.Text = util.ToTIME(t2, False)
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub 프로그래스바표시()
        ' Skips the update before a job sets Maximum, or when cnt is above Maximum, since
        ' ProgressBar.Value rejects values out of range.
        If Me.PBar1.Maximum <= 0 Or cnt > Me.PBar1.Maximum Then Exit Sub
        Me.PBar1.Value = cnt
        ' Percentage to one decimal. For example, cnt 37 of Maximum 120 gives 30.833, shown as
        ' "30.8 %".
        Me.lbPer.Text = util.ROUND(Me.PBar1.Value / Me.PBar1.Maximum * 100, 1) & " %"
    End Sub
    '----------------------------------------------------------------------------
    Private Sub cf프로그래스바표시(ByVal value As Boolean)
        ' True starts the timer and records the start second; False stops it and restores the
        ' cursor. Either way cnt is reset and the display refreshed.
        Me.Timer1.Enabled = value
        If value Then
            timersecond = util.ToSECOND(config.x가상시계)
        Else
            Me.Cursor = Cursors.Arrow
        End If
        Me.cnt = 0
        프로그래스바표시()
    End Sub
    '----------------------------------------------------------------------------
    Private Sub Set안내(ByVal text As String)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf Set안내), text)
        Else
            lb안내.Text = text
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub Set진행최대(ByVal max As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer)(AddressOf Set진행최대), max)
        Else
            PBar1.Maximum = max
            PBar1.Value = 0
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub 커서복원()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf 커서복원))
        Else
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub 폼닫기()
        If Me.InvokeRequired Then
            Me.BeginInvoke(New MethodInvoker(AddressOf 폼닫기))
        Else
            Me.Close()
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub Start실행()
        ' Starts the timer before the thread so the clock and bar run from the first step.
        cf프로그래스바표시(True)
        Select Case WORK
            Case "재고통합"
                Me.Text = "재고이월 작업이 진행중입니다."
                ' Each job runs on its own thread and closes the form itself when it ends.
                th = New System.Threading.Thread(AddressOf 재고통합)
                th.Start()
            Case "년월일재고이월"
                Me.Text = "년월일재고 이월 작업이 진행중입니다."
                th = New System.Threading.Thread(AddressOf 년월일재고통합)
                th.Start()
        End Select
    End Sub
    '----------------------------------------------------------------------------
    Private Sub 년월일재고통합()
        Dim da As OleDb.OleDbDataAdapter
        Dim SNO As Integer
        Dim cmd As OleDb.OleDbCommand
        ' Counters for the status line and final log. 이월완료 and 이월미달 count head-office total
        ' updates and inserts; 이월제외 and 이월초과 count ledger row updates and inserts.
        Dim 이월미달 As Integer, 이월초과 As Integer, 이월완료 As Integer, 이월제외 As Integer
        Dim cnt1, cnt2 As Integer
        ' t현금고 drives the loop with one row per product; t현재고 holds several source rows per
        ' product; t월납금 holds existing head-office amounts; t지점 and t본사금고 are ledgers keyed by 번호.
        Dim t건수, t본사금고, t월납금, t현재고, t지점, t현금고 As DataTable
        Dim 이월금액, 이월금액2 As Decimal
        Dim y1 As Boolean
        t현금고 = New DataTable
        t월납금 = New DataTable
        t지점 = New DataTable
        t본사금고 = New DataTable
        t현재고 = New DataTable
        Set안내("본사 재고현황을 로딩 중입니다.")
        Dim PRODNO, zidx, idx, SAVEZIDX As Integer
        Dim 본사금액, 증가금액, 감소금액, 본사금액2, 증가금액2, 감소금액2 As Decimal
        Dim 합계금액, 기존금액 As Decimal
        Dim sql As String = "select * from 본사재고" & OLDYEAR & "B"
        If ddate조건 <> "" Then
            sql = sql & " where (" & ddate조건 & ")"
        End If
        da = New OleDb.OleDbDataAdapter(sql, conn)
        da.Fill(t현재고)
        ' The loop below walks forward from the index Find returns for as long as PRODNO matches,
        ' so this sort must keep each product's rows together.
        t현재고.DefaultView.Sort = "PRODNO"
        Set안내("본사 금고현황을 로딩 중입니다.")
        ' Grouped by PRODNO, giving one row per product. Only PRODNO is read later; it also sets
        ' the progress maximum.
        sql = "select PRODNO, (MAX(PLBASE)-AVG(SUMPLNOW)) AS 현금고 from 본사금고 group by PRODNO order by PRODNO"
        da = New OleDb.OleDbDataAdapter(sql, conn)
        da.Fill(t현금고)
        Set안내("본사 납금계좌 금액을 로딩 중입니다.")
        ' Head-office rows (PNO=0) for MYEAR. The renamed column 제품번호 is what the view sorts and
        ' searches on.
        sql = "select PRODNO AS 제품번호, PLNOW AS 월납금 from 월납금 where PNO=0 and 년도=" & MYEAR
        da = New OleDb.OleDbDataAdapter(sql, conn)
        da.Fill(t월납금)
        t월납금.DefaultView.Sort = "제품번호"
        Set안내("지점재고 로딩 중입니다.")
        ' The row count sets the loading strategy. Above 2,000,000 rows y1 is set, and the branch
        ' ledger is loaded one product at a time inside the loop instead of all at once.
        sql = "select count(*) from 지점금고" & MYEAR & "A"
        da = New OleDb.OleDbDataAdapter(sql, conn)
        t건수 = New DataTable
        da.Fill(t건수)
        If t건수.Rows(0)(0) > 2000000 Then
            y1 = True
        Else
            sql = "select * from 지점금고" & MYEAR & "A order by PRODNO,PACC"
            da = New OleDb.OleDbDataAdapter(sql, conn)
            t지점 = New DataTable
            da.Fill(t지점)
            ' 번호 is the lookup key built from PRODNO and PACC. Later Find calls build the search
            ' key with the same ItemUT function, so the two must match.
            t지점.Columns.Add(New DataColumn("번호"))
            For zzz As Integer = 0 To t지점.Rows.Count - 1
                With t지점.Rows(zzz)
                    .Item("번호") = ItemUT.F지점이월재고검색문자열(.Item("PRODNO"), .Item("PACC"))
                End With
            Next
            t지점.DefaultView.Sort = "번호"
        End If

        ' A setting of 5 turns on the second posting, into the 본사금고 ledger (MO01). The table is
        ' loaded only in that case.
        If config.cfgFJUNINP5 = 5 Then
            Set안내("본사금고 로딩 중입니다.")
            sql = "select * from 본사금고" & MYEAR & "A order by PRODNO,PACC"
            da = New OleDb.OleDbDataAdapter(sql, conn)
            da.Fill(t본사금고)
            t본사금고.Columns.Add(New DataColumn("번호"))
            For zzz As Integer = 0 To t본사금고.Rows.Count - 1
                With t본사금고.Rows(zzz)
                    .Item("번호") = ItemUT.F지점이월재고검색문자열(.Item("PRODNO"), .Item("PACC"))
                End With
            Next
            t본사금고.DefaultView.Sort = "번호"
        End If

        ' Progress counts products from t현금고, one per loop pass.
        Set진행최대(t현금고.Rows.Count)
        cnt = 0
        '----------------------------------------------------
        cmd = conn.CreateCommand
        '----------------------------------------------

        For i As Integer = 0 To t현금고.Rows.Count - 1
            ' Status shows the position plus the running counters, updated before each product.
            Set안내("제품별 재고 점검중 입니다.[" & i + 1 & "/" & t현금고.Rows.Count & "] 이월완료(" & 이월완료 & ") 이월미달(" & 이월미달 & ") 이월제외(" & 이월제외 & ") 새로생성(" & 이월초과 & ")")
            cnt = cnt + 1
            PRODNO = t현금고.Rows(i)("PRODNO")
            ' A product with no source rows makes no writes but still advances progress.
            idx = t현재고.DefaultView.Find(PRODNO)
            If idx > -1 Then
                본사금액 = 0 : 증가금액 = 0 : 감소금액 = 0 : 본사금액2 = 0 : 증가금액2 = 0 : 감소금액2 = 0 : 합계금액 = 0

                ' arr holds account keys and arr2 the amount summed for each key at the same
                ' position. arr4/arr5 do the same for the head-office ledger.
                Dim arr As New ArrayList '지점
                Dim arr2 As New ArrayList '지점의 이월금액
                Dim arr4 As New ArrayList '본사
                Dim arr5 As New ArrayList '본사의 이월금액
                For j As Integer = idx To t현재고.DefaultView.Count - 1
                    ' Stops at the first row of the next product.
                    If Not (t현재고.DefaultView(j)("PRODNO") = PRODNO) Then Exit For
                    zidx = t현재고.DefaultView(j)("pno")
                    이월금액 = t현재고.DefaultView(j)("sumpl12")
                    이월금액2 = t현재고.DefaultView(j)("증가금액")
                    ' 재고수량 is the account key for the increase amount and 재고수량2 the key for the
                    ' decrease amount.
                    cnt1 = t현재고.DefaultView(j)("재고수량")
                    cnt2 = t현재고.DefaultView(j)("재고수량2")

                    ' The following steps read 본사금액, 증가금액 and 감소금액 after this call. They are reset
                    ' to zero once per product, above.
                    C본사재고.F재고가감(zidx, 이월금액, 본사금액, 증가금액, 감소금액)
                    합계금액 = 합계금액 + 본사금액
                    ' Rows keyed 7 with increases 100 then 50 leave arr {7} and arr2 {150}. A zero
                    ' amount adds no entry.
                    If 증가금액 <> 0 Then
                        ' ArrayList.IndexOf compares with Equals, so boxed Integer keys match by
                        ' value.
                        SAVEZIDX = arr.IndexOf(cnt1)
                        If SAVEZIDX = -1 Then
                            arr.Add(cnt1)
                            arr2.Add(증가금액)
                        Else
                            arr2(SAVEZIDX) = arr2(SAVEZIDX) + 증가금액
                        End If
                    End If
                    ' When cnt2 equals a key already present, the decrease is added into that same
                    ' slot.
                    If 감소금액 <> 0 Then
                        SAVEZIDX = arr.IndexOf(cnt2)
                        If SAVEZIDX = -1 Then
                            arr.Add(cnt2)
                            arr2.Add(감소금액)
                        Else
                            arr2(SAVEZIDX) = arr2(SAVEZIDX) + 감소금액
                        End If
                    End If

                    If config.cfgFJUNINP5 = 5 Then
                        C본사재고.F재고가감(zidx, 이월금액2, 본사금액2, 증가금액2, 감소금액2)
                        If 본사금액2 <> 0 Then
                            ' The head-office amount always goes to account key 0.
                            SAVEZIDX = arr4.IndexOf(0)
                            If SAVEZIDX = -1 Then
                                arr4.Add(0)
                                arr5.Add(본사금액2)
                            Else
                                arr5(SAVEZIDX) = arr5(SAVEZIDX) + 본사금액2
                            End If
                        End If

                        If 증가금액2 <> 0 Then
                            SAVEZIDX = arr4.IndexOf(cnt1)
                            If SAVEZIDX = -1 Then
                                arr4.Add(cnt1)
                                arr5.Add(증가금액2)
                            Else
                                arr5(SAVEZIDX) = arr5(SAVEZIDX) + 증가금액2
                            End If
                        End If
                        If 감소금액2 <> 0 Then
                            SAVEZIDX = arr4.IndexOf(cnt2)
                            If SAVEZIDX = -1 Then
                                arr4.Add(cnt2)
                                arr5.Add(감소금액2)
                            Else
                                arr5(SAVEZIDX) = arr5(SAVEZIDX) + 감소금액2
                            End If
                        End If
                    End If
                Next
                ' Only a nonzero total writes to the PNO=0 row. The existing 월납금 is added: a total
                ' of 300 plus 200 already there gives PL9 = 500.
                If 합계금액 <> 0 Then
                    idx = t월납금.DefaultView.Find(PRODNO)
                    If idx > -1 Then
                        이월완료 = 이월완료 + 1
                        기존금액 = t월납금.DefaultView(idx)("월납금")
                        합계금액 = 합계금액 + 기존금액
                        cmd.CommandText = "update 본사금고" & MYEAR & "A set PL9=" & 합계금액 & " where pno=0 and PRODNO=" & PRODNO
                    Else
                        이월미달 = 이월미달 + 1
                        ' The column list has fifteen entries. PRODNO, the total and PNO 0 fill
                        ' three; util.REPL supplies the values for the other PL columns.
                        cmd.CommandText = "insert into 본사금고" & MYEAR & "A (PRODNO,PL9,PNO,PL0,PL1,PL2,PL3,PL4,PL5,PL6,PL7,PL8,PL10,PL11,PL12) values (" & PRODNO & "," & 합계금액 & ",0" & util.REPL(",0", 12) & ")"
                    End If
                    cmd.ExecuteNonQuery()
                End If

                ' In large-table mode, loads only this product's ledger rows and rebuilds the 번호
                ' key.
                If y1 Then
                    sql = "select * from 지점금고" & MYEAR & "A where PRODNO=" & PRODNO
                    da = New OleDb.OleDbDataAdapter(sql, conn)
                    t지점 = New DataTable
                    da.Fill(t지점)
                    t지점.Columns.Add(New DataColumn("번호"))
                    For zzz As Integer = 0 To t지점.Rows.Count - 1
                        With t지점.Rows(zzz)
                            .Item("번호") = ItemUT.F지점이월재고검색문자열(.Item("PRODNO"), .Item("PACC"))
                        End With
                    Next
                    t지점.DefaultView.Sort = "번호"
                End If

                '----------------------------------------------------------
                For j As Integer = 0 To arr.Count - 1
                    '------------------------------------------------------------
                    '지점재고에서 찾는다
                    '------------------------------------------------------------
                    If arr2(j) <> 0 Then
                        ' A matching ledger row is updated by SNO with its old SO01 added.
                        ' Otherwise a new row is inserted with PACC set to the account key.
                        idx = t지점.DefaultView.Find(ItemUT.F지점이월재고검색문자열(PRODNO, arr(j)))
                        If idx > -1 Then
                            이월제외 = 이월제외 + 1
                            SNO = t지점.DefaultView(idx)("SNO")
                            기존금액 = t지점.DefaultView(idx)("SO01")
                            ' For example, an existing SO01 of 40 plus 150 accumulated gives 190.
                            arr2(j) = arr2(j) + 기존금액
                            cmd.CommandText = "update 지점금고" & MYEAR & "A set SO01=" & arr2(j) & " where SNO=" & SNO
                        Else
                            이월초과 = 이월초과 + 1
                            cmd.CommandText = "insert into 지점금고" & MYEAR & "A (PACC,PRODNO,SO01)" & _
                                " values (" & arr(j) & "," & PRODNO & "," & arr2(j) & ")"
                        End If
                        cmd.ExecuteNonQuery()
                    End If
                    '------------------------------------------------------------
                Next

                If config.cfgFJUNINP5 = 5 Then
                    For j As Integer = 0 To arr4.Count - 1
                        '------------------------------------------------------------
                        '본사금고에서 찾는다
                        '------------------------------------------------------------
                        If arr5(j) <> 0 Then
                            ' Same lookup against the head-office ledger, adding to MO01. t본사금고 is
                            ' always the table loaded once before the loop.
                            idx = t본사금고.DefaultView.Find(ItemUT.F지점이월재고검색문자열(PRODNO, arr4(j)))
                            If idx > -1 Then
                                이월제외 = 이월제외 + 1
                                SNO = t본사금고.DefaultView(idx)("SNO")
                                기존금액 = t본사금고.DefaultView(idx)("MO01")
                                arr5(j) = arr5(j) + 기존금액
                                cmd.CommandText = "update 본사금고" & MYEAR & "A set MO01=" & arr5(j) & " where SNO=" & SNO
                            Else
                                이월초과 = 이월초과 + 1
                                cmd.CommandText = "insert into 본사금고" & MYEAR & "A (PACC,PRODNO,MO01)" & _
                                    " values (" & arr4(j) & "," & PRODNO & "," & arr5(j) & ")"
                            End If
                            cmd.ExecuteNonQuery()
                        End If
                        '------------------------------------------------------------
                    Next

                End If
            End If
            '-----------------------------------
        Next

        ' One summary line per run. 지점 reports the number of source rows read.
        util.F에러리포트("본사:" & t현금고.Rows.Count & " 지점:" & t현재고.Rows.Count & " 완료:" & 이월완료 & " 미달:" & 이월미달 & " 제외:" & 이월제외 & " 새로생성:" & 이월초과, "년월일재고이월", False)
        폼닫기()

    End Sub
    '----------------------------------------------------------------------------
    Private Sub 재고통합()
        커서복원()
        ' Runs before the arrays below are sized by xxJIEA.
        Initial.cfgF지점환경()

        ' Indexed 1 to xxJIEA in the loops; slot 0 is never filled.
        Dim da(xxJIEA) As OleDb.OleDbDataAdapter
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim i As Integer, ii As Integer, stbl As String, ttbl As String
        Dim _h As Boolean, _y As Boolean
        Dim rowcnt As Integer
        Dim Data(xxJIEA) As DataTable
        ' Each year from 2000 to the year of x가상시계 is handled on its own.
        For i = 2000 To x가상시계.Year
            stbl = "S" & cYY(i)
            ttbl = "T" & cYY(i)
            ' A year is consolidated only when x전체테이블 lists the S table and does not list the T
            ' table.
            _h = StrASCAN(config.x전체테이블, stbl) > -1
            _y = StrASCAN(config.x전체테이블, ttbl) > -1
            If _h And Not _y Then
                rowcnt = 0
                ' A separate connection per year, so this year's transaction does not involve
                ' conn.
                Dim cn As New OleDb.OleDbConnection(config.ConnStr)
                Try
                    cn.Open()
                    For ii = 1 To xxJIEA
                        Set안내("지점별 재고를 SCAN중 입니다. [" & i & "년도 지점-" & ii)
                        ' Per-branch table: stbl followed by a three-digit number from STRZERO. A
                        ' branch table not listed in x전체테이블 leaves an empty DataTable, and the
                        ' insert loop passes over it.
                        sql = "select * from " & stbl & STRZERO(ii, 3) & " order by PRODNO,PACC"
                        da(ii) = New OleDb.OleDbDataAdapter(sql, cn)
                        Data(ii) = New DataTable
                        If StrASCAN(config.x전체테이블, stbl & STRZERO(ii, 3)) > -1 Then
                            da(ii).Fill(Data(ii))
                            ' Sum of all branch rows for the year, used as the progress maximum.
                            rowcnt = rowcnt + Data(ii).Rows.Count
                        End If
                    Next
                Catch ex As Exception
                    util.F에러리포트("지점DBOPEN!" & ex.ToString, "재고통합", False)
                    MsgBox("#Msgbox_Q688#", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Msgbox_Q688")
                    MainUt.F정상종료플래그(True)
                    x종료 = True
                    cn.Close()
                    Continue For
                End Try

                Set진행최대(rowcnt)
                cnt = 0
                cmd = cn.CreateCommand
                ' One transaction per year, so the delete and every insert either commit together
                ' or roll back together.
                Dim tr As OleDb.OleDbTransaction = cn.BeginTransaction
                Try
                    cmd.Transaction = tr
                Catch ex As Exception
                    util.F에러리포트("!트랜잭션 BeginTransaction!" & ex.ToString, "재고통합", False)
                    MsgBox("#Msgbox_Q689#", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Msgbox_Q689")
                    MainUt.F정상종료플래그(True)
                    x종료 = True
                End Try
                Try
                    Dim seq As Integer
                    ' The delete runs inside the transaction, so a rollback restores the earlier
                    ' rows.
                    cmd.CommandText = "delete from " & ttbl & " "
                    cmd.ExecuteNonQuery()  '그동안의 자료 삭제 


                    For ii = 1 To xxJIEA

                        Set안내("지점별 재고를 취합중 입니다. [" & i & "년도 지점-" & ii)
                        '지점코드별로 자료를 scan
                        For j = 0 To Data(ii).Rows.Count - 1
                            Dim dr As DataRow = Data(ii).Rows(j)

                            ' Writes each branch row with branch code OUTARR(ii) and four source
                            ' columns, concatenated into the SQL without quotes.
                            cmd.CommandText = "insert into " & ttbl & " (" & _
                            "지점,사번,재고수량,증가량,감소량" & _
                            ") values (" & OUTARR(ii) & "," & dr("사번") & "," & dr("재고수량") & "," & dr("증가량") & "," & dr("감소량") & ")"
                            cmd.ExecuteNonQuery()
                            ' seq counts inserts for the completion log; cnt advances the bar.
                            seq = seq + 1
                            cnt = cnt + 1

                        Next


                    Next
                    Set안내("취합처리가 완료되었습니다. 완료처리 중입니다. ")
                    ' Commits only after every branch of the year has been inserted.
                    tr.Commit()
                    cn.Close()
                    util.F에러리포트("재고 이관완료! " & i & "년도 건수:" & seq, "재고통합", False)
                Catch ex As Exception
                    ' Any failure in the delete or inserts rolls back the whole year. A failed
                    ' rollback is logged with its own messages.
                    util.F에러리포트("자료 이관 에러! " & i & "년도 - " & ex.ToString, "재고통합", False)
                    Try
                        tr.Rollback()  ' 트랜잭션롤백 
                    Catch ex2 As Exception
                        If Not tr.Connection Is Nothing Then util.F에러리포트("!INNER.Rollback!" & ex.GetType().ToString() & "Type 에러 발생!", "재고통합", False)
                        util.F에러리포트("!INNER.Rollback!" & ex2.ToString & " 롤백 실패!", "재고통합", False)
                    End Try
                    cn.Close()
                    MsgBox("#MsgBox_I196##MsgBox_I197#", MsgBoxStyle.Information, "MsgBox_I196")
                    MainUt.F정상종료플래그(True)
                    x종료 = True
                End Try
            End If
        Next
        ' Closes only after every year in the range has been handled.
        폼닫기()
    End Sub
End Class
