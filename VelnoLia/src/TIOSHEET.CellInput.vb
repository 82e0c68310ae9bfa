Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports ed6Ijd6V48tSg9p6EG

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the last non-empty text that Power공급가액 captured under setting 1. Power명칭 reuses it for
    ''' codes 15, 16 and 20 when their cell is empty.
    ''' </summary>
    Private aofe As String

    ''' <summary>
    ''' Recomputes the unit price of the active row from its transaction code and the price
    ''' settings, writes it back, then either finishes set entry, stops, or moves the cursor on with
    ''' VF_KCOD_GOTO. It runs only when enOkNhWuVuCNOPbMVj.e6EgGHlmH(17940) is True. With recal
    ''' True, codes 7 and 8 keep the typed price.
    ''' </summary>
    Private Sub Power단가(Optional ByRef recal As Boolean = False)
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(17940) Then
            Dim iCode, iDansu, iRow As Integer,
            mDan, mVAT, sDan As Decimal
            iRow = fpS.ActiveRowIndex
            iCode = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3350976), True, True)).Value)
            iDansu = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3350988), True, True)).Value)
            mDan = drVAL(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351000), True, True)).Text, True)
            ' Keeps the price as read, so the comparison after the Select can tell whether a
            ' derived price replaced it.
            mVAT = mDan
            ' On a locked row the price is not recalculated or written; control passes straight to
            ' the Power적요 chain.
            If VIP잠금(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351010), True, True)) Then
                Call Power적요()
                Exit Sub
            End If
            If is단가슬래시 = False Then
                'U.A5.60
                Dim dan(15) As Integer '25.01.03
                ' A code takes the automatic price path only if ASCAN finds it in these sixteen
                ' entries (a result above -1).
                dan(0) = 1 : dan(1) = 2 : dan(2) = 3 : dan(3) = 4
                dan(4) = 13 : dan(5) = 14 : dan(6) = 17 : dan(7) = 18
                dan(8) = 19 : dan(9) = 21 : dan(10) = 22 : dan(11) = 23
                dan(12) = 7 : dan(13) = 8 : dan(14) = 16 : dan(15) = 20
                If ASCAN(dan, iCode) > -1 Then '3.8 판매,출고,매출,매입,매입반품,입고,반품,위탁,수리
                    ' Settings 4 and 5 of cfgFJUN_GUM leave the typed price untouched.
                    If cfgFJUN_GUM <> 4 And cfgFJUN_GUM <> 5 Then
                        If guraeVAT <> 2 And guraeVAT <> 3 Then
                            Select Case iCode
                                Case 7, 8 '=== 24.12.05 백지 자동단가 개선 ===
                                    ' A recalculation keeps the typed price. A fresh entry gets 0
                                    ' when cfgBI_VAT is 0, otherwise svFBUGA.
                                    If Not recal Then '재계산은 단가 고정
                                        If cfgBI_VAT = 0 Then mDan = 0 Else mDan = svFBUGA
                                    End If
                                Case 17, 18, 19, 26
                                    ' Under setting 1 the price comes from the SKumack column of
                                    ' the GURBI row for mCust, read through GuraeRead.
                                    If cfg숫자("cfgFORU", enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351044), "") = 1 Then
                                        mDan = GuraeRead("Select SKumack from GURBI Where" + vbCr + vbLf _
                                                + " KunCode=", mCust, False, False)
                                    End If
                                Case Else
                                    ' Any positive svFBUGA replaces the typed price. For example,
                                    ' typed 1200 with svFBUGA 1500 becomes 1500, while svFBUGA 0
                                    ' keeps 1200.
                                    If mDan <> 0 And svFBUGA > 0 Then
                                        mDan = svFBUGA
                                    ElseIf mDan = 0 And svFBUGA > 0 Then
                                        mDan = svFBUGA
                                    End If
                            End Select
                            ' Only a real change marks the row's flag cell and mUpdate, so
                            ' re-entering the same price leaves the row unmarked.
                            If mVAT <> mDan Then
                                fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351068), True, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351080)
                                mUpdate = True
                            End If
                        End If
                    End If
                End If
            End If
            ' Cleared on every pass, so the slash bypass covers exactly one entry.
            is단가슬래시 = False
            ' Written on every path that reaches here, including the unchanged slash case.
            fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351092), True, True)).Text = mDan
            ' The lock is checked again after writing. A locked row finishes set entry if is셋트판매처리 is
            ' set and otherwise stays put, instead of moving the cursor.
            If VIP잠금(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351102), True, True)) Then
                If is셋트판매처리 Then
                    Go셋트처리작업완료()
                End If
                Exit Sub
            End If

            Call F셀편집이동(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351112), True, True))
        End If
    End Sub

    ''' <summary>
    ''' 수량 계산
    ''' </summary>
    Private Sub Power수량()
        ' Converts the typed quantity, using a multiplier column and the unit kind in iDansu, into
        ' the value used for the amount, then refreshes the row with GF_DISP.
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(17944) Then
            Dim iRow, iCode, iDansu As Integer, mDan, mVAT, sDan As Decimal
            iRow = fpS.ActiveRowIndex
            iCode = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351122), True, True)).Value)
            iDansu = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351134), True, True)).Value)
            ' Here mVAT is a multiplier read from another column, not a tax value. sDan keeps the
            ' typed figure for change detection.
            mVAT = drVAL(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351146), True, True)).Text, True)
            mDan = drVAL(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351154), True, True)).Text, True)
            sDan = mDan

            ' Work kinds 7 and 8 skip the tax branch and go straight to quantity conversion.
            If (InWorkKind = 7 Or InWorkKind = 8) Then
            Else
                '세액 계산 처리
                If iCode = 0 Then
                    ' A row with code 0 gets no conversion; the cursor is moved and nothing is
                    ' written.
                    Call F셀편집이동(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351164), True, True))
                    Exit Sub
                ElseIf iCode = 96 Then
                    ' Code 96 treats the typed figure as an amount, formats it with xxPICVAT into
                    ' another cell, and ends without converting a quantity.
                    fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351172), True, True)).Text = _
                        TRG(mDan, xxPICVAT, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351182)).TrimStart()
                    Call GF_DISP(iRow, True, True)
                    Call F셀편집이동(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351188), True, True))
                    Exit Sub
                End If
            End If

            '수량계산
            Select Case iDansu
                Case 11 '길이 계산
                    ' Multiplies only a nonzero value strictly between -1 and 1. For example,
                    ' multiplier 500 and entry 0.3 give 150, while an entry of 2 stays 2.
                    If mDan = 0 Or mDan > 1 Or mDan < -1 Then
                    Else
                        mDan = mVAT * mDan
                    End If
                Case 17, 18, 19, 26
                    ' These kinds always multiply: multiplier 3 and entry 4 give 12.
                    mDan = mVAT * mDan
                Case 1, 2, 3, 4, 7, 8, 13, 14, 16, 20, 21, 22, 23
                    '버킷계산
                    If mDan >= 1 Or mDan < 0 Then
                    Else
                        If svGUMSOSU >= 1 Then
                            mDan = ROUND(mVAT * mDan, 2)
                        ElseIf svFBANOL <= 1 Then
                            mDan = ROUND(mVAT * mDan, 0)
                        ElseIf svFBANOL = 3 Then
                            mDan = 소수올림(mVAT * mDan)
                        Else
                            mDan = drINT(mVAT * mDan)
                        End If
                    End If
            End Select

            ' Marks the row only when conversion actually changed the figure.
            If sDan <> mDan Then
                mUpdate = True
                fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351196), True, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351208)
            End If

            '금액을 위한 수량 설정
            fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351220), True, True)).Text = mDan
            '1999.2.26 (월) 단위 편집
            If drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351230), fpS.ColumnHeader.Cells(0, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351240), True, True)).Text, False) > 0 Then
                Call OilUtil.F단위컬럼레코드(iRow)
            End If
            Call GF_DISP(iRow, True, True)

        End If
    End Sub
    ''' <summary>
    ''' Runs quantity conversion and then moves on. Work setting 38 goes to the next row; any other
    ''' setting continues through Power적요, which leads to 지판처리 and then Power명칭.
    ''' </summary>
    Private Sub Power수량EX()
        Dim iRow As Integer = fpS.ActiveRowIndex
        Power수량()
        If cfgFWORK = 38 Then
            GoNextRow(False, False)
            Exit Sub
        Else
            Call Power적요()
            Exit Sub
        End If
    End Sub

    Private Sub Power명칭()
        ' The test here is the reverse of Power단가's: a True result skips all name handling.
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(17948) Then
            Exit Sub
        End If

        Dim iRow, iCode, iKcod, iDansu, iNewID As Integer,
            sBuf, sSize As String, sBufx As String
        iRow = fpS.ActiveRowIndex
        iCode = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351248), True, True)).Value)
        iKcod = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351260), True, True)).Value)
        iNewID = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351272), True, True)).Value)
        iDansu = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351284), True, True)).Value)
        sBuf = fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351294), True, True)).Text

        ' Modes 3 and 5 of cfgFJUNINP12 apply only when MainUt.VIP유료 allows them.
        If (MainUt.VIP유료(False)) Then
            Select Case cfgFJUNINP12
                Case 3
                    Dim codes As Integer() = {1, 2, 3, 4, 13, 14, 21, 22, 23}
                    If ASCAN(codes, iCode) > -1 Then
                        ' Mode 3 stamps the first five characters of TIME(False, True) into the
                        ' cell for the listed codes.
                        sBuf = drLEFT(TIME(False, True), 5)
                        fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351302), True, True)).Text = sBuf
                        Call GF_DISP(iRow, True, True)
                    End If
                Case 5 '수리
                    Dim codes As Integer() = {1, 3, 22}
                    If ASCAN(codes, iCode) > -1 Then
                        ' Mode 5 needs a positive iNewID. The connection is opened only around the
                        ' special-price lookups, whose result is formatted with xxPICPR.
                        If iNewID > 0 Then
                            Using conn As OleDbConnection = New OleDbConnection(ConnStr)
                            conn.Open()
                            ' Code 22 with a positive iDansu looks the price up by iDansu; every
                            ' other case uses iNewID.
                            If iCode = 22 And iDansu > 0 Then
                                sBuf = TRA( _
                                    MainUt.p24거래처_품목별특별단가(conn, iDansu, iKcod), _
                                    xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351310), -1, -1)
                            Else
                                sBuf = TRA( _
                                    MainUt.p24거래처_품목별특별단가(conn, iNewID, iKcod), _
                                    xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351316), -1, -1)
                            End If
                            End Using
                            fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351322), True, True)).Text = sBuf
                            Call GF_DISP(iRow, True, True)
                        End If
                    End If
            End Select
        End If

        ' For codes 15, 16 and 20, setting 1 fills an empty cell from the text Power공급가액
        ' remembered.
        If iCode = 15 Or iCode = 16 Or iCode = 20 Then
            If cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351330), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351354), "") = 1 Then
                If sBuf = "" Then
                    If aofe <> "" Then '24.11.13
                        sBuf = aofe
                        fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351360), True, True)).Text = sBuf
                        Call GF_DISP(iRow, True, True)
                    End If
                End If
            End If
        End If

        If iKcod > 0 Then
            Select Case cfgFJUNINP12
                Case 4
                    ' Mode 4 appends the item's SIZE, trimmed and joined by a separator string, to
                    ' the current text.
                    sSize = TRA(ItemRead("SIZE", iKcod, False, False), xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351380), -1, -1).Trim()
                    sBuf = sBuf + enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351386) + sSize
                    fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351392), True, True)).Text = sBuf
                    Call GF_DISP(iRow, True, True)
                Case 6 '임계(18)
                    ' Mode 6 replaces the text with the item's KNAM.
                    sBufx = ItemRead("KNAM", iKcod, False, False)
                    sBuf = sBufx
                    fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351412), True, True)).Text = sBuf
                    Call GF_DISP(iRow, True, True)
            End Select
        End If
        ' An unlocked row outside setting 38 falls through, writes sBuf and moves the cursor.
        ' Otherwise set entry is finished or the next row is taken, and nothing more is written.
        If VIP잠금(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351420), True, True)) = False And cfgFWORK <> 38 Then
        Else
            If is셋트판매처리 Then
                Call Go셋트처리작업완료()
            Else
                Call GoNextRow(False, False)
            End If
            Exit Sub
        End If
        ' Rewrites sBuf into this column after any of the mode changes above.
        fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351428), True, True)).Text = sBuf
        Call GF_DISP(iRow, True, True)
        Call F셀편집이동(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351436), True, True))
    End Sub

    ''' <summary>
    ''' Copies one cell's text of the active row into another and refreshes the row. A zero key cell
    ''' instead jumps to the next row. Under setting 1, non-empty text is also saved to aofe for
    ''' later rows.
    ''' </summary>
    Private Sub Power공급가액()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(17952) Then
            Dim sBuf As String
            Dim iRow As Integer = fpS.ActiveRowIndex
            sBuf = fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351444), True, True)).Text

            If fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351452), True, True)).Value = 0 Then GoNextRow(True, False) : Exit Sub
            fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351464), True, True)).Text = sBuf
            If cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351472), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351496), "") = 1 And sBuf <> "" Then
                aofe = sBuf
            End If
            Call GF_DISP(iRow, True, True)
        End If
    End Sub
    ''' <summary>
    ''' After the copy, setting 38 moves the cursor within the row, is셋트판매처리 finishes set entry, and
    ''' otherwise the next row is taken.
    ''' </summary>
    Private Sub Power공급가액EX()
        Dim iRow As Integer = fpS.ActiveRowIndex
        Power공급가액()
        If cfgFWORK = 38 Then
            Call F셀편집이동(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351502), True, True))
        ElseIf is셋트판매처리 Then
            Call Go셋트처리작업완료()
        Else
            GoNextRow(False, False)
        End If
    End Sub

    Private Sub Power적요()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(17956) Then
            Exit Sub
        End If

        Dim iRow As Integer, sJcod As String,
            iCust, iSa, iJi As Integer
        iRow = fpS.ActiveRowIndex
        iCust = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351510), True, True)).Value)
        iSa = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351522), True, True)).Value)
        iJi = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351534), True, True)).Value)
        Dim iKcod As Integer = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351546), True, True)).Value)
        sJcod = fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351554), True, True)).Text

        ' Defaults are filled only on a locked row or under setting 38. Otherwise the cursor moves
        ' and the chain stops here, so 지판처리 and Power명칭 do not run.
        If VIP잠금(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351562), True, True)) = False And cfgFWORK <> 38 Then
            Call F셀편집이동(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351570), True, True))
            Exit Sub
        End If
        If is사원수수료입력 = True Then Exit Sub

        ' The staff label text and the mSa number are copied only into rows whose item code is 0,
        ' and only when mSa is positive.
        If iKcod = 0 Then
            If mSa > 0 Then
                fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351578), True, True)).Text = lb사원.Text
                fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351586), True, True)).Text = CStr(mSa)
                mUpdate = True
                fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351594), True, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351606)
                Call GF_DISP(iRow, True, True)
            End If
        End If
        ' Always hands on to 지판처리, which in turn calls Power명칭, whether or not staff was filled.
        Call 지판처리()
    End Sub
    Public Function is입출고창고용거래() As Boolean
        Dim arrayTYPE As Integer() = {1, 2, 3, 4}
        ' True only for work kinds 1 to 4 combined with aoet equal to 1.
        If ASCAN(arrayTYPE, InWorkKind) > -1 Then
            If aoet = 1 Then
                Return True
            End If
        End If
        Return False
    End Function
    Public Function is로트관리() As Boolean
        If aoeu = 1 Then
            ' Requires both aoeu equal to 1 and MainUt.F특수업종(14).
            If MainUt.F특수업종(14) Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Fills the branch defaults, using the same lock gate as Power적요, and then continues to
    ''' Power명칭. When e6EgGHlmH(17960) is False, nothing happens and Power명칭 is not reached.
    ''' </summary>
    Private Sub 지판처리()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(17960) Then
            Dim iRow As Integer = fpS.ActiveRowIndex
            Dim iCust As Integer = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351618), True, True)).Value)
            Dim iKcod As Integer = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351630), True, True)).Value)
            Dim iSa As Integer = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351642), True, True)).Value)
            Dim iJi As Integer = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351654), True, True)).Value)
            Dim sJcod As String = fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351664), True, True)).Text

            If VIP잠금(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351678), True, True)) = False And cfgFWORK <> 38 Then
                Call F셀편집이동(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351692), True, True))
                Exit Sub
            End If

            ' Only an empty branch cell (0) is filled, and only when mJi is positive; an existing
            ' branch is kept.
            If iJi = 0 Then
                If mJi > 0 Then
                    fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351706), True, True)).Text = lb지판.Text
                    fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351720), True, True)).Text = CStr(mJi)
                    mUpdate = True
                    fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351730), True, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351742)
                    Call GF_DISP(iRow, True, True)
                End If
            End If
            Power명칭()
        End If
    End Sub

    ''' <summary>
    ''' Expands the set entry of the active row. A zero key cell moves to the next row. Text equal
    ''' to a fixed marker clears two cells. Any other text is split by G_EDIT into two values.
    ''' </summary>
    Private Sub Go셋트처리()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(17964) Then
            Exit Sub
        End If

        Dim sbuf As String
        Dim iRow As Integer, iCode As Integer
        iRow = fpS.ActiveRowIndex
        iCode = CInt(fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351754), True, True)).Value)

        If fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351764), True, True)).Value = 0 Then Call GoNextRow(True, False) : Exit Sub

        sbuf = fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351776), True, True)).Text
        ' The marker case resets one cell to empty and another to 0, and leaves mUpdate unchanged.
        If sbuf = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351790) Then
            fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351796), True, True)).Text = ""
            fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351810), True, True)).Text = 0
            Call GF_DISP(iRow, True, True)
            Exit Sub
        End If

        ' G_EDIT's first two results go into two cells, and the row is marked as changed even if
        ' they match the old contents.
        Dim gg() As String = G_EDIT(iCode, sbuf, True, False, False, False)
        fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351820), True, True)).Text = gg(0)
        fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351830), True, True)).Text = gg(1)
        mUpdate = True
        fpS.Cells(iRow, f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351844), True, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3351856)
        Call GF_DISP(iRow, True, True)
    End Sub
    ''' <summary>
    ''' Always continues to Power명칭 after set handling, including after the early exits in Go셋트처리.
    ''' </summary>
    Private Sub Go셋트처리EX()
        Dim iRow As Integer = fpS.ActiveRowIndex
        Call Go셋트처리()
        Call Power명칭()
    End Sub

End Class
