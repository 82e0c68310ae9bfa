Imports System.Data.OleDb
Imports VelnoLia.DBADO
Imports System.Text
Imports VelnoLia.MDIMAIN
Imports ProtectedText.TextStore


Partial Public Class TIOSHEET : Inherits System.Windows.Forms.Form
#Region " MemberData 저장 처리( 처리결과 : 성공(true) "

    Function SaveData(Optional ByVal is계산서인쇄 As Boolean = False, Optional ByVal is주문신규로만처리 As Boolean = False) As Boolean

        If Not mUpdate OrElse Not is데모용량범위내(GetText(3368130), drLEFT(mDate, 2)) Then Return True
        '-------------------------------------------------------------------------------
        'POS품목합산 설정으로 인하여 자동 합산되었다는 메세지...
        'config.cfgPOS_ITEMEA  'ITEM_EA       1'POS품목의 개수에 상관없이 매번 합산(입력시점의 순서대로저장됨 : 단 합산이 되면 해당품목은 최하단으로 감) ㅁ전체입력 π
        'config.cfgPOS_ITEMEA  'ITEM_EA       2'POS품목의 개수에 상관없이 선택시에만 합산(입력시점의 순서대로저장됨 : 단 합산이 되면 해당품목은 최하단으로 감)

        If config.cfgPOS_ITEMEA >= 1 AndAlso Not is전체입력 Then
            If config.cfgPOS_ITEMEA = 1 OrElse (config.cfgPOS_ITEMEA = 2 AndAlso MsgBox(GetText(3368138), MsgBoxStyle.YesNo _
                                            ) = vbYes) Then POS품목합산()
        End If
        '-------------------------------------------------------------------------------
        Dim ACN As New OleDb.OleDbConnection(config.ConnStr)

        ACN.Open()
        Dim rET%
        Dim r%, iW_CHA%
        Dim jJi As Integer = mCust '잔액계산_거래처막기
        ' Work kinds 22, 23, 28 and 31 check the reissue against mJi; all other kinds keep mCust
        ' as the account.
        If InWorkKind = 22 Or InWorkKind = 23 Or InWorkKind = 28 Or InWorkKind = 31 Then jJi = mJi
        Dim msg1$ = ""
        Dim dt As New DataTable
        Dim ET%, ERR%
        Dim cb%
        If Not is전체입력 Then
            ' Runs only outside full-entry mode, so in full entry rET stays 0 and the warning
            ' below never shows.
            VatUtil.F계산서재발행(ACN, mDate, jJi, mJunNo, True, ET, ERR, rET, msg1, dt)
        End If
        ' The warning is skipped when the save is part of an invoice print.
        If Not is계산서인쇄 AndAlso rET > 0 Then MsgBox(GetText(3368162), MsgBoxStyle.Exclamation, GetText(3368248))

        Dim Be As String = ""
        '=========================================================================


        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Each two-character prefix of mDate selects its own slip table, and every statement below
        ' uses this same name. For example, if mDate starts with "24", the suffix is "24".
        Dim TABLE_CODE$ = GetText(3368284) & drLEFT(mDate, 2)

        Dim BeText As String
        Dim iOrd%, iJun%, iRec%, iFee%
        ' Each row's sequence column is rewritten to its one-based visible position. For example,
        ' the third visible row (r = 2) whose stored value is 5 gets 3 and is flagged by the
        ' marker text. In full entry this happens for the two InWork전체입력 modes when the fee is
        ' above 0, or for a row that has a record or tax kind but no sequence yet.
        If is전체입력 Then '전체입력에서 부가세구분 비었을때
            For r = 0 To F논리행수() - 1
                BeText = fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368292), True, True)).Text

                iOrd = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368304), True, True)).Value)
                iJun = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368320), True, True)).Value)
                iRec = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368330), True, True)).Value)
                iFee = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368348), True, True)).Value)
                If (InWork전체입력 = GetText(3368360) Or InWork전체입력 = GetText(3368368)) AndAlso (iFee > 0) AndAlso iOrd <> r + 1 Then
                    fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368376), True, True)).Text = (r + 1)
                    fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368392), True, True)).Text = GetText(3368404)
                ElseIf ((iRec > 0 Or BeText <> "") And (iOrd = 0)) Then '변경일때 '(예제 14.02.20_29P)
                    fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368420), True, True)).Text = (r + 1)
                    fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368436), True, True)).Text = GetText(3368448)
                End If
            Next r
        Else
            For r = 0 To F논리행수() - 1
                ' This loop indexes fpS rows by r directly, not through F논리행첫줄.
                If fpS.Cells(r, f.pos(GetText(3368464), True, True)).Value > 0 AndAlso fpS.Cells(r, f.pos(GetText(3368476), True, True)).Value <> (r + 1) Then
                    fpS.Cells(r, f.pos(GetText(3368492), True, True)).Text = (r + 1)
                    fpS.Cells(r, f.pos(GetText(3368508), True, True)).Text = GetText(3368520)
                End If
            Next

        End If
        Dim dEARR As Decimal
        Dim MAXPIC As Decimal, MAXPIC호출자 As String
        ' The minimum-price check runs only when ChkPass returns False for permission 36.
        If config.ChkPass(GetText(3368536), 36, "") = False Then '단가에누리금액보기( 처리결과 : 성공(True),실패(False

            For r = 0 To F논리행수() - 1
                iFee = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368544), True, True)).Value)
                iW_CHA = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368556), True, True)).Value)
                dEARR = CDec(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3368568), True, True)).Value)


                ' Rows with no item, or with an item in the special-purpose list, skip the check.
                If iW_CHA > 0 AndAlso ASCAN(config.x특수목적_비품목코드, iW_CHA) = -1 Then

                    ' Only fee codes 1, 3, 19 and 22 are compared with the reference price.
                    If ASCAN(New Integer() {1, 3, 19, 22}, iFee) > -1 Then '공급액, 수량 변경이 가능 하지 않는 상태임
                        ' The setting chooses which item field supplies the reference price and
                        ' the label used in the message. Any value other than 1 to 3 falls back to
                        ' the default field.
                        Select Case cfg숫자(GetText(3368582), 0, "") '전표불러오기시 최대단가변경시 경고창
                            Case 1
                                MAXPIC = CDec(ItemRead(GetText(3368600), iW_CHA, True, False))
                                MAXPIC호출자 = GetText(3368612)
                            Case 2
                                MAXPIC = CDec(ItemRead(GetText(3368624), iW_CHA, True, False))
                                MAXPIC호출자 = GetText(3368636)
                            Case 3
                                MAXPIC = CDec(ItemRead(GetText(3368646), iW_CHA, True, False))
                                MAXPIC호출자 = GetText(3368660)
                            Case Else
                                MAXPIC = CDec(ItemRead(GetText(3368670), iW_CHA, True, False))
                                MAXPIC호출자 = GetText(3368682)
                        End Select

                        ' Reached when the line price is below the reference. For example, with a
                        ' reference of 1000 and a line price of 900, mode 1 ignores the row, mode
                        ' 2 adds one to cb, and any other mode stops the save.
                        If MAXPIC > dEARR Then
                            Select Case cfg숫자(GetText(3368694), GetText(3368710), "")
                                Case 1
                                Case 2 : cb = cb + 1
                                Case Else
                                    MsgBox(MAXPIC호출자 _
                                   & GetText(3368716) & PSTR(r + 1) & GetText(3368762) & GetText(3368768) & GetText(3368774) & ItemRead(GetText(3368796), iW_CHA, False, False) & Chr(13) & GetText(3368808) _
                                   & ItemRead(GetText(3368830), iW_CHA, False, False) & Chr(13) & MAXPIC호출자 _
                                   & GetText(3368840) & TRA(MAXPIC, config.xxPICPR, GetText(3368852), -1, -1), MsgBoxStyle.Critical, GetText(3368858))
                                    ' Returning here leaves nothing written, because no insert or
                                    ' update has run yet.
                                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                    ACN.Close()
                                    Return False
                            End Select
                        End If
                    End If
                End If
            Next r
            ' In mode 2 a single summary message reports how many rows were below the reference,
            ' and the save then continues.
            If cfg숫자(GetText(3368880), GetText(3368896), "") = 2 AndAlso cb > 0 Then _
                      MsgBox(GetText(3368902) & cb & GetText(3368936), MsgBoxStyle.Critical, GetText(3368942))
        End If

        '0	사용안함
        '1	출고량검사
        '2	입고량검사
        '3	출고량과입고량검사
        If (config.cfgFJUNINP11 = 3 Or config.cfgFJUNINP11 = 5) AndAlso Not config.ChkPass(GetText(3368974), 37, "") _
        AndAlso Not OilUtil.F재고부족검사(0, False) Then '재고량보기( 처리결과 : 성공(True),실패(False
            ' The stock check runs for cfgFJUNINP11 values 3 and 5, unless permission 37 passes. A
            ' failed check stops the save before any write.
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ACN.Close()
            Return False
        End If
        ' When the setting equals 1, a failed purchase-price check stops the save before any
        ' write.
        If cfg숫자(GetText(3368982), GetText(3369004), "") = 1 AndAlso Not OilUtil.F입고가초과구매검사() Then '입고가초과구매방지
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ACN.Close()
            Return False
        End If

        ' The credit-limit check receives the balance label parsed as a number. A False result
        ' stops the save.
        If config.svMISU_MAX >= 1 AndAlso Not ILUTIL.F적색한도전표제한(InWorkKind, mCust, mJi, CDec(drVAL(lb잔액값.Text, True))) Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ACN.Close()
            Return False
        End If
        ILUTIL.F일결산표시(ACN, mDate, False) '전표현황체크

        ' This single command object is reused for the duplicate check, every row's insert or
        ' update, the id lookup and the deletions.
        cmd공용 = ACN.CreateCommand '_______________________________________________________ SQL 명령

        ' Be변경 stays True only when nothing is queued for deletion and no row carries a record id,
        ' so every line is new.
        Dim Be변경 As Boolean = True '변경일때 '(예제 14.02.20_29P)
        If aDelete.Count = 0 Then
            For r = 0 To F논리행수() - 1
                iRec = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369010), True, True)).Value)
                If iRec > 0 Then
                    Be변경 = False
                    Exit For
                End If
            Next
        Else
            Be변경 = False
        End If
        Dim jm%
        ' For an all-new slip that already has a number and customer, the scalar query counts
        ' existing rows. Any count above 0 means the number is taken.
        If Be변경 AndAlso mJunNo > 0 AndAlso mCust > 0 Then
            cmd공용.CommandText = GetText(3369028) & TABLE_CODE & GetText(3369074) & mDate & GetText(3369106) _
             & mJunNo & GetText(3369130) & mCust
            If cmd공용.ExecuteScalar() > 0 Then
                ' jm is fetched only for the message. mJunNo then takes a separate new number.
                jm = F신규번호(ACN, mDate, "", "", True)
                MsgBox(GetText(3369156) & mJunNo & GetText(3369166) & jm & GetText(3369226), MsgBoxStyle.Information, GetText(3369248))
                mJunNo = F신규번호(ACN, mDate, "", "", True)
                ' is전표번호복원중 is True only while the number control is updated and GoNextRow runs.
                is전표번호복원중 = True
                With UpDownNO
                    .Value = mJunNo
                    .Text = mJunNo
                End With
                GoNextRow(True, True)
                is전표번호복원중 = False
                F전표보호(ACN, False)
                ' Every visible row gets the new slip number, so the inserts below write the
                ' renumbered slip.
                For r = 0 To F논리행수() - 1
                    fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369266), True, True)).Text = mJunNo
                Next
            End If
        End If
        ' m전표키 gets one entry per visible row index r, with a spare slot from the ReDim upper
        ' bound. It is filled only when svFS_BALJU >= 1, and COrder receives it.
        ReDim m전표키(F논리행수())
        ' Stays True only if no row passes the required-field test below; COrder receives the
        ' final value.
        Dim GTIT삭제대상 As Boolean = True
        Dim SAVED As Boolean
        Dim RC1 As New IL91_BIGO2 '비고2 OUT 품목 관리 반품입력
        Dim iP_CHA%, jI_CHA%
        Dim dSU As Decimal, dVAT_E As Decimal, d할인액 As Decimal, d주문순번 As Decimal
        Dim msgBuf As String, REMARK As String, str매입처 As String
        Dim i매출구분%, 순번%
        Dim TR As OleDbTransaction = ACN.BeginTransaction()
        cmd공용.Transaction = TR
        For r = 0 To F논리행수() - 1
            iFee = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369276), True, True)).Value)
            iP_CHA = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369288), True, True)).Value)
            jI_CHA = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369300), True, True)).Value)
            iW_CHA = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369310), True, True)).Value)
            dSU = CDec(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369322), True, True)).Value)
            dVAT_E = CDec(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369330), True, True)).Value)
            d할인액 = CDec(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369340), True, True)).Value)

            SAVED = True '에러 값
            ' A row is saved only if its fee code has the fields it needs. For example, fee 20
            ' with an item but jI_CHA = 0 is skipped, while fees 7 and 8 need only a nonzero
            ' quantity.
            Select Case iFee
                Case 15, 99
                    If iW_CHA = 0 Then SAVED = False
                Case 10, 27 '품목과수량
                    If iW_CHA = 0 And iP_CHA = 0 Then SAVED = False
                Case 20, 26 '사입수량
                    If iW_CHA = 0 Or iP_CHA = 0 Or jI_CHA = 0 Then SAVED = False
                Case 28, 31 '사입수량
                    If iP_CHA = 0 Or jI_CHA = 0 Then SAVED = False
                Case 9 '품목
                    If dVAT_E = 0 And d할인액 = 0 Or iP_CHA = 0 Then SAVED = False
                Case 5, 6, 11, 12, 29, 30
                    If dVAT_E = 0 And d할인액 = 0 Then SAVED = False
                Case 7, 8
                    If dSU = 0 Then SAVED = False
                Case Else
                    If iW_CHA = 0 Or iP_CHA = 0 Then SAVED = False
            End Select
            If SAVED Then GTIT삭제대상 = False

            '------------------------------------------------------------------

            SAVED = SAVED And fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369350), True, True)).Text.Trim() <> "" '시스템관리_일자관리

            '------------------------------------------------------------------
            If SAVED Then
                ' OleDb binds text commands by position, so the order of these Add calls must
                ' match the placeholders in each statement. The names used to assign values below
                ' only find the parameter object. Parameters are rebuilt for every row.
                cmd공용.Parameters.Clear()
                cmd공용.Parameters.Add(GetText(3369362), OleDbType.Integer) 'FJUNNO AS 전표순번,
                cmd공용.Parameters.Add(GetText(3369374), OleDbType.Integer) 'FORDERCHA AS 거래처순번,
                cmd공용.Parameters.Add(GetText(3369392), OleDbType.VarWChar, 8) 'FJUNDATE AS 전표일자,
                cmd공용.Parameters.Add(GetText(3369408), OleDbType.Integer) 'FITEMCODE AS 거래품목,
                cmd공용.Parameters.Add(GetText(3369430), OleDbType.Integer) 'FEECODE AS 거래항목,
                cmd공용.Parameters.Add(GetText(3369444), OleDbType.Integer) 'Firitemcode AS 입고거래처,
                cmd공용.Parameters.Add(GetText(3369458), OleDbType.VarWChar, 255) 'REMARK AS 비고,
                cmd공용.Parameters.Add(GetText(3369472), OleDbType.Decimal) 'FEARR AS 단가금액,
                cmd공용.Parameters.Add(GetText(3369488), OleDbType.Decimal) 'FSU AS 거래수량,
                cmd공용.Parameters.Add(GetText(3369498), OleDbType.Decimal) 'FS_EE AS 공급가액,
                cmd공용.Parameters.Add(GetText(3369510), OleDbType.Decimal) 'FVAT_EE AS 부가세액,
                cmd공용.Parameters.Add(GetText(3369522), OleDbType.Integer) 'Fvrticode AS 매출전표,
                cmd공용.Parameters.Add(GetText(3369532), OleDbType.Integer) 'FOrd순번 AS 주문순번,
                cmd공용.Parameters.Add(GetText(3369550), OleDbType.Decimal) 'Fmemo2 AS 할인액,
                cmd공용.Parameters.Add(GetText(3369562), OleDbType.Integer) 'FCUSTCODE AS 주문거래처,
                cmd공용.Parameters.Add(GetText(3369578), OleDbType.VarWChar, 255) 'FTEL AS 주문전화,
                cmd공용.Parameters.Add(GetText(3369594), OleDbType.VarWChar, 255) 'fCUST_ADD AS 주문ADD,
                cmd공용.Parameters.Add(GetText(3369610), OleDbType.Integer) 'Fdata_nno AS 분식번호

                iRec = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369626), True, True)).Value)
                ' The slip number comes from the cell text through drVAL rather than from the cell
                ' value.
                iJun = CInt(drVAL(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369644), True, True)).Text, True))
                iOrd = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369654), True, True)).Value)
                dSU = CDec(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369670), True, True)).Value)
                d주문순번 = CDec(drVAL(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369678), True, True)).Text, True))
                dEARR = CDec(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369688), True, True)).Value)
                msgBuf = fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369702), True, True)).Text
                REMARK = fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369714), True, True)).Text
                str매입처 = fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369728), True, True)).Text.Trim()
                i매출구분 = CInt(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369746), True, True)).Value)
                순번 = CInt(drVAL(CStr(fpS.Cells(F논리행첫줄(r), f.pos(GetText(3369754), True, True)).Value), True))
                ' In work mode 38, outside full entry, the remark is replaced by three cells
                ' joined with fixed separator texts. These cells are read through F논리행둘째줄 rather than
                ' F논리행첫줄.
                If config.cfgFWORK = 38 And Not is전체입력 Then
                    msgBuf = fpS.Cells(F논리행둘째줄(r), f.pos(GetText(3369764), True, True)).Text & GetText(3369772) _
                        & fpS.Cells(F논리행둘째줄(r), f.pos(GetText(3369778), True, True)).Text & GetText(3369788) _
                        & fpS.Cells(F논리행둘째줄(r), f.pos(GetText(3369794), True, True)).Text
                End If
                cmd공용.Parameters(GetText(3369802)).Value = iJun   'FJUNNO  AS 전표순번
                cmd공용.Parameters(GetText(3369814)).Value = iOrd   'FORDERCHA  AS 거래처순번
                cmd공용.Parameters(GetText(3369832)).Value = mDate   'FJUNDATE  AS 전표일자
                cmd공용.Parameters(GetText(3369848)).Value = iW_CHA   'FITEMCODE  AS 거래품목
                cmd공용.Parameters(GetText(3369870)).Value = iP_CHA
                cmd공용.Parameters(GetText(3369884)).Value = iFee   'FEECODE  AS 거래항목
                ' An empty remark is stored as the fixed fallback text, not as an empty string.
                cmd공용.Parameters(GetText(3369898)).Value = StrIF(msgBuf = "", GetText(3369912), msgBuf)   'REMARK  AS 비고
                cmd공용.Parameters(GetText(3369918)).Value = dEARR   'FEARR  AS 단가금액
                cmd공용.Parameters(GetText(3369934)).Value = dSU   'FSU  AS 거래수량
                cmd공용.Parameters(GetText(3369944)).Value = dVAT_E
                cmd공용.Parameters(GetText(3369956)).Value = d할인액
                ' The line amount is price times quantity, rounded to two places. For example,
                ' 1234.5 × 3 gives 3703.5.
                Dim A금액 As Decimal = ROUND(dEARR * dSU, 2)
                Dim gac As Decimal
                ' svGUMSOSU >= 1 keeps two decimals. When svFBANOL <= 1, the configured digit
                ' setting is negated and passed to ROUND. Otherwise svFBANOL = 3 uses 소수올림 and
                ' other values use drINT.
                If config.svGUMSOSU >= 1 Then
                    gac = ROUND(A금액, 2)
                ElseIf config.svFBANOL <= 1 Then
                    gac = ROUND(A금액, CInt(cfg숫자(GetText(3369968), GetText(3369992), "") * -1))
                Else
                    If config.svFBANOL = 3 Then
                        gac = 소수올림(A금액)
                    Else
                        gac = drINT(A금액)
                    End If
                End If
                '---------------------------------------------------------------------------------------------
                '   수량0금액만 있는 데이타 부가세 검증에서 발생
                '---------------------------------------------------------------------------------------------
                If cfg숫자(GetText(3369998), GetText(3370018), "") <= 1 AndAlso guraeVAT <= 1 AndAlso cfg숫자(GetText(3370024), GetText(3370044), "") = 0 _
                    AndAlso Array.IndexOf(New Integer() {1, 2, 3, 4, 13, 14, 19, 21, 22, 23}, iFee) > -1 _
                        AndAlso gac <> dVAT_E AndAlso Array.IndexOf(config.x특수목적_비품목코드, iW_CHA) = -1 Then
                    ' The message appears only when the tax and rounding settings allow this
                    ' check, the fee is in the listed codes, the item is not special-purpose, and
                    ' the recomputed amount gac differs from the entered dVAT_E.
                    MsgBox(GetText(3370050) & (r + 1) & GetText(3370070) & TRA(dSU, config.xxPICEA, GetText(3370096), -1, -1).Trim() _
                               & GetText(3370102) & TRA(dEARR, config.xxPICPR, GetText(3370118), -1, -1).Trim() _
                               & GetText(3370124) & TRG(dVAT_E, config.xxPICGUM, GetText(3370140)).Trim() _
                               & GetText(3370146) & TRG(gac, config.xxPICGUM, GetText(3370208)).Trim() _
                               & GetText(3370214), MsgBoxStyle.Information, GetText(3370240))
                    ' After the message, gac replaces the value stored in this parameter.
                    cmd공용.Parameters(GetText(3370274)).Value = gac
                    If d할인액 > 0 Then
                        ' With a discount present, this parameter becomes one tenth of quantity ×
                        ' price. For example, 3 × 1000 gives 300.
                        cmd공용.Parameters(GetText(3370286)).Value = dSU * dEARR * 0.1
                    End If
                End If
                cmd공용.Parameters(GetText(3370298)).Value = i매출구분 '매출전표그룹
                cmd공용.Parameters(GetText(3370308)).Value = jI_CHA   'F입고거래처
                cmd공용.Parameters(GetText(3370326)).Value = d주문순번   'FORDSEQ  AS 주문순번
                cmd공용.Parameters(GetText(3370338)).Value = 0
                cmd공용.Parameters(GetText(3370354)).Value = str매입처
                cmd공용.Parameters(GetText(3370370)).Value = 순번

                ' In work mode 8, fee codes 1 and 3 overwrite the two order parameters with n헤더거래처
                ' and n헤더지점.
                If config.cfgFWORK = 8 And (iFee = 1 Or iFee = 3) Then
                    cmd공용.Parameters(GetText(3370386)).Value = n헤더거래처   '주문거래처
                    cmd공용.Parameters(GetText(3370404)).Value = n헤더지점  '주문번호
                End If
                ' A row with a record id builds a statement keyed by that id and keeps its remark
                ' as it is.
                If iRec > 0 Then
                    cmd공용.Parameters(GetText(3370420)).Value = REMARK
                    Be = GetText(3370436) & TABLE_CODE _
                                    & GetText(3370454) & iRec
                Else '전표적요
                    ' A new row has its remark decoded, stamped with the current TimeStamp and
                    ' re-encoded. The grid cell is then updated so the grid matches what is
                    ' stored.
                    RC1.Decoding(REMARK)
                    RC1.TimeStamp = TimeStamp()
                    REMARK = RC1.Encoding()
                    cmd공용.Parameters(GetText(3370760)).Value = REMARK
                    fpS.Cells(F논리행첫줄(r), f.pos(GetText(3370776), True, True)).Text = REMARK
                    Be = GetText(3370790) & TABLE_CODE _
                                & GetText(3370818)
                End If

                cmd공용.CommandText = Be
                Try
                    cmd공용.ExecuteNonQuery()
                    If config.svFS_BALJU >= 1 Then
                        ' The first six characters of the statement tell a new-row statement from
                        ' an update. Only a new row runs the follow-up query for its id; an
                        ' existing row reuses iRec.
                        If drLEFT(Be, 6) = GetText(3371120) Then
                            cmd공용.CommandText = GetText(3371136)

                            m전표키(r) = CInt(cmd공용.ExecuteScalar)
                        Else
                            m전표키(r) = iRec
                        End If
                    End If
                Catch EX As Exception
                    ' Rows executed earlier in this loop are rolled back. The method
                    ' returns False before deletions, COrder and the reset of mUpdate, so a later
                    ' save sends all rows again.
                    TR.Rollback()
                    ACN.Close()
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    F에러리포트(GetText(3371174) & EX.Message & GetText(3371192) & Be, GetText(3371198), False)
                    MsgBox(EX.Message & GetText(3371232) & Be, MsgBoxStyle.Critical, GetText(3371238))
                    Return False
                End Try

            End If
        Next r
        '----------------------------------------------------------------------------------------------------------------------
        '이하 데이타 삭제
        '----------------------------------------------------------------------------------------------------------------------
        Try
            ' Each queued deletion uses the first element of its aDelete entry as the key.
            For r = 0 To aDelete.Count - 1
                cmd공용.CommandText = GetText(3371254) & TABLE_CODE _
                                        & GetText(3371282) & aDelete.Item(r)(0)
                Be = cmd공용.CommandText
                cmd공용.ExecuteNonQuery()

            Next
        Catch EX As Exception
            ' A failed delete is reported, every write of this save is rolled back and the save
            ' stops.
            F에러리포트(GetText(3371316) & EX.Message & GetText(3371342) & Be, GetText(3371348), False)
            TR.Rollback()
            ACN.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox(EX.Message, MsgBoxStyle.Critical)
            Return False
        End Try
        TR.Commit()
        cmd공용.Transaction = Nothing

        ' COrder receives the open connection, the grid, m전표키 and the current aDelete list. Its
        ' history record is written before Excute, and both finish before the connection is
        ' closed.
        Dim AO As New COrder(mDate, mJunNo, mCust, mJi, mSa, InWorkKind, InWork, ACN, f, fpS, al원본전표, m전표키, aDelete)
        AO.is전체입력 = is전체입력
        AO.tb주문번호 = tb주문번호
        AO.tb비고1 = tb비고1
        AO.tb비고2 = tb비고2
        AO.tb송장 = tb송장
        AO.is납품예정일체크 = m납품예정일체크
        AO.dt납품예정일 = dt납품예정일.Value
        AO.lb출고액값 = lb출고액값
        AO.old납품예정일 = m원래납품예정일
        AO.GTIT삭제대상 = GTIT삭제대상
        AO.F전표HIS기록()
        AO.Excute(is주문신규로만처리)
        ACN.Close()
        ' MISUCHECK and the monthly stock close run after the connection is closed.
        MISUCHECK("", mDate, Nothing)
        AO.F재고월결산()
        ' AO keeps its reference to the old list, while the form starts a fresh queue for the next
        ' edit.
        aDelete = New System.Collections.ArrayList
        mUpdate = False '수량변화를 감지해 mUpdate=True
        config.xItem최근읽은코드 = 0
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' True is returned only after every write, deletion attempt and order step has run.
        Return True

    End Function
#End Region

End Class
