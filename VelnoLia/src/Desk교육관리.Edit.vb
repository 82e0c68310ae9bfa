Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class Desk교육관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves two roles: while the add or edit mode set up by bt추가 or bt수정 is active (caption
    ''' "입력취소"), it undoes that mode's control states without saving anything; otherwise it closes
    ''' the form.
    ''' </summary>
    Private Sub bt종료_Click(sender As System.Object, e As System.EventArgs) Handles bt종료.Click
        If bt종료.Text = "입력취소" Then
            bt추가.Enabled = True
            bt수정.Enabled = True
            bt삭제.Enabled = True
            gb검색.Enabled = True
            gb입력.Enabled = False
            bt저장.Enabled = False
            bt종료.Text = "종    료"
            fp.Enabled = True
            Return
        End If
        Me.Close()
    End Sub

    Private Sub tb거래처_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        ' Key value 13 is Enter. The search flag is reset to false first, so a search started by
        ' Enter passes false to G_EDIT, while a later click on the button passes true.
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            거래처재검색 = false
            bt거래처_Click(sender, e)
        End If
    End Sub

    Private Sub bt거래처_Click(sender As Object, e As System.EventArgs) Handles bt거래처.Click
        If Not util.CheckPassword3 Then Exit Sub

        Cursor = Cursors.WaitCursor

        ' Cleared before the lookup, so when the search returns no positive code, no company code
        ' from an earlier search stays set.
        p거래처코드 = 0
        Dim rtn as String() = MAINUT3.G_EDIT(0, tb거래처.Text, false, 거래처재검색, False,false)
        거래처재검색 = true
        ' The code is taken only when the first element of G_EDIT's result is greater than zero;
        ' otherwise it stays 0 and the fields below keep their text.
        If rtn(0) > 0 Then p거래처코드 = rtn(0)

        ' The business number and name are read back from the company record by code, so the text
        ' boxes show the stored values rather than what was typed.
        If p거래처코드 > 0 Then
            tb사업자번호.Text = DBUtil.GuraeRead("사업자번호",p거래처코드, False, False)
            tb거래처.Text = DBUtil.GuraeRead("거래처명",p거래처코드, False, False)
            lb거래처.Text = p거래처코드
        End If

        Cursor = Cursors.Arrow
    End Sub
    Private Sub fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If util.CheckPassword3 = False Then Exit Sub
        If fpS.RowCount = 0 Then Exit Sub

        Dim i As Integer
        Dim bl As Boolean
        Dim crow As Integer

        crow=e.Row
        ' Clicking the header of column 0 sets every row's column 0 to the opposite of row 0's
        ' value. Example: if row 0 is True, all rows become False, whatever their own earlier
        ' values.
        If fpS.RowCount>0 and e.ColumnHeader and e.Column=0 Then
            bl=not fpS.Cells(0,0).value
            for i=0 to fpS.RowCount-1
                fpS.Cells(i,0).value=bl
            Next
        End If
    End Sub

#Region " 그리드 셀클릭 "

    Private Sub fp_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles fp.CellDoubleClick

        ' A double-click on any cell closes the form.
        Me.Close()
    End Sub
#End Region

#Region " 그리드 클릭 "

    Private Sub fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        Dim row As Integer
        row = fpS.ActiveRowIndex
    End Sub
#End Region

#Region " 그리드 클릭 "
    ''' <summary>
    ''' Each change of selection reloads the input fields from the new active row through 그리드Click.
    ''' </summary>
    Private Sub fp_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles fp.SelectionChanged
        그리드Click()
    End Sub

    ''' <summary>
    ''' Copies the active grid row into the input controls and sets 현재교육번호 and p거래처코드. Save and
    ''' delete use these two values to find the record. Cells are looked up by header name through
    ''' m_열위치.pos, so they do not depend on column order.
    ''' </summary>
    Private Sub 그리드Click()
        If util.CheckPassword3 = False Then Exit Sub
        Dim i as Integer
        Dim row as Integer


        row = fpS.ActiveRowIndex

        현재교육번호 = fpS.Cells(row, m_열위치.pos("교육번호", True, True)).Text
        Dim 교육신청일 As String = fpS.Cells(row, m_열위치.pos("교육신청일", True, True)).Text
        ' The application date is matched against the first 10 characters of each combo item. If
        ' nothing matches, the combo keeps its previous selection.
        For i = 0 to cb교육신청일.Items.Count-1
            If 교육신청일 = util.drLEFT(cb교육신청일.Items(i),10) Then
                cb교육신청일.SelectedIndex = i
                Exit For
            End If
        Next
        dt접수.Value = util.CTOD(fpS.Cells(row, m_열위치.pos("접수일", True, True)).Text)
        tb상태.Text = fpS.Cells(row, m_열위치.pos("상태", True, True)).Text
        tb교통편.Text = fpS.Cells(row, m_열위치.pos("교통편", True, True)).Text
        tb성명1.Text = fpS.Cells(row, m_열위치.pos("성명1", True, True)).Text
        tb휴대폰1.Text = fpS.Cells(row, m_열위치.pos("휴대폰1", True, True)).Text
        tb이메일1.Text = fpS.Cells(row, m_열위치.pos("이메일1", True, True)).Text
        tb생년월1.Text = fpS.Cells(row, m_열위치.pos("생년월일1", True, True)).Text
        tb성명2.Text = fpS.Cells(row, m_열위치.pos("성명2", True, True)).Text
        tb휴대폰2.Text = fpS.Cells(row, m_열위치.pos("휴대폰2", True, True)).Text
        tb이메일2.Text = fpS.Cells(row, m_열위치.pos("이메일2", True, True)).Text
        tb생년월2.Text = fpS.Cells(row, m_열위치.pos("생년월일2", True, True)).Text
        tb거래처.Text = fpS.Cells(row, m_열위치.pos("거래처", True, True)).Text
        tb사업자번호.Text = fpS.Cells(row, m_열위치.pos("사업자번호", True, True)).Text
        tb입금액.Text = fpS.Cells(row, m_열위치.pos("입금액", True, True)).Text
        tb입금자.Text = fpS.Cells(row, m_열위치.pos("입금자", True, True)).Text
        ' The check boxes are true only for the exact texts "완료" (payment, invoice) or "발급"
        ' (certificate). Any other text, including an empty cell, leaves them unchecked.
        ck입금완료.Checked = util.BooIF(fpS.Cells(row, m_열위치.pos("입금완료", True, True)).Text = "완료",True,False)
        ck계산서완료.Checked = util.BooIF(fpS.Cells(row, m_열위치.pos("계산서완료", True, True)).Text = "완료",True,False)
        ck교육이수증.Checked = util.BooIF(fpS.Cells(row, m_열위치.pos("교육이수증", True, True)).Text = "발급",True,False)
        tb비고.Text = fpS.Cells(row, m_열위치.pos("비고", True, True)).Text
        ' The company code comes from the grid row, so an update keeps the row's code unless a new
        ' company search replaces it.
        p거래처코드 = util.drVAL(fpS.Cells(row, m_열위치.pos("거래처코드", True, True)).Text, True)
        lb거래처.Text = p거래처코드
    End Sub
#End Region

#Region " 추가 "

    Private Sub bt추가_Click(sender As Object, e As EventArgs) Handles bt추가.Click
        If Not util.CheckPassword3 Then Exit Sub
        ' A registration cannot be added until at least one course date exists, because the
        ' application date is taken from the schedule list.
        If cb교육일정.Items.Count = 0 then
            MsgBox("등록된 교육일정이 없습니다.")
            Return
        end if

        Dim i as Integer

        신규입력=True
        현재교육번호 = 0

        ' Locks the grid, search group and other buttons, and turns the close button into a cancel
        ' button, until save or cancel. bt수정 uses the same state.
        bt추가.Enabled = False
        bt수정.Enabled = False
        bt삭제.Enabled = False
        bt저장.Enabled = True
        bt종료.Text = "입력취소"
        gb입력.Enabled = True
        gb검색.Enabled = False
        fp.Enabled = False

        ' Selects the application-date item whose first 10 characters equal the date part of the
        ' chosen schedule text.
        For i = 0 To cb교육신청일.Items.Count - 1
            If util.drLEFT(cb교육일정.Text, 10) = util.drLEFT(cb교육신청일.Items(i), 10) Then
                cb교육신청일.SelectedIndex = i
                Exit For
            End If
        Next

        tb성명1.Text = ""
        tb휴대폰1.Text = ""
        tb이메일1.Text = ""
        tb생년월1.Text = ""
        tb성명2.Text = ""
        tb휴대폰2.Text = ""
        tb이메일2.Text = ""
        tb생년월2.Text = ""
        tb입금액.Text = ""
        tb입금자.Text = ""
        tb비고.Text = ""
        tb상태.Text = ""
        tb교통편.Text = ""
        tb사업자번호.Text = ""
        tb거래처.Text = ""
        lb거래처.Text = ""

        ' Sets a default payment amount for a new registration.
        tb입금액.Text = 11000

        ' p거래처코드 is not cleared above, so a new registration is pre-filled with the company of the
        ' last row or search.
        If p거래처코드 > 0 Then
            tb사업자번호.Text = DBUtil.GuraeRead("사업자번호", p거래처코드, False, False)
            tb거래처.Text = DBUtil.GuraeRead("거래처명", p거래처코드, False, False)
            lb거래처.Text = p거래처코드
        End If

        tb비고.Focus()
    End Sub
#End Region

#Region " 수정 "

    Private Sub bt수정_Click(sender As Object, e As EventArgs) Handles bt수정.Click
        ' 그리드Click reloads the active row first, so any unsaved typing is discarded and 현재교육번호
        ' names the row being edited.
        If fpS.RowCount = 0 then Return

        '변경전 자료 이전자료 복원
        그리드Click()

        신규입력=False

        bt추가.Enabled = False
        bt수정.Enabled = False
        bt삭제.Enabled = False
        bt저장.Enabled = True
        bt종료.Text = "입력취소"
        gb입력.Enabled = True
        gb검색.Enabled = False
        fp.Enabled = False
        tb성명1.Focus()
    End Sub
#End Region

#Region " 삭제 "

    Private Sub bt삭제_Click(sender As Object, e As EventArgs) Handles bt삭제.Click
        If Not util.CheckPassword3 Then Exit Sub
        ' Reloading the active row makes 현재교육번호 and the confirmation text below refer to the same
        ' record.
        If fpS.RowCount = 0 then Return

        '변경전 자료 이전자료 복원
        그리드Click()

        Dim cnx as OleDbConnection
        Dim cmd as OleDbCommand

        Dim row As Integer
        row = fpS.ActiveRowIndex

        ' Deletion goes ahead only when cell 0 of the active row is selected. Only that one record
        ' is deleted, even if other rows are selected.
        If Not fpS.IsSelected(row,0) Then
            util.SIGN("최소 1건 이상을 선택하고 버튼을 클릭하세요", 2, , True, False, True)
            Exit Sub
        End If

        If MsgBox(cb교육신청일.Text & " " & tb거래처.Text & " 에 대하여 삭제합니다." & vbNewLine &
                  "정말로 교육관리 자료를 삭제하시겠습니까?",vbYesNo,"확인")=vbNo Then
            Exit Sub
        End If

        cnx = New OleDbConnection(config.HostConnStr)
        cnx.Open()
        cmd=cnx.CreateCommand
        ' Removes only the record whose NO equals 현재교육번호.
        cmd.CommandText = "DELETE * FROM M교육관리 WHERE NO=" & 현재교육번호
        ' A failed delete only shows the message. The grid and date list are still reloaded on the
        ' same open connection.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        F교육목록조회(cnx,"",util.drLEFT(cb교육일정.Text,10))

        Show교육일정(cnx)

        cnx.Close()
    End Sub
#End Region

#Region " 저장 "

    Private Sub bt저장_Click(sender As Object, e As EventArgs) Handles bt저장.Click
        If Not util.CheckPassword3 Then Exit Sub
        ' Checks run in screen order and stop at the first failure, focusing that field.
        If tb성명1.Text.Trim.Length=0 then
            util.SIGN("성명란은 필수입력 항목입니다.", 2, , True, False, True)
            tb성명1.Focus()
            Exit Sub
        End If
        ' The first mobile number needs at least 10 characters after trimming. For example,
        ' "010-1234" (8 characters) is rejected.
        If tb휴대폰1.Text.Trim.Length<10 then
            util.SIGN("휴대폰란은 필수입력 항목입니다.", 2, , True, False, True)
            tb휴대폰1.Focus()
            Exit Sub
        End If
        ' The second attendee's name and mobile number must come together: a name needs a number
        ' of 10 or more characters, and a number without a name is rejected.
        If tb성명2.Text.Trim.Length>0 then
            If tb휴대폰2.Text.Trim.Length<10 then
                util.SIGN("두번째 성명을 입력하려면 두번째 휴대폰번호도 입력하여야 합니다.", 2, , True, False, True)
                tb휴대폰2.Focus()
                Exit Sub
            End If
        End If
        If tb성명2.Text.Trim.Length=0 then
            If tb휴대폰2.Text.Trim.Length>0 then
                util.SIGN("두번째 성명을 입력후 두번째 휴대폰번호를 입력하세요", 2, , True, False, True)
                tb성명2.Focus()
                Exit Sub
            End If
        End If
        IF tb거래처.Text.Trim.Length=0 then
            util.SIGN("거래처명란은 필수입력 항목입니다.", 2, , True, False, True)
            tb거래처.Focus()
            Exit Sub
        End If

        자료저장()
    End Sub

    ''' <summary>
    ''' Inserts or updates one registration from the input fields, then reloads the grid for the
    ''' selected schedule and refreshes the application-date list. bt저장 runs the field checks before
    ''' calling it.
    ''' </summary>
    Private Sub 자료저장()
        If Not util.CheckPassword3 Then Exit Sub
        Cursor = Cursors.WaitCursor

        Dim c As OleDbCommand
        Dim cnx As OleDbConnection

        cnx = New OleDbConnection(config.HostConnStr)
        cnx.Open()
        c = cnx.CreateCommand()


        ' OleDb binds parameters by position, not by name. The order of these Add calls must match
        ' the order of the placeholders in both SQL texts below.
        c.Parameters.Add("@p1", OleDbType.VarChar, 10).Value = util.drLEFT(cb교육신청일.Text, 10) '교육신청일
        c.Parameters.Add("@p2", OleDbType.VarChar, 10).Value = util.DTOC4(dt접수.Value, False) '접수일
        c.Parameters.Add("@p3", OleDbType.VarChar, 10).Value = tb상태.Text '상태
        c.Parameters.Add("@p4", OleDbType.VarChar, 20).Value = tb교통편.Text '교통편
        c.Parameters.Add("@p5", OleDbType.VarChar, 50).Value = tb성명1.Text '성명1
        c.Parameters.Add("@p6", OleDbType.VarChar, 50).Value = tb성명2.Text '성명2
        c.Parameters.Add("@p7", OleDbType.VarChar, 50).Value = tb휴대폰1.Text '휴대폰1
        c.Parameters.Add("@p8", OleDbType.VarChar, 50).Value = tb휴대폰2.Text '휴대폰2
        c.Parameters.Add("@p9", OleDbType.VarChar, 50).Value = tb이메일1.Text '이메일1
        c.Parameters.Add("@p10", OleDbType.VarChar, 50).Value = tb이메일2.Text '이메일2
        c.Parameters.Add("@p11", OleDbType.VarChar, 50).Value = tb생년월1.Text '생년월일1
        c.Parameters.Add("@p12", OleDbType.VarChar, 50).Value = tb생년월2.Text '생년월일2
        c.Parameters.Add("@p13", OleDbType.VarChar, 50).Value = tb거래처.Text '거래처
        c.Parameters.Add("@p14", OleDbType.VarChar, 50).Value = tb사업자번호.Text '사업자번호
        ' The amount is converted to a number before binding, because the column is bound as
        ' Decimal.
        c.Parameters.Add("@p15", OleDbType.Decimal).Value = util.drVAL(tb입금액.Text, True) '입금액
        c.Parameters.Add("@p16", OleDbType.VarChar, 50).Value = tb입금자.Text '입금자
        Dim chk As String = ""
        ' The payment column stores the text "완료" or "미입금". 그리드Click only checks the box for "완료".
        chk = chk & util.StrIF(ck입금완료.Checked, "완료", "미입금")
        chk = chk & util.StrIF(ck계산서완료.Checked, "", "")
        chk = chk & util.StrIF(ck교육이수증.Checked, "", "")
        c.Parameters.Add("@p17", OleDbType.VarChar, 50).Value = chk
        c.Parameters.Add("@p18", OleDbType.VarChar, 255).Value = tb비고.Text '비고
        ' The course place is not an input field. It comes from the form-level p교육장소.
        c.Parameters.Add("@p19", OleDbType.VarChar, 50).Value = p교육장소 '교육장소
        c.Parameters.Add("@p20", OleDbType.Integer).Value = p거래처코드 '거래처코드
        ' A new record is inserted when add mode is active or no record number is set. Otherwise
        ' the row with NO = 현재교육번호 is updated.
        If 신규입력 or 현재교육번호=0 Then
            ' Added only here, after @p20, so it binds to the last placeholder of the INSERT. The
            ' UPDATE leaves the original registrant unchanged.
            c.Parameters.Add("@p21", OleDbType.VarChar, 50).Value = config.xID '등록자
            c.CommandText =
                        "INSERT INTO M교육관리 " &
                        "(교육신청일,접수일,상태,교통편,성명1,성명2,휴대폰1,휴대폰2,이메일1,이메일2,생년월일1,생년월일2,거래처,사업자번호,입금액,입금자,입금완료,비고, " &
                        "교육일정,거래처코드,최초등록자) " &
                        "VALUES " &
                        "(@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18, " &
                        "@p19,@p20,@p21)"
        Else
            c.CommandText =
                "UPDATE M교육관리 SET " &
                "교육신청일=@p1, 접수일=@p2, 상태=@p3, 교통편=@p4, 성명1=@p5, 성명2=@p6, 휴대폰1=@p7, 휴대폰2=@p8, " &
                "이메일1=@p9, 이메일2=@p10, 생년월일1=@p11, 생년월일2=@p12, " &
                "거래처=@p13, 사업자번호=@p14, 입금액=@p15, 입금자=@p16, 입금완료=@p17, 비고=@p18, " &
                "교육일정=@p19, 거래처코드=@p20 " &
                "WHERE NO=" & 현재교육번호
        End If

        ' An error is only shown. The grid is still reloaded afterwards, so the screen shows what
        ' the database actually holds.
        Try
            c.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        F교육목록조회(cnx,"",util.drLEFT(cb교육일정.Text,10))
        Show교육일정(cnx)


        cnx.Close()

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Despite its name, this is wired to the grid's KeyUp: Escape pressed in the grid closes the
    ''' form.
    ''' </summary>
    Private Sub Form_KeyUp(sender As Object, e As KeyEventArgs) Handles fp.KeyUp
        Select Case e.KEYCODE
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
#End Region

#Region " 그리드 "

    Private Sub fp_KeyUp(sender As Object, e As KeyEventArgs)
        Select Case e.KEYCODE
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
#End Region

#Region " 교육일정 추가 "

    ''' <summary>
    ''' Loads the grid for the date in dt검색 (first 10 characters), leaving the input fields as they
    ''' are.
    ''' </summary>
    Private Sub bt읽기_Click(sender As Object, e As EventArgs) Handles bt읽기.Click
        Dim cnx As OleDbConnection
        cnx = New OleDbConnection(config.HostConnStr)
        cnx.Open()
        F교육목록조회(cnx,"",util.drLEFT(dt검색.Text,10))

        cnx.Close()
    End Sub

    Private Sub bt교육일추가_Click(sender As Object, e As EventArgs) Handles bt교육일추가.Click
        If Not util.CheckPassword3 Then Exit Sub

        Dim cnx as OleDbConnection
        Dim cmd as OleDbCommand

        ' Builds the same "date weekday" text used by the schedule list, so it can be compared
        ' with the existing items.
        Dim 문자열 As String = util.DTOC4(dt교육일정.Value, False) & " " & util.YOIL(dt교육일정.Value, False)
        ' An existing entry with exactly this text blocks the insert, so each course date appears
        ' only once.
        If cb교육일정.Items.Count > 0 AndAlso cb교육일정.Items.IndexOf(문자열) > -1 Then
            MsgBox("중복된 교육일정입니다. 추가되지 않았습니다.")
            Return
        End If

        ' 6 is vbYes.
        If MsgBox(dt교육일정.Text & " 로 신규 추가합니다.",vbYesNo,"확인")=vbYes Then
            cnx = New OleDbConnection(config.HostConnStr)
            cnx.Open()
            cmd=cnx.CreateCommand

            cmd.CommandText = "INSERT INTO M교육일정 " &
                              " (교육일시,교육장소,기초회계단계,강사,월,검색년도) "&
                              "VALUES " &
                              "(@p1,@p2,@p3,@p4,'EMPTY',@p5)"
            ' Only the first 10 characters, the date part, are stored. The weekday is left out.
            cmd.Parameters.Add("@p1", OleDbType.VarChar).Value = util.drLEFT(문자열,10)
            cmd.Parameters.Add("@p2", OleDbType.VarChar).Value = p교육장소
            ' The basic-accounting level is stored as the combo's index in text form, so changing
            ' the order of the combo items changes the meaning of stored values.
            cmd.Parameters.Add("@p3", OleDbType.VarChar).Value = CStr(cb기초회계.SelectedIndex)
            cmd.Parameters.Add("@p4", OleDbType.VarChar).Value = tb강사.Text
            ' The search year is the year of the course date.
            cmd.Parameters.Add("@p5", OleDbType.VarChar).Value = util.drLEFT(문자열,4)
            ' The schedule list is refreshed only after a successful insert, and the connection is
            ' closed on both success and failure.
            Try
                cmd.ExecuteNonQuery()
                Show교육일정(cnx)
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                cnx.Close()
            End Try
        End If
    End Sub
#End Region


End Class
