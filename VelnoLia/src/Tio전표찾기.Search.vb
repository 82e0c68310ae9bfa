Imports FarPoint.Win.Spread

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole search in sequence: it syncs e-invoices, reads header rows (DTNS), note rows
    ''' (DTH) and detail rows (mTable), folds the detail rows into one grid row per voucher through
    ''' m전표목록, then fills fps, decorates each row, sorts, and reselects the voucher held in mDate
    ''' and mJunNo.
    ''' </summary>
    Private Sub P전표조회()
        ' K is the next free column of m전표목록, so it equals the number of voucher groups built so
        ' far; locals start at zero on every call.
        Dim i, J, K, A, P, R, S As Integer
        Dim D, 전표코드 As String
        Dim DTH As DataTable
        ' These Decimal totals start at zero and only grow inside the detail loop; the sales and
        ' purchase pairs feed the window-title summary.
        Dim 수금, 지급, 입고, 출고, 매입금액, 매입부가세, 매출금액, 매출부가세, 입고누계, 출고누계, AMT As Decimal
        Dim 금액1, 금액2, 금액3 As Decimal
        Dim sql_unionall As String
        Dim sql As String = ""
        ' Holds three sort keys that are applied together in one SortRows call after the grid is
        ' filled.
        Dim AR() As FarPoint.Win.Spread.SortInfo

        Dim 계산서동기화DT, 계산서동기화연월 As String

        ' Every exit path below sets the cursor back to Arrow before leaving.
        Cursor = Cursors.WaitCursor

        Dim ids As New ArrayList
        ' The one-item id list comes from VatUtil.sv공급자대체, and the sync runs before any query,
        ' over the same dt1 to dt2 range as the searches.
        ids.Add(VatUtil.sv공급자대체("2044", "", "", False, 0))
        VatUtil.P전자계산서SYNC(ParamConn, util.DTOC(dt1.Value, False, 0), util.DTOC(dt2.Value, False, 0), ids, False)

        Dim DTNS As New DataTable
        Dim 공급자대체 As String = ""

        ' The customer filter applies only when the checkbox is set and the search text is not
        ' blank; if g코드구분 is still 0, the text is first resolved into a code.
        If ck개별거래처.Checked And tb검색.Text.Trim.Length > 0 Then
            If g코드구분 = 0 Then
                tm엔터지연.Start()
                tm엔터지연.Stop()
                bt선택.Enabled = False
                Dim tx5() As String
                ' Sort index 3 resolves the text with MAINUT3.S_EDIT and other indexes use G_EDIT;
                ' element 0 of the result is the code and element 1 is the display text.
                If cb정렬.SelectedIndex = 3 Then
                    tx5 = MAINUT3.S_EDIT(0, tb검색.Text, False, g코드자동입력)
                Else
                    tx5 = MAINUT3.G_EDIT(0, tb검색.Text, False, g코드자동입력, False, False)
                End If

                tm엔터지연.Start()
                ' CInt on element 0 throws if it is not numeric; a result of 0 sends control to
                ' the early exit below.
                g코드자동입력 = True : tb검색.Text = tx5(1) : g코드구분 = CInt(tx5(0))
            End If
            ' With a code, the header query is limited by SAUPJA, except in sort mode 3, where it
            ' stays unfiltered.
            If g코드구분 > 0 Then
                If cb정렬.SelectedIndex = 3 Then
                    공급자대체 = ""
                Else
                    공급자대체 = "AND A.SAUPJA=" & g코드구분
                End If
            Else
                ' No code was resolved, so the method returns to the search box without querying,
                ' and the grid keeps its previous rows.
                Cursor = Cursors.Arrow
                tb검색.Focus() : Exit Sub
            End If
        End If
        ' DTNS keeps every header row in range whose SHOW_YN is not 'N' (NVL turns a null into
        ' 'Y'), newest first; it is later searched per grid row with RowFilter instead of being
        ' queried again.
        sql = "SELECT A.DDAT,A.MISMATCH_GBN FROM GTIT_JUNP A WHERE A.JUNDY>=" & util.DTOC4(dt1.Value, False) & " AND A.JUNDY<=" & util.DTOC4(dt2.Value, False) & " " & 공급자대체 & " " &
              "AND NVL(A.SHOW_YN,'Y')<>'N' ORDER BY A.DDAT DESC,A.BALNO DESC"
        mAdapter = New OleDb.OleDbDataAdapter(sql, ParamConn)
        mAdapter.Fill(DTNS)

        DTH = New DataTable
        Dim AUPSO As String = ""

        ' Only sort mode 3 narrows the note query by customer; modes 4, 5 and the rest leave AUPSO
        ' empty, so DTH covers all customers in the range.
        If g코드구분 > 0 Then
            Select Case cb정렬.SelectedIndex
                Case 3
                    AUPSO = "AND A.SAUPJA=" & g코드구분
                Case 4
                Case 5
                Case Else
            End Select
        End If

        sql = "SELECT A.ISJAN,A.AMT,A.AMTV,A.AMT2,A.AMTV2,A.BUHO FROM GTIT_JAND A WHERE A.JUNDY>=" & util.DTOC4(dt1.Value, False) & " AND A.JUNDY<=" & util.DTOC4(dt2.Value, False) & " " & AUPSO
        mAdapter = New OleDb.OleDbDataAdapter(sql, ParamConn)
        mAdapter.Fill(DTH)



        mCommand = ParamConn.CreateCommand

        ' D collects the detail conditions; each block adds " AND " only when D already has text,
        ' so any mix of blocks joins correctly, and the conditions are joined to the query once at the end.
        D = ""
        If psql계정조건 <> "" Then
            If D <> "" Then D += " AND "
            D += "A.J1>=" & psql계정조건
        End If


        If ctmAS상담표시기능 AndAlso ctmAS상담표시.Checked = False Then
            If D <> "" Then D += " AND "
            D += "A.BUNCODE<" & CByte(32)
        End If
        If is전체입력에서호출 = False AndAlso (ctm경비전표표시.Checked = False Or config.ChkPass("2", 3, "") = False) Then
            If D <> "" Then D += " AND "
            D += "A.MEMO_YN<>" & CByte(7) & " AND A.MEMO_YN<>" & CByte(8)
        End If

        If ctm선택사원만표시.Checked = True AndAlso mSa > 0 Then
            If D <> "" Then D += " AND "
            D += "A.SAWBUN=" & mSa
        End If

        ' Mode 3 needs SAWBUN above 0, and mode 5 turns a null SAWBUN into 0 so those rows drop
        ' out; other modes match the code on either SAUPJA or SST, e.g. code 12 gives
        ' "(A.SAUPJA=12 OR A.SST=12)".
        If g코드구분 > 0 Then
            If D <> "" Then D += " AND "
            Select Case cb정렬.SelectedIndex
                Case 3
                    D += "A.SAUPJA=" & g코드구분 & " AND A.SAWBUN>0"
                Case 5
                    D += "A.SAUPJA=" & g코드구분 & " AND NVL(A.SAWBUN,0)>0"
                Case Else
                    D += "(A.SAUPJA=" & g코드구분 & " OR A.SST=" & g코드구분 & ")"
            End Select
        End If

        ' An empty D adds no condition at all, so the join condition and the date range are the only
        ' limits.
        If D.Trim.Length > 0 Then D = " AND " & D

        계산서동기화DT = " FROM GTIT_JUNP A," _
              & "(SELECT BALNO,JUNDY,DJUN,DDAT,SST,JUNTY,SAUPJA,TOT_DAEBO_CODE,TOT_DAEBI_CODE," _
              & "TOT_DAEBO_NAME,TOT_DAEBI_NAME,O_JAN,D_JAN,O_AMT,D_AMT,O_AMTV,D_AMTV," _
              & "DDAT JDAT,SPAN,MEMO,BUNCODE,DOGU,SAWBUN FROM GTIT_JUND) B "

        계산서동기화연월 = util.UNION_ALL_전표(dt1.Value.Year, dt2.Value.Year, " B.JDAT", 1)
        ' CTE B comes from util.UNION_ALL_전표 for the years of dt1 and dt2; the outer query narrows
        ' B to the date range, joins on BALNO, applies D, and orders by DDAT, then SAWBUN, newest
        ' first.
        sql_unionall = "WITH A AS " _
             & "(" & 계산서동기화DT _
             & ")," _
              & "B AS " _
              & "(" _
              & 계산서동기화연월 _
              & ")" _
              & "SELECT A.*,B.SAWBUN JMSAWBUN,B.SDATE FROM A,(SELECT * FROM B WHERE B.JUNDY>=" & util.DTOC(dt1.Value, False, 0) & " AND B.JUNDY<=" & util.DTOC(dt2.Value, False, 0) & ") B WHERE A.BALNO=B.BALNO" & D & " ORDER BY A.DDAT DESC,A.SAWBUN DESC"

        mAdapter = New OleDb.OleDbDataAdapter(sql_unionall, ParamConn)
        mTable = New DataTable
        mAdapter.Fill(mTable)

        ' The view has no sort or filter, so index i matches the query's row order; m전표목록 stores
        ' these indexes.
        mView = New DataView(mTable)

        ' An empty array gives GetUpperBound(1) = -1, so the first detail row finds no group and
        ' creates one.
        ReDim m전표목록(-1, -1)
        D = ""
        공급자대체 = ""
        ' Seeds m계정종류 from the first row with the same mapping used for new groups: KIND 99 gives
        ' 15, KIND 98 gives 20 when JEONAMT is positive or 16 otherwise, and any other KIND gives
        ' DJUN.
        If mView.Count > 0 Then
            P = CInt(mView(0)("KIND"))
            Select Case P
                Case 99
                    m계정종류 = 15
                Case 98
                    If mView(0)("JEONAMT") > 0 Then
                        m계정종류 = 20
                    Else
                        m계정종류 = 16
                    End If
                Case Else
                    m계정종류 = CInt(mView(0)("DJUN"))
            End Select
        End If

        For i = 0 To mView.Count - 1
            P = CInt(mView(i)("KIND"))
            금액1 = mView(i)("D_AMT")
            금액2 = mView(i)("O_AMT")
            금액3 = mView(i)("O_INMAK_TOTAL")
            ' KIND 1, 3, 19 and 22 add to the sales pair, KIND 2, 4 and 23 to the purchase pair,
            ' and KIND 7 and 8 to the running in/out pair.
            Select Case P
                Case 1, 3, 19, 22
                    매출금액 += ILUTIL.BUHO(D, 금액2)
                    매출부가세 += ILUTIL.BUHO(D, 금액3)
                    ' A negative D_AMT also adds the negated amounts to 입고 and 출고; the title adds
                    ' this pair to the sales total and shows it on its own before the slash.
                    If 금액1 < 0 Then
                        입고 += ILUTIL.BUHO(D, 금액2) * -1
                        출고 += ILUTIL.BUHO(D, 금액3) * -1
                    End If

                Case 2, 4, 23
                    매입금액 += ILUTIL.BUHO(D, 금액2)
                    매입부가세 += ILUTIL.BUHO(D, 금액3)
                    If 금액1 < 0 Then
                        수금 += ILUTIL.BUHO(D, 금액2) * -1
                        지급 += ILUTIL.BUHO(D, 금액3) * -1
                    End If
                Case 7, 8
                    입고누계 += ILUTIL.BUHO(D, 금액2)
                    출고누계 += ILUTIL.BUHO(D, 금액3)
            End Select

            ' The group key joins GC and D_AMT as text, e.g. "A1" and 500 give "A1500"; a linear
            ' search over existing columns finds a match and takes that group's kind.
            S = -1
            For J = 0 To m전표목록.GetUpperBound(1)
                전표코드 = mView(i)("GC") & mView(i)("D_AMT")
                If m전표목록(0, J) = 전표코드 Then
                    S = J : m계정종류 = CInt(m전표목록(1, S)) : Exit For
                End If
            Next
            If S = -1 Then
                ' ReDim Preserve can grow only the last dimension, so each voucher is a column
                ' with 11 fixed slots: 0 key, 1 kind, 2 first view index, 6 memo text, 8 and 9
                ' sums, 10 row count.
                ReDim Preserve m전표목록(10, K) : S = K
                전표코드 = mView(i)("GC") & mView(i)("D_AMT")
                m전표목록(0, S) = 전표코드
                Select Case P
                    Case 99
                        m전표목록(1, S) = config.xKIND.본조
                    Case 98
                        If mView(i)("JEONAMT") > 0 Then
                            m전표목록(1, S) = config.xKIND.협이
                        Else
                            m전표목록(1, S) = config.xKIND.협조
                        End If
                    Case Else
                        m전표목록(1, S) = mView(i)("KIND")
                End Select
                m계정종류 = CInt(m전표목록(1, S))
                ' Slot 2 keeps the first detail row's index; every descriptive grid cell is later
                ' read from that row only.
                m전표목록(2, S) = i
                m전표목록(6, S) = mView(i)("MEMO")

                m전표목록(8, S) = 0
                m전표목록(9, S) = 0
                m전표목록(10, S) = 0
                K += 1
            End If

            ' Rows whose KIND equals the group's kind add D_AMT and D_AMTV to slots 8 and 9; other
            ' rows append to the memo text instead, with the KSTR2 text of JMSAWBUN wrapped in
            ' Chr(7) and Chr(8), then SST_NAME, the formatted D_JAN and SDATE.
            If mView(i)("KIND") = m계정종류 Then
                m전표목록(8, S) += mView(i)("D_AMT")
                m전표목록(9, S) += mView(i)("D_AMTV")
            Else
                공급자대체 = util.NullToStr(mView(i)("SST_NAME")) : m전표목록(6, S) = util.TRIM(CStr(m전표목록(6, S))) & (Chr(7) & MainUt.KSTR2(CInt(mView(i)("JMSAWBUN")), 0) & Chr(8)) & 공급자대체 & util.TRA(CDec(mView(i)("D_JAN")), config.xxPICGUM).Trim & mView(i)("SDATE")
            End If
            ' Every merged row counts, so a group of 3 rows later shows "담당/2건" in the 담당 column.
            m전표목록(10, S) += 1

        Next
        계산서동기화DT = util.SPACE(5) & "매출계:" & util.TRG(MainUt.PANVAT(매출금액, 매출부가세) + MainUt.PANVAT(입고, 출고), config.xxPICGUM).Trim _
            & "(" & util.TRG(MainUt.PANVAT(입고, 출고), config.xxPICGUM).Trim & "/" & util.TRG(MainUt.PANVAT(매출금액, 매출부가세), config.xxPICGUM).Trim
        계산서동기화DT += " 매입계:" & util.TRG(MainUt.PANVAT(매입금액, 매입부가세) + MainUt.PANVAT(수금, 지급), config.xxPICGUM).Trim _
            & "(" & util.TRG(MainUt.PANVAT(수금, 지급), config.xxPICGUM).Trim & "/" & util.TRG(MainUt.PANVAT(매입금액, 매입부가세), config.xxPICGUM).Trim

        ' The grid is rebuilt from zero rows, so row i always corresponds to column J of m전표목록.
        fps.RowCount = 0

        For J = 0 To m전표목록.GetUpperBound(1)
            fps.RowCount += 1 : i = fps.RowCount - 1

            fps.Cells(i, mCol.pos("계정과목", True, True)).Text = MainUt.KSTR2(CInt(m전표목록(1, J)), 0)
            ' With color display on, element 0 of MainUt.xKindColor is the back color and element
            ' 1 the fore color; otherwise the cell is set to black on white.
            If ctm계정색상표시.Checked Then
                fps.Cells(i, mCol.pos("계정과목", True, True)).BackColor = MainUt.xKindColor(CInt(m전표목록(1, J)))(0)
                fps.Cells(i, mCol.pos("계정과목", True, True)).ForeColor = MainUt.xKindColor(CInt(m전표목록(1, J)))(1)
            Else
                fps.Cells(i, mCol.pos("계정과목", True, True)).BackColor = Color.White
                fps.Cells(i, mCol.pos("계정과목", True, True)).ForeColor = Color.Black
            End If

            K = m전표목록(2, J)

            ' A holds DJUN and controls the 적요 text and the source of 담당 below; AMT is used only
            ' for kinds 7 and 8.
            A = Convert.ToInt32(util.NullToNum(mView(K)("DJUN"))) : AMT = util.NullToNum(mView(K)("D_AMT"))
            fps.Cells(i, mCol.pos("분개종류", True, True)).Text = A
            fps.Cells(i, mCol.pos("전표일자", True, True)).Text = util.YEAR4(mView(K)("DDAT"))
            fps.Cells(i, mCol.pos("전표번호", True, True)).Value = mView(K)("JUNNO")

            ' A split voucher (SPAN above 0) with blank ISAP shows "총건/N분할", except when A is 10,
            ' 15 or 7; otherwise ISAP is shown as is.
            If util.NullToNum(mView(K)("SPAN")) > 0 And util.NullToStr(mView(K)("ISAP")) = "" And A <> 10 And A <> 15 And A <> 7 Then
                fps.Cells(i, mCol.pos("적요", True, True)).Text = "총건/" & util.NullToNum(mView(K)("SPAN")) & "분할"
            Else
                fps.Cells(i, mCol.pos("적요", True, True)).Text = util.NullToStr(mView(K)("ISAP"))
            End If
            fps.Cells(i, mCol.pos("거래처코드", True, True)).Text = util.NullToStr(mView(K)("SST"))
            fps.Cells(i, mCol.pos("사업자번호", True, True)).Text = util.NullToStr(mView(K)("SDENO"))

            ' For A of 8 or 7, 담당 comes from MainUt.BISTR of D_AMT rather than from SAWBUN.
            If A = 8 Or A = 7 Then
                D = MainUt.BISTR(Convert.ToInt32(AMT), 5, 0, "").Trim
            Else
                D = util.NullToStr(mView(K)("SAWBUN")).Trim
            End If
            If m전표목록(10, J) > 1 Then
                fps.Cells(i, mCol.pos("담당", True, True)).Text = D & "/" & util.PSTR(CDec(m전표목록(10, J) - 1)) & "건"
            Else
                fps.Cells(i, mCol.pos("담당", True, True)).Text = D
            End If
            fps.Cells(i, mCol.pos("순번", True, True)).Text = util.NullToStr(mView(K)("JUNSD"))
            fps.Cells(i, mCol.pos("주문번호", True, True)).Text = m전표목록(6, J)

            fps.Cells(i, mCol.pos(config.SaName(), True, True)).Text = util.NullToStr(mView(K)("DNAME"))
            fps.Cells(i, mCol.pos("대표자", True, True)).Text = util.NullToStr(mView(K)("DAEPYO"))
            fps.Cells(i, mCol.pos("업태", True, True)).Text = util.NullToStr(mView(K)("UPTE"))
            fps.Cells(i, mCol.pos("제품명", True, True)).Text = util.NullToStr(mView(K)("ITEM"))
            fps.Cells(i, mCol.pos("규격", True, True)).Text = util.NullToStr(mView(K)("SIZES"))
            fps.Cells(i, mCol.pos("단위", True, True)).Text = util.NullToStr(mView(K)("DANWI"))

            ' 단가 shows the slot 8 sum, 수량 the slot 9 sum and 공급가액 both together, e.g. 10000 and
            ' 1000 give 11000.
            fps.Cells(i, mCol.pos("단가", True, True)).Text = util.TRG(CDec(m전표목록(8, J)), 0, 4)
            fps.Cells(i, mCol.pos("수량", True, True)).Text = util.TRG(CDec(m전표목록(9, J)), 2, 4)
            fps.Cells(i, mCol.pos("공급가액", True, True)).Text = util.TRG(CDec(m전표목록(8, J) + m전표목록(9, J)), 0, 4)
            fps.Cells(i, mCol.pos("부가세", True, True)).Text = util.NullToStr(mView(K)("BUGA_SAP"))
            fps.Cells(i, mCol.pos("비고", True, True)).Text = util.NullToStr(mView(K)("BIGO"))
            fps.Cells(i, mCol.pos("부서", True, True)).Text = util.NullToStr(mView(K)("BUSE"))
            fps.Cells(i, mCol.pos("팀", True, True)).Text = util.NullToStr(mView(K)("TEAM"))
            fps.Cells(i, mCol.pos("직급", True, True)).Text = util.NullToStr(mView(K)("JIGUP"))
            fps.Cells(i, mCol.pos("호수", True, True)).Text = util.NullToStr(mView(K)("BUNCODE"))
            fps.Cells(i, mCol.pos("지점", True, True)).Text = util.NullToStr(mView(K)("SAWON"))
            fps.Cells(i, mCol.pos("사용자", True, True)).Text = util.NullToStr(mView(K)("INAME"))

            fps.Cells(i, mCol.pos("대변계정", True, True)).Text = util.NullToNum(mView(K)("DCD_NO"))
            fps.Cells(i, mCol.pos("차변계정", True, True)).Text = util.NullToNum(mView(K)("JCD_NO"))
            fps.Cells(i, mCol.pos("대변금액", True, True)).Text = util.NullToNum(mView(K)("O_AMT"))
            fps.Cells(i, mCol.pos("차변금액", True, True)).Text = util.NullToNum(mView(K)("D_AMT"))
        Next

        ' Second pass: the keys are read back from the cell text just written, so it depends on
        ' those cells holding numeric text.
        For i = 0 To fps.RowCount - 1
            A = CInt(fps.Cells(i, mCol.pos("분개종류", True, True)).Text)
            ' A becomes the voucher kind from ILUTIL.F계정2전표종류, and S is the 차변금액 cell for kind 22
            ' or the 대변금액 cell for any other kind; S is used as KIND in the header filter and as
            ' JUNSD in the note filter.
            A = ILUTIL.F계정2전표종류(A)
            sql = fps.Cells(i, mCol.pos("전표일자", True, True)).Text
            P = CInt(fps.Cells(i, mCol.pos("전표번호", True, True)).Text)
            R = CInt(fps.Cells(i, mCol.pos("거래처코드", True, True)).Text)
            If A = 22 Then
                S = CInt(fps.Cells(i, mCol.pos("차변금액", True, True)).Text)
            Else
                S = CInt(fps.Cells(i, mCol.pos("대변금액", True, True)).Text)
            End If

            ' The variable sql is reused here to hold the date text.
            DTNS.DefaultView.RowFilter = "SQL='" & sql & "' AND PCYN>0 AND JUNNO=" & P & " AND KIND=" & S
            ' When a header matches, an empty STATE marks the row "[미승인]" and "ERR"; otherwise the
            ' approval number is shown and VatUtil.P전자계산서상태 gives the status text.
            If DTNS.DefaultView.Count > 0 Then
                fps.Cells(i, mCol.pos("전자계산서상태", True, True)).Text = "□"
                m승인번호 = util.NullToStr(DTNS.DefaultView(0)("STATE"))
                If m승인번호 = "" Then
                    fps.Cells(i, mCol.pos("전자계산서승인번호", True, True)).Text = "[미승인]"
                    fps.Cells(i, mCol.pos("전자계산서상태", True, True)).Text = "ERR"
                Else
                    fps.Cells(i, mCol.pos("전자계산서승인번호", True, True)).Text = m승인번호
                    fps.Cells(i, mCol.pos("전자계산서상태", True, True)).Text = VatUtil.P전자계산서상태(m승인번호, False)
                End If
            End If

            ' The first attempt includes JUNSD; if nothing matches, or A is 8, the filter is
            ' retried without JUNSD, and the first matching row is used.
            DTH.DefaultView.RowFilter = "SQL='" & sql & "' AND JUNNO=" & P & " AND KIND=" & A & " AND JUNSD=" & S
            If DTH.DefaultView.Count = 0 Or A = 8 Then
                DTH.DefaultView.RowFilter = "SQL='" & sql & "' AND JUNNO=" & P & " AND KIND=" & A
            End If

            ' GTIT_BIGO decodes the BIGO text; a decoded flag equal to "수정" marks the cell, and
            ' for the two check columns it also turns the whole row red.
            Dim JUNBIGO As New GTIT_BIGO
            If DTH.DefaultView.Count > 0 Then
                With DTH.DefaultView(0)
                    D = util.NullToStr(.Item("BIGO"))
                    JUNBIGO.Decoding(D)
                    If JUNBIGO.거래표인쇄여부 = "수정" Then
                        fps.Cells(i, mCol.pos("거래표인쇄", True, True)).Text = "[원]"
                    End If
                    If JUNBIGO.거래사실확인 = "수정" Then
                        fps.Cells(i, mCol.pos("거래사실확인", True, True)).Value = True : fps.Rows(i).ForeColor = Color.Red
                    End If
                    If JUNBIGO.원격전표전송 = "수정" Then
                        fps.Cells(i, mCol.pos("원격전표전송", True, True)).Value = True : fps.Rows(i).ForeColor = Color.Red
                    End If

                    fps.Cells(i, mCol.pos("이메일", True, True)).Text = util.NullToStr(.Item("EMAIL")) '이메일
                    fps.Cells(i, mCol.pos("휴대폰", True, True)).Text = util.NullToStr(.Item("HP"))
                    fps.Cells(i, mCol.pos("아이디", True, True)).Text = JUNBIGO.아이디
                    fps.Cells(i, mCol.pos("단위1", True, True)).Text = util.NullToStr(.Item("DAN1"))
                    fps.Cells(i, mCol.pos("단위2", True, True)).Text = util.NullToStr(.Item("DAN2"))
                    fps.Cells(i, mCol.pos("주소", True, True)).Text = util.NullToStr(.Item("JSADD"))

                    ' ORDSTATE values 1 to 6 select config.a주문상태(J - 1), shown from its third
                    ' character on; for kinds 13, 2 and 4, util.STRT also removes "(송장" from the
                    ' email text.
                    J = CInt(util.drVAL(util.NullToStr(.Item("ORDSTATE")), True))
                    If J >= 1 And J <= 6 Then
                        fps.Cells(i, mCol.pos("전자계산서상태x", True, True)).Text = util.SUBS(config.a주문상태(J - 1), 3, 10000000)
                        If A = 13 Or A = 2 Or A = 4 Then
                            fps.Cells(i, mCol.pos("이메일", True, True)).Text = util.STRT(fps.Cells(i, mCol.pos("이메일", True, True)).Text, "(송장", "")
                        End If
                    End If
                End With
            End If
        Next
        ' The title shows the year of mDate, the grid row count, and the sales and purchase
        ' summary built after the detail loop.
        Text = util.YEAR4(mDate) & "년 전표 " & fps.RowCount & "건" & 계산서동기화DT
        Cursor = Cursors.Arrow

        ' With no rows, mJunNo is set to -1 so no later search can reselect a stale voucher.
        If fps.RowCount = 0 Then
            mJunNo = -1 : Focus() : Exit Sub
        End If

        Focus()


        ' Selects the last row first; it stays selected unless the match loop below finds the
        ' current voucher.
        fps.SetActiveCell(fps.RowCount - 1, 1) : fps.AddSelection(fps.RowCount - 1, 0, 1, 1)
        Fp.ShowRow(0, fps.RowCount - 1, FarPoint.Win.Spread.VerticalPosition.Center)


        ReDim AR(2)

        ' If util.drAT finds the combo text in "연월,", the JOINYM column is the first key;
        ' otherwise the column named by the combo text is. Ties fall back to approval number, then
        ' voucher number, all ascending.
        If util.drAT("연월,", cb정렬.Text, False) > 0 Then
            AR(0) = New FarPoint.Win.Spread.SortInfo(mCol.pos("JOINYM", True, True), True, System.Collections.Comparer.Default)
        Else
            AR(0) = New FarPoint.Win.Spread.SortInfo(mCol.pos(cb정렬.Text, True, True), True, System.Collections.Comparer.Default)
        End If
        AR(1) = New FarPoint.Win.Spread.SortInfo(mCol.pos("전자계산서승인번호", True, True), True, System.Collections.Comparer.Default)
        AR(2) = New FarPoint.Win.Spread.SortInfo(mCol.pos("전표번호", True, True), True, System.Collections.Comparer.Default)

        fps.SortRows(0, fps.RowCount, AR)


        For i = 0 To fps.RowCount - 1

            ' After sorting, the date text from its third character on and the voucher number are
            ' compared with mDate and mJunNo; the first match becomes active and is centered.
            sql = util.SUBS(fps.Cells(i, mCol.pos("전표일자", True, True)).Text, 3, 10000000)
            P = CInt(fps.Cells(i, mCol.pos("전표번호", True, True)).Text)

            If sql = mDate And P = mJunNo Then
                fps.SetActiveCell(i, 0) : fps.AddSelection(i, 0, 1, 1)
                Fp.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center) : Exit For
            End If
        Next

    End Sub

End Class
