Imports System.data
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint
Imports VelnoLia.util
Imports VB = Microsoft.VisualBasic

Partial Public Class XVATedit
    Inherits System.Windows.Forms.Form

    '
    '
    Private mv거래처번호 As Integer
    Private mv거래처명 As String
    Private mv계정코드 As Integer, mv거래처코드 As Integer, mv상대거래처코드 As Integer
    Private mv수량 As Decimal, mv단가 As Decimal
    Private mv공급가격 As Decimal, mv부가세 As Decimal
    Private mv수금액자료 As Boolean, mv수정사항 As Boolean
    Private mv시작일 As String, mv종료일 As String
    Private mv시작년 As Integer, mv종료년 As Integer
    Private mv매입매출열 As Integer, mv계정열 As Integer
    Private mv수량열 As Integer = 11, mv단가열 As Integer = 14
    Private mv공급가격열 As Integer = 19, mv부가세열 As Integer = 25
    Private mv비고열 As Integer = 30
    Private mv총공급가 As Decimal, mv총부가세 As Decimal
    Private mv편집정보 As Object()

    ''' <summary>
    ''' Looks up a partner from the text in tb거래처 through MAINUT3.G_EDIT and fills the invoice
    ''' header on Fp수정2S from that partner's VATBOOK row. If the lookup fails, it falls back to the
    ''' partner the form was opened with. mv거래처번호 is reset first, so a failed lookup never keeps an
    ''' earlier partner's number.
    ''' </summary>
    Private Sub bt거래처_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt거래처.Click
        Me.Cursor = Cursors.WaitCursor

        mv거래처번호 = 0

        ' Element 0 of the returned array is the partner code and element 1 is its name. mv수금액자료
        ' is passed in as it stands and then set True, so only the first lookup on this form sends
        ' the earlier value.
        Dim aa As String() = MAINUT3.G_EDIT(0, tb거래처.Text, False, mv수금액자료, False, False)
        mv수금액자료 = True

        ' A positive code means a partner was found. Anything else goes to the fallback branch at
        ' the end.
        If aa(0) > 0 Then

            mv거래처번호 = aa(0)
            mv거래처명 = aa(1)

            '상호, 주소 뿌려주기 

            tb거래처.Text = aa(1)

            Dim adapter As OleDbDataAdapter
            Dim cn As New OleDbConnection(config.ConnStr)
            adapter = New OleDbDataAdapter("select cust_co, custid, sangho, juso1, juso2, " & _
                                           "jang, bupx, damdang, trader from VATBOOK where custid = " & CStr(mv거래처번호), cn)
            Dim DtSetVAT As New DataTable

            adapter.Fill(DtSetVAT)

            ' Only the first row returned for this custid feeds the header cells, the label and
            ' the department combo.
            With DtSetVAT.Rows(0)
                Fp수정2S.Cells(2, 20).Text = NullToStr(.Item("cust_co"))

                Dim aa1 As String = NullToStr(.Item("trader"))

                Dim bb2 As String() = drSPLIT(aa1, "(", 2, 1000)
                Dim trader As String = bb2(0)   '거래처명
                Dim getChecked As Integer = CInt(drVAL(bb2(1), True)) '과세,면세,영세구분 숫자

                ' An empty trader name falls back to sangho and tags the label ":new". A non-empty
                ' name is shown as it stands and tags the label ":edit". The tag is what
                ' distinguishes the two cases on screen.
                If trader.Trim.Length = 0 Then
                    Fp수정2S.Cells(3, 20).Text = NullToStr(.Item("sangho"))     '거래처명
                    lb거래처코드.Text = mv거래처명 & " - " & CStr(mv거래처번호) & " :new"

                Else
                    Fp수정2S.Cells(3, 20).Text = trader
                    lb거래처코드.Text = trader & " - " & CStr(mv거래처번호) & " :edit"

                End If
                Fp수정2S.Cells(3, 27).Text = prtSUBS(NullToStr(.Item("juso1")), 1, 30) '주소1

                If getChecked = 0 Then
                    Fp수정2S.Cells(4, 20).Text = NullToStr(.Item("jang"))                                               '대표
                Else
                    Fp수정2S.Cells(4, 20).Text = NullToStr(.Item("jang"))

                End If
                Fp수정2S.Cells(5, 20).Text = NullToStr(.Item("bupx"))                                               '법인세호
                Fp수정2S.Cells(5, 27).Text = NullToStr(.Item("damdang"))                                            '담당자

                Fp수정2S.Cells(7, 20).Text = NullToStr(.Item("cust_co"))

                Fp수정2S.Cells(8, 20).Text = NullToStr(.Item("juso1"))            '품명
                '사업자번호
                Dim sBuCode As String = NullToStr(.Item("cust_co"))
                Fp수정2S.Cells(2, 27).Text = sBuCode
                ' The item line in row 11 is written only when the business number is non-empty,
                ' so a partner without one keeps whatever that cell held before.
                If sBuCode.Length > 0 Then
                    Fp수정2S.Cells(11, 4).Text = "▣ 품 목    " & "☞" & NullToStr(.Item("juso2"))
                End If
                ' The department/person combo is rebuilt from the same single-partner table used
                ' for the header.
                VatUtil.make부서담당combo(DtSetVAT, cb부서담당호출)
            End With

        Else
            '거래처를 찾지못했다
            mv거래처번호 = mCust
            mv거래처명 = mCustName

            tb거래처.Text = mCustName
            lb거래처코드.Text = mCustName & " - " & CStr(mCust) & " :no"

        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub dt작성_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dt작성.ValueChanged
        ' All date and tax-type handlers do nothing until mv수정사항 is True. Changes made while the
        ' form is being set up therefore never reach the grid.
        If Not mv수정사항 Then Exit Sub
        Fp수정2S.Cells(10, 0).Text = DTOC4(dt작성.Value, False)
    End Sub

    Private Sub dt거래1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dt거래1.CloseUp, dt거래1.ValueChanged
        If Not mv수정사항 Then Exit Sub
        ' Pickers dt거래1 to dt거래4 feed grid rows 13 to 16, one picker per line. Month and day are
        ' zero-padded to two digits, so 5 March gives "03" and "05". CloseUp and ValueChanged
        ' write the same cells.
        Fp수정2S.Cells(13, 0).Text = STRZERO(dt거래1.Value.Month, 2)
        Fp수정2S.Cells(13, 1).Text = STRZERO(dt거래1.Value.Day, 2)
    End Sub

    Private Sub dt거래2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dt거래2.CloseUp, dt거래2.ValueChanged
        If Not mv수정사항 Then Exit Sub
        Fp수정2S.Cells(14, 0).Text = STRZERO(dt거래2.Value.Month, 2)
        Fp수정2S.Cells(14, 1).Text = STRZERO(dt거래2.Value.Day, 2)
    End Sub

    Private Sub dt거래3_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dt거래3.CloseUp, dt거래3.ValueChanged
        If Not mv수정사항 Then Exit Sub
        Fp수정2S.Cells(15, 0).Text = STRZERO(dt거래3.Value.Month, 2)
        Fp수정2S.Cells(15, 1).Text = STRZERO(dt거래3.Value.Day, 2)
    End Sub

    Private Sub dt거래4_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dt거래4.CloseUp, dt거래4.ValueChanged
        If Not mv수정사항 Then Exit Sub
        Fp수정2S.Cells(16, 0).Text = STRZERO(dt거래4.Value.Month, 2)
        Fp수정2S.Cells(16, 1).Text = STRZERO(dt거래4.Value.Day, 2)
    End Sub

    ''' <summary>
    ''' This one handler serves all four tax-type radios. CheckedChanged fires on the radio being
    ''' cleared as well as the one being set, so a switch runs the reset twice. Both runs give the
    ''' same result. Totals are then recomputed, and the split option is usable only for rd비과세.
    ''' </summary>
    Private Sub rd과세_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rd과세.CheckedChanged, rd비과세.CheckedChanged, rd면세.CheckedChanged, rd영세.CheckedChanged
        If Not mv수정사항 Then Exit Sub
        rd과세CheckedChanged(Fp수정2S, "매출상품")      '"매출상품"(WHERE부분에서 "매출" 처럼 문자열작용에 의하여 달라질수 있음)

        aVAT합계(Fp수정2S)
        ck비과세나누기.Enabled = rd비과세.Checked
    End Sub
    ''' <summary>
    ''' Redraws the heading and the VAT column for the selected tax type. When oVATedited.p수정사유 is
    ''' 2, 3, 4 or 6, the heading becomes just "☞ " with no work name and no suffix. For other
    ''' values, with rd과세 checked and WorkName "매출상품", it reads "☞ 매출상품(과세)". oVATedited must be set
    ''' before this runs.
    ''' </summary>
    Public Sub rd과세CheckedChanged(ByVal oFps As FarPoint.Win.Spread.SheetView, ByVal WorkName As String)
        Select Case oVATedited.p수정사유
            Case 2, 3, 4, 6
                WorkName = ""
            Case 1
        End Select

        Dim ii As Integer

        ' Zero-rated and exempt both clear and lock VAT cells in rows 13 to 16, and remove the
        ' split labels. Every other type, including rd비과세, clears those cells and unlocks them.
        ' Because both branches clear the cells, any switch discards VAT already typed.
        If rd면세.Checked Or rd영세.Checked Then
            If rd영세.Checked Then
                oFps.Cells(0, 0).Text = "☞ " & WorkName & StrIF(WorkName = "", "", "(영세)")
            Else
                oFps.Cells(0, 0).Text = "☞ " & WorkName & StrIF(WorkName = "", "", "(면세)")
            End If
            oFps.Cells(9, 17).Text = ""         '그리드 면세 나누기 삭제
            oFps.Cells(12, 25).Text = ""
            For ii = 13 To 16
                oFps.Cells(ii, mv부가세열).Text = ""
                oFps.Cells(ii, mv부가세열).Locked = True
            Next

        Else
            oFps.Cells(0, 0).Text = "☞ " & WorkName & StrIF(WorkName = "", "", "(과세)")     '상단좌측 헤딩
            oFps.Cells(9, 17).Text = "면세"                         '그리드 면세 나누기 상단
            oFps.Cells(12, 25).Text = "공급가"                      '그리드 면세 나누기 하단 용어영세때문에 추가함
            For ii = 13 To 16
                oFps.Cells(ii, mv부가세열).Text = ""
                oFps.Cells(ii, mv부가세열).Locked = False
            Next
        End If
        '.과세,면세,비과세 바뀔때 영역 초기화

    End Sub

    Private Sub bt거래검색_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt거래검색.Click
        Dim v총공급가 As Decimal
        Dim v총부가세 As Decimal
        Dim aa As OleDbDataAdapter
        Dim cn As OleDbConnection
        Dim DtSet As DataTable
        Dim dv As DataView
        '
        Dim i As Integer, ii As Integer, iii As Integer
        Dim v분할공급가 As Decimal
        Dim v1a As String = ""
        Dim v1 As String, v2 As String, v3 As String, v4 As String
        Dim v분할부가세 As Decimal
        '
        Dim d래대 As String, 수금액 As String = ""
        '
        If mCust = 0 Then
            SIGN("거래처가 지정되지 않았습니다.", 2, "", True, False, True)
            Exit Sub
        End If

        ' The year range for the loop below comes from these two date strings.
        mv시작일 = DTOC(dt거래검색1.Value, False, 0)
        mv종료일 = DTOC(dt거래검색2.Value, False, 0)
        '
        mv시작년 = CTOD(YEAR4(mv시작일)).Year
        mv종료년 = CTOD(YEAR4(mv종료일)).Year
        '
        If WORK = 1 Then
            ' With WORK = 1, rows are kept when their collection fields or their VAT fields are
            ' non-zero, depending on ck수금액기준. Any other WORK value keeps rows with non-zero HGONG
            ' fields.
            If ck수금액기준.Checked Then
                수금액 = "(BKGUM + BKGUM2 <> 0)"
            Else
                수금액 = "(BVAT + BVAT2 <> 0)"
            End If

        Else
            수금액 = "(HGONG + HGONG2 <> 0)"
        End If

        d래대 = ""

        cn = New OleDbConnection(config.ConnStr)
        DtSet = New DataTable

        ' The query runs once over the whole date range and fills DtSet. The start year goes
        ' into each row as the wyear column. A row matches when mCust is either the sales
        ' partner or custid_ref.
        For ii = mv시작년 To mv종료년
            d래대 = "SELECT vatbook.wdate,vatbook.onum,bukum1,bukum2,hcost2,hcost1,vatbook.mbunho,bcode,hcode,bgae2," & _
                    "rtrim(left(juso2,30)) as juso2,'매출' as fname," & _
                    "hum,hqty,bqty,pum1,hacct,hcost1,jungsan,pum2,bacct,bcost1,'" & cYY(ii) & _
                    "' as wyear,vatbook.jhab,s.custid,custid_ref FROM vat99 vatbook left join sales99 as s on vatbook.bunho = s.bunho " & _
                    "WHERE wdate between '" & mv시작일 & "' and '" & mv종료일 & "' and r_gubun = 0 and (s.custid = " & CStr(mCust) & _
                    " OR vatbook.custid_ref = " & CStr(mCust) & ") and " & _
                    "(bgae2 = 0) and (hcost1 = 0 or hacct like '4%')" & _
                    " AND " & 수금액
            aa = New OleDbDataAdapter(d래대, cn)

            ' If the query fails, the message is shown and the method returns before
            ' writing anything to the grid.
            Try
                aa.Fill(DtSet)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            Exit For
        Next

        dv = New DataView(DtSet)
        dv.RowStateFilter = DataViewRowState.CurrentRows

        v1 = ""
        v2 = "" : v4 = "" : v3 = ""

        For i = 0 To dv.Count - 1
            '동일 거래처,일자별 분리 비과세 고려사항
            iii = CInt(NullToNum(dv.Item(i)("mbunho")))
            mv부가세 = CDec(dv.Item(i)("bukum2"))         '부가세
            mv계정코드 = CInt(dv.Item(i)("hcode"))
            mv거래처코드 = CInt(NullToNum(dv.Item(i)("custid")))
            mv상대거래처코드 = CInt(NullToNum(dv.Item(i)("custid_ref")))
            mv공급가격 = CDec(dv.Item(i)("bukum1"))

            ' Collects the first pum2 text for each category, padded with eight spaces. v1 takes
            ' mbunho 0 under rd과세, v2 takes 1 under rd면세, and v4 takes 3 under rd영세. v3 takes
            ' mbunho 0 only when none of those branches applied.
            If v1 = "" And iii = 0 And rd과세.Checked Then
                v1 = dv.Item(i)("pum2") + "        "
            ElseIf v2 = "" And iii = 1 And rd면세.Checked Then
                v2 = dv.Item(i)("pum2") + "        "
            ElseIf v4 = "" And iii = 3 And rd영세.Checked Then
                v4 = dv.Item(i)("pum2") + "        "
            ElseIf (v3 = "" And iii = 0) Then
                v3 = dv.Item(i)("pum2") + "        "
            End If

            ' v1a keeps the first row's pum2 whatever its category. It is the item text used when
            ' the category-specific one stays empty.
            If v1a = "" Then
                v1a = dv.Item(i)("pum2") + "        "
            End If

            ' The collection basis under WORK = 1 overrides the radios and leaves v총부가세 at 0. When
            ' the partner is on the custid side, codes 1 and 11 add supply plus VAT, and codes 5,
            ' 8, 30 and 31 add supply only. When the partner is on the custid_ref side, code 12
            ' adds both and code 28 adds supply only.
            If WORK = 1 AndAlso ck수금액기준.Checked Then
                If mCust = mv거래처코드 Then
                    Select Case mv계정코드
                        Case 1, 5, 8, 11, 30, 31
                            If mv계정코드 = 1 Or mv계정코드 = 11 Then
                                v총공급가 = v총공급가 + (mv공급가격 + mv부가세)      '부가세포함
                            Else
                                v총공급가 = v총공급가 + mv공급가격                        '부가세미포함
                            End If
                    End Select
                End If
                If mCust = mv상대거래처코드 Then
                    Select Case mv계정코드
                        Case 12
                            v총공급가 = v총공급가 + (mv공급가격 + mv부가세)
                        Case 28
                            v총공급가 = v총공급가 + mv공급가격
                    End Select
                End If
            ElseIf rd과세.Checked Then
                ' Under rd과세, rows with zero VAT are skipped, so only rows that carry VAT add to
                ' either total.
                If mv부가세 <> 0 Then
                    v총공급가 = v총공급가 + mv공급가격
                    v총부가세 = v총부가세 + mv부가세
                End If
            ElseIf rd면세.Checked Then
                If mv부가세 = 0 And iii = 1 Then
                    v총공급가 = v총공급가 + mv공급가격
                End If
            ElseIf rd영세.Checked Then
                If mv부가세 = 0 And iii = 3 Then
                    v총공급가 = v총공급가 + mv공급가격
                End If
            ElseIf mv부가세 = 0 And Not iii = 1 And Not iii = 3 Then
                v총공급가 = v총공급가 + mv공급가격
            End If

        Next

        If rd과세.Checked Then
            Fp수정2S.Cells(13, mv매입매출열).Text = v1
        ElseIf rd면세.Checked Then
            Fp수정2S.Cells(13, mv매입매출열).Text = v2
        ElseIf rd영세.Checked Then
            Fp수정2S.Cells(13, mv매입매출열).Text = v4
        Else
            Fp수정2S.Cells(13, mv매입매출열).Text = v3
        End If

        ' No matching category text was found, so the first row's item text is used instead.
        If Fp수정2S.Cells(13, mv매입매출열).Text = "" Then
            Fp수정2S.Cells(13, mv매입매출열).Text = v1a

        End If

        ' Splits the summed amount into supply and VAT. A total of 11000 gives 11000 / 1.1 = 10000
        ' supply and 1000 VAT. A total of 10001 gives 9091.8, rounded to 9092, leaving 909 as VAT.
        If rd비과세.Checked And ck비과세나누기.Checked Then
            v분할공급가 = ROUND(v총공급가 / 1.1, 0)
            v분할부가세 = v총공급가 - v분할공급가
            Fp수정2S.Cells(13, mv공급가격열).Text = TRG(v분할공급가, config.xxPICGUM)
            Fp수정2S.Cells(13, mv부가세열).Text = TRG(v분할부가세, config.xxPICGUM)
        Else
            Fp수정2S.Cells(13, mv공급가격열).Text = TRG(v총공급가, config.xxPICGUM)
            ' Under rd면세, the VAT cell is left as the radio handler set it, which is cleared and
            ' locked.
            If Not rd면세.Checked Then
                Fp수정2S.Cells(13, mv부가세열).Text = TRG(v총부가세, config.xxPICGUM)
            End If
        End If

        aVAT합계(Fp수정2S)

    End Sub
#Region " 합계 "
    Private Sub aVAT합계(ByVal oFps As FarPoint.Win.Spread.SheetView)
        Dim i As Integer
        mv총공급가 = 0
        mv총부가세 = 0
        '
        For i = 0 To 3
            mv총공급가 = mv총공급가 + drVAL(CStr(oFps.Cells(13 + i, mv공급가격열).Value), True)
            mv총부가세 = mv총부가세 + drVAL(CStr(oFps.Cells(13 + i, mv부가세열).Value), True)
        Next
        oFps.Cells(10, 4).Text = TRG(mv총공급가, config.xxPICGUM)
        oFps.Cells(10, 17).Text = TRG(mv총부가세, config.xxPICGUM)
        oFps.Cells(18, 0).Text = TRG(mv총공급가 + mv총부가세, config.xxPICGUM)

    End Sub

#End Region
    Private Sub MOVE_DATA(ByVal Fps As FpSpread, ByVal fpsS As SheetView, ByVal e_Row As Integer, ByVal e_Col As Integer)

        mv편집정보 = {}
        '
        Dim dat수량 As String = fpsS.Cells(e_Row, mv수량열).Text.Trim
        Dim dat단가 As String = fpsS.Cells(e_Row, mv단가열).Text.Trim

        If e_Row >= 13 And e_Row <= 16 Then
            mv수량 = CDec(drVAL(dat수량, True))
            mv단가 = CDec(drVAL(dat단가, True))
            mv공급가격 = CDec(drVAL(fpsS.Cells(e_Row, mv공급가격열).Text, True))
            mv부가세 = CDec(drVAL(fpsS.Cells(e_Row, mv부가세열).Text, True))
            Dim v분할공급가 As Decimal, v분할부가세 As Decimal

            Select Case e_Col
                Case mv매입매출열, mv계정열

                ' Changing the quantity sets supply to quantity × unit price: 3 × 1500 = 4500. VAT
                ' is not recomputed here. An empty quantity leaves the row as typed.
                Case mv수량열
                    If dat수량.Length > 0 Then
                        fpsS.Cells(e_Row, mv수량열).Text = TRA(mv수량, config.xxPICEA)
                        fpsS.Cells(e_Row, mv공급가격열).Text = TRA(mv수량 * mv단가, config.xxPICGUM)
                    End If
                Case mv단가열
                    If dat단가.Length > 0 Then
                        fpsS.Cells(e_Row, mv단가열).Text = TRA(mv단가, config.xxPICPR)
                        fpsS.Cells(e_Row, mv공급가격열).Text = TRA(mv수량 * mv단가, config.xxPICGUM)
                    End If
                ' After the entered supply is reformatted, a non-taxable split replaces it with
                ' the divided amount. Otherwise, a zero VAT on a taxable line is filled in as
                ' supply × config.svFBUGA, provided that value is positive.
                Case mv공급가격열
                    fpsS.Cells(e_Row, mv공급가격열).Text = TRA(mv공급가격, config.xxPICGUM)
                    fpsS.Cells(e_Row, mv공급가격열).Value = TRA(mv공급가격, config.xxPICGUM)

                    If rd비과세.Checked And ck비과세나누기.Checked Then
                        v분할공급가 = ROUND(mv공급가격 / 1.1, 0)           '과세금액(반올림하여)
                        v분할부가세 = mv공급가격 - v분할공급가
                        fpsS.Cells(e_Row, mv공급가격열).Text = TRA(v분할공급가, config.xxPICGUM)
                        fpsS.Cells(e_Row, mv부가세열).Text = TRA(v분할부가세, config.xxPICGUM)  '부가세금액
                    ElseIf mv부가세 = 0 And Not rd면세.Checked And Not rd영세.Checked And config.svFBUGA > 0 Then
                        fpsS.Cells(e_Row, mv부가세열).Text = TRA(mv공급가격 * config.svFBUGA, config.xxPICGUM)  '부가세금액
                    End If
                Case mv부가세열
                    ' An entry above 1 or below -1 is taken as a VAT amount. Anything from -1 to 1
                    ' is taken as a rate and multiplied by supply: 0.1 on 20000 gives 2000.
                    ' Entering exactly 1 makes VAT equal to supply.
                    If mv부가세 > 1 Or mv부가세 < -1 Then
                        fpsS.Cells(e_Row, mv부가세열).Text = TRA(mv부가세, config.xxPICGUM)   '부가세금액
                    Else
                        fpsS.Cells(e_Row, mv부가세열).Text = TRA(mv공급가격 * mv부가세, config.xxPICGUM) '부가세율로 계산
                    End If
                Case mv비고열

            End Select

            ' Records the row, the column and the cell's formatted text as the last edit.
            mv편집정보 = New Object() {e_Row, e_Col, fpsS.Cells(e_Row, e_Col).Text}

            aVAT합계(fpsS)

        End If

    End Sub

    ''' <summary>
    ''' Only general editors are recoloured and given the fixed cursor mode; other editors keep their
    ''' default look.
    ''' </summary>
    Private Sub Fp수정1_EditModeOn(ByVal sender As Object, ByVal e As EventArgs) Handles Fp수정1.EditModeOn
        If TypeOf Fp수정1.EditingControl Is GeneralEditor Then
            With CType(Fp수정1.EditingControl, GeneralEditor)
                .BackColor = System.Drawing.Color.GreenYellow
                .EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
            End With
        End If

    End Sub
End Class
