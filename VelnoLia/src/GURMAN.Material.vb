Imports System.Data.OleDb

Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills form-level totals, header labels and grid_copy for one item and returns True. It
    ''' returns False only when a per-year sum query or the carried-over reader fails, after
    ''' restoring the cursor, closing the connection and leaving wait mode. nIdx picks the source
    ''' DataTable in ss전체테이블ArrayList, and tno is the item number matched against rcode, dno, upno
    ''' and jachul.
    ''' </summary>
    Private Function sub_자재별수불부_제품별(ByVal nIdx As Integer, ByVal tno As Integer) As Boolean
        Dim i As Integer, OK As Boolean
        Dim s전체 As String
        Dim row As DataRow

        ' The sel입고 names, flags and counters below are form-level state, so each call resets them
        ' before new totals accumulate.
        sel입고1 = "입고_비율1_1"
        sel입고2 = "입고_비율2_1"
        sel입고3 = "입고_비율3_1"
        sel입고4 = "입고_비율4_1"
        sel입고5 = "입고_비율5_1"

        bInitIn = True
        bInitOut = True
        nRemainOld = 0
        nRes2 = 0
        nTotInOld = 0
        nTotCntOld = 0
        nTotCntNew = 0
        nTotCnt = 0
        nRes3 = 0
        nRes4 = 0
        nRes5 = 0
        nRes6 = 0
        nSumInOld = 0
        nSumSellOld = 0
        nSumIn = 0
        nSumSell = 0

        F누적방초기화("1")
        F누적방초기화("2")
        F누적방초기화("3")
        F누적방초기화("4")

        Dim cmd As OleDbCommand
        Dim cn As New OleDbConnection(config.ConnStr)
        Dim dr As OleDbDataReader

        cn.Open()
        cmd = cn.CreateCommand

        ' The reader is read once, so only the first matching code_master row supplies the labels
        ' built below.
        cmd.CommandText = "SELECT * FROM code_master WHERE rtable='fmulti_code' AND rcode=" & tno
        dr = cmd.ExecuteReader

        dr.Read()

        ' PRINT_MODEL picks the header. Models 1, 4 and 6 use the configured product name. Model 2
        ' gives "Sheet:" and model 3 gives "기간:", both with tname. Model 5 gives "발주처:" with tname
        ' and tname1, plus the formatted gcode when orders exceeds 10.
        Select Case PRINT_MODEL
            Case 1, 4, 6
                s제품명 = util.TRIM(util.cfgRead(aGURMANid, "_제품명", ""))
                ss양식명.Text = s제품명
                ' When no product name is configured, the title falls back to the form caption
                ' passed through util.STRT, and the prefix becomes "PAGE:".
                If util.EMPTY(s제품명) Then
                    ss양식명.Text = util.STRT(Me.Text, "|", "")
                    s제품명 = "PAGE:"
                End If
                ss양식명.Title = ss양식명.Text

                ' NullToStr guards the nullable columns of the "[gcode] gname kwan" label. The
                ' detail label joins tname and tname1 with " / ".
                Me.s제품코드 = "[" & util.NullToStr(dr("gcode")) & "] " & util.NullToStr(dr("gname")) & " " & util.NullToStr(dr("kwan")) & util.StrIF(util.NullToStr(dr("sname")) <> "", " / " & util.NullToStr(dr("sname")), "")
                s상세제품코드 = util.TRIM(dr("tname")) & " / " & util.NullToStr(dr("tname1"))

            Case 2, 3
                s제품명 = util.StrIF(PRINT_MODEL = 2, "Sheet", "기간") & ":"
                Me.s제품코드 = util.TRIM(dr("tname"))

            Case 5
                s제품명 = "발주처:"
                Me.s제품코드 = util.TRIM(dr("tname")) & " / " & util.TRIM(dr("tname1")) & util.StrIF(dr("orders") > 10, " (" & util.STRT(MainUt.GURSTR_Int(dr("gcode"), 6), "-", "") & ")", "")

        End Select
        dr.Close()

        ' This runs for every model, so the title always ends as the prefix label, replacing the
        ' text set for models 1, 4 and 6.
        ss양식명.Title = s제품명
        ' Each list starts with one element, 0 and "", so per-year entries appended by arrDecADD
        ' and arrStrADD follow it at index 1 onward.
        cfgWinVar = New Decimal() {0}
        cfgWinTblList = New String() {""}

        ' Only years whose "_" plus cYY(i) suffix appears in config.x전체테이블 are summed. nn counts
        ' the tables found.
        For i = arrINTBLstart To arrINTBLend
            s전체 = "_" & util.cYY(i)

            If util.StrASCAN(config.x전체테이블, s전체) <> -1 Then
                nn += 1
                util.arrStrADD(cfgWinTblList, util.cYY(i))
                cmd = cn.CreateCommand
                cmd.CommandText = "SELECT sum(cnt) FROM shdt" & s전체 & " WHERE dno=" & tno
                Try
                    util.arrDecADD(cfgWinVar, cmd.ExecuteScalar)
                Catch ex As Exception
                    ' Any query failure, such as a failing yearly table, ends the whole method
                    ' with False after the UI is restored.
                    Me.Cursor = Cursors.Arrow
                    cn.Close()
                    F실행상태설정(False)
                    MsgBox(ex.Message)
                    Return False
                End Try
            End If
        Next

        ' Zeroed here so nTotCnt holds only the DAECHAF and DAECHAF2 contributions added below.
        nTotCnt = 0

        '이월재고 na에 처리 
        If PRINT_MODEL = 1 Or PRINT_MODEL = 4 Or PRINT_MODEL = 6 Then
            ' This reuses the last command created above, or the one from cn.CreateCommand if no
            ' year matched. The table suffix is the first two characters of s기준년월.
            cmd.CommandText = "SELECT * FROM shdt" & util.drLEFT(s기준년월, 2) & " WHERE " & _
            " upno=" & tno & _
            " AND jachul" & "=" & tno & _
            " AND gubun in (11,12) AND uptable=? AND gcode LIKE ?"
            ' OleDb binds "?" parameters by position, so old parameters are cleared first. The two
            ' values then fill uptable and the gcode LIKE prefix in order.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", util.drLEFT(s기준년월, 2))
            cmd.Parameters.AddWithValue("?", s기준년월 & "%")

            Try
                dr = cmd.ExecuteReader
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                cn.Close()
                F실행상태설정(False)
                MsgBox(ex.Message)
                Return False
            End Try
            Do While dr.Read
                If util.ASCAN(New Integer() {11, 12}, dr("gubun")) > -1 _
                    And tno = dr("upno") And tno = dr("jachul") Then
                    Continue Do
                End If
                ' Rows whose dno equals tno go through DAECHAF with plcode. All other rows use
                ' DAECHAF2 without it.
                If tno = dr("dno") Then
                    nTotCnt += MainUt.DAECHAF(dr("dno"), dr("plcode"), dr("inno"), dr("outno"))
                Else
                    nTotCnt += MainUt.DAECHAF2(dr("dno"), dr("inno"), dr("outno"))
                End If
            Loop
            dr.Close()

            ' nRes1 keeps the carried-over total and nRemainOld = 1 marks it as set. sSaveTable
            ' takes the first real year entry, at index 1 after the initial element.
            nRes1 = nTotCnt
            nRemainOld = 1
            sSaveTable = cfgWinTblList(1)
        Else
            ' Example: with two years found, cfgWinVar is {0, a, b}. nTotCntOld then takes a
            ' and nTotCntNew takes b.
            nTotCntOld = cfgWinVar(Math.Min(1, cfgWinVar.GetUpperBound(0)))
            nTotCntNew = cfgWinVar(cfgWinVar.GetUpperBound(0))


            ' This loop walks the year indexes in the range, skipping those not found in
            ' config.x전체테이블.
            For i = arrINTBLstart To arrINTBLend
                If util.StrASCAN(config.x전체테이블, "_" & util.cYY(i)) = -1 Then Continue For

                cmd.CommandText = "SELECT * FROM shdt" & util.cYY(i) & " WHERE " & _
                " upno=" & tno & _
                " AND jachul" & "=" & tno & _
                " AND gubun in (11,12) AND uptable=? AND gcode LIKE ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", util.drLEFT(s기준년월, 2))
                cmd.Parameters.AddWithValue("?", s기준년월 & "%")

                dr = cmd.ExecuteReader
                Do While dr.Read
                    ' Row values go into form-level fields so the classification below can compare
                    ' gubun, sahu and jodsahu against mCust.
                    s구분전표 = dr("gubun")
                    s상대방 = dr("sahu")
                    s조정구분 = dr("jodsahu")
                    nIn1 = dr("inno")
                    nOut1 = dr("outno")
                    If util.ASCAN(New Integer() {11, 12}, dr("gubun")) > -1 _
                        And tno = dr("upno") And tno = dr("jachul") Then
                    ElseIf tno = dr("dno") Then
                        nTotCnt += MainUt.DAECHAF(dr("dno"), dr("plcode"), dr("inno"), dr("outno"))
                    Else
                        nTotCnt += MainUt.DAECHAF2(dr("dno"), dr("inno"), dr("outno"))
                    End If

                    ' The gubun code and whether sahu matches mCust decide whether inno plus outno
                    ' goes to nSumIn, nSumSell or both. For gubun 1 with inno 10 and outno 0, both
                    ' sums grow by 10.
                    If s구분전표 = 1 Or s구분전표 = 2 Or s구분전표 = 7 Or s구분전표 = 27 _
                        Or ((s구분전표 = 22 Or s구분전표 = 23) And mCust = s상대방) Then
                        nSumIn += nIn1 + nOut1
                        nSumSell += nIn1 + nOut1
                    ElseIf (s구분전표 = 11 Or s구분전표 = 12) And mCust = s상대방 And mCust = s조정구분 Then
                        nSumIn += nIn1
                        nSumSell += nIn1 + nOut1
                    ElseIf (s구분전표 = 12 Or s구분전표 = 28) And mCust = s상대방 Or _
                        s구분전표 = 11 And mCust <> s상대방 Or s구분전표 = 29 Then
                        nSumIn += nIn1
                    ElseIf s구분전표 = 3 Or s구분전표 = 6 Or (s구분전표 = 24 And config.cfgFWORK = 31) Or _
                        (s구분전표 = 22 And mCust <> s상대방) Or (s구분전표 = 31 And mCust <> s상대방) Then
                        nSumIn += nIn1 + nOut1
                    Else
                        ' Gubun 9 is signed. With inno 0 and outno -5 the sum is -5, which is not
                        ' positive, so nSumSell grows by 5.
                        If s구분전표 = 9 Then
                            If nIn1 + nOut1 > 0 Then
                                nSumIn += nIn1 + nOut1
                            Else
                                nSumSell += (nIn1 + nOut1) * -1
                            End If
                        Else
                            If (s구분전표 = 11 Or s구분전표 = 12) And (mCust = s상대방 And mCust = s조정구분) Then
                                nSumSell += nIn1 + nOut1
                                nSumSell += nIn1 + nOut1
                            ElseIf s구분전표 = 4 Or s구분전표 = 5 Or (s구분전표 = 11 And mCust = s상대방) Or _
                                    ((s구분전표 = 12 Or s구분전표 = 28) And mCust <> s상대방) Or s구분전표 = 8 Or s구분전표 = 30 Or _
                                    (((s구분전표 = 16 Or s구분전표 = 20) And config.svHAJO_JAN = 1) And mCust = s상대방) Or _
                                    (s구분전표 = 23 And mCust <> s상대방) Then
                                nSumSell += nIn1 + nOut1

                            End If
                        End If
                    End If
                Loop
                dr.Close()

                ' This is recomputed after each year. After the loop it equals nTotCntOld plus
                ' nTotCnt accumulated across all years.
                nTotInOld = nTotCntOld + nTotCnt


            Next

        End If

        ' The connection closes before the copy step, which works only on in-memory DataTables.
        cn.Close()


        '전체테이블에서 관리자가 입력한 발주서부터 읽는다.
        grid_ss전체테이블 = CType(ss전체테이블ArrayList.Item(nIdx), DataTable)

        grid_copy = New DataTable

        ' Clone copies the schema without rows, so grid_copy starts empty with the source columns.
        ' The table created just above is discarded.
        grid_copy = grid_ss전체테이블.Clone

        For i = 0 To grid_ss전체테이블.Rows.Count - 1
            Dim CRow As DataRow = grid_ss전체테이블.Rows(i)

            ' AddCnt counts every source row examined, including rows the filters drop.
            AddCnt += 1

            'filter 
            OK = True

            s구분전표 = CRow("gubun")

            ' Gubun 98 and 99 rows are kept only when ck부품전표인쇄 is checked and their tno differs
            ' from the item's tno.
            If s구분전표 = 98 Or s구분전표 = 99 Then
                If ck부품전표인쇄.Checked = False Then
                    OK = False
                End If

                If tno = CRow("tno") Then
                    OK = False
                End If
            End If
            ' With the set-only option checked, rows with elapse 0 and plcode 0 are dropped when
            ' util.drAT is positive for both "_1_1" and "_2_1" in gcode. AndAlso skips the later
            ' tests once one fails.
            If ck셋트입출고제품만인쇄.Checked = True AndAlso CRow("elapse") = 0 AndAlso CRow("plcode") = 0 Then
                If util.drAT("_1_1", CRow("gcode"), False) > 0 AndAlso _
                     util.drAT("_2_1", CRow("gcode"), False) > 0 Then

                    OK = False
                End If
            End If

            If OK Then
                ' Only the listed columns are filled. The first fourteen are copied as they are,
                ' while nullable text and number columns go through NullToStr and NullToNum.
                row = grid_copy.NewRow
                row("sno") = CRow("sno")
                row("gno") = CRow("gno")
                row("uptable") = CRow("uptable")
                row("dno") = CRow("dno")
                row("plcode") = CRow("plcode")
                row("inputdate") = CRow("inputdate")
                row("kupmae") = CRow("kupmae")
                row("donga") = CRow("donga")
                row("serial") = CRow("serial")
                row("botong") = CRow("botong")
                row("printdate") = CRow("printdate")
                row("bfprice") = CRow("bfprice")
                row("aprice") = CRow("aprice")
                row("actualamt") = CRow("actualamt")
                row("dcrate") = util.NullToStr(CRow("dcrate"))
                row("dcvat") = util.NullToStr(CRow("dcvat"))
                row("dcamt") = util.NullToStr(CRow("dcamt"))
                row("writeno") = util.NullToStr(CRow("writeno"))
                row("sahu") = util.NullToStr(CRow("sahu"))
                row("bname") = util.NullToStr(CRow("bname"))
                row("bno") = util.NullToStr(CRow("bno"))
                row("eprice1") = util.NullToNum(CRow("eprice1"))
                row("gcode") = util.NullToStr(CRow("gcode"))
                row("gname") = util.NullToStr(CRow("gname"))
                row("prvcost") = util.NullToNum(CRow("prvcost"))
                row("kwan") = util.NullToStr(CRow("kwan"))
                row("bunryu") = util.NullToStr(CRow("bunryu"))
                row("kwanc") = util.NullToStr(CRow("kwanc"))
                row("eamt1") = util.NullToNum(CRow("eamt1"))
                row("jodsahu") = util.NullToNum(CRow("jodsahu"))
                row("inserttime") = util.NullToNum(CRow("inserttime"))

                grid_copy.Rows.Add(row)

            End If

            CRow = Nothing
        Next i

        Return True
    End Function
End Class
