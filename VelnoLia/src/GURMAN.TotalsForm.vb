Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' uqw(1) is read as opening cash, and uqt holds the last date label written, so a date row is
    ''' emitted only once per distinct label.
    ''' </summary>
    Dim uos, uot As String, m거래일자 As String, m전표구분, m전표거래처, m전표대체처 As Integer, m전표수량, m전표금액, m전표부가세 As Decimal, uqt As String, uqw() As Decimal
    ''' <summary>
    ''' m합계증가 and m합계감소 collect the two sides of the period totals, m잔액 is the running balance opened
    ''' from uqw(1) plus uro, and m총잔액 is the current balance; m이월증가 and m이월감소 are subtracted from m합계증가
    ''' and m합계감소 in the totals row.
    ''' </summary>
    Dim m잔액 As Decimal, m총잔액 As Decimal, urh As Decimal, uri As Decimal, m이월증가 As Decimal, m이월감소 As Decimal, uro As Decimal, m합계증가 As Decimal, m합계감소 As Decimal
    ''' <summary>
    ''' Each transaction type keeps an amount, a count and a summed m전표수량 in its m구분*금액, m구분*건수
    ''' and m구분*수량 fields, so type 19 uses m구분19금액, m구분19건수 and m구분19수량.
    ''' </summary>
    Dim uwf As Boolean, m구분1금액 As Decimal, m구분2금액 As Decimal, m구분3양수금액 As Decimal, m구분3음수금액 As Decimal, m구분4금액 As Decimal, m구분5금액 As Decimal, m구분6금액 As Decimal, m구분9금액 As Decimal, m구분16_20금액 As Decimal, m구분11_12감소금액 As Decimal, m구분11_12증가금액 As Decimal, m구분7_8금액 As Decimal, m구분17금액 As Decimal, m구분18금액 As Decimal
    Dim m구분19금액 As Decimal, m구분22양수금액 As Decimal, m구분22음수금액 As Decimal, m구분23금액 As Decimal, m구분26금액 As Decimal, m구분28금액 As Decimal, m구분29금액 As Decimal, m구분30금액 As Decimal, m구분31금액 As Decimal, m구분1건수 As Decimal, m구분2건수 As Decimal, m구분3양수건수 As Decimal, m구분3음수건수 As Decimal, m구분4건수 As Decimal
    Dim m구분5건수 As Decimal, m구분6건수 As Decimal, m구분9건수 As Decimal, m구분16_20건수 As Decimal, m구분11_12감소건수 As Decimal, m구분11_12증가건수 As Decimal, m구분7_8건수 As Decimal, m구분17건수 As Decimal, m구분18건수 As Decimal, m구분19건수 As Decimal, m구분22양수건수 As Decimal, m구분22음수건수 As Decimal, m구분23건수 As Decimal, m구분26건수 As Decimal
    Dim m구분28건수 As Decimal, m구분29건수 As Decimal, m구분30건수 As Decimal, m구분31건수 As Decimal, m구분1수량 As Decimal, m구분2수량 As Decimal, m구분3양수수량 As Decimal, m구분3음수수량 As Decimal, m구분4수량 As Decimal
    Dim m구분5수량 As Decimal, m구분6수량 As Decimal, m구분9수량 As Decimal, m구분16_20수량 As Decimal, m구분11_12감소수량 As Decimal, m구분11_12증가수량 As Decimal, m구분7_8수량 As Decimal, m구분17수량 As Decimal, m구분18수량 As Decimal, m구분19수량 As Decimal, m구분22양수수량 As Decimal, m구분22음수수량 As Decimal, m구분23수량 As Decimal, m구분26수량 As Decimal
    Dim m구분28수량 As Decimal, m구분29수량 As Decimal, m구분30수량 As Decimal, m구분31수량 As Decimal

    ''' <summary>
    ''' m거래자료 holds the rows walked by F합계작성, and m출력폼 supplies the column index for each named sheet
    ''' column.
    ''' </summary>
    Dim m출력폼 As frmPRINT

    ''' <summary>
    ''' The field totals are not reset here, so a second call starts from the values the first call
    ''' left.
    ''' </summary>
    Private Sub F합계작성(a As SheetView)
        Dim i As Integer, MyX As String, dr As Integer
        With a
            .RowCount = 0
            ' With no rows the loop body never runs, so the carried-forward row is written here;
            ' when rows exist the same row is written at i = 0, so exactly one such row appears
            ' either way.
            If m거래자료.Rows.Count = 0 Then
                .RowCount += 1
                dr = .RowCount - 1
                .Cells(dr, m출력폼.pos("日付", True)).Text = uos
                .Cells(dr, m출력폼.pos("摘要", True)).Text = "繰 越"
                ' Opening balance is opening cash plus uro: uqw(1) = 50 and uro = 100 give m잔액 =
                ' 150, and m총잔액 starts at the same 150.
                urh = uqw(1) : m잔액 = urh + uro
                m총잔액 = m잔액
                .Cells(dr, m출력폼.pos("金額", True)).Text = util.TRG(m잔액, xxPICGUM)
            End If
            For i = 0 To m거래자료.Rows.Count - 1
                If i = 0 Then
                    .RowCount += 1
                    dr = .RowCount - 1
                    .Cells(dr, m출력폼.pos("日付", True)).Text = uos
                    .Cells(dr, m출력폼.pos("摘要", True)).Text = "繰 越"
                    urh = uqw(1) : m잔액 = urh + uro
                    m총잔액 = m잔액
                    .Cells(dr, m출력폼.pos("金額", True)).Text = util.TRG(m잔액, xxPICGUM)
                End If
                ' Everything below reads m거래일자, m전표구분, m전표거래처, m전표대체처, m전표수량, m전표금액 and m전표부가세, so these must
                ' describe row i after this call.
                F레코드읽기(i)
                ' Only a lower year bound, built from the first two characters of uos, is tested
                ' here. Records where mCust equals both m전표거래처 and m전표대체처 add nothing; otherwise DAECHAF
                ' or DAECHAF2 is chosen by whether mCust is m전표거래처.
                If util.YEAR4(m거래일자) >= util.YEAR4(util.drLEFT(uos, 2)) Then
                    If mCust = m전표거래처 And mCust = m전표대체처 Then
                    ElseIf mCust = m전표거래처 Then
                        m총잔액 += DAECHAF(m전표구분, m전표대체처, m전표금액, m전표부가세)
                    Else
                        m총잔액 += DAECHAF2(m전표구분, m전표금액, m전표부가세)
                    End If
                End If
                ' Only records whose YEAR4 value lies within uos..uot get date rows and period
                ' totals.
                If util.YEAR4(m거래일자) >= util.YEAR4(uos) And util.YEAR4(m거래일자) <= util.YEAR4(uot) Then
                    ' A new date row opens when the label differs from uqt. With m출력양식 = 2 the label
                    ' is the full m거래일자, otherwise its first five characters, so dates sharing those
                    ' characters fall into one row.
                    If uqt <> util.StrIF(m출력양식 = 2, m거래일자, util.drLEFT(m거래일자, 5)) Then
                        ' vaj runs before each new date row unless uwf is True. Clearing uwf
                        ' afterwards means every later date change calls it, and the call after
                        ' the loop covers the last group.
                        If uwf = False Then
                            vaj(a)
                        End If
                        uwf = False
                        .RowCount += 1
                        dr = .RowCount - 1
                        .Cells(dr, m출력폼.pos("日付", True)).Text = util.StrIF(m출력양식 = 2, m거래일자, util.drLEFT(m거래일자, 5))
                        If m출력양식 = 2 Then uqt = m거래일자 Else uqt = util.drLEFT(m거래일자, 5)
                    End If
                    ' Each branch adds the record to its type's amount, count and m전표수량 buckets,
                    ' then moves m잔액 and m합계증가 or m합계감소; type codes not listed only affect the date
                    ' row.
                    If m전표구분 = 1 Then
                        m구분1금액 = m구분1금액 + PANVAT(m전표금액, m전표부가세)
                        m구분1건수 = m구분1건수 + 1
                        m구분1수량 = m구분1수량 + m전표수량
                        ' Types 1 and 2 add the same PANVAT value to m합계증가 and m합계감소, so they leave
                        ' both the net total and m잔액 unchanged.
                        m합계증가 = m합계증가 + PANVAT(m전표금액, m전표부가세)
                        m합계감소 = m합계감소 + PANVAT(m전표금액, m전표부가세)
                    ElseIf m전표구분 = 2 Then
                        m구분2금액 = m구분2금액 + PANVAT(m전표금액, m전표부가세)
                        m구분2건수 = m구분2건수 + 1
                        m구분2수량 = m구분2수량 + m전표수량
                        m합계증가 = m합계증가 + PANVAT(m전표금액, m전표부가세)
                        m합계감소 = m합계감소 + PANVAT(m전표금액, m전표부가세)
                    ElseIf m전표구분 = 3 Then
                        ' Type 3 splits by the sign of m전표수량, and negative quantities are stored as
                        ' positive in m구분3음수수량: m전표수량 = -4 adds 4.
                        If m전표수량 > 0 Then
                            m구분3양수금액 = m구분3양수금액 + PANVAT(m전표금액, m전표부가세)
                            m구분3양수건수 = m구분3양수건수 + 1
                            m구분3양수수량 = m구분3양수수량 + m전표수량
                        Else
                            m구분3음수금액 = m구분3음수금액 + PANVAT(m전표금액, m전표부가세)
                            m구분3음수건수 = m구분3음수건수 + 1
                            m구분3음수수량 = m구분3음수수량 + util.ABS(m전표수량)
                        End If
                        m잔액 += m전표금액 + m전표부가세
                        m합계증가 = m합계증가 + PANVAT(m전표금액, m전표부가세)
                    ElseIf m전표구분 = 4 Then
                        m구분4금액 = m구분4금액 + PANVAT(m전표금액, m전표부가세)
                        m구분4건수 = m구분4건수 + 1
                        m구분4수량 = m구분4수량 + m전표수량
                        m잔액 = m잔액 - (m전표금액 + m전표부가세)
                        m합계감소 = m합계감소 + PANVAT(m전표금액, m전표부가세)
                    ElseIf m전표구분 = 5 Then
                        ' Types 5 and 6 move m잔액 by m전표금액 alone, while the side total gets m전표금액 +
                        ' m전표부가세.
                        m구분5금액 = m구분5금액 + m전표금액 + m전표부가세
                        m구분5건수 = m구분5건수 + 1
                        m구분5수량 = m구분5수량 + m전표수량
                        m잔액 -= m전표금액
                        m합계감소 += m전표금액 + m전표부가세
                    ElseIf m전표구분 = 6 Then
                        m구분6금액 = m구분6금액 + m전표금액 + m전표부가세
                        m구분6건수 = m구분6건수 + 1
                        m구분6수량 = m구분6수량 + m전표수량
                        m잔액 += m전표금액
                        m합계증가 = m합계증가 + m전표금액 + m전표부가세
                    ElseIf m전표구분 = 7 Then
                        m구분7_8금액 = m구분7_8금액 + m전표금액 + m전표부가세
                        m구분7_8건수 = m구분7_8건수 + 1
                        m구분7_8수량 = m구분7_8수량 + m전표수량
                        m합계증가 = m합계증가 + m전표금액 + m전표부가세
                        m합계감소 = m합계감소 + m전표금액 + m전표부가세
                    ElseIf m전표구분 = 8 Then
                        ' Type 8 shares type 7's buckets m구분7_8금액, m구분7_8건수 and m구분7_8수량, but unlike type 7 it
                        ' lowers m잔액 and adds only to m합계감소.
                        m구분7_8금액 = m구분7_8금액 + m전표금액 + m전표부가세
                        m구분7_8건수 = m구분7_8건수 + 1
                        m구분7_8수량 = m구분7_8수량 + m전표수량
                        m잔액 = m잔액 - (m전표금액 + m전표부가세)
                        m합계감소 = m합계감소 + m전표금액 + m전표부가세
                    ElseIf m전표구분 = 9 Then
                        m구분9금액 = m구분9금액 + m전표금액 + m전표부가세
                        m구분9건수 = m구분9건수 + 1
                        m구분9수량 = m구분9수량 + m전표수량
                        ' The side is chosen by the accumulated m구분9금액 after adding, not by this
                        ' record's sign. If m구분9금액 was 100 and this record is -30, m구분9금액 becomes 70, so
                        ' -30 goes into m합계증가; m잔액 moves by the record either way.
                        If m구분9금액 > 0 Then
                            m잔액 += m전표금액 + m전표부가세
                            m합계증가 = m합계증가 + m전표금액 + m전표부가세
                        Else
                            m잔액 += m전표금액 + m전표부가세
                            m합계감소 += (m전표금액 + m전표부가세) * -1
                        End If
                    ElseIf m전표구분 = 11 Then
                        ' When mCust is on both sides, the record lands in both buckets and in m합계감소
                        ' and m합계증가 but leaves m잔액 unchanged. When mCust is only m전표거래처 it lowers m잔액,
                        ' when only m전표대체처 it raises m잔액, and on neither side it still raises m잔액 by
                        ' m전표금액.
                        If mCust = m전표거래처 And mCust = m전표대체처 Then
                            m구분11_12감소금액 += m전표금액 + m전표부가세
                            m구분11_12감소건수 += 1
                            m구분11_12감소수량 = m구분11_12감소수량 + m전표수량
                            m구분11_12증가금액 = m구분11_12증가금액 + m전표금액
                            m구분11_12증가건수 += 1
                            m구분11_12증가수량 = m구분11_12증가수량 + m전표수량
                            m합계감소 += m전표금액 + m전표부가세
                            m합계증가 += m전표금액
                        ElseIf mCust = m전표거래처 Then
                            m구분11_12감소금액 += m전표금액 + m전표부가세
                            m구분11_12감소건수 += 1
                            m구분11_12감소수량 = m구분11_12감소수량 + m전표수량
                            m잔액 = m잔액 - (m전표금액 + m전표부가세)
                            m합계감소 += m전표금액 + m전표부가세
                        ElseIf mCust = m전표대체처 Then
                            m구분11_12증가금액 = m구분11_12증가금액 + m전표금액
                            m구분11_12증가건수 += 1
                            m구분11_12증가수량 = m구분11_12증가수량 + m전표수량
                            m잔액 += m전표금액
                            m합계증가 = m합계증가 + m전표금액
                        Else
                            m잔액 += m전표금액
                            m합계증가 = m합계증가 + m전표금액
                        End If
                    ElseIf m전표구분 = 12 Then
                        ' Type 12 mirrors type 11 with the roles of m전표거래처 and m전표대체처 swapped.
                        If mCust = m전표거래처 And mCust = m전표대체처 Then
                            m구분11_12증가금액 = m구분11_12증가금액 + m전표금액
                            m구분11_12증가건수 += 1
                            m구분11_12증가수량 = m구분11_12증가수량 + m전표수량
                            m구분11_12감소금액 += m전표금액 + m전표부가세
                            m구분11_12감소건수 += 1
                            m구분11_12감소수량 = m구분11_12감소수량 + m전표수량
                            m합계감소 += m전표금액 + m전표부가세
                            m합계증가 += m전표금액
                        ElseIf mCust = m전표거래처 Then
                            m구분11_12증가금액 = m구분11_12증가금액 + m전표금액
                            m구분11_12증가건수 += 1
                            m구분11_12증가수량 = m구분11_12증가수량 + m전표수량
                            m잔액 += m전표금액
                            m합계증가 = m합계증가 + m전표금액
                        ElseIf mCust = m전표대체처 Then
                            m구분11_12감소금액 += m전표금액 + m전표부가세
                            m구분11_12감소건수 += 1
                            m구분11_12감소수량 = m구분11_12감소수량 + m전표수량
                            m잔액 = m잔액 - (m전표금액 + m전표부가세)
                            m합계감소 += m전표금액 + m전표부가세
                        Else
                            m잔액 = m잔액 - (m전표금액 + m전표부가세)
                            m합계감소 += m전표금액 + m전표부가세
                        End If
                    ElseIf m전표구분 = 16 Or m전표구분 = 20 Then
                        m구분16_20금액 = m구분16_20금액 + m전표금액 + m전표부가세
                        m구분16_20건수 = m구분16_20건수 + 1
                        m구분16_20수량 = m구분16_20수량 + m전표수량
                        m잔액 = m잔액 - (m전표금액 + m전표부가세)
                        m합계감소 += m전표금액 + m전표부가세
                    ElseIf m전표구분 = 17 Then
                        m구분17금액 = m구분17금액 + m전표금액 - m전표부가세
                        m구분17건수 = m구분17건수 + 1
                        m구분17수량 = m구분17수량 + m전표수량
                        ' Types 17, 18 and 26 use m전표금액 - m전표부가세 and touch the balance only when
                        ' svFJIJAN is 2; their buckets are filled regardless.
                        If svFJIJAN = 2 Then
                            m잔액 += m전표금액 - m전표부가세
                            m합계증가 += m전표금액 - m전표부가세
                        End If
                    ElseIf m전표구분 = 18 Then
                        m구분18금액 = m구분18금액 + m전표금액 - m전표부가세
                        m구분18건수 = m구분18건수 + 1
                        m구분18수량 = m구분18수량 + m전표수량
                        If svFJIJAN = 2 Then
                            m잔액 -= m전표금액 - m전표부가세
                            m합계감소 += m전표금액 - m전표부가세
                        End If
                    ElseIf m전표구분 = 19 Then
                        m구분19금액 = m구분19금액 + m전표금액 - m전표부가세
                        m구분19건수 = m구분19건수 + 1
                        m구분19수량 = m구분19수량 + m전표수량
                        ' Type 19 changes m잔액 only when mCust is m전표거래처 and svFJIJAN is at most 1;
                        ' for other customers it adds to m합계증가 and m합계감소 alike, leaving the net
                        ' unchanged.
                        If mCust = m전표거래처 Then
                            If svFJIJAN <= 1 Then
                                m잔액 += m전표금액 - m전표부가세
                                m합계증가 += m전표금액 - m전표부가세
                            End If
                        Else
                            m합계증가 += m전표금액 - m전표부가세
                            m합계감소 += m전표금액 - m전표부가세
                        End If
                    ElseIf m전표구분 = 22 Then
                        If m전표수량 > 0 Then
                            m구분22양수금액 = m구분22양수금액 + PANVAT(m전표금액, m전표부가세)
                            m구분22양수건수 = m구분22양수건수 + 1
                            m구분22양수수량 = m구분22양수수량 + m전표수량
                        Else
                            m구분22음수금액 = m구분22음수금액 + PANVAT(m전표금액, m전표부가세)
                            m구분22음수건수 += 1
                            m구분22음수수량 = m구분22음수수량 + util.ABS(m전표수량)
                        End If
                        ' Types 22 and 23 always fill their buckets but leave the balance alone
                        ' when mCust is m전표거래처.
                        If mCust <> m전표거래처 Then
                            m잔액 += m전표금액 + m전표부가세
                            m합계증가 = m합계증가 + PANVAT(m전표금액, m전표부가세)
                        End If
                    ElseIf m전표구분 = 23 Then
                        m구분23금액 = m구분23금액 + PANVAT(m전표금액, m전표부가세)
                        m구분23건수 += 1
                        m구분23수량 = m구분23수량 + m전표수량
                        If mCust <> m전표거래처 Then
                            m잔액 = m잔액 - (m전표금액 + m전표부가세)
                            m합계감소 = m합계감소 + PANVAT(m전표금액, m전표부가세)
                        End If
                    ElseIf m전표구분 = 26 Then
                        m구분26금액 = m구분26금액 + m전표금액 - m전표부가세
                        m구분26건수 += 1
                        m구분26수량 = m구분26수량 + m전표수량
                        If svFJIJAN = 2 Then
                            ' The direction follows the sign of m전표대체처: a positive value raises the
                            ' balance, and zero or negative lowers it.
                            If m전표대체처 > 0 Then
                                m잔액 += m전표금액 - m전표부가세
                                m합계증가 += m전표금액 - m전표부가세
                            Else
                                m잔액 -= m전표금액 - m전표부가세
                                m합계감소 += m전표금액 - m전표부가세
                            End If
                        End If
                    ElseIf m전표구분 = 28 Then
                        m구분28건수 += 1
                        m구분28수량 = m구분28수량 + m전표수량
                        ' Types 28 and 31 are mirror images decided by whether mCust is m전표거래처. Their
                        ' amount buckets m구분28금액 and m구분31금액 are signed and can go negative.
                        If mCust = m전표거래처 Then
                            m구분28금액 += m전표금액
                            m잔액 += m전표금액
                            m합계증가 += m전표금액
                        Else
                            m구분28금액 -= m전표금액
                            m잔액 -= m전표금액
                            m합계감소 += m전표금액
                        End If
                    ElseIf m전표구분 = 29 Then
                        m구분29금액 += m전표금액 + m전표부가세
                        m구분29건수 += 1
                        m구분29수량 = m구분29수량 + m전표수량
                        m잔액 += m전표금액 + m전표부가세
                        m합계증가 += m전표금액 + m전표부가세
                    ElseIf m전표구분 = 30 Then
                        m구분30금액 += m전표금액 + m전표부가세
                        m구분30건수 += 1
                        m구분30수량 = m구분30수량 + m전표수량
                        m잔액 -= m전표금액 + m전표부가세
                        m합계감소 += m전표금액 + m전표부가세
                    ElseIf m전표구분 = 31 Then
                        m구분31건수 += 1
                        m구분31수량 = m구분31수량 + m전표수량
                        If mCust = m전표거래처 Then
                            m구분31금액 = m구분31금액 - m전표금액
                            m잔액 -= m전표금액
                            m합계감소 += m전표금액
                        Else
                            m구분31금액 += m전표금액
                            m잔액 += m전표금액
                            m합계증가 += m전표금액
                        End If
                    End If
                End If
            Next
            ' Writes the last date group before the footer.
            vaj(a)
            .RowCount += 1
            dr = .RowCount - 1
            ' The LineBorder arguments draw a top line only, across every column of the totals
            ' row.
            .Cells(dr, 0, dr, .ColumnCount - 1).Border = New LineBorder(Color.Black, 1, False, True, False, False)
            ' Net period total is m합계증가 - m합계감소, while the Data6 and Data7 columns show each side less
            ' m이월증가 and m이월감소.
            .Cells(dr, m출력폼.pos("Data1", True)).Text = "計" + util.TRG(m합계증가 - m합계감소, xxPICGUM)
            .Cells(dr, m출력폼.pos("Data2", True)).ColumnSpan = 4
            .Cells(dr, m출력폼.pos("Data6", True)).Text = util.TRG(m합계증가 - m이월증가, xxPICGUM)
            .Cells(dr, m출력폼.pos("Data7", True)).Text = util.TRG(m합계감소 - m이월감소, xxPICGUM)
            .RowCount += 1
            dr = .RowCount - 1
            ' Receivable balance is the net total plus uro plus urh: m합계증가 500, m합계감소 200, uro 100 and
            ' urh 50 give 450. m총잔액 is appended only when the checkbox is ticked.
            MyX = "売 掛 金 残 高　" + util.TRG(m합계증가 - m합계감소 + uro + urh, xxPICGUM)
            If ck현재잔액표시.Checked = True Then
                MyX += "   （ 現残高 " + util.TRG(m총잔액, xxPICGUM)
            End If
            .Cells(dr, m출력폼.pos("Data1", True)).Text = MyX
            .Cells(dr, m출력폼.pos("Data1", True)).ColumnSpan = .Columns.Count
            .RowCount += 1
            dr = .RowCount - 1
            ' Shows cash at both period ends, urh from the carried-forward row and uri, each
            ' labelled with the first two characters of its date bound.
            .Cells(dr, m출력폼.pos("Data1", True)).Text = util.drLEFT(uos, 2) + "現金　　" + util.TRG(urh, xxPICGUM) + "    " + util.drLEFT(uot, 2) + "現金　　" + util.TRG(uri, xxPICGUM)
            .Cells(dr, m출력폼.pos("Data1", True)).ColumnSpan = .Columns.Count
            If ck계좌번호.Checked = True Then
                .RowCount += 1
                dr = .RowCount - 1
                ' The bank account line comes from sv공급자대체 and spans the full width like the other
                ' footer rows.
                .Cells(dr, m출력폼.pos("Data1", True)).Text = sv공급자대체(F3으로설정, "", "", False, 0)
                .Cells(dr, m출력폼.pos("Data1", True)).ColumnSpan = .Columns.Count
            End If
        End With
    End Sub
End Class
