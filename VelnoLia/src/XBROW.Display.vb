Imports FarPoint.Win.Spread

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

    Private atgc As Integer
    Private atgl As Long
    Private atgm As DateTime
    Private atgp As DataTable
    Private atgw As Integer

    ''' <summary>
    ''' Binds dt_pub to the grid, then rewrites code columns as labels, colours cells, sets the
    ''' caption and, for purchase lists, sorts rows. The time taken in atgl and the value fetched
    ''' into atgm are passed to util.F서버시계교정 once the work is done.
    ''' </summary>
    Public Sub Display()
        atgl = util.ToMiliSECOND(Now)
        '서버 시각을 콜한다....
        atgm = config.x서버시계

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        lstitem.DataSource = dt_pub
        lstitem.RowHeader.Columns(0).Width = 40
        Call F폰트조정()
        '----------------------
        Dim r, i, c, gu1, gu2, gu3, aa As Integer
        Dim ic As Integer

        '-------------------------------------------
        Dim a(), d As String
        Dim n As Object
        Dim b, srt As Decimal
        Dim cbx As ComboBox
        Dim sp() As SortInfo


        ' WORK picks the caption. Cases not listed here leave Me.Text as it was before the help
        ' hint is appended.
        Select Case WORK
            Case "매입취소대상아이템"
                ' The cancel-target caption uses atgw, while the other cases count the bound grid
                ' rows.
                Me.Text = "대상 : " & atgw.ToString & "건"
            Case "발주"
                Me.Text = config.SaName("공급처") & " 입고대상 :" & lstitem.RowCount.ToString & "건"
            Case "매출조회"
                Me.Text = " 매출 : " & lstitem.RowCount.ToString & "건"
        End Select
        Me.Text = Me.Text & util.StrIF(is메인메뉴, " ( 도움말 : F1 )", " ( 도움말 : F5 )")

        ' f.pos with False is used as a presence test that returns -1 when the field is absent.
        ' The same call with True then gives the column index to format.
        If f.pos("확정", False, True) > -1 Then
            Dim numtype As New FarPoint.Win.Spread.CellType.NumberCellType
            numtype.DecimalPlaces = 3
            lstitem.Columns(f.pos("확정", True, True)).CellType = numtype
        End If
        If f.pos("is디지탈", False, True) > -1 Then
            Dim numtype As New FarPoint.Win.Spread.CellType.NumberCellType
            numtype.DecimalPlaces = 3
            lstitem.Columns(f.pos("is디지탈", True, True)).CellType = numtype
        End If
        If f.pos("V수량", False, True) > -1 Then
            Dim numtype As New FarPoint.Win.Spread.CellType.NumberCellType
            ' V수량 shows four decimal places, one more than the 확정 and is디지탈 columns above.
            numtype.DecimalPlaces = 4
            lstitem.Columns(f.pos("V수량", True, True)).CellType = numtype
        End If
        ' cbx is filled only when a V상태 field exists. Item 0 is a blank entry, so code 1 maps to
        ' a단가처리법(0).
        If f.pos("V상태", False, True) > -1 Then
            cbx = New ComboBox
            cbx.Items.Clear()
            cbx.Items.Add("")
            For ic = 0 To config.a단가처리법.Length - 1
                cbx.Items.Add(config.a단가처리법(ic))
            Next
        End If

        ' i indexes both the spFIELD entry and the dt_pub column being overwritten, so spFIELD
        ' must follow dt_pub's column order. Label values are written back into dt_pub itself.
        For i = 0 To f.spFIELD.GetUpperBound(0)
            Select Case f.spFIELD(i, 0)

                Case "이호등급"
                    For r = 0 To lstitem.RowCount - 1
                        gu1 = util.NullToNum(dt_pub.Rows(r)("이호등급"))
                        ' Codes from 1 to the array length map to element code-1, so code 3 gives
                        ' a단가등급(2). Zero, negative or too-large codes all take element 5.
                        dt_pub.Rows(r)(i) = config.a단가등급(util.IntIF(gu1 < 1 Or gu1 > config.a단가등급.Length, 5, gu1 - 1))
                    Next
                Case "부가세구분"
                    For r = 0 To lstitem.RowCount - 1
                        gu3 = util.NullToNum(dt_pub.Rows(r)("부가세구분"))
                        ' For 조제 and 한약 the only label is 면세 for code 0, and every other code
                        ' becomes blank. Otherwise an out-of-range code falls back to a부가세구분(0).
                        If config.xJIGWON = "조제" Or config.xJIGWON = "한약" Then
                            If gu3 = 0 Then dt_pub.Rows(r)(i) = "면세" Else dt_pub.Rows(r)(i) = ""
                        Else
                            If gu3 >= 0 And gu3 < config.a부가세구분.Length Then dt_pub.Rows(r)(i) = config.a부가세구분(gu3) Else dt_pub.Rows(r)(i) = config.a부가세구분(0)
                        End If
                    Next
                Case "반품여부"
                    For r = 0 To lstitem.RowCount - 1
                        gu2 = F두자리숫자(lstitem.Cells(r, f.pos("반품여부", True, True)).Text)
                        ' Rows whose 반품여부 text converts through F두자리숫자 to 1 or more are drawn white
                        ' on green.
                        If gu2 >= 1 Then
                            lstitem.Cells(r, f.pos("빨강_ForeColor", True, True)).ForeColor = Color.White
                            lstitem.Cells(r, f.pos("빨강_BackColorColor", True, True)).BackColor = Color.Green
                        End If
                    Next
                Case "등급"
                    For r = 0 To lstitem.RowCount - 1
                        gu1 = util.NullToNum(dt_pub.Rows(r)("등급"))
                        d = util.NullToStr(dt_pub.Rows(r)("현황판색"))
                        dt_pub.Rows(r)(i) = MainUt.GURSTR(gu1)
                        ' Cell colouring happens only when atgc is not negative. The grade label
                        ' is written whether or not that is the case.
                        If atgc > -1 Then
                            If d.Trim.Length > 0 AndAlso d <> "" Then
                                ' The stored colour string is split on "elmSEP". Its first part is
                                ' the HTML back colour and its second part the fore colour.
                                a = util.drSPLIT(d, "elmSEP", 2, 1000)
                                lstitem.Cells(r, atgc).BackColor = ColorTranslator.FromHtml(a(0))
                                lstitem.Cells(r, atgc).ForeColor = ColorTranslator.FromHtml(a(1))
                            Else
                                ' With no stored colour, grades 1 to 9 index ac컬러 from zero, so
                                ' grade 4 takes ac컬러(3). Other grades keep the default colour.
                                If gu1 >= 1 And gu1 <= 9 Then lstitem.Cells(r, atgc).BackColor = ac컬러(gu1 - 1)
                            End If
                        End If
                    Next
                Case "약가"
                    For r = 0 To lstitem.RowCount - 1
                        n = util.NullToNum(dt_pub.Rows(r)("약가"))
                        ' A price of 0, which includes a null price, shows 미고시, and any other
                        ' value shows 고시가.
                        dt_pub.Rows(r)(i) = util.StrIF(n = 0, "미고시", "고시가")
                    Next
                Case "청구여부", "확정구분", "본부화일", "단가계약", "출고대체", "등급중지", "부분도매", "세트품"
                    For r = 0 To lstitem.RowCount - 1
                        ' Every row of these flag columns is set to the full-width Ｙ whatever its
                        ' stored value.
                        dt_pub.Rows(r)(i) = "Ｙ"
                    Next
                Case "아이템종류"
                    For r = 0 To lstitem.RowCount - 1
                        dt_pub.Rows(r)(i) = "일반"
                    Next
                Case "단가처리법"
                    For r = 0 To lstitem.RowCount - 1
                        gu2 = util.NullToNum(dt_pub.Rows(r)("단가처리법"))
                        If gu2 < cbx.Items.Count Then cbx.SelectedIndex = gu2 Else cbx.SelectedIndex = 0
                        dt_pub.Rows(r)(i) = cbx.Text
                    Next
                Case "출고처대체"
                    For r = 0 To lstitem.RowCount - 1
                        gu1 = util.NullToNum(dt_pub.Rows(r)("출고처대체"))
                        If gu1 > 0 Then
                            dt_pub.Rows(r)(i) = VatUtil.sv공급자대체("공급자명", "", "", False, gu1) & " ▷ " & VatUtil.sv공급자대체("공급자명", "", "", False, gu1)
                        Else
                            dt_pub.Rows(r)(i) = ""
                        End If
                    Next
                ' The 단가 case has no body, so that column keeps its bound values.
                Case "단가"
                Case "순번"
                    For r = 0 To lstitem.RowCount - 1
                        dt_pub.Rows(r)(i) = ""
                    Next
                Case "처방수량"
                    For r = 0 To lstitem.RowCount - 1
                        dt_pub.Rows(r)(i) = util.NullToNum(dt_pub.Rows(r)("처방수량"))
                    Next
                Case "매출금액"
                    For r = 0 To lstitem.RowCount - 1
                        n = util.NullToNum(dt_pub.Rows(r)("매출금액"))
                        ' DataView.Find searches on the view's sort key, so atgp's DefaultView
                        ' must have a Sort set. A match copies that row's second column into the
                        ' cell, and no match gives a blank.
                        aa = atgp.DefaultView.Find(n)
                        If aa > -1 Then dt_pub.Rows(r)(i) = atgp.DefaultView.Item(aa)(1) Else dt_pub.Rows(r)(i) = ""
                    Next
            End Select
        Next

        ' Only with more than one connection in al멀티커넥션 is column 0 turned green for rows whose
        ' 입고지역 converts to 1 or more.
        If config.al멀티커넥션.Count > 1 AndAlso f.pos("입고지역", False, True) > -1 Then '입고지역코드
            For r = 0 To lstitem.RowCount - 1
                c = F두자리숫자(lstitem.Cells(r, f.pos("입고지역", True, True)).Text)
                If c >= 1 Then
                    lstitem.Cells(r, 0).ForeColor = Color.Green
                End If
            Next
        End If

        ' When the menu item is checked, rows marked 제외 stay listed but are greyed to silver.
        If ctm제외상호보기.Checked = True Then
            For r = 0 To lstitem.RowCount - 1
                If util.NullToStr(dt_pub.Rows(r)("제외상호")) = "제외" Then lstitem.Rows(r).ForeColor = Color.Silver
            Next
        End If
        If WORK = "매입내역" Or WORK = "매입취소대상아이템" Then
            ' Sort keys are grid columns 0 to 2 ascending. Setting 2 adds column 3, and setting 3
            ' adds columns 3 and 4; any other value sorts on columns 0 to 2 only.
            ReDim sp(4)
            sp(0) = New SortInfo(0, True, Comparer.Default)
            sp(1) = New SortInfo(1, True, Comparer.Default)
            sp(2) = New SortInfo(2, True, Comparer.Default)
            If WORK = "매입내역" Then
                ' The rows are sorted only when this setting is above zero. Otherwise the rows
                ' keep the order they were bound in.
                b = util.cfg숫자("매입취소시허용", "품명정렬", "")
                If b > 0 Then
                    srt = util.cfg숫자("매입취소시허용(품명기준)", "품명정렬", "")
                    If srt = 2 Then
                        ReDim Preserve sp(3)
                        sp(3) = New SortInfo(3, True, Comparer.Default)
                    ElseIf srt = 3 Then
                        sp(3) = New SortInfo(3, True, Comparer.Default)
                        sp(4) = New SortInfo(4, True, Comparer.Default)
                    Else
                        ReDim Preserve sp(2)
                    End If
                    lstitem.SortRows(0, lstitem.RowCount, sp)
                End If
            End If

            If WORK = "매입취소대상아이템" Then
                ' The cancel-target list reads its own pair of settings under SUPER but applies
                ' the same key rules.
                b = util.cfg숫자("매입취소허용", "SUPER", "")
                If b > 0 Then
                    srt = util.cfg숫자("매입취소허용(품명기준)", "SUPER", "")
                    If srt = 2 Then
                        ReDim Preserve sp(3)
                        sp(3) = New SortInfo(3, True, Comparer.Default)
                    ElseIf srt = 3 Then
                        sp(3) = New SortInfo(3, True, Comparer.Default)
                        sp(4) = New SortInfo(4, True, Comparer.Default)
                    Else
                        ReDim Preserve sp(2)
                    End If
                    lstitem.SortRows(0, lstitem.RowCount, sp)
                End If
            End If
        End If
        ' The wait cursor set at the start is restored only after all formatting and sorting
        ' finish.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        '---------------------------------------
        ' 서버 시각 보정
        util.F서버시계교정(atgl, atgm)

    End Sub
End Class
