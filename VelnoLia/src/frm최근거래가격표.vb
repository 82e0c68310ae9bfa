' Looks up the most recent transaction price of ITEMCODE for the current customer (CUST) or the
' other party (DAECHE) and lists the matching past vouchers in the FpS grid. It works in four
' stages. First, a WHERE filter is built from config and KIND, and a query is composed over the
' year range and run on the caller's connection. Second, each result row is scanned to decide
' whether its voucher kind is comparable to the current KIND; matches set ret_price, ret_vat and
' ret_ea and are appended to the grid. Third, when nothing is found and 호출구분 is 8, a fallback
' takes the price from an item field chosen by 현재일 and the party's price grade. Last, the grid is
' reordered and the price may be zeroed; results pass only through form fields, so KIND, CUST,
' DAECHE, ITEMCODE, mDate, 현재일 and 호출구분 must be set before the call.
Partial Public Class frm최근거래가격표
    Inherits System.Windows.Forms.Form

    '============================================================================================
    Private Function 최근단가조회( _
                ByVal tmp_PubDbCom As OleDb.OleDbConnection) _
                        As Boolean
        '============================================================================================
        Dim rtv As Integer
        ' rtv, and so is단가리턴, is 0 only when cfgFJUNLASTIB is below 1 and the menu flag is False.
        ' In that case the scan fills no grid rows and stops at the first comparable row with a
        ' non-zero price.
        If config.cfgFJUNLASTIB < 1 AndAlso is메뉴창띄우기 = False Then
            rtv = 0
        Else
            rtv = 1
        End If
        '------------------------------------------
        Dim tmp_AdpS As OleDb.OleDbDataAdapter
        Dim tmp_RecS As DataTable
        Dim irow As Integer, ssrow As Integer, srow As Integer
        Dim sreturn_price As Boolean

        Dim is단가리턴 As Boolean = rtv <> 0
        단가조회완료 = False
        Dim out_str As String
        '--------------------------------
        Dim ssql As String
        Dim ws_ssql As String

        Dim i As Integer
        ' row_selected_no is a grid row index and stays -1 until a row of the customer's own
        ' voucher is listed; it drives the reordering after Jump2.
        Dim row_selected_no, fwork_siri_gagong As Integer
        Dim vFujaeJeong As Boolean

        Dim vITEM As String
        Dim itmp As Integer

        Dim vREG_PK As String
        '------------------------------------------------------------------------------

        With Me
            조회년도 = CTOD(mDate).Year
            ' The start year counts back from the query year: with cfgPRICE_YEAR 3 and query year
            ' Y, 시작년도 is Y-2, three years in all. If the setting is 0, 시작년도 keeps its earlier
            ' value.
            If config.cfgPRICE_YEAR > 0 Then 시작년도 = 조회년도 - config.cfgPRICE_YEAR + 1
            ' The start year never goes below the first year set in svSTARTYEAR, whatever
            ' cfgPRICE_YEAR asks for.
            If 시작년도 < config.svSTARTYEAR Then 시작년도 = config.svSTARTYEAR

            ws_ssql = ""
            ' When cfgFJUNINP16 is above 1 and FJUNINP16A is 1 or 3, or FWORK is 38, only the item
            ' is filtered. Vouchers of every party come back, and the customer's own row is picked
            ' out later through row_selected_no.
            If config.cfgFJUNINP16 > 1 And (config.cfgFJUNINP16A = 1 Or config.cfgFJUNINP16A = 3 Or config.cfgFWORK = 38) Then
                ws_ssql = " and a.itemcode=" & ITEMCODE
            Else
                ' For KIND 26 with PRIC_MT_JI 7, both leabok=CUST and daeche=DAECHE are required.
                ' Kinds 22, 23 and 26, and 19 when FJUNINP10 is 2, match DAECHE in either column.
                ' Every other kind matches CUST on leabok.
                If KIND = 26 And config.cfgPRIC_MT_JI = 7 Then
                    ws_ssql = " and a.itemcode='" & ITEMCODE & "' and   a.leabok='" & CUST & "' and   a.daeche='" & DAECHE & "'"

                ElseIf KIND = 22 Or KIND = 23 Or KIND = 26 Or (KIND = 19 And config.cfgFJUNINP10 = 2) Then
                    ws_ssql = " and a.itemcode='" & ITEMCODE & "' and  (a.leabok='" & DAECHE & "' or   a.daeche='" & DAECHE & "')"
                Else
                    ws_ssql = " and a.itemcode='" & ITEMCODE & "' and  (a.leabok='" & CUST & "' or   a.leabok='" & CUST & "')"
                End If

                ' With FJUNINP16A 2, the exact item clause is passed to STRT with an empty
                ' replacement. A subquery then admits every item whose kfitem starts with this
                ' item's IK3 value and whose ikjang is '00001'.
                If config.cfgFJUNINP16A = 2 Then
                    vITEM = ItemReadFast(tmp_PubDbCom, "IK3", ITEMCODE, False, False)
                    ws_ssql = STRT(ws_ssql, " and a.itemcode='" & ITEMCODE & "'", "") & _
                            " and (a.itemcode in (select kfitem from iknamem where iknamem.kfitem like '" & vITEM & "%' and iknamem.ikjang='00001'))"
                End If
            End If

            ' This branch takes the price from BF3516: bf1 when drAT reports a count above 0,
            ' otherwise the newest bf52 up to mDate. The year-unioned text is wrapped as XX1, and
            ' the newest BG20 row from bjmaem2 is appended with ret_ea fixed at -1.
            If config.XDB = "001" AndAlso cfg숫자("ILUTIL", "BALSIL", "") = 0 Then
                If drAT("BF3516", ws_ssql, False) > 0 Then
                    ssql = " SELECT bf1 From BF3516 a"
                Else
                    ssql = " SELECT top 1 bf52 From BF3516 a WHERE 1=1" & ws_ssql & " AND a.Key2<='" & mDate & "'"
                End If
                ssql = UNION_ALL_전표(조회년도, 시작년도, ssql, -1)
                ssql = " Select * from (" & ssql & ") as XX1 "
                ssql = ssql & " Union all SELECT top 1 Rdate, Round(Price,2) as  Price  ,-1 as ret_ea From bjmaem2 a where a.RecTypeCode='BG20'" & ws_ssql & " and   a.Rdate <= '" & mDate & "' ORDER BY a.Rdate DESC"
            Else
                '-----------------------------------------------------------------
                ssql = 即Rp.거래처별최근입출력단가 & _
                            ws_ssql & _
                            " and Rdate <= '" & mDate & "'"
                ' The base query text from 即Rp gets the filter and the date bound. It is unioned
                ' over 조회년도 back to 시작년도, and the text from 즉매 is appended after that.
                ssql = UNION_ALL_전표(조회년도, 시작년도, ssql, -1)
                ssql += 즉매.최근거래가격표
                '-----------------------------------------------------------------
            End If
            '---------------------------------------------------------------
            Try
                ' The columns read below (무4 to 무25, MAIN_DATE, MAIN_EA, ret_ea) must all be in
                ' the composed result; a failure here only shows the message.
                tmp_AdpS = New OleDb.OleDbDataAdapter(ssql, tmp_PubDbCom)
                tmp_RecS = New DataTable
                tmp_AdpS.Fill(tmp_RecS)
            Catch tmp_Ex As Exception
                MsgBox(tmp_Ex.Message)
            End Try
            '==============================================================================
            row_selected_no = -1
            ' Rows are taken in the order the query returns them, so that order decides which
            ' voucher's price wins when the loop exits early.
            For irow = 0 To tmp_RecS.Rows.Count - 1
                '***************************************************************************
                With tmp_RecS.Rows(irow)
                    ' Rows of kind 22 or 23 keep their cost-calculation flag in 무17A, and all
                    ' others keep it in 무8A. NullToNum turns a null flag into 0.
                    kind전표 = CInt(.Item("무14"))
                    If kind전표 = 22 Or kind전표 = 23 Then
                        fwork_siri_gagong = CInt(NullToNum(.Item("무17A")))  '시리 가공비 계산여부
                    Else
                        fwork_siri_gagong = CInt(NullToNum(.Item("무8A")))  '시리 가공비 계산여부
                    End If
                    ' vFujaeJeong marks the row as comparable to the current KIND. The rules below
                    ' can only set it to True until the repricing check, which can clear it.
                    vFujaeJeong = False

                    '****************************  현재전표가 불출일때
                    If KIND = 19 And kind전표 = 19 And config.cfgFJUNINP10 = 2 Then
                        vFujaeJeong = True
                    End If

                    If ASCAN(New Integer() {17, 18}, KIND) > -1 And ASCAN(New Integer() {17, 18}, kind전표) > -1 And config.cfgPRIC_MT_JI = 7 Then
                        vFujaeJeong = True
                    End If
                    If ASCAN(New Integer() {26}, KIND) > -1 And ASCAN(New Integer() {26}, kind전표) > -1 And config.cfgPRIC_MT_JI = 7 Then
                        vFujaeJeong = True
                    End If
                    ' Example: a current KIND of 17 and a row kind of 19 are comparable when
                    ' FJUNINP10 is 1 or less.
                    If ASCAN(New Integer() {17, 18, 19}, KIND) > -1 And ASCAN(New Integer() {17, 18, 19}, kind전표) > -1 And config.cfgFJUNINP10 <= 1 Then
                        vFujaeJeong = True
                    End If

                    ' With FWORK 38, current kinds 2, 4 and 13 accept a row of any kind and skip
                    ' the FDAESAPRICPRINT rules through Jump1.
                    If config.cfgFWORK = 38 Then
                        If ASCAN(New Integer() {2, 4, 13}, KIND) > -1 Then
                            vFujaeJeong = True
                            GoTo Jump1
                        End If
                    End If
                    ' With FDAESAPRICPRINT on, kinds 2, 4, 15, 16 and 23 pair only among
                    ' themselves. FREGPRICPRINT lets them also accept row kind 14, and lets
                    ' current kinds 10 and 27 accept that group plus 13. Current kind 13 always
                    ' accepts 2, 4, 13, 15, 16 and 23.
                    If cfg숫자("ILUTIL", "FDAESAPRICPRINT", "") = 1 Then
                        If ASCAN(New Integer() {2, 4, 15, 16, 23}, KIND) > -1 And _
                           ASCAN(New Integer() {2, 4, 15, 16, 23}, kind전표) > -1 Then
                            vFujaeJeong = True
                        Else
                            If cfg숫자("ILUTIL", "FREGPRICPRINT", "") = 1 Then
                                If ASCAN(New Integer() {2, 4, 15, 16, 23}, KIND) > -1 Then
                                    If ASCAN(New Integer() {2, 4, 14, 15, 16, 23}, kind전표) > -1 Then
                                        vFujaeJeong = True
                                        GoTo Jump1
                                    End If
                                End If
                            End If

                            If ASCAN(New Integer() {13}, KIND) > -1 And _
                               ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, kind전표) > -1 Then
                                vFujaeJeong = True
                            ElseIf cfg숫자("ILUTIL", "FREGPRICPRINT", "") = 1 Then
                                If ASCAN(New Integer() {10, 27}, KIND) > -1 And _
                                   ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, kind전표) > -1 Then
                                    vFujaeJeong = True
                                End If
                            End If
                        End If
                    Else
                        ' Without FDAESAPRICPRINT, kind 13 joins the mutual group. With
                        ' FREGPRICPRINT on, the group's current kinds also accept row kinds 13 and
                        ' 14, and kinds 10 and 27 accept the group.
                        If ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, KIND) > -1 And _
                           ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, kind전표) > -1 Then
                            vFujaeJeong = True
                        Else
                            If (cfg숫자("ILUTIL", "FREGPRICPRINT", "") = 1 AndAlso ASCAN(New Integer() {2, 4, 15, 16, 23}, KIND) > -1) And _
                               ASCAN(New Integer() {2, 4, 14, 13, 15, 16, 23}, kind전표) > -1 Then
                                vFujaeJeong = True
                            ElseIf cfg숫자("ILUTIL", "FREGPRICPRINT", "") = 1 Then
                                If ASCAN(New Integer() {10, 27}, KIND) > -1 And _
                                   ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, kind전표) > -1 Then
                                    vFujaeJeong = True
                                End If
                            End If
                        End If
                    End If
