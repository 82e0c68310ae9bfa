''' <summary>
''' Loads the stored print options into the dialog's controls, lets the user change them, and writes
''' them back to settings when the form closes, whichever button closed it. Load reads each cfg key,
''' picks the matching radio or check state, fills the date-format, sort and merge combos and the
''' supplier list, and only then sets mLoad완료. Until that flag is set, change handlers that fire
''' while controls are being filled neither write settings nor recolor. The combo boxes, the
''' dot-printer box and the supplier choice are saved the moment they change; the other options are
''' saved in FormClosing. Each output button stores a code in 주문팩스전송구분 or 주문메일전송구분 and closes the
''' dialog with OK.
''' </summary>
Public Class Tio거래표
    ''' <summary>
    ''' Read only in Load, so a caller must set it before the form is shown; when False, the fax and
    ''' mail buttons also need their own stored transfer flag to equal 1.
    ''' </summary>
    Public is팩스메일처리 As Boolean = True
    Public mCust, mSa, mJi As Integer
    Public mCustName, mSaName, mJiName As String
    ''' <summary>
    ''' Stays False until near the end of Load; handlers test it so that filling controls from
    ''' settings neither writes the same values back nor recolors half-filled controls.
    ''' </summary>
    Private mLoad완료 As Boolean = False
    ''' <summary>
    ''' Raw w13_opt4 value at load; a stored 2, for example, loads 단가금액인쇄 checked and is left as 2
    ''' at close while the box stays checked.
    ''' </summary>
    Dim mVip설정공란 As Integer '//설정된 공란
    ''' <summary>
    ''' Every option check box and radio button, held as Object, so Checked and ForeColor are
    ''' resolved late-bound in rd_CheckedChanged.
    ''' </summary>
    Dim m체크들 As Object()

    ''' <summary>
    ''' Runs on every close, Cancel included, so option changes are kept even when the user cancels;
    ''' check boxes are stored as "1" or "0".
    ''' </summary>
    Private Sub Tio거래표_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cfg(縮.w13_opt1, CStr(IntIF(ck미수금액표시.Checked, 1, 0)))
        cfg(縮.w13_opt2, CStr(IntIF(ck수량란단위인쇄.Checked, 1, 0)))
        cfg(縮.바코드란_설정, CStr(IntIF(ck수량란박스인쇄.Checked, 1, 0)))
        cfg(縮.w13_도트1회, CStr(IntIF(ck도트1회.Checked, 1, 0)))
        cfg(縮.w13_2회반복, CStr(IntIF(ck2회반복인쇄.Checked, 1, 0)))
        cfg(縮.거래표_품목란2줄, CStr(IntIF(ck품목란두줄인쇄.Checked, 1, 0)))

        ' Form kind code: 1 = 48라인, 2 = 간이영수증, 3 = 기타, 0 = 15라인. Codes 2 and 3 need VIP유료; without
        ' it those choices are saved as 0, and Load applies the same test when reading.
        If rd48라인.Checked Then
            cfg(縮.w13_opt3, CStr(1))
        ElseIf VIP유료(False) AndAlso rd간이영수증.Checked Then
            cfg(縮.w13_opt3, CStr(2))
        ElseIf VIP유료(False) AndAlso rd기타주문양식.Checked Then
            cfg(縮.w13_opt3, CStr(3))
        Else
            cfg(縮.w13_opt3, CStr(0))
        End If

        ' Saved as is; Load accepts values up to 2 and falls back to 0 for anything larger.
        cfg(縮.거래표_양식지, CStr(cb양식지.SelectedIndex))

        ' Unchecked always saves 1; checked saves 0 only to undo a stored 1, so other stored
        ' values are preserved.
        If ck단가금액인쇄.Checked Then
            If mVip설정공란 = 1 Then
                cfg(縮.w13_opt4, CStr(0)) '//단가금액인쇄
            End If
        Else
            cfg(縮.w13_opt4, CStr(1)) '//단가금액인쇄
        End If

        ' 0 = no 13-line ads, 1 = ads only when there is space (여백있을때만), 2 = always.
        If ck13라인광고인쇄.Checked And Not rd항상.Checked Then
            cfg(縮.w13_opt5, CStr(1))
        ElseIf ck13라인광고인쇄.Checked And rd항상.Checked Then
            cfg(縮.w13_opt5, CStr(2))
        Else
            cfg(縮.w13_opt5, CStr(0))
        End If

        Dim str As String = ""
        str += StrIF(ck15광고1.Checked, "1", "0")
        str += StrIF(ck15광고2.Checked, "1", "0")
        str += StrIF(ck15광고3.Checked, "1", "0")
        cfg(縮.w13_15광고인쇄, str)

        ' Title code: 1 청구, 2 영수, 3 blank, 0 자동.
        If rd청구.Checked Then
            cfg(縮.w13_opt6, CStr(1))
        ElseIf rd영수.Checked Then
            cfg(縮.w13_opt6, CStr(2))
        ElseIf rd영수공란.Checked Then
            cfg(縮.w13_opt6, CStr(3))
        Else
            cfg(縮.w13_opt6, CStr(0))
        End If

        ' Totals line code: 1 total balance, 2 blank, 0 출고액.
        If rd총잔액.Checked Then
            cfg(縮.w13_opt7, CStr(1))
        ElseIf rd합계금액공란.Checked Then
            cfg(縮.w13_opt7, CStr(2))
        Else
            cfg(縮.w13_opt7, CStr(0))
        End If

        ' Codes 1 to 8 follow this branch order and match the Select Case in Load; 0 means 회사등록광고.
        If rd거래명세표대표비고.Checked Then
            cfg(縮.w13_opt8, CStr(1))
        ElseIf rd광고인쇄안함.Checked Then
            cfg(縮.w13_opt8, CStr(2))
        ElseIf rd잔액정보인쇄.Checked Then
            cfg(縮.w13_opt8, CStr(3))
        ElseIf rd매출정보광고.Checked Then
            cfg(縮.w13_opt8, CStr(4))
        ElseIf rd사원비고인쇄.Checked Then
            cfg(縮.w13_opt8, CStr(5))
        ElseIf rd회사등록계좌.Checked Then
            cfg(縮.w13_opt8, CStr(6))
        ElseIf rd거래처비고2.Checked Then
            cfg(縮.w13_opt8, CStr(7))
        ElseIf rd매출과세면세광고.Checked Then
            cfg(縮.w13_opt8, CStr(8))
        Else
            cfg(縮.w13_opt8, CStr(0)) '//회사등록광고
        End If

        ' A stored 2 is kept only while it is already 2, 전표번호스프레드구성 is 3 and VIP유료 holds;
        ' otherwise checking saves 1. Load treats any value of 1 or more as checked.
        If ck적요세액란인쇄.Checked Then
            If (cfg숫자(縮.전표번호스프레드구성, , "") = 3) AndAlso (VIP유료(False)) AndAlso cfg숫자(縮.적요세액란인쇄, , "") = 2 Then
                cfg(縮.적요세액란인쇄, CStr(2))
            Else
                cfg(縮.적요세액란인쇄, CStr(1))
            End If
        Else
            cfg(縮.적요세액란인쇄, CStr(0))
        End If
        cfg(縮.w13_opt9, StrIF(ck일괄발행입금내역.Checked, "true", "false"))


        ' The cfgFCOMPB fields are updated along with the stored keys, so the in-memory copy
        ' matches what was written.
        If Not ini.is공통처리항목(業.거래명세서광고, False) Then   '//공통적으로 처리된 항목은 선택사항에서 저장시키지 않는다.
            cfgFCOMPB1 = tb광고1.Text
            cfgFCOMPB2 = tb광고2.Text
            cfgFCOMPB3 = tb광고3.Text

            cfg(縮.광고문자열1, cfgFCOMPB1)
            cfg(縮.광고문자열2, cfgFCOMPB2)
            cfg(縮.광고문자열3, cfgFCOMPB3)
        End If
        ' Raised on every close, whichever button ended the dialog.
        config.x스프레드_키_무력화요청 = True
    End Sub

    ''' <summary>
    ''' Order matters: settings are applied to controls first, mLoad완료 is set near the end, and a
    ''' final rd_CheckedChanged call colors every option once.
    ''' </summary>
    Private Sub Tio거래표_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Dim VIP30, vip인터넷팩스 As Boolean
        Dim str As String
        Dim idx As Integer

        ' A cfgFCOLOR of 0 keeps the system color; any other value applies the menu background
        ' color and passes it to F버튼색상처리 for the listed buttons.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt도움말, bt메일발송, bt미리보기, bt양식변경날짜란, bt양식변경품목란, bt여백환경, bt인쇄, bt인터넷팩스, bt취소)
        End If

        ' Must list every option the color loop should cover; a control left out keeps its default
        ' text color.
        m체크들 = {ck적요세액란인쇄, ck품목란두줄인쇄, ck2회반복인쇄, ck수량란박스인쇄, ck도트1회, _
                   ck미수금액표시, ck수량란단위인쇄, ck단가금액인쇄, ck15광고3, ck15광고2, ck15광고1, _
                   ck13라인광고인쇄, rd출고액, rd합계금액공란, rd총잔액, rd회사등록계좌, rd사원비고인쇄, rd매출정보광고, _
                   rd매출과세면세광고, rd잔액정보인쇄, rd회사등록광고, rd거래명세표대표비고, rd광고인쇄안함, rd기타주문양식, rd간이영수증, _
                   rd15라인, rd48라인, rd자동, rd영수공란, rd청구, rd영수, rd여백있을때만, rd항상, rd거래처비고2, ck일괄발행입금내역}

        ' Both layout buttons need the ChkPass permission and are off whenever MAINWORK is 出荷.
        bt양식변경날짜란.Enabled = ChkPass(업.출하거래명세표날짜란변경, 70, "") And config.MAINWORK <> 業.출하
        bt양식변경품목란.Enabled = ChkPass(업.출하거래명세표품목란변경, 70, "") And config.MAINWORK <> 業.출하

        bt출고대장.Visible = F특수업종(5)

        ' The fax button needs all of these: order fax flag 1, shipment fax flag not 1, VIP유료, and
        ' the fax command file present in the folder F이지팩스실행폴더 returns. Since 인쇄, 미리보기, 인터넷팩스,
        ' 출고대장 and 휴대폰문자송신 all overwrite 주문팩스전송구분, it holds 1 on the next open only if 미리보기 was
        ' the last of them chosen.
        str = F이지팩스실행폴더()
        vip인터넷팩스 = cfg숫자(縮.주문팩스전송구분, 0, "") = 1 AndAlso Not (cfg숫자(縮.출하팩스전송구분, 0, "") = 1) AndAlso VIP유료(False) AndAlso IO.File.Exists(str & EPFAXCMD)

        ' Fixed to True, so the SMS button is always enabled.
        VIP30 = True

        bt인터넷팩스.Enabled = vip인터넷팩스 AndAlso (is팩스메일처리 OrElse cfg숫자(縮.주문팩스전송구분, 0, "") = 1)
        bt휴대폰문자송신.Enabled = VIP30 '//VIP30
        bt메일발송.Enabled = VIP유료(False) AndAlso (is팩스메일처리 OrElse cfg숫자(縮.주문메일전송구분, 0, "") = 1)

        ' For w13_opt1, 0 unchecks the box and any other value checks it; the following boxes are
        ' checked only for a stored 1.
        ck미수금액표시.Checked = BooIF(cfg숫자(縮.w13_opt1, 0, "") = 0, False, True)
        ck수량란단위인쇄.Checked = BooIF(cfg숫자(縮.w13_opt2, 1, "") = 1, True, False)
        ck수량란박스인쇄.Checked = BooIF(cfg숫자(縮.바코드란_설정, "", "") = 1, True, False)
        ck도트1회.Checked = BooIF(cfg숫자(縮.w13_도트1회, , "") = 1, True, False)
        ck2회반복인쇄.Checked = BooIF(cfg숫자(縮.w13_2회반복, , "") = 1, True, False)
        ck품목란두줄인쇄.Checked = BooIF(cfg숫자(縮.거래표_품목란2줄, , "") = 1, True, False)
        ' Inverted: a stored 1 means unit price and amount are not printed.
        ck단가금액인쇄.Checked = BooIF(cfg숫자(縮.w13_opt4, 0, "") = 1, False, True)

        mVip설정공란 = cfg숫자(縮.w13_opt4, 0, "")

        If cfg숫자(縮.w13_opt3, 0, "") = 1 Then
            rd48라인.Checked = True
        ElseIf VIP유료(False) AndAlso cfg숫자(縮.w13_opt3, 0, "") = 2 Then
            rd간이영수증.Checked = True
        ElseIf VIP유료(False) AndAlso cfg숫자(縮.w13_opt3, 0, "") = 3 Then
            rd기타주문양식.Checked = True
        Else
            rd15라인.Checked = True
        End If
        cb양식지.SelectedIndex = IntIF((cfg숫자(縮.거래표_양식지, CStr(0), "") <= 2), cfg숫자(縮.거래표_양식지, CStr(0), ""), 0)
        cb양식지.Visible = config.cfgFWORK = 13

        ' Inverse of the w13_opt5 encoding written in FormClosing.
        Select Case cfg숫자(縮.w13_opt5, 0, "")
            Case 1
                ck13라인광고인쇄.Checked = True
                rd항상.Checked = False
                rd여백있을때만.Checked = True
            Case 2
                ck13라인광고인쇄.Checked = True
                rd항상.Checked = True
                rd여백있을때만.Checked = False
            Case Else
                ck13라인광고인쇄.Checked = False
                rd항상.Checked = False
                rd여백있을때만.Checked = True
        End Select

        ' Called directly because setting Checked to the value it already has raises no
        ' CheckedChanged; with a stored 0 the box stays unchecked and the ad controls would
        ' otherwise stay enabled.
        ck13라인광고인쇄_CheckedChanged(sender, e)
        ' Only a "1" digit checks a box; any other character leaves it unchecked as designed.
        str = cfgRead(縮.w13_15광고인쇄)
        If SUBS(str, 1, 1) = "1" Then ck15광고1.Checked = True
        If SUBS(str, 2, 1) = "1" Then ck15광고2.Checked = True
        If SUBS(str, 3, 1) = "1" Then ck15광고3.Checked = True

        Select Case cfg숫자(縮.w13_opt6, 0, "")
            Case 1
                rd청구.Checked = True
            Case 2
                rd영수.Checked = True
            Case 3
                rd영수공란.Checked = True
            Case Else
                rd자동.Checked = True
        End Select
        Select Case cfg숫자(縮.w13_opt7, 0, "")
            Case 1
                rd총잔액.Checked = True
            Case 2
                rd합계금액공란.Checked = True
            Case Else
                rd출고액.Checked = True
        End Select

        Select Case cfg숫자(縮.w13_opt8, 0, "")
            Case 1
                rd거래명세표대표비고.Checked = True
            Case 2
                rd광고인쇄안함.Checked = True
            Case 3
                rd잔액정보인쇄.Checked = True
            Case 4
                rd매출정보광고.Checked = True
            Case 5
                rd사원비고인쇄.Checked = True
            Case 6
                rd회사등록계좌.Checked = True
            Case 7
                rd거래처비고2.Checked = True
            Case 8
                rd매출과세면세광고.Checked = True
            Case Else
                rd회사등록광고.Checked = True
        End Select

        ck적요세액란인쇄.Checked = BooIF((cfg숫자(縮.적요세액란인쇄, , "") >= 1), True, False) '//1과2가있으므로 0이 아니면 적용
        ck일괄발행입금내역.Checked = BooIF((cfg숫자(縮.w13_opt9, , "") >= 1), True, False) '//1과2가있으므로 0이 아니면 적용 문자열이지만....  ㅋ~~

        ' The label follows config.SaName.
        rd사원비고인쇄.Text = config.SaName & "비고인쇄"
        tb광고1.Text = cfgFCOMPB1
        tb광고2.Text = cfgFCOMPB2
        tb광고3.Text = cfgFCOMPB3

        ' Runs after the ck13 handler above, so shared ad text stays locked even when 13-line ads
        ' are on.
        If ini.is공통처리항목(業.거래명세서광고, False) Then
            tb광고1.Enabled = False
            tb광고2.Enabled = False
            tb광고3.Enabled = False
        End If
        ' One text color for all three ad lines, taken from the 거래표KS색 setting with black as the
        ' fallback; bt공지123색상 writes the same key.
        tb광고1.ForeColor = F컬러변환(cfgRead("거래표KS색", "", ""), System.Drawing.Color.Black)
        tb광고2.ForeColor = tb광고1.ForeColor
        tb광고3.ForeColor = tb광고1.ForeColor

        ' In 出荷 mode, two-line items are forced off, which FormClosing then saves, and the
        ' representative-remark and 적요세액 options are locked.
        If config.MAINWORK = 業.출하 Then
            ck품목란두줄인쇄.Checked = False
            ck품목란두줄인쇄.Enabled = False
            rd거래명세표대표비고.Enabled = False
            ck적요세액란인쇄.Enabled = False
        End If

        ' Read before the supplier array is built, but checked against xl복수공급자.Count only after
        ' F복수공급자배열작성 has filled it.
        idx = CInt(cfg숫자(縮.DEFAULTS_복수공급자, CStr(0), ""))
        F복수공급자컨트롤제어(cb복수공급자선택)
        F복수공급자배열작성()

        ' The combo lists suppliers in array order as element 1 ":" element 0, so its index equals
        ' the stored idx. When idx is out of range the combo is disabled and the title keeps its
        ' designed text.
        If idx >= 0 AndAlso idx < xl복수공급자.Count Then
            Me.Text = "거래표인쇄 요청  [적용되는 공급자=" & xl복수공급자(idx)(1) & "-" & xl복수공급자(idx)(0)
            cb복수공급자선택.Items.Clear()
            For i = 0 To xl복수공급자.Count - 1
                cb복수공급자선택.Items.Add(xl복수공급자(i)(1) & ":" & xl복수공급자(i)(0))
            Next
            cb복수공급자선택.SelectedIndex = idx
        Else
            cb복수공급자선택.Enabled = False
        End If

        ' A fixed supplier setting locks the combo even when the stored index is valid.
        If config.x복수공급자고정 <> 0 Then
            cb복수공급자선택.Enabled = False
        End If

        ' A red label marks a non-default choice (index above 0); the date, sort and merge combos
        ' below use the same rule.
        If cb복수공급자선택.SelectedIndex > 0 Then
            lb복수공급자선택.ForeColor = System.Drawing.Color.Red
        End If

        cb거래표날짜형식.Items.Clear()
        cb거래표날짜형식.Items.Add("거래표번호옆 발생일 인쇄") '0
        cb거래표날짜형식.Items.Add("거래표번호옆에 발행일 인쇄") '1
        cb거래표날짜형식.Items.Add("거래품목의 날짜란 비우기") '2
        cb거래표날짜형식.Items.Add("거래품목의 날짜란 -> 거래표번호옆 발생일인쇄") '3
        ' Items are indices 0 to 3. The stored value must be in that range or -1; anything else
        ' makes SelectedIndex throw ArgumentOutOfRangeException.
        cb거래표날짜형식.SelectedIndex = CInt(cfg숫자(縮.거래표날짜형식, , ""))

        If cb거래표날짜형식.SelectedIndex > 0 Then
            lb거래표날짜형식.ForeColor = System.Drawing.Color.Red
        End If

        cb품목정렬기준.Items.Clear()
        cb품목정렬기준.Items.Add("업소등록순서") '0
        cb품목정렬기준.Items.Add("AtoZ 순서") '1
        cb품목정렬기준.Items.Add("Z->A 순서") '2
        cb품목정렬기준.Items.Add("최근거래일") '//3
        cb품목정렬기준.Items.Add("출고순서(통합전표)") '//4
        cb품목정렬기준.Items.Add("거래량순서(출고수량)") '//5
        cb품목정렬기준.Items.Add("품목메모") '//6

        ' Same range rule, with indices 0 to 6.
        cb품목정렬기준.SelectedIndex = CInt(cfg숫자(縮.거래표품목정렬옵션, , ""))

        If cb품목정렬기준.SelectedIndex > 0 Then
            lb품목정렬기준.ForeColor = System.Drawing.Color.Red
        End If

        cb품목합산인쇄.Items.Clear()
        cb품목합산인쇄.Items.Add("전체인쇄")
        cb품목합산인쇄.Items.Add("품목과 단위가 같아도 전부풀어서 인쇄")
        cb품목합산인쇄.Items.Add("단위가른경우만    (=기본설정)")
        cb품목합산인쇄.Items.Add("전부합산인쇄하기(찾기기능만)")
        cb품목합산인쇄.Items.Add("순서: 출고,주문,반품순으로")
        cb품목합산인쇄.Items.Add("순서: 주문,출고,반품순으로")

        ' Same range rule, with indices 0 to 5.
        cb품목합산인쇄.SelectedIndex = CInt(cfg숫자(縮.품목합산인쇄여부, , ""))

        If cb품목합산인쇄.SelectedIndex > 0 Then
            lb품목합산인쇄.ForeColor = System.Drawing.Color.Red
        End If

        ' From here on, change handlers write settings.
        mLoad완료 = True

        ' One pass to color every option now that loading is done.
        rd_CheckedChanged(sender, e)


    End Sub

    ''' <summary>
    ''' Both layout buttons open frm양식변경 modally and differ only in the code they pass; this dialog
    ''' stays open afterwards.
    ''' </summary>
    Private Sub bt양식변경날짜란_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경날짜란.Click
        Dim f출력양식변경 As frm양식변경
        f출력양식변경 = New frm양식변경(24)
        f출력양식변경.ShowDialog()
        f출력양식변경.Dispose()
    End Sub

    Private Sub bt양식변경품목란_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경품목란.Click
        Dim f출력양식변경 As frm양식변경
        f출력양식변경 = New frm양식변경(22)
        f출력양식변경.ShowDialog()
        f출력양식변경.Dispose()
    End Sub

    ''' <summary>
    ''' Output buttons store a code in 주문팩스전송구분 and set DialogResult to OK, which closes this modal
    ''' dialog and runs FormClosing: 0 인쇄, 1 미리보기, 2 인터넷팩스, 5 출고대장, 6 휴대폰문자송신.
    ''' </summary>
    Private Sub bt미리보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt미리보기.Click
        cfg(縮.주문팩스전송구분, CStr(1))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub bt인터넷팩스_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인터넷팩스.Click
        cfg(縮.주문팩스전송구분, CStr(2))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Leaves the output codes unchanged, but FormClosing still saves the options.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' If F이미지파일삭제 fails, the dialog stays open with no message; otherwise code 3 goes to 주문메일전송구분
    ''' rather than the fax key.
    ''' </summary>
    Private Sub bt메일발송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt메일발송.Click
        If Not frmEMAIL.F이미지파일삭제() Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        cfg(縮.주문메일전송구분, CStr(3))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        cfg(縮.주문팩스전송구분, CStr(0))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Key presses on the print button are marked handled here and in KeyUp.
    ''' </summary>
    Private Sub bt인쇄_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bt인쇄.KeyDown
        e.Handled = True
    End Sub

    Private Sub bt인쇄_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bt인쇄.KeyUp
        e.Handled = True
    End Sub

    Private Sub bt출고대장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출고대장.Click
        cfg(縮.주문팩스전송구분, CStr(5)) '//5=출고대장 버튼 클릭시
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub rd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck미수금액표시.CheckedChanged, _
                                                                                               ck수량란단위인쇄.CheckedChanged, _
                                                                                               ck단가금액인쇄.CheckedChanged, _
                                                                                               ck수량란박스인쇄.CheckedChanged, _
                                                                                               ck도트1회.CheckedChanged, _
                                                                                               ck2회반복인쇄.CheckedChanged, _
                                                                                               ck품목란두줄인쇄.CheckedChanged, _
                                                                                               ck적요세액란인쇄.CheckedChanged, _
                                                                                               ck15광고3.CheckedChanged, _
                                                                                               ck15광고2.CheckedChanged, _
                                                                                               ck15광고1.CheckedChanged, _
                                                                                               ck13라인광고인쇄.CheckedChanged, _
                                                                                               rd출고액.CheckedChanged, _
                                                                                               rd합계금액공란.CheckedChanged, _
                                                                                               rd총잔액.CheckedChanged, _
                                                                                               rd회사등록광고.CheckedChanged, _
                                                                                               rd거래명세표대표비고.CheckedChanged, _
                                                                                               rd광고인쇄안함.CheckedChanged, _
                                                                                               rd잔액정보인쇄.CheckedChanged, _
                                                                                               rd매출정보광고.CheckedChanged, _
                                                                                               rd사원비고인쇄.CheckedChanged, _
                                                                                               rd회사등록계좌.CheckedChanged, _
                                                                                               rd거래처비고2.CheckedChanged, _
                                                                                               rd매출과세면세광고.CheckedChanged, _
                                                                                               rd기타주문양식.CheckedChanged, _
                                                                                               rd간이영수증.CheckedChanged, _
                                                                                               rd15라인.CheckedChanged, _
                                                                                               rd48라인.CheckedChanged, _
                                                                                               rd자동.CheckedChanged, _
                                                                                               rd영수공란.CheckedChanged, _
                                                                                               rd청구.CheckedChanged, _
                                                                                               rd영수.CheckedChanged, _
                                                                                               rd여백있을때만.CheckedChanged, _
                                                                                               rd항상.CheckedChanged, _
                                                                                               ck일괄발행입금내역.CheckedChanged

        ' Skipped while loading because Load makes one coloring pass at the end; afterwards blue
        ' marks checked and black unchecked.
        If Not mLoad완료 Then Exit Sub

        For i As Integer = 0 To m체크들.Length - 1
            If m체크들(i).Checked Then
                m체크들(i).ForeColor = System.Drawing.Color.Blue
            Else
                m체크들(i).ForeColor = System.Drawing.Color.Black
            End If
        Next i

    End Sub


    ''' <summary>
    ''' Reuses the form F폼존재 finds, if any, or else creates frmSPACE, then shows it modally in
    ''' normal state.
    ''' </summary>
    Private Sub bt여백환경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt여백환경.Click
        Dim f양식변경 As Form = F폼존재(업.주문통계, "")
        If f양식변경 Is Nothing Then
            f양식변경 = New frmSPACE()
        End If
        f양식변경.WindowState = System.Windows.Forms.FormWindowState.Normal
        f양식변경.MinimizeBox = False
        f양식변경.ShowDialog()
    End Sub

    ''' <summary>
    ''' The ad check boxes and texts are editable only while 13-line ad printing is on.
    ''' </summary>
    Private Sub ck13라인광고인쇄_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck13라인광고인쇄.CheckedChanged
        ck15광고1.Enabled = ck13라인광고인쇄.Checked
        ck15광고2.Enabled = ck13라인광고인쇄.Checked
        ck15광고3.Enabled = ck13라인광고인쇄.Checked
        tb광고1.Enabled = ck13라인광고인쇄.Checked
        tb광고2.Enabled = ck13라인광고인쇄.Checked
        tb광고3.Enabled = ck13라인광고인쇄.Checked
    End Sub


    ''' <summary>
    ''' The help buttons open QNAhelp on a page address built by url_Help.
    ''' </summary>
    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim hp As New QNAhelp : hp.url = UtilWebService.url_Help(1387) : hp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike most check boxes, this one is saved at once as well as at close.
    ''' </summary>
    Private Sub ck도트1회_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck도트1회.CheckedChanged
        If Not mLoad완료 Then Exit Sub
        cfg(縮.w13_도트1회, CStr(IntIF(ck도트1회.Checked, 1, 0)))
    End Sub

    ''' <summary>
    ''' Saves the index, then reads it back to rebuild the title; the title indexes the same array
    ''' order used for the list in Load.
    ''' </summary>
    Private Sub cb복수공급자선택_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb복수공급자선택.SelectedIndexChanged
        If Not mLoad완료 Then Exit Sub
        Dim i As Integer
        cfg(縮.DEFAULTS_복수공급자, CStr(cb복수공급자선택.SelectedIndex))
        i = CInt(cfg숫자(縮.DEFAULTS_복수공급자, CStr(0), ""))
        Me.Text = "거래표인쇄 요청  [적용되는 공급자=" & xl복수공급자(i)(1) & "-" & xl복수공급자(i)(0)
        If cb복수공급자선택.SelectedIndex > 0 Then
            lb복수공급자선택.ForeColor = System.Drawing.Color.Red
        Else
            lb복수공급자선택.ForeColor = System.Drawing.Color.Black
        End If


    End Sub

    Private Sub bt팩스도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt팩스도움말.Click
        Dim hp As New QNAhelp : hp.url = UtilWebService.url_Help(1373) : hp.ShowDialog()
    End Sub

    Private Sub bt이메일도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이메일도움말.Click
        Dim hp As New QNAhelp : hp.url = UtilWebService.url_Help(1459) : hp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also updates config.cfgDISP_DATE, so the in-memory value follows at once without rereading
    ''' settings.
    ''' </summary>
    Private Sub cb거래표날짜형식_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb거래표날짜형식.SelectedIndexChanged
        If Not mLoad완료 Then Exit Sub
        cfg(縮.거래표날짜형식, CStr(cb거래표날짜형식.SelectedIndex))
        config.cfgDISP_DATE = cb거래표날짜형식.SelectedIndex
        If cb거래표날짜형식.SelectedIndex > 0 Then
            lb거래표날짜형식.ForeColor = System.Drawing.Color.Red
        Else
            lb거래표날짜형식.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Saved immediately, so Cancel does not undo it.
    ''' </summary>
    Private Sub cb품목정렬기준_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb품목정렬기준.SelectedIndexChanged
        If Not mLoad완료 Then Exit Sub
        cfg(縮.거래표품목정렬옵션, CStr(cb품목정렬기준.SelectedIndex))
        If cb품목정렬기준.SelectedIndex > 0 Then
            lb품목정렬기준.ForeColor = System.Drawing.Color.Red
        Else
            lb품목정렬기준.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Saved immediately, like the other combos.
    ''' </summary>
    Private Sub cb품목합산인쇄_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb품목합산인쇄.SelectedIndexChanged
        If Not mLoad완료 Then Exit Sub
        cfg(縮.품목합산인쇄여부, CStr(cb품목합산인쇄.SelectedIndex))
        If cb품목합산인쇄.SelectedIndex > 0 Then
            lb품목합산인쇄.ForeColor = System.Drawing.Color.Red
        Else
            lb품목합산인쇄.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts from the font stored in 거래표KS폰트, and any result other than Cancel saves the
    ''' new font string.
    ''' </summary>
    Private Sub bt공지123폰트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt공지123폰트.Click
        FontDlg.Font = F폰트객체생성(0, cfgRead("거래표KS폰트", "", ""))
        If FontDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            cfg("거래표KS폰트", F폰트문자열생성(FontDlg.Font))
        End If

    End Sub

    Private Sub bt휴대폰문자송신도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt휴대폰문자송신도움말.Click
        Dim hp As New QNAhelp : hp.url = UtilWebService.url_Help(2866) : hp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves the color string and applies it to all three ad boxes, matching the single color Load
    ''' reads.
    ''' </summary>
    Private Sub bt공지123색상_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt공지123색상.Click
        Dim colordlg As New ColorDialog()

        colordlg.FullOpen = True
        colordlg.AnyColor = True
        If colordlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            cfg("거래표KS색", F컬러문자열생성(colordlg.Color))
            tb광고1.ForeColor = colordlg.Color
            tb광고2.ForeColor = tb광고1.ForeColor
            tb광고3.ForeColor = tb광고1.ForeColor
        End If
    End Sub

    ''' <summary>
    ''' Image files must be deletable and the SMS server login must succeed, in that order. A failed
    ''' delete shows an error and keeps the dialog open; a failed login closes it with Cancel.
    ''' </summary>
    Private Sub bt휴대폰문자송신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt휴대폰문자송신.Click

        If Not frmEMAIL.F이미지파일삭제() Then
            MsgBox("이미지파일을 삭제할수 없습니다. 다른프로그램에서 파일을 열어두었는지 확인하고 다시 시도하세요.", MsgBoxStyle.Critical, "파일삭제오류")
            Exit Sub
        End If

        Dim sms자동서버로긴 As New SMSlogin

        If Not sms자동서버로긴.SMS자동서버로그인(True) Then DialogResult = Windows.Forms.DialogResult.Cancel : Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before the dialog closes.
        SIGN(縮.SMS월말마감강제실행타입, 2, "", False, False, True)
        System.Windows.Forms.Application.DoEvents()


        ' Code 6 marks SMS sending for whatever reads this key after the dialog closes.
        cfg(縮.주문팩스전송구분, CStr(6))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
