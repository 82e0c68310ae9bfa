Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Drawing.Imaging

Partial Public Class DeskDownLoad

    Inherits System.Windows.Forms.Form

#Region " 변수 선언 "

#End Region

    ''' <summary>
    ''' Toggles the 주의경고 flag for the active main row: the row's 전화번호 is found in fml, and the
    ''' chosen value is written both to the data row and to the grid cell, then saved.
    ''' </summary>
    Private Sub ctm주의ON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm주의ON.Click
        ' This handler does nothing when SOO is True, while ctm최근맥검색_Click and the body of ctm맥머지_Click run only when
        ' SOO is True.
        If SOO Then Exit Sub

        Dim 행 As Integer
        Dim 전번 As Integer

        행 = FpS.ActiveRowIndex
        전번 = FpS.Cells(행, m주그리드.pos("전화번호", True, True)).Value


        ' The sort must be set before Find, because Find searches the sort key, which here is 전번.
        fml.Sort = "전번 asc"

        Dim a1 As Integer
        a1 = fml.Find(전번)

        ' An unmatched number is shown to the user and nothing is changed or saved.
        If a1 = -1 Then
            MsgBox(전번, MsgBoxStyle.Information, "주의경고ON")
            Exit Sub
        End If

        ' Cancel leaves everything as is; Yes stores "Y" and shows 반복주의; No falls through to the
        ' clearing code below.
        Select Case MsgBox("주의 경고알림 [Yes:반복재표시,No:다음번한번만, Cancel:안함]", MsgBoxStyle.YesNoCancel, FpS.Cells(행, m주그리드.pos("상호", True, True)).Text)
            Case MsgBoxResult.Cancel
                Exit Sub
            Case MsgBoxResult.Yes
                fml(a1)("주의경고") = "Y"
                FpS.Cells(행, m주그리드.pos("주의경고", True, True)).Text = "반복주의"
                fmi.Update(fmk)
                Exit Sub
        End Select


        ' Only the No answer reaches this point, and it blanks the flag in both the data row and
        ' the grid.
        fml(a1)("주의경고") = ""
        FpS.Cells(행, m주그리드.pos("주의경고", True, True)).Text = ""
        fmi.Update(fmk)
    End Sub

    ''' <summary>
    ''' Jumps to the next row below the active one whose 맥주소 equals this row's 최근맥 (Yes) or whose
    ''' 최근맥 equals this row's 맥주소 (No).
    ''' </summary>
    Private Sub ctm최근맥검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근맥검색.Click
        If Not SOO Then Exit Sub
        Dim 행 As Integer

        Dim 검색맥 As String
        Dim 검색행 As Integer

        행 = FpS.ActiveRowIndex
        ' The util.FSCAN search starts at ActiveRowIndex + 1, so repeating the command steps
        ' through later matches one at a time.
        Select Case MsgBox("최근맥=>맥 ..yes 맥=> 최근맥 ..no, 취소 [yes,no,cancel]", MsgBoxStyle.YesNoCancel, Nothing)
            Case MsgBoxResult.Cancel
                Exit Sub
            Case MsgBoxResult.Yes
                검색맥 = FpS.Cells(행, m주그리드.pos("최근맥", True, True)).Text
                검색행 = util.FSCAN(Fp, 검색맥, m주그리드.pos("맥주소", True, True), True, FpS.ActiveRowIndex + 1)
            Case MsgBoxResult.No
                검색맥 = FpS.Cells(행, m주그리드.pos("맥주소", True, True)).Text
                검색행 = util.FSCAN(Fp, 검색맥, m주그리드.pos("최근맥", True, True), True, FpS.ActiveRowIndex + 1)
        End Select


        ' A result of -1 means no match, and the selection stays where it was.
        If 검색행 > -1 Then
            FpS.SetActiveCell(검색행, 0)
            FpS.AddSelection(검색행, 0, 1, 1)
            Fp.ShowRow(0, 검색행, VerticalPosition.Nearest)
        End If
    End Sub

    ''' <summary>
    ''' For every main row whose phone number is in fmu, copies that entry's 상호, HBP and HTEL into
    ''' the grid and marks in red the rows where the shop name differs.
    ''' </summary>
    Private Sub ctm상호VIP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm상호VIP.Click
        If SOO Then Exit Sub
        Dim n As Integer
        Dim 전번 As Integer
        Dim a1 As Integer

        ' The wait cursor covers the F일일통계읽기 call and the whole row loop, and is reset only after they
        ' end.
        Me.Cursor = Cursors.WaitCursor
        Call F일일통계읽기()

        For n = 0 To FpS.RowCount - 1
            전번 = FpS.Cells(n, m주그리드.pos("전화번호", True, True)).Value

            a1 = fmu.Find(전번)
            If a1 > -1 Then

                FpS.Cells(n, m주그리드.pos("상호VIP", True, True)).Text = fmu(a1)("상호")
                FpS.Cells(n, m주그리드.pos("HBP", True, True)).Text = fmu(a1)("HBP")
                FpS.Cells(n, m주그리드.pos("HTEL", True, True)).Text = fmu(a1)("HTEL")

                ' The comparison is exact text, so "가게" against "가게 " (with a trailing space)
                ' counts as a mismatch and both cells turn red.
                If FpS.Cells(n, m주그리드.pos("상호", True, True)).Text <> FpS.Cells(n, m주그리드.pos("상호VIP", True, True)).Text Then
                    FpS.Cells(n, m주그리드.pos("상호VIP", True, True)).ForeColor = Color.Red
                    FpS.Cells(n, m주그리드.pos("상호", True, True)).ForeColor = Color.Red
                End If
            End If
        Next
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Hides the grid, shows pb시디, then calls fpl.
    ''' </summary>
    Private Sub ctm새서버머지_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm새서버머지.Click
        Fp.Visible = False
        pb시디.Visible = True
        Call fpl()
    End Sub

    ''' <summary>
    ''' Finds the earliest 최초등록일 among all detail rows, writes it into the active detail row, and
    ''' saves that row through ctm직접입력수정_Click.
    ''' </summary>
    Private Sub ctm최초등록일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최초등록일.Click
        If SOO Then Exit Sub

        ' At least two detail rows are needed; with only one there is nothing to compare against.
        If FpS세부.RowCount <= 1 Then
            MsgBox("세부 자료 없음")
            Exit Sub
        End If

        Dim vdt As String
        Dim vdtm As String
        Dim n As Integer, a1 As Integer, a2 As Integer

        vdtm = FpS세부.Cells(0, m주그리드.pos("최초등록일", True, True)).Text
        For n = 0 To FpS세부.RowCount - 1
            vdt = FpS세부.Cells(n, m주그리드.pos("최초등록일", True, True)).Text
            ' The dates are compared as strings, so the order is chronological only when every
            ' value has the same year-first, fixed-width text format.
            If vdt < vdtm Then vdtm = vdt
        Next

        a1 = FpS.ActiveRowIndex
        a2 = FpS세부.ActiveRowIndex

        FpS세부.Cells(a2, m주그리드.pos("최초등록일", True, True)).Text = vdtm
        ' ctm직접입력수정_Click is called directly, so its SOO check, its 전번 lookup and its save all apply to the
        ' active detail row, now carrying the earliest date.
        ctm직접입력수정_Click(sender, e)

        ' The main row takes the detail row's 상호, HTEL and HBP only when its own 최초등록일 equals the
        ' value just written.
        If FpS.Cells(a1, m주그리드.pos("최초등록일", True, True)).Value = FpS세부.Cells(a2, m주그리드.pos("최초등록일", True, True)).Value Then
            FpS.Cells(a1, m주그리드.pos("상호", True, True)).Text = FpS세부.Cells(a2, m주그리드.pos("상호", True, True)).Text
            FpS.Cells(a1, m주그리드.pos("HTEL", True, True)).Text = FpS세부.Cells(a2, m주그리드.pos("HTEL", True, True)).Text
            FpS.Cells(a1, m주그리드.pos("HBP", True, True)).Text = FpS세부.Cells(a2, m주그리드.pos("HBP", True, True)).Text
        End If
    End Sub

    ''' <summary>
    ''' Deletes every detail row whose 선택 box is checked, both from the grid and from fml, then
    ''' saves.
    ''' </summary>
    Private Sub ctm삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm삭제.Click
        Dim n As Integer, a1 As Integer
        Dim a2 As Boolean, a3 As Boolean
        Dim a4 As Integer

        If SOO Then Exit Sub

        n = FpS세부.ActiveRowIndex
        If FpS세부.RowCount = 0 Then Exit Sub


        ' Asks for confirmation once, at the first checked row; answering No cancels the whole
        ' deletion.
        For n = 0 To FpS세부.RowCount - 1

            If FpS세부.Cells(n, m주그리드.pos("선택", True, True)).Value = True Then
                If MsgBox("선택삭제확인", MsgBoxStyle.YesNo, FpS세부.Cells(n, m주그리드.pos("상호", True, True)).Text) = MsgBoxResult.No Then Exit Sub
                Exit For
            End If
        Next

        Cursor.Current = Cursors.WaitCursor

        ' The loop runs bottom-up so that Rows.Remove does not shift the indexes of rows still to
        ' be visited.
        For n = FpS세부.RowCount - 1 To 0 Step -1

            If FpS세부.Cells(n, m주그리드.pos("선택", True, True)).Value = True Then
                a1 = FpS세부.Cells(n, m주그리드.pos("전번", True, True)).Value
                fml.Sort = "전번 asc"
                a4 = fml.Find(a1)
                ' A checked row with no matching 전번 in fml stays in the grid and is not deleted.
                If a4 > -1 Then
                    FpS세부.Rows.Remove(n, 1)
                    ' Delete only marks the DataRow; the database delete happens in fmi.Update
                    ' below.
                    fml(a4).Delete()
                    a3 = True
                End If
            End If
        Next

        If (a2 Or a3) Then
            ' Update returns the number of rows affected, so 0 means nothing reached the database.
            If fmi.Update(fmk) = 0 Then MsgBox("No Change")
        End If
    End Sub

    ''' <summary>
    ''' Reloads by calling F목록읽기(0).
    ''' </summary>
    Private Sub ctm새로고침_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm새로고침.Click
        Call F목록읽기(0)
    End Sub

    ''' <summary>
    ''' Walks the main grid and, for each of the 상호, HBP and HTEL cells painted red, merges a value
    ''' into 최근맥, HBP or htel of the matching fml row; one Update saves them all.
    ''' </summary>
    Private Sub ctm맥머지_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm맥머지.Click
        Dim n As Integer, vtel As String, vh As String
        Dim 상호 As String, h상호 As String, hTel As String
        Dim vhbp As String
        Dim 전화 As Integer
        Dim a1 As Integer

        If SOO Then
            Me.Cursor = Cursors.WaitCursor

            '백업이 상호가 "" 맥주소 ""
            fml.Sort = "전번 asc"
            For n = 0 To FpS.RowCount - 1
                전화 = FpS.Cells(n, m주그리드.pos("전화번호", True, True)).Value
                상호 = FpS.Cells(n, m주그리드.pos("상호", True, True)).Text
                h상호 = FpS.Cells(n, m주그리드.pos("최근맥", True, True)).Text
                vtel = FpS.Cells(n, m주그리드.pos("HTEL", True, True)).Text
                hTel = FpS.Cells(n, m주그리드.pos("HBP", True, True)).Text
                vh = FpS.Cells(n, m주그리드.pos("HBP", True, True)).Text
                vhbp = FpS.Cells(n, m주그리드.pos("HTEL", True, True)).Text


                Dim sColor As Color
                sColor = FpS.Cells(n, m주그리드.pos("상호", True, True)).BackColor()

                ' The colors are compared by their ToString text, so only cells set with the named
                ' Color.Red match; an equal red built from ARGB values would print differently.
                If sColor.ToString = Color.Red.ToString Then
                    ' When util.drAT returns 0, the new 최근맥 is the shop name alone if 최근맥 was
                    ' empty, or else the shop name plus "/" plus the trimmed 맥주소, e.g. "가게" and "
                    ' AB12 " give "가게/AB12".
                    If util.drAT(상호, h상호, False) = 0 Then
                        If h상호 = "" Then
                            h상호 = 상호
                        Else
                            h상호 = 상호 + "/" + FpS.Cells(n, m주그리드.pos("맥주소", True, True)).Text.Trim
                        End If


                        a1 = fml.Find(전화)
                        ' Exit Sub here also skips the fmi.Update after the loop, so rows already
                        ' changed in fml are not saved by this run.
                        If a1 = -1 Then
                            MsgBox(전화, MsgBoxStyle.Information, "비교자료 확인 불가")
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        End If
                        '처리
                        fml(a1)("최근맥") = h상호
                    End If
                End If

                '---------------백업 작업---------------------------------
                sColor = FpS.Cells(n, m주그리드.pos("HBP", True, True)).BackColor()
                If sColor.ToString = Color.Red.ToString Then
                    If util.drAT(vh, vhbp, False) = 0 Then
                        If vhbp = "" Then
                            vhbp = vh
                        Else
                            vhbp = vh + "/" + FpS.Cells(n, m주그리드.pos("맥주소", True, True)).Text.Trim
                        End If
                        a1 = fml.Find(전화)
                        If a1 = -1 Then
                            MsgBox(전화, MsgBoxStyle.Information, "비교자료 확인 불가")
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        End If
                        '처리
                        fml(a1)("HBP") = vhbp
                    End If
                End If
                '----------------------------------------------------------

                sColor = FpS.Cells(n, m주그리드.pos("HTEL", True, True)).BackColor()
                If sColor.ToString = Color.Red.ToString Then
                    If util.drAT(vtel, hTel, False) = 0 Then
                        If hTel = "" Then
                            hTel = vtel
                        Else
                            hTel = vtel + "/" + FpS.Cells(n, m주그리드.pos("맥주소", True, True)).Text.Trim
                        End If
                        a1 = fml.Find(전화)
                        If a1 = -1 Then
                            MsgBox(전화, MsgBoxStyle.Information, "비교자료 확인 불가")
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        End If
                        '처리
                        fml(a1)("htel") = util.SUBS(hTel, 1, 255)
                    End If
                End If

            Next
            ' This single Update commits the changes from every row of the loop.
            fmi.Update(fmk)

            ' Yes closes the form; any other answer reloads through F목록읽기(0).
            Select Case MsgBox("맥 머지 완료 끝내시겠습니까? yes->닫기, no->(계속)재조회", MsgBoxStyle.YesNo, Nothing)
                Case MsgBoxResult.Yes
                    Me.Close()
                    Exit Sub
                Case Else
                    '재조회 구문을 Reload
                    Call F목록읽기(0)
            End Select
            ' Only the reload path reaches this reset of the cursor.
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Hides the grid behind pb시디 and calls F코드연결집계, with a wait cursor around the call.
    ''' </summary>
    Private Sub ctm세부조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm세부조회.Click
        Me.Cursor = Cursors.WaitCursor
        Fp.Visible = False
        pb시디.Visible = True
        Call F코드연결집계()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the active detail row's editable cells into the fml row found by its 전번, saves
    ''' through fmi, then runs util.SIGN with an UPDATE on Shop.
    ''' </summary>
    Private Sub ctm직접입력수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm직접입력수정.Click
        If SOO Then Exit Sub

        Dim 전화 As Integer
        Dim 행 As Integer
        Dim a1 As Integer

        행 = FpS세부.ActiveRowIndex
        전화 = FpS세부.Cells(행, m주그리드.pos("전번", True, True)).Value

        fml.Sort = "전번 asc"

        a1 = fml.Find(전화)
        If a1 = -1 Then
            MsgBox(전화, MsgBoxStyle.Information, "비교자료 확인 불가")
            Exit Sub
        End If


        fml(a1)("상호") = FpS세부.Cells(행, m주그리드.pos("상호", True, True)).Text
        fml(a1)("HTEL") = FpS세부.Cells(행, m주그리드.pos("HTEL", True, True)).Text
        fml(a1)("HBP") = FpS세부.Cells(행, m주그리드.pos("HBP", True, True)).Text
        fml(a1)("htel") = FpS세부.Cells(행, m주그리드.pos("htel", True, True)).Text
        ' The data row's 맥주소 is filled from the grid's 최근맥 column, not from a 맥주소 column.
        fml(a1)("맥주소") = FpS세부.Cells(행, m주그리드.pos("최근맥", True, True)).Text
        fml(a1)("최초등록일") = FpS세부.Cells(행, m주그리드.pos("최초등록일", True, True)).Text
        fml(a1)("국번") = FpS세부.Cells(행, m주그리드.pos("국번", True, True)).Text
        fml(a1)("지역") = FpS세부.Cells(행, m주그리드.pos("지역", True, True)).Text
        fml(a1)("주의경고") = FpS세부.Cells(행, m주그리드.pos("주의경고", True, True)).Text
        fml(a1)("IPADDR") = FpS세부.Cells(행, m주그리드.pos("IPADDR", True, True)).Text

        fmi.Update(fmk)

        Call util.SIGN("UPDATE Shop SET 수정일=Now()", 1, "수정필요자료s", True, False, True)

    End Sub

    ''' <summary>
    ''' Every editing control gets the same Enabled value, Not ctm자동갱신.Checked, so they are all
    ''' usable only while that item is unchecked; a checked item also disables itself.
    ''' </summary>
    Private Sub ctm자동갱신_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm자동갱신.Click
        If SOO Then Exit Sub

        ctm자동갱신.Enabled = Not (ctm자동갱신.Checked)

        '맵머지
        ctm맥머지.Enabled = Not (ctm자동갱신.Checked)
        '직접입력수정
        ctm직접입력수정.Enabled = Not (ctm자동갱신.Checked)
        '삭제
        ctm삭제.Enabled = Not (ctm자동갱신.Checked)

        '상호List
        bt상호.Enabled = Not (ctm자동갱신.Checked)

        '상호추가
        bt상호등록.Enabled = Not (ctm자동갱신.Checked)

        '맥검색
        bt상호검색.Enabled = Not (ctm자동갱신.Checked)

        '상호VIP
        ctm상호VIP.Enabled = Not (ctm자동갱신.Checked)

        '상호 일치
        bt상호일치.Enabled = Not (ctm자동갱신.Checked)

        '최근맥검색
        ctm최근맥검색.Enabled = Not (ctm자동갱신.Checked)

        '주의경고
        ctm주의ON.Enabled = Not (ctm자동갱신.Checked)
    End Sub

    ''' <summary>
    ''' When checked, allows extended multi-row selection and disables the menu item; when
    ''' unchecked, restores single-row selection in normal mode.
    ''' </summary>
    Private Sub ctm멀티라인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm멀티라인.Click

        ctm멀티라인.Enabled = Not (ctm멀티라인.Checked)

        If ctm멀티라인.Checked = True Then
            FpS.OperationMode = OperationMode.ExtendedSelect
        Else
            FpS.SelectionPolicy = Model.SelectionPolicy.Single
            FpS.SelectionUnit = Model.SelectionUnit.Row
            FpS.OperationMode = OperationMode.Normal
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, opens a connection from config.ConnStr and passes it with the active row
    ''' to fpd, but only when the filtered phone text has at least 7 characters.
    ''' </summary>
    Private Sub ctm상호강제등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm상호강제등록.Click
        If SOO Then Exit Sub

        Dim conDB As OleDbConnection
        Dim 행 As Integer

        Dim vTel As String

        행 = FpS.ActiveRowIndex

        ' The number is passed through util.F전화필터 before both the length check and the
        ' confirmation message.
        vTel = util.F전화필터(FpS.Cells(행, m주그리드.pos("전화번호", True, True)).Text)

        If MsgBox("강제로 완결 등록할 전번" + vTel, MsgBoxStyle.YesNo, FpS.Cells(행, m주그리드.pos("상호", True, True)).Text) = MsgBoxResult.No Then Exit Sub
        conDB = New OleDbConnection(config.ConnStr)
        conDB.Open()

        If vTel.Length >= 7 Then Call fpd(conDB, 행)

        conDB.Close()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
    End Sub

    ''' <summary>
    ''' Sends the SELECT text through UtilWebService.NoneQryHome, then calls LoadList(0).
    ''' </summary>
    Private Sub ctm제품등록첫제품복구_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm제품등록첫제품복구.Click
        Dim Reval As Boolean
        Dim strSQL As String : strSQL = "SELECT * FROM InterLocks WHERE PageCode='MMC' and Title = '사진선정' order by LockNo desc"
        Reval = UtilWebService.NoneQryHome(strSQL, "")
        LoadList(0)
    End Sub

    ''' <summary>
    ''' Stores the chosen job index plus one in p검색조건 and reloads with F목록읽기(0); this does nothing
    ''' while m로드완료 is False.
    ''' </summary>
    Private Sub cb작업_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb작업.SelectedIndexChanged
        If Not m로드완료 Then Exit Sub
        Me.p검색조건 = Me.cb작업.SelectedIndex + 1
        Call F목록읽기(0)
    End Sub


End Class
