Option Strict Off
Option Explicit On

Imports dNet
Imports dNetCustomControl
Partial Public Class TGPR
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' GetSupplierCaption uses mSa for setting 5 and prefers mJi over mCust for setting 7;
    ''' ApplyPageTotals passes mCust, with mDate and mJunNo, to F금월수금누계 under setting 5.
    ''' </summary>
    ''' <summary>
    ''' These feed the caption in print settings 1, 4, 7 and 8; GetSupplierCaption may clear p대표비고2,
    ''' and because it is a public field the cleared value stays for later calls.
    ''' </summary>
    ''' <summary>
    ''' Passed unchanged as the second argument to every VatUtil.sv공급자대체 call in GetSupplierCaption.
    ''' </summary>
    Dim mSupplierText As String

    ''' <summary>
    ''' Every cell access goes through mFpUtil.pos, which turns a column name into the column index,
    ''' so columns are found by name rather than by fixed position.
    ''' </summary>
    Dim mFpUtil As fp유틸


    ''' <summary>
    ''' Picks the caption from config.cfgPRINT_PR and returns an empty string when no branch sets
    ''' it, for example setting 2, or setting 5 with mSa of zero; setting 7 can then replace the
    ''' result with the customer's name.
    ''' </summary>
    Private Function GetSupplierCaption(conn As OleDb.OleDbConnection) As String
        Dim strARresult As String
        strARresult = ""

        Select Case config.cfgPRINT_PR
            Case 6
                strARresult = VatUtil.sv공급자대체(sv품목명, mSupplierText, "", False, 0)
            Case 1, 4, 7, 8
                ' Trim makes a memo of only spaces count as empty, so it falls back to the
                ' supplier substitution.
                If p대표비고1.Trim() <> "" Then
                    If util.cfg숫자("보고서 특수3", , "") = 1 Then
                        ' With p대표비고1 "A" the caption becomes "A " with a trailing space, since
                        ' the joining space is still added.
                        p대표비고2 = "" '대표자란 표시하지 않게함
                    End If
                    strARresult = p대표비고1 & " " & p대표비고2
                Else
                    strARresult = VatUtil.sv공급자대체(ci업체명, mSupplierText, "", False, 0)
                End If
                ' The prefix applies after either branch, so with setting 4, an ad text "X", and
                ' memos "A" and "B", the result is "X A B".
                If config.cfgPRINT_PR = 4 Or config.cfgPRINT_PR = 8 Then
                    strARresult = p거래광고문 & " " & strARresult
                End If
            Case 2
                strARresult = ""
            Case 5
                If mSa > 0 Then
                    strARresult = CStr(DBUtil.SaRead("거래명", mSa, False))
                End If
            Case Else
                strARresult = VatUtil.sv공급자대체(util.누계현금과자기앞수표, mSupplierText, "", False, 0)
        End Select
        ' This runs after the Select, so for setting 7 it overrides the memo caption built above;
        ' a blank name read back keeps that caption.
        If config.cfgPRINT_PR = 7 Then  '거래명
            Dim strtt As String
            strtt = ""
            ' mJi wins when both ids are positive; if neither is positive, strtt stays empty and
            ' nothing is replaced.
            If mJi > 0 Then
                strtt = CStr(DBUtil.GuraeReadFast(conn, "거래명", mJi, False, False))
            ElseIf mCust > 0 Then
                strtt = CStr(DBUtil.GuraeReadFast(conn, "거래명", mCust, False, False))
            End If
            If strtt.Trim <> "" Then
                strARresult = strtt
            End If
        End If
        Return strARresult
    End Function

    ''' <summary>
    ''' Appends one row per call; nSeq and row are ByRef so the caller sees the new sequence and row
    ''' index, and Cnt is always set to 1 on return.
    ''' </summary>
    Private Sub AddSlipRow(ByRef nSeq As Integer, ByRef row As Integer, ByRef Cnt As Integer, conn As OleDb.OleDbConnection, ByVal lngTag As Integer, ByVal lngCust As Integer, _
                     ByVal lngJi As Integer, ByVal lngSa As Integer, ByVal txt2 As String)
        Cnt = 1

        nSeq = nSeq + 1
        ' The grid grows by one, and the new last index becomes row, so rows are never inserted
        ' mid-grid.
        FpsDB.RowCount = FpsDB.RowCount + 1
        row = FpsDB.RowCount - 1
        ' 번호 gets the built row number, while 비고 gets only the plain sequence value.
        FpsDB.Cells(row, mFpUtil.pos("번호", True, True)).Text = F머리줄만들기(nSeq, lngTag, lngCust, lngJi, lngSa)
        FpsDB.Cells(row, mFpUtil.pos("비고", True, True)).Text = CStr(nSeq)

        ' For these tags the memo fields come only from lngJi; if lngJi is zero or less, the row
        ' gets no memo fields even when lngCust is set.
        If lngTag = 22 Or lngTag = 23 Or lngTag = 26 Or lngTag = 28 Or lngTag = 31 Then
            If lngJi > 0 Then
                FpsDB.Cells(row, mFpUtil.pos("적요1", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요1", lngJi, False, False))
                FpsDB.Cells(row, mFpUtil.pos("차변적요", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "차변적요", lngJi, False, False))
                FpsDB.Cells(row, mFpUtil.pos("대변적요", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "대변적요", lngJi, False, False))
                FpsDB.Cells(row, mFpUtil.pos("적요4", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요4", lngJi, False, False))
                FpsDB.Cells(row, mFpUtil.pos("적요5", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요5", lngJi, False, False))
                FpsDB.Cells(row, mFpUtil.pos("적요6", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요6", lngJi, False, False))
                FpsDB.Cells(row, mFpUtil.pos("적요7", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요7", lngJi, False, False))
                FpsDB.Cells(row, mFpUtil.pos("적요8", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요8", lngJi, False, False))
                FpsDB.Cells(row, mFpUtil.pos("적요9", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요9", lngJi, False, False))
                ' 변동 records which id the memo fields were read from.
                FpsDB.Cells(row, mFpUtil.pos("변동", True, True)).Text = CStr(lngJi)
            End If
        ElseIf lngCust > 0 Then
            FpsDB.Cells(row, mFpUtil.pos("적요1", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요1", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("차변적요", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "차변적요", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("대변적요", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "대변적요", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("적요4", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요4", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("적요5", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요5", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("적요6", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요6", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("적요7", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요7", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("적요8", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요8", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("적요9", True, True)).Text = CStr(DBUtil.GuraeReadFast(conn, "적요9", lngCust, False, False))
            FpsDB.Cells(row, mFpUtil.pos("변동", True, True)).Text = CStr(lngCust)
        End If

        ' ASCAN returning an index above -1 means the tag is in the list; for example, with "1000"
        ' and "100" the balance is 1100, formatted with xxPICGUM.
        If util.ASCAN(New Integer() {1, 2, 3, 4, 22, 23}, lngTag) > -1 Or Not is입금전표 Then
            FpsDB.Cells(row, mFpUtil.pos("잔액", True, True)).Text = util.TRG(CDec(util.drVAL(lb출고액값, True) + util.drVAL(lb부가세값, True)), config.xxPICGUM, sv금액표시) '잔액
        Else
            ' Otherwise the label text is copied raw, without parsing or reformatting.
            FpsDB.Cells(row, mFpUtil.pos("잔액", True, True)).Text = lb출고액값
        End If
        FpsDB.Cells(row, mFpUtil.pos("적요", True, True)).Text = txt2
    End Sub


    ''' <summary>
    ''' Walks rows top to bottom, adding each row's cell values to running sums before the Select
    ''' may overwrite that row; under setting 1, 금합계 values 100 and 200 become 100 and 300.
    ''' </summary>
    Private Sub ApplyPageTotals(balance As Decimal)
        ' All sums are Decimal locals that start at zero on each call; on an empty grid the loop
        ' does not run and nothing changes.
        Dim vTot, Tot1, tot2, tot3, tot4, tot5, tot6 As Decimal
        Dim aaNOx As Integer

        For aaNOx = 0 To FpsDB.RowCount - 1
            tot1 = tot1 + util.drVAL(FpsDB.Cells(aaNOx, mFpUtil.pos("금합계", True, True)).Text, True)
            vTot = vTot + util.drVAL(FpsDB.Cells(aaNOx, mFpUtil.pos("부가세", True, True)).Text, True)
            tot2 = tot2 + util.drVAL(FpsDB.Cells(aaNOx, mFpUtil.pos("금미수금", True, True)).Text, True)
            tot3 = tot3 + util.drVAL(FpsDB.Cells(aaNOx, mFpUtil.pos("금총미수금", True, True)).Text, True)
            tot4 = tot4 + util.drVAL(FpsDB.Cells(aaNOx, mFpUtil.pos("수금부가세", True, True)).Text, True)
            tot5 = tot5 + util.drVAL(FpsDB.Cells(aaNOx, mFpUtil.pos("수금잔액", True, True)).Text, True)
            tot6 = tot6 + util.drVAL(FpsDB.Cells(aaNOx, mFpUtil.pos("예치금말일누계", True, True)).Text, True)

            ' Settings without a Case branch leave every cell as it is, though the sums are still
            ' gathered.
            Select Case config.cfgGPAGESOGE
                Case 1
                    FpsDB.Cells(aaNOx, mFpUtil.pos("금합계", True, True)).Text = util.TRA(tot1, config.xxPICEA, , -1, -1) '총계
                    FpsDB.Cells(aaNOx, mFpUtil.pos("부가세", True, True)).Text = util.TRG(vTot, config.xxPICGUM, sv금액표시)
                    FpsDB.Cells(aaNOx, mFpUtil.pos("금미수금", True, True)).Text = util.TRA(tot2, config.xxPICEA, , -1, -1)
                    FpsDB.Cells(aaNOx, mFpUtil.pos("총미수금", True, True)).Text = util.TRG(tot3, config.xxPICGUM, sv금액표시)
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금새잔액", True, True)).Text = util.TRG(tot5, config.xxPICGUM, sv금액표시)
                    FpsDB.Cells(aaNOx, mFpUtil.pos("예치금말일누계", True, True)).Text = util.TRA(tot6, config.xxPICEA, , -1, -1)
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금새부가세", True, True)).Text = util.TRG(tot4, config.xxPICGUM, sv금액표시)
                Case 2
                    ' Setting 2 writes totals only on the last row and blanks the payment columns
                    ' on every earlier row.
                    If aaNOx = FpsDB.RowCount - 1 Then
                        FpsDB.Cells(aaNOx, mFpUtil.pos("금합계", True, True)).Text = util.TRA(tot1, config.xxPICEA, , -1, -1)
                        FpsDB.Cells(aaNOx, mFpUtil.pos("부가세", True, True)).Text = util.TRG(vTot, config.xxPICGUM, sv금액표시)
                        FpsDB.Cells(aaNOx, mFpUtil.pos("금미수금", True, True)).Text = util.TRA(tot2, config.xxPICEA, , -1, -1)
                        FpsDB.Cells(aaNOx, mFpUtil.pos("예치금말일누계", True, True)).Text = util.TRA(tot6, config.xxPICEA, , -1, -1)
                        FpsDB.Cells(aaNOx, mFpUtil.pos("수금새부가세", True, True)).Text = util.TRG(tot4, config.xxPICGUM, sv금액표시)
                        ' Under F특수업종(55) the last row shows the raw label strings instead of the
                        ' gathered sums.
                        If MainUt.F특수업종(55) Then
                            FpsDB.Cells(aaNOx, mFpUtil.pos("금미수금", True, True)).Text = lb출고액값
                            FpsDB.Cells(aaNOx, mFpUtil.pos("총미수금", True, True)).Text = lb부가세값
                        Else
                            FpsDB.Cells(aaNOx, mFpUtil.pos("금미수금", True, True)).Text = util.TRG(tot3, config.xxPICGUM, sv금액표시)
                            FpsDB.Cells(aaNOx, mFpUtil.pos("총미수금", True, True)).Text = util.TRG(tot5, config.xxPICGUM, sv금액표시)
                        End If
                    Else
                        FpsDB.Cells(aaNOx, mFpUtil.pos("금미수금", True, True)).Text = ""
                        FpsDB.Cells(aaNOx, mFpUtil.pos("총미수금", True, True)).Text = ""
                        FpsDB.Cells(aaNOx, mFpUtil.pos("예치금말일누계", True, True)).Text = ""
                        FpsDB.Cells(aaNOx, mFpUtil.pos("수금잔액", True, True)).Text = ""
                        FpsDB.Cells(aaNOx, mFpUtil.pos("수금새잔액", True, True)).Text = ""
                        FpsDB.Cells(aaNOx, mFpUtil.pos("수금부가세", True, True)).Text = ""
                        FpsDB.Cells(aaNOx, mFpUtil.pos("수금새부가세", True, True)).Text = ""
                    End If
                Case 3
                    ' Setting 3 blanks the same payment columns as the non-last rows of setting 2,
                    ' plus 거래처 and 수금부가세, on every row.
                    FpsDB.Cells(aaNOx, mFpUtil.pos("거래처", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("금미수금", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("총미수금", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("예치금말일누계", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금잔액", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금새잔액", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금부가세", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금새부가세", True, True)).Text = ""
                Case 4
                    ' Setting 4 blanks five payment columns on every row and leaves the 부가세
                    ' columns as they are.
                    FpsDB.Cells(aaNOx, mFpUtil.pos("금미수금", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("총미수금", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("예치금말일누계", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금잔액", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금새잔액", True, True)).Text = ""
                Case 5
                    ' Every row gets the same value, because the arguments are the form fields,
                    ' not per-row data.
                    FpsDB.Cells(aaNOx, mFpUtil.pos("금합계", True, True)).Text = F금월수금누계(mCust, mDate, mJunNo)
                Case 6
                    ' balance is used only here, written formatted into 금합계 on every row.
                    FpsDB.Cells(aaNOx, mFpUtil.pos("금합계", True, True)).Text = util.TRG(balance, config.xxPICGUM, sv금액표시) '잔액
                Case 7
                    ' Setting 7 clears only the 거래처 column.
                    FpsDB.Cells(aaNOx, mFpUtil.pos("거래처", True, True)).Text = ""
                Case 8
                    ' Setting 8 blanks the two 부가세 columns, 예치금말일누계 and 수금새잔액, but leaves 금미수금 and
                    ' 총미수금 filled.
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금부가세", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금새부가세", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("예치금말일누계", True, True)).Text = ""
                    FpsDB.Cells(aaNOx, mFpUtil.pos("수금새잔액", True, True)).Text = ""
            End Select
        Next
    End Sub


End Class
