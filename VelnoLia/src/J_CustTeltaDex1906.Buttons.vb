Option Explicit On
#Region "(((((((((  namespace  )))))))))"
Imports System.Data.OleDb
Imports DKEncrypt

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

#Region "((((((((((((((  Pririvate Value  ))))))))))))))"
    ''' <summary>
    ''' Account key of the bank currently picked in cb은행명, taken from the combo text by Get주거래은행 and
    ''' used as the account-number filter in its balance query.
    ''' </summary>
    Private 매입은행Autokey As String
    ''' <summary>
    ''' Opening balance and record count from the first balance row that matches the company and
    ''' account; they keep their previous values when the query returns no row.
    ''' </summary>
    Private 기초잔액 As Integer
    Private 기초잔액_건수 As Integer
    ''' <summary>
    ''' Default and key pairs are read through util.cfgRead in Btn설정_Click, and a blank stored value
    ''' falls back to the default.
    ''' </summary>
    Private default_기간 As String
    Private key_기간 As String
    Private 다중선택 As Boolean
    Private default_전자입금증 As String
    Private key_전자입금증 As String
    Private send전자입금증 As String
    ''' <summary>
    ''' Setting flags split from send전자입금증; chk구분자 reads indexes 0 to 4, so the split must give at
    ''' least five elements.
    ''' </summary>
    Private sendArray() As String
    Private default_연동파일경로 As String
    Private key_연동파일경로 As String
    Private send연동파일경로 As String
    Private send다중경로() As String
    Private fp유틸 As fp유틸
    ''' <summary>
    ''' Company key that every query and child tool receives; btnHistory_Click passes it through
    ''' CInt, so it must hold a whole number.
    ''' </summary>
    Private 회사정보Autokey As String
    Private send사업자번호 As String
    Private send기간 As String
    Private 조회일시 As String
    ''' <summary>
    ''' One-shot request picked up by JTimerChkError_Tick, which turns grid editing on and then
    ''' clears the flag.
    ''' </summary>
    Private 편집모드설정 As Boolean
    ''' <summary>
    ''' Buffer of at least nine slots; chk구분자 blanks slots in pairs according to the sendArray
    ''' flags.
    ''' </summary>
    Private sendBuffer사원고정 As Object()
#End Region

#Region "((((((((((((((  Controls  ))))))))))))))"
#End Region

