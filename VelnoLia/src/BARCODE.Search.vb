Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stock-source mode, set by JIGARR만들기 or forced to 2 when a branch is fixed: 1 reads
    ''' head-office stock only, 2 reads branch stock only, 3 adds both.
    ''' </summary>
    Private iCNT As Integer
    ''' <summary>
    ''' Branch numbers whose stock rows are summed; each branch row's 지점 value is looked up in this
    ''' array.
    ''' </summary>
    Private IJIGARR() As Integer
    ''' <summary>
    ''' While False, the word-wrap checkbox handler exits before changing any cell.
    ''' </summary>
    Private bINIT As Boolean
    ''' <summary>
    ''' Picks which 저항성 column is filled per row: 2 to 6 select a specific column, any other value
    ''' selects 일반저항성.
    ''' </summary>
    Private iTYP0 As Integer
    Private c지점 As C지점고정

    Private Sub bt개별검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt개별검색.Click

        Dim adp As System.Data.OleDb.OleDbDataAdapter
        Dim cn As System.Data.OleDb.OleDbConnection

        Dim sSQL As String


        Dim dt As System.Data.DataTable
        Dim I, Y, iITEM As Integer
        Dim dITEMEA As Decimal
        Dim nROW, nToRow As Integer


        Dim sITEM() As String
        Dim dt본사, dt매장 As System.Data.DataTable
        sITEM = ITEMEDIT(0, tb개별검색.Text, "", True, False, False, False, 0, "")
        ' With no prior selection, the first value returned by ITEMEDIT becomes the only id, with
        ' a quantity of 1.
        If config.selITEM.Length = 0 Then config.selITEM = New Integer() {CInt(sITEM(0))} : config.selITEMea = New Decimal() {1}
        ' An id of 0 means nothing was chosen, so no rows are added.
        If config.selITEM(0) = 0 Then Exit Sub

        If rd본지점현재고.Checked Then
            ' Branch choices are gathered before any query runs, so the method can stop early.
            IJIGARR = c지점.JIGARR만들기(lst지점, iCNT, rd본사.Checked, rd지점.Checked, False)
            ' With branch stock requested (mode 2 or more) but no branch picked, the cursor is
            ' reset, a message is shown, and the method stops before touching the grid.
            If iCNT >= 2 AndAlso IJIGARR.Length = 0 Then Me.Cursor = System.Windows.Forms.Cursors.Arrow : SIGN("멀티지점안됌", 2, "멀티지점안됌", True, False, True) : Exit Sub
        End If



        sSQL = ""
        ' Builds the id list for the IN clause; ids {12, 40} give "12,40," and cutting the length
        ' by one drops the trailing comma.
        For I = 0 To config.selITEM.Length - 1
            sSQL += CStr(config.selITEM(I)) & ","
        Next
        sSQL = "SELECT 약품.*  FROM 약품 WHERE 약품.일련번호 In (" & drLEFT(sSQL, sSQL.Length - 1) & ")"

        cn = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        adp = New System.Data.OleDb.OleDbDataAdapter(sSQL, cn)
        dt = New System.Data.DataTable
        adp.Fill(dt)
        dt.DefaultView.Sort = "일련번호"
        ' New rows are appended after the rows already in the grid; nToRow is the first row to
        ' fill.
        nToRow = fpS.RowCount
        ' A row is reserved for every selected id, but nToRow advances only for ids found, so any
        ' id not found leaves an empty row at the end.
        fpS.RowCount += config.selITEM.Length
        dt본사 = New System.Data.DataTable
        dt매장 = New System.Data.DataTable
        Dim sJIGARR As String = ""
        ' Stock tables are loaded only when current stock is the quantity source.
        If rd본지점현재고.Checked Then
            Dim c본사재고 As New C본사재고(dt본사)
            c본사재고.F본사현재고산출(cn)
            ' A fixed branch overrides the user's choice: branch-only mode with that single
            ' branch.
            If config.x지점고정 > 0 Then
                Dim ICRNO As Integer = config.OUTARR(config.x지점고정)
                iCNT = 2 : ReDim IJIGARR(0) : IJIGARR(0) = ICRNO : sJIGARR = CStr(ICRNO)


            Else
                For I = 0 To IJIGARR.Length - 1
                    sJIGARR += CStr(IJIGARR(I)) & ","
                Next
                sJIGARR = drLEFT(sJIGARR, sJIGARR.Length - 1)
            End If

            ' Branch rows are read only in modes 2 and 3, so dt매장 stays an empty table in mode 1.
            If iCNT = 2 Or iCNT = 3 Then

                ' Takes 처방상세 rows dated from January 1 of the configured clock's year, for the
                ' chosen branches only.
                adp = New System.Data.OleDb.OleDbDataAdapter("SELECT 처방상세.*  FROM 처방상세 WHERE ((((처방상세.기준) >= #" & cYY(config.x가상시계.Year) & "-01-01#) And ((처방상세.지점) In (" & sJIGARR & "))))", cn)
                dt매장 = New System.Data.DataTable : adp.Fill(dt매장)
                Dim c매장재고 As New C매장재고(dt매장)
                c매장재고.F지점현재고산출(cn, sJIGARR)
                ' Sorting groups each drug's rows together, which the forward scan below relies
                ' on.
                dt매장.DefaultView.Sort = "처방상세.약품코드"
            End If


        End If
        For I = 0 To config.selITEM.Length - 1
            iITEM = config.selITEM(I)
            nROW = dt.DefaultView.Find(iITEM)
            If nROW > -1 Then
                With dt.DefaultView.Item(nROW)
                    fpS.Cells(nToRow, fp주유틸.pos("선택", True, True)).Value = True
                    fpS.Cells(nToRow, fp주유틸.pos("약품코드", True, True)).Text = CStr((.Item("표준코드")))
                    fpS.Cells(nToRow, fp주유틸.pos("약품명", True, True)).Text = CStr(.Item("한글약명"))
                    fpS.Cells(nToRow, fp주유틸.pos("규격", True, True)).Text = CStr(.Item("단축규격") & " " & .Item("단위"))
                    fpS.Cells(nToRow, fp주유틸.pos("제약사", True, True)).Text = CStr(.Item("제약사"))
                    ' The two fixed-quantity options never read stock; otherwise the quantity is
                    ' built from stock.
                    If rd기본수량1.Checked Then
                        dITEMEA = 1
                    ElseIf rd기본수량0.Checked Then
                        dITEMEA = 0
                    Else
                        dITEMEA = 0
                        ' Head-office stock counts only in modes 1 and 3.
                        If iCNT = 1 Or iCNT = 3 Then
                            With dt본사.DefaultView
                                nROW = .Find(iITEM)
                                If nROW > -1 Then
                                    dITEMEA = CDec(.Item(nROW).Item("전산재고"))
                                End If
                            End With
                        End If
                        If iCNT = 2 Or iCNT = 3 Then
                            With dt매장.DefaultView
                                nROW = .Find(iITEM)
                                If nROW > -1 Then
                                    ' From the first matching row, rows are scanned forward until
                                    ' the drug code changes. Only rows from branches in IJIGARR
                                    ' are added, and null quantities count as 0. Example in mode
                                    ' 3: head office 5 plus branch rows of 2 and 3 gives 10.
                                    For Y = nROW To .Count - 1
                                        If .Item(Y).Item("처방상세.약품코드") <> iITEM Then Exit For
                                        If Array.IndexOf(IJIGARR, .Item(Y).Item("처방상세.지점")) > -1 Then dITEMEA += NullToNum(.Item(Y).Item("처방상세.과거수량"))
                                    Next
                                End If
                            End With
                        End If

                    End If
                    ' A zero or negative total still prints 1, so both the 0 option and missing
                    ' stock yield one label.
                    If dITEMEA > 0 Then
                        fpS.Cells(nToRow, fp주유틸.pos("지점재고", True, True)).Text = TRA(dITEMEA, , , -1, -1)
                    Else
                        fpS.Cells(nToRow, fp주유틸.pos("지점재고", True, True)).Text = TRA(1, , , -1, -1)
                    End If
                    fpS.Cells(nToRow, fp주유틸.pos("약가", True, True)).Text = CStr(.Item("현재약가"))
                    fpS.Cells(nToRow, fp주유틸.pos("박스표준량", True, True)).Text = CStr(.Item("박스표준량"))
                    fpS.Cells(nToRow, fp주유틸.pos("매출세", True, True)).Text = CStr(.Item("매출세"))
                    fpS.Cells(nToRow, fp주유틸.pos("대체대분류", True, True)).Text = NullToStr(.Item("대체대분류"))
                    fpS.Cells(nToRow, fp주유틸.pos("대체중분류", True, True)).Text = NullToStr(.Item("대체중분류"))
                    If ck줄바꿈인식.Checked Then fpS.Cells(nToRow, fp주유틸.pos("대체중분류", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    fpS.Cells(nToRow, fp주유틸.pos("사업개시", True, True)).Text = ""
                    fpS.Cells(nToRow, fp주유틸.pos("관리수량", True, True)).Text = ""
                    fpS.Cells(nToRow, fp주유틸.pos("발주량", True, True)).Text = ""
                    fpS.Cells(nToRow, fp주유틸.pos("당해월", True, True)).Text = ""
                    fpS.Cells(nToRow, fp주유틸.pos("바코드날짜", True, True)).Text = ""
                    fpS.Cells(nToRow, fp주유틸.pos("비고", True, True)).Text = ""
                    ' The standard code and the HIGHLIGHT키 value are each passed through the
                    ' barcode check, and its result is shown in the validity columns.
                    fpS.Cells(nToRow, fp주유틸.pos("바코드유효성", True, True)).Text = util.F바코드체크(CStr(.Item("표준코드")))
                    fpS.Cells(nToRow, fp주유틸.pos("바코드일련번호", True, True)).Text = util.F바코드체크(NullToStr(.Item("HIGHLIGHT키")))
                    fpS.Cells(nToRow, fp주유틸.pos("명칭바코드", True, True)).Text = NullToStr(.Item("일련번호"))
                    fpS.Cells(nToRow, fp주유틸.pos("효능", True, True)).Text = NullToStr(.Item("효능"))
                    ' Each price tier is formatted and trimmed, then prefixed with its full-width
                    ' letter A to F.
                    fpS.Cells(nToRow, fp주유틸.pos("신제품", True, True)).Text = "Ａ" & TRA(.Item("신제품"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(nToRow, fp주유틸.pos("슈퍼", True, True)).Text = "Ｂ" & TRA(.Item("슈퍼"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(nToRow, fp주유틸.pos("멤버", True, True)).Text = "Ｃ" & TRA(.Item("멤버"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(nToRow, fp주유틸.pos("가족", True, True)).Text = "Ｄ" & TRA(.Item("가족"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(nToRow, fp주유틸.pos("다이어트", True, True)).Text = "Ｅ" & TRA(.Item("다이어트"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(nToRow, fp주유틸.pos("특가", True, True)).Text = "Ｆ" & TRA(.Item("특가"), config.xxPICPR, , -1, -1).Trim
                    ' Only the one 저항성 column chosen by iTYP0 is written; the other 저항성 columns
                    ' keep whatever the row already held.
                    Select Case iTYP0
                        Case 2
                            fpS.Cells(nToRow, fp주유틸.pos("청소년저항성", True, True)).Text = TRA(.Item("청소년저항성"), config.xxPICPR, , -1, -1)
                        Case 3
                            fpS.Cells(nToRow, fp주유틸.pos("노인저항성", True, True)).Text = TRA(.Item("노인저항성"), config.xxPICPR, , -1, -1)
                        Case 4
                            fpS.Cells(nToRow, fp주유틸.pos("임산부저항성", True, True)).Text = TRA(.Item("임산부저항성"), config.xxPICPR, , -1, -1)
                        Case 5
                            fpS.Cells(nToRow, fp주유틸.pos("다이어트저항성", True, True)).Text = TRA(.Item("다이어트저항성"), config.xxPICPR, , -1, -1)
                        Case 6
                            fpS.Cells(nToRow, fp주유틸.pos("특수자저항성", True, True)).Text = TRA(.Item("특수자저항성"), config.xxPICPR, , -1, -1)
                        Case Else
                            fpS.Cells(nToRow, fp주유틸.pos("일반저항성", True, True)).Text = TRA(.Item("일반저항성"), config.xxPICPR, , -1, -1)
                    End Select
                    ' The value is read back from the C열 cell of the same row, parsed, and
                    ' multiplied by 1.1; for example, 1000 gives 1100.
                    fpS.Cells(nToRow, fp주유틸.pos("기존저항성", True, True)).Text = TRA(drVAL(fpS.Cells(nToRow, fp주유틸.pos("C열", True, True)).Text, True) * 1.1, config.xxPICPR, , -1, -1)
                    ' Both codes are built from text already in the row, so "01" or "02" alone
                    ' results when the source cell is blank.
                    fpS.Cells(nToRow, fp주유틸.pos("상품명", True, True)).Text = "01" & fpS.Cells(nToRow, fp주유틸.pos("B열", True, True)).Text.Trim
                    fpS.Cells(nToRow, fp주유틸.pos("상품유형", True, True)).Text = "02" & fpS.Cells(nToRow, fp주유틸.pos("구분2", True, True)).Text.Trim

                    ' 성분원가 is formatted with xxPICEA, while the price tiers above use xxPICPR.
                    fpS.Cells(nToRow, fp주유틸.pos("성분원가", True, True)).Text = TRA(.Item("성분원가"), config.xxPICEA, , -1, -1)
                    ' The row advances only when the drug was found, so found items fill
                    ' consecutive rows in selection order.
                    nToRow += 1
                End With
            End If
        Next
        qty변동()

    End Sub

    Private Sub ck줄바꿈인식_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck줄바꿈인식.CheckedChanged
        ' This stops the handler from restyling cells while the form is still initializing.
        If bINIT = False Then Exit Sub
        Dim I As Integer
        ' Every row gets the style, including earlier rows and the empty rows left by ids that
        ' were not found. Unchecking applies the no-multi wrap type rather than plain text.
        For I = 0 To fpS.RowCount - 1
            If ck줄바꿈인식.Checked Then
                fpS.Cells(I, fp주유틸.pos("대체중분류", True, True)).CellType = util_Farpoint.TxtCellWordwrap
            Else
                fpS.Cells(I, fp주유틸.pos("대체중분류", True, True)).CellType = util_Farpoint.TxtCellWordwrapNoMulti
            End If

        Next

    End Sub
End Class
