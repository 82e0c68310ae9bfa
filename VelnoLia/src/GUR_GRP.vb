''' <summary>
''' Collects a month range and one partner, then fills a frmPRINT sheet with one row per month for
''' that partner and shows it. On load the year spinners are limited to config.svSTARTYEAR through
''' the year after config.x가상시계, and the spinner handlers keep the start no later than the end.
''' bt거래처_Click, also reached by Enter in tb거래처, looks the partner up, stores mCust, and only then
''' enables bt인쇄. bt인쇄_Click reads all vouchers for the range once, then for each month reads that
''' month's summary record and passes the month's vouchers through MISU가상 or SA가상 to fill the row.
''' </summary>
Public Class GUR_GRP
    ''' <summary>
    ''' Selects the 매입 branch or the other branch for the lookup, column layout and SQL;
    ''' rd거래처_CheckedChanged replaces it with its own label text.
    ''' </summary>
    Public WORK As String = 매출

    Public mCust As Integer
    Public mCustName As String

    ''' <summary>
    ''' Passed to G_EDIT; cleared only for the lookup started by Enter in tb거래처, and set back to
    ''' True after every lookup.
    ''' </summary>
    Private Get코드 As Boolean = True


    ''' <summary>
    ''' The cYEAR values are drLeft prefixes of sDAY1 and sDAY2; the SQL appends ".01" and ".31" to
    ''' them to form day bounds, and the month loop compares against cYEAR2.
    ''' </summary>
    Private cYEAR1, cMONTH1, cYEAR2, cMONTH2 As String
    Private sDAY1, sDAY2 As String
    ''' <summary>
    ''' Passed to config.DemoCheck and then to UNION_ALL_전표.
    ''' </summary>
    Private mMonth1, mMonth2 As Integer
    Private frmPRINT거래처매입자료 As frmPRINT

    Private Sub GUR_GRP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets GUR_GRP_KeyUp see Escape even while a child control has focus.
        Me.KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt거래처, bt인쇄, bt종료)
        End If

        ' Setting Minimum and Maximum first clamps the designer's value into the new range, so the
        ' following Value assignment always lands inside it.
        Me.tbYear1.Minimum = config.svSTARTYEAR
        Me.tbYear1.Maximum = config.x가상시계.Year + 1
        Me.tbYear1.Value = config.x가상시계.Year
        Me.tbMonth1.Value = 1

        Me.tbYear2.Minimum = config.svSTARTYEAR
        Me.tbYear2.Maximum = config.x가상시계.Year + 1
        Me.tbYear2.Value = config.x가상시계.Year
        Me.tbMonth2.Value = config.x가상시계.Month

        ' Stays disabled until bt거래처_Click resolves a partner with a positive key.
        bt인쇄.Enabled = False
    End Sub


    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' sDAY1 is day 01 of the start month, and sDAY2 is ENDDAY of day 01 of the end month, so a
        ' range from month 3 to month 5 covers all of months 3, 4 and 5.
        sDAY1 = cYY(tbYear1.Value) & "." & STRZERO(tbMonth1.Value, 2) & ".01"
        sDAY2 = ENDDAY(cYY(tbYear2.Value) & "." & STRZERO(tbMonth2.Value, 2) & ".01")
        If config.DemoCheck(sDAY1, sDAY2, mMonth1, mMonth2, True) = False Then Exit Sub

        cYEAR1 = drLeft(sDAY1, 5)
        cYEAR2 = drLeft(sDAY2, 5)
        ' The report stops here, before the preview form exists, if MISUCHECK returns False.
        If MISUCHECK(매출, cYEAR2, Nothing) = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        frmPRINT거래처매입자료 = New frmPRINT
        ' The preview is registered in config.al독립폼 as soon as it is created, before any data is
        ' read.
        config.al독립폼.Add(New Object() {frmPRINT거래처매입자료, ""})

        Dim sCONN, sSQL, sCUST As String
        Dim dtTMP, dt전표 As DataTable

        Dim I, pi As Integer
        Dim curMISU_BAKI, curMISU, curSA_BAKI, curSA, nMISUT_BAKI As Decimal

        If WORK = 매입 Then
            sCUST = I_CUST
            With frmPRINT거래처매입자료
                ' Seven columns in order; the first, 소팅기준, has no picture format.
                .spFIELD = { _
                {"소팅기준", "", ""}, _
                {"순  번", config.xxPICGUM, COL_SERIES}, _
                {I_CUST, config.xxPICGUM, ""}, _
                {NM_CUST, config.xxPICGUM, ""}, _
                {"월이월미지급금", config.xxPICGUM, ""}, _
                {"월매입액", config.xxPICGUM, ""}, _
                {"금월지급액", config.xxPICGUM, ""}}
            End With
        Else
            sCUST = I_SACUST
            With frmPRINT거래처매입자료
                .spFIELD = { _
                {"소팅기준", "", ""}, _
                {"순  번", config.xxPICGUM, COL_SERIES}, _
                {I_SACUST, config.xxPICGUM, ""}, _
                {NM_SACUST, config.xxPICGUM, ""}, _
                {"월이월미수금", config.xxPICGUM, ""}, _
                {"월매출액", config.xxPICGUM, ""}, _
                {"금월수금액", config.xxPICGUM, ""}}
            End With
        End If
        ' Zero rows and zero columns: no extended fields.
        frmPRINT거래처매입자료.spEXTEND = New String(-1, -1) {}

        frmPRINT거래처매입자료.Text = WORK & " 년월현황"
        frmPRINT거래처매입자료.Title = Me.Text

        frmPRINT거래처매입자료.c환경폭디폴트 = "거래처별 년월 매입/매출 현황"
        frmPRINT거래처매입자료.c환경폰트디폴트 = "순번=7.6#월이월미지급금=14.64#월매입액=14.64#금월지급액=14.64#" & _
        "순번=7.13#월이월미지급금=14.46#월매입액=14.46#금월지급액=14.46"

        frmPRINT거래처매입자료.SubTitle = New String() {tb거래처.Text & "   " & cYEAR1 & " ~ " & cYEAR2}
        ' Called only after the fields, titles and width and font defaults above have been
        ' assigned.
        frmPRINT거래처매입자료.fp정의(False, True)

        sCONN = config.ConnStr
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(sCONN) : conn.Open()
        ' 년월 전표총합---------------------------------------------------------------------------------
        Dim daTMP As OleDb.OleDbDataAdapter
        If WORK = 매입 Then
            ' Joins partner, voucher, payment record and detail lines for mCust with 매입매출구분 = 1
            ' inside the day bounds; GROUP BY over every selected column merges identical detail
            ' rows into one.
            sSQL = "SELECT A.MISUKEY,  B.공급가, B.부가세액, B.금액, B.합계금액 " & _
               "FROM (거래처 A INNER JOIN (전표 INNER JOIN 지급내역 ON 전표.전표KEY = 지급내역.전표KEY) ON A.거래처KEY = 전표.거래처KEY) INNER JOIN 세부내역 B ON 전표.전표KEY = B.전표KEY " & _
               "WHERE (((A.거래처KEY)=" & mCust & ") AND ((전표.거래처KEY)=" & mCust & ") AND ((전표.매입매출구분)=1) AND ((전표.일자)>='" & cYEAR1 & ".01') AND ((전표.일자)<='" & cYEAR2 & ".31')) " & _
               "GROUP BY A.MISUKEY, B.공급가, B.부가세액, B.금액, B.합계금액 " & _
               "ORDER BY A.MISUKEY"
        Else
            sSQL = "SELECT A.MISUKEY,  B.공급가, B.부가세액, B.금액, B.합계금액 " & _
                   "FROM (거래처 A INNER JOIN (전표 INNER JOIN 수금내역 ON 전표.전표KEY = 수금내역.전표KEY) ON A.거래처KEY = 전표.거래처KEY) INNER JOIN 세부내역 B ON 전표.전표KEY = B.전표KEY " & _
                   "WHERE (((A.거래처KEY)=" & mCust & ") AND ((전표.매입매출구분)=1) AND ((전표.일자)>='" & cYEAR1 & ".01') AND ((전표.일자)<='" & cYEAR2 & ".31')) " & _
                   "GROUP BY A.MISUKEY, B.공급가, B.부가세액, B.금액, B.합계금액 " & _
                   "ORDER BY A.MISUKEY"
        End If

        ' The combined query is read once into dt전표, which every month of the loop reuses through
        ' its DefaultView.
        sSQL = UNION_ALL_전표(mMonth1, mMonth2, sSQL, 1)
        Try
            daTMP = New OleDb.OleDbDataAdapter(sSQL, conn)
            dt전표 = New DataTable : daTMP.Fill(dt전표)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            conn.Close()
            P미리보기해제()
            MsgBox(ex.Message) : Exit Sub
        End Try

        '------------------------------------------------------------------------------------------------
        Dim i년 As Integer = CTOD(sDAY1).Year
        ' i년 and j월 start at the first month; s년월 advances one month per pass and is compared to
        ' cYEAR2 as a string.
        Dim j월 As Integer = CTOD(sDAY1).Month
        Dim s년월 As String = cYEAR1
        ' Clearing the rows means only this run's months appear; pi always holds the index of the
        ' last row added.
        frmPRINT거래처매입자료.fpS.RowCount = 0

        Do While s년월 <= cYEAR2
            ' 1건의 합계를 구한다 ------------------------------------------------------
            sSQL = "SELECT * FROM " & sCUST & drLeft(s년월, 2) & " WHERE 거래처KEY = " & mCust
            Try
                daTMP = New OleDb.OleDbDataAdapter(sSQL, conn)
                dtTMP = New DataTable : daTMP.Fill(dtTMP)
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                conn.Close()
                P미리보기해제()
                MsgBox(ex.Message) : Exit Sub
            End Try

            ' A sheet row is added only when the partner has a summary record for that month, and
            ' only its first record is read.
            If dtTMP.Rows.Count > 0 Then
                With frmPRINT거래처매입자료
                    .fpS.RowCount += 1 : pi = .fpS.RowCount - 1
                    Dim dr As DataRow = dtTMP.Rows(0)
                    ' Carry equals 전월미지급이월 plus 총금액01 up to the current month's column; for
                    ' example, j월 = 3 with carry 100 and monthly amounts 10, 20 and 30 gives 160.
                    nMISUT_BAKI = dr.Item("전월미지급이월")
                    For I = 1 To j월
                        nMISUT_BAKI += dr("총금액" & STRZERO(I, 2))
                    Next
                    .fpS.Cells(pi, .pos("순번", True)).Text = s년월
                    .fpS.Cells(pi, .pos(I_CUST, True)).Text = TRG(CDec(dr("총금액" & STRZERO(j월, 2))), config.xxPICGUM)
                    .fpS.Cells(pi, .pos(NM_CUST, True)).Text = TRG(nMISUT_BAKI, config.xxPICGUM)
                    dr = Nothing
                End With
            End If

            ' 전표총합(dt전표)에서 거래처별 금액 - 부가세 - 현금 -> 지급내역 
            ' DataView.RowFilter명령을 이용하면 아주 간단하다.
            dt전표.DefaultView.RowFilter = "일자 LIKE '" & s년월 & "%'"

            ' All four accumulators are zeroed each month, so the written values cover this
            ' month's vouchers only.
            curMISU_BAKI = 0 : curMISU = 0 : curSA_BAKI = 0 : curSA = 0
            Dim r As DataRowView
            Dim i금액구분, 부가세여부, 합계금액부호 As Integer
            Dim n공급가, n합계금액 As Decimal
            ' SA가상 receives only the kind and the two amounts, while MISU가상 also takes the VAT
            ' flag and the total's sign.
            For I = 0 To dt전표.DefaultView.Count - 1
                r = dt전표.DefaultView(I)
                i금액구분 = r("매입매출구분")
                부가세여부 = r("부가세여부")
                합계금액부호 = r("합계금액부호")
                n공급가 = r("공급가")
                n합계금액 = r("합계금액")
                If WORK = 매입 Then
                    MISU가상(i금액구분, 부가세여부, 합계금액부호, n공급가, n합계금액, 0, curMISU_BAKI, curMISU, curSA, curSA_BAKI)
                Else

                    SA가상(i금액구분, n공급가, n합계금액, 0, curMISU_BAKI, curMISU, curSA, curSA_BAKI)
                End If
                r = Nothing
            Next

            ' The four accumulators go into row pi, only when this month's summary record added
            ' that row.
            If dtTMP.Rows.Count > 0 Then
                frmPRINT거래처매입자료.fpS.Cells(pi, frmPRINT거래처매입자료.pos(NM_SACUST, True)).Text = TRG(curMISU_BAKI, config.xxPICGUM)
                frmPRINT거래처매입자료.fpS.Cells(pi, frmPRINT거래처매입자료.pos(SACUST_REF, True)).Text = TRG(curSA_BAKI, config.xxPICGUM)
                frmPRINT거래처매입자료.fpS.Cells(pi, frmPRINT거래처매입자료.pos(ADDR_SACUST, True)).Text = TRG(curMISU, config.xxPICGUM)
                frmPRINT거래처매입자료.fpS.Cells(pi, frmPRINT거래처매입자료.pos(TEL_SACUST, True)).Text = TRG(curSA, config.xxPICGUM)
            End If

            ' Rolls over after December: j월 13 becomes 1 and i년 increases by one.
            j월 += 1 : If j월 > 12 Then i년 += 1 : j월 = 1
            s년월 = cYY(i년) & "." & STRZERO(j월, 2)
        Loop


        ' The connection is closed first; with no rows the preview is left unshown.
        conn.Close()
        If frmPRINT거래처매입자료.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            P미리보기해제()
            MsgBox("대상건이 없습니다.") : Exit Sub
        End If

        frmPRINT거래처매입자료.P합계출력(frmPRINT거래처매입자료.fpS, 0)
        Me.Cursor = Cursors.Arrow
        ' The preview becomes an MDI child only when the 시험버전 setting equals 0.
        If cfg숫자(환경파일구분_일반, "시험버전", "") = 0 Then frmPRINT거래처매입자료.MdiParent = config.n메인폼
        frmPRINT거래처매입자료.Show()
    End Sub

    Private Sub P미리보기해제()
        For k As Integer = config.al독립폼.Count - 1 To 0 Step -1
            If config.al독립폼(k)(0) Is frmPRINT거래처매입자료 Then config.al독립폼.RemoveAt(k)
        Next
        frmPRINT거래처매입자료.Dispose()
    End Sub

    Private Sub rd거래처_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd거래처.CheckedChanged
        If rd거래처.Checked Then
            WORK = "거래처별"
        Else
            WORK = "사원별"
        End If

        gb거래처.Text = WORK
        bt거래처.Text = WORK & " N/O"

        tb거래처.Focus()
    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tb거래처.KeyUp
        ' Only Enter (key value 13) starts a lookup.
        If e.KeyValue <> 13 Then Exit Sub
        e.Handled = True
        Get코드 = False
        Call bt거래처_Click(sender, e)
    End Sub

    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Me.Cursor = Cursors.WaitCursor
        gb기간.Focus()
        ' Cleared before the lookup, so a cancelled lookup leaves mCust at 0 and bt인쇄 disabled.
        mCust = 0 : bt인쇄.Enabled = False

        Dim sReturn() As String
        If WORK = 매입 Then
            sReturn = G_EDIT(0, tb거래처.Text, False, Get코드, False, False)
        Else
            sReturn = S_EDIT(0, tb거래처.Text, False, False)
        End If
        Get코드 = True
        ' A positive key means a partner was chosen; otherwise the fields keep their values and
        ' bt인쇄 stays disabled.
        If sReturn(0) > 0 Then
            mCust = sReturn(0) : mCustName = sReturn(1)
            tb거래처.Text = sReturn(1)
            bt인쇄.Enabled = True : bt인쇄.Focus()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tbYear1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbYear1.ValueChanged
        ' Keeps the years at most one apart and the start no later than the end, moving the end
        ' year when the start year changes.
        If tbYear2.Value - tbYear1.Value > 1 Then
            tbYear2.Value = tbYear1.Value
        End If
        If tbYear1.Value > tbYear2.Value Then
            tbYear2.Value = tbYear1.Value
        End If

        tbMonth1_ValueChanged(sender, e)
    End Sub

    Private Sub tbYear2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbYear2.ValueChanged
        ' Same rules as tbYear1_ValueChanged, but here the start year is moved to follow the end
        ' year.
        If tbYear2.Value - tbYear1.Value > 1 Then
            tbYear1.Value = tbYear2.Value
        End If
        If tbYear1.Value > tbYear2.Value Then
            tbYear1.Value = tbYear2.Value
        End If

        tbMonth2_ValueChanged(sender, e)
    End Sub

    Private Sub tbMonth2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMonth2.ValueChanged
        ' Within a single year, lowering the end month pulls the start month down to match.
        If tbYear1.Value = tbYear2.Value And tbMonth1.Value > tbMonth2.Value Then
            tbMonth1.Value = tbMonth2.Value
        End If
    End Sub

    Private Sub tbMonth1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMonth1.ValueChanged
        ' Within a single year, raising the start month past the end month pushes the end month up
        ' to match.
        If tbYear1.Value = tbYear2.Value And tbMonth1.Value > tbMonth2.Value Then
            tbMonth2.Value = tbMonth1.Value
        End If
    End Sub


    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    Private Sub GUR_GRP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape closes the dialog; every other key is ignored.
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True : Me.Close()

        End Select
    End Sub
End Class
