Imports System.Data.OleDb
Imports dzNet.SPREAD_ROWTYPE1

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    '//전역변수 추가

    '//전역변수--------------------------------------------------------------------

    '전역변수 추가-----------------------------------------------------------------------
    '합계항목의 전역변수 설정(string 제외하고 숫자(수량,금액)로 설정!)




    '/////////////
    '전역변수 추가-----------------------------------------------------------------------
    '포장항목의 전역변수 설정(string 제외하고 숫자(수량,금액)로 설정!)
    '/////////////


    Private n이전날짜 As Integer

    ''' <summary>
    ''' Ignored until isFormLoad is set, so the check state and saved setting only change after the
    ''' form has finished loading; each click flips the check mark and writes the matching on or off
    ''' value through CFG.
    ''' </summary>
    Private Sub ctm단가입력_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm단가입력.Click
        If isFormLoad = False Then Exit Sub

        ctm단가입력.Checked = Not ctm단가입력.Checked
        If ctm단가입력.Checked = True Then
            Call CFG(cfg_goodcost_CUR, FSTR1)
            ctm단가입력.Text = FSTRING1
        Else
            Call CFG(cfg_goodcost_CUR, FSTR0)
            ctm단가입력.Text = FSTRING0
        End If
        ' Runs in both branches after the setting is written, re-locking the sheet at the position
        ' returned by f.pos and then moving on with GoNextRow.
        Call Lock쉬트(-1, -1, f.pos(SGE, True, True)) '//좌표추가-유틸에서 처리.
        Call GoNextRow(True, True)
    End Sub
    Private Sub ctm부가세입력_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm부가세입력.Click
        If isFormLoad = False Then Exit Sub

        ' Checked sets svFBANOL3 to 2 and unchecked to 1, and the same state is saved with svWrite
        ' under cfg_All_VAT.
        ctm부가세입력.Checked = Not ctm부가세입력.Checked
        If ctm부가세입력.Checked = True Then
            svFBANOL3 = 2
            Call svWrite(cfg_All_VAT, FSTR1, True, "")
        Else
            svFBANOL3 = 1
            Call svWrite(cfg_All_VAT, FSTR0, True, "")
        End If

        ' The toggle is logged against the voucher key built from mDate and mJunNo; the empty
        ' Catch means a failed connection or log write is ignored, so the sheet re-lock and row
        ' move below still run.
        Try
            Dim con As New OleDbConnection(ConnStr)
            con.Open()
            Call F작업로그기록(con, mDate & FSTR중간점 & mJunNo, FSTR부가세입력 & ctm부가세입력.Checked.ToString, False, "", 0, FSTR탭)
            con.Close()
        Catch ex As Exception
        End Try

        Call Lock쉬트(-1, -1, f.pos(FSTR15, True, True)) '//좌표추가-유틸에서 처리.
        Call GoNextRow(True, True)
    End Sub
    '전체찾기
    Private Sub ctm전체찾기_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm전체찾기.Click
        ' Each click inverts the check mark, and the value BooIF derives from it is stored as a
        ' string under cfg_all_search so the setting is kept between sessions.
        ctm전체찾기.Checked = Not ctm전체찾기.Checked
        cfg전체찾기 = BooIF(ctm전체찾기.Checked, False, True)
        Call CFG(cfg_all_search, CStr(cfg전체찾기))
        fp.Focus()
    End Sub
    '//최근거래일
    Private Sub ctm최근거래일_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm최근거래일.Click
        ctm최근거래일.Checked = Not ctm최근거래일.Checked
        ' IIf maps the check state to 1 or 0, so checking the item stores "1" under cfg_last_date
        ' and unchecking stores "0".
        cfg최근거래일 = IIf(ctm최근거래일.Checked = True, 1, 0)
        Call CFG(cfg_last_date, CStr(cfg최근거래일))
        fp.Focus()
    End Sub
    Private Sub ctm수량2입력_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm수량2입력.Click
    End Sub
    ''' <summary>
    ''' Up날짜 acts only as a one-day stepper for dt날짜: n이전날짜 holds the previous spinner value, so a
    ''' rise moves the date forward one day and a fall moves it back one day. For example, with n이전날짜
    ''' 0, going up to 1 adds a day and sets n이전날짜 to 1, and going back to 0 subtracts a day.
    ''' </summary>
    Private Sub Up날짜_ValueChanged(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles Up날짜.ValueChanged
        If Up날짜.Value > n이전날짜 Then
            dt날짜.Value = dt날짜.Value.AddDays(1)
        Else
            dt날짜.Value = dt날짜.Value.AddDays(-1)
        End If
        ' Saving the new value here is what lets the next change be compared as up or down.
        n이전날짜 = CInt(Up날짜.Value)
        dt날짜.Focus()
    End Sub
    ''' <summary>
    ''' tb비고1, tb비고2 and tb송장 share these handlers; getting focus in any of them first calls F셀내용복구.
    ''' </summary>
    Private Sub tb비고_GotFocus(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles tb비고1.GotFocus, tb비고2.GotFocus, tb송장.GotFocus
        Call F셀내용복구()
    End Sub
    ''' <summary>
    ''' Name of the remark box that has focus, set on Enter and cleared on Leave; the F9 handler
    ''' uses it to decide which box receives the text picked in the dialog.
    ''' </summary>
    Dim m비고포커스 As String
    Private Sub tb비고_Enter(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles tb비고1.Enter, tb비고2.Enter, tb송장.Enter
        m비고포커스 = PTR_EVENT_SENDER.Name.ToString
        Exit Sub
    End Sub
    ''' <summary>
    ''' Leaving tb비고1 always sends focus to tb비고2, and leaving tb비고2 calls GoEmptyRow(-1); leaving
    ''' tb송장 moves focus nowhere.
    ''' </summary>
    Private Sub tb비고_Leave(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles tb비고1.Leave, tb비고2.Leave, tb송장.Leave
        m비고포커스 = ""

        Select Case PTR_EVENT_SENDER.Name.ToString
            Case FSTRtb비고1
                tb비고2.Focus()
            Case FSTRtb비고2
                GoEmptyRow(-1)
        End Select
    End Sub
    Private Sub tb비고_TextChanged(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles tb비고1.TextChanged, tb비고2.TextChanged, tb송장.TextChanged
    End Sub
    ''' <summary>
    ''' mUpdate is set by a key press here only while is편집가능 is True.
    ''' </summary>
    Private Sub tb비고_KeyDown(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.Windows.Forms.KeyEventArgs) Handles tb비고1.KeyDown, tb비고2.KeyDown, tb송장.KeyDown
        If is편집가능 = True Then
            mUpdate = True
        End If
    End Sub
    ''' <summary>
    ''' F9 opens frmBIGO as a modal dialog; on OK the returned text, with trailing spaces removed,
    ''' goes into the box named in m비고포커스, and any name other than the two remark boxes falls through
    ''' to tb송장. Enter follows the same routing as the Leave handler.
    ''' </summary>
    Private Sub tb비고_KeyUp(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.Windows.Forms.KeyEventArgs) Handles tb비고1.KeyUp, tb비고2.KeyUp, tb송장.KeyUp
        If PTR_EVENT_ARGS.KeyCode = System.Windows.Forms.Keys.F9 Then
            Dim v0 As frmBIGO = New frmBIGO
            v0.MinimizeBox = False
            v0.ShowDialog()
            If v0.DialogResult = Windows.Forms.DialogResult.OK Then
                mUpdate = True
                If m비고포커스 = FSTRtb비고1 Then
                    tb비고1.Text = v0.cReturn.TrimEnd()
                ElseIf m비고포커스 = FSTRtb비고2 Then
                    tb비고2.Text = v0.cReturn.TrimEnd()
                Else
                    tb송장.Text = v0.cReturn.TrimEnd()
                End If
            End If
            ' The dialog is disposed whatever result it returned, because ShowDialog does not
            ' dispose a modal form on close.
            v0.Dispose()
        ElseIf PTR_EVENT_ARGS.KeyCode = System.Windows.Forms.Keys.Enter Then
            Select Case PTR_EVENT_SENDER.Name.ToString
                Case FSTRtb비고1
                    tb비고2.Focus()
                Case FSTRtb비고2
                    GoEmptyRow(-1)
            End Select
        Else

        End If
    End Sub
    ''' <summary>
    ''' Only work kinds 13 and 21, the same pair checked in dt납품예정일_ValueChanged, mark mUpdate when
    ''' the order number changes.
    ''' </summary>
    Private Sub tb주문번호_TextChanged(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles tb주문번호.TextChanged
        Dim 작업구분(1) As Integer
        작업구분(0) = 13
        작업구분(1) = 21
        If ASCAN(작업구분, InWorkKind) > -1 Then
            mUpdate = True
        End If
        '//최대 글자수를 넘으면 자른다.
        If tb주문번호.Text.Length > 30 Then
            ' Text over 30 characters raises a message and is passed through ASPACE with a width
            ' of 30; assigning Text here raises TextChanged again.
            MsgBox("Length String Error")
            tb주문번호.Text = ASPACE(tb주문번호.Text, 30)
        End If
    End Sub
    Private Sub dt납품예정일_KeyUp(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.Windows.Forms.KeyEventArgs) Handles dt납품예정일.KeyUp
        ' Enter or Tab in the delivery date moves focus to the first remark box.
        If PTR_EVENT_ARGS.KeyCode = System.Windows.Forms.Keys.Enter Or PTR_EVENT_ARGS.KeyCode = System.Windows.Forms.Keys.Tab Then
            '//비고1로 이동
            tb비고1.Focus()
        End If
    End Sub
    Private Sub dt납품예정일_ValueChanged(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles dt납품예정일.ValueChanged
        ' As with the order number, a date change marks mUpdate only for work kinds 13 and 21.
        If (InWorkKind <> 13) And (InWorkKind <> 21) Then
            Exit Sub
        End If
        mUpdate = True
    End Sub
    Private Sub bt주문찾기_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles bt주문찾기.Click
        OilUtil.bt주문찾기()
    End Sub
    ''' <summary>
    ''' Clears the customer, second customer, employee and branch codes and names, plus n헤더거래처 and
    ''' n헤더지점; mDate, mJunNo and the total fields are left alone, so initSum has to be called
    ''' separately to reset totals.
    ''' </summary>
    Public Sub init전표()
        mCust = 0
        mCustName = ""
        mCust2 = 0
        mSa = 0
        mSaName = ""
        mJi = 0
        mJiName = ""
        n헤더거래처 = 0
        n헤더지점 = 0
    End Sub
    ''' <summary>
    ''' Zeroes every total field; with is집계항목only True the two JUNJAN balances survive, so
    ''' initSum(True) resets RSUM through R박스재고독립 and keeps mCust_JUNJAN and mCust2_JUNJAN as they
    ''' were.
    ''' </summary>
    Public Sub initSum(Optional ByVal is집계항목only As Boolean = False)
        If is집계항목only = False Then
            mCust2_JUNJAN = 0
            mCust_JUNJAN = 0
        End If
        RSUM = 0
        RSUMIN = 0
        RSUMEX = 0
        RSUMEX과세 = 0
        RSUMEX면세 = 0
        RSUMIG = 0
        RSUMBI = 0
        RSUMBIVAT = 0
        ROIN = 0
        ROEX = 0
        RGIN = 0
        RGOUT = 0
        RDGIN = 0
        RDGOUT = 0
        RERR = 0
        RHIN = 0
        RHEX = 0
        RCUSTJAN = 0

        RSUMINEA = 0
        RSUMEXEA = 0

        RSUMJU = 0
        RSUMJUVAT = 0
        RSUMJUEA = 0
        RSUMJK = 0
        RSUMJKVAT = 0
        RSUMJKEA = 0
        RSUMSJ = 0
        RSUMSJVAT = 0
        RSUMSJEA = 0
        RSUMVAT = 0
        RSUMIBVAT = 0

        RDAE_CHA = 0     '//당일차감
        RDAE_DAE = 0     '//당일대환

        RBAN_IB = 0      '//반품입고
        RBAN_IBVAT = 0      '//반품입고
        RBAN_EX = 0      '//반품출고
        RBAN_EXVAT = 0
        RBONJO = 0      '//출고수량(본조+반품+차감+대환)*-1 
        RHAJO = 0       '//하조(그회차에서 대환한건시 그만큼 본조에서 하조)
        RHAJOVAT = 0       '//하조(그회차에서 대환한건시 그만큼 본조에서 하조)


        RJI_EX = 0      '//직수출
        RJI_IN = 0      '//직수입
        RJI_PAN = 0     '//직판매
        RJI_BAN = 0     '//직반품
        RJI_SUSU = 0    '//포인트금액(원금)_미입력했기에..적용되지 않음
        RJI_INGUM = 0   '//직입금
        RJI_GU = 0      '//직구입
        RJI_OUTGUM = 0  '//직출금
        '/////////////
        RSUM2 = 0
        RSUMIN2 = 0
        RSUMEX2 = 0
        RSUMIG2 = 0
        RSUMBI2 = 0
        ROIN2 = 0
        ROEX2 = 0
        RGIN2 = 0
        RGOUT2 = 0
        RERR2 = 0
        RSUMINEA2 = 0
        RSUMEXEA2 = 0
        R무게 = 0
        R박스재고독립 = 0
        '/////////////
    End Sub


    Private Sub ctm승인_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm용지승인.Click, _
                                                                       ctm임시사용승인.Click, _
                                                                       ctm기타승인.Click, _
                                                                       ctm패스워드해제.Click
        ' All four approval items share one handler and pass the control name on to
        ' OilUtil.ctmWORK.
        OilUtil.ctmWORK(PTR_EVENT_SENDER.Name)
    End Sub
    Private Sub bt셋트판매_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles bt셋트판매.Click
        OilUtil.F셋트판매(True, 0, "", 1)
    End Sub
    Private Sub ctm핸디터미널_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm핸디터미널수신.Click, _
                                                                         ctm핸디터미널변환.Click
        ' The branch is picked by the control's Name string, so renaming either menu item stops
        ' its action from running.
        Select Case PTR_EVENT_SENDER.Name

            Case "ctm핸디터미널수신"
                Call F핸디터미널수신()
            Case "ctm핸디터미널변환"
                OilUtil.ctm핸디터미널변환()
        End Select
    End Sub
    Private Sub bt할인_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles bt할인.Click
        ' The discount, VAT and current profit-and-loss entries all go through OilUtil.F입출금, told
        ' apart only by the string passed in.
        OilUtil.F입출금("bt할인")
    End Sub
    Private Sub bt부가세_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles bt부가세.Click
        OilUtil.F입출금("bt부가세")
    End Sub
    Private Sub ctm경상손익전표입력_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm경상손익전표입력.Click
        OilUtil.F입출금("ctm경상손익전표입력")
    End Sub
    Private Sub ctm공급자등록_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm공급자등록.Click
        Dim jjj As New frm복수공급자등록선택
        jjj.ShowDialog()
        jjj.Dispose()
    End Sub
    Private Sub ctm견적서로인쇄_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm견적서로인쇄.Click
        is거래명세서강제 = True
        Call bt거래표_Click(PTR_EVENT_SENDER, PTR_EVENT_ARGS)
        is거래명세서강제 = False
    End Sub
    Private Sub UpDownNO_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles UpDownNO.Click
        ' Selects the whole number so typing replaces it; for a value of 125 the selection covers
        ' 3 characters.
        UpDownNO.Select(0, UpDownNO.Value.ToString.Length)
    End Sub
    '단가재처리 전체
    Private Sub ctm단가재처리전체_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm단가재처리전체.Click
        '//맨마지막 하나를 뺀 값이 단가처리 결정값임.
        '//기존 config.a단가처리법 은 0 2(전표단가시) 1 2(거래처기초단가시)이므로
        '//하나를 뺀후 index 로 사용하도록 한다.
        Dim OC As New OleDbConnection(ConnStr)
        ' The connection is opened only to write the log entry, which is recorded against mDate
        ' and mJunNo before the unit prices are reprocessed.
        OC.Open()
        ' The setting under cfg_save_ZUN is turned into an index by taking one off, so a stored 1
        ' names a단가처리법(0) and a stored 2 names a단가처리법(1) in the log text.
        Call F작업로그기록(OC, FSTR단가재처리_전체 & ctm단가재처리전체.Text & FSTR단가처리법 & _
                       config.a단가처리법(CInt(CFG숫자(cfg_save_ZUN, FSTRNotSET, "") - 1)), FSTR단가재처리실행, False, mDate, mJunNo, FSTR탭)
        OC.Close()
        ' The second flag is True only for this whole-sheet item; the two selection items below
        ' pass False there.
        OilUtil.F단가재처리(False, True, True, True, False)
    End Sub
    '단가재처리 선택
    Private Sub ctm단가재처리선택_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm단가재처리선택.Click
        Dim OC As New OleDbConnection(ConnStr)
        OC.Open()
        ' Same log-then-reprocess order as the whole-sheet item, but the method index comes from
        ' cfg_check_ZUN, again minus one.
        Call F작업로그기록(OC, FSTR단가재처리_선택 & ctm단가재처리선택.Text & FSTR단가처리법 & _
                           config.a단가처리법(CInt(CFG숫자(cfg_check_ZUN, FSTRNotSET, "") - 1)), FSTR단가재처리실행, False, mDate, mJunNo, FSTR탭)
        OC.Close()
        OilUtil.F단가재처리(False, False, True, True, False)
    End Sub
    Private Sub ctm단가재처리선택임의단가_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm단가재처리선택임의단가.Click
        Dim OC As New OleDbConnection(ConnStr)
        OC.Open()
        ' Reads cfg_check_ZUN2, minus one, and calls F단가재처리 with the third flag False and the last
        ' flag True, the only call here that passes that pair.
        Call F작업로그기록(OC, FSTR단가재처리_선택임의단가 & ctm단가재처리선택임의단가.Text & FSTR단가처리법 & _
                           config.a단가처리법(CInt(CFG숫자(cfg_check_ZUN2, FSTRNotSET, "") - 1)), FSTR단가재처리실행, False, mDate, mJunNo, FSTR탭)
        OC.Close()
        OilUtil.F단가재처리(False, False, False, True, True)
    End Sub
    Private Sub tb상호_GotFocus(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles tb상호.GotFocus
        ' cfgFHAN_ON1 1 switches the input mode to Hangul and 2 to Alpha; any other value leaves
        ' the box's ImeMode unchanged. tb지판 and tb사원 follow the same rule.
        Select Case cfgFHAN_ON1
            Case 1
                tb상호.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                tb상호.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub
    Private Sub tb지판_GotFocus(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles tb지판.GotFocus
        Select Case cfgFHAN_ON1
            Case 1
                tb지판.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                tb지판.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub
    Private Sub tb사원_GotFocus(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles tb사원.GotFocus
        Select Case cfgFHAN_ON1
            Case 1
                tb사원.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                tb사원.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub
    Private Sub ctm전표입력환경_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm전표입력환경.Click
        ' Opens the voucher entry settings through F독립폼관리 with a new GitaSuper built with 7.
        F독립폼관리(New GitaSuper(7), "", False, False)
    End Sub
    '잘라내기 전체
    Private Sub ctm잘라내기_Click(ByVal PTR_EVENT_SENDER As Object, ByVal PTR_EVENT_ARGS As System.EventArgs) Handles ctm잘라내기전체.Click, _
                                                                                     ctm잘라내기선택.Click
        ' Both cut items run F복사후삭제 with False first; the second argument is True for the
        ' whole-sheet item and False for the selection item, and any other name does nothing.
        Select Case PTR_EVENT_SENDER.Name
            Case "ctm잘라내기전체"
                F복사후삭제(False, True)
            Case "ctm잘라내기선택"
                F복사후삭제(False, False)
            Case Else

        End Select
    End Sub


End Class
