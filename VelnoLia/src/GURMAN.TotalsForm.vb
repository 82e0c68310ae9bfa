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
    Dim uos, uot As String, upr As String, upv, upw, upx As Integer, uqa, uqd, uqe As Decimal, uqt As String, uqw() As Decimal
    ''' <summary>
    ''' urp and urq collect the two sides of the period totals, m잔액 is the running balance opened
    ''' from uqw(1) plus uro, and m총잔액 is the current balance; urj and urk are subtracted from urp
    ''' and urq in the totals row.
    ''' </summary>
    Dim m잔액 As Decimal, m총잔액 As Decimal, urh As Decimal, uri As Decimal, urj As Decimal, urk As Decimal, uro As Decimal, urp As Decimal, urq As Decimal
    ''' <summary>
    ''' Each transaction type keeps an amount, a count and a summed uqa in the uw*, ux* and uy*
    ''' groups; from type 19 on the letters shift one step, so type 19 uses uxa, uya and uza.
    ''' </summary>
    Dim uwf As Boolean, uwk As Decimal, uwl As Decimal, uwm As Decimal, uwn As Decimal, uwo As Decimal, uwr As Decimal, uws As Decimal, uwt As Decimal, uwu As Decimal, uwv As Decimal, uww As Decimal, uwx As Decimal, uwy As Decimal, uwz As Decimal
    Dim uxa As Decimal, uxc As Decimal, uxd As Decimal, uxe As Decimal, uxf As Decimal, uxg As Decimal, uxh As Decimal, uxi As Decimal, uxj As Decimal, uxk As Decimal, uxl As Decimal, uxm As Decimal, uxn As Decimal, uxo As Decimal
    Dim uxr As Decimal, uxs As Decimal, uxt As Decimal, uxu As Decimal, uxv As Decimal, uxw As Decimal, uxx As Decimal, uxy As Decimal, uxz As Decimal, uya As Decimal, uyc As Decimal, uyd As Decimal, uye As Decimal, uyf As Decimal
    Dim uyg As Decimal, uyh As Decimal, uyi As Decimal, uyj As Decimal, uyk As Decimal, uyl As Decimal, uym As Decimal, uyn As Decimal, uyo As Decimal
    Dim uyr As Decimal, uys As Decimal, uyt As Decimal, uyu As Decimal, uyv As Decimal, uyw As Decimal, uyx As Decimal, uyy As Decimal, uyz As Decimal, uza As Decimal, uzc As Decimal, uzd As Decimal, uze As Decimal, uzf As Decimal
    Dim uzg As Decimal, uzh As Decimal, uzi As Decimal, uzj As Decimal

    ''' <summary>
    ''' uzn holds the rows walked by F합계작성, and uzp supplies the column index for each named sheet
    ''' column.
    ''' </summary>
    Dim uzp As frmPRINT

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
            If uzn.Rows.Count = 0 Then
                .RowCount += 1
                dr = .RowCount - 1
                .Cells(dr, uzp.pos("日付", True)).Text = uos
                .Cells(dr, uzp.pos("摘要", True)).Text = "繰 越"
                ' Opening balance is opening cash plus uro: uqw(1) = 50 and uro = 100 give m잔액 =
                ' 150, and m총잔액 starts at the same 150.
                urh = uqw(1) : m잔액 = urh + uro
                m총잔액 = m잔액
                .Cells(dr, uzp.pos("金額", True)).Text = util.TRG(m잔액, xxPICGUM)
            End If
            For i = 0 To uzn.Rows.Count - 1
                If i = 0 Then
                    .RowCount += 1
                    dr = .RowCount - 1
                    .Cells(dr, uzp.pos("日付", True)).Text = uos
                    .Cells(dr, uzp.pos("摘要", True)).Text = "繰 越"
                    urh = uqw(1) : m잔액 = urh + uro
                    m총잔액 = m잔액
                    .Cells(dr, uzp.pos("金額", True)).Text = util.TRG(m잔액, xxPICGUM)
                End If
                ' Everything below reads upr, upv, upw, upx, uqa, uqd and uqe, so these must
                ' describe row i after this call.
                F레코드읽기(i)
                ' Only a lower year bound, built from the first two characters of uos, is tested
                ' here. Records where mCust equals both upw and upx add nothing; otherwise DAECHAF
                ' or DAECHAF2 is chosen by whether mCust is upw.
                If util.YEAR4(upr) >= util.YEAR4(util.drLEFT(uos, 2)) Then
                    If mCust = upw And mCust = upx Then
                    ElseIf mCust = upw Then
                        m총잔액 += DAECHAF(upv, upx, uqd, uqe)
                    Else
                        m총잔액 += DAECHAF2(upv, uqd, uqe)
                    End If
                End If
                ' Only records whose YEAR4 value lies within uos..uot get date rows and period
                ' totals.
                If util.YEAR4(upr) >= util.YEAR4(uos) And util.YEAR4(upr) <= util.YEAR4(uot) Then
                    ' A new date row opens when the label differs from uqt. With uor = 2 the label
                    ' is the full upr, otherwise its first five characters, so dates sharing those
                    ' characters fall into one row.
                    If uqt <> util.StrIF(uor = 2, upr, util.drLEFT(upr, 5)) Then
                        ' vaj runs before each new date row unless uwf is True. Clearing uwf
                        ' afterwards means every later date change calls it, and the call after
                        ' the loop covers the last group.
                        If uwf = False Then
                            vaj(a)
                        End If
                        uwf = False
                        .RowCount += 1
                        dr = .RowCount - 1
                        .Cells(dr, uzp.pos("日付", True)).Text = util.StrIF(uor = 2, upr, util.drLEFT(upr, 5))
                        If uor = 2 Then uqt = upr Else uqt = util.drLEFT(upr, 5)
                    End If
                    ' Each branch adds the record to its type's amount, count and uqa buckets,
                    ' then moves m잔액 and urp or urq; type codes not listed only affect the date
                    ' row.
                    If upv = 1 Then
                        uwk = uwk + PANVAT(uqd, uqe)
                        uxk = uxk + 1
                        uyk = uyk + uqa
                        ' Types 1 and 2 add the same PANVAT value to urp and urq, so they leave
                        ' both the net total and m잔액 unchanged.
                        urp = urp + PANVAT(uqd, uqe)
                        urq = urq + PANVAT(uqd, uqe)
                    ElseIf upv = 2 Then
                        uwl = uwl + PANVAT(uqd, uqe)
                        uxl = uxl + 1
                        uyl = uyl + uqa
                        urp = urp + PANVAT(uqd, uqe)
                        urq = urq + PANVAT(uqd, uqe)
                    ElseIf upv = 3 Then
                        ' Type 3 splits by the sign of uqa, and negative quantities are stored as
                        ' positive in uyn: uqa = -4 adds 4.
                        If uqa > 0 Then
                            uwm = uwm + PANVAT(uqd, uqe)
                            uxm = uxm + 1
                            uym = uym + uqa
                        Else
                            uwn = uwn + PANVAT(uqd, uqe)
                            uxn = uxn + 1
                            uyn = uyn + util.ABS(uqa)
                        End If
                        m잔액 += uqd + uqe
                        urp = urp + PANVAT(uqd, uqe)
                    ElseIf upv = 4 Then
                        uwo = uwo + PANVAT(uqd, uqe)
                        uxo = uxo + 1
                        uyo = uyo + uqa
                        m잔액 = m잔액 - (uqd + uqe)
                        urq = urq + PANVAT(uqd, uqe)
                    ElseIf upv = 5 Then
                        ' Types 5 and 6 move m잔액 by uqd alone, while the side total gets uqd +
                        ' uqe.
                        uwr = uwr + uqd + uqe
                        uxr = uxr + 1
                        uyr = uyr + uqa
                        m잔액 -= uqd
                        urq += uqd + uqe
                    ElseIf upv = 6 Then
                        uws = uws + uqd + uqe
                        uxs = uxs + 1
                        uys = uys + uqa
                        m잔액 += uqd
                        urp = urp + uqd + uqe
                    ElseIf upv = 7 Then
                        uwx = uwx + uqd + uqe
                        uxx = uxx + 1
                        uyx = uyx + uqa
                        urp = urp + uqd + uqe
                        urq = urq + uqd + uqe
                    ElseIf upv = 8 Then
                        ' Type 8 shares type 7's buckets uwx, uxx and uyx, but unlike type 7 it
                        ' lowers m잔액 and adds only to urq.
                        uwx = uwx + uqd + uqe
                        uxx = uxx + 1
                        uyx = uyx + uqa
                        m잔액 = m잔액 - (uqd + uqe)
                        urq = urq + uqd + uqe
                    ElseIf upv = 9 Then
                        uwt = uwt + uqd + uqe
                        uxt = uxt + 1
                        uyt = uyt + uqa
                        ' The side is chosen by the accumulated uwt after adding, not by this
                        ' record's sign. If uwt was 100 and this record is -30, uwt becomes 70, so
                        ' -30 goes into urp; m잔액 moves by the record either way.
                        If uwt > 0 Then
                            m잔액 += uqd + uqe
                            urp = urp + uqd + uqe
                        Else
                            m잔액 += uqd + uqe
                            urq += (uqd + uqe) * -1
                        End If
                    ElseIf upv = 11 Then
                        ' When mCust is on both sides, the record lands in both buckets and in urq
                        ' and urp but leaves m잔액 unchanged. When mCust is only upw it lowers m잔액,
                        ' when only upx it raises m잔액, and on neither side it still raises m잔액 by
                        ' uqd.
                        If mCust = upw And mCust = upx Then
                            uwv += uqd + uqe
                            uxv += 1
                            uyv = uyv + uqa
                            uww = uww + uqd
                            uxw += 1
                            uyw = uyw + uqa
                            urq += uqd + uqe
                            urp += uqd
                        ElseIf mCust = upw Then
                            uwv += uqd + uqe
                            uxv += 1
                            uyv = uyv + uqa
                            m잔액 = m잔액 - (uqd + uqe)
                            urq += uqd + uqe
                        ElseIf mCust = upx Then
                            uww = uww + uqd
                            uxw += 1
                            uyw = uyw + uqa
                            m잔액 += uqd
                            urp = urp + uqd
                        Else
                            m잔액 += uqd
                            urp = urp + uqd
                        End If
                    ElseIf upv = 12 Then
                        ' Type 12 mirrors type 11 with the roles of upw and upx swapped.
                        If mCust = upw And mCust = upx Then
                            uww = uww + uqd
                            uxw += 1
                            uyw = uyw + uqa
                            uwv += uqd + uqe
                            uxv += 1
                            uyv = uyv + uqa
                            urq += uqd + uqe
                            urp += uqd
                        ElseIf mCust = upw Then
                            uww = uww + uqd
                            uxw += 1
                            uyw = uyw + uqa
                            m잔액 += uqd
                            urp = urp + uqd
                        ElseIf mCust = upx Then
                            uwv += uqd + uqe
                            uxv += 1
                            uyv = uyv + uqa
                            m잔액 = m잔액 - (uqd + uqe)
                            urq += uqd + uqe
                        Else
                            m잔액 = m잔액 - (uqd + uqe)
                            urq += uqd + uqe
                        End If
                    ElseIf upv = 16 Or upv = 20 Then
                        uwu = uwu + uqd + uqe
                        uxu = uxu + 1
                        uyu = uyu + uqa
                        m잔액 = m잔액 - (uqd + uqe)
                        urq += uqd + uqe
                    ElseIf upv = 17 Then
                        uwy = uwy + uqd - uqe
                        uxy = uxy + 1
                        uyy = uyy + uqa
                        ' Types 17, 18 and 26 use uqd - uqe and touch the balance only when
                        ' svFJIJAN is 2; their buckets are filled regardless.
                        If svFJIJAN = 2 Then
                            m잔액 += uqd - uqe
                            urp += uqd - uqe
                        End If
                    ElseIf upv = 18 Then
                        uwz = uwz + uqd - uqe
                        uxz = uxz + 1
                        uyz = uyz + uqa
                        If svFJIJAN = 2 Then
                            m잔액 -= uqd - uqe
                            urq += uqd - uqe
                        End If
                    ElseIf upv = 19 Then
                        uxa = uxa + uqd - uqe
                        uya = uya + 1
                        uza = uza + uqa
                        ' Type 19 changes m잔액 only when mCust is upw and svFJIJAN is at most 1;
                        ' for other customers it adds to urp and urq alike, leaving the net
                        ' unchanged.
                        If mCust = upw Then
                            If svFJIJAN <= 1 Then
                                m잔액 += uqd - uqe
                                urp += uqd - uqe
                            End If
                        Else
                            urp += uqd - uqe
                            urq += uqd - uqe
                        End If
                    ElseIf upv = 22 Then
                        If uqa > 0 Then
                            uxc = uxc + PANVAT(uqd, uqe)
                            uyc = uyc + 1
                            uzc = uzc + uqa
                        Else
                            uxd = uxd + PANVAT(uqd, uqe)
                            uyd += 1
                            uzd = uzd + util.ABS(uqa)
                        End If
                        ' Types 22 and 23 always fill their buckets but leave the balance alone
                        ' when mCust is upw.
                        If mCust <> upw Then
                            m잔액 += uqd + uqe
                            urp = urp + PANVAT(uqd, uqe)
                        End If
                    ElseIf upv = 23 Then
                        uxe = uxe + PANVAT(uqd, uqe)
                        uye += 1
                        uze = uze + uqa
                        If mCust <> upw Then
                            m잔액 = m잔액 - (uqd + uqe)
                            urq = urq + PANVAT(uqd, uqe)
                        End If
                    ElseIf upv = 26 Then
                        uxf = uxf + uqd - uqe
                        uyf += 1
                        uzf = uzf + uqa
                        If svFJIJAN = 2 Then
                            ' The direction follows the sign of upx: a positive value raises the
                            ' balance, and zero or negative lowers it.
                            If upx > 0 Then
                                m잔액 += uqd - uqe
                                urp += uqd - uqe
                            Else
                                m잔액 -= uqd - uqe
                                urq += uqd - uqe
                            End If
                        End If
                    ElseIf upv = 28 Then
                        uyg += 1
                        uzg = uzg + uqa
                        ' Types 28 and 31 are mirror images decided by whether mCust is upw. Their
                        ' amount buckets uxg and uxj are signed and can go negative.
                        If mCust = upw Then
                            uxg += uqd
                            m잔액 += uqd
                            urp += uqd
                        Else
                            uxg -= uqd
                            m잔액 -= uqd
                            urq += uqd
                        End If
                    ElseIf upv = 29 Then
                        uxh += uqd + uqe
                        uyh += 1
                        uzh = uzh + uqa
                        m잔액 += uqd + uqe
                        urp += uqd + uqe
                    ElseIf upv = 30 Then
                        uxi += uqd + uqe
                        uyi += 1
                        uzi = uzi + uqa
                        m잔액 -= uqd + uqe
                        urq += uqd + uqe
                    ElseIf upv = 31 Then
                        uyj += 1
                        uzj = uzj + uqa
                        If mCust = upw Then
                            uxj = uxj - uqd
                            m잔액 -= uqd
                            urq += uqd
                        Else
                            uxj += uqd
                            m잔액 += uqd
                            urp += uqd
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
            ' Net period total is urp - urq, while the Data6 and Data7 columns show each side less
            ' urj and urk.
            .Cells(dr, uzp.pos("Data1", True)).Text = "計" + util.TRG(urp - urq, xxPICGUM)
            .Cells(dr, uzp.pos("Data2", True)).ColumnSpan = 4
            .Cells(dr, uzp.pos("Data6", True)).Text = util.TRG(urp - urj, xxPICGUM)
            .Cells(dr, uzp.pos("Data7", True)).Text = util.TRG(urq - urk, xxPICGUM)
            .RowCount += 1
            dr = .RowCount - 1
            ' Receivable balance is the net total plus uro plus urh: urp 500, urq 200, uro 100 and
            ' urh 50 give 450. m총잔액 is appended only when the checkbox is ticked.
            MyX = "売 掛 金 残 高　" + util.TRG(urp - urq + uro + urh, xxPICGUM)
            If ck현재잔액표시.Checked = True Then
                MyX += "   （ 現残高 " + util.TRG(m총잔액, xxPICGUM)
            End If
            .Cells(dr, uzp.pos("Data1", True)).Text = MyX
            .Cells(dr, uzp.pos("Data1", True)).ColumnSpan = .Columns.Count
            .RowCount += 1
            dr = .RowCount - 1
            ' Shows cash at both period ends, urh from the carried-forward row and uri, each
            ' labelled with the first two characters of its date bound.
            .Cells(dr, uzp.pos("Data1", True)).Text = util.drLEFT(uos, 2) + "現金　　" + util.TRG(urh, xxPICGUM) + "    " + util.drLEFT(uot, 2) + "現金　　" + util.TRG(uri, xxPICGUM)
            .Cells(dr, uzp.pos("Data1", True)).ColumnSpan = .Columns.Count
            If ck계좌번호.Checked = True Then
                .RowCount += 1
                dr = .RowCount - 1
                ' The bank account line comes from sv공급자대체 and spans the full width like the other
                ' footer rows.
                .Cells(dr, uzp.pos("Data1", True)).Text = sv공급자대체(F3으로설정, "", "", False, 0)
                .Cells(dr, uzp.pos("Data1", True)).ColumnSpan = .Columns.Count
            End If
        End With
    End Sub
End Class
