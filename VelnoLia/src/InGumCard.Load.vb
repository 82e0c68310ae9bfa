Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Partial Public Class InGumCard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load sets p대화결과 to Cancel before anything else, so the form closes with Cancel unless p대화결과 is
    ''' changed after loading.
    ''' </summary>
    Private Sub InGumCard_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.DialogResult = p대화결과
    End Sub

    Private Sub InGumCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If 현재화면_시험모드실행() Then Exit Sub


        p대화결과 = Windows.Forms.DialogResult.Cancel

        Call 카드단말기Dll다운로드() '카드단말기와 연결이 되었을 경우 Dll파일을 다운로드한다.

        ' Each numeric configuration value turns its checkbox on when it is non-zero;
        ' CARDPRINT_ONLYDATA is compared as a string and counts as on for anything except "0".
        ck공급자용인쇄.Checked = BooIF(cfg숫자(CARDPRINT) = 0, False, True)
        ' The approval-data-only option can be chosen only when supplier-copy printing was on at
        ' load.
        ck승인내역만인쇄.Enabled = ck공급자용인쇄.Checked
        ck승인내역만인쇄.Checked = BooIF(cfgRead("CARDPRINT_ONLYDATA", "", "") = "0", False, True)
        ck품목외발행.Checked = BooIF(cfg숫자(ITEMEXCEPT) = 0, False, True)
        ck품목관리코드인쇄.Checked = BooIF(cfg숫자(ITEMCODE) = 0, False, True)
        ck면세전용.Checked = BooIF(cfg숫자(면세전용) = 0, False, True)


        Select Case InWorkKind
            Case 22, 23
                mCustNo = mJi
            Case Else
                mCustNo = mCust
        End Select

        ' Only one of the two payment types stays selectable, so the user cannot switch between
        ' card and cash receipt here.
        If is현금영수증 = True Then
            rd현금영수증.Checked = True
            rd신용카드.Enabled = False
        Else
            rd신용카드.Checked = True
            rd현금영수증.Enabled = False
        End If


        If go승인취소 = True Then '실행
            bt승인및취소요청.Text = "승인취소"
            bt승인및취소요청.BackColor = Color.Red
            rd승인취소.Checked = True

            tb승인번호.Text = p승인번호
            Dim GTAG As String
            ' The approval number goes in as a parameter, while year, slip and customer are joined
            ' into the text; rows whose JunNo appears in SAYUSEL are excluded.
            GTAG = "Select * From CARDLOG " & _
                   "Where yymm = " & YEAR4(mDate) & " and " & _
                   "JunNo = " & mJunNo & " and " & _
                   "CustNo = " & mCustNo & " and " & _
                   "suNo = ? and " & _
                   "Junno not in (Select JunNo from SAYUSEL) "

            Dim da_CARDLOG As OleDb.OleDbDataAdapter
            Dim cn_CARDLOG As New OleDb.OleDbConnection(ConnStr)
            Dim dt_CARDLOG As DataTable

            da_CARDLOG = New OleDbDataAdapter(GTAG, cn_CARDLOG)
            da_CARDLOG.SelectCommand.Parameters.AddWithValue("@suNo", p승인번호)
            dt_CARDLOG = New DataTable : da_CARDLOG.Fill(dt_CARDLOG)
            ' With no matching log row, the cancellation keeps only the approval number and leaves
            ' the other fields at their designer values.
            If dt_CARDLOG.Rows.Count > 0 Then
                With dt_CARDLOG.Rows(0)
                    p수정코드 = CInt(.Item("sujungcode"))

                    Dim p승인일 As String = NullToStr(.Item("suNodate"))
                    Dim p승인취소일 As String = NullToStr(.Item("suCanceldate"))

                    ' Stored timestamps are split by position: the first ten characters give the
                    ' date and the eight starting at the twelfth give the time.
                    dt승인일.Value = CTOD(SUBS(p승인일, 1, 10))
                    dt승인취소일.Value = CTOD(SUBS(p승인취소일, 1, 10))

                    tb승인시각.Text = SUBS(p승인일, 12, 8)
                    tb승인취소시각.Text = SUBS(p승인취소일, 12, 8)


                    tb카드번호.Text = NullToStr(.Item("cardno"))
                    tb거래처.Text = NullToStr(.Item("cardCust"))
                    tb사업번호.Text = NullToStr(.Item("cardSano"))
                    ' SuCard holds two values: the first 25 characters are the card company and
                    ' everything from character 26 on is the acquirer.
                    tb카드회사.Text = SUBS(NullToStr(.Item("SuCard")), 1, 25)
                    tb매입사.Text = SUBS(NullToStr(.Item("SuCard")), 26, 10000000)
                    tb단말기번호.Text = NullToStr(.Item("TerNo"))
                    tb비고.Text = NullToStr(.Item("Stoer_Address"))
                    tb과세금액.Text = TRG(NullToNum(.Item("SuGuval")), xxPICGUM, "")
                    tb면세금액.Text = TRG(NullToNum(.Item("SuGumoney")), xxPICGUM, "")
                    tb봉사료.Text = TRG(NullToNum(.Item("bongsano")), xxPICGUM, "")
                    tb부가세.Text = TRG(NullToNum(.Item("SuSuval")), xxPICGUM, "")
                    tb승인금액.Text = TRG(NullToNum(.Item("SuOkmoney")), xxPICGUM, "")
                    ' A stored instalment count n selects list index n-1; zero or a blank count
                    ' selects the first entry.
                    Dim drVal할부개월수 As Integer = CInt(drVAL(NullToStr(.Item("halbu")), True))
                    If drVal할부개월수 > 0 Then
                        cb할부개월수.SelectedIndex = drVal할부개월수 - 1
                    Else
                        cb할부개월수.SelectedIndex = 0
                    End If

                End With
            End If
        Else
            bt승인및취소요청.Text = "승인요청"
            bt승인및취소요청.BackColor = Color.Blue
        End If

        ' For a combined-payment approval the slip sheet is replaced with an empty one, so the
        ' loop below adds nothing.
        If is복합결재승인only Then
            Fps전표 = New SheetView
            Fps전표.RowCount = 0
        End If

        Dim iRow As Integer

        ' The tax-free total grows by each slip total whose customer number is positive and whose
        ' tax-free flag is exactly 1. It adds to the existing p면세금액 rather than starting from
        ' zero.
        For iRow = 0 To Fps전표.RowCount - 1
            Dim p고객번호 As Integer = CInt(Fps전표.Cells(iRow, f전표.pos("고객번호", True, True)).Value)
            Dim p전표합계금액 As Decimal = CDec(Fps전표.Cells(iRow, f전표.pos("전표합계", True, True)).Value)
            Dim p전표면세여부 As Integer = CInt(Fps전표.Cells(iRow, f전표.pos("면세여부", True, True)).Value)
            If p고객번호 > 0 Then
                If p전표면세여부 <> 0 Then
                    If p전표면세여부 = 1 Then
                        p면세금액 = p면세금액 + p전표합계금액
                    End If
                End If
            End If
        Next

        If rd승인취소.Checked = True Then '만약 카드회수에서 신용카드체크후 다시실행했을 경우 승인금액을 복합결재금액으로 보정한다.

        Else
            ' A new approval takes its amounts from p카드금액 and the tax-free total, then derives
            ' taxable value and VAT from them.
            tb승인금액.Text = TRG(p카드금액, xxPICGUM, "") : tb면세금액.Text = TRG(p면세금액, xxPICGUM, "")
            Call 부가세변경()
            tb비고.Text = p비고
            cb할부개월수.SelectedIndex = 0
            If mCustNo > 0 Then
                Me.tb거래처.Text = GuraeRead("상 호", mCustNo, False, False)
                Me.tb사업번호.Text = GuraeRead("사업번호", mCustNo, False, False)
            End If
        End If

        bt승인및취소요청.Focus()
        ' This also covers a cancellation whose logged business number was blank.
        If tb사업번호.Text.Trim.Length = 0 And mCustNo > 0 Then
            tb사업번호.Text = GuraeRead("사업번호", mCustNo, False, False) '사업장번호 업데이트
        End If


    End Sub
    Private Sub 부가세변경(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb면세금액.KeyUp
        Call 부가세변경()
    End Sub
    Private Sub 부가세변경()
        If 현재화면_시험모드실행() Then Exit Sub
        ' The taxable base is the approval amount minus the tax-free amount and the service
        ' charge. For example, 11,000 minus 1,000 tax-free leaves 10,000.
        Dim p과세금액 As Decimal = CDbl(drVAL(tb승인금액.Text, True)) - CDbl(drVAL(tb면세금액.Text, True)) - CDbl(drVAL(tb봉사료.Text, True))

        ' VAT is taken as one tenth on top of the value: 10,000 / 1.1 = 9,090.9, which ROUND to
        ' zero places makes 9,091.
        p과세금액 = ROUND(p과세금액 / 1.1, 0)
        ' VAT is the remainder, 10,000 − 9,091 = 909, so taxable value plus VAT always equals the
        ' base.
        Dim T3 As Decimal = CDbl(drVAL(tb승인금액.Text, True)) - CDbl(drVAL(tb면세금액.Text, True)) - CDbl(drVAL(tb봉사료.Text, True)) - p과세금액

        tb과세금액.Text = TRG(p과세금액, xxPICGUM, "")
        tb부가세.Text = TRG(T3, xxPICGUM, "")
        Me.UpDown부가세.Value = 0
        ' The tax-free-only option overrides the split: the whole approval amount becomes
        ' tax-free, and taxable value and VAT are zero.
        If ck면세전용.Checked = True Then
            Me.tb과세금액.Text = TRG(0, xxPICGUM, "")
            Me.tb면세금액.Text = tb승인금액.Text
            Me.tb부가세.Text = TRG(0, xxPICGUM, "")
        End If

    End Sub
    Private Sub UpDown부가세_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDown부가세.Click
        If 현재화면_시험모드실행() Then Exit Sub
        ' A zero VAT is never adjusted, so tax-free-only or fully tax-free amounts stay untouched.
        If drVAL(tb부가세.Text, True) = 0 Then Exit Sub
        If UpDown부가세.Value > 0 Then
            tb부가세.Text = TRG(CDbl(drVAL(tb부가세.Text, True)) + 1, xxPICGUM, "")
        Else
            tb부가세.Text = TRG(CDbl(drVAL(tb부가세.Text, True)) - 1, xxPICGUM, "")
        End If
        ' The taxable value absorbs the change. For example, VAT 909 raised to 910 turns a base of
        ' 10,000 into 9,090 taxable.
        Dim p과세금액 As Decimal = CDbl(drVAL(tb승인금액.Text, True)) - CDbl(drVAL(tb면세금액.Text, True)) - CDbl(drVAL(tb봉사료.Text, True)) - CDbl(drVAL(tb부가세.Text, True))

        tb과세금액.Text = TRG(p과세금액, xxPICGUM, "")
        ' Resetting the spinner to zero makes every click read as one step up or down from zero.
        Me.UpDown부가세.Value = 0
    End Sub


End Class
