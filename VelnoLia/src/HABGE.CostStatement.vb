Partial Public Class HABGE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows the comparative statement window: it sets up the grid columns and headings,
    ''' has the user confirm closing for both period ranges, gets inventory-costing figures, adds up
    ''' monthly ledger balances into DAE, DAE1 and DAE2, then writes the rows from top to bottom.
    ''' Some header rows are added first and their subtotal cells are filled only once the totals
    ''' below them are known. If a dialog is cancelled or a closing check fails, the method exits
    ''' before any statement row is written and before the window is shown.
    ''' </summary>
    Private Sub PR_제조원가명세서인쇄_년월()
        ' A new print form is created on every call; it is added to config.al독립폼, paired with an
        ' empty string, just before it is shown.
        frm인쇄 = New frmPRINT
        frm인쇄.Text = Me.Text
        frm인쇄.Title = Me.Text
        frm인쇄.c환경폭디폴트 = ""
        frm인쇄.c환경폰트디폴트 = ""
        ' Each spFIELD row holds a column key, a picture format and a third value. The first
        ' period uses the "$금액" and "분할금액" columns and the second uses "제l기금액" and "제l기분할금액". Item
        ' amounts go in the 금액 columns and section subtotals go in the 분할 columns.
        frm인쇄.spFIELD = New String(,) {{"과목", "", ""}, {"$금액", config.xxPICGUM, "금액"}, _
                                     {"분할금액", config.xxPICGUM, "금액"}, {"제l기금액", config.xxPICGUM, "금액"}, _
                                     {"제l기분할금액", config.xxPICGUM, "금액"}}
        frm인쇄.spEXTEND = New String(,) {}
        ' All columns are right-aligned first and then the 과목 column found by pos is set back to
        ' left. Reversing the order would let the range assignment overwrite the label column's
        ' alignment.
        frm인쇄.fpS.Columns(0, frm인쇄.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        frm인쇄.fpS.Columns(frm인쇄.pos("과목", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ' Every cell uses a text cell type, so each amount is stored exactly as the string that
        ' TRG formatted.
        frm인쇄.fpS.Columns(0, frm인쇄.fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
        fpUTIL.fp속성복사(frm인쇄.fpS, myfps2, False)
        ' Appends a comma and the two-digit last day of each period's closing month to s당기종료월 and
        ' s전기종료월. The result is used only in the subtitles and column headers below.
        Dim sDATE1 As String = s당기종료월 & "," & STRZERO(LASTDAY(CTOD(YEAR4(s당기종료월 & "-01"))), 2)
        Dim 시작 As String = s전기종료월 & "," & STRZERO(LASTDAY(CTOD(YEAR4(s전기종료월 & "-01"))), 2)
        ' There is one subtitle line per period: the first is built from s당기시작월 and sDATE1, the
        ' second from s전기시작월 and 시작.
        frm인쇄.SubTitle = New String() {"제 " & YEAR4(s당기시작월) & " 월 계 - 제 " & YEAR4(sDATE1), _
                                    "제 " & YEAR4(s전기시작월) & " 월 계 - 제 " & YEAR4(시작)}
        ' Only the two 금액 column headers are relabelled with their period range; the 분할 columns
        ' keep the labels set in spFIELD.
        frm인쇄.fpS.ColumnHeader.Cells(0, frm인쇄.pos("$금액", True)).Text = "제 " & YEAR4(s당기시작월) & " - 제 " & YEAR4(sDATE1) & " 기"
        frm인쇄.fpS.ColumnHeader.Cells(0, frm인쇄.pos("제l기금액", True)).Text = "제 " & YEAR4(s전기시작월) & " - 제 " & YEAR4(시작) & " 기"

        Dim k As Integer
        Dim m As Integer
        Dim iROW As Integer
        Dim iUB As Integer
        Dim lPRINT As Integer
        Dim COL대차 As Integer
        Dim TIGI1MONTH As Integer
        Dim s과목명 As String
        Dim sCODE As String
        Dim sMONTH1 As String
        Dim fMisu As frmMisu
        Dim f선입선출 As frm선입선출
        Dim bJEGO3 As Boolean

        ' Odd-numbered JAN values belong to the first period and even-numbered ones to the second.
        ' Names starting with s or os hold first-period totals and names starting with f or of
        ' hold second-period totals, matching the $금액 and 제l기금액 columns.
        Dim JAN1 As Decimal
        Dim JAN2 As Decimal
        Dim JAN3 As Decimal
        Dim JAN4 As Decimal
        Dim JAN5 As Decimal
        Dim JAN6 As Decimal
        Dim JAN7 As Decimal
        Dim JAN8 As Decimal
        Dim JAN9 As Decimal
        Dim JAN10 As Decimal
        Dim JAN11 As Decimal
        Dim JAN12 As Decimal
        Dim JANXP1 As Decimal
        Dim JANXP2 As Decimal
        Dim JANXP1CH As Decimal
        Dim JANXP2CH As Decimal

        '손금
        Dim s손금 As Decimal
        Dim f손금 As Decimal
        '후기계정 잡다구리
        Dim os계정금액 As Decimal
        Dim of계정금액 As Decimal
        '당기순손실
        Dim sSUM손금 As Decimal
        Dim fSUM손금 As Decimal
        '공제후손실금
        Dim sRESULT손금 As Decimal
        Dim fRESULT손금 As Decimal
        Dim sDAE금액N As Decimal
        Dim fDAE금액N As Decimal
        Dim 출력행 As Integer
        Dim 번호 As Integer
        Dim 번호2 As Integer
        Dim 번호3 As Integer
        Dim sKEY금액 As Decimal
        Dim sKEY금액현금 As Decimal
        Dim fKEY금액 As Decimal
        Dim fKEY금액현금 As Decimal
        Dim sFIRST금액 As Decimal
        Dim fFIRST금액 As Decimal
        Dim sSECOND금액 As Decimal
        Dim fSECOND금액 As Decimal
        Dim sTHIRD금액 As Decimal
        Dim fTHIRD금액 As Decimal
        Dim sFORTH금액 As Decimal
        Dim fFORTH금액 As Decimal
        Dim os잡수입 As Decimal
        Dim of잡수입 As Decimal
        Dim os잡손실 As Decimal
        Dim of잡손실 As Decimal
        Dim sSOSUM금액 As Decimal
        Dim fSOSUM금액 As Decimal
        Dim sFIFTH금액 As Decimal
        Dim fFIFTH금액 As Decimal
        Dim sPERMIT금액 As Decimal
        Dim fPERMIT금액 As Decimal

        Dim sSDATE1 As String
        Dim sSDATE2 As String

        Dim LASTI As Integer
        Dim iTigi2termCD As Integer

        Dim C As System.Data.OleDb.OleDbConnection

        '과목총수
        iUB = config.GURARR.GetUpperBound(0)
        ' DAE is indexed by account index, with column 1 for the first period and column 2 for the
        ' second; column 0 is never used. DAE1 and DAE2 hold rows 0 to 5 by the same two columns,
        ' one array per period.
        Dim DAE(iUB, 2) As Decimal
        Dim DAE1(5, 2) As Decimal
        Dim DAE2(5, 2) As Decimal

        ' In mode 2 the closing dialogs and the costing dialogs are skipped; modes 1 and 3 go
        ' through both.
        If config.svFACC_JEGO <> 2 Then
            fMisu = New frmMisu

            ' Lists each month value from s당기시작월, stepping with MONTHCH2, until YEAR4 of the current
            ' value compares greater than YEAR4(s당기종료월). A value is added only when StrASCAN returns
            ' -1 for it, so no month is listed twice.
            sMONTH1 = s당기시작월
            Do Until YEAR4(sMONTH1) > YEAR4(s당기종료월)
                If StrASCAN(fMisu.aMisuStat, sMONTH1) = -1 Then
                    arrStrADD(fMisu.aMisuStat, sMONTH1)
                End If
                sMONTH1 = MONTHCH2(sMONTH1, "5")
            Loop
            ' The dialog is shown modally with forced closing set. Any result other than OK
            ' abandons the whole statement, and the dialog is disposed on both paths.
            fMisu.is강제총결산 = True
            fMisu.ShowDialog()
            If fMisu.DialogResult <> Windows.Forms.DialogResult.OK Then
                fMisu.Dispose()
                frm인쇄.Dispose()
                Exit Sub
            End If
            fMisu.Dispose()
            ' A new dialog instance is needed for the second range because the first one was just
            ' disposed.
            fMisu = New frmMisu

            sMONTH1 = s전기시작월
            Do Until YEAR4(sMONTH1) > YEAR4(s전기종료월)
                If StrASCAN(fMisu.aMisuStat, sMONTH1) = -1 Then
                    arrStrADD(fMisu.aMisuStat, sMONTH1)
                End If
                sMONTH1 = MONTHCH2(sMONTH1, "11")
            Loop
            fMisu.is강제총결산 = True
            fMisu.ShowDialog()
            If fMisu.DialogResult <> Windows.Forms.DialogResult.OK Then
                fMisu.Dispose()
                frm인쇄.Dispose()
                Exit Sub
            End If
            fMisu.Dispose()
        End If

        ' These checks run in every mode, including mode 2. A False result exits before the
        ' database connection is opened.
        If MainUt.MISUCHECK("5", s당기종료월, Nothing) = False Then
            frm인쇄.Dispose()
            Exit Sub
        End If
        If MainUt.MISUCHECK("11", s전기종료월, Nothing) = False Then
            frm인쇄.Dispose()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' This one connection is shared by the costing dialogs and by every command run through
        ' cmd회계. The Finally at the end closes it, on the cancel paths too.
        C = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Try
        C.Open()
        cmd회계 = C.CreateCommand
        If config.svFACC_JEGO <> 2 Then
            ' bJEGO3 is True only in mode 3 and is passed to both costing dialogs.
            bJEGO3 = config.svFACC_JEGO = 3
            ' The dialog receives the open connection, a start built from s당기시작월 & "01", an end from
            ' ENDDAY(s당기종료월 & ",12"), and DAE1. On OK, DAE1 is replaced by the dialog's GIARR.
            f선입선출 = New frm선입선출(C, s당기시작월 & "01", ENDDAY(s당기종료월 & ",12"), DAE1, bJEGO3)
            If f선입선출.ShowDialog = Windows.Forms.DialogResult.OK Then
                DAE1 = f선입선출.GIARR
                f선입선출.Dispose()
            Else
                f선입선출.Dispose()
                Cursor = Cursors.Arrow
                frm인쇄.Dispose()
                Exit Sub
            End If
            ' When both ranges are identical the second costing run is skipped, and DAE2 gets its
            ' rows 1 to 5 by copy from DAE1 at 266.
            If s당기시작월 = s전기시작월 And s당기종료월 = s전기종료월 Then
            Else
                f선입선출 = New frm선입선출(C, s전기시작월 & "01", ENDDAY(s전기종료월 & ",12"), DAE2, bJEGO3)
                If f선입선출.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DAE2 = f선입선출.GIARR
                    f선입선출.Dispose()
                Else
                    f선입선출.Dispose()
                    Cursor = Cursors.Arrow
                    frm인쇄.Dispose()
                    Exit Sub
                End If
            End If
            ' In mode 3, row 1 of each column becomes the sum of rows 0 to 5, including row 1's
            ' own earlier value. For example, column 1 values of 10, 20, 0, 5, 0 and 0 give
            ' DAE1(1,1) = 35. Rows 0 and 2 to 5 keep their own values.
            If config.svFACC_JEGO = 3 Then
                DAE1(1, 1) = DAE1(0, 1) + DAE1(1, 1) + DAE1(2, 1) + DAE1(3, 1) + DAE1(4, 1) + DAE1(5, 1)
                DAE2(1, 1) = DAE2(0, 1) + DAE2(1, 1) + DAE2(2, 1) + DAE2(3, 1) + DAE2(4, 1) + DAE2(5, 1)
                DAE1(1, 2) = DAE1(0, 2) + DAE1(1, 2) + DAE1(2, 2) + DAE1(3, 2) + DAE1(4, 2) + DAE1(5, 2)
                DAE2(1, 2) = DAE2(0, 2) + DAE2(1, 2) + DAE2(2, 2) + DAE2(3, 2) + DAE2(4, 2) + DAE2(5, 2)
            End If
        End If

        ' These are the month numbers of the first period's first and last months. They bound
        ' which H and S month columns are summed in the loop below.
        iTigi2termCD = MONTH(CTOD(YEAR4(s당기시작월 & "-01")))
        LASTI = MONTH(CTOD(YEAR4(s당기종료월 & "-12")))

        ' In mode 1 only, the costing dialog's row-1 figures are added into the 이자 and 원가 columns
        ' for month LASTI of every row (where 1 = 1). The tables are named with drLEFT(s당기종료월, 2) as
        ' a suffix. The two tables receive the two amounts in crossed order. The rows 1 to 5 read
        ' afterwards at 236 then replace these DAE1 values.
        If config.svFACC_JEGO = 1 Then
            sSDATE1 = "이자" & STRZERO(LASTI, 2)
            sSDATE2 = "원가" & STRZERO(LASTI, 2)
            ' For example, with LASTI = 12 the statement sets 이자12 and 원가12, with the amounts
            ' placed into the SQL text by CStr.
            cmd회계.CommandText = "Update 기금여상금" & drLEFT(s당기종료월, 2) & " set " & _
                              sSDATE1 & " = " & sSDATE1 & " + " & CStr(DAE1(1, 2)) & ", " & _
                              sSDATE2 & " = " & sSDATE2 & " + " & CStr(DAE1(1, 1)) & " where 1 = 1"
            cmd회계.ExecuteNonQuery()
            cmd회계.CommandText = "Update 기금결산액" & drLEFT(s당기종료월, 2) & " set " & _
                              sSDATE1 & " = " & sSDATE1 & " + " & CStr(DAE1(1, 1)) & ", " & _
                              sSDATE2 & " = " & sSDATE2 & " + " & CStr(DAE1(1, 2)) & " where 1 = 1"
            cmd회계.ExecuteNonQuery()
        End If
        ' For example, with month bounds 1 and 12, each 잔액 row with a code below x계정최대인덱스
        ' contributes its H01 to H12 and S01 to S12 values.
        cmd회계.CommandText = "select * from 잔액" & drLEFT(s당기시작월, 2) & " where 과목코드 < " & config.x계정최대인덱스
        rd회계 = cmd회계.ExecuteReader
        While rd회계.Read
            ' The account code is used directly as the index into DAE and config.GURARR.
            k = rd회계.Item("과목코드")
            For COL대차 = iTigi2termCD To LASTI
                sSDATE1 = "H" & STRZERO(COL대차, 2)
                sSDATE2 = "S" & STRZERO(COL대차, 2)
                ' Codes 42 and 43 also add only their H values into the two sKEY totals. They
                ' still pass through the general sign rule below as well.
                If k = 42 Then
                    sKEY금액 = sKEY금액 + rd회계.Item(sSDATE1)
                End If
                If k = 43 Then
                    sKEY금액현금 = sKEY금액현금 + rd회계.Item(sSDATE1)
                End If
                ' Codes 341 to 398 take H values only. Any other code takes H minus S when its
                ' GURARR entry starts with 4 or 5 and its group is not "54", or starts with 7 and
                ' its group is "76". Otherwise it takes S minus H. Because And binds tighter than
                ' Or, the test reads as two And pairs. For example, H = 100 and S = 30 adds 70 in
                ' the first case and subtracts 70 in the second.
                If k >= 341 And k <= 398 Then
                    DAE(k, 1) = DAE(k, 1) + rd회계.Item(sSDATE1)
                Else
                    If (SUBS(config.GURARR(k), 1, 1) = "4" Or SUBS(config.GURARR(k), 1, 1) = "5") And MainUt.GURSTR_Int_Str(k, 1, "") <> "54" Or _
                        SUBS(config.GURARR(k), 1, 1) = "7" And MainUt.GURSTR_Int_Str(k, 1, "") = "76" Then
                        DAE(k, 1) = DAE(k, 1) + rd회계.Item(sSDATE1)
                        DAE(k, 1) = DAE(k, 1) - rd회계.Item(sSDATE2)
                    Else
                        DAE(k, 1) = DAE(k, 1) - rd회계.Item(sSDATE1)
                        DAE(k, 1) = DAE(k, 1) + rd회계.Item(sSDATE2)
                    End If
                End If
            Next
        End While
        rd회계.Close()
        ' In modes 1 and 2, DAE1 rows 1 to 5 are reloaded from the codes 1 to 5. iROW takes
        ' each record's code, so DAE1 row n holds the record for code n.
        If config.svFACC_JEGO = 1 Or config.svFACC_JEGO = 2 Then
            cmd회계.CommandText = "select * from 잔액" & drLEFT(s당기시작월, 2) & " where 과목코드 between 1 and 5"
            rd회계 = cmd회계.ExecuteReader
            While rd회계.Read
                k = rd회계.Item("과목코드")
                iROW = k
                ' Column 1 starts from H00 and adds H minus S for the months before the period's
                ' first month; it runs zero times when that month is 1. Column 2 starts from S00
                ' and adds H minus S for months 1 through the closing month. For example, a first
                ' month of 4 sums months 1 to 3 into column 1.
                DAE1(iROW, 1) = rd회계.Item("H00")
                DAE1(iROW, 2) = rd회계.Item("S00")
                TIGI1MONTH = MONTH(CTOD(YEAR4(s당기시작월 & "-01")))
                For COL대차 = 1 To TIGI1MONTH - 1
                    sSDATE1 = "H" & STRZERO(COL대차, 2)
                    sSDATE2 = "S" & STRZERO(COL대차, 2)
                    DAE1(iROW, 1) = DAE1(iROW, 1) + rd회계.Item(sSDATE1)
                    DAE1(iROW, 1) = DAE1(iROW, 1) - rd회계.Item(sSDATE2)
                Next
                TIGI1MONTH = MONTH(CTOD(YEAR4(s당기종료월 & "-12")))
                For COL대차 = 1 To TIGI1MONTH
                    sSDATE1 = "H" & STRZERO(COL대차, 2)
                    sSDATE2 = "S" & STRZERO(COL대차, 2)
                    DAE1(iROW, 2) = DAE1(iROW, 2) + rd회계.Item(sSDATE1)
                    DAE1(iROW, 2) = DAE1(iROW, 2) - rd회계.Item(sSDATE2)
                Next
            End While
            rd회계.Close()
        End If
        ' When both ranges are identical, no second read is made: column 2 copies column 1 for
        ' codes 40 up to x계정최대인덱스, along with DAE1 rows 1 to 5 and the two key totals. Codes below
        ' 40 keep zero in column 2.
        If s당기시작월 = s전기시작월 And s당기종료월 = s전기종료월 Then
            For k = 40 To config.x계정최대인덱스
                DAE(k, 2) = DAE(k, 1)
            Next
            For k = 1 To 5
                For COL대차 = 1 To 2
                    DAE2(k, COL대차) = DAE1(k, COL대차)
                Next
            Next
            fKEY금액 = sKEY금액
            fKEY금액현금 = sKEY금액현금
        Else
            ' Otherwise the same accumulation is repeated for the second period, using s전기시작월 and
            ' s전기종료월, into column 2 and DAE2.
            iTigi2termCD = MONTH(CTOD(YEAR4(s전기시작월 & "-01")))
            LASTI = MONTH(CTOD(YEAR4(s전기종료월 & "-12")))
            ' The mode 1 update is skipped when s당기종료월 equals s전기종료월, since it would target the same
            ' table and month columns that were already updated at 196.
            If config.svFACC_JEGO = 1 And s당기종료월 <> s전기종료월 Then
                sSDATE1 = "이자" & STRZERO(LASTI, 2)
                sSDATE2 = "원가" & STRZERO(LASTI, 2)
                cmd회계.CommandText = "Update 기금여상금" & drLEFT(s전기종료월, 2) & " set " & _
                                  sSDATE1 & " = " & sSDATE1 & " + " & CStr(DAE2(1, 2)) & ", " & _
                                  sSDATE2 & " = " & sSDATE2 & " + " & CStr(DAE2(1, 1)) & " where 1 = 1"
                cmd회계.ExecuteNonQuery()
                cmd회계.CommandText = "Update 기금결산액" & drLEFT(s전기종료월, 2) & " set " & _
                                  sSDATE1 & " = " & sSDATE1 & " + " & CStr(DAE2(1, 1)) & ", " & _
                                  sSDATE2 & " = " & sSDATE2 & " + " & CStr(DAE2(1, 2)) & " where 1 = 1"
                cmd회계.ExecuteNonQuery()
            End If
            ' Same rules as the first-period read at 208, applied to the second period's table and
            ' totals.
            cmd회계.CommandText = "select * from 잔액" & drLEFT(s전기시작월, 2) & " where 과목코드 < " & config.x계정최대인덱스
            rd회계 = cmd회계.ExecuteReader
            While rd회계.Read
                k = rd회계.Item("과목코드")
                For COL대차 = iTigi2termCD To LASTI
                    sSDATE1 = "H" & STRZERO(COL대차, 2)
                    sSDATE2 = "S" & STRZERO(COL대차, 2)
                    If k = 42 Then
                        fKEY금액 = fKEY금액 + rd회계.Item(sSDATE1)
                    End If
                    If k = 43 Then
                        fKEY금액현금 = fKEY금액현금 + rd회계.Item(sSDATE1)
                    End If
                    If k >= 341 And k <= 398 Then
                        DAE(k, 2) = DAE(k, 2) + rd회계.Item(sSDATE1)
                    Else
                        If (SUBS(config.GURARR(k), 1, 1) = "4" Or SUBS(config.GURARR(k), 1, 1) = "5") And MainUt.GURSTR_Int_Str(k, 1, "") <> "54" Or _
                            SUBS(config.GURARR(k), 1, 1) = "7" And MainUt.GURSTR_Int_Str(k, 1, "") = "76" Then
                            DAE(k, 2) = DAE(k, 2) + rd회계.Item(sSDATE1)
                            DAE(k, 2) = DAE(k, 2) - rd회계.Item(sSDATE2)
                        Else
                            DAE(k, 2) = DAE(k, 2) - rd회계.Item(sSDATE1)
                            DAE(k, 2) = DAE(k, 2) + rd회계.Item(sSDATE2)
                        End If
                    End If
                Next
            End While
            rd회계.Close()
            ' Same reload as at 236, this time filling DAE2 from the second period's table.
            If config.svFACC_JEGO = 1 Or config.svFACC_JEGO = 2 Then
                cmd회계.CommandText = "select * from 잔액" & drLEFT(s전기시작월, 2) & " where 과목코드 between 1 and 5"
                rd회계 = cmd회계.ExecuteReader
                While rd회계.Read
                    k = rd회계.Item("과목코드")
                    iROW = k
                    DAE2(iROW, 1) = rd회계.Item("H00")
                    DAE2(iROW, 2) = rd회계.Item("S00")
                    TIGI1MONTH = MONTH(CTOD(YEAR4(s전기시작월 & "-01")))
                    For COL대차 = 1 To TIGI1MONTH - 1
                        sSDATE1 = "H" & STRZERO(COL대차, 2)
                        sSDATE2 = "S" & STRZERO(COL대차, 2)
                        DAE2(iROW, 1) = DAE2(iROW, 1) + rd회계.Item(sSDATE1)
                        DAE2(iROW, 1) = DAE2(iROW, 1) - rd회계.Item(sSDATE2)
                    Next
                    TIGI1MONTH = MONTH(CTOD(YEAR4(s전기종료월 & "-12")))
                    For COL대차 = 1 To TIGI1MONTH
                        sSDATE1 = "H" & STRZERO(COL대차, 2)
                        sSDATE2 = "S" & STRZERO(COL대차, 2)
                        DAE2(iROW, 2) = DAE2(iROW, 2) + rd회계.Item(sSDATE1)
                        DAE2(iROW, 2) = DAE2(iROW, 2) - rd회계.Item(sSDATE2)
                    Next
                End While
                rd회계.Close()
            End If

        End If
        ' After this point only the arrays are used; the grid is built without any further
        ' database access.
        Finally
        C.Close()
        End Try
        Cursor = Cursors.Arrow
        ' The grid is emptied and rows are appended one at a time, so n현재행 always holds the index
        ' of the newest row.
        frm인쇄.fpS.RowCount = 0

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1

        ' 번호 keeps this header row so that its 분할 cells can be filled at 375, once sSUM손금 is
        ' known.
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "Ⅱ.이 월 이 익 계 . . . . . . ."
        번호 = n현재행

        ' Walks the accounts in config.GURARR인덱스정렬 order, starting from position 10. Of the codes
        ' with prefix "34", code "3410" is held aside as sFIRST금액/fFIRST금액, and every other one is
        ' passed to F행추가 together with m and the s손금/f손금 pair.
        For k = 10 To iUB
            lPRINT = config.GURARR인덱스정렬(k)
            sCODE = drLEFT(config.GURARR(lPRINT), 4)
            If drLEFT(sCODE, 2) = "34" Then
                If sCODE = "3410" Then
                    sFIRST금액 = DAE(lPRINT, 1)
                    fFIRST금액 = DAE(lPRINT, 2)
                Else
                    F행추가(lPRINT, m, DAE(lPRINT, 1), DAE(lPRINT, 2), s손금, f손금)
                End If
            End If
        Next

        ' For example, s손금 = 500 and sFIRST금액 = 120 give 380, which is written on the header row
        ' 번호.
        sSUM손금 = s손금 - sFIRST금액
        fSUM손금 = f손금 - fFIRST금액

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        m += 1
        ' This row's number is m + 1, using whatever value m holds after the F행추가 calls above.
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "     " & drSTR(m, 2) & "." & MainUt.GURSTR_Int2(173, 6, 16)
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(sFIRST금액, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(번호, frm인쇄.pos("분할금액", True)).Text = TRG(sSUM손금, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(fFIRST금액, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(번호, frm인쇄.pos("제l기분할금액", True)).Text = TRG(fSUM손금, config.xxPICGUM, ".")

        m = 0

        ' Modes 1 and 2 add the costing row-1 column 2 to DAE(193) and subtract column 1; for
        ' example, 1000 + 300 - 200 = 1100. Mode 3 uses DAE(193) alone, and any other mode leaves
        ' the result at zero.
        Select Case config.svFACC_JEGO
            Case 1, 2
                sRESULT손금 = DAE(193, 1) + DAE1(1, 2) - DAE1(1, 1)
                fRESULT손금 = DAE(193, 2) + DAE2(1, 2) - DAE2(1, 1)
            Case 3
                sRESULT손금 = DAE(193, 1)
                fRESULT손금 = DAE(193, 2)
        End Select
        ' DAE금액 copies the amounts of the "34" accounts other than "3410", indexed by lPRINT, with
        ' bounds 0 to 202. Only indices 194 to 202 are read, at 440.
        Dim DAE금액(202, 2) As Decimal
        For k = 10 To iUB
            lPRINT = config.GURARR인덱스정렬(k)
            sCODE = drLEFT(config.GURARR(lPRINT), 4)
            If sCODE <> "3410" Then
                If drLEFT(sCODE, 2) = "34" Then
                    DAE금액(lPRINT, 1) = DAE(lPRINT, 1)
                    DAE금액(lPRINT, 2) = DAE(lPRINT, 2)
                End If
            End If
        Next
        ' os계정금액 and of계정금액 add up every account whose prefix is "40" or "46".
        For k = 10 To iUB
            lPRINT = config.GURARR인덱스정렬(k)
            sCODE = drLEFT(config.GURARR(lPRINT), 4)
            If drLEFT(sCODE, 2) = "40" OrElse drLEFT(sCODE, 2) = "46" Then
                os계정금액 = os계정금액 + DAE(lPRINT, 1)
                of계정금액 = of계정금액 + DAE(lPRINT, 2)
            End If
        Next

        ' For example, rows 3 to 5 of column 1 summing to 90, key totals of 10 and 5, os계정금액 of
        ' 20, and rows 3 to 5 of column 2 summing to 40 give 90 + 15 + 20 - 40 = 85.
        sSOSUM금액 = DAE1(3, 1) + DAE1(4, 1) + DAE1(5, 1) + sKEY금액 + sKEY금액현금 + os계정금액 _
                     - (DAE1(3, 2) + DAE1(4, 2) + DAE1(5, 2))

        fSOSUM금액 = DAE2(3, 1) + DAE2(4, 1) + DAE2(5, 1) + fKEY금액 + fKEY금액현금 + of계정금액 _
                     - (DAE2(3, 2) + DAE2(4, 2) + DAE2(5, 2))

        ' This empty row is reserved as 출력행; its label and subtotal are written at 502, once
        ' sPERMIT금액 is known.
        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        출력행 = frm인쇄.fpS.RowCount - 1

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        ' 번호2 keeps this header row so that its 분할 cells can receive JAN1 and JAN2 at 470.
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "Ⅱ-유 보 이 익 계 . . . . . ▽"
        번호2 = n현재행

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "  >당 기 이 익. . . . . . . . . ."
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(DAE1(1, 1), config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(DAE2(1, 1), config.xxPICGUM, ".")

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "    Ⅰ.손 금 산 출 계 . . . . . ."

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "Ⅱ-인 부 이 익 계 . . . . . "
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(sRESULT손금, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(fRESULT손금, config.xxPICGUM, ".")

        ' A row is added only for indices 194 to 202 whose amount is nonzero in at least one
        ' period. The label is the GURARR text from its sixth character, with "." removed and
        ' indented by seven spaces. sSECOND금액 and fSECOND금액 total only the amounts that are shown.
        For k = 194 To 202
            lPRINT = k
            If DAE금액(lPRINT, 1) <> 0 Or DAE금액(lPRINT, 2) <> 0 Then
                frm인쇄.fpS.RowCount += 1
                n현재행 = frm인쇄.fpS.RowCount - 1
                s과목명 = SPACE(7) & STRT(SUBS(config.GURARR(lPRINT), 6, 10000000), ".", "")
                frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = s과목명
                frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(DAE금액(lPRINT, 1), config.xxPICGUM, ".")
                frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(DAE금액(lPRINT, 2), config.xxPICGUM, ".")
                sSECOND금액 = sSECOND금액 + DAE금액(lPRINT, 1)
                fSECOND금액 = fSECOND금액 + DAE금액(lPRINT, 2)
            End If
        Next

        ' For example, a result of 1100 less 300 of listed items leaves 800.
        sDAE금액N = sRESULT손금 - sSECOND금액
        fDAE금액N = fRESULT손금 - fSECOND금액

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "이월이익잉여금"
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(sDAE금액N, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(fDAE금액N, config.xxPICGUM, ".")

        ' For example, DAE1(1,1) = 200, sDAE금액N = 800 and DAE1(1,2) = 300 give JAN1 = 700.
        JAN1 = DAE1(1, 1) + sDAE금액N - DAE1(1, 2)
        JAN2 = DAE2(1, 1) + fDAE금액N - DAE2(1, 2)

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "Ⅲ."
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(DAE1(1, 2), config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(번호2, frm인쇄.pos("분할금액", True)).Text = TRG(JAN1, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(DAE2(1, 2), config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(번호2, frm인쇄.pos("제l기분할금액", True)).Text = TRG(JAN2, config.xxPICGUM, ".")

        ' Mode 3 writes none of this block and counts it as zero. The other modes add a header row
        ' (번호3) and three item rows, then fill the header's 분할 cells with the row-2 column 1
        ' amount plus the 전계정 amount, less the row-2 column 2 amount.
        If config.svFACC_JEGO = 3 Then
            sPERMIT금액 = 0
            fPERMIT금액 = 0
        Else
            frm인쇄.fpS.RowCount += 1
            n현재행 = frm인쇄.fpS.RowCount - 1
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "###기타계정-타계정대체이익.... "
            번호3 = n현재행
            frm인쇄.fpS.RowCount += 1
            n현재행 = frm인쇄.fpS.RowCount - 1
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "  가. 고정자산처분이익. . . . ."
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(DAE1(2, 1), config.xxPICGUM, ".")
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(DAE2(2, 1), config.xxPICGUM, ".")
            frm인쇄.fpS.RowCount += 1
            n현재행 = frm인쇄.fpS.RowCount - 1
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "  나. 전계정대체이익. . . . ."
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(sSOSUM금액, config.xxPICGUM, ".")
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(fSOSUM금액, config.xxPICGUM, ".")
            sPERMIT금액 = DAE1(2, 1) + sSOSUM금액 - DAE1(2, 2)
            fPERMIT금액 = DAE2(2, 1) + fSOSUM금액 - DAE2(2, 2)
            frm인쇄.fpS.RowCount += 1
            n현재행 = frm인쇄.fpS.RowCount - 1
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "  다. 기타이익. . . . . . . . "
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("$금액", True)).Text = TRG(DAE1(2, 2), config.xxPICGUM, ".")
            frm인쇄.fpS.Cells(번호3, frm인쇄.pos("분할금액", True)).Text = TRG(sPERMIT금액, config.xxPICGUM, ".")
            frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기금액", True)).Text = TRG(DAE2(2, 2), config.xxPICGUM, ".")
            frm인쇄.fpS.Cells(번호3, frm인쇄.pos("제l기분할금액", True)).Text = TRG(fPERMIT금액, config.xxPICGUM, ".")
        End If
        ' Goes back to the row reserved at 415 and writes JAN1 + sPERMIT금액 there.
        n현재행 = 출력행
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "처분가능이익....."
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(JAN1 + sPERMIT금액, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(JAN2 + fPERMIT금액, config.xxPICGUM, ".")

        ' For example, sSUM손금 = 380, JAN1 = 150 and sPERMIT금액 = 50 give JAN3 = 180.
        JAN3 = sSUM손금 - (JAN1 + sPERMIT금액)
        JAN4 = fSUM손금 - (JAN2 + fPERMIT금액)

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "사내유보처분액...."
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(JAN3, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(JAN4, config.xxPICGUM, ".")

        ' Reserves the header row for this section. Items with prefix "39" or "43" are passed to
        ' F행추가 with the JANXP totals, and the header itself is written at 534.
        JANXP1 = 0
        JANXP2 = 0
        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        출력행 = frm인쇄.fpS.RowCount - 1

        m = 0
        For k = 10 To iUB
            lPRINT = config.GURARR인덱스정렬(k)
            sCODE = drLEFT(config.GURARR(lPRINT), 4)
            If drLEFT(sCODE, 2) = "39" OrElse drLEFT(sCODE, 2) = "43" Then
                F행추가(lPRINT, m, DAE(lPRINT, 1), DAE(lPRINT, 2), JANXP1, JANXP2)
            End If
            ' In mode 3 only, prefixes "50" to "65" (compared as strings) are also passed to F행추가,
            ' with separate CH totals that are added in at 536.
            If config.svFACC_JEGO = 3 And (drLEFT(sCODE, 2) >= "50" And drLEFT(sCODE, 2) <= "65") Then
                F행추가(lPRINT, m, DAE(lPRINT, 1), DAE(lPRINT, 2), JANXP1CH, JANXP2CH)
            End If
        Next

        n현재행 = 출력행
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "      Ⅰ기부금-이월금후공. . . . .▽"
        If config.svFACC_JEGO = 3 Then
            JANXP1 = JANXP1 + JANXP1CH
            JANXP2 = JANXP2 + JANXP2CH
        End If

        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(JANXP1, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(JANXP2, config.xxPICGUM, ".")

        ' For example, JAN3 = 180 less JANXP1 = 30 leaves JAN5 = 150.
        JAN5 = JAN3 - JANXP1
        JAN6 = JAN4 - JANXP2

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "배당가능이익 . . . . ."
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(JAN5, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(JAN6, config.xxPICGUM, ".")

        ' The same reserved-header pattern is used for prefix "47": the header row is kept as 출력행
        ' and filled at 568.
        sTHIRD금액 = 0
        fTHIRD금액 = 0
        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        출력행 = frm인쇄.fpS.RowCount - 1

        m = 0
        For k = 10 To iUB
            lPRINT = config.GURARR인덱스정렬(k)
            sCODE = drLEFT(config.GURARR(lPRINT), 4)
            If drLEFT(sCODE, 2) = "47" Then
                F행추가(lPRINT, m, DAE(lPRINT, 1), DAE(lPRINT, 2), sTHIRD금액, fTHIRD금액)
            End If
        Next

        n현재행 = 출력행
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "      Ⅰ. 이익준비금. . . . . . . . .▽"
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(sTHIRD금액, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(fTHIRD금액, config.xxPICGUM, ".")

        ' A new row is added only when either period total is nonzero. Otherwise the next
        ' section's header at 590 is written onto the current last row instead of onto a new one.
        If sTHIRD금액 <> 0 Or fTHIRD금액 <> 0 Then frm인쇄.fpS.RowCount += 1

        ' Prefix "48" items are collected under a header row reserved here.
        sFORTH금액 = 0
        fFORTH금액 = 0
        n현재행 = frm인쇄.fpS.RowCount - 1
        출력행 = frm인쇄.fpS.RowCount - 1

        m = 0
        For k = 10 To iUB
            lPRINT = config.GURARR인덱스정렬(k)
            sCODE = drLEFT(config.GURARR(lPRINT), 4)
            If drLEFT(sCODE, 2) = "48" Then
                F행추가(lPRINT, m, DAE(lPRINT, 1), DAE(lPRINT, 2), sFORTH금액, fFORTH금액)
            End If
        Next

        n현재행 = 출력행
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "      임의적립금▽"
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(sFORTH금액, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(fFORTH금액, config.xxPICGUM, ".")

        ' If both totals are zero no extra row is added; the total row at 601 is always appended
        ' after whatever row is last.
        If sFORTH금액 <> 0 Or fFORTH금액 <> 0 Then frm인쇄.fpS.RowCount += 1

        ' For example, JAN5 = 150, sTHIRD금액 = 20 and sFORTH금액 = 30 give JAN7 = 140.
        JAN7 = JAN5 + sTHIRD금액 - sFORTH금액
        JAN8 = JAN6 + fTHIRD금액 - fFORTH금액
        JAN9 = JAN7 + os잡수입 - os잡손실
        JAN10 = JAN8 + of잡수입 - of잡손실

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "이월이익잉여금 계"
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(JAN9, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(JAN10, config.xxPICGUM, ".")

        ' Prefix "36" items are collected under a header row reserved here, and the total is
        ' written at 619.
        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        출력행 = frm인쇄.fpS.RowCount - 1
        m = 0
        For k = 10 To iUB
            lPRINT = config.GURARR인덱스정렬(k)
            sCODE = drLEFT(config.GURARR(lPRINT), 4)
            If drLEFT(sCODE, 2) = "36" Then
                F행추가(lPRINT, m, DAE(lPRINT, 1), DAE(lPRINT, 2), sFIFTH금액, fFIFTH금액)
            End If
        Next

        n현재행 = 출력행
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = " Ⅲ. 임 의 적 립 금.▽"
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(sFIFTH금액, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(fFIFTH금액, config.xxPICGUM, ".")

        ' As at 573, a new row follows only when the section has a nonzero total, and the final
        ' row at 629 is then appended after it.
        If sFIFTH금액 <> 0 Or fFIFTH금액 <> 0 Then frm인쇄.fpS.RowCount += 1

        ' For example, JAN9 = 140 less sFIFTH금액 = 40 leaves JAN11 = 100.
        JAN11 = JAN9 - sFIFTH금액
        JAN12 = JAN10 - fFIFTH금액

        frm인쇄.fpS.RowCount += 1
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("과목", True)).Text = "차기이월이익금"
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("분할금액", True)).Text = TRG(JAN11, config.xxPICGUM, ".")
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos("제l기분할금액", True)).Text = TRG(JAN12, config.xxPICGUM, ".")

        Cursor = Cursors.Arrow
        ' When cfg숫자("HNM", "MONEYUNIT", "") returns 0, the form becomes an MDI child of
        ' config.n메인폼; otherwise it is shown as its own window. Show does not block.
        If cfg숫자("HNM", "MONEYUNIT", "") = 0 Then
            frm인쇄.MdiParent = config.n메인폼
        End If
        config.al독립폼.Add(New Object() {frm인쇄, ""})
        frm인쇄.Show()
    End Sub


End Class
