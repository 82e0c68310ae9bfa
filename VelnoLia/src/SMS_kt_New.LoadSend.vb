Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class SMS_kt_New
 Inherits System.Windows.Forms.Form

    Private Sub 폼종료시(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WindowState = FormWindowState.Normal

        If TabControl1.Enabled Then
            If TabControl1.SelectedIndex = 1 Then
                ' The save button's text color is compared with white by string form; only then,
                ' while the tabs are enabled and tab 1 shows, is the user asked whether to discard
                ' the message being written, and Yes runs the menu button's handler.
                If bt저장.ForeColor.ToString = Color.White.ToString Then
                    If MsgBox("작성중인 메시지를 파기하시겠습니까?", MsgBoxStyle.YesNo, "확인주세요") = MsgBoxResult.Yes Then
                        bt메뉴_Click(sender, e)
                    End If

                End If
            End If
        End If

        ' The selected row is written to config only when it differs from the row recorded in
        ' 이전선택행.
        If 이전선택행 <> Fp메시지S.ActiveRowIndex Then
            cfg(cfg_시작화면key문서1_선택행번호, Fp메시지S.ActiveRowIndex)
        End If
        ' The text boxes are copied into the active grid row before the grid is saved to XML, so
        ' the draft being edited is kept in SMS_메시지.data.
        Me.F메시지처리(Fp메시지S.ActiveRowIndex, True)
        SpreadSerializer.SaveXml(Fp메시지, XDIR + "SMS_메시지.data", True)
        cfg(cfg_시작화면key문서1_선택탭번호, Me.TabControl1.SelectedIndex)

        ' Builds a fixed-position string that F환경읽기 reads back: three one-character flags at
        ' positions 1–3, the reading-days index in two characters at 4–5, the registered-phone
        ' index in three characters at 6–8, and the alert flag at 9. Widths here and there must
        ' match. For example, checked, unchecked, checked, index 3, index 12, checked gives "101",
        ' then drSTR(3,2), drSTR(12,3), then "1".
        fw.일반환경Value = ""
        fw.일반환경Value += StrIF(Me.ck80자초과복수전송.Checked, "1", "0")
        fw.일반환경Value += StrIF(Me.ctm메시지숨기기.Checked, "1", "0")
        fw.일반환경Value += StrIF(Me.ctm자동갱신.Checked, "1", "0")
        fw.일반환경Value += drSTR(cb읽을날짜수.SelectedIndex, 2)
        fw.일반환경Value += drSTR(cb등록전화.SelectedIndex, 3)
        fw.일반환경Value += StrIF(ctm수신알림창.Checked, "1", "0")
        fw.저장()
        cfg(cfg_Fp메시지설정키ds전화번호1, Me.tb강제지역번호.Text)

        ' All settings are saved before this prompt, so they persist even when the close is
        ' cancelled; No cancels the close and skips Logout, Yes logs out of the control.
        If bLogin Then
            If MsgBox("프로그램을 종료하고 재로그인하면" & vbCrLf & _
                      "메시지를 보내거나 받을수 없게 됩니다." & vbCrLf & _
                      "프로그램을 종료하시겠습니까?", _
                 MsgBoxStyle.YesNo, "꼭~ 확인하세요") _
                <> MsgBoxResult.Yes Then

                e.Cancel = True
                Exit Sub

            End If
            AxKTPCBizX1.Logout()
        End If

        Noti_CID.Visible = False
        Noti_CID.Dispose()
    End Sub

    Private Sub 폼로드시(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '폼 초기화
        Dim iT As Integer

        ' With XDB set to "ST" the area-code label and box are hidden.
        If CONFIG.XDB = "ST" Then
            lb지역번호.Visible = False
            tb강제지역번호.Visible = False
        End If

        ' Each menu item and button is shown only when ChkPass allows it; adding customers also
        ' needs is데모용량범위내, and the ledger item needs both permissions.
        ctm추가.Visible = CONFIG.ChkPass("고객등록수정", 1, "") And is데모용량범위내()
        ctm수정.Visible = CONFIG.ChkPass("고객등록수정", 2, "")
        ctm조회.Visible = CONFIG.ChkPass("고객정보조회", 4, "")

        ctm거래처원장.Visible = CONFIG.ChkPass("고객등록수정", 1, "") And CONFIG.ChkPass("고객등록수정", 2, "")
        ctm매출입력.Visible = CONFIG.ChkPass("매출입력수정", 3, "")
        ctm주문입력.Visible = CONFIG.ChkPass("주문입력수정", 8, "")

        bt거래표입력.Visible = CONFIG.ChkPass("매출입력수정", 3, "")
        bt주문서입력.Visible = CONFIG.ChkPass("주문입력수정", 8, "")

        cb읽을날짜수.Items.Clear()
        ' Adds 33 items for 0 through 32. Index 0 is relabeled "오늘" and index 1 (built as "1일전")
        ' becomes yesterday, so from index 2 on the label reads the same number of days as the
        ' index, e.g. index 5 shows "5일전".
        For iT = 0 To 32
            cb읽을날짜수.Items.Add(iT & "일전")

        Next
        cb읽을날짜수.Items(0) = "오늘"
        cb읽을날짜수.Items(1) = "1일전(어제)"


        Fp메시지.VerticalScrollBarPolicy = ScrollBarPolicy.Always
        Fp메시지.HorizontalScrollBarPolicy = ScrollBarPolicy.Never
        Fp메시지.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        Fp메시지S.OperationMode = OperationMode.ReadOnly
        Fp메시지S.SelectionPolicy = SelectionPolicy.Single

        lstitem.DefaultStyle.CellType = TxtCell
        lstitem.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        lstitem.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        lstitem.DefaultStyle.Locked = True
        ' Every cell of lstitem is locked except column 6, which stays editable.
        lstitem.Columns(6).Locked = False
        lstitem.OperationMode = OperationMode.Normal

        FpItem.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

        ' 유틀리지 정의 FP내역에 대한 접근/정렬/디스플레이변환등 
        amgf = New fp유틸(Fp최근거래)
        With amgf
            ' Eleven field rows for Fp최근거래: phone and name, seven QTY rows (the last four take
            ' picture formats from CONFIG), then QSN and SUB; spEXTEND gives the TEL and QSN kinds
            ' their suffixes before fp정의 applies the layout.
            .spFIELD = {{"TEL", "", ""}, _
                        {"NAME", "", ""}, _
                        {"QTY", "", ""}, _
                        {"QTY", "", ""}, _
                        {"QTY", "", ""}, _
                        {"QTY", CONFIG.xxPICEA, ""}, _
                        {"QTY", CONFIG.xxPICPR, ""}, _
                        {"QTY", CONFIG.xxPICGUM, ""}, _
                        {"QTY", CONFIG.xxPICGUM, ""}, _
                        {"QSN", "", ""}, _
                        {"SUB", "", ""}}

            .spEXTEND = {{"TEL", "_전화"}, _
                        {"QSN", "_수신처"}}

            .fp정의(False, True)

        End With

        Fp최근거래S.DefaultStyle.CellType = TxtCell
        Fp최근거래S.Rows.Default.Resizable = False
        Fp최근거래S.OperationMode = OperationMode.SingleSelect
        Fp최근거래S.RowHeaderVisible = False

        ' Runs after fp정의 so that auto-sort is set on the columns the utility defined.
        For iT = 0 To Fp최근거래S.ColumnCount - 1
            Fp최근거래S.Columns(iT).AllowAutoSort = True
        Next

        '실행 속성초기화

        '화면속성준비           
        Fp최근거래S.RowHeaderVisible = False

        zz이버튼수정(False)
        CIDOnOff(False)
        ' The tabs start disabled; the close handler only asks about drafts while TabControl1 is
        ' enabled.
        TabControl1.Enabled = False
        tb휴대폰번호.Text = ""
        tb전달내용.Text = ""
        tb수신처메모.Text = ""
        tb비고사항메모.Text = ""
        ck80자초과복수전송.Text = 80 & "자초과시 자동 다음줄로 이어서자동전송"

        ' cfgFCOLOR 0 selects the black skin with system colors; any other value uses the yellow
        ' skin, the configured background and recolored buttons.
        If cfgFCOLOR = 0 Then
            Fp메시지S.ActiveSkin = BlackSkin
            Me.lstitem.ActiveSkin = BlackSkin
            Me.fpS.ActiveSkin = BlackSkin
            Me.Fp최근거래S.ActiveSkin = BlackSkin

            Me.BackColor = SystemColors.Control
            Me.gbCID.BackColor = SystemColors.Control
            Me.TabPage1.BackColor = SystemColors.Control
            Me.TabPage2.BackColor = SystemColors.Control
        Else
            Fp메시지S.ActiveSkin = YellowSkin
            Me.lstitem.ActiveSkin = YellowSkin
            Me.fpS.ActiveSkin = YellowSkin
            Me.Fp최근거래S.ActiveSkin = YellowSkin

            Me.BackColor = cfg가변창바탕색
            Me.gbCID.BackColor = cfg가변창바탕색
            Me.TabPage1.BackColor = cfg가변창바탕색
            Me.TabPage2.BackColor = cfg가변창바탕색

            F버튼색상처리(Me.BackColor _
                                            , Me.bt가변항목미리보기 _
                                            , Me.bt검색 _
                                            , Me.bt메뉴 _
                                            , Me.bt발신자정보초기화 _
                                            , Me.bt번호추가 _
                                            , Me.bt삭제 _
                                            , Me.bt상세설명 _
                                            , Me.bt안서비스도움말 _
                                            , Me.bt열기 _
                                            , Me.bt전화선택 _
                                            , Me.bt재로그인 _
                                            , Me.bt저장 _
                                            , Me.bt전화1 _
                                            , Me.bt전화2 _
                                            , Me.bt거래표입력 _
                                            , Me.bt주문서입력 _
                                            , Me.bt견적입력 _
                                            )
        End If

        ' Only a saved tab number of 1 is restored; any other value leaves the default tab.
        If cfg숫자(cfg_시작화면key문서1_선택탭번호, "", "") = 1 Then
            Me.TabControl1.SelectedIndex = 1
        End If

        fw = New util.C폼환경("SMS관리", Me, New SheetView() {Fp최근거래S, lstitem}, "SMS 관리 공통옵션")
        ' Must follow the creation of fw, because F환경읽기 reads fw.일반환경Value.
        F환경읽기()

        자료인식 = True
        Me.F탭표시()

        Me.txtUserMsg.Visible = True
        Me.cmd_ClearUserMsg.Visible = True

        ' Only these three login IDs keep the user-message box and its clear button visible; every
        ' other ID hides them, overriding the lines just above.
        If xID = "홍길동" Or xID = "김영희" Or xID = "001" Then
            Me.txtUserMsg.Visible = True
            Me.cmd_ClearUserMsg.Visible = True
        Else
            Me.txtUserMsg.Visible = False
            Me.cmd_ClearUserMsg.Visible = False

        End If

    End Sub

    Private Sub F환경읽기()

        Dim vsALL As String = fw.일반환경Value

        tb강제지역번호.Text = cfgRead("지역번호보정", "", "")
        ck80자초과복수전송.Checked = BooIF(SUBS(vsALL, 1, 1) = "1", True, False)
        ctm메시지숨기기.Checked = BooIF(SUBS(vsALL, 2, 1) = "1", True, False)
        ctm자동갱신.Checked = BooIF(SUBS(vsALL, 3, 1) = "1", True, False)
        cb읽을날짜수.SelectedIndex = CInt(drVAL(SUBS(vsALL, 4, 2), True))
        ' The saved registered-phone index goes into i등록전화선택, not directly into the combo box.
        i등록전화선택 = CInt(drVAL(SUBS(vsALL, 6, 3), True))
        ctm수신알림창.Checked = BooIF(SUBS(vsALL, 9, 1) = "1", True, False)

    End Sub

    Private Sub bt송신_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt송신.Click

        ' Fewer than seven characters is rejected, e.g. "010123".
        If tb휴대폰번호.Text.Length < 7 Then
            SIGN("수신처 전화번호를 확인하세요", 1, "입력확인요청", True, False, True)
            tb휴대폰번호.Focus()
            Exit Sub
        End If

        If tb발신전화콜백.Text.Length < 7 Then


            SIGN("발신자 전화번호를 확인하세요", 1, "입력확인요청", True, False, True)
            tb발신전화콜백.Focus()
            Exit Sub
        End If

        '코드입력 및 분기처리

        If tb전달내용.Text = "" Then

            SIGN("보낼 내용을 입력해 주세요", 1, "입력확인요청", True, False, True)
            tb전달내용.Focus()
            Exit Sub
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 컷팅
        Dim gBUFF As String

        ' The part count comes from the same splitter used for sending, with empty variable items,
        ' so the dialog title shows how many messages will go out.
        Dim getCount As Integer = F송신쪼개기배열(tb수신처메모.Text, tb비고사항메모.Text, "", "", "").Count
        If MsgBox(tb휴대폰번호.Text & "  에게" & vbCrLf + _
                  "지금 바로 전송합니까?", MsgBoxStyle.YesNo, _
                  "실제로 " & getCount & "통의 문자메시지가 나갑니다.") _
                  = MsgBoxResult.No Then
            Exit Sub
        End If


        gBUFF = tb전달내용.Text

        ' The check runs on the raw text after the user has confirmed; any remaining [수신처], [비고내용]
        ' or [단가표] code stops the send.
        If drAT("[수신처]", gBUFF, False) > 0 Or drAT("[비고내용]", gBUFF, False) > 0 Or drAT("[단가표]", gBUFF, False) > 0 Then
            MsgBox("전송할 문자메시지에 시스템코드가 있습니다 " + vbCrLf + "[수신처],[비고내용],[단가표]등은 자동대체 처리후" + vbCrLf + "마지막 문자전송시 처리하므로, 코드는 제거후 전송하세요", MsgBoxStyle.Critical, "확인주세요.")
            Exit Sub


        End If
        is송신중단 = False

        ' Sends to one recipient with the two memo boxes as placeholder values and empty variable
        ' items.
        F안서비스SMS송신(tb휴대폰번호.Text, _
                tb수신처메모.Text(), _
                tb비고사항메모.Text(), _
                "", "", "")

    End Sub

    ''' <summary>
    ''' True copies the text boxes into row nRow, False loads that row into them; columns 0, 2, 3
    ''' and 4 are used and column 1 is never touched.
    ''' </summary>
    Public Sub F메시지처리(ByVal nRow As Integer, ByVal is저장 As Boolean)
        If is저장 Then
            Fp메시지S.Cells(nRow, 0).Text = tb휴대폰번호.Text
            Fp메시지S.Cells(nRow, 2).Text = tb수신처메모.Text
            Fp메시지S.Cells(nRow, 3).Text = tb비고사항메모.Text
            Fp메시지S.Cells(nRow, 4).Text = tb전달내용.Text
        Else
            tb휴대폰번호.Text = Fp메시지S.Cells(nRow, 0).Text
            tb수신처메모.Text = Fp메시지S.Cells(nRow, 2).Text
            tb비고사항메모.Text = Fp메시지S.Cells(nRow, 3).Text
            tb전달내용.Text = Fp메시지S.Cells(nRow, 4).Text
        End If
    End Sub

    Public Function F안서비스SMS송신프로세스(ByVal c수신번호 As String, ByVal c전달내용 As String) As Integer
        Dim iResult As Integer
        Dim nLen As Integer
        Dim nGap As Integer
        Dim nLen2 As Integer

        ' Line feeds are left out of the measured length: with prtLEN 82 and 3 line feeds, nLen2
        ' is 79, nGap 3, and nLen ends at 79, so no reshaping. Only above 80 does the text pass
        ' through prtASPACE with width 80.
        nLen = prtLEN(c전달내용)
        nLen2 = prtLEN(STRT(c전달내용, vbLf, ""))
        nGap = nLen - nLen2
        nLen = nLen - nGap
        If nLen > 80 Then
            c전달내용 = prtASPACE(c전달내용, 80, " ")
        End If

        ' The recipient list is cleared first so each call sends to exactly the one number given.
        AxKTPCBizX1.RemoveAllRecvPhone()
        AxKTPCBizX1.SetRecvPhone(c수신번호)
        ' The registered phone chosen in cb등록전화 is used as the sending number.
        iResult = AxKTPCBizX1.SendSMS(cb등록전화.Text, "", c전달내용)

        ' Each listed code is shown in its own message box; any other code is returned without a
        ' message.
        Select Case iResult
            Case 200
                MessageBox.Show("SMS 전송 결과 코드: 200")
            Case 2000
                MessageBox.Show("SMS 전송 결과 코드: 2000")
            Case 4001
                MessageBox.Show("SMS 전송 결과 코드: 4001")
            Case 4003
                MessageBox.Show("SMS 전송 결과 코드: 4003")
            Case 4004
                MessageBox.Show("SMS 전송 결과 코드: 4004")
            Case 4005
                MessageBox.Show("SMS 전송 결과 코드: 4005")
            Case 4006
                MessageBox.Show("SMS 전송 결과 코드: 4006")
            Case 0
                MessageBox.Show("SMS 전송 결과 코드: 0")
        End Select

        Return iResult
    End Function

    Public Function F안서비스SMS송신(ByVal c수신번호 As String, ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As Integer
        Dim arr메시지 As ArrayList
        Dim i As Integer
        Dim iResult As Integer

        ' Each part is sent, logged through F에러리포트 as "number/text/code", and followed by a notice
        ' when more parts remain.
        arr메시지 = F송신쪼개기배열(c수신처메모, c비고사항메모, c가변항목1, c가변항목2, c가변항목3)
        For i = 0 To arr메시지.Count - 1
            Dim s메시지 As String = CStr(arr메시지(i))
            iResult = F안서비스SMS송신프로세스(c수신번호, s메시지)
            F에러리포트(c수신번호 & "/" & s메시지 & "/" & CStr(iResult), "SMS 송신 기록", False)
            ' A result of -1 stops the remaining parts; the last code is returned, and an empty
            ' list returns 0.
            If iResult = -1 Then
                Exit For
            End If
            ' With three parts the notice appears after parts 0 and 1 but not after the last.
            If i < arr메시지.Count - 1 And arr메시지.Count >= 2 Then
                SIGN("다음 메시지를 이어서 전송합니다", 2, "연속전송", True, False, True)
            End If
        Next

        Return iResult
    End Function

    Public Function F송신쪼개기배열(ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As ArrayList
        Dim arr메시지 As ArrayList
        Dim gBUFF As String
        Dim i As Integer

        ' Placeholders are filled in the current tb전달내용 text, not in a passed-in message; [단가표] is
        ' not replaced here.
        gBUFF = tb전달내용.Text
        gBUFF = STRT(gBUFF, "[수신처]", c수신처메모)
        gBUFF = STRT(gBUFF, "[비고내용]", c비고사항메모)
        gBUFF = STRT(gBUFF, "[가변항목1]", c가변항목1)
        gBUFF = STRT(gBUFF, "[가변항목2]", c가변항목2)
        gBUFF = STRT(gBUFF, "[가변항목3]", c가변항목3)
        arr메시지 = New ArrayList
        i = 0

        ' Cuts the filled text into 80-unit parts with prtSUBS starting at i*80+1: 170 units gives
        ' parts at 1, 81 and 161, and the fourth, empty part ends the loop. When the checkbox is
        ' off only the first part is kept, and the loop limit caps the list at 101 parts.
        Do
            Dim s조각 As String = prtSUBS(gBUFF, i * 80 + 1, 80)
            If s조각.Length <= 0 Then
                Exit Do
            End If
            arr메시지.Add(s조각)
            If Not ck80자초과복수전송.Checked Then
                Exit Do
            End If
            i = i + 1
        Loop While i <= 100

        Return arr메시지
    End Function
End Class
