Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class GURDAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts rows processed. It goes up once per data row in each of the two passes, so it ends at
    ''' twice the row count, the same value set as PBar1.Maximum.
    ''' </summary>
    Private SvMode As Integer
    ''' <summary>
    ''' Set True only at the very end of WB주문잔량, after the totals row has been added.
    ''' </summary>
    Private msgbit As Boolean
    ''' <summary>
    ''' sv주문INIT and sv주문END are bound as the two query parameters, with Nothing turned into an
    ''' empty string, and are also passed to CDatePrice.
    ''' </summary>
    Private sv주문INIT As String
    Private sv주문END As String
    ''' <summary>
    ''' sv년월시작 to sv년월끝 is an inclusive range of month values, and one query runs for each value.
    ''' </summary>
    Private sv년월시작 As Integer
    Private sv년월끝 As Integer
    ''' <summary>
    ''' WB주문잔량 uses fmMahieP right away without creating it, so it must already be assigned before
    ''' the call.
    ''' </summary>
    Private fmMahieP As frmPRINT


    Private Sub WB주문잔량()


        Dim conToSqlSvr As New OleDbConnection(ConnStr)
        Dim vRowArr As New ArrayList

        ' Each row of valarray describes one column for the preview sheet. Row 0 leaves the second
        ' and third entries empty, while the other rows carry xxPICGUM and a pattern string.
        Dim valarray(5, 2) As String
        ' 필드명, MDB_FieldName
        valarray(0, 0) = "일자"
        valarray(0, 1) = ""
        valarray(0, 2) = ""

        valarray(1, 0) = "거래처명"
        valarray(1, 1) = xxPICGUM
        valarray(1, 2) = "XXXXXXXXXXXXXXXX"

        valarray(2, 0) = "이동수량"
        valarray(2, 1) = xxPICGUM
        valarray(2, 2) = "999999.9"

        valarray(3, 0) = "거래처명"
        valarray(3, 1) = xxPICGUM
        valarray(3, 2) = "XXXXXXXXXXXXXXXX"

        valarray(4, 0) = "출고수량"
        valarray(4, 1) = xxPICGUM
        valarray(4, 2) = "999999.9"

        valarray(5, 0) = "판매금액"
        valarray(5, 1) = xxPICGUM
        valarray(5, 2) = "999999999991"

        fmMahieP.spFIELD = valarray
        ' valarray2 pairs a header caption with a source field name, so two different fields can
        ' appear under the same caption.
        Dim valarray2(5, 1) As String
        ' 필드명, MDB_FieldName

        valarray2(0, 0) = "일자"
        valarray2(0, 1) = ""

        valarray2(1, 0) = "번호"
        valarray2(1, 1) = "이동번호"
        valarray2(2, 0) = "번호"
        valarray2(2, 1) = "출고번호"
        valarray2(3, 0) = "상품명"
        valarray2(3, 1) = "이동상품명"
        valarray2(4, 0) = "상품명"
        valarray2(4, 1) = "출고상품명"
        valarray2(5, 0) = "판매금액"
        valarray2(5, 1) = "판매금액"

        fmMahieP.spEXTEND = valarray2


        fmMahieP.Text = "상품불일치"
        fmMahieP.Title = fmMahieP.Text

        ' The width and font defaults are set before fp정의 builds the sheet, and fp속성복사 then copies
        ' properties from myfp매출_Sheet1 onto fpS.
        fmMahieP.c환경폭디폴트 = "215.0000"
        fmMahieP.c환경폰트디폴트 = util.ASPACE("굴림", 20) & "N9"
        fmMahieP.fp정의(True, True)
        fpUTIL.fp속성복사(fmMahieP.fpS, Me.myfp매출_Sheet1, True)

        '--------------------

        Dim stDate, EXconj As String
        ' mCust is joined into the SQL text, so the LIKE pattern matches it as a substring: a code
        ' of 12 also matches 112 or 1205.
        EXconj = " AND  ( CUSTCODE like '%" & Me.mCust & "%' OR PUCUST like '%" & Me.mCust & "%' ) "

        '------------------------
        Dim dtData As New DataTable
        Dim svMNY As Integer
        Dim S As Integer

        conToSqlSvr.Open()
        ' Each Fill appends to the same dtData, so rows from every month pile up in one table.
        ' OleDb binds the ? markers by position, so INIT must be added before END.
        For svMNY = sv년월시작 To sv년월끝
            stDate = "Select TRANNAME,PUCODE,PUCUST,PUNAME,PUGUBUN,PUGYOUNG,ORDQTY2,CUSTCODE,IPGODATE,saupjang,ITEMCODE,SERNO,ITEMO_KIND,ITEMCOST,ITEMO_BSPRICE,DANGA,원가금액 from ZTBORDERQTY_DR2 where   ( year(IPGODATE ) * 100 + month(IPGODATE )  =  " & util.cYY(svMNY) & ")" & " And  (IPGODATE >= ?)  And ( IPGODATE  <= ?)" & EXconj
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(stDate, conToSqlSvr)
            da.SelectCommand.Parameters.AddWithValue("@INIT", If(Me.sv주문INIT, ""))
            da.SelectCommand.Parameters.AddWithValue("@END", If(Me.sv주문END, ""))
            ' If any month's query fails, the connection is closed, 버튼상태(False) is called, the
            ' error is shown, and no report is built.
            Try
                da.Fill(dtData)
            Catch ex As Exception
                conToSqlSvr.Close()
                버튼상태(False)
                MsgBox(ex.Message)
                Return
            End Try
        Next

        PBar1.Maximum = dtData.Rows.Count * 2
        SvMode = 0


        '------------------------seq1 순 GETDATA
        Dim vSeq1 As Integer
        Dim cdv As CDatePrice
        ' cdv is given the connection while it is still open, because MainUt.Q원가 uses it later in
        ' the accumulation pass.
        cdv = New CDatePrice(conToSqlSvr, Me.sv주문INIT, Me.sv주문END)

        Dim datestr As String = ""
        ' This first pass builds one key per distinct customer and quantity: PUCUST padded to 20
        ' characters followed by the 7-character text from util.drSTR. Rows whose ORDQTY2 is zero
        ' or less are left out, and duplicate keys are skipped. Sorting the keys orders them by
        ' customer first.
        For S = 0 To dtData.Rows.Count - 1
            SvMode += 1
            vSeq1 = Convert.ToInt32(util.NullToNum(dtData.Rows(S).Item("ORDQTY2")))
            datestr = util.ASPACE(util.NullToStr(dtData.Rows(S).Item("PUCUST")), 20) & util.drSTR(vSeq1, 7)
            If vSeq1 > 0 Then
                If vRowArr.IndexOf(datestr) = -1 Then vRowArr.Add(datestr)
            End If
        Next
        If vRowArr.Count = 0 Then
            conToSqlSvr.Close()
            MsgBox("해당자료가 없습니다")
            Exit Sub
        End If
        vRowArr.Sort()

        ' There is one sheet row per key, so list position equals sheet row. The left 20
        ' characters, trimmed, become the PUCUST cell.
        fmMahieP.fpS.RowCount = vRowArr.Count
        For S = 0 To vRowArr.Count - 1
            fmMahieP.fpS.Cells(S, fmMahieP.pos("PUCUST", True)).Text = util.drLEFT(vRowArr(S), 20).TrimEnd()
        Next

        '-----------------------------------------------Here to spread sheet 0
        Dim p As Integer
        Dim svbaksun As Boolean
        Dim svSerno, svPuname, svSaup, svKind, 차종, pucust, svGubun As Integer
        Dim puCode As String
        Dim varValue, svBsPrice, svDanga, sv원가금액, Q원가, 마진 As Decimal
        Try
        For S = 0 To dtData.Rows.Count - 1
            SvMode += 1
            Dim r As DataRow

            r = dtData.Rows(S)

            svSerno = r.Item("SERNO")
            puCode = r.Item("PUCODE")
            svPuname = r.Item("PUNAME")
            vSeq1 = Convert.ToInt32(util.NullToNum(r.Item("ORDQTY2")))
            svSaup = r.Item("saupjang")
            svKind = r.Item("ITEMO_KIND")
            차종 = r.Item("ITEMCODE")
            pucust = r.Item("PUCUST")
            varValue = r.Item("ITEMCOST")
            svBsPrice = r.Item("ITEMO_BSPRICE")
            svDanga = r.Item("DANGA")
            sv원가금액 = r.Item("원가금액")
            svGubun = r.Item("PUGUBUN")

            ' p is the sheet row whose key matches this row's PUCUST and ORDQTY2. Rows that
            ' made no key return -1 and add nothing.
            p = vRowArr.IndexOf(util.ASPACE(util.NullToStr(r.Item("PUCUST")), 20) & util.drSTR(vSeq1, 7))
            If p <> -1 Then

                ' svbaksun is True only when saupjang is 22 or 23 and mCust equals this row's
                ' PUCUST.
                If (svSaup = 22 Or svSaup = 23) And (svSaup > 10 And Me.mCust = pucust) Then
                    svbaksun = True
                Else
                    svbaksun = False
                End If


                ' Only rows with saupjang 1, 3 or 19, or with svbaksun set, are added up. A
                ' PUGUBUN of 1 adds DANGA to 판매금액; any other value adds DANGA to 원가단가 and the
                ' row's 원가금액 to 원가금액.
                If svSaup = 1 Or svSaup = 3 Or svSaup = 19 Or svbaksun Then
                    ' When ITEMCOST is zero or more, the margin from MainUt.Q원가 and ITEMMARG is
                    ' added. When it is negative, the margin is subtracted instead.
                    If varValue >= 0 Then
                        If svGubun <> 1 Then
                            fmMahieP.fpS.Cells(p, (fmMahieP.pos("원가단가", True))).Value += svDanga
                            fmMahieP.fpS.Cells(p, (fmMahieP.pos("원가금액", True))).Value += sv원가금액
                        Else
                            fmMahieP.fpS.Cells(p, (fmMahieP.pos("판매금액", True))).Value += svDanga
                        End If
                        Q원가 = MainUt.Q원가(cdv, puCode, svPuname, svSaup, svKind, varValue, svBsPrice, svSerno)
                        마진 = MainUt.ITEMMARG(svKind, svBsPrice, Q원가, varValue)
                        fmMahieP.fpS.Cells(p, (fmMahieP.pos("마진", True))).Value += 마진
                    Else
                        If svGubun <> 1 Then
                            fmMahieP.fpS.Cells(p, (fmMahieP.pos("원가단가", True))).Value += svDanga
                            fmMahieP.fpS.Cells(p, (fmMahieP.pos("원가금액", True))).Value += sv원가금액

                        Else
                            fmMahieP.fpS.Cells(p, (fmMahieP.pos("판매금액", True))).Value += svDanga
                        End If
                        ' When config.svBANIB_SUN is not zero, the margin for negative-cost rows
                        ' is set to 0, so nothing is subtracted.
                        If config.svBANIB_SUN = 0 Then
                            Q원가 = MainUt.Q원가(cdv, puCode, svPuname, svSaup, svKind, varValue, svBsPrice, svSerno)
                            마진 = MainUt.ITEMMARG(svKind, svBsPrice, Q원가, varValue)
                        Else
                            마진 = 0
                        End If
                        fmMahieP.fpS.Cells(p, (fmMahieP.pos("마진", True))).Value -= 마진
                    End If
                End If
                r = Nothing
            End If
        Next
        Finally
            conToSqlSvr.Close()
        End Try

        ' This pass rewrites each summed cell's Text through TRG. 수량차이 shows the sum of the 출고수량,
        ' 취소수량 and 수정수량 values.
        For S = 0 To fmMahieP.fpS.RowCount - 1
            fmMahieP.fpS.Cells(S, (fmMahieP.pos("판매금액", True))).Text = TRG(CType(fmMahieP.fpS.Cells(S, (fmMahieP.pos("판매금액", True))).Value, Decimal), xxPICGUM, "N0")
            fmMahieP.fpS.Cells(S, (fmMahieP.pos("원가금액", True))).Text = TRG(CType(fmMahieP.fpS.Cells(S, (fmMahieP.pos("원가금액", True))).Value, Decimal), xxPICGUM, "N0")
            fmMahieP.fpS.Cells(S, (fmMahieP.pos("원가단가", True))).Text = TRG(CType(fmMahieP.fpS.Cells(S, (fmMahieP.pos("원가단가", True))).Value, Decimal), xxPICGUM, "N0")
            fmMahieP.fpS.Cells(S, (fmMahieP.pos("수량차이", True))).Text = TRG(CType(fmMahieP.fpS.Cells(S, (fmMahieP.pos("출고수량", True))).Value + fmMahieP.fpS.Cells(S, (fmMahieP.pos("취소수량", True))).Value + fmMahieP.fpS.Cells(S, (fmMahieP.pos("수정수량", True))).Value, Decimal), xxPICGUM, "NO")
            fmMahieP.fpS.Cells(S, (fmMahieP.pos("마진율(%)", True))).Text = TRG(CType(fmMahieP.fpS.Cells(S, (fmMahieP.pos("마진율(%)", True))).Value, Decimal), xxPICGUM, "N1")
        Next

        ' If the sheet has no rows, the preview form is disposed and the user is told there is
        ' nothing to show.
        If fmMahieP.fpS.RowCount = 0 Then
            fmMahieP.Dispose()

            Me.Cursor = Cursors.Arrow
            버튼상태(False)
            MsgBox("해당내역이 없습니다")
            Exit Sub
        End If

        ' The pipe-separated list names the columns that P합계표시 totals.
        fmMahieP.P합계표시(False, False, "판매금액|마진|출고수량|취소수량|수정수량|반송수량~", 0, False, 1, False)

        msgbit = True

    End Sub

End Class
