Partial Public Class Cilutil

#Region " 모듈화 "

#Region " 자동매입 "
    '########## 자동매입 2010.05.18 #######################################################################
    Function ctm매입전표자동생성() As Boolean
        Dim A As IL91_BIGO2
        Dim aryJpok As ArrayList

        A = New IL91_BIGO2
        aryJpok = New ArrayList
        Dim cn As New OleDb.OleDbConnection(ConnStr)

        With oTio
            cn.Open()
            ' First pass: collect each distinct positive supplier code (GuraeCD of the row's item)
            ' in sheet order, so that one voucher is made per supplier; rows with no item key, or
            ' whose item has no supplier above zero, are skipped. For example, rows with items of
            ' suppliers 12, 7 and 12 give the list 12, 7.
            For ii As Integer = 0 To .fpS.RowCount - 1
                Dim ak As Integer = .fpS.Cells(ii, .f.pos("Jpk", True, True)).Value
                If ak > 0 Then
                    Dim gr As Integer = ItemReadFast(cn, "select GuraeCD from ITEM2 where jpk = @jpk", ak, False, False)
                    If gr > 0 AndAlso aryJpok.IndexOf(gr) = -1 Then aryJpok.Add(gr)
                End If
            Next

            ' Answering anything but Yes leaves the Function without a Return, so it yields False
            ' and nothing is written.
            If MsgBox(aryJpok.Count & "개의 거래처 조회", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then cn.Close() : Exit Function

            ' OleDb binds parameters by position, not by name, so these sixteen Adds must stay in
            ' the same order as the column list in the insert at the end of the row loop.
            Dim cm As OleDb.OleDbCommand = cn.CreateCommand
            cm.Parameters.Add("프로그램ID", OleDb.OleDbType.Integer)
            cm.Parameters.Add("순번", OleDb.OleDbType.Integer)
            cm.Parameters.Add("일자", OleDb.OleDbType.VarChar, 8)
            cm.Parameters.Add("종류", OleDb.OleDbType.Integer)
            cm.Parameters.Add("품목키", OleDb.OleDbType.Integer)
            cm.Parameters.Add("거래처", OleDb.OleDbType.Integer)
            cm.Parameters.Add("적요", OleDb.OleDbType.VarChar, 255)
            cm.Parameters.Add("수량", OleDb.OleDbType.Decimal)
            cm.Parameters.Add("단가", OleDb.OleDbType.Decimal)
            cm.Parameters.Add("금액", OleDb.OleDbType.Decimal)
            cm.Parameters.Add("부가세", OleDb.OleDbType.Decimal)
            cm.Parameters.Add("사번", OleDb.OleDbType.Integer)
            cm.Parameters.Add("단위", OleDb.OleDbType.Integer)
            cm.Parameters.Add("총수량", OleDb.OleDbType.Decimal)
            cm.Parameters.Add("총금액", OleDb.OleDbType.VarChar, 255)
            cm.Parameters.Add("창고", OleDb.OleDbType.Integer)

            For ak As Integer = 0 To aryJpok.Count - 1
                Dim gr As Integer = aryJpok(ak)
                ' Each supplier gets its own voucher number from F신규번호 for the sheet date, and all
                ' of its lines share it.
                Dim ju As Integer = .F신규번호(cn, .mDate, "", "", True)
                Dim sn As Integer = 0

                ' F전표보호 is called with False before writing and with True after this supplier's
                ' lines. If the False call fails, the function returns False at once, and vouchers
                ' already inserted for earlier suppliers stay in place.
                If .F전표보호(cn, False) = False Then cn.Close() : Return False

                Dim jk As Integer
                Dim dan As Decimal
                Dim Guram As String, mng As Decimal, gm As Decimal, vat As Decimal
                ' Second pass over all rows, keeping only those whose item supplier equals the
                ' current one; the supplier is read again from ITEM2 rather than reused from the
                ' first pass.
                For ii As Integer = 0 To .fpS.RowCount - 1
                    jk = .fpS.Cells(ii, .f.pos("Jpk", True, True)).Value
                    dan = .fpS.Cells(ii, .f.pos("단가", True, True)).Value
                    If jk > 0 Then
                        Dim gr1 As Integer = ItemReadFast(cn, "select GuraeCD from ITEM2 where jpk = @jpk", jk, False, False)
                        If aryJpok(ak) > 0 AndAlso aryJpok(ak) = gr1 Then
                            Guram = .fpS.Cells(ii, .f.pos("적요", True, True)).Text
                            ' A fresh IL91_BIGO2 per line carries a time stamp, the auto-purchase
                            ' flag and the sales customer. Its Encoding is written back into the
                            ' row's Bigo2 cell and also stored in the 총금액 column, which ties the
                            ' sheet line to the booked line.
                            A = New IL91_BIGO2
                            A.TimeStamp = TimeStamp()
                            A.매입전표자동생성 = "1"
                            A.매입전표자동생성_매출처 = .mCust
                            .fpS.Cells(ii, .f.pos("Bigo2", True, True)).Text = A.Encoding
                            ' sn counts the lines within this voucher from 1 and is stored in the
                            ' 종류 column.
                            sn += 1
                            ' PriceConv and then make금액부가세 work out quantity, price, amount and
                            ' VAT for kind 4, using the item's TaxRate and the supplier's
                            ' ginipSAMECUST value.
                            PriceConv(cn, ii, .mDate, 4, jk, gr1, dan, mng, vat, 0, .mSa, wss, True, False, False, Nothing)
                            Dim dan_rat As Integer = ItemReadFast(cn, "select TaxRate from item2 where jpk = @jpk", jk, False, False)
                            Dim 입고창고 As Integer = GuraeReadFast(cn, "select ginipSAMECUST from guraemst where gmk = @gmk", gr1, False, False)
                            '------ 금액/부가세 생성 
                            make금액부가세(4, jk, dan, mng, gm, vat, 입고창고, dan_rat, False, False, True, 0, False)
                            '------
                            cm.Parameters("일자").Value = .mDate
                            cm.Parameters("순번").Value = ju
                            cm.Parameters("종류").Value = sn
                            ' The program id xKIND.외입 and the fixed zeros for unit, total quantity
                            ' and warehouse are the same for every auto-booked line.
                            cm.Parameters("프로그램ID").Value = xKIND.외입
                            cm.Parameters("품목키").Value = jk
                            cm.Parameters("거래처").Value = gr1
                            cm.Parameters("적요").Value = Guram
                            cm.Parameters("단가").Value = dan
                            cm.Parameters("수량").Value = mng
                            cm.Parameters("금액").Value = gm
                            cm.Parameters("부가세").Value = vat
                            cm.Parameters("사번").Value = .mSa
                            cm.Parameters("단위").Value = 0
                            cm.Parameters("총수량").Value = 0
                            cm.Parameters("총금액").Value = A.Encoding
                            cm.Parameters("창고").Value = 0

                            ' The table name is JunPoolZMM followed by DrLEFT(.mDate, 2). The
                            ' placeholder list is fifteen "?, " plus a final "?", giving sixteen
                            ' markers for the sixteen parameters.
                            cm.CommandText = "insert into JunPoolZMM" & DrLEFT(.mDate, 2) & " (프로그램ID, 순번, 일자, 종류, 품목키, 거래처, 적요, 수량, 단가, 금액, 부가세, 사번, 단위, 총수량, 총금액, 창고) values (" & REPL("?, ", 15) & "?)"
                            cm.ExecuteNonQuery()

                        End If
                    End If
                Next
                ' Releases the protection taken for this supplier before moving on to the next
                ' one.
                .F전표보호(cn, True)
            Next
            cn.Close()

            ' The count shown is the number of suppliers, and so of vouchers, not the number of
            ' lines.
            MsgBox(aryJpok.Count & "개의 전표생성")
            Return True
        End With

    End Function
    '########## 자동매입 2010.05.18 #######################################################################

    '########## CTM 거래처 최근거래 입력 #######################################################################
    Sub ctm거래처최근거래로입력()
        Dim Guram As String
        Dim mng As Decimal
        Dim Moya As String
        Dim gm As Decimal
        Dim vat As Decimal
        Dim grJuk As Integer

        Dim R As Integer

        With oTio
            ' With no customer selected, SIGN is called on ED1 and nothing else happens.
            If .mCust = 0 Then SIGN(ED1, 2) : Exit Sub

            ' The history dialog opens for the customer, branch, staff, work kind and date. Its
            ' al리턴 list holds one array per picked line, read below by index: 0 item key, 1
            ' quantity, 2 price, 5 remark, 7 production customer.
            Dim F As New GurHis2(.mCust, .mJi, .mSa, .InWorkKind, .mDate)
            F.MinimizeBox = False
            F.p역순 = False

            If F.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub


            R = .fpS.ActiveRow.Index
            If F.al리턴.Count > 0 Then
                ' Rows for the picked count are added up front. Each line then goes to the row
                ' EmptyRow returns, so the active row read just above is replaced.
                .Row증가(F.al리턴.Count, True)

                Dim Danwi As Decimal
                Dim gura As Integer
                Dim BanGura As Integer
                Dim cn As New OleDb.OleDbConnection(ConnStr)

                cn.Open()
                For j As Integer = 0 To F.al리턴.Count - 1
                    .mUpdate = True
                    gura = ItemReadFast(cn, "select guraeCD from item2 where Jpk = @jpk", CInt(F.al리턴(j)(0)), False, False)
                    mng = F.al리턴(j)(1) '수량
                    Moya = ""
                    Danwi = F.al리턴(j)(2) '금액
                    ' Amount and VAT start at zero, so the row is first shown with zero amount and
                    ' VAT; both are computed and the cells rewritten further down.
                    gm = 0 : vat = 0
                    Guram = F.al리턴(j)(5) '적요
                    grJuk = F.al리턴(j)(7) '거래처 생산 적용 차감

                    R = .EmptyRow()
                    .fpS.Cells(R, .f.pos("Gura", True, True)).Text = ItemReadFast(cn, "select GuraeName from guraemst where gmk = @gmk", gura, True, False)
                    .fpS.Cells(R, .f.pos("Izplace", True, True)).Text = ItemReadFast(cn, "select GuraeAltPlace from guraemst where gmk = @gmk", gura, False, False)

                    .fpS.Cells(R, .f.pos("Pum", True, True)).Text = TRA(mng, xxPICEA)
                    .fpS.Cells(R, .f.pos("Moya", True, True)).Text = Moya

                    .fpS.Cells(R, .f.pos("Danga", True, True)).Text = TRA(Danwi, xxPICPR)
                    .fpS.Cells(R, .f.pos("Gm", True, True)).Text = TRG(gm, xxPICGUM)
                    .fpS.Cells(R, .f.pos("Vat", True, True)).Text = TRG(vat, xxPICVAT)

                    ' An empty remark is shown as 정상입고.
                    .fpS.Cells(R, .f.pos("ginipSA", True, True)).Text = StrIF(Guram = "", "정상입고", Guram)
                    .fpS.Cells(R, .f.pos("Junpyo", True, True)).Text = ""
                    .fpS.Cells(R, .f.pos("Gubun", True, True)).Text = "N"
                    .fpS.Cells(R, .f.pos("JunNo", True, True)).Text = .mJunNo
                    .fpS.Cells(R, .f.pos("CHK", True, True)).Value = 0

                    .fpS.Cells(R, .f.pos("구분", True, True)).Value = .fpS.Cells(R, .f.pos("Gubun", True, True)).Text

                    ' GubunPrg stores 99 for service returns, 98 for either export kind and the
                    ' raw work kind otherwise.
                    If .InWorkKind = xKIND.서비스반납 Then
                        .fpS.Cells(R, .f.pos("GubunPrg", True, True)).Value = 99
                    ElseIf .InWorkKind = xKIND.수출거래 Or .InWorkKind = xKIND.수출내역 Then
                        .fpS.Cells(R, .f.pos("GubunPrg", True, True)).Value = 98
                    Else
                        .fpS.Cells(R, .f.pos("GubunPrg", True, True)).Value = .InWorkKind
                    End If

                    .fpS.Cells(R, .f.pos("Cust", True, True)).Value = .mCust
                    ' OriginMng and OriginDan keep the quantity and price exactly as they came
                    ' from the history.
                    .fpS.Cells(R, .f.pos("OriginMng", True, True)).Value = mng
                    .fpS.Cells(R, .f.pos("OriginDan", True, True)).Value = Danwi

                    ' Only rows with no staff number yet are filled. Setting 2 copies the current
                    ' staff and its label. Setting 3 puts in the history's production customer and
                    ' its print name when that value is above zero. Any other setting leaves the
                    ' row unchanged.
                    If .fpS.Cells(R, .f.pos("Sa", True, True)).Value = 0 Then
                        Select Case cfgFJUNINP17
                            Case 2    '불러온 생산자로 No
                                .fpS.Cells(R, .f.pos("Sa", True, True)).Value = .mSa
                                .fpS.Cells(R, .f.pos("lb사원", True, True)).Text = .lb사원.Text
                            Case 3    '거래처 No
                                If grJuk > 0 Then
                                    .fpS.Cells(R, .f.pos("ju생산", True, True)).Value = grJuk
                                    .fpS.Cells(R, .f.pos("ju생산NAME", True, True)).Text = SaReadFast(cn, "select PrintName from gurae2 where gmk = @gmk", grJuk, True)
                                End If
                        End Select
                    End If

                    ' ginipSAMECUST is set to .mJi unless the work is a warehouse in/out
                    ' transaction.
                    If Not .is입출고창고용거래() Then .fpS.Cells(R, .f.pos("ginipSAMECUST", True, True)).Value = .mJi

                    .fpS.Cells(R, .f.pos("GuraeCD", True, True)).Value = gura
                    .fpS.Cells(R, .f.pos("itemJPK", True, True)).Value = CInt(F.al리턴(j)(0))

                    F단위컬럼레코드(R)
                    ' Amount is quantity times price before VAT is derived, e.g. 4 × 926 = 3,704.
                    gm = mng * Danwi


                    BanGura = ItemReadFast(cn, "select guraeCD from Item2 where JPK = @JPK", CInt(F.al리턴(j)(0)), False, False)
                    ' VAT is zero when BanGura is 1 or 3, or when the sheet's guraeVAT is 1.
                    If BanGura = 1 Or BanGura = 3 Or .guraeVAT = 1 Then ' 수입증지인경우
                        vat = 0
                    Else
                        ' A cfgFJUN_GUM of 5 or more, or a guraeVAT of 3 or more, hands the whole
                        ' computation to make금액부가세. Otherwise VAT is the amount times svFBUGA,
                        ' rounded under svGUMSOSU and svFBANOL.
                        If cfgFJUN_GUM >= 5 Or .guraeVAT >= 3 Then
                            make금액부가세(.InWorkKind, CInt(F.al리턴(j)(0)), mng, Danwi, gm, vat, .guraeVAT, BanGura, False, False, True, 0, False)
                        Else
                            ' With svGUMSOSU at 1 or more, VAT keeps two decimals. Otherwise
                            ' svFBANOL picks the rule: at most 1 rounds, 3 rounds up, anything
                            ' else truncates. If svFBUGA were 0.1, an amount of 3,704 gives 370.4,
                            ' which becomes 370, 371 and 370 respectively.
                            If svGUMSOSU >= 1 Then
                                vat = ROUND(gm * svFBUGA, 2)
                            Else
                                If svFBANOL <= 1 Then ' 4사5입 
                                    vat = ROUND(gm * svFBUGA, 0)
                                ElseIf svFBANOL = 3 Then ' 소수올림 
                                    vat = 소수올림(gm * svFBUGA)
                                Else '버림 
                                    vat = drINT(gm * svFBUGA)
                                End If
                            End If
                        End If
                        ' Applied after either path: 외출 keeps its VAT, while device sale, return,
                        ' repair and both export kinds force it to zero.
                        Select Case .InWorkKind
                            Case xKIND.외출 ' 외출마스터발생건은 부가세 NO
                            Case xKIND.기기판매, xKIND.기기반입, xKIND.수출거래, xKIND.수출내역, xKIND.기기수리
                                vat = 0

                        End Select

                    End If


                    ' The visible cells are rewritten with the final values. The _H columns keep
                    ' the unformatted numbers, and itemORG keeps BanGura.
                    .fpS.Cells(R, .f.pos("Pum", True, True)).Text = TRA(mng, xxPICEA)
                    .fpS.Cells(R, .f.pos("Moya", True, True)).Text = Moya

                    .fpS.Cells(R, .f.pos("Danga", True, True)).Text = TRA(Danwi, xxPICPR)
                    .fpS.Cells(R, .f.pos("Gm", True, True)).Text = TRG(gm, xxPICGUM)
                    .fpS.Cells(R, .f.pos("Vat", True, True)).Text = TRG(vat, xxPICVAT)

                    .fpS.Cells(R, .f.pos("Pum_H", True, True)).Value = mng
                    .fpS.Cells(R, .f.pos("Moya_H", True, True)).Text = Moya

                    .fpS.Cells(R, .f.pos("Danga_H", True, True)).Value = Danwi
                    .fpS.Cells(R, .f.pos("Gm_H", True, True)).Value = gm
                    .fpS.Cells(R, .f.pos("Vat_H", True, True)).Value = vat
                    .fpS.Cells(R, .f.pos("itemORG", True, True)).Value = BanGura
                    ' The filled row is then locked with Lock쉬트.
                    .Lock쉬트(R, R, -1)
                Next
                cn.Close()

                ' After all lines are in, totals are recomputed and shown, and the cursor moves to
                ' an empty row.
                .SCR_SUM전체재계산()
                .SumDisp(False)
                .GoEmptyRow(-1)
                .Cursor = Cursors.Arrow

            End If
        End With

    End Sub
#End Region

#End Region

End Class
