Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports dbopen.basic
Imports Protection

Partial Public Class GURMAN
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Builds the ledger on sp from the rows of m거래자료 in one forward pass, keeping running totals in
    ''' form-level fields that must already hold their starting values. m잔액 is the balance written
    ''' on each row. m합계증가, m누계증가 and m소계증가 add up amounts on the side that raises m잔액, and m합계감소, m누계감소 and
    ''' m소계감소 add up the side that lowers it. m소계증가 and m소계감소 are cleared at each group break, while m누계증가
    ''' and m누계감소 run to the end. m총잔액 is a separate balance that also takes in rows after the period
    ''' end.
    ''' </summary>
    Private Sub F원장작성(ByVal sp As FarPoint.Win.Spread.SheetView)
        Dim j As Integer
        ' dCHA1 and dCHA2 hold the two amounts (m전표금액 and m전표부가세) of the line being written; for
        ' grouped rows they are sums over the group, and their total is what most posting branches
        ' use.
        Dim dCHA1 As Decimal
        Dim dCHA2 As Decimal
        Dim irow As Integer
        Dim iPHS As Integer
        Dim iPRM As Integer
        ' JAKUM1, JAKUM2, iPHS, iPRM and pCust hold the key of a group's first row (m거래일자, upy, m전표구분,
        ' m전표거래처, m전표대체처); a following row joins the group only if all five match.
        Dim JAKUM1 As String
        Dim JAKUM2 As Integer
        Dim pCust As Integer
        Dim iCNT As Integer
        ' J2 keeps the index of the last row already folded into a group, so the scan can step
        ' back to it when the next row does not belong.
        Dim J2 As Integer

        ' Nothing is written, and the sheet is not even cleared, unless StringTable.Check(9232)
        ' returns true.
        If StringTable.Check(9232) Then
            'SHEET
            sp.RowCount = 0
            ' With no rows at all, the sheet gets only the carryover line. uqw(1) plus uro gives
            ' the opening balance; a positive total is seeded into m이월증가 and m합계증가, otherwise its
            ' negation goes into m이월감소 and m합계감소. Example: uqw(1)=100 and uro=-300 give m잔액=-200, so
            ' m이월감소=m합계감소=200.
            If m거래자료.Rows.Count = 0 Then
                '이월이 있을때 이월잔액보관-------------------------------------
                sp.RowCount += 1
                irow = sp.RowCount - 1
                sp.Cells(irow, m출력폼.pos(StringTable.Read(1729784), True)).Text = uos
                sp.Cells(irow, m출력폼.pos(StringTable.Read(1729792), True)).Text = StringTable.Read(1729800)

                '전-전기잔액 : uqw(1)
                urh = uqw(1)            'urf=전기이월잔액= 위치잔액+할인잔액, m총잔액=총잔액

                If (urh + uro) > 0 Then
                    m잔액 = urh + uro
                    m이월증가 = m잔액
                    m합계증가 = m잔액
                Else
                    m잔액 = urh + uro
                    m이월감소 = m잔액 * -1
                    m합계감소 = m잔액 * -1
                End If
                ' m총잔액 starts from the same opening balance, so later postings, including those
                ' after the period, build on it.
                m총잔액 = m잔액
                sp.Cells(irow, m출력폼.pos(StringTable.Read(1729812), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1729820))
            End If

            ' j starts at 0 and normally advances by one at the bottom; the grouping loop can move
            ' it further, leaving it on the last row it consumed.
            Do While j <= m거래자료.Rows.Count - 1
                '전기이월없을때
                If sp.RowCount = 0 Then
                    If uqq = StringTable.Read(1729826) Then
                        ' uqu holds the util.drLEFT(…, 5) prefix of the starting key; a different
                        ' prefix on a later in-range m거래일자 triggers the subtotal rows.
                        uqu = util.drLEFT(uos, 5)

                        sp.RowCount += 1
                        irow = sp.RowCount - 1
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1729836), True)).Text = uos
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1729844), True)).Text = StringTable.Read(1729852)

                        urh = uqw(1)
                        If (urh + uro) > 0 Then
                            m잔액 = urh + uro
                            m이월증가 = m잔액
                            m합계증가 = m잔액

                        Else
                            m잔액 = urh + uro
                            m이월감소 = m잔액 * -1
                            m합계감소 = m잔액 * -1

                        End If
                        m총잔액 = m잔액
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1729864), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1729872))
                        uqq = StringTable.Read(1729878)
                    End If
                    ' uqt is reset here so the date cell of the next written row is compared
                    ' against this value rather than an older date.
                    uqt = StringTable.Read(1729888)

                End If
                '-------------------------------------------------------------------------
                F레코드읽기(j)
                ' Emits two subtotal rows when an in-range row starts a new prefix. The first
                ' shows m소계증가 and m소계감소 accumulated since the previous break; the second shows the
                ' running m누계증가, m누계감소 and m잔액. Only m소계증가 and m소계감소 are cleared, and the break is written
                ' before the new row's own amounts are posted.
                If uqu <> util.drLEFT(m거래일자, 5) And util.YEAR4(m거래일자) >= util.YEAR4(uos) And util.YEAR4(m거래일자) <= util.YEAR4(uot) Then
                    sp.RowCount += 1
                    irow = sp.RowCount - 1

                    sp.Cells(irow, 0, irow, sp.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Drawing.Color.Black, 1, False, True, False, False)
                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1729894), True)).Text = StringTable.Read(1729902)
                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1729914), True)).Text = util.TRG(m소계증가, config.xxPICGUM, StringTable.Read(1729922))
                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1729928), True)).Text = util.TRG(m소계감소, config.xxPICGUM, StringTable.Read(1729936))
                    sp.RowCount += 1
                    irow = sp.RowCount - 1

                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1729942), True)).Text = StringTable.Read(1729950)
                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1729962), True)).Text = util.TRG(m누계증가, config.xxPICGUM, StringTable.Read(1729970))
                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1729976), True)).Text = util.TRG(m누계감소, config.xxPICGUM, StringTable.Read(1729984))
                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1729990), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1729998))

                    uqu = util.drLEFT(m거래일자, 5)
                    m소계증가 = 0
                    m소계감소 = 0
                End If
                ' Rows past the end bound are never displayed, but their amounts still go into
                ' m총잔액, so m총잔액 ends as a balance reaching beyond the period while m잔액 stops at its
                ' end.
                If util.YEAR4(m거래일자) > util.YEAR4(uot) Then
                    ' Nothing is posted to m총잔액 when both m전표거래처 and m전표대체처 equal mCust; when only m전표거래처
                    ' matches, DAECHAF is used with m전표대체처, otherwise DAECHAF2. The same three-way
                    ' choice recurs in several branches.
                    If mCust = m전표거래처 And mCust = m전표대체처 Then 'mCust : 거래처코드 위치
                    Else
                        If mCust = m전표거래처 Then
                            m총잔액 += MainUt.DAECHAF(m전표구분, m전표대체처, m전표금액, m전표부가세)
                        Else
                            m총잔액 += MainUt.DAECHAF2(m전표구분, m전표금액, m전표부가세)
                        End If
                    End If
                End If
                ' Only rows whose year-bound value lies between those of uos and uot are posted
                ' and displayed.
                If util.YEAR4(m거래일자) >= util.YEAR4(uos) And util.YEAR4(m거래일자) <= util.YEAR4(uot) Then
                    ' m상대거래처코드 and m상대거래처명 are taken from whichever side of the row is not mCust; m상대거래처명 is
                    ' trimmed into the description text.
                    If mCust = m전표거래처 Then
                        m상대거래처코드 = m전표대체처
                        m상대거래처명 = m전표대체처명
                    Else
                        m상대거래처코드 = m전표거래처
                        m상대거래처명 = m전표거래처명
                    End If

                    If m전표구분 = 11 Or m전표구분 = 12 Then                   '11:출고 12:입고
                        ' The description gets a formatted m전표부가세 prefix only when m전표부가세 is positive,
                        ' then m상대거래처명 and ups joined by fixed strings.
                        m적요 = util.StrIF(m전표부가세 > 0, util.TRA(m전표부가세, StringTable.Read(1730004), StringTable.Read(1730030), -1, -1), "") + _
                        StringTable.Read(1730036) + util.TRIM(m상대거래처명) + _
                        StringTable.Read(1730042) + ups
                        If mCust = m전표거래처 And mCust = m전표대체처 Then 'mCust : 거래처코드 위치
                        Else
                            If mCust = m전표거래처 Then
                                m총잔액 += MainUt.DAECHAF(m전표구분, m전표대체처, m전표금액, m전표부가세)
                            Else
                                m총잔액 += MainUt.DAECHAF2(m전표구분, m전표금액, m전표부가세)
                            End If
                        End If
                        dCHA1 = m전표금액
                        dCHA2 = m전표부가세
                    ElseIf m전표구분 = 29 Or m전표구분 = 30 Then               '수입, 수입환원
                        m적요 = util.StrIF(m전표부가세 > 0, util.TRA(m전표부가세, StringTable.Read(1730048), StringTable.Read(1730074), -1, -1), "") + _
                        StringTable.Read(1730080) + util.TRIM(m상대거래처명) + _
                        StringTable.Read(1730086) + ups
                        ' Types 29 and 30 always post to m총잔액 through DAECHAF, whichever side mCust
                        ' is on.
                        m총잔액 += MainUt.DAECHAF(m전표구분, m전표대체처, m전표금액, m전표부가세)
                        dCHA1 = m전표금액
                        dCHA2 = m전표부가세
                    ElseIf m전표구분 = 5 Or m전표구분 = 6 Or m전표구분 = 9 Then
                        m적요 = ups
                        m총잔액 += MainUt.DAECHAF(m전표구분, m전표대체처, m전표금액, m전표부가세)
                        dCHA1 = m전표금액
                        dCHA2 = m전표부가세
                    ElseIf m전표구분 = 7 Or m전표구분 = 8 Then
                        m적요 = MainUt.BISTR(m전표수량, 5, 0, "") + StringTable.Read(1730092) + ups
                        m총잔액 += MainUt.DAECHAF(m전표구분, m전표대체처, m전표금액, m전표부가세)
                        dCHA1 = m전표금액
                        dCHA2 = m전표부가세
                    ElseIf m전표구분 = 28 Or m전표구분 = 31 Then               '외상매출,외상매출 반품
                        m적요 = StringTable.Read(1730098) + util.TRIM(m상대거래처명) + StringTable.Read(1730104) + ups
                        If mCust = m전표거래처 And mCust = m전표대체처 Then 'mCust : 거래처코드 위치
                        Else
                            If mCust = m전표거래처 Then
                                m총잔액 += MainUt.DAECHAF(m전표구분, m전표대체처, m전표금액, m전표부가세)
                            Else
                                m총잔액 += MainUt.DAECHAF2(m전표구분, m전표금액, m전표부가세)
                            End If
                        End If
                        dCHA1 = m전표금액
                        dCHA2 = m전표부가세
                    Else
                        ' Any other type is grouped: consecutive rows with equal m거래일자, upy, m전표구분,
                        ' m전표거래처 and m전표대체처 become one sheet row whose dCHA1 and dCHA2 are the sums of
                        ' their m전표금액 and m전표부가세, while each row still posts to m총잔액 separately.
                        JAKUM1 = m거래일자
                        JAKUM2 = upy
                        iPHS = m전표구분
                        iPRM = m전표거래처
                        pCust = m전표대체처

                        iCNT = 0
                        dCHA1 = 0
                        dCHA2 = 0
                        ' Example: rows 4 to 6 match and row 7 differs. Passes at j=4, 5 and 6
                        ' count iCNT to 3; reading row 7 fails the key test, j returns to J2=6,
                        ' and the outer loop's increment resumes at row 7.
                        Do While j <= m거래자료.Rows.Count - 1 And m거래일자 = JAKUM1 '{==========================================================
                            J2 = j
                            iCNT += 1
                            If iCNT = 1 Then
                                ' The description comes from the first row only: uou, then the
                                ' formatted uqc and m전표수량.
                                m적요 = util.TRIM(uou) + StringTable.Read(1730110) + util.TRA(uqc, config.xxPICPR, StringTable.Read(1730118), -1, -1).Trim() + StringTable.Read(1730124) + util.TRA(m전표수량, config.xxPICEA, StringTable.Read(1730130), -1, -1).Trim()
                            End If
                            If mCust = m전표거래처 And mCust = m전표대체처 Then 'mCust : 거래처코드 위치
                            Else
                                If mCust = m전표거래처 Then
                                    m총잔액 += MainUt.DAECHAF(m전표구분, m전표대체처, m전표금액, m전표부가세)
                                Else
                                    m총잔액 += MainUt.DAECHAF2(m전표구분, m전표금액, m전표부가세)
                                End If
                            End If
                            dCHA1 += m전표금액
                            dCHA2 += m전표부가세

                            j += 1

                            ' Ends the group at the end of the table, or when the next row's raw
                            ' column value is beyond uot's year bound, without reading that row.
                            If j > m거래자료.Rows.Count - 1 OrElse m거래자료.Rows(j)(StringTable.Read(1730136)) > util.YEAR4(uot) Then
                                j = J2
                                Exit Do
                            End If
                            ' Loads the candidate row; from here on the fields describe row j, not
                            ' the group's first row.
                            F레코드읽기(j)

                            If m거래일자 > util.YEAR4(uot) Then
                                j = J2
                                Exit Do
                            End If

                            If m거래일자 = JAKUM1 Then
                                If iPHS = m전표구분 AndAlso JAKUM2 = upy AndAlso iPRM = m전표거래처 AndAlso pCust = m전표대체처 Then
                                    ' no nothing
                                Else
                                    j = J2
                                    Exit Do
                                End If
                            Else
                                j = J2
                                Exit Do
                            End If
                        Loop
                        ' Reloads the group's last row, since the failed look-ahead left the
                        ' fields on the next row; the posting branches test m전표구분 and the sides of
                        ' this row.
                        F레코드읽기(j)

                        ' The suffix marks lines that merged more than one row.
                        If iCNT > 1 Then
                            m적요 = m적요 + StringTable.Read(1730150)
                        End If

                    End If
                    sp.RowCount += 1
                    irow = sp.RowCount - 1

                    ' Every in-range row gets a line, even when its type matches no posting
                    ' branch; such a line shows no amounts and leaves the balance unchanged.
                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1730156), True)).Text = MainUt.KSTR2(m전표구분, 0)
                    sp.Cells(irow, m출력폼.pos(StringTable.Read(1730164), True)).Text = m적요

                    ' The date is shown only when it differs from the last date displayed, so
                    ' further rows with the same m거래일자 leave it blank.
                    If uqt <> m거래일자 Then
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730172), True)).Text = m거래일자
                        uqt = m거래일자
                    End If

                    ' The branches are tried in order and the first match wins, so a type listed
                    ' in two conditions is handled by the earlier one. Here the amount goes to
                    ' both sides, leaving m잔액 unchanged.
                    If m전표구분 = 1 Or m전표구분 = 2 Or m전표구분 = 7 Or m전표구분 = 27 Or ((m전표구분 = 22 Or m전표구분 = 23) And mCust = m전표거래처) Then
                        m합계증가 = m합계증가 + (dCHA1 + dCHA2)
                        m합계감소 = m합계감소 + (dCHA1 + dCHA2)
                        m누계증가 = m누계증가 + (dCHA1 + dCHA2)
                        m누계감소 = m누계감소 + (dCHA1 + dCHA2)
                        m소계증가 = m소계증가 + (dCHA1 + dCHA2)
                        m소계감소 = m소계감소 + (dCHA1 + dCHA2)

                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730180), True)).Text = util.TRG(dCHA1 + dCHA2, config.xxPICGUM, StringTable.Read(1730188))
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730194), True)).Text = util.TRG(dCHA1 + dCHA2, config.xxPICGUM, StringTable.Read(1730202))
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730208), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730216))
                    ElseIf (m전표구분 = 11 Or m전표구분 = 12) And mCust = m전표거래처 And mCust = m전표대체처 Then
                        m합계증가 = m합계증가 + m전표금액
                        m누계증가 = m누계증가 + m전표금액
                        m소계증가 = m소계증가 + m전표금액
                        m합계감소 += m전표금액 + m전표부가세                              '할인이 있는 입고
                        m누계감소 += m전표금액 + m전표부가세
                        m소계감소 += m전표금액 + m전표부가세


                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730222), True)).Text = util.TRG(m전표금액, config.xxPICGUM, StringTable.Read(1730230))
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730236), True)).Text = util.TRG(m전표금액 + m전표부가세, config.xxPICGUM, StringTable.Read(1730244))
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730250), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730258))
                    ElseIf (m전표구분 = 12 Or m전표구분 = 28) And mCust = m전표거래처 Or m전표구분 = 11 And mCust <> m전표거래처 Or m전표구분 = 29 Then
                        m잔액 += m전표금액
                        m합계증가 += m전표금액
                        m누계증가 += m전표금액
                        m소계증가 += m전표금액
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730264), True)).Text = util.TRG(m전표금액, config.xxPICGUM, StringTable.Read(1730272))

                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730278), True)).Text = ""
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730286), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730294))
                    ElseIf m전표구분 = 3 Or m전표구분 = 6 Or (m전표구분 = 24 And config.cfgFWORK = 31) Or (m전표구분 = 22 And mCust <> m전표거래처) Or (m전표구분 = 31 And mCust <> m전표거래처) Then
                        m잔액 = m잔액 + (dCHA1 + dCHA2)
                        m합계증가 = m합계증가 + (dCHA1 + dCHA2)

                        m누계증가 = m누계증가 + (dCHA1 + dCHA2)
                        m소계증가 = m소계증가 + (dCHA1 + dCHA2)

                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730300), True)).Text = util.TRG(dCHA1 + dCHA2, config.xxPICGUM, StringTable.Read(1730308))
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730314), True)).Text = ""
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730322), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730330))
                    ElseIf m전표구분 = 9 Then
                        m잔액 = m잔액 + (dCHA1 + dCHA2)
                        If dCHA1 + dCHA2 > 0 Then
                            m합계증가 = m합계증가 + (dCHA1 + dCHA2)
                            m누계증가 = m누계증가 + (dCHA1 + dCHA2)
                            m소계증가 = m소계증가 + (dCHA1 + dCHA2)

                            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730336), True)).Text = util.TRG(dCHA1 + dCHA2, config.xxPICGUM, StringTable.Read(1730344))
                            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730350), True)).Text = ""
                            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730358), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730366))
                        Else
                            m합계감소 += ((dCHA1 + dCHA2) * -1)
                            m누계감소 += ((dCHA1 + dCHA2) * -1)
                            m소계감소 += ((dCHA1 + dCHA2) * -1)

                            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730372), True)).Text = ""
                            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730380), True)).Text = util.TRG((dCHA1 + dCHA2) * -1, config.xxPICGUM, StringTable.Read(1730388))
                            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730394), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730402))
                        End If
                    ElseIf (m전표구분 = 11 Or m전표구분 = 12) And (mCust = m전표거래처 And mCust = m전표대체처) Then
                        m합계증가 = m합계증가 + (dCHA1 + dCHA2)
                        m누계증가 = m누계증가 + (dCHA1 + dCHA2)
                        m소계증가 = m소계증가 + (dCHA1 + dCHA2)
                        m합계감소 = m합계감소 + (dCHA1 + dCHA2)
                        m누계감소 = m누계감소 + (dCHA1 + dCHA2)
                        m소계감소 = m소계감소 + (dCHA1 + dCHA2)

                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730408), True)).Text = util.TRG(dCHA1 + dCHA2, config.xxPICGUM, StringTable.Read(1730416))
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730422), True)).Text = util.TRG(dCHA1 + dCHA2, config.xxPICGUM, StringTable.Read(1730430))
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730436), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730444))
                    ElseIf m전표구분 = 4 _
                        Or m전표구분 = 5 _
                        Or (m전표구분 = 11 And mCust = m전표거래처) _
                        Or ((m전표구분 = 12 Or m전표구분 = 28) And mCust <> m전표거래처) _
                        Or m전표구분 = 8 _
                        Or m전표구분 = 30 _
                        Or (m전표구분 = 31 And mCust = m전표거래처) _
                        Or ((m전표구분 = 16 Or m전표구분 = 20) And config.svHAJO_JAN = 1 And mCust = m전표거래처) _
                        Or (m전표구분 = 23 And mCust <> m전표거래처) Then
                        ' In the condition above, types 16 and 20 count only when
                        ' config.svHAJO_JAN is 1 and mCust is m전표거래처. The summed amount lowers m잔액
                        ' and is added to the lowering side.
                        m잔액 = m잔액 - (dCHA1 + dCHA2)
                        m합계감소 = m합계감소 + (dCHA1 + dCHA2)
                        m누계감소 = m누계감소 + (dCHA1 + dCHA2)
                        m소계감소 = m소계감소 + (dCHA1 + dCHA2)

                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730450), True)).Text = ""
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730458), True)).Text = util.TRG(dCHA1 + dCHA2, config.xxPICGUM, StringTable.Read(1730466))
                        sp.Cells(irow, m출력폼.pos(StringTable.Read(1730472), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730480))
                    End If
                End If
                ' Moves past the row just handled; after a group, j was left on its last row, so
                ' this lands on the first unconsumed row.
                j += 1
            Loop

            ' 총 누계
            sp.RowCount += 1
            ' The closing rows use the subtotal layout. The first shows m소계증가 and m소계감소, which hold
            ' only the amounts posted since the last break; the second shows the period totals m누계증가
            ' and m누계감소 with the final m잔액.
            irow = sp.RowCount - 1
            sp.Cells(irow, 0, irow, sp.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Drawing.Color.Black, 1, False, True, False, False)
            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730486), True)).Text = StringTable.Read(1730494)
            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730506), True)).Text = util.TRG(m소계증가, config.xxPICGUM, StringTable.Read(1730514))
            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730520), True)).Text = util.TRG(m소계감소, config.xxPICGUM, StringTable.Read(1730528))
            sp.RowCount += 1
            irow = sp.RowCount - 1
            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730534), True)).Text = StringTable.Read(1730542)
            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730554), True)).Text = util.TRG(m누계증가, config.xxPICGUM, StringTable.Read(1730562))
            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730568), True)).Text = util.TRG(m누계감소, config.xxPICGUM, StringTable.Read(1730576))
            sp.Cells(irow, m출력폼.pos(StringTable.Read(1730582), True)).Text = util.TRG(m잔액, config.xxPICGUM, StringTable.Read(1730590))

            ' The footer line is added only if at least one option is ticked; its pieces are
            ' concatenated in a fixed order into a single cell.
            If ck현재잔액표시.Checked Or ck계좌번호.Checked Or ck거래광고문.Checked Or ck거래처비고2.Checked Then
                sp.RowCount += 1
                irow = sp.RowCount - 1

                sp.Cells(irow, 0, irow, sp.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Drawing.Color.Black, 1, False, True, False, False)

                Dim s As String = ""
                If ck현재잔액표시.Checked Then
                    ' m총잔액, not m잔액, is shown here, so the figure includes amounts posted after the
                    ' period end.
                    s = s + util.ASPACE(StringTable.Read(1730596), 20) & util.TRG(m총잔액, config.xxPICGUM, StringTable.Read(1730610)) & StringTable.Read(1730616)
                End If
                If ck계좌번호.Checked Then
                    s = s + VatUtil.sv공급자대체(StringTable.Read(1730630), "", "", False, 0) & StringTable.Read(1730652)
                End If
                If ck거래광고문.Checked Then
                    s = s + VatUtil.sv공급자대체(StringTable.Read(1730666), "", "", False, 0) & StringTable.Read(1730690)
                End If
                If ck거래처비고2.Checked Then
                    ' mCust selects which partner's remark is read.
                    s = s & DBUtil.GuraeRead(StringTable.Read(1730704), mCust, False, False)
                End If
                sp.Cells(irow, m출력폼.pos(StringTable.Read(1730718), True)).Text = s
                ' ColumnSpan is set to the sheet's full column count so the footer cell spans the
                ' row from its column onward.
                sp.Cells(irow, m출력폼.pos(StringTable.Read(1730726), True)).ColumnSpan = sp.Columns.Count
            End If
            '총계 끝
        End If

    End Sub
End Class