#Region "(((((((((((((  event Get주거래은행  )))))))))))))"
    ''' <summary>
    ''' Clears the grid and resets every total label to 은행가systemTag before it reloads the opening
    ''' balance, so totals from the previous account never stay on screen.
    ''' </summary>
    Private Sub Get주거래은행(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb은행명.SelectedIndexChanged
        fpS.RowCount = 0
        lb총입금액.Text = 은행가systemTag
        lb총입금_건수.Text = 은행가systemTag
        lb총출금액.Text = 은행가systemTag
        lb총출금_건수.Text = 은행가systemTag
        lb총가수금.Text = 은행가systemTag
        lb총가수금_건수.Text = 은행가systemTag
        lb총가지급금.Text = 은행가systemTag
        lb총가지급금_건수.Text = 은행가systemTag
        lb총건수.Text = 은행가systemTag

        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim conn As OleDbConnection
        Dim ds As DataTable
        Dim sql As String
        ' util.After splits the combo text at 은행가systemTag; the result is both the stored account
        ' key and the second query parameter.
        Dim 매입은행변환 As String = util.After(cb은행명.Text, 은행가systemTag)

        매입은행Autokey = 매입은행변환

        da = New OleDbDataAdapter
        conn = New OleDbConnection(config.ConnStr)

        ' OleDb binds ? markers by position, not by name, so the two AddWithValue calls below must
        ' stay in the same order as the markers: company first, account second.
        sql = "SELECT * FROM [은행별_잔액T] WHERE 사업자번호ERP = ? AND 입출구분 = '입금' AND 계좌번호 = ?"

        da = New OleDbDataAdapter(sql, conn)
        da.SelectCommand.Parameters.AddWithValue("?", 회사정보Autokey)
        da.SelectCommand.Parameters.AddWithValue("?", 매입은행변환)
        cb = New OleDbCommandBuilder(da)
        ds = New DataTable()
        da.Fill(ds)

        ' Only the first matching row is used, and each column passes through util.NullToNum or
        ' util.NullToStr before conversion, so null columns do not reach Convert.
        If ds.DefaultView.Count > 0 Then
            With ds.DefaultView.Item(0)
                기초잔액 = Convert.ToInt32(util.NullToNum(.Item("잔액")))
                기초잔액_건수 = Convert.ToInt32(util.NullToNum(.Item("자료건수")))
                조회일시 = util.NullToStr(.Item("조회일시"))
            End With
        End If
    End Sub
#End Region

#Region "(((((((((((((  event 계좌내역 설정함수  )))))))))))))"
    Private Sub btn통장등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn통장등록.Click
        Dim KCBSLauncher As Object
        Dim args As String
        ' Connection string, company key, user id, fixed-employee value and three permission
        ' checks are joined with "$$" in a fixed order that the launcher relies on, then passed
        ' through FEncry.F암호걸기 as a single argument.
        args = config.ConnStr & "$$" & _
                                   회사정보Autokey.ToString & "$$" & _
                                   config.xID & "$$" & _
                                   config.x사원고정.ToString & "$$" & _
                                   config.ChkPass("은행", 88, "").ToString & "$$" & _
                                   config.ChkPass("온라인뱅킹", 90, "").ToString & "$$" & _
                                   config.ChkPass("전자민원", 89, "").ToString
        KCBSLauncher = System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\KCBSLauncher.exe", FEncry.F암호걸기(args, False))
        ' Blocks the form until the registration tool closes, so Get은행리스트 reloads the list only
        ' after the tool has written its changes.
        KCBSLauncher.WaitForExit()
        KCBSLauncher.Dispose()

        Get은행리스트()

        lbColor거래처중복.Visible = False
        lb거래처중복.Visible = False
    End Sub
#End Region

#Region "(((((((  event Enter 키로 검색하기  )))))))"
    Private Sub EnterKeyTab(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Enter in the search box runs the same search as Button3_Click, and Handled is set so the
        ' key is not processed further.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call Button3_Click(sender, e)
        End If
    End Sub
#End Region

#Region "//////////////// cProgress ////////////////"
    ''' <summary>
    ''' Returns the progress bar and its percent label to an empty 0-to-100 state.
    ''' </summary>
    Private Sub cProgress()
        JProgressBar.Value = 0
        lbPer.Text = ""
        JProgressBar.Maximum = 100
    End Sub
#End Region

#Region "(((((((((((( event JTimerChkError_Tick )))))))))))))"
    Private Sub JTimerChkError_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JTimerChkError.Tick
        ' Edit mode is applied on the next timer tick rather than where the flag is set, and the
        ' flag is cleared so it fires once.
        If 편집모드설정 Then
            fp.EditMode = True
            fp.EditModeReplace = True
            편집모드설정 = False
        End If
        ' The shared error flag is cleared after the progress reset, so each reported error resets
        ' the bar only once.
        If J_config.isErrorExist Then
            cProgress()
            J_config.isErrorExist = False
            Return
        End If
    End Sub
#End Region

#Region "(((((((((((( event btn회사변경_Click )))))))))))))"
    Private Sub btn회사변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn회사변경.Click
        Dim c As New 기초정보등록_회사선택
        c.ShowDialog()
        If c.isSaved Then
            fpS.RowCount = 0
            lb조회일시.Text = ""
            lb안내.Text = ""
            lb계좌내역안내.Visible = True
            ' A key of 1 reloads the default company through Get기본회사정보. Any other key is stored
            ' together with the business number with its dashes removed, for example
            ' "123-45-67890" becomes "1234567890".
            If c.send사업자번호Autokey = 1 Then
                Get기본회사정보()
            Else
                회사정보Autokey = CStr(c.send사업자번호Autokey)
                send사업자번호 = c.send사업자번호.Replace("-", "")
                lb회사정보.Text = c.send상호 & " " & c.send사업자번호
            End If
            Get은행리스트()
        End If
    End Sub
#End Region

#Region "(((((((((((( event btnHistory_Click )))))))))))))"
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Dim J_History As J_History
        Dim u As System.Windows.Forms.Form
        Dim isOpen As Boolean = False
        ' Forms are matched by Name, and only a visible J_History blocks a new window; a hidden
        ' one is ignored and a second window opens.
        For Each u In My.Application.OpenForms
            If (u.Name = "J_History") Then
                If u.Visible Then
                    isOpen = True
                    MsgBox("메뉴에서 '계좌변경이력과 설정이력조회'투데이 닫으셨다가 다시 실행하세요.")
                    u.Activate()
                    Return
                End If
            End If
        Next

        If Not isOpen Then
            J_History = New J_History
            J_History.사업자번호Autokey = CInt(회사정보Autokey)
            J_History.Show()
        End If
    End Sub

#End Region

#Region "(((((((((((( event Btn설정_Click )))))))))))))"
    Private Sub Btn설정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn설정.Click
        Dim j As New J_Setting1906
        j.whichForm = "J_mdCustAldavel"
        j.ShowDialog()
        ' Settings are re-read only when the dialog reports a save; cancelling leaves every cached
        ' value as it was.
        If Not j.isSaved Then Return

        send기간 = util.cfgRead(key_기간, default_기간, "")
        If send기간.Trim = "" Then send기간 = default_기간
        ' A period setting that contains "_전체" turns on multi-selection; the element at index 1 of
        ' the split names the range, and that name becomes a start date. For example, "최근 1개월"
        ' gives one month before config.x가상시계.
        If send기간.Contains("_전체") Then
            다중선택 = True
            Dim 기간배열 As String() = util.drSPLIT(send기간, "_전체", 2, 1000)
            send기간 = 기간배열(1)
            If send기간 = "과거전체" Then
                ' "과거전체" uses Today, not the virtual clock the other ranges use.
                send기간 = J_config.J_DTOC(Today, True, 0)
            ElseIf send기간 = "최근 1주일" Then
                send기간 = J_config.J_DTOC(config.x가상시계.AddDays(-7), True, 0)
            ElseIf send기간 = "최근 1개월" Then
                send기간 = J_config.J_DTOC(config.x가상시계.AddMonths(-1), True, 0)
            ElseIf send기간 = "최근 3개월" Then
                send기간 = J_config.J_DTOC(config.x가상시계.AddMonths(-3), True, 0)
            ElseIf send기간 = "최근 6개월" Then
                send기간 = J_config.J_DTOC(config.x가상시계.AddMonths(-6), True, 0)
            Else
                ' Any range name not listed above falls through to one year before the virtual
                ' clock.
                send기간 = J_config.J_DTOC(config.x가상시계.AddYears(-1), True, 0)
            End If
        Else
            다중선택 = False
        End If
        send전자입금증 = util.cfgRead(key_전자입금증, default_전자입금증, "")
        If send전자입금증.Trim = "" Then send전자입금증 = default_전자입금증
        sendArray = util.drSPLIT(send전자입금증, "_전자입금증", 5, 1000)
        ' Must run after sendArray is rebuilt, because chk구분자 reads its flags.
        chk구분자()

        send연동파일경로 = util.cfgRead(key_연동파일경로, default_연동파일경로, "")
        If send연동파일경로.Trim = "" Then send연동파일경로 = default_연동파일경로
        ' The link-file setting can hold several paths separated by ":::".
        send다중경로 = util.drSPLIT(send연동파일경로, ":::", 2, 1000)
    End Sub
#End Region

#Region "(((((((((( event btnHHelp_Click )))))))))))"
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn도움말.Click
        Dim h As New QNAhelp
        h.url = UtilWebService.url_Help(3160)
        h.Show()
    End Sub
#End Region

#Region "(((((((  event MenuItem가수금제외_Click  )))))))"
    Private Sub btn가수금제외_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn가수금제외.Click
        ' An empty grid ends the action before the confirmation prompt appears.
        If fpS.RowCount = 0 Then Return

        Dim result As Microsoft.VisualBasic.MsgBoxResult = MsgBox("가수금/가지급금관리에 입력되지 않은 내역은 가수금/지급금 대상에서 제외됩니다." & vbCrLf & vbCrLf & _
                                                                  "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "가수금/가지급금관리 전송")
        If result = MsgBoxResult.No Then Return

        Dim i As Integer
        Dim rowindex As Integer
        Dim chk입금 As Boolean : Dim chk출금 As Boolean
        Dim Count As Integer
        Dim flag2 As Boolean

        If chk다중선택.Checked Then
            For rowindex = 0 To fpS.RowCount - 1
                ' The check-box column is found by fp유틸.pos with an empty header name. This first
                ' pass only confirms that at least one row is checked.
                If fpS.Cells(rowindex, fp유틸.pos("", True, True)).Value = True Then
                    flag2 = True
                End If
            Next

            If Not flag2 Then
                MsgBox("적용할 수 있는 선택 내역이 없습니다.", MsgBoxStyle.OkOnly)
                Return
            End If

            For rowindex = 0 To fpS.RowCount - 1
                ' A checked row whose deposit and withdrawal texts are both something other than
                ' "0" holds a mixed transaction and aborts the whole batch before any row is
                ' changed. Zero is detected by the display text, so a blank cell counts as
                ' non-zero.
                If fpS.Cells(rowindex, fp유틸.pos("", True, True)).Value = True And (Not fpS.Cells(rowindex, fp유틸.pos("입금액", True, True)).Text = "0" And Not fpS.Cells(rowindex, fp유틸.pos("출금액", True, True)).Text = "0") Then
                    MsgBox("입금/출금이 혼합된 건이 있습니다.", MsgBoxStyle.OkOnly)
                    Return
                End If

                ' chk입금 is set when the deposit text is "0" and chk출금 when the withdrawal text is
                ' "0". Checked rows that set both flags are rejected below, so one batch holds
                ' only one kind.
                If fpS.Cells(rowindex, fp유틸.pos("", True, True)).Value = True And fpS.Cells(rowindex, fp유틸.pos("입금액", True, True)).Text = "0" Then
                    chk입금 = True

                ElseIf fpS.Cells(rowindex, fp유틸.pos("", True, True)).Value = True And fpS.Cells(rowindex, fp유틸.pos("출금액", True, True)).Text = "0" Then
                    chk출금 = True
                End If
            Next

            If chk출금 And chk입금 Then
                MsgBox("입금/출금이 혼합된 건이 있습니다.", MsgBoxStyle.OkOnly)
                Return
            End If

            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, fp유틸.pos("", True, True)).Value = True Then

                    ' Each checked row is handled by aa적용취소_거래처명수정 with the batch-wide flags;
                    ' Count feeds the totals refresh and the closing message.
                    aa적용취소_거래처명수정(i, chk입금, chk출금)
                    Count = Count + 1

                End If
            Next

            ' Clears header cell (1, 0) and every row check, so the next batch starts with nothing
            ' selected.
            fpS.ColumnHeader.Cells(1, 0).Value = False

            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, fp유틸.pos("", True, True)).Value = False
            Next

            ' Totals are recalculated only when at least one row was processed.
            If Count > 0 Then
                a계좌내역전송금액변경()
            End If
            ' The message follows chk출금; when only chk입금 is set, or neither flag is set, the
            ' deposit wording is shown.
            If chk출금 Then
                MsgBox(Count.ToString & "건의 출금내역이 제외되었습니다.", MsgBoxStyle.OkOnly)
            Else
                MsgBox(Count.ToString & "건의 입금내역이 제외되었습니다.", MsgBoxStyle.OkOnly)

            End If

        Else
            ' In single-row mode the mixed check applies only when the active row is also checked.
            ' An unchecked active row goes straight to the flag tests.
            If fpS.Cells(fpS.ActiveRowIndex, fp유틸.pos("", True, True)).Value = True And (Not fpS.Cells(fpS.ActiveRowIndex, fp유틸.pos("입금액", True, True)).Text = "0" And Not fpS.Cells(fpS.ActiveRowIndex, fp유틸.pos("출금액", True, True)).Text = "0") Then
                MsgBox("입금/출금이 혼합된 건은 가수금/지급금 처리가 불가능합니다.", MsgBoxStyle.OkOnly)
                Return
            End If

            If fpS.Cells(fpS.ActiveRowIndex, fp유틸.pos("입금액", True, True)).Text = "0" Then
                chk입금 = True

            ElseIf fpS.Cells(fpS.ActiveRowIndex, fp유틸.pos("출금액", True, True)).Text = "0" Then
                chk출금 = True
            End If

            aa적용취소_거래처명수정(fpS.ActiveRowIndex, chk입금, chk출금)

            ' Unlike multi-select mode, single-row mode always refreshes the totals after
            ' processing the row.
            a계좌내역전송금액변경()

            If chk출금 Then
                MsgBox("출금내역이 제외되었습니다.", MsgBoxStyle.OkOnly)
            Else
                MsgBox("입금내역이 제외되었습니다.", MsgBoxStyle.OkOnly)

            End If

        End If
    End Sub

    ''' <summary>
    ''' The context-menu item runs exactly the same logic as the button.
    ''' </summary>
    Private Sub MenuItem가수금_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem가수금.Click
        btn가수금제외_Click(sender, e)
    End Sub
#End Region

#Region "(((((((((((((( chk구분자 )))))))))))))))"
    Private Sub chk구분자()
        ' Each flag equal to 0 blanks a pair of buffer slots: flag 0 blanks slots 0 and 1, flag 1
        ' blanks 2 and 3, and flag 3 blanks 6 and 7. Convert.ToInt32 throws on any non-numeric
        ' flag.
        If Convert.ToInt32(sendArray(0)) = 0 Then
            sendBuffer사원고정(0) = ""
            sendBuffer사원고정(1) = ""
        End If
        If Convert.ToInt32(sendArray(1)) = 0 Then
            sendBuffer사원고정(2) = ""
            sendBuffer사원고정(3) = ""
        End If
        If Convert.ToInt32(sendArray(3)) = 0 Then
            sendBuffer사원고정(6) = ""
            sendBuffer사원고정(7) = ""
        End If

        ' The empty branches keep slots 4 and 5 when a fixed employee is set and the 사원 display
        ' option is not 1, or when the 과 option is 1. Only otherwise does flag 2 decide; for
        ' example, x사원고정 = 0, 과 option 0 and flag "0" blank both slots.
        If config.x사원고정 > 0 And Not util.cfg숫자(util.DISPLAY_NAME_사원, util.part_전자입금증, "") = 1 Then
        ElseIf util.cfg숫자(util.DISPLAY_NAME_과, util.part_전자입금증, "") = 1 Then
        Else
            If Convert.ToInt32(sendArray(2)) = 0 Then
                sendBuffer사원고정(4) = ""
                sendBuffer사원고정(5) = ""
            End If
        End If

        ' Flag 4 goes through util.NullToNum instead of Convert.ToInt32, and a zero result blanks
        ' slot 8 alone.
        If util.NullToNum(sendArray(4)) = 0 Then
            sendBuffer사원고정(8) = ""
        End If
    End Sub
#End Region

End Class
#End Region
