Imports VelnoLia.util
Imports VelnoLia.config
Imports VelnoLia.MainUt
Imports VelnoLia.DBUtil
Imports FarPoint.Win.Spread

Partial Public Class XCARD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When set, the row is stamped with the voucher year and number, and the form closes right
    ''' after the save.
    ''' </summary>
    Dim 전표호출 As Boolean
    Dim ADD As Boolean
    ''' <summary>
    ''' Row number passed to GuraeRead for the counterparty text. Zero means none is chosen. The
    ''' value is also stored in its own cell.
    ''' </summary>
    Dim RowNo As Integer
    ''' <summary>
    ''' These three values are copied unchanged into hidden cells of the row at the end of every
    ''' save.
    ''' </summary>
    Dim c거래처 As String
    Dim c사업자번호 As String
    Dim c가맹점번호 As String
    Dim pos As fp유틸

    Private Sub 저장(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' A True result from this call ends the save before any check or write.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20292) Then Exit Sub
        ' Purchases need both the business number and the card number. Focus goes to the card
        ' number even when only the business number is blank.
        If rd매입.Checked AndAlso (tb사업번호.Text.Trim = "" Or tb카드번호.Text.Trim = "") Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779602))
            tb카드번호.Focus() : Exit Sub
        End If
        ' A zero amount, as parsed by drVAL, is rejected before anything is written.
        If drVAL(tb승인금액.Text, True) = 0 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779672))
            tb승인금액.Focus() : Exit Sub
        End If
        ' Only the rb경비기타 choice may be saved without a counterparty row.
        If RowNo = 0 And Not rb경비기타.Checked Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779700))
            tb거래처.Focus() : Exit Sub
        End If
        Dim i As Integer, i0 As Integer, i1 As Integer, i2 As Integer, i3 As Integer
        Dim s1 As String, s2 As String, s3 As String, s4 As String

        Dim s1Date As String
        Dim n1JunNo As Integer

        If ADD Then '추가일 경우
            s1Date = mDate
            n1JunNo = mJunNo
        Else '수정일 경우
            ' When editing, the voucher key comes from the active row, taken from the same two
            ' columns the loop below matches on.
            i2 = fpS.ActiveRowIndex
            s1Date = SUBS(fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779726), True, True)).Text, 3, 8)
            n1JunNo = CInt(drVAL(fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779738), True, True)).Text, True))
        End If

        ' The amount check runs only with a non-blank date and a positive voucher number.
        ' Otherwise the save goes straight to writing the row.
        If s1Date <> "" AndAlso n1JunNo > 0 Then

            If ADD Then
                s2 = drVAL(tb승인금액.Text, True)
                ' Adding compares against the single amount supplied by the caller. The message is
                ' only a warning and the save continues.
                If p카드금액 <> s2 Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779750))
                End If
            Else
                s2 = 0
                ' Sums the amount column over every row sharing this date and voucher number,
                ' including the row being edited. For the row being edited, the sum uses the new
                ' amount from the input box. Example: rows holding 30,000 and 20,000 give s2 = 50,000.
                For i = 0 To fpS.RowCount - 1
                    If s1Date = SUBS(fpS.Cells(i, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779804), True, True)).Text, 3, 8) And n1JunNo = drVAL(fpS.Cells(i, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779816), True, True)).Text, True) Then
                        If i = i2 Then
                            s2 += drVAL(tb승인금액.Text, True)
                        Else
                            s2 += drVAL(fpS.Cells(i, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779828), True, True)).Text, True)
                        End If
                    End If
                Next
                Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
                Dim cmd As OleDb.OleDbCommand, p1IDX As Decimal
                cn.Open() : cmd = cn.CreateCommand
                ' The query text is built from the first two characters of the date, the date
                ' itself and the voucher number.
                cmd.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779840) + drLEFT(s1Date, 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779898) + s1Date + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779972) + CStr(n1JunNo) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3779996)
                p1IDX = NullToNum(cmd.ExecuteScalar)
                cn.Close()
                ' A zero database total and an unequal total get separate messages. Continuing the
                ' example, 50,000 raises no message and 45,000 raises the second one. Either way
                ' the save continues.
                If p1IDX = 0 Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780042), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780128))
                ElseIf p1IDX <> s2 Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780152), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780242))
                End If
            End If
        End If

        If ADD Then
            ' Appends a blank row and targets it. Every cell written below lands in this new row.
            fpS.RowCount += 1 : i2 = fpS.RowCount - 1
        Else
            i2 = fpS.ActiveRowIndex
            ' These old values must be read before the writes below overwrite the same row.
            ' Otherwise the log would record the new values.
            i3 = fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780268), True, True)).Value
            s4 = fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780286), True, True)).Text
            s3 = fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780298), True, True)).Text
            s1 = fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780308), True, True)).Text
            s2 = fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780320), True, True)).Text
            Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
            cn.Open() : F작업로그기록(cn, s1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780332) + s4 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780338) + s3 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780344) + s2.Trim + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780350) + CStr(i3) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780358), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780364), False, "", 0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780384)) : cn.Close()
        End If

        ' Transaction type gives i0 = 0, 1 or 2 for sales, purchase or other. The display cell
        ' gets a matching red, blue or pink background, and i0 is also written to a hidden cell at
        ' the end.
        If rd매출.Checked Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780390), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780398)
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780406), True, True)).BackColor = Color.Red
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780414), True, True)).Text = 0 : i0 = 0
        ElseIf rd매입.Checked Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780422), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780430)
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780438), True, True)).BackColor = Color.Blue
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780446), True, True)).Text = 1 : i0 = 1
        Else
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780454), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780462)
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780474), True, True)).BackColor = Color.Pink
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780482), True, True)).Text = 2 : i0 = 2
        End If
        ' Tax type gives i = 0 for taxable, 1 for exempt and 2 for anything else.
        If rd과세.Checked Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780490), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780498) : i = 0
        ElseIf rd면세.Checked Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780506), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780514) : i = 1
        Else
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780522), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780530) : i = 2
        End If
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780538), True, True)).Text = cb할부개월수.Text

        ' For sales, i1 is 0 for a credit card and 1 otherwise. For purchases, it is the combo's
        ' SelectedIndex. For any other type, i1 keeps its initial 0 and the card-kind cell is left
        ' untouched.
        If rd매출.Checked Then
            If rd신용카드.Checked Then
                fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780550), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780562) : i1 = 0
            Else
                fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780574), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780586) : i1 = 1
            End If
        ElseIf rd매입.Checked Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780600), True, True)).Text = cb매입용카드구분.Text : i1 = cb매입용카드구분.SelectedIndex
        End If
        ' All five amount boxes are reparsed with drVAL and formatted through TRG with xxPICGUM.
        ' Blank boxes are stored the same way as entered ones.
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780612), True, True)).Text = TRG(drVAL(tb승인금액.Text, True), xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780624))
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780630), True, True)).Text = TRG(drVAL(tb과세금액.Text, True), xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780642))
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780648), True, True)).Text = TRG(drVAL(tb부가세.Text, True), xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780658))
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780664), True, True)).Text = TRG(drVAL(tb면세금액.Text, True), xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780676))
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780682), True, True)).Text = TRG(drVAL(tb봉사료.Text, True), xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780692))

        ' Approval fills the approval date-time cell and clears another cell. Cancellation fills
        ' only the cancellation date-time cell and leaves the approval cells as they were. In both
        ' cases the time text is cut by SUBS(..., 1, 8) before being appended to the date.
        If rd승인.Checked Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780698), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780706)
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780714), True, True)).Text = DTOC4(dt승인일.Value, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780726) + SUBS(tb승인시각.Text.Trim, 1, 8)
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780732), True, True)).Text = ""
        Else
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780748), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780756)
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780768), True, True)).Text = DTOC4(dt승인취소일.Value, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780784) + SUBS(tb승인취소시각.Text.Trim, 1, 8)
        End If
        ' A voucher call always stamps the year and number. A plain add stamps today's date
        ' instead. A plain edit leaves these cells as they were.
        If 전표호출 Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780790), True, True)).Text = YEAR4(mDate)
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780802), True, True)).Text = mJunNo
        ElseIf ADD Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780814), True, True)).Text = DTOC4(Today, False)
        End If
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780826), True, True)).Text = tb승인번호.Text
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780838), True, True)).Text = tb카드번호.Text
        ' With no counterparty row, the counterparty text cell keeps its previous content, which
        ' is blank on a newly appended row.
        If RowNo > 0 Then
            fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780850), True, True)).Text = GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780860), RowNo, False, False)
        End If
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780872), True, True)).Text = tb사업번호.Text
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780884), True, True)).Text = tb카드회사.Text
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780896), True, True)).Text = tb매입사.Text
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780906), True, True)).Text = tb단말기번호.Text
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780920), True, True)).Text = tb비고.Text

        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780928), True, True)).Text = i0
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780936), True, True)).Text = i1
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780958), True, True)).Text = i
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780970), True, True)).Text = RowNo
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780982), True, True)).Text = c거래처
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3780996), True, True)).Text = c사업자번호
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3781010), True, True)).Text = c가맹점번호
        ' The same fixed value is written here on both add and edit.
        fpS.Cells(i2, pos.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3781024), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3781036)
        입력화면클리어()
        If 전표호출 Then Close()
    End Sub
End Class