' This second rule set runs for every row, including those that jumped here. Kinds 1, 3, 22 and 14
' are mutual; 21 is mutual with them only when FDAESAPRICPRINT is off, and otherwise accepts them
' but is not accepted by them.
Jump1:
                    '----------------------------------
                    If cfg숫자("ILUTIL", "FDAESAPRICPRINT", "") = 1 Then
                        If ASCAN(New Integer() {1, 3, 22, 14}, KIND) > -1 And _
                           ASCAN(New Integer() {1, 3, 22, 14}, kind전표) > -1 Then
                            vFujaeJeong = True
                        ElseIf ASCAN(New Integer() {21}, KIND) > -1 And _
                           ASCAN(New Integer() {1, 3, 22, 14, 21}, kind전표) > -1 Then
                            vFujaeJeong = True
                        End If
                    Else
                        If ASCAN(New Integer() {1, 3, 22, 14, 21}, KIND) > -1 And _
                           ASCAN(New Integer() {1, 3, 22, 14, 21}, kind전표) > -1 Then
                            vFujaeJeong = True
                        End If
                    End If
                    ' When a repricing key is set, each row's MAIN_DATE, a space and 무12 formatted
                    ' by drSTR are compared with it as text. Rows at or after the key are dropped,
                    ' so only earlier vouchers supply a price.
                    If ILUTIL.단가재계산_해당전표이전정보 <> "" Then
                        If .Item("MAIN_DATE") & " " & drSTR(CDec(.Item("무12")), 4) >= ILUTIL.단가재계산_해당전표이전정보 Then
                            vFujaeJeong = False
                        End If
                    End If
                    If vFujaeJeong Then
                        sreturn_price = True
                        ret_ea = .Item("ret_ea")
                        ' VB's And binds before Or, so this reads (FJUN_GUM=4 And flag=0) Or
                        ' flag=2, with MAIN_EA non-zero. Example: 무7 1000, 무8 200 and MAIN_EA 4
                        ' give ret_price 300 with no VAT.
                        If (config.cfgFJUN_GUM = 4 And fwork_siri_gagong = 0 Or fwork_siri_gagong = 2) AndAlso .Item("MAIN_EA") <> 0 Then
                            ret_price = (.Item("무7") + .Item("무8")) / .Item("MAIN_EA")
                            ret_vat = 0
                        Else
                            ' Otherwise the unit price is 무11. With FVATREAD 2, VAT per unit is
                            ' 무12/무22; for example, 500/10 gives 50.
                            ret_price = .Item("무11")
                            If config.cfgFVATREAD = 2 AndAlso .Item("무22") <> 0 Then
                                ret_vat = .Item("무12") / .Item("무22")
                            Else
                                ret_vat = 0
                            End If
                        End If
                        ' When no grid is wanted, the first comparable row with a non-zero price
                        ' ends the lookup as complete.
                        If is단가리턴 = False And ret_price <> 0 Then
                            단가조회완료 = True
                            Exit For
                        End If

                        ' An empty grid first gets a hidden marker row with voucher number "99
                        ' 999999" holding the found price. The clean-up after Jump2 looks for this
                        ' marker text.
                        If FpS.RowCount = 0 Then
                            FpS.RowCount += 1
                            ssrow = FpS.RowCount - 1
                            FpS.Cells(ssrow, 컬럼정보.POS("전표종류", True, True)).Text = "영업/매출"
                            FpS.Cells(ssrow, 컬럼정보.POS("전표번호", True, True)).Text = "99 999999"
                            FpS.Cells(ssrow, 컬럼정보.POS("단가", True, True)).Text = TRA(ret_price, config.xxPICPR, "0.00", -1, -1)
                            FpS.Rows(0).Visible = False
                        End If
                    End If

                    ' Each comparable row is listed only when the grid is wanted. The spec cell is
                    ' prefixed with 무20 in parentheses when FJUNINPUTWORK_AHPRINT is 1.
                    If is단가리턴 And vFujaeJeong Then
                        vREG_PK = .Item("무4")

                        FpS.RowCount += 1 : ssrow = FpS.RowCount - 1
                        FpS.Cells(ssrow, 컬럼정보.POS("전표종류", True, True)).Text = KSTR2(.Item("무14"), 0)
                        FpS.Cells(ssrow, 컬럼정보.POS("전표번호", True, True)).Text = .Item("무6")
                        If NullToStr(.Item("무17")) <> "" Then
                            FpS.Cells(ssrow, 컬럼정보.POS("거래처", True, True)).Text = NullToStr(.Item("무17"))
                            If NullToStr(.Item("무17C")) <> "" Then
                                FpS.Cells(ssrow, 컬럼정보.POS("거래처", True, True)).Text &= " " & NullToStr(.Item("무17C")) & " "
                            End If
                        End If

                        If NullToStr(.Item("무18")) <> "" Then
                            FpS.Cells(ssrow, 컬럼정보.POS(SaName("창고"), True, True)).Text = NullToStr(.Item("무18"))
                        End If
                        If cfg숫자("ILUTIL", "FJUNINPUTWORK_AHPRINT", "") = 1 AndAlso NullToStr(.Item("무20")).TrimEnd.Length > 0 Then
                            FpS.Cells(ssrow, 컬럼정보.POS("규격", True, True)).Text = "(" & NullToStr(.Item("무20")) & ")" & vREG_PK
                        Else
                            FpS.Cells(ssrow, 컬럼정보.POS("규격", True, True)).Text = vREG_PK
                        End If

                        FpS.Cells(ssrow, 컬럼정보.POS("출고단가", True, True)).Text = TRA(.Item("무11"), config.xxPICEA, "0.00", -1, -1)
                        FpS.Cells(ssrow, 컬럼정보.POS("출고금액", True, True)).Text = TRG(.Item("무12"), config.xxPICGUM)

                        ' Under the same cost rule as above, the price column shows cost per piece
                        ' with amount 0. Otherwise it shows 무12 and the amount shows 무13.
                        If (config.cfgFJUN_GUM = 4 And fwork_siri_gagong = 0 Or fwork_siri_gagong = 2) AndAlso .Item("MAIN_EA") <> 0 Then
                            ret_price = (.Item("무7") + .Item("무8")) / .Item("MAIN_EA")
                            FpS.Cells(ssrow, 컬럼정보.POS("단가", True, True)).Text = TRA(ret_price, config.xxPICPR, "0.00", -1, -1)
                            FpS.Cells(ssrow, 컬럼정보.POS("금액", True, True)).Text = TRG(0, config.xxPICGUM)
                        Else
                            FpS.Cells(ssrow, 컬럼정보.POS("단가", True, True)).Text = TRA(.Item("무12"), config.xxPICPR, "0.00", -1, -1)
                            FpS.Cells(ssrow, 컬럼정보.POS("금액", True, True)).Text = TRG(.Item("무13"), config.xxPICGUM)
                        End If

                        ' Only the first listed row whose party matches is kept: 무24 against
                        ' DAECHE for kinds 22 and 23, and 무25 against CUST for the rest.
                        If kind전표 = 22 Or kind전표 = 23 Then
                            If row_selected_no = -1 AndAlso .Item("무24") = DAECHE Then row_selected_no = ssrow
                        Else
                            If row_selected_no = -1 AndAlso .Item("무25") = CUST Then row_selected_no = ssrow
                        End If
                    End If
                    ' This runs for every scanned row, comparable or not, so ret_price can end up
                    ' holding the cost per piece of the last such row scanned.
                    If (config.cfgFJUN_GUM = 4 And fwork_siri_gagong = 0 Or fwork_siri_gagong = 2) AndAlso .Item("MAIN_EA") <> 0 Then
                        ret_price = (.Item("무7") + .Item("무8")) / (.Item("MAIN_EA"))
                    End If
                    ' 현재일 ≤1 Or (현재일=2 And price≠0) is the date test. Example: with cfgFJUNINP16
                    ' 3, the loop stops at the match that makes the grid 3 rows, counting the
                    ' hidden marker. With 현재일 3 or 4 it never stops here.
                    If (vFujaeJeong AndAlso _
                                        (FpS.RowCount >= config.cfgFJUNINP16 Or config.cfgFJUNINP16 <= 1)) And _
                       (현재일 <= 1 Or 현재일 = 2 And ret_price <> 0) Then

                        단가조회완료 = True
                        Exit For
                    End If

                    '*************************************************************************
                End With
                '----------------------------------------------------------------------------
            Next
            ' With FJUNINP16A 3 and none of the customer's own vouchers listed, the price is
            ' cleared so the fallback below can apply.
            If row_selected_no = -1 Then
                If config.cfgFJUNINP16A = 3 Then
                    ret_price = 0
                End If
            End If
        End With
        '==============================================================================
        '단가재계산_해당자료에서 찾을경우방법
        '==============================================================================
        If 호출구분 = 8 And ret_price = 0 And _
           (CUST > 0 Or DAECHE > 0) And _
           (KIND <> 15 And KIND <> 16 And KIND <> 20) Then
            '==============================================================================
            Select Case 현재일
                ' The fallback runs only for 호출구분 8, a zero price, a set party and a KIND other
                ' than 15, 16 and 20. Mode 1 leaves the price at 0 and sreturn_price unchanged.
                Case 1
                ' Mode 2: kinds 2, 4 and 23 take IK2 directly. Other kinds read the party's GB3
                ' grade (DAECHE for 22, or 19 with FJUNINP10 2) to choose the item field.
                Case 2
                    sreturn_price = True
                    If KIND = 2 Or KIND = 4 Or KIND = 23 Then
                        ret_price = ItemReadFast(tmp_PubDbCom, "IK2", ITEMCODE, False, False)
                        GoTo Jump2
                    End If
                    If (KIND = 22 Or (KIND = 19 And config.cfgFJUNINP10 = 2)) And DAECHE > 0 Then
                        itmp = GuraeReadFast(tmp_PubDbCom, "GB3", DAECHE, False, False)
                    Else
                        itmp = GuraeReadFast(tmp_PubDbCom, "GB3", CUST, False, False)
                    End If

                    ' Grades 1 to 11 name an item field each, and grades 12 to 25 convert the
                    ' Ikmitem value through F출고JS변환값. Any other grade, including 0, reads Ik99.
                    Select Case itmp
                        Case 1
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK3", ITEMCODE, False, False)
                        Case 2
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK4", ITEMCODE, False, False)
                        Case 3
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK5", ITEMCODE, False, False)
                        Case 4
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK6", ITEMCODE, False, False)
                        Case 5
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK7", ITEMCODE, False, False)
                        Case 6
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK8", ITEMCODE, False, False)
                        Case 7
                            ret_price = ItemReadFast(tmp_PubDbCom, "ikpp1", ITEMCODE, False, False)
                        Case 8
                            ret_price = ItemReadFast(tmp_PubDbCom, "Ikpp2", ITEMCODE, False, False)
                        Case 9
                            ret_price = ItemReadFast(tmp_PubDbCom, "ikpp3", ITEMCODE, False, False)
                        Case 10
                            ret_price = ItemReadFast(tmp_PubDbCom, "ikm2", ITEMCODE, False, False)
                        Case 11
                            ret_price = ItemReadFast(tmp_PubDbCom, "IKMZIP", ITEMCODE, False, False)

                        Case 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25
                            vITEM = ItemReadFast(tmp_PubDbCom, "Ikmitem", ITEMCODE, False, False)
                            ret_price = F출고JS변환값(vITEM, itmp)

                        Case Else
                            ret_price = ItemReadFast(tmp_PubDbCom, "Ik99", ITEMCODE, False, False)
                    End Select

                ' A non-zero BgPrice takes precedence and jumps past the rest of the fallback. In
                ' the shown code, 미입력출고처리 is only read here and keeps its default 0, so Case Else
                ' leaves the price at 0.
                Case 3
                    ' 출고일 경우에는 거래처별 마지막 적용단가를 반영한다.
                    '----------------------------------------------------------------------
                    sreturn_price = True

                    If (KIND = 22 Or (KIND = 19 And config.cfgFJUNINP10 = 2)) And DAECHE > 0 Then
                        ssql = " SELECT top 1 BgPrice as rtPrice From BJMAEM2 WHERE RecTypeCode='BG20' and ItemCode='" & ITEMCODE & "' AND leabok='" & DAECHE & "'" & _
                               "  ORDER BY Rdate DESC"
                    Else
                        ssql = " SELECT top 1 BgPrice as rtPrice From BJMAEM2 WHERE RecTypeCode='BG20' and ItemCode='" & ITEMCODE & "' AND leabok='" & CUST & "'" & _
                               "  ORDER BY Rdate DESC"
                    End If
                    tmp_AdpS = New OleDb.OleDbDataAdapter(ssql, tmp_PubDbCom)
                    tmp_RecS = New DataTable
                    tmp_AdpS.Fill(tmp_RecS)

                    If tmp_RecS.Rows.Count > 0 AndAlso tmp_RecS.Rows(0).Item("rtPrice") <> 0 Then
                        ret_price = tmp_RecS.Rows(0).Item("rtPrice")
                        GoTo Jump2
                    End If
                    Select Case 미입력출고처리
                        Case 1
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK3", ITEMCODE, False, False)
                        Case 2
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK4", ITEMCODE, False, False)
                        Case 3
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK5", ITEMCODE, False, False)
                        Case 4
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK6", ITEMCODE, False, False)
                        Case 5
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK7", ITEMCODE, False, False)
                        Case 6
                            ret_price = ItemReadFast(tmp_PubDbCom, "IK8", ITEMCODE, False, False)
                        Case 8
                            ret_price = ItemReadFast(tmp_PubDbCom, "Ikpp1", ITEMCODE, False, False)
                        Case 9
                            ret_price = ItemReadFast(tmp_PubDbCom, "ikpp2", ITEMCODE, False, False)

                        Case Else
                            ret_price = 0
                    End Select
                ' Mode 4 prefers IK6A and lists it as its own row. When IK6A is zero, the grade
                ' lookup of mode 2 runs, and its row is labelled with the chosen source. Both ways
                ' unhide row 0.
                Case 4
                    sreturn_price = True
                    ret_price = ItemReadFast(tmp_PubDbCom, "IK6A", ITEMCODE, False, False)
                    If ret_price <> 0 Then
                        FpS.RowCount += 1
                        ssrow = FpS.RowCount - 1
                        FpS.Cells(ssrow, 컬럼정보.POS("전표종류", True, True)).Text = "미등록출고"
                        FpS.Cells(ssrow, 컬럼정보.POS("전표번호", True, True)).Text = "출고시 적용간접비용 " & TRA(ret_price, config.xxPICPR, "0.00", -1, -1)
                        FpS.Cells(ssrow, 컬럼정보.POS("출고단가", True, True)).Text = TRA(ret_price, config.xxPICPR, "0.00", -1, -1)
                        FpS.Rows(0).Visible = True
                    Else
                        If (KIND = 22 Or (KIND = 19 And config.cfgFJUNINP10 = 2)) And DAECHE > 0 Then

                            itmp = GuraeReadFast(tmp_PubDbCom, "GB3", DAECHE, False, False)
                        Else
                            itmp = GuraeReadFast(tmp_PubDbCom, "GB3", CUST, False, False)
                        End If
                        Select Case itmp
                            Case 1
                                ret_price = ItemReadFast(tmp_PubDbCom, "IK3", ITEMCODE, False, False) : out_str = "(거래처적정단가)"
                            Case 2
                                ret_price = ItemReadFast(tmp_PubDbCom, "IK4", ITEMCODE, False, False) : out_str = "(단가2)"
                            Case 3
                                ret_price = ItemReadFast(tmp_PubDbCom, "IK5", ITEMCODE, False, False) : out_str = "(단가3)"
                            Case 4
                                ret_price = ItemReadFast(tmp_PubDbCom, "IK6", ITEMCODE, False, False) : out_str = "(단가4)"
                            Case 5
                                ret_price = ItemReadFast(tmp_PubDbCom, "IK7", ITEMCODE, False, False) : out_str = "(단가5)"
                            Case 6
                                ret_price = ItemReadFast(tmp_PubDbCom, "IK8", ITEMCODE, False, False) : out_str = "(단가6)"
                            Case 7
                                ret_price = ItemReadFast(tmp_PubDbCom, "ikpp1", ITEMCODE, False, False) : out_str = "(결제금액1)"
                            Case 8
                                ret_price = ItemReadFast(tmp_PubDbCom, "Ikpp2", ITEMCODE, False, False) : out_str = "(결제금액2)"
                            Case 9
                                ret_price = ItemReadFast(tmp_PubDbCom, "ikpp3", ITEMCODE, False, False) : out_str = "(결제금액3)"
                            Case 10
                                ret_price = ItemReadFast(tmp_PubDbCom, "ikm2", ITEMCODE, False, False) : out_str = "(공급가)"
                            Case 11
                                ret_price = ItemReadFast(tmp_PubDbCom, "IKMZIP", ITEMCODE, False, False) : out_str = "(현지화Zip)"

                            Case 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25
                                vITEM = ItemReadFast(tmp_PubDbCom, "Ikmitem", ITEMCODE, False, False)

                                ret_price = F출고JS변환값(vITEM, itmp)
                                ' The label letter follows the grade: grade 12 gives Chr(74), "J",
                                ' and grade 25 gives Chr(87), "W".
                                out_str = "(단가" & Chr(73 + itmp - 12 + 1) & ")"
                            Case Else
                                ret_price = ItemReadFast(tmp_PubDbCom, "IK99", ITEMCODE, False, False)
                                out_str = "(적정단가)"
                        End Select
                        FpS.RowCount += 1
                        ssrow = FpS.RowCount - 1
                        FpS.Cells(ssrow, 컬럼정보.POS("전표종류", True, True)).Text = "미등록출고"
                        FpS.Cells(ssrow, 컬럼정보.POS("전표번호", True, True)).Text = out_str & TRA(ret_price, config.xxPICPR, "0.00", -1, -1)
                        FpS.Cells(ssrow, 컬럼정보.POS("출고단가", True, True)).Text = TRA(ret_price, config.xxPICPR, "0.00", -1, -1)
                        FpS.Rows(0).Visible = True
                    End If
            End Select
        End If
