' Loads one bank account's transactions for the chosen date range into the fpS grid, fills each
' row's cells, colours, combo lists and classification, and writes running totals to the summary
' labels. The filter comes from dt1, dt2, the bank combo and the form fields aaqe and aapx. Rows
' whose split 적요 text lacks element 11 get a second scalar lookup that replaces c적요 before the row
' is filled again by F행채우기. JProgressBar and lbPer track the load: the bar's Maximum is raised by
' the row count before the loop, and cProgress and fpS_화면조정_시디(False) reset the screen at the end.
Imports LormeLia2007
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports dznet

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-call totals live in locals, but c적요 and aapt are form fields overwritten for every row.
    ''' After the loop they hold the last row's values.
    ''' </summary>
    Private Sub F계좌내역조회()
        ' The whole body depends on this check; when it returns False nothing runs, and the grid
        ' and progress bar stay as they were.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(12312) Then
            ' Both range ends go through the same J_config.J_DTOC conversion, and the two strings
            ' are spliced straight into the query text below.
            Dim sDate1 As String = J_config.J_DTOC(dt1.Value, True, 0)
            Dim sDate2 As String = J_config.J_DTOC(dt2.Value, True, 0)

            ' A bank combo text equal to this resolved value stops the load before any query. The
            ' screen is readjusted, but the progress bar is not reset here.
            If cb은행명.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249502) Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249514))
                fpS_화면조정_시디(False)
                Exit Sub
            End If

            Dim w_COUNT As Integer
            ' Value and Maximum are divided as Double before CInt rounds to a whole percent, so
            ' Value 30 with Maximum 100 gives 30.
            w_COUNT = CInt(JProgressBar.Value / JProgressBar.Maximum * 100)
            lbPer.Text = w_COUNT.ToString + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249540)

            Dim wFind As String
            ' Only the part of the combo text that util.After returns after the resolved separator
            ' becomes the bank filter in wFind.
            Dim wBank As String = util.After(cb은행명.Text, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249546))

            Dim dadLoad As New OleDbDataAdapter
            Dim dadConn As New OleDbConnection(config.ConnStr)

            Dim dadComm As OleDbCommandBuilder
            Dim dadSql As String

            ' aaqe picks one of three query shapes. Only the third embeds aaqe itself, twice, and
            ' the first uses sDate2 in two places.
            If aaqe = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249554) Then '전체내역조회
                dadSql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249560) + sDate1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249596) + sDate2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249614) + sDate2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249650)
            ElseIf aaqe = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249740) Then '미등록내역조회
                dadSql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249748) + sDate1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249782) + sDate2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249800)
            Else '매칭내역조회
                dadSql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249806) + sDate1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249844) + sDate2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249862) + aaqe + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249944) + sDate2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2249962) + aaqe + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250078)
            End If

            ' The branch query is wrapped in an outer query that adds the aapx and wBank filters,
            ' so all three modes share those two conditions.
            wFind = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250088) + dadSql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250148) + aapx + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250184) + wBank + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250220)

            dadLoad = New OleDbDataAdapter(wFind, dadConn)
            dadComm = New OleDbCommandBuilder(dadLoad)
            Dim dt_테이블 As New DataTable

            ' Fill opens dadConn itself when it is closed and closes it again afterwards, so no
            ' explicit Open is needed before this line.
            dadLoad.Fill(dt_테이블)
            ' Setting RowCount to 0 first drops every old row with its styles and cell types, so
            ' the resize to the result count starts from empty rows.
            fpS.RowCount = 0
            fpS.RowCount = dt_테이블.Rows.Count

            Dim i As Integer
            Dim sBankVisi As String

            ' Decimal locals start at zero on each call. TOT sums DC and GI sums GP over every
            ' row, and cntDC counts every row. cntGP counts rows with DC above zero, and cntGC
            ' counts rows where only GP is positive. cntGG/GG and cntGI/GC cover the subsets
            ' marked orange and blue below.
            Dim TOT, DC, GG, GP, GI, GC, cntDC, cntGG, cntGP, cntGI, cntGC As Decimal

            If dt_테이블.DefaultView.Count > 0 Then
                lb계좌내역안내.Visible = False

                ' Maximum grows by the row count, so the percentage keeps rising across the loop.
                ' With Maximum 100, 50 rows and a Step of 1, the label after 30 rows shows CInt(30
                ' / 150 * 100) = 20.
                JProgressBar.Maximum += dt_테이블.Rows.Count

                For i = 0 To dt_테이블.DefaultView.Count - 1
                    JProgressBar.PerformStep()
                    w_COUNT = CInt(JProgressBar.Value / JProgressBar.Maximum * 100)
                    lbPer.Text = w_COUNT.ToString + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250296)

                    With dt_테이블.DefaultView(i)
                        Call 정렬(i)

                        sBankVisi = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250302)))
                        ' Three pieces taken by util.SUBS at offsets 0, 5 and 7 are joined with
                        ' resolved separators. The result must parse in DateTime.Parse on the next
                        ' line, which throws FormatException otherwise and ends the load mid-loop.
                        sBankVisi = util.SUBS(sBankVisi, 0, 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250316) + util.SUBS(sBankVisi, 5, 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250322) + util.SUBS(sBankVisi, 7, 2)

                        Dim dtmCompare As DateTime = DateTime.Parse(sBankVisi)

                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250328), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250338)))
                        ' The date cell shows the rebuilt text with one substring replaced,
                        ' followed by the weekday text util.YOIL gives for the parsed date.
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250348), True, True)).Value = sBankVisi.Replace(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250356), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250362)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250368) + util.YOIL(dtmCompare, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250374)


                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250380), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250388)))
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250406), True, True)).Value = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250414)))
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250430), True, True)).Value = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250438)))

                        ' DC and GP decide the row's class below: DC above zero wins, and GP
                        ' counts only when DC is zero or negative. Null columns read as numbers
                        ' through util.NullToNum.
                        DC = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250452)))
                        GP = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250466)))

                        TOT = TOT + DC
                        GI = GI + GP

                        cntDC = cntDC + 1


                        ' Each amount column shows util.TRA formatting applied to the util.drVAL
                        ' value of the column text.
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250478), True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250488))), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250502), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250536), 0, -1)
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250542), True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250552))), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250564), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250598), 0, -1)
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250604), True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250612))), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250632), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250666), 0, -1)
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250672), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250682)))

                        ' These three columns start black on every row, so only the orange or blue
                        ' branches below change their colour.
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250698), True, True)).ForeColor = Color.Black
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250706), True, True)).ForeColor = Color.Black
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250716), True, True)).ForeColor = Color.Black

                        Dim w_SDATE As String = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250726)))
                        Dim sDTO1 As String = dt1.Value.ToString(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250740))
                        Dim sDTO2 As String = dt2.Value.ToString(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250760))

                        ' A new ComboBoxCellType is created per row. DC above zero picks the
                        ' second item list and aapc(0) for sql_update유형, and any other row picks
                        ' the first list and aapc(1).
                        Dim cboMode As New ComboBoxCellType
                        Dim cboMode2 As New ComboBoxCellType

                        Dim strlboMode1() As String = New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250780), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250792), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250804), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250816), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250828)}
                        Dim strlboMode2() As String = New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250840), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250852), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250864), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250876), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250888)}

                        If DC > 0 Then
                            cboMode2.Items = strlboMode2
                            fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250900), True, True)).CellType = cboMode2
                            Call sql_update유형(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250912), aapc(0), i)
                        Else
                            cboMode.Items = strlboMode1
                            fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250920), True, True)).CellType = cboMode
                            Call sql_update유형(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250932), aapc(1), i)
                        End If

                        ' For a DC row, the first column at or below zero with the second column
                        ' equal to 0 gives the orange marked case. For example, DC 50000 there
                        ' adds 50000 to GG and 1 to cntGG. The same first test with the second
                        ' column equal to 1 gives another fixed text, and any other row shows the
                        ' first column's number.
                        If DC > 0 Then
                            cntGP = cntGP + 1
                            If util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250940))) <= 0 And util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250960))) = 0 Then
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250980), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250988)
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2250998), True, True)).ForeColor = Color.OrangeRed
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251006), True, True)).ForeColor = Color.OrangeRed

                                cntGG = cntGG + 1
                                GG = GG + DC
                            ElseIf util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251016))) <= 0 And util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251036))) = 1 Then
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251056), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251064)
                            Else
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251074), True, True)).Text = CStr(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251082))))
                            End If
                        ElseIf GP > 0 Then
                            cntGC = cntGC + 1
                            If util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251102))) <= 0 And util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251122))) = 0 Then
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251142), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251150)

                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251162), True, True)).ForeColor = Color.Blue
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251170), True, True)).ForeColor = Color.Blue

                                cntGI = cntGI + 1
                                GC = GC + GP
                            ElseIf util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251180))) <= 0 And util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251200))) = 1 Then
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251220), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251228)

                            Else
                                fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251240), True, True)).Text = CStr(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251248))))
                            End If

                        Else
                            ' A row where neither DC nor GP is positive is counted only in cntDC
                            ' and TOT, and shows the column's number.
                            fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251268), True, True)).Text = CStr(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251276))))
                        End If

                        c적요 = ""
                        c적요 = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251296)))
                        aapt = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251310)))

                        ' The row is filled from the stored 적요 first, so rows that skip the lookup
                        ' below keep this fill.
                        Call F행채우기(fpS, i, c적요)

                        ' wSplit(7) and wSplit(11) are indexed, so this split must yield at least
                        ' twelve elements.
                        Dim wSplit() As String = util.drSPLIT(c적요, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251324), 12, 1000)

                        ' The lookup runs only when element 11 of the split is blank and the
                        ' tested column is positive; other rows keep the first fill.
                        If wSplit(11) = "" And util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251330))) > 0 Then

                            Dim SmynCd As String = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251350)))
                            ' Substring throws ArgumentOutOfRangeException when the column holds
                            ' fewer than eight characters. For "abcdefgh" the pieces are "cd",
                            ' "ef" and "gh", joined with two resolved separators.
                            SmynCd = SmynCd.Substring(2, 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251364) + SmynCd.Substring(4, 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251370) + SmynCd.Substring(6, 2)

                            Dim w_CON As New OleDbConnection(config.ConnStr)
                            ' The Finally below closes w_CON on every way out of this block,
                            ' including the Exit Sub and any exception from ExecuteScalar.
                            Try
                            w_CON.Open()
                            Dim dbCmd As OleDbCommand = w_CON.CreateCommand()

                            Dim ch_sql As String

                            ' A blank element 7 builds the long query from the split pieces. A
                            ' filled element 7 builds a shorter query around the whole c적요 text.
                            If wSplit(7) = "" Then
                                Dim CodeBfar As String

                                ' CodeBfar comes from config.GURARR at index 16 for DC rows or 126
                                ' for GP rows. When neither is positive it stays Nothing, which VB
                                ' concatenates as an empty string.
                                If DC > 0 Then
                                    CodeBfar = config.GURARR(16)
                                ElseIf GP > 0 Then
                                    CodeBfar = config.GURARR(126)
                                End If

                                ' A second split of the same c적요 with another separator supplies
                                ' elements 0, 1, 4, 5 and 6 to the query. Those indexes must exist
                                ' in the result.
                                Dim wSplit1() As String = util.drSPLIT(c적요, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251376), 12, 1000)

                                ch_sql = ""

                                ch_sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251382)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251448)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251524)

                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251572)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251628)
                                ' SmynCd and the same numeric column are spliced in here and again
                                ' in the two later clauses, so all three parts of the query share
                                ' one key.
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251694) + SmynCd + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251822) + CStr(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251850)))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251870)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251906)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251946)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2251962) + wSplit(3) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252012)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252018) + wSplit1(0) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252056) + wSplit1(1) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252082) + wSplit1(4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252112) + wSplit1(5) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252136) + wSplit1(6) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252160)

                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252246) + util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252348))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252358)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252364)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252376)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252390)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252406) + SmynCd + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252610) + CStr(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252638)))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252658)

                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252698) + SmynCd + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252832) + CStr(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252860)))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252880)

                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252916) + c적요 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252954) + CodeBfar + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2252980)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253158) + util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253260))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253270)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253276)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253288)
                            ElseIf wSplit(7) <> "" Then
                                ch_sql = ""

                                ch_sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253346)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253412) + c적요 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253450)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253492) + util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253596))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253606)
                                ch_sql = ch_sql + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253612)
                            Else
                                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253670))
                                Exit Sub
                            End If

                            ' A fresh command replaces the one created after Open; both belong to
                            ' w_CON.
                            dbCmd = w_CON.CreateCommand()
                            dbCmd.CommandText = ch_sql

                            ' ExecuteScalar returns the first column of the first row. With no
                            ' row, CStr(Nothing) gives an empty string; a DBNull value makes CStr
                            ' throw InvalidCastException.
                            Dim w_CODE As String = CStr(dbCmd.ExecuteScalar())

                            ' The looked-up text replaces c적요, so the refill and the 적요 cell below
                            ' show it instead of the stored text.
                            c적요 = w_CODE
                            Call F행채우기(fpS, i, c적요)
                            Finally
                                w_CON.Close()
                            End Try
                        End If

                        ' aapt, read from the row earlier, is written to two columns.
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253682), True, True)).Text = aapt
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253690), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253710)))
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253730), True, True)).Text = c적요
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253744), True, True)).Text = aapt

                        ' A column equal to 1 greys the whole row on the aarf background and locks
                        ' one cell. The positive test below can also apply and paints the same
                        ' background again.
                        If util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253758))) = 1 Then
                            For w_COL As Integer = 0 To fpS.ColumnCount - 1
                                fpS.Cells(i, w_COL).ForeColor = Color.Gray
                                fpS.Cells(i, w_COL).BackColor = aarf
                            Next
                            fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253778), True, True)).Locked = True
                        End If
                        If util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253790))) > 0 Then
                            fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253810), True, True)).Locked = True
                            For w_COL As Integer = 0 To fpS.ColumnCount - 1
                                fpS.Cells(i, w_COL).BackColor = aarf
                            Next
                        End If

                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253822), True, True)).Text = CStr(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253836))))

                        ' This single cell gets a white background and black text after the
                        ' row-wide colouring, so it stays readable on marked rows.
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253856), True, True)).BackColor = Color.White
                        fpS.Cells(i, aapd.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253864), True, True)).ForeColor = Color.Black

                    End With
                Next

            Else
                ' With no rows, the guidance label is shown, and the totals below are still
                ' written, all as zero.
                lb계좌내역안내.Visible = True

                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253872))
            End If

            ' Every row's first ten columns get one fixed HTML colour, replacing any background
            ' the loop set in those columns.
            For v_COL As Integer = 0 To 9
                For v_ROW As Integer = 0 To fpS.RowCount - 1
                    fpS.Cells(v_ROW, v_COL).BackColor = ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253898))
                Next
            Next

            ' Each label gets a util.TRA-formatted total with its spaces trimmed. Counts pair as
            ' cntGP for deposits, cntGC for withdrawals, cntGG for the orange class and cntGI for
            ' the blue class.
            lb총입금액.Text = util.TRA(TOT, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253916), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253950), -1, -1).Trim
            lb총입금_건수.Text = util.TRA(cntGP, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253956), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253990), -1, -1).Trim

            lb총출금액.Text = util.TRA(GI, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2253996), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254030), -1, -1).Trim
            lb총출금_건수.Text = util.TRA(cntGC, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254036), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254070), -1, -1).Trim

            lb총가수금.Text = util.TRA(GG, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254076), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254110), -1, -1).Trim
            lb총가수금_건수.Text = util.TRA(cntGG, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254116), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254150), -1, -1).Trim

            lb총가지급금.Text = util.TRA(GC, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254156), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254190), -1, -1).Trim
            lb총가지급금_건수.Text = util.TRA(cntGI, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254196), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254230), -1, -1).Trim
            lb총건수.Text = util.TRA(cntDC, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254236), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254270), -1, -1).Trim

            lbPer.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2254276)

            dadConn.Close()

            ' cProgress sets the bar back to 0 with Maximum 100, undoing the Maximum raised before
            ' the loop, so the next load starts from a fresh range.
            Call cProgress()
            Call fpS_화면조정_시디(False)
        End If
    End Sub


End Class
