' jsd turns the filter controls into a WHERE clause and queries 거래처관리 through
' UtilWebService.QryHome. It then fetches the matching 고객관리 rows in one OleDb query and fills FpS
' row by row, finding each column through jrw.pos. It marks expired and soon-to-expire rows and
' selects a row before setting the title. fm_Load must build jrw with fp정의 before calling jsd,
' since every cell write depends on that column map.
Imports VelnoLia.util
Imports VelnoLia.config
Imports FarPoint.Win.Spread

Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are per-row scratch values that each row overwrites, so after jsd they hold the last
    ''' row's start date, end date, lookup index and 소지품 text.
    ''' </summary>
    Dim jrf, jrg As String : Dim jrj As Integer : Dim jru As String

    ''' <summary>
    ''' A non-empty a is a comma-separated list placed inside IN (...). It replaces the name
    ''' filters, but the period and 업종 checkboxes are still ANDed on.
    ''' </summary>
    Private Sub jsd(Optional ByVal a As String = "")
        Dim a0, s0, s1 As String
        Dim d0 As DataTable
        Dim c0 As String = "", i As Integer
        Dim s As String = "", a6 As String = ""
        Dim k As Integer

        With FpS

            ' Both texts go through STRT with a quote and an empty string before being placed
            ' inside the quoted LIKE patterns below; only s1 is trimmed.
            s0 = STRT(tb상호.Text, "'", "") : s1 = STRT(tb사업번호.Text, "'", "").Trim
            If a <> "" Then
                c0 = "특수업종관리_ IN (" & a & ")"
            ElseIf ck전체거래처.Checked OrElse s0 = "" Then
                c0 = "특수업종관리_ > 0"
            Else
                ' The business number adds a second prefix match only when present, e.g. s0 "ab"
                ' and s1 "12" give "상호 like 'ab%' and 사업자번호 like '12%'".
                If s1.Length > 0 Then
                    c0 = "상호 like '" & s0 & "%' and 사업자번호 like '" & s1 & "%'"
                Else
                    c0 = "상호 like '" & s0 & "%' "
                End If

            End If

            ' Dates are compared as the strings DTOC4 produces; the period filter keeps 종료일자
            ' values within both bounds, inclusive at each end.
            If ck유효기간.Checked Then c0 &= " AND 종료일자 >= '" & DTOC4(x서버시계, False) & "'"
            If ck기간.Checked Then c0 &= " AND '" & DTOC4(dt1.Value, False) & "' <= 종료일자 AND '" & DTOC4(dt2.Value, False) & "' >= 종료일자 "

            ' The combo index is zero-based and the stored code one-based, so index 3 selects code
            ' 4.
            If ck업종.Checked Then c0 &= " AND 특수업종관리_ = " & (cb특수업종.SelectedIndex + 1)

            ' ORDER BY is applied only when the name box is blank; a name search keeps the
            ' database's order.
            If tb상호.Text.Trim = "" Then
                s = " Select * From [거래처관리] WHERE " & c0 & " ORDER BY 덕트종류_ DESC "
            Else
                s = " Select * From [거래처관리] WHERE " & c0
            End If


            d0 = UtilWebService.QryHome(s, True)

            ' Setting RowCount to 0 first drops the old rows, and the detail grid is emptied as
            ' well; on an empty result the title is left as it was.
            .RowCount = 0 : .RowCount = d0.Rows.Count : FpS세부.RowCount = 0
            If d0.Rows.Count = 0 Then Exit Sub

            Dim 임시고객 As New DataTable

            ' The customer lookup runs only below 2000 rows, which bounds the IN list; at 2000 or
            ' more 임시고객 stays empty and the customer columns stay blank.
            If d0.Rows.Count < 2000 Then
                For i = 0 To d0.Rows.Count - 1

                    ' a6 gathers the IDs as "5,9,", and SUBS cuts the trailing comma before the IN
                    ' list is built.
                    a6 &= NullToNum(d0.Rows(i)("고객번호_")) & ","

                Next

                ' This lookup goes straight to config.ConnStr through OleDb; Fill opens and closes
                ' the connection itself.
                Dim conn As New OleDb.OleDbConnection(config.ConnStr)

                s = " Select * From [고객관리] WHERE 번호_ IN (" & SUBS(a6, 1, a6.Length - 1) & ")"

                Dim dad As New OleDb.OleDbDataAdapter(s, conn)

                dad.Fill(임시고객)

                임시고객.DefaultView.Sort = "번호_"
            End If


            For i = 0 To d0.Rows.Count - 1

                With d0.Rows(i)

                    FpS.Cells(i, jrw.pos("번호", True, True)).Text = NullToStr(d0.Rows(i)("번호_"))
                    FpS.Cells(i, jrw.pos("성명", True, True)).Text = NullToStr(d0.Rows(i)("성명_"))
                    If 임시고객.Rows.Count > 0 Then
                        ' Find relies on the 번호_ sort set just above and returns -1 when no
                        ' customer matches, leaving both customer cells empty.
                        jrj = 임시고객.DefaultView.Find(d0.Rows(i)("고객번호_"))
                        If jrj > -1 Then
                            FpS.Cells(i, jrw.pos("고객코드", True, True)).Text = 임시고객.DefaultView(jrj)("코드_")
                            FpS.Cells(i, jrw.pos("고객명", True, True)).Text = 임시고객.DefaultView(jrj)("성명_")
                        End If
                    End If

                    k = NullToNum(d0.Rows(i)("덕트종류_"))
                    FpS.Cells(i, jrw.pos("덕트종류", True, True)).Text = k
                    ' k is one-based into aFWORK, so 0 or a value past the end writes nothing
                    ' here.
                    If k > 0 And k <= aFWORK.Length Then FpS.Cells(i, jrw.pos("담당자", True, True)).Text = aFWORK(k - 1)

                    jrf = NullToStr(d0.Rows(i)("계속시작일_"))
                    jrg = NullToStr(d0.Rows(i)("종료일자_"))

                    FpS.Cells(i, jrw.pos("시작일자", True, True)).Text = jrf
                    FpS.Cells(i, jrw.pos("종료일자", True, True)).Text = jrg

                    a0 = NullToStr(d0.Rows(i)("사업자등록번호_"))

                    ' Only 12-character numbers are replaced by the ASCAN값 lookup in aJigwon;
                    ' other lengths are shown as stored.
                    If a0.Length = 12 Then a0 = ASCAN값(aJigwon, a0, 0, 1)
                    FpS.Cells(i, jrw.pos("사업자번호", True, True)).Text = a0

                    ' As a string compare against the server date D, an end date before D is 만료
                    ' (red), up to D plus 10 days is 예정 (blue), and later is unmarked. An empty
                    ' 종료일자_ sorts below any date, so it shows as 만료.
                    Select Case jrg
                        Case Is < DTOC4(x서버시계, False)
                            FpS.Cells(i, jrw.pos("키", True, True)).Text = "만료"
                            FpS.Cells(i, jrw.pos("키", True, True)).ForeColor = Color.White
                            FpS.Cells(i, jrw.pos("키", True, True)).BackColor = Color.Red
                            FpS.Cells(i, 0, i, jrw.pos("사업자번호", True, True)).ForeColor = Color.Red
                        Case Is <= DTOC4(x서버시계.AddDays(10), False)
                            FpS.Cells(i, jrw.pos("키", True, True)).Text = "예정"
                            FpS.Cells(i, jrw.pos("키", True, True)).ForeColor = Color.White
                            FpS.Cells(i, jrw.pos("키", True, True)).BackColor = Color.Blue
                            FpS.Cells(i, 0, i, jrw.pos("사업자번호", True, True)).ForeColor = Color.Blue
                    End Select

                    FpS.Cells(i, jrw.pos("거래처명", True, True)).Text = NullToStr(d0.Rows(i)("거래처명_"))

                    FpS.Cells(i, jrw.pos("사원명", True, True)).Text = TRG(NullToNum(d0.Rows(i)("사원번호_")), xxPICGUM, "")
                    FpS.Cells(i, jrw.pos("사원번호", True, True)).Value = NullToNum(d0.Rows(i)("사원번호_"))
                    FpS.Cells(i, jrw.pos("직급코드", True, True)).Value = NullToNum(d0.Rows(i)("직급코드_"))

                    FpS.Cells(i, jrw.pos("사업번호", True, True)).Text = NullToStr(d0.Rows(i)("사업번호_"))
                    FpS.Cells(i, jrw.pos("주민번호", True, True)).Text = NullToStr(d0.Rows(i)("주민등록번호_"))
                    FpS.Cells(i, jrw.pos("거래처구분코드", True, True)).Text = NullToStr(d0.Rows(i)("거래처구분코드_"))
                    FpS.Cells(i, jrw.pos("사업자구분코드", True, True)).Text = NullToStr(d0.Rows(i)("사업자구분코드_"))

                    FpS.Cells(i, jrw.pos("우편번호", True, True)).Text = NullToNum(d0.Rows(i)("우편번호_"))
                    FpS.Cells(i, jrw.pos("주소1", True, True)).Text = NullToStr(d0.Rows(i)("주소1_"))
                    FpS.Cells(i, jrw.pos("주소2", True, True)).Text = NullToStr(d0.Rows(i)("주소2_"))
                    FpS.Cells(i, jrw.pos("전화번호", True, True)).Text = NullToStr(d0.Rows(i)("전화번호_"))
                    FpS.Cells(i, jrw.pos("팩스번호", True, True)).Text = NullToNum(d0.Rows(i)("팩스번호_"))

                    FpS.Cells(i, jrw.pos("휴대폰번호", True, True)).Text = NullToStr(d0.Rows(i)("휴대폰번호_"))

                    FpS.Cells(i, jrw.pos("매출", True, True)).Text = NullToNum(d0.Rows(i)("매출_"))
                    FpS.Cells(i, jrw.pos("마진", True, True)).Text = NullToStr(d0.Rows(i)("마진_"))

                    FpS.Cells(i, jrw.pos("업태", True, True)).Value = NullToNum(d0.Rows(i)("업태_"))
                    FpS.Cells(i, jrw.pos("종목", True, True)).Value = NullToNum(d0.Rows(i)("종목_"))

                    FpS.Cells(i, jrw.pos("담당자", True, True)).Text = NullToStr(d0.Rows(i)("담당자_"))

                    FpS.Cells(i, jrw.pos("직위", True, True)).Text = NullToStr(d0.Rows(i)("직위_"))
                    FpS.Cells(i, jrw.pos("담당자연락처", True, True)).Text = NullToStr(d0.Rows(i)("담당자연락처_"))

                    FpS.Cells(i, jrw.pos("담당자이메일", True, True)).Text = NullToStr(d0.Rows(i)("담당자이메일_"))


                    jru = NullToStr(d0.Rows(i)("소지품_"))

                    ' A blank 소지품_ is displayed as "6층".
                    jru = StrIF(jru = "", "6층", jru)
                    FpS.Cells(i, jrw.pos("소지품", True, True)).Text = jru

                    FpS.Cells(i, jrw.pos("거래처명", True, True)).Locked = True

                    s = NullToStr(d0.Rows(i)("전자우편주소_")).Trim
                    FpS.Cells(i, jrw.pos("전자우편주소", True, True)).Text = s
                    FpS.Cells(i, jrw.pos("분류", True, True)).Text = ""

                    FpS.Cells(i, jrw.pos("출고처리", True, True)).Text = NullToNum(d0.Rows(i)("출고처리코드__"))

                    FpS.Cells(i, jrw.pos("주문처리", True, True)).Text = CStr(d0.Rows(i)("주문처리코드_"))

                End With
            Next


            ' A non-blank name makes FSCAN look for a matching row, which is then selected,
            ' centered and passed to jsk. Otherwise the first row is selected.
            If .RowCount > 0 Then
                Dim b As String = tb상호.Text
                If b.Trim <> "" Then
                    Dim m0 As Integer = FSCAN(Fp, b, 0, False, 0)
                    If m0 > -1 Then .SetActiveCell(m0, 0) : .AddSelection(m0, 0, 1, 1) : Fp.ShowRow(0, m0, VerticalPosition.Center) : jsk(m0)
                Else
                    .SetActiveCell(0, 0) : .AddSelection(0, 0, 1, 1)
                End If
            End If

            ' The count is FpS.RowCount, so it reflects every row returned by the query.
            Text = form_명칭 & " " & .RowCount & " 건 검색되었습니다."

        End With

    End Sub


End Class
