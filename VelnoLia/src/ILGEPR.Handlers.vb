Partial Public Class ILGEPR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Late-bound controls that rd매출이익리스트_CheckedChanged recolours on every check change, blue when Checked and black
    ''' otherwise, so each element must expose Checked and ForeColor.
    ''' </summary>
    Dim a옵션체크목록() As Object
    ''' <summary>
    ''' Gate read by rd매출이익리스트_CheckedChanged and cb간이이익법_SelectedIndexChanged: while it is False, their change events return at once, so setting
    ''' controls from code does not write settings or show messages.
    ''' </summary>
    Dim wby As Boolean

    ''' <summary>
    ''' Rows of the cash report, each {name, zendate, jandate, jancust, zencust, isSubtotal}; F자금일보
    ''' rebuilds it on every call.
    ''' </summary>
    Dim wcp As ArrayList
    ''' <summary>
    ''' Dated bills from SUMGIROD with {총계정코드, 세부항목, customer name}; the count is capped by Up지어갯수.
    ''' </summary>
    Dim wcq As ArrayList
    ''' <summary>
    ''' Only filled when cfgFWORK is 38: up to four rows with 총계정코드 1, each {code, 세부항목, customer
    ''' name, 사번}.
    ''' </summary>
    Dim wcr As ArrayList
    ''' <summary>
    ''' Same as wcr but for 총계정코드 2, also capped at four.
    ''' </summary>
    Dim wcs As ArrayList

    ''' <summary>
    ''' Fills wcp, wcq, wcr, wcs and aJAGUM_PR2 for dlg.WORKDATE and returns the length of the
    ''' longest printed list. Example: 105 report rows, 8 category rows and 3 bills return 105.
    ''' </summary>
    Public Function F자금일보(ByVal ParamConn As OleDb.OleDbConnection, ByVal dlg As ILMAGAM) As Integer

        Dim n1 As Integer = 1

        Dim sANAME(7) As String
        Dim sA(7) As Decimal
        Dim sA2(7) As Decimal
        Dim sAGUM_PR2(-1) As String
        Dim s매출계(4) As Decimal
        Dim s매출(4) As Decimal

        Dim aZENDATE() As Decimal
        Dim aJANDATE() As Decimal
        Dim aJANCUST() As Decimal
        Dim aZENCUST() As Decimal

        Dim s합계금액 As Decimal
        Dim s합계금액2 As Decimal
        Dim s합계금액3 As Decimal

        Dim n2 As Integer
        Dim n As Integer
        Dim nmax As Integer

        Dim sSql As String
        Dim s거래처명 As String
        Dim da As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        ' 배열 초기화
        Me.wcp = New ArrayList
        Me.aJAGUM_PR2 = New ArrayList
        wcq = New ArrayList
        wcr = New ArrayList
        wcs = New ArrayList

        ' CUSTJAN_DATE_DV takes the slot codes as an ArrayList, so a거래처코드목록 is copied in order; slot n
        ' of every result list matches a거래처코드목록(n).
        Dim alSheet As New ArrayList
        Dim alZENDATE As New ArrayList
        Dim alZENCUST As New ArrayList
        Dim alJANDATE As New ArrayList
        Dim alJANCUST As New ArrayList

        For n = 0 To a거래처코드목록.GetUpperBound(0)
            alSheet.Add(a거래처코드목록(n))
        Next

        ' Both calls take the same inputs except the last flag. Only the second receives alJANDATE
        ' and alJANCUST, which the loop below reads by slot index.
        alZENDATE = CUSTJAN_DATE_DV(dv전표번호순, _
                                    dv거래처이월, _
                                    dlg.WORKDATE, _
                                    alSheet, _
                                    -1, _
                                    Nothing, _
                                    Nothing, _
                                    True)

        alZENCUST = CUSTJAN_DATE_DV(dv전표번호순, _
                                    dv거래처이월, _
                                    dlg.WORKDATE, _
                                    alSheet, _
                                    -1, _
                                    alJANDATE, _
                                    alJANCUST, _
                                    False)


        ' s매출계 is the running group subtotal and is reset after each subtotal row. s매출 is never
        ' reset, so it carries every slot plus the previous-day cash into 판매량계.
        For n = 0 To a거래처코드목록.GetUpperBound(0)
            If a거래처코드목록(n) > 0 Then
                Dim zendate As Decimal
                Dim jandate As Decimal
                Dim zencust As Decimal
                Dim jancust As Decimal

                zendate = alZENDATE(n)
                jandate = alJANDATE(n)
                jancust = alJANCUST(n)
                zencust = alZENCUST(n)

                ' The trailing False marks an ordinary account row; subtotal rows below use True.
                Me.wcp.Add(New Object() {Me.F거래처명(a거래처코드목록(n)), _
                                           zendate, _
                                           jandate, _
                                           jancust, _
                                           zencust, _
                                           False})
                arrDecADD(aZENDATE, zendate)
                arrDecADD(aJANDATE, jandate)
                arrDecADD(aJANCUST, jancust)
                arrDecADD(aZENCUST, zencust)

                '(대리점)
                s매출계(1) += zendate
                s매출계(2) += jandate
                s매출계(3) += jancust
                s매출계(4) += zencust

                '(판매량)
                s매출(1) += zendate
                s매출(2) += jandate
                s매출(3) += jancust
                s매출(4) += zencust
            Else
                ' Empty slots still append zero, so the four arrays keep one entry per slot.
                arrDecADD(aZENDATE, 0)
                arrDecADD(aJANDATE, 0)
                arrDecADD(aJANCUST, 0)
                arrDecADD(aZENCUST, 0)
            End If


            ' Subtotals fall after the 20th, 60th, 80th and 100th slot, so slots 1–20, 21–60,
            ' 61–80 and 81–100 form groups. Example: two accounts in slots 1–20 with zendate 5 and
            ' 7 give a 후원금 row with 12.
            Select Case n + 1
                Case 20
                    Me.wcp.Add(New Object() {"후원금", _
                                               s매출계(1), _
                                               s매출계(2), _
                                               s매출계(3), _
                                               s매출계(4), _
                                               True})
                    AFILL(s매출계, 0)
                Case 60
                    Me.wcp.Add(New Object() {"일자소계", _
                                            s매출계(1), _
                                            s매출계(2), _
                                            s매출계(3), _
                                            s매출계(4), _
                                            True})
                    ' The fourth column is MIWOL1 + MJAN. Example: MIWOL1 100 and MJAN 40 show
                    ' 140.
                    Me.wcp.Add(New Object() {"전일시재금액", _
                                              dlg.MIWOL1, _
                                              dlg.MGUMOUT, _
                                              dlg.MGUMIN, _
                                              dlg.MIWOL1 + dlg.MJAN, _
                                              True})
                    AFILL(s매출계, 0)
                    '전월시재
                    s매출(1) += dlg.MIWOL1
                    s매출(2) += dlg.MGUMOUT
                    s매출(3) += dlg.MGUMIN
                    s매출(4) += dlg.MIWOL1 + dlg.MJAN
                Case 80
                    Me.wcp.Add(New Object() {"외상매출계", _
                                            s매출계(1), _
                                            s매출계(2), _
                                            s매출계(3), _
                                            s매출계(4), _
                                            True})
                    AFILL(s매출계, 0)

                Case 100
                    Me.wcp.Add(New Object() {"거래처합계", _
                                           s매출계(1), _
                                           s매출계(2), _
                                           s매출계(3), _
                                           s매출계(4), _
                                           True})
                    ' 판매량계 is the grand total from s매출, including the 전일시재금액 figures added at slot
                    ' 60.
                    Me.wcp.Add(New Object() {"판매량계", _
                                             s매출(1), _
                                             s매출(2), _
                                             s매출(3), _
                                             s매출(4), _
                                             True})

            End Select

        Next

        ' Categories use indexes 1 to 7; index 0 of sANAME, sA and sA2 stays unused.
        For n = 1 To 7
            sANAME(n) = cfgRead("구분" + PSTR(n), "", "")
            sA(n) = cfg숫자("금액" + PSTR(n), "", "")
        Next

        sSql = "SELECT * FROM SUMGIROD ORDER BY 세부항목 DESC, 총계정코드"
        da = New OleDb.OleDbDataAdapter(sSql, ParamConn)
        dt = New DataTable
        da.Fill(dt)
        For n = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(n)
            ' VB And does not short-circuit, so every test runs for each row. A row is listed only
            ' if 세부항목 is 0, 총계정코드 is 2, its 등록일 year is later than the work-date year and fewer
            ' than Up지어갯수 bills are listed.
            If dr("세부항목") = 0 And dr("총계정코드") = 2 _
                    And YEAR4(DTOC(dr("등록일"), False, 0)) > YEAR4(dlg.WORKDATE) _
                    And sAGUM_PR2.Length < 8 _
                    And wcq.Count < Up지어갯수.Value Then
                ' A 거래처코드 of zero or less gives a blank name instead of a lookup.
                If dr("거래처코드") > 0 Then
                    s거래처명 = Me.F거래처명(dr("거래처코드"), -1)
                Else
                    s거래처명 = ""
                End If

                Me.wcq.Add(New Object() {dr("총계정코드"), _
                                         dr("세부항목"), _
                                         s거래처명})
            End If
            If dr("총계정코드") = 5 Then
                ' The first 8 characters of 적요 are matched against the configured category names.
                ' A positive index adds the row's 금액 to that category's actual total.
                n2 = util.StrASCAN(sANAME, util.drLEFT(NullToStr(dr("적요")), 8))
                If n2 > 0 Then
                    sA2(n2) += dr("금액")
                End If
            End If
            If cfgFWORK = 38 Then
                ' In this mode, code-1 and code-2 rows go to separate four-row lists without the
                ' Up지어갯수 cap.
                If dr("세부항목") = 0 And _
                        YEAR4(DTOC(dr("등록일"), False, 0)) > YEAR4(dlg.WORKDATE) Then
                    If dr("거래처코드") > 0 Then
                        s거래처명 = Me.F거래처명(dr("거래처코드"), -1)
                    Else
                        s거래처명 = ""
                    End If

                    If dr("총계정코드") = 1 And Me.wcr.Count < 4 Then
                        Me.wcr.Add(New Object() {dr("총계정코드"), _
                                                 dr("세부항목"), _
                                                 s거래처명, _
                                                 dr("사번")})
                    End If
                    If dr("총계정코드") = 2 And Me.wcs.Count < 4 Then
                        Me.wcs.Add(New Object() {dr("총계정코드"), _
                                                 dr("세부항목"), _
                                                 s거래처명, _
                                                 dr("사번")})
                    End If
                End If
            End If
            dr = Nothing
        Next


        For n = 1 To 7
            ' Blank category names get no row and stay out of the totals. Example: a configured
            ' 1000 with 300 matched shows a remainder of 700.
            If Not EMPTY(sANAME(n)) Then
                Me.aJAGUM_PR2.Add(New Object() {sANAME(n), _
                                                sA(n), _
                                                sA2(n), _
                                                sA(n) - sA2(n)})

                s합계금액 += sA(n)
                s합계금액2 += sA2(n)
                s합계금액3 += sA(n) - sA2(n)
            End If
        Next
        ' The 합계 row is appended even when no category is named, in which case all its amounts are
        ' zero.
        Me.aJAGUM_PR2.Add(New Object() {"합계", _
                                        s합계금액, _
                                        s합계금액2, _
                                        s합계금액3})

        ' wcr and wcs do not affect the returned row count.
        nmax = Me.wcp.Count
        If nmax < Me.aJAGUM_PR2.Count Then
            nmax = Me.aJAGUM_PR2.Count
        End If
        If nmax < Me.wcq.Count Then
            nmax = Me.wcq.Count
        End If
        Return nmax
    End Function
    Function F거래처명(ByVal n거래처코드 As Integer, Optional ByRef n거래처구분 As Integer = -1) As String
        ' Find returns -1 when the code is absent from dv거래처.
        Dim row As Integer = Me.dv거래처.Find(n거래처코드)

        If row > -1 Then
            ' The optional ByRef argument receives 거래처구분, or -1 when not found, so callers that
            ' need it must pass a variable.
            n거래처구분 = Me.dv거래처(row)("거래처구분")
            Return Me.dv거래처(row)("거래처명")
        Else
            n거래처구분 = -1
            ' An unknown code returns placeholder text ending in the code instead of failing, so
            ' the report still builds.
            Return "등록되지않은거래처코드" & CStr(n거래처코드)
        End If


    End Function

    Private Function F매입처계정목록(ByVal conn As OleDb.OleDbConnection) As Integer()
        '매입처 계정수
        Dim ret As Integer()
        Dim sSql As String
        Dim da As OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim code As Integer
        Dim n As Integer

        ' One slot per code from 301 through 400, indexed by code minus 301: code 301 goes to slot
        ' 0 and code 400 to slot 99.
        ReDim ret(99)
        sSql = "SELECT * FROM TOTACCT WHERE 코드 >= 301 AND 코드 <= 400 ORDER BY 코드"
        da = New OleDb.OleDbDataAdapter(sSql, conn)
        dt = New DataTable
        da.Fill(dt)
        For n = 0 To dt.Rows.Count - 1
            code = Val(SUBS(dt.Rows(n)("코드"), 2, 3))

            ret(code - 301) = dt.Rows(n)("계정명")
        Next
        Return ret
    End Function

    Private Sub rd매출이익리스트_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles rd매출이익리스트.CheckedChanged, _
                        rd일계표.CheckedChanged, _
                        rd자금출납부.CheckedChanged, _
                        ck집계약식.CheckedChanged, _
                        ck집계정상.CheckedChanged, _
                        ck거래처집계.CheckedChanged, _
                        ck거래처집계_상호순.CheckedChanged, _
                        ck자금상황처리.CheckedChanged, _
                        ck전표리스트.CheckedChanged, _
                        ck단위.CheckedChanged, _
                        ck전표계정정렬.CheckedChanged, _
                        ck소모전표인쇄.CheckedChanged, _
                        ck견적발수주인쇄.CheckedChanged, _
                        ck헤더인쇄.CheckedChanged, _
                        ck관리코드표시.CheckedChanged, _
                        ck사원판매현황.CheckedChanged

        ' Every option change recolours all of a옵션체크목록 first, then acts on the sender's Tag.
        If Not wby Then Exit Sub
        Dim n As Integer
        For n = 0 To Me.a옵션체크목록.Length - 1
            If Me.a옵션체크목록(n).checked Then
                Me.a옵션체크목록(n).ForeColor = Color.Blue
            Else
                Me.a옵션체크목록(n).ForeColor = Color.Black
            End If
        Next n

        Select Case sender.tag
            Case "결산자금집계"
                If Me.ck자금상황처리.Checked = True Then
                    ' The setting stores 2 for checked and 1 for unchecked; the same scheme is
                    ' used for 전표계정정렬.
                    cfg("자금상황처리+", 2)
                Else
                    cfg("자금상황처리+", 1)
                End If
                Me.gb자금처리.Enabled = Me.ck자금상황처리.Checked
            Case "전표계정정렬+"
                If Me.ck전표계정정렬.Checked = True Then
                    cfg("전표계정정렬", 2)
                Else
                    cfg("전표계정정렬", 1)
                End If
            Case "결산집계약식"
                ' Setting Checked here raises this handler again, but only one box is then
                ' checked, so the If does not repeat.
                If Me.ck집계정상.Checked And Me.ck집계약식.Checked Then
                    Me.ck집계약식.Checked = False
                    Me.ck집계정상.Checked = True
                End If
            Case "결산집계정상"
                If Me.ck집계정상.Checked And Me.ck집계약식.Checked Then
                    Me.ck집계정상.Checked = False
                    Me.ck집계약식.Checked = True
                End If

            ' All option groups are disabled first, and then only those for the selected report
            ' type are enabled. dt2 stays enabled for every type.
            Case "결산일계표", "결산출납부", "결산매출이익리스트"
                Me.gb거래처범위.Enabled = False
                Me.gb번호범위.Enabled = False
                Me.bt매출이익양식변경.Enabled = False
                Me.gb자금처리.Enabled = False
                Me.gb정상옵션.Enabled = False
                Me.gb선택사항.Enabled = False
                Me.dt2.Enabled = True
                If Me.rd일계표.Checked Then
                    gb자금처리.Enabled = True
                    gb정상옵션.Enabled = True
                    gb선택사항.Enabled = True
                ElseIf Me.rd매출이익리스트.Checked Then
                    gb거래처범위.Enabled = True
                    gb번호범위.Enabled = True
                    ' The layout button is enabled only when ChkPass approves 결산매출이익양식변경.
                    Me.bt매출이익양식변경.Enabled = ChkPass("결산매출이익양식변경", 70, "")
                ElseIf Me.rd자금출납부.Checked Then
                    Me.gb자금처리.Enabled = True
                End If

        End Select

    End Sub

    Private Sub bt관리은행_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt관리은행.Click
        Dim dlg As New JI_RESIST
        dlg.is자금처리용 = True
        dlg.ShowDialog()
        ' The command is sent after the dialog closes, whatever the user chose.
        DBUtil.Make전체명령하달("CREATE_MANAGED_BANK", "")
    End Sub

    Private Sub bt할인어음한도_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt할인어음한도.Click
        Dim 한도액 As New EmHalin
        한도액.ShowDialog()
    End Sub

    Private Sub cb간이이익법_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb간이이익법.SelectedIndexChanged
        If Not wby Then Exit Sub
        MsgBox("설정을 변경하였습니다.", MsgBoxStyle.Information, "간이이익법")
        ' The combo index is zero-based while the stored value starts at 1: the first entry saves
        ' 1.
        svFWONGA2 = cb간이이익법.SelectedIndex + 1
        '    Set system parameter fwonga2
        svWrite("간이이익법", PSTR(svFWONGA2), True, "")

    End Sub

    Private Sub tb거래처범위_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tb거래처시작범위.KeyUp, tb거래처끝범위.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                ' Marking the key handled stops further processing of Escape before the form
                ' closes.
                e.Handled = True
                Me.Close()
        End Select
    End Sub
    Private Sub bt상세설명_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt상세설명.Click
        Dim dlg As New QNAhelp
        dlg.url = UtilWebService.url_Help(206)
        ' Show is modeless, so the help window stays open next to this form; it opens help topic
        ' 206.
        dlg.Show()
    End Sub

    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Form 17 of frm양식변경 is the 매출이익리스트 layout that F매출이익리스트 reads.
    ''' </summary>
    Private Sub bt매출이익양식변경_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt매출이익양식변경.Click
        Dim frm양식변경 As New frm양식변경(17)
        frm양식변경.ShowDialog()
        frm양식변경.Dispose()
    End Sub

    ''' <summary>
    ''' The two pickers keep MDAY1 and wcd, the first and last day every report reads, in the text
    ''' form DTOC gives.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dt1.ValueChanged
        MDAY1 = DTOC(dt1.Value, False, 0)
    End Sub

    Private Sub dt2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dt2.ValueChanged
        wcd = DTOC(dt2.Value, False, 0)
    End Sub

    ''' <summary>
    ''' Start time of the running job in seconds, for the elapsed time on lbTIME.
    ''' </summary>
    Dim n시작초 As Integer

    ''' <summary>
    ''' True enters job mode: the timer runs, printing is disabled, the progress and done flag are
    ''' reset and the start time is taken. False leaves it and restores the cursor.
    ''' </summary>
    Private Sub F작업모드(ByVal a As Boolean)
        Timer1.Enabled = a
        bt인쇄.Enabled = Not a
        If a Then
            n진행값 = 0 : wcb = False
            n시작초 = CInt(ToSECOND(x가상시계))
        Else
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Builds the chosen report on PER1 into a new frmPRINT: the profit list through F매출이익리스트, the daily
    ''' report and the cash book through F일계월계. Timer1 shows it once wcb is set.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt인쇄.Click
        MDAY1 = DTOC(dt1.Value, False, 0)
        wcd = DTOC(dt2.Value, False, 0)
        F작업모드(True)
        wcv = New frmPRINT
        Me.Cursor = Cursors.WaitCursor
        If rd매출이익리스트.Checked Then
            PER1 = New System.Threading.Thread(AddressOf F매출이익리스트)
        Else
            PER1 = New System.Threading.Thread(AddressOf F일계월계)
        End If
        PER1.Start()
    End Sub

    ''' <summary>
    ''' Shows the progress of the job (n진행값 of PBar1.Maximum) and the elapsed time; once wcb is set,
    ''' job mode ends and the print form opens, docked in the main window unless the setting says
    ''' otherwise.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        If PBar1.Maximum > 0 And n진행값 <= PBar1.Maximum Then
            PBar1.Value = n진행값 : lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"
        End If
        Dim nScd As Integer = CInt(ToSECOND(x가상시계) - n시작초)
        If nScd > 0 Then lbTIME.Text = ToTIME(nScd, False)
        If wcb Then
            F작업모드(False)
            If cfg숫자("인쇄시에 화면보여주기", "0", "") = 0 Then wcv.MdiParent = n메인폼
            wcv.Show()
        End If
    End Sub

End Class
