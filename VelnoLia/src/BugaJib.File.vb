Imports MSDataProcess

Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form

    Private Sub file_출고읽기()
        '출고정보-------------------------------------------------------
        lb상태.Text = "출고전표 Update중..."

        ' When WORK is "매출" only '출고' rows are taken; otherwise svHAJO_JAN = 1 widens the filter
        ' to both '출고' and '_출고', and any other value keeps only '_출고'.
        If WORK = "매출" Then
            wk = "and a.work='출고'"
        Else
            If svHAJO_JAN = 1 Then
                wk = "and (a.work='출고' or a.work = '_출고')"
            Else
                wk = "and a.work='_출고'"
            End If
        End If

        ' Combo index 0 to 3 maps to key구분 1 to 4, and each picks the column that the cc fragment
        ' compares. If nothing is selected, key구분 is 0, no case matches and cc is left as it was.
        key구분 = cb조건.SelectedIndex + 1
        Select Case key구분
            Case 1
                cc = " and a.ip_cc = "
            Case 2
                cc = " and left(a.code,1) = "
            Case 3
                cc = " and left(a.pummok,2) = "
            Case 4
                cc = " and a.code = "
        End Select

        ' One_Day gathers rows across every fiscal year from B회계년도1 to B회계년도2, because each Fill
        ' appends to the same table. Each year's table name is util.cYY(i) followed by "jepum".
        ' The join with daebunho on code and hoesa limits rows to d일자 between SV_BDATE1 and
        ' SV_BDATE2, compared as quoted strings.
        Dim One_Day As New DataTable
        For i As Integer = B회계년도1 To B회계년도2
            Dim gtmp As String = "select a.ip_cc, a.code, a.jepum_qty as pl_qty," & _
            " a.jepum_juga as pl_amt," & _
            " a.pummok as pl_pummok " & _
            " from [" & util.cYY(i) & "jepum" & "] a with(nolock), daebunho b with(nolock)" & _
            " where a.code = b.code and a.hoesa = b.hoesa and b.d일자 >= '" & SV_BDATE1 & "'" & _
            " and b.d일자 <= '" & SV_BDATE2 & "' " & cc & wk

            Dim da1 As New OleDb.OleDbDataAdapter(gtmp, drCN)
            ' On any query failure the connection is closed, Fctr(False) is called, the message
            ' is shown and the method returns before any list is touched, so rows filled for
            ' earlier years are dropped.
            Try
                da1.Fill(One_Day)
            Catch ex As System.Exception
                drCN.Close()
                Fctr(False)
                MsgBox(ex.Message)
                Return
            End Try
        Next

        PBar1.Maximum = One_Day.Rows.Count
        PBarCount = 0

        For i As Integer = 0 To One_Day.Rows.Count - 1
            PBarCount += 1
            Dim row As DataRow = One_Day.Rows(i)
            Dim code As String
            Dim pummok, ip_cc, op_cc, d거래코드 As Integer
            Dim pl_qty, pl_amt As Decimal
            Dim cc1 As Integer
            Dim c부서명, c사업자1, c사업자2, c관리코드, c현금, c수표, pdcode As String

            ' Columns are read by name and converted implicitly to Integer or Decimal, so a DBNull
            ' in any of them throws here rather than becoming zero.
            d거래코드 = row("d거래코드")
            code = row("code")
            pummok = row("pl_pummok")
            ip_cc = row("ip_cc")
            op_cc = row("op_cc")
            pl_amt = row("pl_amt")
            pl_qty = row("pl_qty")

            row = Nothing
            ' For d거래코드 22 or 23 the department is looked up by op_cc, otherwise by ip_cc. cc1
            ' takes that code only when arrBuseo.Find returns an index, else 0, and the same index
            ' feeds the field lookups below.
            If d거래코드 = 22 Or d거래코드 = 23 Then
                index = arrBuseo.Find(op_cc)
                If index > -1 Then
                    cc1 = op_cc   '부서
                Else
                    cc1 = 0
                End If
            Else
                index = arrBuseo.Find(ip_cc)
                If index > -1 Then
                    cc1 = ip_cc   '부서
                Else
                    cc1 = 0
                End If
            End If
            If index > -1 Then
                c부서명 = NullToStr(arrBuseo(index)("부서명"))
                c사업자1 = NullToStr(arrBuseo(index)("사업자번호1")).TrimEnd
                c사업자2 = NullToStr(arrBuseo(index)("사업자번호2")).TrimEnd
                c관리코드 = NullToStr(arrBuseo(index)("관리코드"))
                c현금 = NullToStr(arrBuseo(index)("현금"))
                c수표 = NullToStr(arrBuseo(index)("수표"))
            Else
                c부서명 = ""
                c사업자1 = ""
                c사업자2 = ""
                c관리코드 = ""
                c현금 = ""
                c수표 = ""
            End If
            '---------------------------------------------------
            If SUBS(c사업자2, 4, 1) = "-" Or rd거래코드.Checked = True _
            Or rd관리코드.Checked = True Then
                ' The match key follows the radio choice: rd사업번호 matches 사업자번호2 in A_SAUP, rd관리코드
                ' matches 사업자번호1 in A_GWAN, and otherwise cc1 is matched in A_BUSEO. All A_ lists
                ' are appended together, so position i means the same partner in each.
                If rd사업번호.Checked = True Then
                    index = A_SAUP.IndexOf(c사업자2)
                ElseIf rd관리코드.Checked = True Then
                    index = A_GWAN.IndexOf(c사업자1)
                Else
                    index = A_BUSEO.IndexOf(cc1)
                End If
                ' A new key appends one entry to every parallel list with a zero slip count in
                ' A_MAEC. An existing key adds to its totals, so two rows with pl_amt 1000 and 500
                ' leave 1500 in A_JAN.
                If index = -1 Then
                    A_SAUP.Add(c사업자2)
                    A_GWAN.Add(c사업자1)
                    A_BUSEO.Add(cc1)
                    A_NAME.Add(c부서명)
                    A_CASH.Add(c관리코드)
                    A_CHIT.Add(c현금)
                    A_JAN.Add(pl_amt)
                    A_AMT.Add(pl_qty)
                    A_MAEC.Add(0)

                    index = A_MAEC.Count
                Else
                    A_JAN(index) += pl_amt
                    A_AMT(index) += pl_qty
                End If
                '----------------------------------------------------------


                If rd매입.Checked = True And ck전표포함.Checked = True Then
                    index = A_JEONPY.IndexOf(ASPACE(c사업자2, 12) & code & _
                                drSTR(pummok, 3))
                    If index = -1 Then
                        A_JEONPY.Add(ASPACE(c사업자2, 12) & code & _
                                drSTR(pummok, 3))
                    End If
                End If
            Else
                '거래처장부--------------------------------------------------------
                If SUBS(c사업자2, 7, 1) = "-" Then
                    index = A_SAUP_jan.IndexOf(c사업자2)
                    pdcode = c사업자2
                Else
                    index = A_SAUP_jan.IndexOf(c수표)
                    pdcode = c수표
                End If
                If index = -1 Then
                    A_SAUP_jan.Add(pdcode)
                    A_NAME_jan.Add(c부서명)
                    A_CASH_jan.Add(c관리코드)
                    A_CHIT_jan.Add(c현금)
                    A_JAN_jan.Add(pl_amt)
                    A_AMT_jan.Add(pl_qty)
                Else
                    A_JAN_jan(index) += pl_amt
                    A_AMT_jan(index) += pl_qty
                End If
                '-------------------------------------------------------------------
            End If
        Next

        ' For each partner in A_SAUP, every A_JEONPY entry whose first 12 characters equal that
        ' key adds 1 to A_MAEC at the same position. This costs A_SAUP.Count times A_JEONPY.Count
        ' comparisons.
        If rd매입.Checked = True And ck전표포함.Checked = True Then
            lb상태.Text = "출고전표+1건..."

            PBar1.Maximum = A_SAUP.Count
            PBarCount = 0
            For i As Integer = 0 To A_SAUP.Count - 1
                PBarCount += 1
                For ii As Integer = 0 To A_JEONPY.Count - 1
                    If A_SAUP(i) = drLEFT(A_JEONPY(ii), 12) Then
                        A_MAEC(i) += 1
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Order matters: the dates are stored first, DemoCheck returning False stops before any file
    ''' exists, and a cancelled dialog stops before file_설정. The header is written, then a 매입 pass
    ''' and a 매출 pass each fill the lists and write their lines and totals through file_건별.
    ''' </summary>
    Private Sub bt파일작성_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt파일작성.Click
        '-----------------------------------------------------------------------
        Dim sp As String = ""

        SV_BDATE1 = DTOC(dt1.Value, False, 0)
        SV_BDATE2 = DTOC(dt2.Value, False, 0)
        If Not DemoCheck(SV_BDATE1, SV_BDATE2, B회계년도1, B회계년도2, True) Then Return
        SV_BYY1 = YEAR4(SV_BDATE1)
        SV_BYY2 = YEAR4(SV_BDATE2)


        Dim ms As String
        ' The default file name joins the SUBS pieces of svCOMPNO at 1/3, 5/2, 8/2 and 10/3,
        ' skipping positions 4 and 7.
        ms = "부가율신고_" & SUBS(svCOMPNO, 1, 3) & SUBS(svCOMPNO, 5, 2) & SUBS(svCOMPNO, 8, 2)
        ms &= "_" & SUBS(svCOMPNO, 10, 3)
        SaveFile.FileName = ms
        If SaveFile.ShowDialog() = DialogResult.Cancel Then Return
        file_설정()

        Dim outFile As New System.IO.FileStream(SaveFile.FileName, _
              System.IO.FileMode.Create)
        Dim outSW As New System.IO.StreamWriter(outFile)
        Try


        '---헤드
        sp = "01" & SUBS(svCOMPNO, 1, 3) & SUBS(svCOMPNO, 5, 2) & _
                SUBS(svCOMPNO, 8, 5) & prtASPACE(svCOMPANY, 30, "") & _
                prtASPACE(svCOMPMAN, 15, "") & prtASPACE(svCOMPJUSO, 45, "") & _
                prtASPACE(svCOMPUP, 17, "") & prtASPACE(svCOMPJONG, 25, "") & _
                STRT(SV_BDATE1 & SV_BDATE2 & DTOC(x가상시계, False, 0), "", "") & _
                SPACE(9)
        ' The header record is "01", then the company number pieces, then company fields padded by
        ' prtASPACE to 30, 15, 45, 17 and 25. Both period dates and the DTOC of x가상시계 follow, then
        ' 9 spaces.
        outSW.WriteLine(sp)

        '매입내역부표
        WORK = "매입"
        ' Each pass sets WORK and bil_doc before File_Clear and file_read1, so the read picks that
        ' pass's records. In the 매출 pass file_출고읽기 runs with WORK already "매출", so it takes only
        ' '출고' rows.
        bil_doc = 1
        File_Clear()  'array clear
        file_read1()  '매입전표 읽기
        file_건별(outSW)

        WORK = "매출"
        bil_doc = 2
        File_Clear()
        file_read1()
        If rd매입.Checked = True And ck전표포함.Checked = True Then
            file_출고읽기() ' + 1건 
        End If

        file_건별(outSW)
        Finally
            ' Closing the StreamWriter flushes it and also closes outFile.
            outSW.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A_ entries are merged into the B_ lists by A_SAUP key, and one line is written per B_ entry.
    ''' A totals record follows, chosen by WORK. The B_ lists and the sum_ fields are only added to
    ''' here, never reset.
    ''' </summary>
    Private Sub file_건별(ByVal OSW As System.IO.StreamWriter)
        '--------------------------------------------------------
        Dim sp As String = ""
        Dim cc, index As Integer
        Dim iv_svcomp As String

        ' iv_svcomp comes from the "I/V회사명" setting. Its first 2 and next 3 characters surround
        ' the 매입 or 매출 word on each line.
        iv_svcomp = cfgRead("I/V회사명", "", "")

        For i As Integer = 0 To A_SAUP.Count - 1
            '부서별 업체인덱스  
            index = B_SAUP.IndexOf(A_SAUP(i))
            If index = -1 Then
                B_SAUP.Add(A_SAUP(i))
                B_SAUPNAME.Add(A_NAME(i))
                B_GWANNAME.Add(A_CASH(i))
                B_GWANCODE.Add(A_CHIT(i))
                B_CASH.Add(A_JAN(i))
                B_CHIT.Add(A_AMT(i))
                B_GCOUNT.Add(A_MAEC(i))
            Else
                B_CASH(index) += A_JAN(i)
                B_CHIT(index) += A_AMT(i)
                B_GCOUNT(index) += A_MAEC(i)
            End If
            sum_maech += ROUND(A_JAN(i), 0)
            sum_maeip += ROUND(A_AMT(i), 0)
            sum_count += A_MAEC(i)
        Next

        For i As Integer = 0 To B_SAUP.Count - 1
            ' cc is 14 minus the length of PSTR of the amount, written as 2 digits; if PSTR
            ' returns 9 characters, cc is 5. Each line carries sequence i+1 as 4 digits (0001
            ' first), the key padded to 10, and that partner's slip count from B_GCOUNT.
            cc = 14 - PSTR(B_CASH(i)).Length
            sp = StrIF(WORK = "매입", "21", "22") & SUBS(svCOMPNO, 1, 3) & SUBS(svCOMPNO, 5, 2) & SUBS(svCOMPNO, 8, 5) & _
                    STRZERO(i + 1, 4) & ASPACE(STRT(B_SAUP(i), "", ""), 10) & prtASPACE(B_SAUPNAME(i), 30, "") & _
                    prtASPACE(B_GWANNAME(i), 17, "") & prtASPACE(B_GWANCODE(i), 20, "") & _
                    SPACE(5) & STRZERO(B_GCOUNT(i), 7) & STRZERO(cc, 2) & STRZERO(B_CASH(i), 14) & STRZERO(B_CHIT(i), 13) & _
                    SUBS(iv_svcomp, 1, 2) & StrIF(WORK = "매입", "매입", "매출") & SUBS(iv_svcomp, 3, 3) & SPACE(28)
            OSW.WriteLine(sp)
        Next

        ' A "23" totals record for 매입 adds the A_SAUP_ju count and the sum_ju blocks, plus a block
        ' of zeros. A "24" record for 매출 carries only the main counts and sums, followed by 116
        ' spaces.
        If WORK = "매입" Then
            sp = "23" & SUBS(svCOMPNO, 1, 3) & SUBS(svCOMPNO, 5, 2) & SUBS(svCOMPNO, 8, 5) & _
            STRZERO(B_SAUP.Count, 7) & STRZERO(sum_count, 7) & STRZERO(sum_maech, 15) & _
            STRZERO(sum_maeip, 14) & _
            STRZERO(A_SAUP_ju.Count, 7) & STRZERO(sum_jucount, 7) & STRZERO(sum_juip, 15) & _
            STRZERO(sum_jucash, 14) & _
            STRZERO(Decimal.Zero, 7) & STRZERO(Decimal.Zero, 7) & STRZERO(Decimal.Zero, 15) & _
            STRZERO(Decimal.Zero, 14) & SPACE(30)
            OSW.WriteLine(sp)
        Else
            sp = "24" & SUBS(svCOMPNO, 1, 3) & SUBS(svCOMPNO, 5, 2) & SUBS(svCOMPNO, 8, 5) & _
            STRZERO(B_SAUP.Count, 7) & STRZERO(sum_count, 7) & STRZERO(sum_maech, 15) & _
            STRZERO(sum_maeip, 14) & SPACE(116)
            OSW.WriteLine(sp)
        End If

    End Sub

    Private Sub BugaJib_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form; other keys do nothing.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub


    ''' <summary>
    ''' Both radios route here, so WORK, the title and whether ck전표포함 can be used always follow
    ''' rd매출.
    ''' </summary>
    Private Sub rd매입_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd매입.CheckedChanged, rd매출.CheckedChanged

        If rd매출.Checked Then
            WORK = "매출"
            ck전표포함.Enabled = False
        Else
            WORK = "매입"
            ck전표포함.Enabled = True
        End If
        Me.Text = WORK & "처리"
    End Sub

    Private Sub ck전체사업자_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck전체사업자.CheckedChanged
        ' While ck체크중 is False the change is ignored, so cb복수공급자선택 keeps its current state.
        If Not ck체크중 Then Return
        cb복수공급자선택.Enabled = Not ck전체사업자.Checked
    End Sub

    Private Sub rd선택_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd1_12.CheckedChanged, _
        rd임의.CheckedChanged, rd1_3.CheckedChanged, rd4_6.CheckedChanged, rd7_12.CheckedChanged, _
        rd1_6.CheckedChanged, rd7_9.CheckedChanged, rd10_12.CheckedChanged, rd거래코드.CheckedChanged, _
        rd사업번호.CheckedChanged, rd발행분면세.CheckedChanged, rd발행분부가세.CheckedChanged, _
        rd발행분전체.CheckedChanged, rd매입.CheckedChanged, rd매출.CheckedChanged, ck전표포함.CheckedChanged, _
        rd상호순.CheckedChanged, rd사업번호순.CheckedChanged, ck전자계산서용.CheckedChanged, _
        ck카드대장연동.CheckedChanged, rd관리코드.CheckedChanged, ck전체사업자.CheckedChanged
        ' Every control in arr_ctl is recoloured, not only the sender: checked ones turn blue and
        ' the rest black.
        If Not ck체크중 Then Return
        For i As Integer = 0 To arr_ctl.Length - 1
            If arr_ctl(i).checked Then
                arr_ctl(i).ForeColor = Color.Blue
            Else
                arr_ctl(i).ForeColor = Color.Black
            End If
        Next

    End Sub

    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub
    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            ' The month comes from the first 8 characters of DTOC of x가상시계 plus "01", and the end
            ' date from ENDDAY. Any failure is swallowed, leaving the dates as they were or only
            ' partly set.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계)))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            ' dt2 is derived from dt1 after it moves, so dt1 must be set first.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1)), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value)))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
        ' DayOfWeek counts Sunday as 0. On a Wednesday (3), dt1 moves back 3+7=10 days to the
        ' previous week's Sunday, and dt2 becomes the Saturday after it.
        Dim ww As Integer = dt1.Value.DayOfWeek

        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * ww - 7)))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Steps back one day from the current dt1, so repeated clicks keep going back.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1)))
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click
        ' Spans Sunday to Saturday around x가상시계. On a Thursday (4), that is 4 days back and 2 days
        ' forward.
        Dim ww As Integer = x가상시계.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * ww)))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - ww)))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' Both dates use the first four characters of DTOC with False and 0, followed by "-01-01"
            ' and "-12-31".
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

End Class
