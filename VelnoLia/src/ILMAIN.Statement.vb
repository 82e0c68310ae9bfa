#Region "Imports..."

Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports VB = Microsoft.VisualBasic

Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices

#End Region

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Prints a statement for the kind of the active row. It maps that row's PR code to a kind J,
    ''' copies every row whose PR belongs to J into a new sheet, then hands the sheet and header
    ''' values to a TGPR form whose F인쇄 prints it.
    ''' </summary>
    Private Sub ctm거래명세표_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm거래명세표.Click
        Dim wid As String

        ' When config.F단축사용금지 returns True for 10124, nothing is built or printed.
        If config.F단축사용금지(10124) Then
            Exit Sub
        End If


        Dim I, J, K As Integer

        Dim row, i2 As Integer
        Dim wmd As Decimal

        ' row is used only for the kind lookup and for the SA text on the form; the loop below
        ' walks every row.
        row = F줄번호(fpS.ActiveRowIndex)

        K = fpS.Cells(L1(row), f.pos("PR", True, True)).Value
        ' Related PR codes fold into one kind. For example, an active row with PR 5 or 11 gives J
        ' = 3, so PR 3, 5 and 11 rows are all gathered. Codes listed alone map to themselves, and
        ' 98 becomes 20 when rAmt is positive and 16 otherwise.
        Select Case K
            Case 1, 2, 10, 13, 14, 17 To 19, 21, 24 To 27, 32
                J = K
            Case 3, 5, 11
                J = 3
            Case 4, 6, 12
                J = 4
            Case 15, 99
                J = 15

            Case 16
                J = 16

            Case 98
                If wmr("rAmt") > 0 Then
                    J = 20
                Else
                    J = 16
                End If

            Case 20
                J = 20

            Case 22, 28
                J = 22

            Case 23, 31
                J = 23
            ' Any unlisted code shows a message and stops before anything is built.
            Case Else
                MsgBox("출력할 전표 구분적용이 안되었습니다.", vbOKOnly)
                Exit Sub
        End Select
        ' The index of J in aInWorkKind picks the matching aInWork entry, which is passed to the
        ' form as InWork.
        I = ASCAN(aInWorkKind, J)
        wid = aInWork(I)

        ' The statement sheet sits on a new FpSpread that is never shown; fp유틸 wraps it so the
        ' rows below can find columns with pos.
        Dim fpV As New FarPoint.Win.Spread.FpSpread
        Dim fpS거래명세표 As New FarPoint.Win.Spread.SheetView
        fpV.Sheets.Add(fpS거래명세표)
        Dim f거래명세표 As New fp유틸(fpV)


        With f거래명세표
            ' spFIELD holds 12 header entries (indices 0 to 11) of three strings each; four of
            ' them carry config.xxPIC values in the second slot.
            .spFIELD = New String(11, 2) { _
             {"글자크기", "", ""}, _
             {"출력좌표", "", ""}, _
             {"오늘일자", "", ""}, _
             {"업체명", "", ""}, _
             {"대표사인", config.xxPICEA, ""}, _
             {"전화번호", "", ""}, _
             {"대표이사", config.xxPICPR, ""}, _
             {"도장", config.xxPICGUM, ""}, _
             {"도장", config.xxPICGUM, ""}, _
             {"주소1", "", ""}, _
             {"주소2", "", ""}, _
             {"전표번호1", "", ""}}

            ' spEXTEND declares 23 columns as caption/key pairs. fp정의 runs after both arrays are
            ' set, so the columns exist before any row is written.
            .spEXTEND = New String(22, 1) { _
             {"일자", "rDate"}, _
             {"거래처명", ""}, _
             {"물건코드", "rCode"}, _
             {"물건명", "rName"}, _
             {"사이즈", "rSize"}, _
             {"단위명", "rUnit"}, _
             {"수량", "rQty"}, _
             {"단가", "rUa"}, _
             {"공급가액", "rBuga"}, _
             {"부가세액", "rVat"}, _
             {"담당자", ""}, _
             {"비고", "rBigo"}, _
             {"상세", "rHBigo"}, _
             {"순번", "rSunbun"}, _
             {"필드1", ""}, _
             {"필드2", "rF02"}, _
             {"숫자1", "rN01"}, _
             {"숫자2", "rN02"}, _
             {"숫자3", "rN03"}, _
             {"숫자4", "rN04"}, _
             {"숫자5", "rN05"}, _
             {"숫자6", "rN06"}, _
             {"알파벳1", "rA01"}}

            .fp정의(False, True)
        End With

        Dim bW As Boolean = False

        ' The sheet starts empty, so RowCount grows by exactly one per matching row.
        fpS거래명세표.RowCount = 0
        For I = 0 To F줄수() - 1

            K = fpS.Cells(L1(I), f.pos("PR", True, True)).Value

            bW = False
            ' Each row's own PR is grouped the same way as the active row's. When J = 3, a row
            ' with PR 5 or 11 also adds Amt plus ADR to wmd: Amt 10000 and ADR 500 add 10500. For
            ' every other J, wmd stays 0.
            Select Case J
                Case 3
                    bW = (K = 3 Or K = 5 Or K = 11)

                    If K = 5 Or K = 11 Then
                        wmd += fpS.Cells(L1(I), f.pos("Amt", True, True)).Value + fpS.Cells(L1(I), f.pos("ADR", True, True)).Value
                    End If
                Case 4
                    bW = (K = 4 Or K = 6 Or K = 12)
                Case 15
                    bW = (K = 15 Or K = 99)
                Case 16
                    bW = (K = 16 Or K = 98)

                Case 20
                    bW = (K = 20 Or K = 98)
                Case 22
                    bW = (K = 22 Or K = 28)
                Case 23
                    bW = (K = 23 Or K = 31)
                ' Kinds that map to themselves keep only rows with exactly that PR.
                Case Else
                    bW = (K = J)
            End Select


            If bW Then

                ' Each match appends one row, and i2 is its index, so the first match lands in row
                ' 0.
                fpS거래명세표.RowCount += 1
                i2 = fpS거래명세표.RowCount - 1


                ' Item fields come from L2(I), while staff, remarks and the numbered extra fields
                ' below come from L1(I) for the same I.
                fpS거래명세표.Cells(i2, f거래명세표.pos("rDate", True, True)).Text = fpS.Cells(L2(I), f2.pos("DATE1", True, True)).Text
                fpS거래명세표.Cells(i2, f거래명세표.pos("거래처명", True, True)).Text = fpS.Cells(L2(I), f2.pos("CustName", True, True)).Text
                ' The code column is always left blank.
                fpS거래명세표.Cells(i2, f거래명세표.pos("rCode", True, True)).Text = ""
                fpS거래명세표.Cells(i2, f거래명세표.pos("rName", True, True)).Text = fpS.Cells(L2(I), f2.pos("SangName", True, True)).Text
                fpS거래명세표.Cells(i2, f거래명세표.pos("rSize", True, True)).Text = fpS.Cells(L2(I), f2.pos("NO1", True, True)).Text

                fpS거래명세표.Cells(i2, f거래명세표.pos("rUnit", True, True)).Text = fpS.Cells(L2(I), f2.pos("Dan", True, True)).Text
                fpS거래명세표.Cells(i2, f거래명세표.pos("rQty", True, True)).Text = fpS.Cells(L2(I), f2.pos("Qty", True, True)).Text
                fpS거래명세표.Cells(i2, f거래명세표.pos("rUa", True, True)).Text = fpS.Cells(L2(I), f2.pos("DanPrice", True, True)).Text

                fpS거래명세표.Cells(i2, f거래명세표.pos("담당자", True, True)).Text = fpS.Cells(L1(I), f.pos("SA", True, True)).Text
                fpS거래명세표.Cells(i2, f거래명세표.pos("rBigo", True, True)).Value = fpS.Cells(L1(I), f.pos("Bigo", True, True)).Value

                fpS거래명세표.Cells(i2, f거래명세표.pos("rHBigo", True, True)).Value = fpS.Cells(L1(I), f.pos("HBIGO", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rSunbun", True, True)).Value = fpS.Cells(L1(I), f.pos("Sunbun", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rF01", True, True)).Value = fpS.Cells(L1(I), f.pos("F01", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rF02", True, True)).Value = fpS.Cells(L1(I), f.pos("F02", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN01", True, True)).Value = fpS.Cells(L1(I), f.pos("N01", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN02", True, True)).Value = fpS.Cells(L1(I), f.pos("N02", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN03", True, True)).Value = fpS.Cells(L1(I), f.pos("N03", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN04", True, True)).Value = fpS.Cells(L1(I), f.pos("N04", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN05", True, True)).Value = fpS.Cells(L1(I), f.pos("N05", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN06", True, True)).Value = fpS.Cells(L1(I), f.pos("N06", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rA01", True, True)).Value = fpS.Cells(L1(I), f.pos("A01", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rA02", True, True)).Value = fpS.Cells(L1(I), f.pos("A02", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN07", True, True)).Value = fpS.Cells(L1(I), f.pos("N07", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN08", True, True)).Value = fpS.Cells(L1(I), f.pos("N08", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN09", True, True)).Value = fpS.Cells(L1(I), f.pos("N09", True, True)).Value
                fpS거래명세표.Cells(i2, f거래명세표.pos("rN10", True, True)).Value = fpS.Cells(L1(I), f.pos("N10", True, True)).Value

            End If
        Next

        ' With no matching row, a message is shown and nothing is printed.
        If fpS거래명세표.RowCount = 0 Then
            MsgBox("기록된 명세표가 없습니다.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' Every TGPR field is set before F인쇄 runs at the end of the block, so printing sees the
        ' full header and the filled sheet.
        Dim ft As New TGPR
        With ft
            .mDate = mDate
            .mJunNo = mJunNo

            .InWorkKind = J
            .InWork = wid

            .mCust = mCust
            .mCustName = mCustName

            .mJi = m전표시트.mJi
            .mJiName = m전표시트.mJiName

            .mSa = mSa
            .mSaName = mSaName
            .f = f거래명세표
            .FpS전표 = fpS거래명세표
            ' The staff text comes from the active row, not from the collected rows.
            .lb사원 = fpS.Cells(L1(row), f.pos("SA", True, True)).Text
            ' The tax, balance, previous balance and shipped amounts are copied as the text these
            ' labels currently display.
            .lb부가세값 = lb매출부가세액.Text
            .lb잔액값 = lb금일액.Text
            .lb전잔액값 = lb전일액.Text


            ' The payment value is wmd passed through TRG with config.xxPICGUM. It is nonzero only
            ' when J = 3 and PR 5 or 11 rows exist.
            .lb입금액값 = TRG(wmd, config.xxPICGUM)


            .lb출고액값 = lb매출액.Text


            .RSUMEXEA = m전표시트.RSUMEXEA
            .F인쇄()
        End With

    End Sub


    ''' <summary>
    ''' When the customer box gets focus, its IME is set to Hangul if config.cfgFHAN_ON1 is 1 and to
    ''' Alpha if it is 2. Any other value leaves the current mode unchanged.
    ''' </summary>
    Private Sub tb거래처_GotFocus(ByVal a As Object, ByVal b As System.EventArgs) Handles tb거래처.GotFocus
        Select Case config.cfgFHAN_ON1
            Case 1
                tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
            Case 2
                tb거래처.ImeMode = System.Windows.Forms.ImeMode.Alpha

        End Select
    End Sub

    ''' <summary>
    ''' Opens a GitaSuper built with 7 through F독립폼관리, passing an empty string and two False flags.
    ''' </summary>
    Private Sub ctm전표입력환경_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm전표입력환경.Click
        F독립폼관리(New GitaSuper(7), "", False, False)
    End Sub


End Class 'ILMAIN
