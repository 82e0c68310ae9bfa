Module POSutil
    Public xPOS고객화면 As POS보조화면
    ''' <summary>
    ''' Opens the cash drawer through a new C카드단말기, passing on whether the terminal is connected. It
    ''' creates SetInfo first if it is Nothing, so the UseDrawer check cannot dereference Nothing.
    ''' It does nothing when the drawer is disabled.
    ''' </summary>
    Sub POS_OpenDrawer(is단말기Connected as boolean)

        if modCommon.SetInfo is nothing then
            modCommon.SetInfo = new clsSetInfo
        end if

        if not modCommon.SetInfo.UseDrawer then exit sub
        ' Skips the drawer while a card payment is in progress and config value "is한장결재_모니터감춤" is
        ' 1. In that case is카드결재처리중 stays True, because the flag is cleared only after a drawer
        ' open.
        if is카드결재처리중 AndAlso cfg숫자("is한장결재_모니터감춤") = 1 then exit sub
        dim device as New C카드단말기
        device.OpenDrawer(is단말기Connected)
        is카드결재처리중 = false

    End Sub

    ''' <summary>
    ''' Module-wide flag that POS_OpenDrawer reads and clears. The shown code never sets it to True.
    ''' </summary>
    Public is카드결재처리중 As Boolean = False 
    ''' <summary>
    ''' Applies the red-limit voucher restriction only in "한장결재" mode; every other mode returns True
    ''' without checking. The mode, code and kind passed to F적색한도전표제한 come from the first row's
    ''' kind. For example, kind 28 gives mode 22, code SetInfo.JijomCode and _Kind 28.
    ''' </summary>
    Public Function pos적색한도전표제한(_Dt As DataTable, p잔액값 As decimal) As Boolean
        '----------------------------------------------------------------------------------
        IF xPosMode <> "한장결재" Then Return True
        ' An empty table returns early. The Rows(0) reads below need
        ' at least one row.
        If _Dt.Rows.Count = 0 Then Return True

        Dim _CritMode As Integer, _CritCode As Integer, _Kind As Integer
        ' Kinds 3, 5 and 11 are judged by PANMAECustCode under mode 3. _Kind stays 0 in this
        ' branch and in the Else branch.
        If _Dt.Rows(0)("kind") = 3 Or _Dt.Rows(0)("kind") = 5 Or _Dt.Rows(0)("kind") = 11 Then
            _CritMode = 3
            _CritCode = _Dt.Rows(0)("PANMAECustCode")
        ElseIf _Dt.Rows(0)("kind") = 22 Or _Dt.Rows(0)("kind") = 28 Then
            _CritMode = 22
            _CritCode = SetInfo.JijomCode
            _Kind = _Dt.Rows(0)("Kind")
        Else
            ' Any other kind becomes the mode itself, paired with the row's Custcode.
            _CritMode = _Dt.Rows(0)("kind")
            _CritCode = _Dt.Rows(0)("Custcode")
        End If
        '----------------------------------------------------------------------------------
        Return F적색한도전표제한(_CritMode, _CritCode, _Kind, p잔액값)

    End Function


    ''' <summary>
    ''' Cycles the shared xPosMode through 한장결재 → 외상결재 → 현금결재 → 한장결재 and returns the new value. An
    ''' unknown or empty mode falls back to 한장결재. Reset forces 한장결재 without cycling.
    ''' </summary>
    Public Function POS모드변경(optional Reset As Boolean=False) As String
        If Reset Then
            xPosMode = "한장결재"
            Return xPosMode
        End If

        Select Case xPosMode
            Case "한장결재"
                xPosMode = "외상결재"
            Case "외상결재"
                xPosMode = "현금결재"
            Case Else
                xPosMode = "한장결재"
        End Select
        Return xPosMode
    End Function
    ''' <summary>
    ''' Opens a private connection only for this lookup and returns pPrice as PriceConv leaves it;
    ''' pPrice starts at 0.
    ''' </summary>
    Public Function POS단가처리(mDate As string, kind As integer, itemcode As integer, mCust As Integer, mSa As Integer) As decimal
        Dim xConn As New OleDb.OleDbConnection(ConnStr)
        xConn.Open()

        Dim pPrice As Decimal
        Call PriceConv(xConn, -1, mDate, kind, itemcode, mCust, 0, pPrice, 0, 0, mSa, "", True, SetInfo.ck최근거래내역창띄우기, True, Nothing)

        xConn.Close()

        Return pPrice

    End Function
    ''' <summary>
    ''' Builds frm단가처리법 without showing it and runs F로딩초기화 so the label is filled. It returns that
    ''' label's text.
    ''' </summary>
    Public Function POS단가처리법() As String
        Dim f As frm단가처리법 = New frm단가처리법
        f.F로딩초기화()
        Return f.lb현재상태.Text
    End Function
    ''' <summary>
    ''' value(0) holds the chosen code as text; any value not above 0 yields 0. CDbl needs value(0)
    ''' to be numeric. The whole result array also goes back to the caller through value.
    ''' </summary>
    Public Function POS거래처검색(p검색 As String, Optional ByRef value() As String = Nothing) As Integer
        Dim xRt As Integer
        value = G_EDIT(0, p검색, True, True, True, False)
        If CDbl(value(0)) > 0 Then
            xRt = CInt(value(0))
        Else
            xRt = 0
        End If
        Return xRt
    End Function
    ''' <summary>
    ''' Same pattern as the customer search. The item code is in value(0), and the caller can read
    ''' columns 3 and 4 through value.
    ''' </summary>
    Public Function POS품목검색(p검색 As String, Optional ByRef value() As String = Nothing) As Integer
        Dim xCustCode As String = "", xCustName As String, xRt As Integer
        value = ITEMEDIT(0, p검색, "", False, True, True, False, 0, "")
        If CDbl(value(0)) > 0 Then
            xRt = CInt(value(0))
            xCustName = value(3)
            xCustCode = value(4)
        Else
            xRt = 0
        End If
        Return xRt
    End Function
    ''' <summary>
    ''' Shows the customer's recent-transaction history modally, with the minimize box turned off.
    ''' </summary>
    Public Sub POS거래처최근거래(mCust As Integer)
        Dim xGur_his      As New GUR_HIS(mCust, 0)
        xGur_his.MinimizeBox = False
        xGur_his.ShowDialog()
    End Sub
    ''' <summary>
    ''' Item counterpart of POS거래처최근거래, also modal with minimizing off.
    ''' </summary>
    Public Sub POS품목최근거래(itemcode As integer)
        Dim xgurHis     As New ITEM_HIS(itemcode)
        xgurHis.MinimizeBox = False
        xgurHis.ShowDialog()
    End Sub
    ''' <summary>
    ''' Keeps one POS main form alive. It is created only when ChkPass passes and special business
    ''' type 46 or 55 applies. A live instance is restored and focused instead of being recreated,
    ''' and the modal counter rises only when a new form is created.
    ''' </summary>
    Sub F포스실행()
        '편의점 등 특수업종일 경우만 포스기 사용가능하도록...
        If config.ChkPass("쇼핑몰여부", 5, "") AndAlso (F특수업종(46) Or F특수업종(55)) Then
            If config.x포스dlg Is Nothing OrElse config.x포스dlg.IsDisposed Then
                config.x모달창카운트 += 1
                config.x포스dlg = New fmDalteVelMain
                config.x포스dlg.Show()
            Else
                config.x포스dlg.WindowState = FormWindowState.Normal
                config.x포스dlg.Focus()
            End If
        Else
            SIGN("이 기능은 편의점, 생활의 질 업종만 사용 가능합니다.", 2, "화면을 닫습니다.", True, False, True)
        End If

    End Sub
    ''' <summary>
    ''' Same single-instance pattern for the waybill form, gated on special business type 5.
    ''' </summary>
    Sub F운송장실행(optional is수동실행 As boolean = FALSE)

        '20130710-운송장 사용가능 업종 확대
        If F특수업종(5) Then
            If config.x운송장dlg Is Nothing OrElse config.x운송장dlg.IsDisposed Then
                config.x모달창카운트 += 1
                config.x운송장dlg = New fmILMain
                ' is수동실행 is set before Show so the form sees it when it loads. A reused instance
                ' keeps its earlier value.
                config.x운송장dlg.is수동실행 = is수동실행
                config.x운송장dlg.Show()
            Else
                config.x운송장dlg.WindowState = FormWindowState.Normal
                config.x운송장dlg.Focus()
            End If
        Else
            SIGN("이 기능은 생활의 질 업종만 사용 가능합니다.", 2, "화면을 닫습니다.", True, False, True)
        End If

    End Sub
    ''' <summary>
    ''' Cancels the approval of a past transaction. It reloads the selected voucher into a hidden
    ''' TIOSHEET, finds the visitor rows (codes 5, 6, 28) or card rows (11, 12), and reads the
    ''' approval number from that row's 적요. After InGumCard runs, the cancellation number is written
    ''' back to the drdate row. At least one grid row must be selected.
    ''' </summary>
    Public Function pos이전거래_신용승인취소(dgvList As ucDatagridviewL) As Boolean
        Dim s전표일자 As String = dgvList.SelectedRows(0).Cells("전표일자").Value
        Dim n전표번호 As Integer = dgvList.SelectedRows(0).Cells("전표번호").Value
        Dim s선택승인번호 As String = CStr(dgvList.SelectedRows(0).Cells("승인번호").Value)

        Dim xConn As New OleDb.OleDbConnection(ConnStr)
        xConn.Open()

        ' Order matters: is포스처리중 is set before Load, the date and number are set after Load, and
        ' PDAprint then fills fpS from the database.
        Dim dlg전표 As New TIOSHEET
        dlg전표.is포스처리중 = True
        dlg전표.TIOSHEET_Load(New Object, New System.EventArgs)
        dlg전표.mDate = s전표일자
        dlg전표.mJunNo = n전표번호
        dlg전표.UpDownNO.Value =  n전표번호
        dlg전표.PDAprint(xConn, -1, -1)
        xConn.Close()
        '----------------------------------------------------------------------------
        'process : 전표안에서 방문객(5, 6, 28), 신용카드(11, 12) 행을 찾아낸다.
        '----------------------------------------------------------------------------
        Dim bCancel As Boolean = False
        ' The -1 sentinels below mean "no such row found". The amounts start at 0.
        Dim s카드승인번호 As String = ""
        Dim n정답번호 As Integer
        Dim n방문객금액 As Decimal, n신용카드금액 As Decimal
        Dim n방문객금액row As Integer, n신용카드금액row As Integer
        Dim n방문객번호 As Integer, n신용카드번호 As Integer
        n방문객금액row = -1
        n신용카드금액row = -1
        n방문객번호 = -1
        n신용카드번호 = -1

        ' Amounts add up over every matching row, but the row index and number keep only the last
        ' match. For example, card rows of 10,000 and 5,000 give n신용카드금액 15,000 and point at the
        ' second row. The number is read from the xxx공급가_IN column.
        For i As Integer = 0 To dlg전표.fpS.RowCount - 1
            n정답번호 = dlg전표.fpS.Cells(i, dlg전표.f.pos(eja2.제품코드, True, True)).Value
            Select Case n정답번호
                Case 5, 6, 28
                    n방문객금액 += dlg전표.fpS.Cells(i, dlg전표.f.pos(eja2.합계금액, True, True)).Value
                    n방문객금액row = i
                    n방문객번호 = dlg전표.fpS.Cells(i, dlg전표.f.pos(eja2.xxx공급가_IN, True, True)).Value
                Case 11, 12
                    n신용카드금액 += dlg전표.fpS.Cells(i, dlg전표.f.pos(eja2.합계금액, True, True)).Value
                    n신용카드번호 = dlg전표.fpS.Cells(i, dlg전표.f.pos(eja2.xxx공급가_IN, True, True)).Value
                    n신용카드금액row = i
            End Select
        Next
        '--------------------------------------------------
        Dim n취소번호 As Integer = -1, n취소행 As Integer = -1
        '--------------------------------------------------
        If n방문객번호 > -1 AndAlso n신용카드번호 > -1 Then
            Select Case msgbox("카드결재 또는 신용카드승인에 대해 승인취소 하시겠습니까?", vbYesNoCancel, "자동선택을 원하지 않으면 취소를 클릭하세요.")
                Case vbYes
                    n취소번호 = n방문객번호
                    n취소행 = n방문객금액row
                    n신용카드금액 = 0
                Case vbNo
                    n취소번호 = n신용카드번호
                    n취소행 = n신용카드금액row
                    n방문객금액 = 0
                Case Else
                    Return False
            End Select
        Else
            If n방문객번호 > -1 Then
                n취소번호 = n방문객번호
                n취소행 = n방문객금액row
                n신용카드금액 = 0
            ElseIf n신용카드번호 > -1 Then
                n취소번호 = n신용카드번호
                n취소행 = n신용카드금액row
                n방문객금액 = 0
            Else
                msgbox("이전 거래내역에서 간이영수증 발행건 혹은 신용카드 발행건이 없거나 과거거래라서 조회가 불가능합니다.")
                Return False
            End If
        End If
        '----------------------------------------------------------------------------
        'process : 취소할 행의 적요에서 승인번호를 찾아낸다.
        '----------------------------------------------------------------------------
        If n취소번호 > -1 Then
            Dim s적요 As String = dlg전표.fpS.Cells(n취소행, dlg전표.f.pos(eja2.Jamok, True, True)).Value
            Dim n위치 As Integer = drAT("카드번호 " & REPL("*", 10), s적요, False)
            If n위치 > 0 Then
                bCancel = False
            Else
                n위치 = drAT("승인번호", s적요, False)
                If n위치 > 0 Then
                    bCancel = True
                    s카드승인번호 = SUBS(s적요, n위치 + 3, 17).Trim()
                Else
                    n위치 = drAT("승인번호", s적요, False)
                    bCancel = False
                    If n위치 > 0 Then s카드승인번호 = SUBS(s적요, n위치 + 3, 17).Trim()
                End If
            End If
        End If

        ' InGumCard gets the voucher context and the live grid. The six print entries follow this
        ' order: SaRead of the voucher's employee, blank, previous balance, visitor amount, card
        ' amount, balance. pos현금영수증_카드승인_단일결재 uses the same order.
        Dim f As New InGumCard
        f.isDR_POS = True
        f.mDate = s전표일자
        f.mJunNo = n전표번호
        f.mCust = dlg전표.mCust
        f.mJi = dlg전표.mJi
        f.InWorkKind = dlg전표.InWorkKind
        f.p승인번호 = s카드승인번호
        f.p카드금액 = n방문객금액 + n신용카드금액
        f.f전표 = dlg전표.f
        f.Fps전표 = dlg전표.fpS
        f.al미니프린터_인쇄정보 = New ArrayList
        f.al미니프린터_인쇄정보.Add(DBUtil.SaRead("", dlg전표.mSa, False))
        f.al미니프린터_인쇄정보.Add("")
        f.al미니프린터_인쇄정보.Add(TRG(drVAL(dlg전표.lb전잔액값.Text, True), xxPICGUM, ""))
        f.al미니프린터_인쇄정보.Add(TRG(n방문객금액, xxPICGUM, ""))
        f.al미니프린터_인쇄정보.Add(TRG(n신용카드금액, xxPICGUM, ""))
        f.al미니프린터_인쇄정보.Add(TRG(drVAL(dlg전표.lb잔액값.Text, True), xxPICGUM, ""))
        ' A visitor amount above 0 selects a cash receipt; otherwise the dialog handles a card
        ' receipt.
        If n방문객금액 > 0 Then '임시로 전표에 방문객금액이 있으면 현금영수증, 없으면 신용카드영수증
            f.is현금영수증 = True
        Else
            f.is현금영수증 = False
        End If
        ' Tells the dialog whether to run an approval cancellation (True) or a plain approval
        ' (False).
        f.go승인취소 = bCancel
        f.ShowDialog()
        '---------------------------------------------------------------------------------------------------
        Dim adat전표 As New OleDb.OleDbDataAdapter("select * from drdate" & drLEFT(f.mDate, 2) & " where junno=" & n취소번호, xConn)
        Dim ocb전표 As New OleDb.OleDbCommandBuilder(adat전표)
        Dim undat전표 As New DataTable
        adat전표.Fill(undat전표)
        If undat전표.Rows.Count > 0 Then
            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                ' After OK, only the first matching row is changed. The masked marker is stripped
                ' from etc, and any old approval text is removed from both card fields. The new
                ' number from tb승인번호 goes to Cardno for a cancellation and to junjunje_cardno
                ' otherwise.
                undat전표.Rows(0)("etc") = STRT(undat전표.Rows(0)("etc"), "카드번호 " & REPL("*", 10), "").TrimEnd()
                If s카드승인번호.Trim.Length > 0 Then
                    undat전표.Rows(0)("Junjunje_cardno") = STRT(undat전표.Rows(0)("Junjunje_cardno"), "카드 신용승인번호 : " & s카드승인번호, "")
                    undat전표.Rows(0)("Cardno") = STRT(undat전표.Rows(0)("Cardno"), "카드 승인번호 : " & s카드승인번호, "")
                End If
                If bCancel Then
                    undat전표.Rows(0)("Cardno") = undat전표.Rows(0)("Cardno").ToString.TrimEnd() & "/ " & "취소 승인번호 : " & f.tb승인번호.Text
                Else
                    undat전표.Rows(0)("junjunje_cardno") = undat전표.Rows(0)("junjunje_cardno").ToString.TrimEnd() & "/ " & "취소 승인번호 : " & f.tb승인번호.Text
                End If
                adat전표.Update(undat전표)
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Single-payment approval for a voucher that is still in memory. Product rows of clsPayment.Dt
    ''' are copied into a TIOSHEET grid set up only by fp정의, without loading from the database. The
    ''' Dt row that holds the masked card marker is recorded, and on OK that marker is replaced in
    ''' memory with the approval number. Persisting the change is left to the caller.
    ''' </summary>
    Public Function pos현금영수증_카드승인_단일결재(clsPayment객체 As clsPayment) As Boolean
        Dim n단축코드전표제품코드 As Integer
        '-----------------------------------------------------------------------------------------
        Dim s카드승인번호 As String = ""
        Dim n제품코드 As Integer
        Dim n전표합계 As Decimal
        Dim 현금, 신용 As Decimal
        Dim dlg전표 As New TIOSHEET
        dlg전표.fp정의()
        '-----------------------------------------------------------------------------------------
        Dim n전표번호 As Integer = -1

        ' Every Dt row is scanned. Product rows (제품코드 > 0) feed the grid and total. A non-product
        ' row whose etc text holds the marker becomes n전표번호, which is a Dt row index; the last
        ' such row wins.
        For i As Integer = 0 To clsPayment객체.Dt.Rows.Count - 1
            With clsPayment객체.Dt.Rows(i)
                If .Item("제품코드") > 0 Then
                    dlg전표.fpS.RowCount += 1
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.제품코드, True, True)).Value = .Item("제품코드")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.품명_9, True, True)).Value = .Item("품명_9")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.수량, True, True)).Value = .Item("수량")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.수량2, True, True)).Value = .Item("수량2")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.Bar떼기, True, True)).Value = .Item("Bar떼기")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.Jamok, True, True)).Value = .Item("Jamok")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.mTax, True, True)).Value = .Item("mTax")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.자동원가, True, True)).Value = .Item("자동원가")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.onlyOneYn, True, True)).Value = .Item("onlyOneYn")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.nvc원가_IN, True, True)).Value = .Item("nvc원가_IN")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.사입처, True, True)).Value = .Item("사입처")
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.xxx단가_IN, True, True)).Value = TRA(.Item("단가"), xxPICEA)
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.xxx공급가_IN, True, True)).Value = TRA(.Item("공급가"), xxPICPR)
                    dlg전표.fpS.Cells(dlg전표.fpS.RowCount - 1, dlg전표.f.pos(eja2.xxx부가세_IN, True, True)).Value = TRG(.item("부가세"), xxPICGUM)
                    ' These two keep the values of the last product row; they later choose
                    ' mCust/mJi and the first print entry.
                    n단축코드전표제품코드 = .Item("단축코드전표제품코드")
                    n제품코드 = .Item("제품코드")

                    ' The voucher total adds 잔액 plus 입금액 over product rows only.
                    n전표합계 += .Item("잔액") + .Item("입금액")
                ElseIf drAT("카드번호 " & REPL("*", 10), CStr(.Item("etc")), False) > 0 Then
                    n전표번호 = i
                End If

                ' Kind is checked on every row, product or not. Kinds 1, 2, 5, 6 and xKIND.지수 add
                ' 부가세 to 현금, and kinds 11 and 12 add 부가세 to 신용.
                Select Case .Item("kind")
                    Case 1, 2, 5, 6, xKIND.지수
                        현금 += .Item("부가세")
                    Case 11, 12
                        신용 += .Item("부가세")
                End Select
            End With
        Next
        Dim f As New InGumCard

        f.isDR_POS = True
        f.mDate = clsPayment객체.Dt.Rows(0).Item("전표일자")
        f.mJunNo = clsPayment객체.Dt.Rows(0).Item("전표번호")
        f.InWorkKind = n단축코드전표제품코드
        ' For code 22 the store code becomes the customer and 타입코드 becomes mJi; otherwise only
        ' mCust is set.
        If n단축코드전표제품코드 = 22 Then '단축코드전표제품코드 : drNet만의 전표 제품코드번호
            f.mCust = SetInfo.JijomCode
            f.mJi = clsPayment객체.Dt.Rows(0).Item("타입코드")
        Else
            f.mCust = clsPayment객체.Dt.Rows(0).Item("거래처코드")
        End If
        ' The amount to approve is keyed cash plus card money, with both converted by drVAL.
        f.p카드금액 = drVAL(clsPayment객체.MoneyKeyInCash, True) + drVAL(clsPayment객체.MoneyCard, True)
        f.f전표 = dlg전표.f
        f.Fps전표 = dlg전표.fpS
        ' The first print entry stays empty when no product row exists.
        If n제품코드 > 0 Then
            s카드승인번호 = DBUtil.SaRead("", n제품코드, False)
        End If

        f.al미니프린터_인쇄정보 = New ArrayList
        f.al미니프린터_인쇄정보.Add(s카드승인번호)
        f.al미니프린터_인쇄정보.Add("")
        Dim adP전표 As New clsDbDrJunJan
        Dim n전잔액, n잔액 As Decimal
        n전잔액 = adP전표.CalcJunJan(clsPayment객체.Dt.Rows(0).Item("거래처코드"), clsPayment객체.Dt.Rows(0).Item("타입코드"), clsPayment객체.Dt.Rows(0).Item("전표일자"), False)
        ' For example, 전잔액 50,000 plus voucher total 30,000, minus cash 10,000 and card 20,000,
        ' gives a balance of 50,000.
        n잔액 = n전잔액 + n전표합계 - clsPayment객체.MoneyKeyInCash - clsPayment객체.MoneyCard

        f.al미니프린터_인쇄정보.Add(TRG(n전잔액, xxPICGUM, ""))
        f.al미니프린터_인쇄정보.Add(TRG(현금, xxPICGUM, ""))
        f.al미니프린터_인쇄정보.Add(TRG(신용, xxPICGUM, ""))
        f.al미니프린터_인쇄정보.Add(TRG(n잔액, xxPICGUM, ""))
        ' The cash-receipt flag follows the payment's PrintMode.
        If clsPayment객체.PrintMode = clsPayment.ePrintMode.현금영수증 Then
            f.is현금영수증 = True
        Else
            f.is현금영수증 = False
        End If
        f.go승인취소 = False : f.is포인트누적표시 = False


        '-----------------------------------------------------------------------------------------
        If n전표번호 = -1 Then Return False
        ' The dialog is shown only when a marker row exists; otherwise the method returns False
        ' before this point.
        Dim fApply As DialogResult
        fApply = f.ShowDialog()
        If fApply = DialogResult.OK Then
            ' Only the marker text inside etc is swapped for "카드승인번호 : " plus the number. The rest
            ' of etc is kept.
            clsPayment객체.Dt.Rows(n전표번호).Item("etc") = STRT(clsPayment객체.Dt.Rows(n전표번호).Item("etc"), "카드번호 " & REPL("*", 10), "카드승인번호 : " & f.tb승인번호.Text)
            Return True
        Else
            Return False
        End If

    End Function

    '포스기용 미니프린터 드라이버 호출할 때, 이것만 있으면됨.
    'dt : POS 전표(1장)에 대한 datatable(읽기전용)
    Public Sub pos미니프린터드라이버인쇄(dt As DataTable, Optional n받은금액 As Decimal = 0, Optional n거스름돈 As Decimal = 0, Optional ePrintMode As clsPayment.ePrintMode = clsPayment.ePrintMode.영수증출력)

        ' Prints one saved POS voucher on the mini printer. It reloads the voucher, records
        ' type-55 commission lines, logs the transaction-statement issue and checks the driver
        ' permission. An ILEST configured from the loaded sheet then prints without being shown.
        If dt.Rows.Count = 0 Then
            msgbox("POS 전표가 작성되지 않았습니다." & Chr(13) & Chr(10) & _
                        "전표를 확인 후 다시 시도하십시요.", MsgBoxStyle.Critical, "전표 없음!")
            Exit Sub
        End If
        Dim dlg전표 As TIOSHEET, dlgLEST As ILEST, bi거래명세인쇄 As Boolean


        ' The date and voucher number come from the first row; the rest of dt is not read here.
        Dim mDate As String = dt.Rows(0).Item("전표일자"), mJunno As Integer = dt.Rows(0).Item("전표번호")

        '1. 저장된 전표를 open한 후
        Dim xConn As New OleDb.OleDbConnection(ConnStr)
        ' This one connection serves the reload, the commission writes and the issue log, so it
        ' must stay open until F거래표발행기록 returns.
        xConn.Open()

        dlg전표 = New TIOSHEET
        dlg전표.is포스처리중 = True
        dlg전표.TIOSHEET_Load(New Object, New System.EventArgs)
        dlg전표.mDate = mDate
        dlg전표.mJunNo = mJunno
        dlg전표.UpDownNO.Value =  mJunno
        dlg전표.PDAprint(xConn, -1, -1)
        ' The commission routine reloads dlg전표 at its end, so the added lines are present when
        ' printing.
        If F특수업종(55) Then F코사마트수수료기록(xConn, dlg전표, mDate, mJunno)

        ' The returned flag shapes the print entries built by F미니프린터_인쇄정보.
        bi거래명세인쇄 = VatUtil.F거래표발행기록(xConn, mDate, dlg전표.mCust,  mJunno,  dlg전표.mSa,  dlg전표.InWorkKind,  false)

        ' The permission check below runs after the database writes, so commission and issue
        ' records stay in place even when printing is blocked.
        xConn.Close()


        '2. 미니프린터인쇄파라메타에 맞게 프린팅'
        If Not ChkPass("미니프린터 드라이버사용", 65, "") Then
            msgbox("미니프린터 드라이버 사용금지 상태입니다.")
            Exit Sub
        End If
        dlgLEST = New ILEST
        With dlgLEST
            .mDate = mDate
            .mJunNo = mJunno
            .InWorkKind = dlg전표.InWorkKind
            .is미니프린터 = True
            .al미니프린터_인쇄정보 = F미니프린터_인쇄정보(bi거래명세인쇄, dlg전표)
            .InWork = dlg전표.InWork
            .mCust = dlg전표.mCust
            .mCustName = dlg전표.mCustName
            .mJi = dlg전표.mJi
            .mJiName = dlg전표.mJiName
            .mSa = dlg전표.mSa
            .RSUMEXEA = dlg전표.RSUMEXEA
            .RSUMEX = dlg전표.RSUMEX
            .RSUMVAT = dlg전표.RSUMVAT
            .p기타1 = dlg전표.tb비고1.Text
            .p기타2 = dlg전표.tb비고2.Text
            .f전표 = dlg전표.f
            .Fps전표 = dlg전표.fpS
            .n받은금액 = n받은금액
            .n거스름돈 = n거스름돈

            .MinimizeBox = False '20170120 결재라인 저장때문에 해당코드 추가
            ' F초기화 runs after every property is set, because it reads them. Calling the print
            ' handler directly prints without a user click.
            .F초기화()

            .bt인쇄_Click(New Object, New System.EventArgs)

        End With

    End Sub
    ''' <summary>
    ''' Prints the transaction statement through TGPR. It uses the same reload and commission step
    ''' as the mini-printer path, then copies the sheet's labels and totals into TGPR before F인쇄.
    ''' </summary>
    Public Sub POS거래명세표인쇄(mDate As String, mJunNo As Integer)
        Dim xconn = New OleDb.OleDbConnection(ConnStr)
        xconn.Open()


        Dim dlgTIO As New TIOSHEET
        dlgTIO.is포스처리중 = True
        dlgTIO.TIOSHEET_Load(New Object, New System.EventArgs)
        dlgTIO.mDate = mDate
        dlgTIO.mJunNo = mJunNo
        dlgTIO.UpDownNO.Value =  mJunNo
        dlgTIO.PDAprint(xconn, -1, -1)

        If F특수업종(55) Then F코사마트수수료기록(xconn, dlgTIO, mDate, mJunNo)


        xconn.Close()

        If Not ChkPass("미니프린터 드라이버사용", 65, "") Then
            msgbox("공급받는자용 인쇄 및 미니프린터 드라이버 사용금지 상태입니다.")
            Exit Sub
        End If
        Dim dlgIT As New TGPR
        dlgIT.mDate = dlgTIO.mDate
        dlgIT.mJunNo = dlgTIO.mJunNo
        dlgIT.InWorkKind = dlgTIO.InWorkKind
        dlgIT.InWork = dlgTIO.InWork
        dlgIT.mCust = dlgTIO.mCust
        dlgIT.mCustName = dlgTIO.mCustName
        dlgIT.mJi = dlgTIO.mJi
        dlgIT.mJiName = dlgTIO.mJiName
        dlgIT.mSa = dlgTIO.mSa
        dlgIT.mSaName = dlgTIO.mSaName
        dlgIT.f = dlgTIO.f
        dlgIT.FpS전표 = dlgTIO.fpS
        dlgIT.lb사원 = dlgTIO.lb사원.Text
        dlgIT.lb부가세값 = dlgTIO.lb부가세값.Text
        dlgIT.lb잔액값 = dlgTIO.lb잔액값.Text
        dlgIT.lb전잔액값 = dlgTIO.lb전잔액값.Text
        dlgIT.lb입금액값 = dlgTIO.lb입금액값.Text
        dlgIT.lb출고액값 = dlgTIO.lb출고액값.Text
        dlgIT.RSUMEXEA = dlgTIO.RSUMEXEA
        dlgIT.p대표비고1 = dlgTIO.tb비고1.Text
        dlgIT.p대표비고2 = dlgTIO.tb비고2.Text
        dlgIT.p거래처공급률 = dlgTIO.p거래처공급률
        dlgIT.p거래처판매율 = dlgTIO.p거래처판매율
        dlgIT.F인쇄()
    End Sub
    ''' <summary>
    ''' Writes commission and deposit lines for business type 55 in three passes over the loaded
    ''' grid. The first pass computes commission on sale rows, and the second reads the Eprice of
    ''' those items. The third writes up to two deposit lines. Each line is inserted into drdate
    ''' plus the year prefix, or updates an existing row when a marker row with a nonzero Custcode
    ''' exists. The sheet is reloaded before every exit.
    ''' </summary>
    Public Sub F코사마트수수료기록(conn As OleDb.OleDbConnection, dlgTIOSHEET As TIOSHEET, mDate As String, mJunNo As Integer)
        If Not F특수업종(55) Then Exit Sub 'daldero 업종만

        dim n코사마트수수료제품행수, n제품코드, n거래처코드, n전표행수_전입, n거스름돈 as integer
        dim n제품금액, n공급가, n매출완판_금액, n수수료금액_매출 as decimal
        Dim adaA As OleDb.OleDbDataAdapter, ocbA As OleDb.OleDbCommandBuilder, Dta As DataTable, drNew As DataRow
        with dlgTIOSHEET.fpS
            ' -1 means no required-item row was found. The Custcode of that row later selects the
            ' row to update.
            n코사마트수수료제품행수 = -1 
            For i As Integer = 0 To .RowCount - 1
                n제품코드 = .Cells(i, dlgTIOSHEET.f.pos(eja2.제품코드, True, True)).Value : n제품금액 = .Cells(i, dlgTIOSHEET.f.pos(eja2.합계금액, true,True)).Value

                ' Required item 0 marks an existing commission line; its Custcode is kept for the
                ' update branch.
                If n제품코드 = config.x코사마트필수품목코드(0) Then
                    n코사마트수수료제품행수 = i '0번째 필수품목(출장비)
                    n거래처코드 = .Cells(i, dlgTIOSHEET.f.pos(eja2.Custcode, True, True)).Value
                ElseIf n제품코드 > 0 And Array.IndexOf(config.x코사마트필수품목코드, n제품코드) = -1 And Array.IndexOf(config.x코사마트보증금품목코드, n제품코드) = -1 Then
                    'daldero 필수품목이 아니고 보증금 품목이 아닌, 매출품목에 대해서..(기본적으로 출장비는 매출수금에 포함)
                    n공급가 = .Cells(i, dlgTIOSHEET.f.pos(eja2.xxx공급가_IN, True, True)).Value
                    ' Sale rows are positive codes in neither the required nor the deposit lists.
                    ' A positive line amount uses the supply rate, and a return line uses the
                    ' selling rate on the absolute value.
                    n매출완판_금액 += n공급가
                    If n제품금액 > 0 Then
                        n수수료금액_매출 += n공급가 * dlgTIOSHEET.p거래처공급률
                    Else
                        n수수료금액_매출 += ABS(n공급가) * dlgTIOSHEET.p거래처판매율
                    End If
                End If
            Next
            ' The row count before any line is added; every inserted row stores it as 전표행수.
            n전표행수_전입 = .RowCount
        End With
        
        dim Dt As New DataTable
        ' For example, 공급가 20,000 at rate 0.05 gives 1,000, and a return of -5,000 at 0.03 adds
        ' 150. The total of 1,150 is stored with VAT ROUND(115.0, 0) = 115.
        If n코사마트수수료제품행수 = -1 Or n거래처코드 = 0 Then
            ' The whole monthly table is filled only to get its schema. Update then sends just the
            ' new row as an INSERT.
            adaA = New OleDb.OleDbDataAdapter("select * from drdate" & drLEFT(mDate, 2), conn)
            ocbA = New OleDb.OleDbCommandBuilder(adaA)
            Dta = New DataTable
            adaA.Fill(Dta)
            drNew = Dta.NewRow
            With drNew
                .Item("쥰번") = mJunNo
                .Item("전표행수") = n전표행수_전입
                .Item("전표일자") = mDate
                .Item("제품코드") = config.x코사마트필수품목코드(0)
                .Item("거래처") = dlgTIOSHEET.mCust
                .Item("타입") = dlgTIOSHEET.InWorkKind
                .Item("제품명") = "daldero 수수료"
                .Item("수량") = 1
                .Item("공급가총합") = n수수료금액_매출
                .Item("합계총합") = n수수료금액_매출
                .Item("부가세총합") = ROUND(n수수료금액_매출 * 0.1, 0)
                .Item("사원") = dlgTIOSHEET.mSa
                .Item("오프라인수수료") = 0
                .Item("온라인수수료") = 0
                .Item("UserID") = "POS"
                .Item("tongbo") = 0
            End With
            Dta.Rows.Add(drNew)
        Else
            ' The update branch reads the row whose junno equals the Custcode found on the marker
            ' row, and overwrites only the code, quantity and sums.
            adaA = New OleDb.OleDbDataAdapter("select * from drdate" & drLEFT(mDate, 2) & " where junno=" & n거래처코드, conn)
            ocbA = New OleDb.OleDbCommandBuilder(adaA)
            Dta = New DataTable
            adaA.Fill(Dta)
            With Dta.Rows(0)
                .Item("제품코드") = config.x코사마트필수품목코드(0)
                .Item("수량") = 1
                .Item("공급가총합") = n수수료금액_매출
                .Item("합계총합") = n수수료금액_매출
                .Item("부가세총합") = ROUND(n수수료금액_매출 * 0.1, 0)
            End With
        End If
        adaA.Update(Dta)

        '20131017 보증금무료충전등 처리기록...
        Dim s무료충전Query As String = ""
        ' Both trackers are reset so the deposit passes start clean.
        n코사마트수수료제품행수 = -1 : n거래처코드 = 0
        With dlgTIOSHEET.fpS
            For i As Integer = 0 To .RowCount - 1
                n제품코드 = .Cells(i, dlgTIOSHEET.f.pos(eja2.제품코드, True, True)).Value
                If n제품코드 > 0 And Array.IndexOf(config.x코사마트필수품목코드, n제품코드) = -1 And Array.IndexOf(config.x코사마트보증금품목코드, n제품코드) = -1 Then
                    s무료충전Query += CStr(n제품코드) & ","
                End If
            Next
        End With

        ' No sale items means no deposit lines; the sheet is still reloaded before leaving.
        If s무료충전Query = "" Then
            dlgTIOSHEET.PDAprint(conn, -1, -1)
            Exit Sub
        End If
        ' SUBS keeps all but the trailing comma, so "101,205," becomes "101,205" inside the IN
        ' list.
        s무료충전Query = "select dr_itemcode, Eprice from dritem where dr_itemcode in (" & SUBS(s무료충전Query, 1, s무료충전Query.Length -  1 ) & ")"

        Dim dt무료충전정보 As New DataTable
        Dim oda정보 = New OleDb.OleDbDataAdapter(s무료충전Query, conn)
        oda정보.Fill(dt무료충전정보)
        If dt무료충전정보.Rows.Count = 0 Then 
            dlgTIOSHEET.PDAprint(conn, -1, -1)
            Exit Sub
        End If
        
        Dim n금액, n무료충전금액_포인트적립, n무료충전_제품금액 As decimal
        ' DefaultView.Find needs this sort on dr_itemcode. n거스름돈 is reused as the found index,
        ' with -1 meaning not found.
        dt무료충전정보.DefaultView.Sort = "dr_itemcode"

        With dlgTIOSHEET.fpS
            For i As Integer = 0 To .RowCount - 1
                n금액 = .Cells(i, dlgTIOSHEET.f.pos(eja2.합계금액, True, True)).Value
                n제품코드 = .Cells(i, dlgTIOSHEET.f.pos(eja2.제품코드, True, True)).Value
                If n제품코드 > 0 Then
                    ' Both accumulators get the same amount × Eprice. For example, a 10,000 line
                    ' with Eprice 0.02 adds 200 to each.
                    n거스름돈 = dt무료충전정보.DefaultView.Find(n제품코드)
                    If n거스름돈 > -1 Then
                        n무료충전금액_포인트적립 += n금액 * dt무료충전정보.DefaultView(n거스름돈)("Eprice")
                        n무료충전_제품금액 += n금액 * dt무료충전정보.DefaultView(n거스름돈)("Eprice")
                    End If
                End If
            Next
        End With
        n코사마트수수료제품행수 = -1 : n거래처코드 = 0

        '무료충전 제품금입력
        If Not n무료충전금액_포인트적립 = 0 Then
            ' Deposit item 0 receives the point-accrual amount with VAT 0, using the same
            ' insert-or-update rule as the commission line.
            with dlgTIOSHEET.fpS
                n코사마트수수료제품행수 = -1

                For i As Integer = 0 To .RowCount - 1
                    n제품코드 = .Cells(i, dlgTIOSHEET.f.pos(eja2.제품코드, True, True)).Value
                    If n제품코드 = config.x코사마트보증금품목코드(0) Then
                        n코사마트수수료제품행수 = i
                        n거래처코드 = .Cells(i, dlgTIOSHEET.f.pos(eja2.Custcode, True, True)).Value
                    End If
                Next
            End With
            
            If n코사마트수수료제품행수 = -1 Or n거래처코드 = 0 Then
                adaA = New OleDb.OleDbDataAdapter("select * from drdate" & drLEFT(mDate, 2), conn)
                ocbA = New OleDb.OleDbCommandBuilder(adaA)
                Dta = New DataTable
                adaA.Fill(Dta)
                drNew = Dta.NewRow
                With drNew
                    .Item("쥰번") = mJunNo
                    .Item("전표행수") = n전표행수_전입
                    .Item("전표일자") = mDate
                    .Item("제품코드") = config.x코사마트보증금품목코드(0)
                    .Item("거래처") = dlgTIOSHEET.mCust
                    .Item("타입") = dlgTIOSHEET.InWorkKind
                    .Item("제품명") = "출장보증금__%적립"
                    .Item("수량") = 1
                    .Item("공급가총합") = n무료충전금액_포인트적립
                    .Item("합계총합") = n무료충전금액_포인트적립
                    .Item("부가세총합") = 0
                    .Item("사원") = dlgTIOSHEET.mSa
                    .Item("오프라인수수료") = 0
                    .Item("온라인수수료") = 0
                    .Item("UserID") = "POS"
                    .Item("tongbo") = 0
                End With
                Dta.Rows.Add(drNew)
            Else
                adaA = New OleDb.OleDbDataAdapter("select * from drdate" & drLEFT(mDate, 2) & " where junno=" & n거래처코드, conn)
                ocbA = New OleDb.OleDbCommandBuilder(adaA)
                Dta = New DataTable
                adaA.Fill(Dta)
                With Dta.Rows(0)
                    .Item("제품코드") = config.x코사마트보증금품목코드(0)
                    .Item("수량") = 1
                    .Item("공급가총합") = n무료충전금액_포인트적립
                    .Item("합계총합") = n무료충전금액_포인트적립
                    .Item("부가세총합") = 0
                End With
            End If 
            adaA.Update(Dta)
        End If

        n코사마트수수료제품행수 = -1 : n거래처코드 = 0
        '무료충전 제품금입력
        If n무료충전_제품금액 <> 0 Then
            ' Deposit item 1 receives the product amount the same way; the trackers were reset
            ' just before this block.
            with dlgTIOSHEET.fpS
                n코사마트수수료제품행수 = -1
                For i As Integer = 0 To .RowCount - 1
                    n제품코드 = .Cells(i, dlgTIOSHEET.f.pos(eja2.제품코드, True, True)).Value
                    If n제품코드 = config.x코사마트보증금품목코드(1) Then
                        n코사마트수수료제품행수 = i
                        n거래처코드 = .Cells(i, dlgTIOSHEET.f.pos(eja2.Custcode, True, True)).Value
                    End If
                Next
            End With
        
            If n코사마트수수료제품행수 = -1 Or n거래처코드 = 0 Then
                adaA = New OleDb.OleDbDataAdapter("select * from drdate" & drLEFT(mDate, 2), conn)
                ocbA = New OleDb.OleDbCommandBuilder(adaA)
                Dta = New DataTable
                adaA.Fill(Dta)
                drNew = Dta.NewRow
                With drNew
                    .Item("쥰번") = mJunNo
                    .Item("전표행수") = n전표행수_전입
                    .Item("전표일자") = mDate
                    .Item("제품코드") = config.x코사마트보증금품목코드(1)
                    .Item("거래처") = dlgTIOSHEET.mCust
                    .Item("타입") = dlgTIOSHEET.InWorkKind
                    .Item("제품명") = "출장보증금__%적립"
                    .Item("수량") = 1
                    .Item("공급가총합") = n무료충전_제품금액
                    .Item("합계총합") = n무료충전_제품금액
                    .Item("부가세총합") = 0
                    .Item("사원") = dlgTIOSHEET.mSa
                    .Item("오프라인수수료") = 0
                    .Item("온라인수수료") = 0
                    .Item("UserID") = "POS"
                    .Item("tongbo") = 0
                End With
                Dta.Rows.Add(drNew)
            Else
                adaA = New OleDb.OleDbDataAdapter("select * from drdate" & drLEFT(mDate, 2) & " where junno=" & n거래처코드, conn)
                ocbA = New OleDb.OleDbCommandBuilder(adaA)
                Dta = New DataTable
                adaA.Fill(Dta)
                With Dta.Rows(0)
                    .Item("제품코드") = config.x코사마트보증금품목코드(1)
                    .Item("수량") = 1
                    .Item("공급가총합") = n무료충전_제품금액
                    .Item("합계총합") = n무료충전_제품금액
                    .Item("부가세총합") = 0
                End With
            End If
            adaA.Update(Dta)
        End If
        ' The final reload lets callers print the newly written lines.
        dlgTIOSHEET.PDAprint(conn, -1, -1)
    End Sub 
    ''' <summary>
    ''' In-memory estimate of the same commission from a voucher table, without writing anything.
    ''' Rates are read from gurae for the first row's Custcode, and each sale line's 공급가 plus
    ''' ROUND(10%) VAT is multiplied by the sale or cancellation rate. Both Eprice sums are then
    ''' added, so each item counts twice.
    ''' </summary>
    Public Function F코사마트수수료(_Dt As DataTable) As Decimal
        If _Dt.Rows.Count = 0 Then Return 0
        
        Dim i, n제품코드 as integer
        Dim 제품금액, 제품공급가, 제품부가세, 제품합계, 수수료금액_매출, 수수료금액_보증금 As decimal
        dim n기본수수료율_판매, n기본수수료율_판매취소 as decimal

        'gurae테이블에서 판매수수료율, 판매취소수수료율 가져오기
        with _Dt.Rows(0)
            ' i first holds the customer code for the rate lookups and is then reused as the loop
            ' index.
            i = .Item("Custcode")
        end with
        ' NullToNum turns missing rates into 0, which gives zero commission on sales.
        n기본수수료율_판매 = NullToNum(DBUtil.GuraeRead("판매수수료율", i, False, False))
        n기본수수료율_판매취소 = NullToNum(DBUtil.GuraeRead("판매취소수수료율", i, False, False))

        For i = 0 To _Dt.Rows.Count - 1
            with _Dt.Rows(i)
                n제품코드 = .Item("제품코드")
                제품금액 = .Item("합계금액")
                If n제품코드 > 0 And Array.IndexOf(config.x코사마트필수품목코드, n제품코드) = -1 And Array.IndexOf(config.x코사마트보증금품목코드, n제품코드) = -1 Then
                    제품공급가 = .Item("공급가")
                    제품부가세 = ROUND(제품공급가 * 0.1, 0)
                    제품합계 = 제품공급가 + 제품부가세
                    수수료금액_매출 += 제품공급가 + 제품부가세
                    ' For example, 공급가 10,000 becomes 11,000 with VAT, and 11,000 × 0.05 = 550. A
                    ' negative line uses the cancellation rate on the absolute value.
                    If 제품금액 > 0 Then
                        수수료금액_보증금 += 제품합계 * n기본수수료율_판매
                    Else
                        수수료금액_보증금 += ABS(제품합계) * n기본수수료율_판매취소
                    End If
                End If
            End With
        Next

        ' An empty item list or an Eprice query with no rows returns only the commission part.
        Dim s무료충전Query As String = ""
        For i = 0 To _Dt.Rows.Count - 1
            n제품코드 = _Dt.Rows(i).Item("제품코드")
            If n제품코드 > 0 And Array.IndexOf(config.x코사마트필수품목코드, n제품코드) = -1 And Array.IndexOf(config.x코사마트보증금품목코드, n제품코드) = -1 Then
                s무료충전Query += CStr(n제품코드) & ","
            End If
        Next
        If s무료충전Query = "" Then Return 수수료금액_보증금
        s무료충전Query = "select dr_itemcode, Eprice from dritem where dr_itemcode in (" & SUBS(s무료충전Query, 1, s무료충전Query.Length -  1 ) & ")"

        ' The connection is never opened here; Fill opens and closes it itself.
        Dim xCon As New OleDb.OleDbConnection(ConnStr)
        Dim dt무료충전정보 As New DataTable
        Dim oda정보 = New OleDb.OleDbDataAdapter(s무료충전Query, xCon)
        oda정보.Fill(dt무료충전정보)
        If dt무료충전정보.Rows.Count = 0 Then Return 수수료금액_보증금
        
        Dim n금액, n무료충전금액_포인트적립, n무료충전_제품금액 As decimal
        dt무료충전정보.DefaultView.Sort = "dr_itemcode"
        Dim n거스름돈 As Integer

        For i = 0 To _Dt.Rows.Count - 1
            with _Dt.Rows(i)
                n금액 = .Item("합계금액")
                n제품코드 = .Item("제품코드")
                If n제품코드 > 0 Then
                    n거스름돈 = dt무료충전정보.DefaultView.Find(n제품코드)
                    If n거스름돈 > -1 Then
                        ' For example, a 11,000 line with Eprice 0.02 adds 220 to each sum.
                        n무료충전금액_포인트적립 += n금액 * dt무료충전정보.DefaultView(n거스름돈)("Eprice")
                        n무료충전_제품금액 += n금액 * dt무료충전정보.DefaultView(n거스름돈)("Eprice")
                    End If
                End If
            End With
        Next


        ' Continuing the examples, the total is 550 + 220 + 220 = 990.
        Return 수수료금액_보증금 + n무료충전금액_포인트적립 + n무료충전_제품금액
    End Function
End Module
