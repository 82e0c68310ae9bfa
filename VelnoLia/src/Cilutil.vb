Imports System.Data.OleDb
Partial Public Class Cilutil
    Public oTio As TIOSHEET
    Private wss As String = ""
    Private wst As System.Collections.ArrayList
    Private wsu As String
    Private wsv As String = ""
    Sub New(ByVal oTio As TIOSHEET)
        Me.oTio = oTio
    End Sub

#Region "◎FUNCTION 품명검색_전표내F2검색  as integer"
    Function F전표품명검색(ByVal WORK As String) As Integer
        With oTio
            ' Checked before WORK is looked at, so with no rows even "E" returns -1 without
            ' closing the search panel.
            If .fpS.RowCount = 0 Then Return -1
            Dim asdf As Integer
            ' ESC restarts the search at row 0 and F2 continues from the row after the active one;
            ' any other WORK value leaves asdf at 0, so the search also starts from the top.
            Select Case WORK
                Case "E" '닫기
                    .ctm전표내품명검색.Checked = False
                    .pn전표내품명검색.Visible = False
                    Return -1
                Case "ESC"
                    asdf = 0
                Case "F2"
                    asdf = .fpS.ActiveRowIndex + 1
            End Select
            ' F2 on the last row makes asdf equal RowCount, so the call returns -1 without the
            ' not-found message.
            If asdf >= .fpS.RowCount Then Return -1
            Dim fds = .tb전표내품명검색.Text.Trim.ToUpper
            If fds.Length = 0 Then Return -1
            Dim i As Integer
            For i = asdf To .fpS.RowCount - 1
                ' Both sides are upper-cased, so the match ignores case: typing "abc" finds a row
                ' whose PUMMY or 등록품명 text is "xAbCy". A positive drAT result counts as a hit, and
                ' the first matching row wins.
                If drAT(fds, .fpS.Cells(i, .f.pos(PUMMY, True)).Text.ToUpper) > 0 Or drAT(fds, .fpS.Cells(i, .f.pos(등록품명, True)).Text.ToUpper) > 0 Then
                    Return i
                End If
            Next
            ' Reached only when no row from asdf onward matches; the hint offers F2 and ESC for
            ' the next search, and the function still returns -1.
            SIGN(VBCRLF2BY & "찾으시는 조건이 " & wsv, 2, "F2=다음찾기" & vbcrlf2by & "ESC=처음위치로")
        End With
        Return -1

    End Function

#End Region

