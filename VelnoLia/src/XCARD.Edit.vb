Partial Public Class XCARD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, adding or editing prefills the inputs from the public p fields. While
    ''' editing, this happens only if the row has no pending approval request.
    ''' </summary>
    Private is가져온내용입력보조성 As Boolean
    ''' <summary>
    ''' Set to True by bt추가 and False by bt수정, so it tells an add apart from an edit.
    ''' </summary>
    Private bTODelimit As Boolean
    Private m거래처코드 As Integer
    Private m질번 As Integer
    Private m신용카드여부 As String
    ''' <summary>
    ''' An empty value means the row has no pending approval or cancel request. fpDisp and bt수정
    ''' branch on it.
    ''' </summary>
    Private m승인요청중여부 As String
    Private m게시판전송문자열 As String
    ''' <summary>
    ''' Rebuilt from the 승인번호 and 질번 cells on every row change, so it always belongs to the row
    ''' on display.
    ''' </summary>
    Private m승인키 As String
    ''' <summary>
    ''' Collects the grid row indexes the user confirmed for deletion. Only rows whose 질번 is
    ''' above 0 are added.
    ''' </summary>
    Private m삭제행() As Integer
    Private fpU As fp유틸

    Private Sub fpActiveCellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        Dim rowi As Integer = fpS.ActiveRowIndex
    End Sub

    Private Sub fpSelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp.SelectionChanged
        ' Every selection change reloads the whole detail panel from the active row.
        fpDisp()
    End Sub

    ''' <summary>
    ''' Copies the active grid row into the inputs and the m fields. It then sets the radio
    ''' colours and the request button from the row's status, so it must run before any edit
    ''' starts.
    ''' </summary>
    Private Sub fpDisp()
        Dim rowi As Integer = fpS.ActiveRowIndex

        '거래원가
        If fpS.Cells(rowi, fpU.pos("거래원가", True, True)).Text = "매출" Then
            rd매출.Checked = True
        ElseIf fpS.Cells(rowi, fpU.pos("거래원가", True, True)).Text = "매입" Then
            rd매입.Checked = True
        Else
            rb경비기타.Checked = True
        End If

        '종류
        Dim field종류 As String = fpS.Cells(rowi, fpU.pos("종류", True, True)).Text
        If field종류 = "면세" Then
            rd면세.Checked = True
        ElseIf field종류 = "영세" Then
            rd영세.Checked = True
        Else
            rd과세.Checked = True
        End If

        '할부개월수
        Dim field할부개월수 As Integer = drVAL(fpS.Cells(rowi, fpU.pos("할부개월수", True, True)).Text, True)
        ' The stored month count is its list index, so 3 months selects index 3 ("03개월").
        ' 0 months selects index 0 (일시).
        If field할부개월수 > 0 Then
            cb할부개월수.SelectedIndex = field할부개월수
        Else
            cb할부개월수.SelectedIndex = 0
        End If

        ' 매출 rows choose between a credit card and a cash receipt with radio buttons. 매입 rows
        ' use the combo box instead. 경비기타 rows leave both controls as they were.
        If rd매출.Checked = True Then
            '신용카드/현금영수증 
            rd신용카드.Visible = True
            rd현금영수증.Visible = True
            cb매입용카드구분.Visible = False

            Dim field신용카드기명구분 As String = fpS.Cells(rowi, fpU.pos("신용카드기명구분", True, True)).Text
            If field신용카드기명구분 = "현금영수증" Then
                rd현금영수증.Checked = True
            Else
                rd신용카드.Checked = True
            End If

        ElseIf rd매입.Checked = True Then
            '매입용카드구분
            rd신용카드.Visible = False
            rd현금영수증.Visible = False
            cb매입용카드구분.Visible = True

            Dim field매입용카드구분 As Integer = drVAL(fpS.Cells(rowi, fpU.pos("매입용카드구분", True, True)).Text, True)
            ' The stored number is used directly as the combo index, so it must lie within the
            ' combo's item range.
            cb매입용카드구분.SelectedIndex = field매입용카드구분
        End If


        '승인금액
        tb승인금액.Text = fpS.Cells(rowi, fpU.pos("승인금액", True, True)).Text
        tb과세금액.Text = fpS.Cells(rowi, fpU.pos("과세금액", True, True)).Text
        tb부가세.Text = fpS.Cells(rowi, fpU.pos("부가세", True, True)).Text
        tb면세금액.Text = fpS.Cells(rowi, fpU.pos("면세금액", True, True)).Text
        tb봉사료.Text = fpS.Cells(rowi, fpU.pos("봉사료", True, True)).Text

        Dim field승인취소구분 As String = fpS.Cells(rowi, fpU.pos("승인취소구분", True, True)).Text
        If field승인취소구분 = "승인취소" Then
            rd승인취소.Checked = True
        ElseIf field승인취소구분 = "환불" Then
            rd환불.Checked = True
        Else
            rd승인.Checked = True
        End If

        tb승인번호.Text = fpS.Cells(rowi, fpU.pos("승인번호", True, True)).Text

        Dim field승인시각 As String = fpS.Cells(rowi, fpU.pos("승인시각", True, True)).Text
        Dim field승인취소시각 As String = fpS.Cells(rowi, fpU.pos("승인취소시각", True, True)).Text

        ' The approval date and time both come from one 승인시각 cell. The first slice feeds the
        ' date picker and the second the time box. The cancel date and time are handled the
        ' same way.
        dt승인일.Value = CTOD(SUBS(field승인시각, 1, 10))
        dt승인취소일.Value = CTOD(SUBS(field승인취소시각, 1, 10))

        tb승인시각.Text = SUBS(field승인시각, 12, 8)
        tb승인취소시각.Text = SUBS(field승인취소시각, 12, 8)


        tb카드번호.Text = fpS.Cells(rowi, fpU.pos("카드번호", True, True)).Text
        tb거래처.Text = fpS.Cells(rowi, fpU.pos("거래처성명", True, True)).Text
        tb사업번호.Text = fpS.Cells(rowi, fpU.pos("사업번호", True, True)).Text
        tb카드회사.Text = fpS.Cells(rowi, fpU.pos("카드회사", True, True)).Text
        tb매입사.Text = fpS.Cells(rowi, fpU.pos("매입사", True, True)).Text
        tb단말기번호.Text = fpS.Cells(rowi, fpU.pos("단말기번호", True, True)).Text
        tb비고.Text = fpS.Cells(rowi, fpU.pos("비고", True, True)).Text

        m거래처코드 = fpS.Cells(rowi, fpU.pos("거래처코드", True, True)).Text
        m질번 = fpS.Cells(rowi, fpU.pos("질번", True, True)).Text

        m신용카드여부 = fpS.Cells(rowi, fpU.pos("신용카드여부(카드주인)", True, True)).Text
        m승인요청중여부 = fpS.Cells(rowi, fpU.pos("승인및취소요청중여부", True, True)).Text
        m게시판전송문자열 = fpS.Cells(rowi, fpU.pos("게시판전송문자열저장", True, True)).Text
        m승인키 = SUBS(STRT(fpS.Cells(rowi, fpU.pos("승인번호", True, True)).Text, "-", ""), 3, 10000000) & STRZERO(drVAL(fpS.Cells(rowi, fpU.pos("질번", True, True)).Text, True), 4)

        ' All status colours are reset first, so the red marking from the previously shown row
        ' cannot carry over.
        rd승인.ForeColor = Color.Black
        rd승인취소.ForeColor = Color.Black
        rd환불.ForeColor = Color.Black
        bt상태.ForeColor = Color.Black

        ' The request button stays disabled unless the checks below turn it on.
        bt승인및취소요청.Enabled = False

        ' With no pending request, the current status is shown in red. Only a plain 승인 on a 매출
        ' row can enable the request button, and only when 스마트승인 is set to at least 1 and
        ' F특수업종(5) holds.
        If m승인요청중여부 = "" Then
            bt승인및취소요청.Text = "승인및취소요청"
            bt상태.ForeColor = Color.Red
            If rd승인.Checked = True Then
                rd승인.ForeColor = Color.Red
                bt승인및취소요청.Enabled = (rd매출.Checked = True AndAlso cfg숫자("스마트승인", , "") >= 1 AndAlso F특수업종(5))
            Else
                If rd승인취소.Checked = True Then
                    rd승인취소.ForeColor = Color.Red
                Else
                    rd환불.ForeColor = Color.Red
                End If
            End If
        Else
            bt승인및취소요청.Text = "승인및취소요청중"
        End If

        ' The button is hidden for 매입 and 경비기타 rows even if it is enabled.
        bt승인및취소요청.Visible = rd매출.Checked

        Call infoDisp()


        ' Called with placeholder sender and args, because nothing here depends on a real
        ' event.
        fp보조성_클릭(New Object, New EventArgs)
    End Sub

    Private Sub bt추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt추가.Click
        ' Adding stops here without any change when IS데모용량범위내 returns False.
        If IS데모용량범위내(MOWHERE, "") = False Then
            Exit Sub
        End If

        bTODelimit = True

        bt추가.Enabled = False
        bt수정.Enabled = False
        bt삭제.Enabled = False
        bt저장.Enabled = True
        bt승인및취소요청.Enabled = (cfg숫자("스마트승인", , "") >= 1 AndAlso F특수업종(5))
        bt종료.Text = "취소(ESC)"
        입력가능설정(True)

        ' The grid and the search group are disabled while entering data. This keeps a
        ' selection change from running fpDisp and overwriting the unsaved inputs.
        gb검색.Enabled = False
        fp.Enabled = False

        m신용카드여부 = ""
        m승인요청중여부 = ""
        ' The stored message text starts from sv공급자대체 with empty arguments instead of keeping
        ' the previous row's value.
        m게시판전송문자열 = sv공급자대체("", "", "", False, 0)

        bt승인번호.ForeColor = Color.Black

        tb승인번호.Text = ""
        tb카드번호.Text = ""
        tb승인금액.Text = ""
        tb단말기번호.Text = ""
        dt승인일.Value = x가상시계
        tb승인시각.Text = ""
        cb할부개월수.SelectedIndex = 0

        Dim field거래처코드 As Integer = p거래처코드

        ' Only when no customer code was passed are all inputs reset to defaults. With a
        ' positive p거래처코드, fields not cleared above keep the values of the row shown last.
        If 0 = field거래처코드 Then
            cb할부개월수.SelectedIndex = 0

            cb매입용카드구분.SelectedIndex = 0
            rd매출.Checked = True
            rd과세.Checked = True
            rd신용카드.Checked = True
            tb승인금액.Text = TRG(0, xxPICGUM, "")
            tb과세금액.Text = TRG(0, xxPICGUM, "")
            tb부가세.Text = TRG(0, xxPICGUM, "")
            tb면세금액.Text = TRG(0, xxPICGUM, "")
            tb봉사료.Text = TRG(0, xxPICGUM, "")
            rd승인.Checked = True

            dt승인일.Value = x가상시계
            tb승인시각.Text = ""
            dt승인취소일.Value = x가상시계
            tb승인취소시각.Text = ""
            tb승인번호.Text = ""
            tb카드번호.Text = ""
            tb거래처.Text = ""

            m거래처코드 = 0
            tb사업번호.Text = ""
            tb카드회사.Text = ""
            tb매입사.Text = ""
            tb단말기번호.Text = ""
            tb비고.Text = ""

            rd승인.ForeColor = Color.Black
            rd승인취소.ForeColor = Color.Black
            rd환불.ForeColor = Color.Black
            bt상태.ForeColor = Color.Black

            ' The default 매출/매입 choice follows the caller's InWorkKind and overrides the 매출
            ' set a few lines earlier.
            If InWorkKind = 4 Or InWorkKind = 23 Then
                rd매입.Checked = True
            Else
                rd매출.Checked = True
            End If

            bt승인및취소요청.Text = "승인및취소요청"
            bt승인및취소요청.Visible = rd매출.Checked

            Call infoDisp()
        End If


        ' The caller's values are applied after the defaults, so they win. 부가세 and related
        ' amounts are recalculated by update부가세면세신용 after both amounts are set.
        If is가져온내용입력보조성 = True Then
            rd승인.Checked = True
            tb승인금액.Text = TRG(p카드금액, xxPICGUM, "")
            tb면세금액.Text = TRG(p면세금액, xxPICGUM, "")
            Call update부가세면세신용()
            tb카드회사.Text = p카드회사
            tb카드번호.Text = p카드번호
            tb비고.Text = p비고

            rd현금영수증.Checked = is현금영수증
            rd신용카드.Checked = Not is현금영수증

            If InWorkKind = 4 Or InWorkKind = 23 Then
                rd매입.Checked = True
            Else
                rd매출.Checked = True
            End If

            ' A cash receipt also selects index 1 in the 매입 card combo box.
            If is현금영수증 = True Then
                cb매입용카드구분.SelectedIndex = 1
            End If

            If p거래처코드 > 0 Then
                m거래처코드 = p거래처코드
                tb거래처.Text = GuraeRead("성명", m거래처코드, False, False)
                tb사업번호.Text = GuraeRead("사업번호", m거래처코드, False, False)
            End If
        End If

        tb승인번호.Focus()
        Me.Text = "카드관리 추가"
    End Sub

    Private Sub bt수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt수정.Click

        ' With an empty grid there is no row to edit, so nothing changes.
        If fpS.RowCount = 0 Then Exit Sub

        ' The row is reloaded first, which discards any leftover input and refreshes m승인요청중여부
        ' before it is tested below.
        fpDisp()

        ' The row's existing 봉사료 is added to the passed card amount. For example, p카드금액 10000
        ' with 봉사료 1000 puts 11000 into 승인금액. Add mode does not do this.
        If is가져온내용입력보조성 And m승인요청중여부 = "" Then
            tb승인금액.Text = TRG(p카드금액 + drVAL(tb봉사료.Text, True), xxPICGUM, "")
            tb면세금액.Text = TRG(p면세금액, xxPICGUM, "")
            update부가세면세신용()
            tb카드회사.Text = p카드회사
            tb카드번호.Text = p카드번호
            tb비고.Text = p비고

            rd현금영수증.Checked = is현금영수증
            rd신용카드.Checked = Not is현금영수증

            If p거래처코드 > 0 Then
                m거래처코드 = p거래처코드
                tb거래처.Text = GuraeRead("성명", m거래처코드, False, False)
                tb사업번호.Text = GuraeRead("사업번호", m거래처코드, False, False)
            End If
        End If

        bTODelimit = False

        bt추가.Enabled = False
        bt수정.Enabled = False
        bt삭제.Enabled = False

        bt저장.Enabled = True

        ' Unlike add mode, editing also requires the row to be 매출 before the request button is
        ' enabled.
        bt승인및취소요청.Enabled = (rd매출.Checked = True AndAlso cfg숫자("스마트승인", , "") >= 1 AndAlso F특수업종(5))

        Call infoDisp()

        bt종료.Text = "취소(ESC)"
        입력가능설정(True)

        fp보조성_클릭(sender, e)

        gb검색.Enabled = False
        fp.Enabled = False

        tb승인번호.Focus()
        Me.Text = "카드관리 수정"

        ' Only the exact value 승인및취소요청 locks the inputs. In that case only 거래처, 사업번호 and 비고
        ' stay editable and the request button is turned off. Other non-empty values leave the
        ' inputs unlocked.
        If m승인요청중여부 = "승인및취소요청" Then
            bt승인및취소요청.Enabled = False
            입력가능설정(False)
            tb거래처.Enabled = True
            tb사업번호.Enabled = True
            tb비고.Enabled = True
            tb승인번호.Focus()
        End If
    End Sub

    Private Sub bt삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim rowi As Integer = fpS.ActiveRowIndex

        ' The active row must be selected at column 0. Otherwise a notice is shown and nothing
        ' is deleted.
        If fpS.IsSelected(rowi, 0) = False Then
            SIGN("삭제 할 행을 여러행선택후 삭제 할 수 있습니다.", 2, , True, False, True)
            Return
        End If

        ' Answering No leaves the grid, m삭제행 and the totals unchanged.
        If MsgBox(fpS.Cells(rowi, fpU.pos("승인번호", True, True)).Text & "  " & fpS.Cells(rowi, fpU.pos("승인금액", True, True)).Text & " 건을 삭제합니다.", MsgBoxStyle.YesNo, "주의") = MsgBoxResult.No Then Exit Sub

        ' Rows whose 질번 is not above 0 are not recorded in m삭제행, but the totals are still
        ' recalculated below.
        If fpS.Cells(rowi, fpU.pos("질번", True, True)).Value > 0 Then
            AADD(m삭제행, rowi)
        End If

        fp합계산출()
    End Sub

End Class