' Both jumps skip the rest of the fallback but still reach the grid reordering and the final price
' checks.
Jump2:
        ' 미등록출고에 의한 것이 아닌경우
        '--------------------------------------------------------------------------
        If row_selected_no > -1 AndAlso config.cfgFJUNINP16A = 3 Then
            ' The customer's own row is copied to a new top row, shown in blue. The shift first
            ' moves every row down one, so the selected row then sits at row_selected_no + 1.
            Dim rec_cnt As Integer
            rec_cnt = FpS.RowCount - 1
            FpS.RowCount += 1
            ' Copying runs from the bottom up so each row is read before it is overwritten.
            ' Example: rows 0 to 2 become rows 1 to 3 after RowCount grows to 4.
            For srow = rec_cnt To 0 Step -1
                For i = 0 To FpS.ColumnCount - 1
                    FpS.Cells(srow + 1, i).Value = FpS.Cells(srow, i).Value
                Next
            Next
            For i = 0 To FpS.ColumnCount - 1
                FpS.Cells(0, i).Value = FpS.Cells(row_selected_no + 1, i).Value
            Next
            FpS.Rows(0).Visible = True
            FpS.Rows(0).ForeColor = Color.Blue
        Else
            ' With no selected row, the top row is reset to black so a blue row from an earlier
            ' call does not carry over.
            If FpS.RowCount > 0 Then
                FpS.Rows(0).ForeColor = Color.Black
            End If
            '--------------------------------------------------------------------------
        End If
        ' In mode 4 for 호출구분 8, when row 1 (else row 0) and the last row both carry the "99
        ' 999999" marker, the last row is copied over that row and then hidden.
        If FpS.RowCount >= 2 AndAlso 호출구분 = 8 AndAlso 현재일 = 4 Then
            If FpS.Cells(1, 컬럼정보.POS("전표번호", True, True)).Text = "99 999999" AndAlso _
                    FpS.Cells(FpS.RowCount - 1, 컬럼정보.POS("전표번호", True, True)).Text = "99 999999" Then
                For i = 0 To FpS.ColumnCount - 1
                    FpS.Cells(1, i).Value = FpS.Cells(FpS.RowCount - 1, i).Value
                Next
                FpS.Rows(FpS.RowCount - 1).Visible = False
            ElseIf FpS.Cells(0, 컬럼정보.POS("전표번호", True, True)).Text = "99 999999" AndAlso _
                    FpS.Cells(FpS.RowCount - 1, 컬럼정보.POS("전표번호", True, True)).Text = "99 999999" Then
                For i = 0 To FpS.ColumnCount - 1
                    FpS.Cells(0, i).Value = FpS.Cells(FpS.RowCount - 1, i).Value
                Next
                FpS.Rows(FpS.RowCount - 1).Visible = False
            End If
        End If

        ' For kinds 15, 16 and 20, which the first fallback skips, any 현재일 other than 1 falls back
        ' to IK3.
        If 호출구분 = 8 And ret_price = 0 And _
           (KIND = 15 Or KIND = 16 Or KIND = 20) Then
            '==============================================================================
            Select Case 현재일
                Case 1
                Case Else
                    ret_price = ItemReadFast(tmp_PubDbCom, "IK3", ITEMCODE, False, False)
            End Select
        End If
        '==============================================================================
        If sreturn_price = False Then
            ' sreturn_price stays False when no comparable row was found and no fallback mode set
            ' it. With FNOUT 1 and 호출구분 8 or 23, the price is then zeroed, whatever the scan left
            ' in ret_price.
            If cfg숫자("ILUTIL", "FNOUT", "") = 1 AndAlso (호출구분 = 8 Or 호출구분 = 23) Then
                ret_price = 0
            End If
        End If

        '------------------------------------------------
        Return True
    End Function


End Class
