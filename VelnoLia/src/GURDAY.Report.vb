' Builds a summary report into the result output form's spread for either sales (출고) or purchases
' (입고), depending on rd매출. When ck매출매입비교 is ticked, it hands off to F매출비교 or F매입비교 instead.
' Otherwise it runs in three passes. First it reads a saved column layout into mSUB and spFIELD
' and fills one spread row per master row that PART_FOUND accepts. Next it adds the abook ledger
' rows of every year in the period onto the matching rows, then drops rows with no movement. Last,
' it computes derived figures per row from the summed cells and shows totals through P합계표시.
Partial Public Class GURDAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method takes no arguments. It reads its filters from this form's controls and the period
    ''' fields, and writes all output through m결과출력폼. Each early exit calls 버튼상태(False), and 실행중 is
    ''' set to True only when the method runs to the end.
    ''' </summary>
    Private Sub 중복제거()
        ' Comparison mode skips the whole report build below, so none of the layout or spread
        ' setup happens in that case.
        If ck매출매입비교.Checked = True Then
            If rd매출.Checked = True Then
                Call F매출비교()
            Else
                Call F매입비교()
            End If
            Exit Sub
        End If

        ' m양식배열 is the layout template. Entry (0, 0) holds the default layout line, and each later
        ' row describes one selectable column by its title (1), spec (2), format (4) and total
        ' flag (5).
        m양식배열 = F007_거래처판매현황()

        Dim iCOL, iROW As Integer
        Dim mOUTROW, mFIELD, mFRM As Integer
        Dim mROW, mCOL, mBUYER, mLOC As Integer
        Dim mSUB(,) As Object
        Dim mLINE, mWORK, mCOLs As String
        Dim mSetI As String
        Dim mDATA As Object

        ' mSUB has one row per template entry plus row 0, which stays unused because fields are
        ' numbered from 1. Column 3 is never filled here.
        ReDim mSUB(m양식배열.GetUpperBound(0), 5)
        ' WORK picks the saved-settings key, the default width and the default font, so the two
        ' report kinds keep separate layouts.
        If WORK = "담당자" Then
            m결과출력폼.Text = TRIM(cfgRead("거래처판매", "", ""))
            ' If no saved title exists, the title is derived from this form's own caption with
            ' STRT.
            If m결과출력폼.Text = "" Then m결과출력폼.Text = STRT(Me.Text, "별", "")
            m출력설정키 = "완료되지않은_장부_책번호없는장부_거래처판매"
            m출력폭 = "4"
            m출력글꼴 = ASPACE("5/12포인트(기본)", 20) & ",굴림,5/32포인트(기본)"
        Else
            m결과출력폼.Text = TRIM(cfgRead("물건별판매", "", ""))
            If m결과출력폼.Text = "" Then m결과출력폼.Text = STRT(Me.Text, "별", "")
            m출력설정키 = "완료되지않은_장부_책번호없는장부_물건별판매"
            m출력폭 = "6"
            m출력글꼴 = ASPACE("5/12포인트(기본)", 20) & ",아름체,5/32포인트(기본)"
        End If
        ' The layout line holds the field count, read with SUBS(mLINE, 1, 2). Field n's template
        ' index is read with SUBS(mLINE, 4n-1, 2), which gives start offsets 3, 7 and 11 for
        ' fields 1, 2 and 3.
        mLINE = cfgRead(m출력설정키, m양식배열(0, 0), "")
        ' A zero count means the saved line is empty or not numeric, so the template's default
        ' layout line is used instead.
        If Val(SUBS(mLINE, 1, 2)) = 0 Then
            mLINE = m양식배열(0, 0)
        End If
        mFRM = CInt(Val(SUBS(mLINE, 1, 2)))
        ' CHK_FORM must accept the layout before any database work starts. A rejected layout
        ' disables the buttons and stops.
        If CHK_FORM(mFRM, m양식배열.GetUpperBound(0), mLINE, "") = False Then
            Call 버튼상태(False)
            Exit Sub
        End If

        ' Slot 0 keeps the zero-based template index (mCOL-1), which is passed on to
        ' spFIELD(...,4). For example, template entry 5 is stored as 4.
        For mFIELD = 1 To mFRM
            mCOL = CInt(Val(SUBS(mLINE, 4 * mFIELD - 1, 2)))
            mSUB(mFIELD, 0) = mCOL - 1
            mSUB(mFIELD, 1) = m양식배열(mCOL, 1)
            mSUB(mFIELD, 2) = m양식배열(mCOL, 2)
            mSUB(mFIELD, 4) = m양식배열(mCOL, 4)
            mSUB(mFIELD, 5) = m양식배열(mCOL, 5)
        Next

        ' These four running-total arrays are re-created with slots 0..mFRM, and slots 1..mFRM are
        ' used later. Because ReDim does not preserve contents, the totals start at zero on every
        ' run.
        ReDim uho(mFRM)
        ReDim uhp(mFRM)
        ReDim uhq(mFRM)
        ReDim uhr(mFRM)

        ' 구조체를 스프레드의 구조로 바꿔 넣자..
        ReDim m결과출력폼.spFIELD(mFRM - 1, 4)
        ' Spread field index = layout field - 1. The first column's format slot is blanked, while
        ' the other columns get their template format.
        For mFIELD = 1 To mFRM
            m결과출력폼.spFIELD(mFIELD - 1, 0) = mSUB(mFIELD, 1)
            If mFIELD = 1 Then
                m결과출력폼.spFIELD(mFIELD - 1, 1) = ""
            Else
                m결과출력폼.spFIELD(mFIELD - 1, 1) = mSUB(mFIELD, 4)
            End If
            m결과출력폼.spFIELD(mFIELD - 1, 2) = mSUB(mFIELD, 5)
            m결과출력폼.spFIELD(mFIELD - 1, 4) = mSUB(mFIELD, 0)
        Next
        ' Saved per-column overrides are loaded only after spFIELD has been built, because they
        ' apply to that array.
        m결과출력폼.F항목변경값불러오기(m출력설정키, 0)

        ' spEXTEND lists 29 extra named fields for the output form, each paired with an optional
        ' note. Only 전표구분 carries a note here.
        ReDim m결과출력폼.spEXTEND(28, 1)
        m결과출력폼.spEXTEND(0, 0) = "매입매출구분" : m결과출력폼.spEXTEND(0, 1) = ""
        m결과출력폼.spEXTEND(1, 0) = "전표구분" : m결과출력폼.spEXTEND(1, 1) = "A:매출 B:매입"
        m결과출력폼.spEXTEND(2, 0) = "전표번호" : m결과출력폼.spEXTEND(2, 1) = ""
        m결과출력폼.spEXTEND(3, 0) = "거래처코드" : m결과출력폼.spEXTEND(3, 1) = ""
        m결과출력폼.spEXTEND(4, 0) = "업체코드" : m결과출력폼.spEXTEND(4, 1) = ""
        m결과출력폼.spEXTEND(5, 0) = "거래처/발주처" : m결과출력폼.spEXTEND(5, 1) = ""
        m결과출력폼.spEXTEND(6, 0) = "사업자번호" : m결과출력폼.spEXTEND(6, 1) = ""
        m결과출력폼.spEXTEND(7, 0) = "전화번호" : m결과출력폼.spEXTEND(7, 1) = ""
        m결과출력폼.spEXTEND(8, 0) = "핸드폰" : m결과출력폼.spEXTEND(8, 1) = ""
        m결과출력폼.spEXTEND(9, 0) = "팩스" : m결과출력폼.spEXTEND(9, 1) = ""
        m결과출력폼.spEXTEND(10, 0) = "거래처대표자" : m결과출력폼.spEXTEND(10, 1) = ""
        m결과출력폼.spEXTEND(11, 0) = "거래처담당자" : m결과출력폼.spEXTEND(11, 1) = ""
        m결과출력폼.spEXTEND(12, 0) = "개인상호" : m결과출력폼.spEXTEND(12, 1) = ""
        m결과출력폼.spEXTEND(13, 0) = "개인대표자" : m결과출력폼.spEXTEND(13, 1) = ""
        m결과출력폼.spEXTEND(14, 0) = "거래처상호" : m결과출력폼.spEXTEND(14, 1) = ""
        m결과출력폼.spEXTEND(15, 0) = "거래처주소-시군까지" : m결과출력폼.spEXTEND(15, 1) = ""
        m결과출력폼.spEXTEND(16, 0) = "거래처주소-전부" : m결과출력폼.spEXTEND(16, 1) = ""
        m결과출력폼.spEXTEND(17, 0) = "거래처비고" : m결과출력폼.spEXTEND(17, 1) = ""
        m결과출력폼.spEXTEND(18, 0) = "제조사번호" : m결과출력폼.spEXTEND(18, 1) = ""
        m결과출력폼.spEXTEND(19, 0) = "제조사명" : m결과출력폼.spEXTEND(19, 1) = ""
        m결과출력폼.spEXTEND(20, 0) = "APTCODE" : m결과출력폼.spEXTEND(20, 1) = ""
        m결과출력폼.spEXTEND(21, 0) = "품목분류" : m결과출력폼.spEXTEND(21, 1) = ""
        m결과출력폼.spEXTEND(22, 0) = "품목분류코드" : m결과출력폼.spEXTEND(22, 1) = ""
        m결과출력폼.spEXTEND(23, 0) = "보험코드" : m결과출력폼.spEXTEND(23, 1) = ""
        m결과출력폼.spEXTEND(24, 0) = "세무처리" : m결과출력폼.spEXTEND(24, 1) = ""
        m결과출력폼.spEXTEND(25, 0) = "세무처리코드" : m결과출력폼.spEXTEND(25, 1) = ""
        m결과출력폼.spEXTEND(26, 0) = "기본카테고리" : m결과출력폼.spEXTEND(26, 1) = ""
        m결과출력폼.spEXTEND(27, 0) = "바코드" : m결과출력폼.spEXTEND(27, 1) = ""
        m결과출력폼.spEXTEND(28, 0) = "전화주문당시주소" : m결과출력폼.spEXTEND(28, 1) = ""

        ' The title, default width and default font must be set before fp정의 builds the spread from
        ' spFIELD and spEXTEND.
        m결과출력폼.Title = m결과출력폼.Text
        m결과출력폼.c환경폭디폴트 = m출력폭
        m결과출력폼.c환경폰트디폴트 = m출력글꼴

        m결과출력폼.fp정의(True, True)

        ' A flag becomes True only when both the start box and the end box of its range are empty,
        ' which means no range restriction on that dimension.
        Dim bpart거래처 As Boolean = False, bpart품목 As Boolean = False
        If tb거래처시작범위.Text = "" And tb거래처끝범위.Text = "" Then bpart거래처 = True
        If tb품목시작범위.Text = "" And tb품목끝범위.Text = "" Then bpart품목 = True
        Dim dt거래처, dt매출, dt품목 As DataTable
        Dim dr매출, dr품목 As DataRow
        Dim cnn As OleDb.OleDbConnection
        Dim mBUN As String
        ' This one connection serves the item query, the per-year ledger queries and the lookups
        ' made inside the fill loops.
        cnn = New OleDb.OleDbConnection(config.ConnStr)
        cnn.Open()
        Dim mCUSTRANGE As String = ""
        ' The customer table is loaded only for a non-individual report with a customer range.
        ' Otherwise dt거래처 stays unset, and the lookup at the ledger pass is skipped under the same
        ' condition.
        If ck개별거래처.Checked = False And bpart거래처 = False Then
            Dim mWORK거래처, mSQLtxt거래처 As String
            If WORK = "담당자" Then
                mWORK거래처 = "undefinecust"
            Else
                mWORK거래처 = "brcd"
            End If
            ' Element 0 of NTXSEL's result is the ORDER BY expression for the customer query.
            Dim ary거래처() As String = MainUt.NTXSEL(WORK, cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
            mBUN = ary거래처(0)
            mCUSTRANGE = MainUt.P정렬범위("", tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)
            mSQLtxt거래처 = "SELECT code,name,buscode,repname,corn,ownername,tel,hpone,fax,trash FROM brcd WHERE status='   ' and " & mWORK거래처 & " LIKE '%' ORDER BY " & mBUN
            Dim da거래처 As New OleDb.OleDbDataAdapter(mSQLtxt거래처, cnn)
            dt거래처 = New DataTable
            da거래처.Fill(dt거래처)
            ' Sorting the DefaultView on code is what lets DefaultView.Find(key) search by
            ' customer code later. Find returns -1 for a code that is not in the table.
            dt거래처.DefaultView.Sort = "code"
        End If

        Dim mITEMRANGE As String
        ' NTXITEM returns, in order: the table name for FROM, the WHERE clause, the ORDER BY
        ' expression and the range caption.
        Dim ary품목() As String = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        mBUN = ary품목(0)
        Dim mITEMWHERE As String = ary품목(1)
        Dim mSORTEXP As String = ary품목(2)
        mITEMRANGE = ary품목(3)
        ' mWORK becomes the leading sort column. ctrC is removed from the sort expression, and the
        ' text is cut just before the first chrQQ, if there is one.
        mWORK = STRT(mSORTEXP, ctrC, "")
        Dim mDCOLsno As Integer = drAT(chrQQ, mWORK, False)
        If mDCOLsno > 0 Then mWORK = drLEFT(mWORK, mDCOLsno - 1)
        ' When sorting by brcd, subtotals are switched off entirely. When sorting by deal, the
        ' subtotal prefix length is reset to 0, which means the whole key is used.
        If mWORK.ToLower = "brcd" Then
            ck소계.Checked = False : tb소계.Text = 0
        ElseIf mWORK.ToLower = "deal" Then
            tb소계.Text = 0
        End If

        Dim strCmd As String
        Dim mRANGE As String = MainUt.P정렬범위(mITEMRANGE, tb품목시작범위.Text, tb품목끝범위.Text, True, True)
        If ck개별거래처.Checked = False Then
            ' The individual-customer subtitle adds mCustName before the period. Both variants
            ' carry the customer range and the item range on the second line.
            m결과출력폼.SubTitle = New String() {YEAR4(m기간시작일) + " ~ " + YEAR4(m기간종료일), mCUSTRANGE + ctrC + mRANGE, ""}
        Else
            m결과출력폼.SubTitle = New String() {mCustName + ctrC + YEAR4(m기간시작일) + " ~ " + YEAR4(m기간종료일), mCUSTRANGE + ctrC + mRANGE, ""}
        End If

        strCmd = "SELECT brcd,deal," & "sort1,spec1,sort2,spec2,sort3,spec3,code,name,"
        strCmd = strCmd & "status,saupja,tongsin,tel,email,hpone,fax,repname,undefinecust,corn,"
        strCmd = strCmd + "buscode,ownername,insucode,korname,korrepname,korcorn,zip,juso1,juso2,"
        strCmd = strCmd + "kortel,komcode,komname FROM " + mBUN + " WHERE " + mITEMWHERE + " ORDER BY " + mSORTEXP

        Dim da품목 As New OleDb.OleDbDataAdapter(strCmd, cnn)
        dt품목 = New DataTable
        da품목.Fill(dt품목)
        dt매출 = New DataTable
        Dim mGUBN As String
        ' gubn separates outgoing (sales) ledger rows from incoming (purchase) ledger rows.
        If rd매출.Checked = True Then
            mGUBN = "gubn='출고'"
        Else
            mGUBN = "gubn='입고'"
        End If
        ' There is one query per year from m시작연도 to m종료연도, each selecting that year's cYY column.
        ' DataAdapter.Fill appends rows to the existing dt매출, so all years end up in one table.
        For iCOL = m시작연도 To m종료연도
            If ck개별거래처.Checked = False Then
                strCmd = "SELECT sudang," & cYY(iCOL) & ",pnumber,code FROM abook WHERE print=' '"
                strCmd = strCmd & " and date >= #" & m기간시작일 & "# and date <=#" & m기간종료일 & "# and " & mGUBN
            Else
                ' For an individual customer under 담당자, a ledger row matches if either its code or
                ' its buscode equals mCust.
                If WORK = "담당자" Then ' 개인매출 인경우만
                    strCmd = "SELECT sudang," & cYY(iCOL) & ",pnumber,code,sudang,buscode,seller,buyer FROM abook WHERE print=' ' and (code=" & mCust & " or " & "buscode ='" & mCust & "')"
                    strCmd = strCmd & " and date >= #" & m기간시작일 & "# and date <=#" & m기간종료일 & "# and " & mGUBN
                Else
                    strCmd = "SELECT sudang," & cYY(iCOL) & ",pnumber,code,sudang,buscode FROM abook WHERE print=' ' and code=" & mCust
                    strCmd = strCmd & " and date >= #" & m기간시작일 & "# and date <=#" & m기간종료일 & "# and " & mGUBN
                End If
            End If
            Dim da매출 As New OleDb.OleDbDataAdapter(strCmd, cnn)
            ' If any year's query fails, the connection is closed, the buttons are disabled and
            ' the error text is shown, so no partial ledger is used.
            Try
                da매출.Fill(dt매출)
            Catch ex As System.Exception
                cnn.Close()
                Call 버튼상태(False)
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Next

        ' The row count is first set to the maximum possible, then trimmed to the rows actually
        ' written.
        m결과출력폼.fpS.RowCount = dt품목.Rows.Count
        mOUTROW = -1
        For iROW = 0 To dt품목.Rows.Count - 1
            dr품목 = dt품목.Rows(iROW)
            mFIELD = dr품목("code")
            ' mOUTROW advances only for accepted master rows, so the spread rows stay packed with
            ' no gaps.
            If PART_FOUND(mFIELD, dr품목("brcd")) Then
                mOUTROW = mOUTROW + 1
                mSetI = NullToStr(dr품목(mWORK))
                ' This is the subtotal grouping key. If tb소계 ≤ 0, the full sort-column value is
                ' used; otherwise only its leftmost tb소계 characters are kept. For example, tb소계 =
                ' 2 and "A123" gives "A1".
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("거래처코드", True)).Value = StrIF(drVAL(tb소계.Text, True) <= 0, mSetI, drLEFT(mSetI, CInt(drVAL(tb소계.Text, True))))
                ' 실거래처코드 keeps the raw code. The second pass reads it back to look up head-office
                ' stock.
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("실거래처코드", True)).Value = mFIELD
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("거래처/발주처", True)).Value = dr품목("name")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("사업자번호", True)).Value = dr품목("buscode")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("전화번호", True)).Value = dr품목("tel")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("팩스", True)).Value = dr품목("fax")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("거래처대표자", True)).Value = dr품목("repname")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("거래처담당자", True)).Value = dr품목("undefinecust")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("개인상호", True)).Value = dr품목("corn")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("개인대표자", True)).Value = dr품목("ownername")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("거래처상호", True)).Value = dr품목("komname")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("거래처주소-시군까지", True)).Value = dr품목("kortel")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("거래처주소-전부", True)).Value = dr품목("komcode")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("제조사번호", True)).Value = dr품목("zip")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("제조사명", True)).Value = dr품목("juso1")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("APTCODE", True)).Value = dr품목("juso2")
                m결과출력폼.fpS.Cells(mOUTROW, m결과출력폼.pos("바코드", True)).Text = NullToStr(dr품목("status"))

                For iCOL = 1 To mFRM
                    ' A spec containing "sort" names a master-table column directly. The column
                    ' name is taken from mSUB(iCOL,2), starting two characters past drAT's
                    ' position, and a null value becomes empty text.
                    mLOC = drAT("sort", mSUB(iCOL, 2), False)
                    If mLOC > 0 Then
                        mDATA = chkNull(dr품목.Item(SUBS(mSUB(iCOL, 2), mLOC + 2, 10000000)), "")
                    Else
                        ' Otherwise the marker in slot 1 chooses the value. Markers that are
                        ' computed only in the second pass get a placeholder here.
                        Select Case mSUB(iCOL, 1)
                            Case chrQQ
                                mDATA = 0
                            Case chrQ1
                                mDATA = F대대분류명(cnn, dr품목("code"))
                            Case chrQ2, chrQ3
                                Dim Uf() As Decimal
                                ' ITEMSUB returns two decimals: chrQ2 takes the first and chrQ3
                                ' the second. It is called once for each such column, so a layout
                                ' that has both columns queries twice per row.
                                Uf = ITEMSUB(cnn, mFIELD)
                                If mSUB(iCOL, 1) = chrQ2 Then
                                    mDATA = Uf(0)
                                Else
                                    mDATA = Uf(1)
                                End If
                            Case chrQ4 ' 세무처리코드
                                Dim mCODE As Integer = dr품목("code")
                                ' A code outside a세무처리's bounds falls back to entry 0. For
                                ' example, with 5 entries, code 7 gives a세무처리(0).
                                If mCODE >= 0 And mCODE <= config.a세무처리.Length - 1 Then
                                    mDATA = config.a세무처리(mCODE)
                                Else
                                    mDATA = config.a세무처리(0)
                                End If
                            Case Else
                                ' An empty format marks a text column; any other format marks a
                                ' numeric column, which starts at 0 until the second pass.
                                If mSUB(iCOL, 4) = "" Then
                                    mDATA = REPL(ql, mSUB(iCOL, 3))
                                Else
                                    mDATA = 0
                                End If
                        End Select
                    End If

                    ' Numeric columns are formatted with TRA using their template format, while
                    ' text columns are written as they are.
                    If mSUB(iCOL, 4) = "" Then
                        mSetI = mDATA
                    Else
                        mSetI = TRA(mDATA, mSUB(iCOL, 4), chrD, -1, -1)
                    End If
                    ' Layout field iCOL goes to spread column iCOL-1, because spread columns are
                    ' zero-based.
                    m결과출력폼.fpS.Cells(mOUTROW, iCOL - 1).Text = mSetI
                Next
            End If
            dr품목 = Nothing
        Next

        ' If no master row passed PART_FOUND, the report stops here with a message and never reads
        ' the ledger rows.
        m결과출력폼.fpS.RowCount = mOUTROW + 1
        If m결과출력폼.fpS.RowCount = 0 Then
            cnn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Call 버튼상태(False)
            MsgBox("원하는 거래처의 데이타가 없음")
            Exit Sub
        End If

        ' The unit-cost lookup object is created only for sales, and only when a 단위원가 column
        ' exists in the spread.
        Dim 판매단위원가 As CDatePrice
        If rd매출.Checked = True Then
            If m결과출력폼.pos체크("단위원가", True) > -1 Then
                판매단위원가 = New CDatePrice(cnn, m기간시작일, m기간종료일)
            End If
        End If

        ' 총건수 counts the processed ledger rows, and the progress bar's maximum is the ledger row
        ' count.
        PBar1.Maximum = dt매출.Rows.Count : 총건수 = 0
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

        Dim mPRINTSLIP, mBARCOD As Integer
        Dim mCODENO As String
        Dim mQ1, mQ2, mQ3, mQ4, mP2, mM2, mW2, mHAPP As Decimal
        Dim mY As String
        Dim m단가, m이익 As Decimal
        Dim ror As Integer
        For ror = 0 To dt매출.Rows.Count - 1
            총건수 = 총건수 + 1
            dr매출 = dt매출.Rows(ror)
            ' The sudang value chooses both the customer-lookup key below and which accumulation
            ' rules apply.
            mROW = dr매출("sudang")
            mFIELD = dr매출("code") : mCOL = dr매출("pnumber")
            mBUYER = dr매출("buyer")
            ' mLOC = 0 means there is no customer filter. Otherwise the lookup key is buscode
            ' under 담당자, buyer for sudang 22 or 23, and pnumber in all other cases. A result of -1
            ' drops the ledger row.
            If ck개별거래처.Checked = True Or (ck개별거래처.Checked = False And bpart거래처 = True) Then
                mLOC = 0
            Else
                If WORK = "담당자" Then
                    Dim mFIELDr As Integer = dr매출("buscode")
                    mLOC = dt거래처.DefaultView.Find(mFIELDr)
                Else
                    If mROW = 22 Or mROW = 23 Then
                        mLOC = dt거래처.DefaultView.Find(mBUYER)
                    Else
                        mLOC = dt거래처.DefaultView.Find(mCOL)
                    End If
                End If
            End If

            ' FnumSCAN finds the spread row whose chrD column holds this code. Ledger rows for
            ' items that are not in the spread are ignored.
            iROW = FnumSCAN(m결과출력폼.fp, mFIELD, m결과출력폼.pos(chrD, True))
            If iROW > -1 And mLOC > -1 Then
                mPRINTSLIP = dr매출("printslip")
                mCODENO = dr매출("code") ' 거래처코드
                mBARCOD = dr매출("barcod")
                mQ2 = dr매출("aqty")
                mM2 = dr매출("um")
                mP2 = dr매출("up")
                mW2 = dr매출("wma")
                mHAPP = dr매출("happ")
                Dim m담당OR전체 As Boolean
                ' Sudang 22 or 23 is counted only when one of three conditions holds: the report
                ' runs under 담당자, a customer filter matched, or an 물건별판매 report's buyer equals
                ' mCust.
                If (mROW = 22 Or mROW = 23) And (WORK = "담당자" Or (ck개별거래처.Checked = False And mLOC > -1) Or (WORK = "물건별판매" And mROW > 10 And mCust = mBUYER)) Then
                    m담당OR전체 = True
                Else
                    m담당OR전체 = False
                End If

                If mROW = 1 Or mROW = 3 Or mROW = 19 Or mROW = 2 Or mROW = 4 Or m담당OR전체 Then
                    ' A non-negative quantity is added to the sale columns, and a negative one
                    ' goes to the return columns as absolute values. 실판매수량 is assigned rather than
                    ' added, so it ends up holding the up value of the last matching row.
                    If mQ2 >= 0 Then
                        m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("실판매수량", True)).Value = mP2
                        m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("합계수량", True)).Value += mQ2
                        m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("寃黠", True)).Value += mM2
                        ' Sudang 19 keeps its two amounts in separate 공제 and 공급가 columns. Other
                        ' sudang values add the combined PANVAT(wma, happ) value instead.
                        If mROW = 19 Then
                            m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("공제", True)).Value += mW2
                            m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("공급가", True)).Value += mHAPP
                        Else
                            m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("공급가계산식", True)).Value += PANVAT(mW2, mHAPP)
                        End If
                        If rd매출.Checked = True Then
                            If m결과출력폼.pos체크("寃黠이익", True) > -1 Then
                                ' Profit comes from the unit cost that Q원가 returns, passed to
                                ' ITEMMARG with the price and the quantity, and is summed per row.
                                m단가 = MainUt.Q원가(판매단위원가, mCODENO, mBARCOD, mROW, mFIELD, mQ2, mP2, mPRINTSLIP, -1, "")
                                m이익 = ITEMMARG(mFIELD, mP2, m단가, mQ2)
                                m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("寃黠이익", True)).Value += m이익
                            End If
                        End If
                    Else
                        m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("1H", True)).Value += ABS(mQ2)
                        m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("2H", True)).Value += mM2
                        If mROW = 19 Then
                            m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("3H", True)).Value += ABS(mW2)
                            m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("4H", True)).Value += ABS(mHAPP)
                        Else
                            m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("5H", True)).Value += ABS(PANVAT(mW2, mHAPP))
                        End If

                        If rd매출.Checked = True Then
                            If m결과출력폼.pos체크("寃黠이익", True) > -1 Then
                                ' When svBANIB_SUN is nonzero, returns contribute no profit.
                                ' Otherwise the return's computed profit is subtracted from 반품금이익.
                                If config.svBANIB_SUN = 0 Then
                                    m단가 = MainUt.Q원가(판매단위원가, mCODENO, mBARCOD, mROW, mFIELD, mQ2, mP2, mPRINTSLIP, -1, "")
                                    m이익 = ITEMMARG(mFIELD, mP2, m단가, mQ2)
                                Else
                                    m이익 = 0
                                End If
                                m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("반품금이익", True)).Value -= m이익
                            End If
                        End If
                    End If
                End If

                ' VAT is summed for sudang 1 through 4, whatever the sign of the quantity.
                Select Case mROW
                    Case 1, 2
                        m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("부가세", True)).Value += mW2
                    Case 3, 4
                        m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("부가세", True)).Value += mW2
                End Select
            End If
            dr매출 = Nothing
        Next

        cnn.Close()

        ' This compacts the spread in place, keeping rows where any of four quantity cells is
        ' nonzero. Because iMOVROW never exceeds iROW, a copy never overwrites a row that has not
        ' been read yet. For example, if row 0 is empty and row 1 is kept, row 1 moves to 0.
        If ck입출고없는상품포함.Checked = False Then
            Dim iMOVROW As Integer = -1
            For iROW = 0 To m결과출력폼.fpS.RowCount - 1
                mQ1 = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("합계수량", True)).Value
                mQ3 = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("재고수량", True)).Value
                mQ2 = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("실판매수량", True)).Value
                mQ4 = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("현재고수량", True)).Value
                If mQ1 <> 0 Or mQ2 <> 0 Or mQ3 <> 0 Or mQ4 <> 0 Then
                    iMOVROW = iMOVROW + 1
                    If iMOVROW <> iROW Then
                        For mCOL = 0 To m결과출력폼.fpS.ColumnCount - 1
                            m결과출력폼.fpS.Cells(iMOVROW, mCOL).Value = m결과출력폼.fpS.Cells(iROW, mCOL).Value
                        Next
                    End If
                End If
            Next
            m결과출력폼.fpS.RowCount = iMOVROW + 1
        Else
            ' When items without movement are included, a row is still kept if its 총평균수량 text is
            ' blank or if any of a different set of four cells is nonzero.
            Dim iMOVROW As Integer = -1
            For iROW = 0 To m결과출력폼.fpS.RowCount - 1
                mQ1 = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("재고수량", True)).Value
                mQ3 = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("현거래처단가", True)).Value
                mQ2 = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("실판매수량", True)).Value
                mQ4 = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("현재고수량", True)).Value
                mY = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("총평균수량", True)).Text
                If mY.Trim.Length = 0 Or (mQ1 <> 0 Or mQ2 <> 0 Or mQ3 <> 0 Or mQ4 <> 0) Then
                    iMOVROW = iMOVROW + 1
                    If iMOVROW <> iROW Then
                        For mCOL = 0 To m결과출력폼.fpS.ColumnCount - 1
                            m결과출력폼.fpS.Cells(iMOVROW, mCOL).Value = m결과출력폼.fpS.Cells(iROW, mCOL).Value
                        Next
                    End If
                End If
            Next
            m결과출력폼.fpS.RowCount = iMOVROW + 1
        End If
        If m결과출력폼.fpS.RowCount = 0 Then
            m결과출력폼.Dispose() : cnn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Call 버튼상태(False)
            MsgBox("입력된것없음")
            Exit Sub
        End If

        Dim m본사재고 As C본사재고
        Dim dt본사재고 As DataTable
        dt본사재고 = New DataTable
        Dim m전체ITEMCODE조건 As String = ""
        ' Only when is재고조건처리 approves the row count is an itemcode IN list built. The trailing
        ' comma is then cut off, so codes 5 and 9 give "itemcode IN (5,9)". Otherwise the
        ' condition stays empty.
        If m결과출력폼.fpS.RowCount > 0 Then
            If C매장재고.is재고조건처리(m결과출력폼.fpS.RowCount) Then
                m전체ITEMCODE조건 = "itemcode IN ("
                For iROW = 0 To m결과출력폼.fpS.RowCount - 1
                    m전체ITEMCODE조건 += m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("ITEMCODE", True)).Value & ","
                Next
                m전체ITEMCODE조건 = drLEFT(m전체ITEMCODE조건, m전체ITEMCODE조건.Length - 1) + ")"
            End If
        End If

        ' The head-office stock object gets the item filter before F본사현재고산출 runs, and F본사현재고 then
        ' answers lookups per code.
        m본사재고 = New C본사재고(dt본사재고) : m본사재고.itemcode조건 = m전체ITEMCODE조건
        m본사재고.F본사현재고산출(cnn)

        ' This is the second pass. It reads the cells summed from the ledger, derives the report
        ' figures and overwrites the numeric layout columns.
        For iROW = 0 To m결과출력폼.fpS.RowCount - 1
            mFIELD = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("실거래처코드", True)).Value
            m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("1", True)).Value = TRA(m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("현거래처단가", True)).Value, config.xxPICEA, ql, -1, -1)
            ' 재고수량 is replaced by the head-office stock for the row's 실거래처코드.
            m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("재고수량", True)).Value = m본사재고.F본사현재고(mFIELD)
            Dim m총평균수량 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("총평균수량", True)).Value
            Dim m입고수 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("입고수", True)).Value
            Dim m입고입금 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("입고입금", True)).Value
            Dim m출고수 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("출고수", True)).Value
            Dim m출고입금 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("출고입금", True)).Value
            Dim m공제금 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("공제금", True)).Value
            Dim m공제매출 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("공제매출", True)).Value
            Dim m공제매입 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("공제매입", True)).Value
            Dim m현재고수량 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("현재고수량", True)).Value
            Dim m총손 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("총손실", True)).Value
            Dim m실손실 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("실손실", True)).Value
            Dim m손실 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("손실", True)).Value
            Dim m이익이월이익 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("이익이월이익", True)).Value
            Dim m총이익 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("총이익", True)).Value
            Dim m기준수량 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("기준수량", True)).Value
            Dim m기준금액 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("총입출고액", True)).Value
            Dim m재고단가 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("재고단가", True)).Value
            Dim m총1이익 As Decimal = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("총1이익", True)).Value
            Dim m입고량, m출고량, m총재고 As Decimal
            Dim m매입액, m매출액, m잔액계 As Decimal
            Dim m현재고액, m잔액차 As Decimal
            Dim m입수 As Decimal
            ' Here are two worked derivations. With 출고입금 1000, 공제금 100 and 입고입금 300, m입고량 = 600.
            ' With 입고수 50 and 공제매출 5, m출고량 = 45.
            m입고량 = m출고입금 - m공제금 - m입고입금
            m출고량 = m입고수 - m공제매출
            m잔액계 = m총손 * m출고량
            m현재고액 = m현재고수량 * m출고량
            m잔액차 = m잔액계 - m출고입금 + m공제금
            ' These four ratios, each rounded to one decimal, are computed only when 기준수량 is
            ' positive; otherwise all four are 0. For example, 입고수 30 and 기준수량 12 give m총재고 = 2.5.
            If m기준수량 > 0 Then
                m총재고 = ROUND(m입고수 / m기준수량, 1)
                m입수 = ROUND(m공제매출 / m기준수량, 1)
                m매입액 = ROUND(m출고량 / m기준수량, 1)
                m매출액 = ROUND(m기준금액 / m기준수량, 1)
            Else
                m총재고 = 0 : m입수 = 0 : m매입액 = 0 : m매출액 = 0
            End If
            Dim m매입금액계 As Decimal = m출고량 * m재고단가
            Dim m매출금액계 As Decimal = m매입액 * m재고단가
            For iCOL = 1 To mFRM
                mSetI = drAT("sort", mSUB(iCOL, 2), False)
                ' Columns filled in the first pass (sort-based specs and markers chrQQ through
                ' chrQ3) keep their existing text. All other columns are recomputed from the
                ' figures above.
                If mSetI > 0 Or StrASCAN(New String() {chrQQ, chrQ1, chrQ2, chrQ3}, mSUB(iCOL, 1)) > -1 Then
                    mDATA = m결과출력폼.fpS.Cells(iROW, iCOL - 1).Text
                Else
                    mCOLs = mSUB(iCOL, 1)
                    Select Case mCOLs
                        Case chrQ4
                            mDATA = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("실판매수량", True)).Value
                        Case chrQ5
                            mDATA = m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("합계수량", True)).Value
                        Case chrQ6
                            ' The ratio is set to 0 when m출고량 is 0, which avoids a division by
                            ' zero.
                            If m출고량 = 0 Then
                                mDATA = 0
                            Else
                                mDATA = m입고량 / m출고량
                            End If
                        Case chrQ7
                            mDATA = m총평균수량
                        Case chrQA
                            mDATA = m입고수
                        Case chrQB
                            mDATA = m공제매출
                        Case chrQ12
                            mDATA = m출고량
                        Case chrQ13
                            mDATA = m출고입금
                        Case chrQ14
                            mDATA = m총손
                        Case chrQ15
                            mDATA = m공제금
                        Case chrQ16
                            mDATA = m입고입금
                        Case chrQ17
                            mDATA = m입고량
                        Case chrQ18
                            mDATA = m잔액계
                        Case chrQ19
                            mDATA = m잔액차
                        Case chrQ21
                            mDATA = m총1이익
                        Case chrQ22
                            mDATA = m매입금액계
                        Case chrQ23
                            mDATA = m총재고
                        Case chrQ24
                            mDATA = m입수
                        Case chrQ25
                            mDATA = m매입액
                        Case chrQ26
                            mDATA = m매출액
                        Case chrQ27
                            mDATA = m매출금액계
                        Case chrQ28, chrQ29
                            mDATA = 0
                        Case chrQ30
                            mDATA = m출고수
                        Case chrQ31
                            mDATA = m공제매입
                        Case chrQ32
                            ' This is the profit percentage of the absolute m입고량, with the sign of
                            ' the profit kept. For example, 150 over -600 gives 25. A zero m입고량
                            ' gives 0.
                            If m입고량 = 0 Then
                                mDATA = 0
                            Else
                                mDATA = m총1이익 / ABS(m입고량) * 100
                            End If
                        Case chrQ33
                            mDATA = m현재고액
                        Case chrQ34
                            mDATA = m총1이익 - m입고입금
                        ' An unrecognised marker shows a message and ends the whole application
                        ' through End, so every marker the template can hold must appear in this
                        ' Select.
                        Case Else
                            MsgBox("시스템논리오류: 형식번호", mSUB(iCOL, 2))
                            End
                    End Select
                End If

                ' Numeric columns are parsed back with drVAL before formatting. Columns with a
                ' total flag in slot 5 add the same value to all four running-total arrays.
                If mSUB(iCOL, 4) = "" Then
                    mSetI = mDATA
                Else
                    mDATA = drVAL(mDATA, True)
                    mSetI = TRA(mDATA, mSUB(iCOL, 4), chrD, -1, -1)
                    If mSUB(iCOL, 5) <> "" Then
                        uho(iCOL) += mDATA
                        uhp(iCOL) += mDATA
                        uhq(iCOL) += mDATA
                        uhr(iCOL) += mDATA
                    End If
                End If
                m결과출력폼.fpS.Cells(iROW, iCOL - 1).Text = mSetI
            Next
        Next

        ' P합계표시 appends the totals, which makes the last spread row the grand-total row used just
        ' below.
        Call m결과출력폼.P합계표시(ck소계.Checked, False, "합계", 0, False, 1, ck소계만출력.Checked)
        iROW = m결과출력폼.fpS.RowCount - 1
        If rd매출.Checked = True AndAlso m결과출력폼.pos체크("寃黠용구분", True) > -1 And m결과출력폼.pos체크("寃黠", True) > -1 And m결과출력폼.pos체크("寃黠이익", True) > -1 Then
            Dim mDIM, mNUM As Decimal
            mDIM = drVAL(m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("寃黠", True)).Text, True)
            mNUM = drVAL(m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("寃黠이익", True)).Text, True)
            ' The margin is profit over the absolute amount × 100, formatted to one decimal. For
            ' example, 1500 over 30000 gives 5.0. A zero amount writes 0 through the "이익계산불가 0"
            ' format.
            If mDIM <> 0 Then
                m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("매출이익계", True)).Text = TRA(mNUM / ABS(mDIM) * 100, "0.0", chrD, -1, -1)
            Else
                m결과출력폼.fpS.Cells(iROW, m결과출력폼.pos("매출이익계", True)).Text = TRA(0, "이익계산불가 0", chrD, -1, -1)
            End If
        End If
        ' Outside test mode, the spread is cut back to the layout's mFRM columns, which hides the
        ' helper columns added after them.
        If config.xTEST = False Then
            m결과출력폼.fpS.ColumnCount = mFRM ' 뒤에소팅위해 실제필드 뒤에 기본 1, 순이익, 합계/평균위한필드 3개 추가
        End If

        Dim mFIELDs As String
        ' For purchase reports, every column header except 가로2345합계, 1 and 1H is rewritten with
        ' STRT twice, once for each pair "(", ">" and "(", ")".
        If rd매입.Checked = True Then
            For mFIELD = 0 To m결과출력폼.spFIELD.GetUpperBound(0)
                mFIELDs = m결과출력폼.spFIELD(mFIELD, 0)
                Select Case mFIELDs
                    Case "가로2345합계"
                    Case "1"
                    Case "1H"
                    Case Else
                        m결과출력폼.fpS.ColumnHeader.Cells(0, mFIELD).Text = STRT(m결과출력폼.fpS.ColumnHeader.Cells(0, mFIELD).Text, "(", ">")
                        m결과출력폼.fpS.ColumnHeader.Cells(0, mFIELD).Text = STRT(m결과출력폼.fpS.ColumnHeader.Cells(0, mFIELD).Text, "(", ")")
                End Select
            Next
        End If

        실행중 = True
    End Sub ' uif

End Class
