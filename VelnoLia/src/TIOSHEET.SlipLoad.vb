Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    Dim aodg As Boolean
    Dim m원래납품예정일 As DateTime
    ''' <summary>
    ''' In F_READ_JUN, when cfgFWORK is 8 and the slip kind is 1 or 3, n헤더거래처 and n헤더지점 take IL12RQ and
    ''' IL15RQ from the chosen row. They are then used as the customer and branch codes for the
    ''' header labels.
    ''' </summary>
    Dim n헤더거래처 As Integer
    Dim n헤더지점 As Integer

    ''' <summary>
    ''' Applies the pending edit in the active row. In commission mode it writes 변경열 into the packed
    ''' IL91_BIGO2 text. In unit mode it gets a new price and quantity from MAINUT3.S_EDIT. Either
    ''' way, a completed edit sets mUpdate, resets 변경여부 and redraws the row through GF_DISP.
    ''' </summary>
    Private Sub 단위전표읽음()
        Dim i As Integer = fpS.ActiveRowIndex
        If is사원수수료입력 Then
            ' The IL91_BIGO2 cell holds several values packed into one string, so it is decoded,
            ' only 사원수수료 is replaced, and the whole string is encoded back. For example, 변경열 "15"
            ' gives a commission of 15 in both the hidden cell and the 사원수수료 column.
            Dim s As String = fpS.Cells(i, f.pos("IL91_BIGO2", True, True)).Text
            Dim n As Integer = CInt(util.drVAL(fpS.Cells(i, f.pos("변경열", True, True)).Text, True))
            Dim IL91_BIGO2 = New IL91_BIGO2
            IL91_BIGO2.Decoding(s)
            IL91_BIGO2.사원수수료 = n
            fpS.Cells(i, f.pos("IL91_BIGO2", True, True)).Text = IL91_BIGO2.Encoding()
            fpS.Cells(i, f.pos("사원수수료", True, True)).Text = util.TRA(IL91_BIGO2.사원수수료, "0", "", -1, -1)
            OilUtil.F단위컬럼레코드(i)
        Else
            Dim nNo As Integer = CInt(fpS.Cells(i, f.pos("no", True, True)).Value)
            ' A 변경열 of 0 means no unit change, so the cursor moves to the next row and the row is
            ' not marked as updated.
            If fpS.Cells(i, f.pos("변경열", True, True)).Value = 0 Then
                GoNextRow(True, False)
                Exit Sub
            End If
            Dim sU단위 As String = fpS.Cells(i, f.pos("단위", True, True)).Text
            ' Clearing the unit empties the price, zeroes the quantity and redraws the row. This
            ' path returns before mUpdate and 변경여부 are touched.
            If sU단위 = "" Then
                fpS.Cells(i, f.pos("단가", True, True)).Text = ""
                fpS.Cells(i, f.pos("수량", True, True)).Text = CStr(0)
                GF_DISP(i, True, True)
                Exit Sub
            End If
            ' S_EDIT returns the price in element 0 and the quantity in element 1 for this item
            ' number and unit.
            Dim s() As String = MAINUT3.S_EDIT(nNo, sU단위, True, False)
            fpS.Cells(i, f.pos("단가", True, True)).Text = s(0)
            fpS.Cells(i, f.pos("수량", True, True)).Text = s(1)
        End If
        mUpdate = True
        fpS.Cells(i, f.pos("변경여부", True, True)).Text = "0"
        GF_DISP(i, True, True)
    End Sub
    ''' <summary>
    ''' Handles Enter or right-arrow in the grid: the active row's edit is applied before isExit
    ''' runs.
    ''' </summary>
    Private Sub Enter_OR_Right()
        Dim i As Integer = fpS.ActiveRowIndex
        Call 단위전표읽음()
        Call isExit()
    End Sub
    ''' <summary>
    ''' Enter in the customer box counts as leaving it: the key is swallowed, aodg is cleared and
    ''' the validation handler runs at once.
    ''' </summary>
    Private Sub tb상호_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb상호.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            aodg = False
            tb상호_Validated(sender, e)
        End If
    End Sub
    Private Sub tb사원_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb사원.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            tb사원_Validated(sender, e)
        End If
    End Sub
    Private Sub tb지판_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb지판.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            ' Like the customer box, Enter clears aodg before branch validation. The salesperson
            ' box leaves aodg unchanged.
            aodg = False
            tb지판_Validated(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' The connection is opened only for the F전표보호 check. It is closed on both outcomes before
    ''' tUIBinding, and the grid is updated only when the check passes.
    ''' </summary>
    Private Sub bt불러오기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt불러오기.Click
        F셀내용복구()
        Me.Cursor = Cursors.WaitCursor
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        Dim b As Boolean = F전표보호(conn, False)
        If b = False Then
            conn.Close()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        conn.Close()
        Dim t As Boolean = F전표열기(True, True)
        F합계줄표시()
        Me.Cursor = Cursors.Arrow
    End Sub
#Region "전표읽기"

    ''' <summary>
    ''' Reads the IL91 rows for mDate and the number in UpDownNO and picks one row and a slip kind
    ''' from its CC code. It then fills customer, branch, salesperson and IL93 order fields. It
    ''' returns True only when a row was chosen and the fixed-salesperson check passed.
    ''' </summary>
    Private Function F_READ_JUN(ByVal conn As System.Data.OleDb.OleDbConnection) As Boolean
        Me.Cursor = Cursors.WaitCursor
        mJunNo = UpDownNO.Value
        Dim s As String = "select * from IL91 where iljarq ='" & mDate & "'" & " and junno=" & mJunNo
        Dim dt As DataTable
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim n과세구분 As Integer
        Try
            da = New System.Data.OleDb.OleDbDataAdapter(s, conn)
            dt = New DataTable
            da.Fill(dt)
        Catch e As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(e.Message)
        End Try
        ' The first pass takes the first row whose CC is a main kind and keeps that code as it is.
        ' For example, rows with CC 5 and then 3 give row 2 and kind 3, because 5 is not in this
        ' list.
        Dim mRow As Integer = -1
        For i As Integer = 0 To dt.Rows.Count - 1
            n과세구분 = dt.Rows(i)("CC")
            Dim na() As Integer = New Integer() {1, 2, 3, 4, 7, 8, 10, 14, 13, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 32}
            If util.ASCAN(na, n과세구분) > -1 Then '순서가중요함
                InWorkKind = n과세구분
                mRow = i
                If (config.cfgFWORK = 8 And (InWorkKind = 1 Or InWorkKind = 3)) Then
                    n헤더거래처 = dt.Rows(i)("IL12RQ")
                    n헤더지점 = dt.Rows(i)("IL15RQ")
                End If
                Exit For
            End If
        Next
        ' Fallback when no main-kind row exists: the first row with a known code is mapped to a
        ' main kind. For example, 5, 9 and 11 become 3, 6 and 12 become 4, 99 becomes 15, 28
        ' becomes 22 and 31 becomes 23. Code 98 becomes 20 when CC결제액 is positive, otherwise 16.
        If mRow = -1 Then
            For i As Integer = 0 To dt.Rows.Count - 1 '처음주종기준으로읽음
                n과세구분 = dt.Rows(i)("CC")
                Dim na() As Integer = New Integer() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 14, 13, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 31, 32, 99, 98}
                If util.ASCAN(na, n과세구분) > -1 Then
                    Select Case n과세구분
                        Case 1, 2, 10, 13
                            InWorkKind = n과세구분
                        Case 3, 5, 9, 11
                            InWorkKind = 3
                        Case 4, 6, 12
                            InWorkKind = 4
                        Case 14, 17, 18, 19, 21, 24, 25, 26, 27, 32
                            InWorkKind = n과세구분
                        Case 15, 99
                            InWorkKind = 15
                        Case 16
                            InWorkKind = 16
                        Case 20
                            InWorkKind = n과세구분
                        Case 98
                            If dt.Rows(i)("CC결제액") > 0 Then
                                InWorkKind = 20
                            Else
                                InWorkKind = 16
                            End If
                        Case 22, 28
                            InWorkKind = 22
                        Case 23, 31
                            InWorkKind = 23
                        Case 7
                            InWorkKind = n과세구분
                            For k As Integer = 0 To dt.Rows.Count - 1
                                If dt.Rows(i)("CC") = 8 Then
                                    InWorkKind = 8
                                    mRow = k
                                    Exit For
                                End If
                            Next
                            If InWorkKind = 8 Then Exit For
                        Case 8
                            InWorkKind = n과세구분
                    End Select
                    mRow = i
                    If (config.cfgFWORK = 8 And (InWorkKind = 1 Or InWorkKind = 3)) Then
                        n헤더거래처 = dt.Rows(i)("IL12RQ")
                        n헤더지점 = dt.Rows(i)("IL15RQ")
                    End If
                    Exit For
                End If
            Next
        End If
        If mRow > -1 Then
            ' InWork comes from the parallel array ILUTIL.aInWork at the index where InWorkKind
            ' sits in aInWorkKind.
            Dim n위치 As Integer = util.ASCAN(ILUTIL.aInWorkKind, InWorkKind)
            InWork = ILUTIL.aInWork(n위치)
            mCust = dt.Rows(mRow)("cust")
            ' n과세구분 still holds the raw CC of the chosen row, so the branch is tested against
            ' codes such as 28 or 98 rather than the mapped kind.
            Dim n지판업소() As Integer = New Integer() {17, 18, 19, 20, 22, 23, 26, 27, 28, 31, 98}
            If util.ASCAN(n지판업소, n과세구분) > -1 Then
                mJi = dt.Rows(mRow)("IL91JI")
            Else
                mJi = 0
            End If
            ' With cfgFJUNINP17 set to 3, the slip's salesperson is ignored and mSa stays 0.
            If config.cfgFJUNINP17 = 3 Then
                mSa = 0
            Else
                mSa = dt.Rows(mRow)("sa")
            End If
            ' When a fixed salesperson is configured, a slip that belongs to a different nonzero
            ' salesperson is refused. For example, with a fixed value of 5 and a slip sa of 7, a
            ' warning is shown and False is returned. A slip sa of 0 passes.
            If config.x사원고정 > 0 AndAlso mSa <> config.x사원고정 And mSa > 0 Then
                Me.Cursor = Cursors.Arrow
                util.SIGN("전표 사원과 다릅니다.", 2, "주의", True, False, True)
                Return False
            End If

            tb비고1.Text = ""
            tb비고2.Text = ""
            tb송장.Text = ""
            ' With MAINWORK "VANGO" no IL93 read happens, so the notes and invoice stay empty.
            If config.MAINWORK <> "VANGO" Then
                s = "select * from IL93 where iljarq ='" & util.YEAR4(mDate) & "' and jeptype=" & CStr(InWorkKind) & " and junno=" & CStr(mJunNo) & " and cust=" & CStr(mCust)
                da = New System.Data.OleDb.OleDbDataAdapter(s, conn)
                dt = New DataTable
                da.Fill(dt)
                ' Order number and delivery date are loaded only when svFS_BALJU is at least 1 and
                ' the kind is in this list. Other kinds take just the notes and invoice from IL93.
                If config.svFS_BALJU >= 1 And util.ASCAN(New Integer() {1, 2, 3, 4, 13, 16, 17, 18, 20, 21, 22, 23}, InWorkKind) > -1 Then
                    If dt.Rows.Count > 0 Then
                        tb주문번호.Text = util.NullToStr(dt.Rows(0)("CC주문번호"))
                        Dim sB1 As String = util.NullToStr(dt.Rows(0)("CC납품요청시간"))
                        ' CC납품요청시간 holds two 8-character parts, at positions 1 and 10. Only the
                        ' first part sets the delivery-date picker.
                        Dim n시작 As String = util.SUBS(sB1, 1, 8)
                        Dim n종료 As String = util.SUBS(sB1, 10, 8)
                        dt납품예정일.Value = util.CTOD(n시작)
                        tb비고1.Text = util.NullToStr(dt.Rows(0)("비고1")).TrimEnd
                        tb비고2.Text = util.NullToStr(dt.Rows(0)("비고2")).TrimEnd
                        tb송장.Text = util.NullToStr(dt.Rows(0)("송장")).TrimEnd
                    Else
                        If util.ASCAN(New Integer() {13, 14, 21}, InWorkKind) > -1 Then
                            ' The generated order number is the date text, a dash and the slip
                            ' number zero-padded to five digits, so slip 42 ends in "-00042".
                            tb주문번호.Text = util.STRT(mDate) & "-" & util.STRZERO(mJunNo, 5)
                        Else
                            tb주문번호.Text = ""
                        End If
                        tb비고1.Text = ""
                        tb비고2.Text = ""
                        tb송장.Text = ""
                        dt납품예정일.Value = config.x가상시계
                    End If
                    ' m원래납품예정일 keeps the delivery date as loaded. mUpdate is cleared so that filling
                    ' the fields does not count as a user edit.
                    m원래납품예정일 = dt납품예정일.Value
                    mUpdate = False
                ElseIf dt.Rows.Count > 0 Then
                    tb비고1.Text = util.NullToStr(dt.Rows(0)("비고1")).TrimEnd
                    tb비고2.Text = util.NullToStr(dt.Rows(0)("비고2")).TrimEnd
                    tb송장.Text = util.NullToStr(dt.Rows(0)("송장")).TrimEnd
                End If
            End If
            ' For each party that was found, the entry box is hidden and a label shows the name
            ' instead. The branch is read first, so its 단가등급 wins; the customer's grade is used
            ' only while the value is still negative.
            If (mJi > 0) Then
                mJiName = DBUtil.GuraeRead("country", mJi, False, False)
                mCust단가등급 = DBUtil.GuraeRead("cust_guup", mJi, False, False)
                tb지판.Text = mJiName
                tb지판.Visible = False
                lb지판.Text = mJiName
                lb지판.Visible = True
            End If
            If (mCust > 0) Then
                mCustName = DBUtil.GuraeRead("cust_name", mCust, False, False)
                If mCust단가등급 < 0 Then mCust단가등급 = DBUtil.GuraeRead("cust_guup", mCust, False, False)
                tb상호.Text = mCustName
                tb상호.Visible = False
                lb상호.Text = util.Label_Amp_And(mCustName)
                lb상호.Visible = True
            End If
            If (mSa > 0) Then
                mSaName = DBUtil.SaRead("sawon_name", mSa, False)
                tb사원.Text = mSaName
                tb사원.Visible = False
                lb사원.Text = mSaName
                lb사원.Visible = True
            End If
            ' When cfgFWORK is 8 and the kind is 1 or 3, the labels are overwritten: customer from
            ' n헤더거래처, branch from n헤더지점, and the salesperson label shows the saup_name for mCust. A
            ' zero code blanks its label.
            If (config.cfgFWORK = 8 And (InWorkKind = 1 Or InWorkKind = 3)) Then
                If n헤더거래처 > 0 Then
                    lb상호.Text = util.Label_Amp_And(DBUtil.GuraeRead("cust_name", n헤더거래처, False, False))
                Else
                    lb상호.Text = ""
                End If
                If n헤더지점 > 0 Then
                    lb지판.Text = DBUtil.GuraeRead("country", n헤더지점, False, False)
                Else
                    lb지판.Text = ""
                End If
                lb사원.Text = DBUtil.GuraeRead("saup_name", mCust, False, False)
            End If
            Me.Cursor = Cursors.Arrow
            F헤더버튼설정()
            Return True
        Else
            Me.Cursor = Cursors.Arrow
            Return False
        End If
    End Function
    ''' <summary>
    ''' Loads a slip for editing: F_READ_JUN picks the kind, and a permission is checked for that
    ''' kind. The combo is set to the matching entry without its usual load flags, the rows are
    ''' read, and edit mode and per-cell edit settings are applied. n자료수 is passed to F전표읽기 and then
    ''' used to lock the loaded rows.
    ''' </summary>
    Public Sub PDAprint(ByVal conn As System.Data.OleDb.OleDbConnection, Optional ByRef n자료수 As Integer = -1, Optional ByVal n과세구분 As Integer = -1)

        Dim b As Boolean = F_READ_JUN(conn)
        If b = False Then
            util.SIGN("전표가 없습니다.", 2, "주의", True, False, True)
            Exit Sub
        End If
        Dim n주종 As Integer = util.ASCAN(ILUTIL.aInWorkKind, InWorkKind)
        ' The permission item follows the kind's position. Positions 1 to 20 use that number under
        ' IL1400, 21 uses IL1400 item 16, and 22 and 23 use IL7000 item 3. For example, position
        ' index 4 checks ("IL1400", 5).
        Select Case n주종 + 1
            Case Is <= 20
                If config.ChkPass("IL1400", n주종 + 1, "") = False Then
                    util.SIGN("전표수정:" & "권한이 있는 사용자가 아닙니다.", 2, "주의", True, False, True)
                    Exit Sub
                End If
            Case 21
                If config.ChkPass("IL1400", 16, "") = False Then
                    util.SIGN("전표수정:" & "권한이 있는 사용자가 아닙니다.", 2, "주의", True, False, True)
                    Exit Sub
                End If
            Case 22, 23
                If config.ChkPass("IL7000", 3, "") = False Then
                    util.SIGN("전표수정:" & "권한이 있는 사용자가 아닙니다.", 2, "주의", True, False, True)
                    Exit Sub
                End If
        End Select
        ' These early exits close the connection the caller passed in.
        If n주종 = -1 Then
            conn.Close()
            util.SIGN("단납구분↓수정" & InWorkKind, 2, "주의", True, False, True)
            Exit Sub
        End If
        ' The kind's original combo key is looked up in the product combo list to find the index
        ' to select.
        Dim sC원본 As String = ILUTIL.aComKind원본(n주종)
        Dim nC변환 As Integer = util.StrASCAN(ILUTIL.aComKind제품별콤보, sC원본)
        If nC변환 = -1 Then
            conn.Close()
            util.SIGN("콤보없음!!" & sC원본, 2, "주의", True, False, True)
            Exit Sub
        End If
        ' isFormLoad and aode are False only while SelectedIndex changes, and both are set back to
        ' True afterwards.
        isFormLoad = False
        aode = False
        cb입력구분.SelectedIndex = nC변환
        aode = True
        isFormLoad = True
        F전표읽기(conn, "", n자료수, -1)
        EditMode(conn, True, False)
        If n자료수 > 0 Then
            ' Without 제품별전표 item 26, every column of the loaded rows 0 to n자료수-1 is locked, while
            ' rows added after them stay editable.
            If config.ChkPass("제품별전표", 26, "") = False Then
                fpS.Cells(0, 0, n자료수 - 1, fpS.ColumnCount - 1).Locked = True
            End If
        End If
        F전표합계표시(conn)
        bt상호.Enabled = False
    End Sub
    ''' <summary>
    ''' Batch price update for several slips on one date: after a single FormLoad, each slip number
    ''' is put into UpDownNO and loaded through F전표열기. Its prices are then recalculated by
    ''' OilUtil.F단가재처리 and the slip is saved.
    ''' </summary>
    Public Sub ctm단가재계산저장(ByVal c선택날짜 As String, ByVal al선택 As ArrayList)
        FormLoad()
        For i As Integer = 0 To al선택.Count - 1
            dt날짜.Value = util.CTOD(c선택날짜)
            mDate = util.DTOC(dt날짜.Value, False, 0)
            mJunNo = al선택.Item(i)
            UpDownNO.Value = mJunNo
            F전표열기(True, False)

            OilUtil.F단가재처리(False, True, False, False, False) '금액재계산
            SaveData(False, False)
        Next
    End Sub
#End Region
End Class