#Region "◎FUNCTION 주문찾기  as boolean"
    ''' <summary>
    ''' When the slip already holds an order number (and the work kind is not TR보관), the user must
    ''' confirm before the slip is cleared. Yes reloads that same order through bt주문찾기sub(True)
    ''' without showing the dialog, and No returns False. Every other case opens the order dialog.
    ''' </summary>
    Function bt주문찾기() As Boolean
        oTio.F셀내용복구() '입력과 형식이 다르다면 메모리 상에서 형식과 같은 템포러리 변수에 셀 내용을 복사해놓고 셀의 원래 내용을 복구한다.
        If oTio.InWorkKind <> TR보관 Then
            If oTio.tb주문번호.Text.Trim <> "" Then '주문번호가 들어있다면
                If MsgBox("주문찾기를 하시면 기존 전표 내용이 지워집니다. 찾기를 수행하시겠습니까 ?", MsgBoxStyle.YesNo, _
                    "주문번호(" & oTio.tb주문번호.Text) <> MsgBoxResult.Yes Then
                    Return False
                End If
                Return bt주문찾기sub(True)
            End If
        End If
        Return bt주문찾기sub(False)

    End Function
    ''' <summary>
    ''' Returns True only when order lines were written into the grid. With is강제반복호출 the dialog is
    ''' skipped and the query uses the slip's own date, order number and mJunNo. Each order line
    ''' becomes one grid row, or several rows for LOT receipts. Amounts and VAT are filled in, then
    ''' the slip totals are recalculated.
    ''' </summary>
    Function bt주문찾기sub(ByVal is강제반복호출 As Boolean) As Boolean '반환값(적용했으면 true,안했으면 false

        ' Work kind 21 never loads orders; it returns before the wait cursor is set.
        If {21}.Contains(oTio.InWorkKind) Then Return False
        ' Every later return path sets the cursor back to Arrow.
        oTio.Cursor = Cursors.WaitCursor

        Dim aa As New System.Collections.ArrayList
        Dim tname = "FS수불LIST"
        Dim xoff As Tio수발주
        xoff = New Tio수발주
        ' Set only from the dialog checkbox, so it stays False on the forced path and prices are
        ' not reprocessed.
        Dim 단가재계산 As Boolean

        ' The forced path skips seeding the dialog with date, kind, customer and branch, because
        ' the dialog is not shown.
        If is강제반복호출 = True Then
            GoTo LABEL24
        End If

        xoff.MinimizeBox = False
        xoff.mDate = oTio.mDate
        xoff.mKind = oTio.InWorkKind
        xoff.mCust = oTio.mCust
        xoff.mJi = oTio.mJi
        xoff.mCustName = oTio.mCustName

LABEL24:
        Dim 대화결과 As DialogResult
        If is강제반복호출 Then
            대화결과 = DialogResult.OK
        Else
            대화결과 = xoff.ShowDialog
        End If
        If 대화결과 = DialogResult.OK Then

            If is강제반복호출 Then
                xoff.m주문일자 = DTOC4(oTio.dt납품예정일.Value)
                xoff.m주문번호 = oTio.tb주문번호.Text
                xoff.mJunNo = oTio.mJunNo
            Else
                ' A dialog choice is copied back into the slip: delivery date and both remarks.
                oTio.is주문찾기On = True
                oTio.dt납품예정일.Value = CTOD(xoff.m주문일자)
                oTio.tb비고1.Text = (xoff.m비고1)
                oTio.tb비고2.Text = (xoff.m비고2)
                단가재계산 = xoff.ck단가재계산.Checked
            End If
            ' These work kinds read the MS수불LIST table instead of FS수불LIST.
            If {1, 3, 17, 22, TR보관}.Contains(oTio.InWorkKind) Then tname = "MS수불LIST"
            Dim conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim myRs As OleDbDataAdapter
            Dim 주문순번 As Decimal
            ' 주문순번 stays 0 unless 주문번호사용 is 1 and a Ta_주문 row is found. A zero value later forces
            ' VAT to 0 when 과세율 is set.
            If xoff.m주문일자 <> "" AndAlso cfg숫자(CFG구역, 주문번호사용) = 1 Then '1=주문처리  검색table=Ta_주문
                Dim ds_datatable As New DataTable
                Dim 쿼리 = "SELECT 순번 FROM Ta_주문 WHERE 년도월=? and 일=? and 주문번호 = ?"
                myRs = New OleDbDataAdapter(쿼리, conn)
                ' OLE DB binds "?" markers by position, so the AddWithValue calls must follow the
                ' placeholder order in the query.
                myRs.SelectCommand.Parameters.AddWithValue("?", SUBS(xoff.m주문일자, 3, 2))
                myRs.SelectCommand.Parameters.AddWithValue("?", SUBS(xoff.m주문일자,
                                                                  3, 10000000))
                myRs.SelectCommand.Parameters.AddWithValue("?", xoff.mJunNo)
                myRs.Fill(ds_datatable)
                If ds_datatable.Rows.Count > 0 Then
                    주문순번 = CDec(ds_datatable.Rows(0)(0))
                End If
            End If
            ' A blank order date falls back to today, so the 년도월 parameter below is taken from a
            ' real date string.
            If xoff.m주문일자.Trim = "" Then
                xoff.m주문일자 = DTOC4(Today)
            End If

            Dim query As String
            Dim 조건값() As Object
            ' TR보관 filters by 주문일자, order number and 고객 = m쿼리Autokey. Other kinds filter by the
            ' slip's customer and branch with 전표일련번호 = m쿼리Autokey, and also copy the chosen order
            ' number into the slip.
            If oTio.InWorkKind = TR보관 Then
                query = "select * " &
                        "from " & tname &
                        " where 주문일자=? and 주문번호 = ?" &
                        " and 고객=?"
                조건값 = New Object() {SUBS(xoff.m주문일자, 3, 2), xoff.m주문번호, xoff.m쿼리Autokey}
            Else
                oTio.tb주문번호.Text = xoff.m주문번호
                query = "SELECT * " &
                "FROM " & tname & " WHERE 년도월=? and 주문번호 = ? and 고객 = ? and 지점=? AND 전표일련번호 = ?"
                조건값 = New Object() {SUBS(xoff.m주문일자, 3, 2), xoff.m주문번호, oTio.mCust, oTio.mJi, xoff.m쿼리Autokey}
            End If


            myRs = New OleDbDataAdapter(query, conn)
            ' Values are bound in array order, which matches the placeholder order of whichever
            ' query was built.
            For Each 값 As Object In 조건값
                myRs.SelectCommand.Parameters.AddWithValue("?", 값)
            Next
            Dim ds1 As New DataTable
            myRs.Fill(ds1)
            ' No order lines: the grid is left untouched, the focus moves to the next row and the
            ' call returns False.
            If ds1.Rows.Count = 0 Then '주문찾기결과.count=0

                conn.Close()
                SIGN(VBCRLF2BY & "검색조건의 전표내역이 없습니다.", 2, "다른 조건으로 검색해주시기 바랍니다.")
                oTio.GoNextRow(True)
                oTio.Cursor = Cursors.Arrow
                Return False
            End If
            oTio.Row증가(aa.Count)
            ' Marks the slip as changed before any rows are written.
            oTio.mUpdate = True
            ' One ITEM_CODE4 instance is reused; Decoding overwrites it for each order line.
            Dim item1 As New ITEM_CODE4
            For i = 0 To ds1.Rows.Count - 1 Step 1
                Dim itemno As Integer = Convert.ToInt32(NullToNum(ds1.Rows(i)("품번")))
                Dim WhJQty As Decimal = NullToNum(ds1.Rows(i)("수량"))
                Dim 적요값 As String
                적요값 = ""
                Dim UnitPrice As Decimal = NullToNum(ds1.Rows(i)("단가"))
                ' The supply amount is quantity times unit price before rounding, e.g. 3 × 1,234.5
                ' = 3,703.5.
                Dim RetailPrice As Decimal = WhJQty * UnitPrice
                Dim saNo As Integer = Convert.ToInt32(NullToNum(ds1.Rows(i)("담당")))
                Dim vatamt9 As Decimal = RetailPrice
                ' Rounding choice: svGUMSOSU ≥ 1 keeps 2 decimals. Otherwise svFBANOL 3 uses 소수올림
                ' and other values above 1 use drINT. Anything else rounds to 금액표시자릿수 negated, so
                ' a setting of 1 passes -1 to ROUND.
                If config.svGUMSOSU >= 1 Then
                    RetailPrice = ROUND(vatamt9, 2)
                Else
                    If config.svFBANOL > 1 Then
                        If config.svFBANOL = 3 Then
                            RetailPrice = 소수올림(vatamt9)
                        Else
                            RetailPrice = drINT(vatamt9)
                        End If
                    Else
                        RetailPrice = ROUND(vatamt9, Convert.ToInt32(cfg숫자(CFG구역,
                                                                          금액표시자릿수키) *
                        -1))
                    End If
                End If
                item1.Decoding(ItemUT.ItemReadFast(conn, 품번, itemno))
                Dim 재고수불량 As Integer = ItemUT.ItemReadFast(conn, 재고수불, itemno)
                Dim 입고잔량 As Decimal = WhJQty
                Dim 入庫行計算 As Integer
                Dim 입고량 As Decimal
                ' LOT receipts are split only when all of these hold: work kind is 2, 4 or 23,
                ' cfgFWORK is 14, the item's 재고수불 is positive, the item is LOT-tracked and LOT
                ' management is on. Each row then carries at most 재고수불 units.
                If (oTio.InWorkKind = 2 Or oTio.InWorkKind = 4 Or oTio.InWorkKind = 23) AndAlso
                   config.cfgFWORK = 14 AndAlso
                   재고수불량 > 0 AndAlso
                   item1.isLOT AndAlso
                   cfg숫자(CFG구역, 제품에대한LOT관리) = 1 Then
                    入庫行計算 = Convert.ToInt32(소수올림(WhJQty / 재고수불량))
                    입고량 = 재고수불량
                    ' Reserves the extra grid rows before EmptyRow hands them out.
                    oTio.Row증가(入庫行計算)
                Else
                    入庫行計算 = 1
                    입고량 = WhJQty
                End If
                For k = 1 To 入庫行計算
                    ' Capping each row at what remains makes the last row hold the remainder: 25
                    ' units with 재고수불 10 give rows of 10, 10 and 5 when the row count is 3.
                    If 입고량 > 입고잔량 Then 입고량 = 입고잔량
                    입고잔량 -= 입고량

                    Dim empR = oTio.EmptyRow()
                    ' The 전표번호 combines the x가상시계 date, mJunNo padded to 4 digits and k padded to
                    ' 4 digits, so each split row of one line gets a distinct number.
                    If item1.isLOT AndAlso cfg숫자(CFG구역, 제품에대한LOT관리) = 1 Then '입고는 LOT검색
                        oTio.fpS.Cells(empR, oTio.f.pos(전표번호, True)).Text = DTOC(x가상시계, True) &
                                                                            STRZERO(oTio.mJunNo, 4) & STRZERO(k, 4)  '02.07.17 k추가 입고행수 1에서 4자리
                    End If
                    oTio.fpS.Cells(empR, oTio.f.pos(품번, True)).Text = ItemUT.ItemReadFast(conn, 품번, itemno)


                    ' With cfgFWORK 38 the 계정 cell shows 타이틀 followed by "(" and the 계정 value. The
                    ' same setting, further down, fills 방, 가로 and 세로 from the 치수 field.
                    If config.cfgFWORK = 38 Then
                        oTio.fpS.Cells(empR, oTio.f.pos(계정, True)).Text = ItemUT.ItemReadFast(conn, 타이틀, itemno) + "(" +
                                                                        ItemUT.ItemReadFast(conn, 계정, itemno)
                    Else
                        oTio.fpS.Cells(empR, oTio.f.pos(계정, True)).Text = ItemUT.ItemReadFast(conn, 계정, itemno)
                    End If
                    oTio.fpS.Cells(empR, oTio.f.pos(규격, True)).Text = NullToStr(ds1.Rows(i)("규격"))
                    oTio.fpS.Cells(empR, oTio.f.pos(비고, True)).Text = NullToStr(ds1.Rows(i)("비고"))
                    oTio.fpS.Cells(empR, oTio.f.pos(현재고_U, True)).Text = ""
                    ' New rows are flagged DBFlag.New, stamped with the slip's mJunNo and given a
                    ' 차액 of 0.
                    oTio.fpS.Cells(empR, oTio.f.pos(수정, True)).Text = DBFlag.[New]
                    oTio.fpS.Cells(empR, oTio.f.pos(순번, True)).Text = oTio.mJunNo
                    oTio.fpS.Cells(empR, oTio.f.pos(차액, True)).Text = 0
                    oTio.fpS.Cells(empR, oTio.f.pos(작업종류, True)).Text = oTio.InWorkKind
                    oTio.fpS.Cells(empR, oTio.f.pos(고객, True)).Text = oTio.mCust
                    ' Setting 2 puts the slip's own staff on every row. Setting 3 uses the order
                    ' line's 담당 only when it is positive. Any other value leaves the staff cells
                    ' as they are.
                    If config.cfgFJUNINP17 = 2 Then
                        oTio.fpS.Cells(empR, oTio.f.pos(담당, True)).Value = Me.oTio.mSa
                        oTio.fpS.Cells(empR, oTio.f.pos(사원명, True)).Text = Me.oTio.lb사원.Text
                    ElseIf config.cfgFJUNINP17 = 3 Then
                        If saNo > 0 Then
                            oTio.fpS.Cells(empR, oTio.f.pos(담당, True)).Value = saNo
                            oTio.fpS.Cells(empR, oTio.f.pos(사원명, True)).Text = DBUtil.SaReadFast(conn, 사원명, saNo)
                        End If
                    End If
                    If config.cfg사원수수료입력 >= 1 Then
                        oTio.fpS.Cells(empR, oTio.f.pos(수수료_X, True)).Text = "" '사원수수료사용유무(0=사용하지않음,1=사용함)
                    End If

                    ' 지점 is written only for slips that are not warehouse in/out transactions.
                    If oTio.is입출고창고용거래() = False Then
                        oTio.fpS.Cells(empR, oTio.f.pos(지점, True)).Value = oTio.mJi
                    End If
                    oTio.fpS.Cells(empR, oTio.f.pos(재고품번, True)).Text = itemno
                    oTio.fpS.Cells(empR, oTio.f.pos(상품명_P, True)).Text = ItemUT.ItemReadFast(conn, 품명, itemno)
                    ' Quantity is stored twice: formatted text in 수량 and the raw number in 수량_1.
                    ' Amounts follow the same pattern below.
                    oTio.fpS.Cells(empR, oTio.f.pos(수량, True)).Text = TRA(입고량, xxPICEA)
                    oTio.fpS.Cells(empR, oTio.f.pos(적요_X, True)).Text = 적요값
                    oTio.fpS.Cells(empR, oTio.f.pos(수량_1, True)).Value = 입고량
                    oTio.fpS.Cells(empR, oTio.f.pos(적요, True)).Value = 적요값

                    ' The reserved sales quantity is copied only when svFS_BALJU ≥ 1 and the kind
                    ' is neither TR보관 nor 21; otherwise it is 0.
                    If (config.svFS_BALJU >= 1) And (oTio.InWorkKind <> TR보관) And
                       (oTio.InWorkKind <> 21) Then
                        oTio.fpS.Cells(empR, oTio.f.pos(매출_예_P, True)).Value = NullToNum(ds1.Rows(i)("매출예약수량"))
                    Else
                        oTio.fpS.Cells(empR, oTio.f.pos(매출_예_P, True)).Value = 0
                    End If
                    oTio.fpS.Cells(empR, oTio.f.pos(미수량_P, True)).Value = NullToNum(ds1.Rows(i)("미수수량"))
                    If config.cfgFWORK = 38 Then
                        Dim 분해() As String = Split(NullToStr(ds1.Rows(i)("치수")), VBTAB)
                        ' Resizing to three elements means indexes 1 and 2 exist even when 치수 has
                        ' fewer tabs (missing parts become Nothing). Parts after the third are
                        ' dropped.
                        ReDim Preserve 분해(2)
                        oTio.fpS.Cells(empR, oTio.f.pos(방, True)).Text = 분해(0)
                        oTio.fpS.Cells(empR, oTio.f.pos(가로, True)).Text = 분해(1)
                        oTio.fpS.Cells(empR, oTio.f.pos(세로, True)).Text = 분해(2)
                    Else
                        F단위컬럼레코드(empR)
                    End If

                    Dim taxgubun As Integer = ItemUT.ItemReadFast(conn, 세율구분, itemno) '1=과세,2=영세,3=면세,0=규칙에의하여
                    Dim vatRate As Decimal = Nothing
                    ' Both branches compute VAT the same way; the 과세율 branch also zeroes VAT when
                    ' no Ta_주문 순번 was found. Example: a supply of 3,700 with svFBUGA 0.1 and
                    ' svFBANOL ≤ 1 gives ROUND(370, 0) = 370.
                    If cfg숫자(CFG구역, 과세율) = 0 Then
                        If taxgubun = 1 Or taxgubun = 3 Or oTio.guraeVAT = 1 Then
                            vatRate = 0
                        Else
                            vatRate = RetailPrice * config.svFBUGA
                            If config.svFBANOL <= 1 Then
                                vatRate = ROUND(vatRate, 0)
                            Else
                                If config.svFBANOL = 3 Then
                                    vatRate = 소수올림(vatRate)
                                Else
                                    vatRate = drINT(vatRate)
                                End If
                            End If
                        End If
                    Else
                        If 주문순번 = 0 Or taxgubun = 1 Or taxgubun = 3 Or oTio.guraeVAT = 1 Then
                            vatRate = 0
                        Else
                            vatRate = RetailPrice * config.svFBUGA
                            If config.svFBANOL <= 1 Then
                                vatRate = ROUND(vatRate, 0)
                            Else
                                If config.svFBANOL = 3 Then
                                    vatRate = 소수올림(vatRate)
                                Else
                                    vatRate = drINT(vatRate)
                                End If
                            End If
                        End If
                    End If
                    oTio.fpS.Cells(empR, oTio.f.pos(단가_P, True)).Text = TRA(UnitPrice, xxPICPR)
                    oTio.fpS.Cells(empR, oTio.f.pos(공급가_P, True)).Text = TRG(RetailPrice, xxPICGUM)
                    oTio.fpS.Cells(empR, oTio.f.pos(부가_P, True)).Text = TRG(vatRate, xxPICVAT)
                    oTio.fpS.Cells(empR, oTio.f.pos(단가, True)).Value = UnitPrice
                    oTio.fpS.Cells(empR, oTio.f.pos(공급가, True)).Value = RetailPrice
                    oTio.fpS.Cells(empR, oTio.f.pos(부가, True)).Value = vatRate
                    ' Each finished row is locked right after its cells are filled.
                    oTio.Lock쉬트(empR, empR)
                Next
            Next i
            ' The connection is closed before price reprocessing and totals, which work only on
            ' the grid.
            conn.Close() '02.04.03
            If 단가재계산 Then
                F단가재처리()
            End If
            ' Totals are recalculated once after all rows are added, then shown, and the focus
            ' moves to the next empty row.
            oTio.SCR_SUM전체재계산()
            oTio.SumDisp()
            oTio.GoEmptyRow()
            oTio.Cursor = Cursors.Arrow
            Return True '02.05.02

        Else '주문번체 DialogResult.OK
            ' A cancelled dialog changes nothing on the slip and only moves the focus to the next
            ' row.
            oTio.GoNextRow(True)
            oTio.Cursor = Cursors.Arrow
            Return False
        End If
    End Function
#End Region


End Class
