Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.IO
Partial Public Class TIOSHEET : Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Filled from the ILEST form's is납품예정일체크 after its dialog closes; only written here.
    ''' </summary>
    Private m납품예정일체크 As Boolean
    ''' <summary>
    ''' When True, kinds 1–4, 19, 22 and 23 always go through the ILEST form, titled " 거래명세서".
    ''' </summary>
    Private is거래명세서강제 As Boolean

    ''' <summary>
    ''' Handles the print button and runs the whole print flow in a fixed order. It checks for a
    ''' printer and the user's rights, confirms the closing date, and saves the slip. It then
    ''' reloads the slip and records the issue. Last, it either prints through the ILEST form (mini
    ''' printer or statement) or through the TG or external barcode path. Every early Exit Sub
    ''' before SaveData leaves the slip unsaved.
    ''' </summary>
    Private Sub bt거래표_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래표.Click
        '거래표 출력 - 거래처원장 
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            ' Without at least one installed printer nothing is saved or printed.
            MsgBox("프린터가 설치되어 있지 않습니다. " & vbCrLf & vbCrLf & "거래표를 출력하실 수 없습니다.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "프린터 설치여부 점검요청")
            Exit Sub
        End If
        ' Kinds 13, 14 and 21 are checked against the "sale" permission; every other kind is
        ' checked against "buy".
        If Me.InWorkKind = 13 Or Me.InWorkKind = 14 Or Me.InWorkKind = 21 Then
            If Not config.ChkPass("sale", 67, "") Then
                MsgBox("매출 조회/수정/삭제/재인쇄 권한이 없습니다. ")
                Exit Sub
            End If
        Else
            If Not config.ChkPass("buy", 65, "") Then
                MsgBox("매입 조회/수정/삭제/재인쇄 권한이 없습니다. ")
                Exit Sub
            End If
        End If
        '영수증('04)/ 거래명세표(02) 출력 세션 추가
        If Me.InWorkKind = 2 Or Me.InWorkKind = 4 Then
            ' For kinds 2 and 4, answering No moves to the next row and prints nothing.
            If (MsgBox("거래명세표 인쇄시 B/L번호를 포함하여 인쇄하시겠습니까?", MsgBoxStyle.YesNo, "초롱리더 앱 전용") = MsgBoxResult.No) Then Me.GoNextRow(True, True) : Exit Sub
        End If
        If Me.mUpdate Then
            ' Only an edited slip (mUpdate) is checked against the closing date; a False from F날짜규칙점검
            ' stops before saving.
            If (Not F날짜규칙점검((util.CTOD(Me.mDate)))) Then
                Call util.SIGN("처리기준 마감일자 보다 이전의 확인된 계정자료가 존재 합니다. 청구월 마감 또는 재무마감 해제후 처리하십시요.", 2, "처리기준 마감체크요청", True, False, True)
                Exit Sub
            End If
        End If
        '유류Util...
        If MainUt.F특수업종(55) And (Me.InWorkKind = 1 Or Me.InWorkKind = 3) Then Me.OilUtil.F코사마트수수료()
        ' Printing always works from the saved slip, so a failed save ends the click.
        If Not Me.SaveData(False, False) Then Me.GoNextRow(True, True) : Exit Sub
        ' Kinds 7 and 8 skip this form's printing entirely: JUNPO gets slip type 9 for kind 7 and
        ' 10 otherwise, then the method returns without logging.
        If util.ASCAN({7, 8}, Me.InWorkKind) > -1 Then
            Dim fu As New JUNPO
            fu.mSel = -1 : fu.n시작 = -1 : fu.n끝 = -1
            fu.mDate = Me.mDate : fu.mJunNo = Me.mJunNo : fu.is전체입력 = False : fu.f전체입력 = Me.f : fu.f전체입력2 = Me.f
            fu.FpS전표 = Me.fpS
            fu.MinimizeBox = False : fu.MaximizeBox = False
            fu.p_cb전표종류 = If(Me.InWorkKind = 7, 9, 10)
            fu.ShowDialog()
            Return
        End If
        Dim maxrow As Integer
        Dim OB As String = lb전잔액값.Text
        ' One connection serves the reload, EditMode, the issue record and F전표합계표시, and it is closed
        ' before any dialog opens.
        Dim cn As OleDbConnection = New OleDbConnection(config.ConnStr)
        cn.Open()

        ' Reloads the saved slip; maxrow comes back as the number of filled rows and drives the
        ' locking below.
        F전표읽기(cn, "", maxrow, -1)
        EditMode(cn, True, False)

        '출력 '거래표'
        Dim ISOK As Boolean = VatUtil.F거래표발행기록(cn, Me.mDate, Me.mCust, Me.mJunNo, Me.mSa, InWorkKind, True)
        ' After printing, rows 0 to maxrow-1 become read-only unless the user holds the grid-edit
        ' right.
        If maxrow > 0 Then
            If Not config.ChkPass("s.TIOSHEET.grid-수정", 26, "") Then
                Me.fpS.Cells(0, 0, maxrow - 1, Me.fpS.ColumnCount - 1).Locked = True
            End If
        End If
        Me.F전표합계표시(cn) : cn.Close() : config.Page = 0

        Dim BARCODEPRT_TF As Boolean = True
        Dim is미니프린터Ok As Boolean = False
        Dim nn As Integer

        '111018 추가
        nn = Convert.ToInt32(util.cfg숫자("전표입력-미니프린터사용유무", True, ""))
        '120116 추가
        If Me.is입금창_미니프린터인쇄요청 Then nn = 1
        ' AndAlso binds tighter than OrElse. Kinds 1, 3, 19 and 22 qualify with any mode above 0,
        ' while kinds 2 and 4 qualify only with mode 4. Example: kind 3 with nn=2 enters, but case
        ' 2 leaves is미니프린터Ok False.
        If (util.ASCAN({1, 3, 19, 22}, Me.InWorkKind) > -1 AndAlso nn > 0) OrElse (Me.InWorkKind = 2 Or Me.InWorkKind = 4) AndAlso nn = 4 Then
            Select Case nn
                Case 1
                    is미니프린터Ok = True
                Case 2
                    '외부제작 카드'는 미니프린터 출력 비활성화
                    If Me.InWorkKind = 1 Then is미니프린터Ok = True
                ' Mode 3 asks only for kind 1. Cancel aborts the whole click, though the slip is
                ' already saved.
                Case 3
                    If Me.InWorkKind = 1 Then
                        Select Case MsgBox("계정으로 인쇄하시겠습니까?", MsgBoxStyle.YesNoCancel, "미니프린터 인쇄")
                            Case MsgBoxResult.Yes : is미니프린터Ok = True
                            Case MsgBoxResult.No
                            Case Else : Exit Sub
                        End Select
                    End If
                ' 스케일영수증 (04) 미니프린터 출력 추가
                Case 4
                    Select Case MsgBox("스케일영수증 (04)으로 인쇄하시겠습니까?", MsgBoxStyle.YesNoCancel, "미니프린터 인쇄")
                        Case MsgBoxResult.Yes
                            is미니프린터Ok = True
                        Case MsgBoxResult.No
                        Case Else : Exit Sub
                    End Select
            End Select

            '110625 추가
            If config.cfgFWORK = 1 Then '게시상시 계정만 인쇄 가능
                ' In this work mode the mini printer is always switched off, whatever the mode
                ' answer was.
                MsgBox("현재 게시모드에서는 계정만 인쇄할 수 있습니다.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "구글플레이 미리보기 앱 전용")
                is미니프린터Ok = False
            End If
        End If

        ' 거래명세서 (02) 미니프린트 출력에 따른 수정(기본 계정 바코드 출력)
        ' 금고/금전 출력
        If is미니프린터Ok Or Me.InWorkKind = 13 Or Me.InWorkKind = 14 Or Me.InWorkKind = 21 Or (config.cfgFWORK = 38 And Me.InWorkKind = 3 And config.cfgFG_CD_MENU = 1) Or (Me.is거래명세서강제 AndAlso util.ASCAN({1, 2, 3, 4, 19, 22, 23}, Me.InWorkKind) > -1) Then
            Dim TIT전표비고 As String = ""
            If Me.InWorkKind = 2 Then
                TIT전표비고 = util.SPACE(5) & "☞ B/L번호가 포함된 거래명세표"
            ElseIf Me.InWorkKind = 4 Then
                TIT전표비고 = util.SPACE(5) & "☞ 스케일영수증 (04) "
            End If
            Dim fu As New ILEST
            fu.mDate = Me.mDate
            fu.mJunNo = Me.mJunNo
            fu.InWorkKind = Me.InWorkKind
            ' Inverse of the payment-window request, so a request from there does not print the
            ' account copy.
            fu.is카드영수증_계정인쇄 = Not is입금창_미니프린터인쇄요청
            fu.is미니프린터 = is미니프린터Ok
            fu.al미니프린터_인쇄정보 = ILUTIL.F미니프린터_인쇄정보(ISOK, Me)
            '151001 추가 - 외부카드
            fu.mCust = Me.mCust : fu.mCustName = Me.mCustName : fu.mJi = Me.mJi : fu.mJiName = Me.mJiName
            If Me.is거래명세서강제 Then
                fu.InWork = " 거래명세서"

                ' For these kinds the partner printed as customer is mJi instead of mCust.
                If Me.InWorkKind = 19 Or Me.InWorkKind = 22 Or Me.InWorkKind = 23 Then
                    fu.mCust = Me.mJi : fu.mCustName = Me.mJiName
                End If
            Else
                fu.InWork = Me.InWork
            End If
            fu.mSa = Me.mSa : fu.RSUMEXEA = Me.RSUMEXEA : fu.RSUMEX = Me.RSUMEX : fu.RSUMVAT = Me.RSUMVAT
            fu.p기타1 = tb비고1.Text.TrimEnd : fu.p기타2 = tb비고2.Text.TrimEnd : fu.p송장 = tb송장.Text.TrimEnd
            fu.f전표 = Me.f : fu.Fps전표 = Me.fpS
            fu.MinimizeBox = False
            ' Runs after every input above is assigned; new inputs belong before this call.
            fu.F초기화()
            BARCODEPRT_TF = True
            '-----------------------------------------------------------------------------------------(금고 금전)
            If is미니프린터Ok Then
                ' The drawer opens before printing, either through POSutil or through
                ' clsMiniPrinter. The second route is used only when drPEXE.txt exists and the
                ' port settings allow it.
                If util.cfg숫자("전표출력-미니프린터 현금서랍", True, "") >= 1 Then
                    POSutil.POS_OpenDrawer(False)
                    '111025 추가
                Else
                    If File.Exists(Application.StartupPath + "\drPEXE.txt") Then
                        modCommon.SetInfo = New clsSetInfo
                        If modCommon.SetInfo.PrtPort <> "Win" And modCommon.SetInfo.UseDrawer And Not modCommon.SetInfo.PrtDirect Then
                            Dim mPrt As New clsMiniPrinter : mPrt.OpenPrt() : mPrt.OpenDrawer() : mPrt.PrtClose()
                        End If
                    End If
                End If

                ' The flag is stored as "1" before the print and set back to "0" after it, so if
                ' bt인쇄_Click throws, "1" stays stored.
                util.cfg("cfg_b계정인쇄_오류발생", "1")
                '150116 - 버그 때문에 아래 로그 기록
                fu.bt인쇄_Click(sender, e)
                util.cfg("cfg_b계정인쇄_오류발생", "0")
                ' BARCODEPRT_TF is always True here, so the mini-printer path always logs the
                ' issue.
                Me.F인쇄완료표시(BARCODEPRT_TF)

                '160928 버그 - 해결
                If util.cfg숫자("cfg_b계정인쇄_entercall", True, "") = 0 Then
                    Me.GoNextRow(True, True)
                Else
                    Me.F신규전표준비(False)
                End If
                ' Keeps the mini-printer path from also reaching the direct-print or dialog code
                ' below.
                Exit Sub
            End If
            If config.cfgFG_CD_MENU = 1 Then
                ' In this menu mode printing runs without the dialog, and BARCODEPRT_TF stays
                ' True.
                fu.bt인쇄_Click(sender, e)
            Else
                fu.ShowDialog()
                ' With the dialog, the issue is logged only if the user finished printing in
                ' ILEST.
                BARCODEPRT_TF = fu.is인쇄완료버튼
                m납품예정일체크 = fu.is납품예정일체크
            End If
            Me.F인쇄완료표시(BARCODEPRT_TF)
            '-----------------------------------------------------------------------------------------
        Else
            ' The question appears only when the VIP check and the external-output setting both
            ' pass. Answering No picks the external route, and any other path falls to TGPR인쇄.
            If MainUt.VIP유료(False) AndAlso util.cfg숫자("거래표-외부제작출력", True, "") >= 1 AndAlso MsgBox("TG 프린터로 인쇄하시겠습니까?", MsgBoxStyle.YesNo, "바코드 인쇄") = MsgBoxResult.No Then
                If util.cfg숫자("거래표-외부제작방식", True, "") = 3 Then
                    ' External method 3 hands off to aomy and returns before F인쇄완료표시, so no issue is
                    ' logged here.
                    Me.aomy(Me.mJunNo)
                    Exit Sub
                End If
                Me.F바코드라벨발행()
            Else
                BARCODEPRT_TF = Me.OilUtil.TGPR인쇄(False, False)
            End If
            Me.F인쇄완료표시(BARCODEPRT_TF)
            If util.cfg숫자("cfg_b계정인쇄_entercall", True, "") = 0 Then
                Me.GoNextRow(True, True)
            Else
                Me.F신규전표준비(False)
            End If
            config.x스프레드_키_무력화요청 = True
        End If
    End Sub

    '120628 추가
    Private Sub F인쇄완료표시(ByVal is인쇄완료 As Boolean)
        Dim cn As OleDbConnection = New OleDbConnection(VelnoLia.config.ConnStr)
        cn.Open()
        Dim CUST As Integer = Me.mCust
        ' Unlike the call in the click handler, this one passes False as its last argument.
        If is인쇄완료 Then Call VatUtil.F거래표발행기록(cn, Me.mDate, CUST, Me.mJunNo, Me.mSa, Me.InWorkKind, False)
        Me.F전표합계표시(cn)
        cn.Close()
        If is인쇄완료 Then
            Me.bt거래표.Text = util.STRT(bt거래표.Text, "(인쇄)", "")
            Me.bt거래표.ForeColor = Color.Red
        End If
    End Sub


    ''' <summary>
    ''' Builds one barcode label entry per eligible slip row and opens the BARCODE dialog. When any
    ''' row is selected, only selected rows count; otherwise every row with 품목 above 0 does.
    ''' </summary>
    Private Sub F바코드라벨발행()
        Dim b As New BARCODE
        Dim sItemcode As String : Dim s거리 As String
        Dim 적요 As String : Dim TG컬럼순서 As String : Dim ITCNT As Integer

        Dim alIT As New ArrayList
        For i As Integer = 0 To Me.fpS.RowCount - 1
            If Me.fpS.IsSelected(i, 0) Then ITCNT += 1
        Next
        Dim is선택 As Boolean = False
        If ITCNT > 0 Then is선택 = True

        ' First pass: when 거래표-품목TG is 0, the digits between "T" and "G" in a row's 적요 become an
        ' item number to exclude. If drAT gives 1 and 5 in "T123G", SUBS takes 3 characters from
        ' position 2, giving 123.
        For i As Integer = 0 To Me.fpS.RowCount - 1
            Dim 품목 As Integer = Me.fpS.Cells(i, Me.f.pos("품목", True, True)).Value
            If 품목 > 0 Then
                If Not is선택 OrElse Me.fpS.IsSelected(i, 0) Then
                    If util.cfg숫자("거래표-품목TG", True, "") = 0 Then
                        TG컬럼순서 = Me.fpS.Cells(i, Me.f.pos("적요", True, True)).Text
                        Dim 첫번째위치Find As Integer = drAT("T", TG컬럼순서, False)
                        Dim 두번째위치 As Integer = drAT("G", TG컬럼순서, False)
                        Dim 글씨 As String
                        If 첫번째위치Find > 0 AndAlso 두번째위치 > 0 Then '첨자가 반드시 0 보다 큰 숫자를 위함
                            글씨 = util.SUBS(TG컬럼순서, 첫번째위치Find + 1, 두번째위치 - 첫번째위치Find - 1)
                            If util.is진짜숫자로만(글씨) Then alIT.Add(drINT(글씨))
                        End If
                    End If
                End If
            End If
        Next

        Dim cn As OleDbConnection = New OleDbConnection(VelnoLia.config.ConnStr)
        cn.Open()

        ' Reads this slip's rows of the year's TIT전표 table, ordered by JUNNO then ID descending. It
        ' is the table GTIT전표비고 draws 비고1, 비고2 and 송장 from.
        Dim wSQL As String = "select * from TIT전표" & YEAR4(Me.mDate) & " where JUNNO = ? order by JUNNO desc, ID desc"
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(wSQL, cn)
        da.SelectCommand.Parameters.AddWithValue("?", Me.mJunNo)
        Dim tl As DataTable = New DataTable
        da.Fill(tl)
        Dim szno As String = ""
        Dim appr As String = ""
        Dim sijunno As String = ""

        b.al출력사항외부제작 = New ArrayList
        Dim sQty, sPrice As Decimal, ok As Boolean

        For i As Integer = 0 To Me.fpS.RowCount - 1
            Dim 품목 As Integer = Me.fpS.Cells(i, Me.f.pos("품목", True, True)).Value
            If 품목 > 0 Then
                If Not is선택 OrElse Me.fpS.IsSelected(i, 0) Then
                    szno = ILUTIL.GTIT전표비고(tl, YEAR4(Me.mDate), Me.mJunNo, Me.InWorkKind, Me.mCust, "비고1")
                    appr = ILUTIL.GTIT전표비고(tl, YEAR4(Me.mDate), Me.mJunNo, Me.InWorkKind, Me.mCust, "비고2")
                    ' Only the first 8 characters of the 송장 value are kept.
                    sijunno = SUBS(ILUTIL.GTIT전표비고(tl, YEAR4(Me.mDate), Me.mJunNo, Me.InWorkKind, Me.mCust, "송장"), 1, 8)
                    적요 = Me.fpS.Cells(i, Me.f.pos("적요", True, True)).Value : If 적요 Is Nothing Then Me.fpS.Cells(i, Me.f.pos("적요", True, True)).Value = "" : 적요 = ""
                    ' The label quantity depends on the setting: 3 parses the "수량" part of 적요, 6
                    ' fixes it at 1, and any other value takes the 차수 cell.
                    Select Case util.cfg숫자("거래표-적요", True, "")
                        Case 3
                            sQty = CDec(drVAL(ILUTIL.F전표적요_lanlezo(적요, "수량"), True))

                        Case 6
                            '차수 모두 1
                            sQty = 1

                        Case Else
                            sQty = Me.fpS.Cells(i, Me.f.pos("차수", True, True)).Value

                    End Select
                    ' The price is parsed from the cell's display text, not its value.
                    sPrice = drVAL(Me.fpS.Cells(i, Me.f.pos("단가", True, True)).Text, True)

                    ok = False
                    Dim ii1 As Integer = drAT("T", 적요, False), ii2 As Integer = drAT("G", 적요, False)
                    If ii1 > 0 AndAlso ii2 > 0 AndAlso util.cfg숫자("거래표-품목TG", True, "") = 0 Then
                        sItemcode = SUBS(적요, ii1 + 1, ii2 - ii1 - 1)
                        If util.is진짜숫자로만(sItemcode) Then ok = True
                    End If

                    ' A row is skipped when its item number is one collected in the first pass.
                    If alIT.IndexOf(drINT(품목)) = -1 Then
                        Dim i26 As Integer = 0
                        If ok Then
                            ' When 적요 carries a digits-only T…G code, the text after "G" becomes
                            ' the first field. Otherwise the item's 품명영문 does. The other 19 fields
                            ' keep the same order in both arrays.
                            s거리 = SUBS(적요, ii2 + 1, 10000000).Trim
                            b.al출력사항외부제작.Add(New Object() {s거리, ItemUT.ItemReadFast(cn, "품명", 품목, False, False), YEAR4(Me.mDate), Me.mCustName, 품목, sQty, Me.fpS.Cells(i, f.pos("suryang", True, True)).Value, Me.fpS.Cells(i, f.pos("luted", True, True)).Value, Me.fpS.Cells(i, f.pos("item규격", True, True)).Value, i26, szno, appr, sijunno, sPrice, Me.mJunNo,
                                               tb주문번호.Text, Me.fpS.Cells(i, Me.f.pos("차량번호", True, True)).Text, DBUtil.GuraeReadFast(cn, "사업자번호1", Me.mCust, False, False), DBUtil.GuraeReadFast(cn, "사업자번호2", Me.mCust, False, False), DBUtil.GuraeReadFast(cn, "사업자번호3", Me.mCust, False, False)})
                        Else
                            b.al출력사항외부제작.Add(New Object() {ItemUT.ItemReadFast(cn, "품명영문", 품목, False, False), ItemUT.ItemReadFast(cn, "품명", 품목, False, False), YEAR4(Me.mDate), Me.mCustName, 품목, sQty, Me.fpS.Cells(i, f.pos("suryang", True, True)).Value, Me.fpS.Cells(i, f.pos("luted", True, True)).Value, Me.fpS.Cells(i, f.pos("item규격", True, True)).Value, i26, szno, appr, sijunno, sPrice, Me.mJunNo,
                                               tb주문번호.Text, Me.fpS.Cells(i, Me.f.pos("차량번호", True, True)).Text, DBUtil.GuraeReadFast(cn, "사업자번호1", Me.mCust, False, False), DBUtil.GuraeReadFast(cn, "사업자번호2", Me.mCust, False, False), DBUtil.GuraeReadFast(cn, "사업자번호3", Me.mCust, False, False)})
                        End If
                    End If
                    ' With setting 6 only the first eligible row produces a label.
                    If util.cfg숫자("거래표-적요", True, "") = 6 Then Exit For
                End If
            End If
        Next
        cn.Close()
        ' The dialog opens after the connection is closed, so all database values are already in
        ' the array.
        b.ShowDialog()

    End Sub

End Class 'TIOSHEET
