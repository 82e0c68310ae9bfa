Partial Public Class XMEMO
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the sheet that bt수정_Click edits: True selects Fps개인메모, False selects fps대화.
    ''' </summary>
    Private is개인메모선택 As Boolean

    ''' <summary>
    ''' Fills the shared list xMEMOS개인팝업대상 with the current user's flagged memo numbers in ascending
    ''' order; popup개인팝업띄우기 reads that list, so it must run after this.
    ''' </summary>
    Shared Sub popup개인팝업대상_읽기()
        Dim oCMD As OleDb.OleDbDataAdapter
        Dim cn As OleDb.OleDbConnection
        Dim DT As DataTable

        Dim RR As Integer
        ' Quotes in xID are doubled, so an id such as O'Neil becomes O''Neil inside the SQL
        ' literal.
        Dim strSQL As String = "SELECT memo_no FROM xmemo where prog_gb = 'Y'and loc = '개인'and user_id = '" & Replace(xID, "'", "''") & "' ORDER BY memo_no "
        '20181215 실시간 메모팝업 수정
		If XDB = "MSSQL" Then
            ' The whole statement is lowercased, and that includes the quoted user id, so 'AB' is
            ' sent as 'ab'.
            strSQL = STRT(strSQL.ToLower, "시작1", "시작1")
        End If
        cn = New OleDb.OleDbConnection(ConnStr)
        ' The connection is never opened here, so Fill opens it itself and closes it again once it
        ' finishes.
        oCMD = New OleDb.OleDbDataAdapter(strSQL, cn)

        DT = New DataTable
        Try
            oCMD.Fill(DT)

            '일단 로딩해놓고...
            xMEMOS개인팝업대상 = New ArrayList
            For RR = 0 To DT.Rows.Count - 1
                xMEMOS개인팝업대상.Add(DT.Rows(RR).Item(0))
            Next

            ' The flag is only ever set True here. An empty result leaves it at whatever value it
            ' had before.
            If xMEMOS개인팝업대상.Count > 0 Then
                is금일첫XMEMO개인팝업요청 = True
            End If

        Catch ex As Exception
            ' The error is reported and swallowed, so the caller continues and the list keeps its
            ' previous contents.
            F에러리포트("개인메모팝업조회" & ex.Message, "팝업조회_개인메모오류", False)
        End Try
    End Sub


    ''' <summary>
    ''' Opens each listed memo in order through XMEMO등록 with "요청". If the list was never loaded,
    ''' .Count throws and the handler below reports it. An exception part way through skips the
    ''' remaining memos.
    ''' </summary>
    Shared Sub popup개인팝업띄우기()
        Dim nMemoNo As Integer
        Dim RR As Integer

        Try
            For RR = 0 To xMEMOS개인팝업대상.Count - 1
                ' The ArrayList item comes from column 0 of the query and is converted implicitly
                ' to Integer.
                nMemoNo = xMEMOS개인팝업대상.Item(RR)
                XMEMO등록(nMemoNo, "요청")
            Next
        Catch ex As Exception
            F에러리포트("개인메모팝업오류" & ex.Message, "팝업오류_개인메모", False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs one query for the chosen date and fills both grids from it. A non-empty strKEY also
    ''' narrows the rows by substring. A caller may pass an open connection; Nothing makes the
    ''' method open its own.
    ''' </summary>
    Private Sub XMEMO개인조회(ByVal cn As OleDb.OleDbConnection, Optional ByVal strKEY As String = "")
        Me.Cursor = Cursors.WaitCursor
        Dim oCMD As OleDb.OleDbDataAdapter
        Dim DT As DataTable
        Dim notesDT As DataTable
        Dim atfoundrowsO As DataRowView
        Dim A As String = ""
        Dim nMemoNo As Integer
        Dim nReadCount As Integer
        Dim nMemoNO_OLD As Integer
        Dim r As Integer
        Dim notesFOUND As Integer
        Dim strSQL As String

        ' An empty key leaves out the text match entirely, so every memo for the date is listed.
        If strKEY <> "" Then
            ' The escaped key is wrapped in % on both sides and matched against memo text, memo
            ' number and project name.
            strSQL = "memo_no,sysd, memo From xmemo where prog_gb = 'Y'and loc = '개인'and user_id = '" & Replace(xID, "'", "''") & "' and sysd = '" & Replace(xID, "'", "''") & "'" & DTOC4(dt1.Value, False) & "and (memo like '%" & Replace(strKEY, "'", "''") & "%' or memo_no like '%" & Replace(strKEY, "'", "''") & "%' or proj_name like '%" & Replace(strKEY, "'", "''") & "%')"
        Else
            strSQL = "memo_no,sysd,memo From xmemo where prog_gb = 'Y'and loc = '개인'and user_id = '" & Replace(xID, "'", "''") & " 'and sysd = '" & Replace(xID, "'", "''") & "'" & DTOC4(dt1.Value, False) & ""
        End If

        If cn Is Nothing Then
            cn = New OleDb.OleDbConnection(ConnStr)
            cn.Open()
        End If

        ' Loads every memo's number and reg_count. Sorting by memo_no below is what lets
        ' DefaultView.Find look a memo up by its number.
        oCMD = New OleDb.OleDbDataAdapter("SELECT memo_no, reg_count FROM xmemo ORDER BY memo_no", cn)
        notesDT = New DataTable

        oCMD.Fill(notesDT)
        If notesDT.Rows.Count > 0 Then
            ' Find needs a Sort to be set; it is only set when rows exist, which is why every Find
            ' call is guarded by the same row count.
            notesDT.DefaultView.Sort = "memo_no"
        End If

        oCMD = New OleDb.OleDbDataAdapter(strSQL, cn)

        DT = New DataTable

        oCMD.Fill(DT)

        'XMEMO
        DT.DefaultView.RowFilter = ""

        ' Resetting to 0 before sizing drops the rows of any previous search.
        fps대화.RowCount = 0
        fps대화.RowCount = DT.DefaultView.Count

        For r = 0 To DT.DefaultView.Count - 1
            atfoundrowsO = DT.DefaultView.Item(r)
            fps대화.Cells(r, atws.pos("IDX_xm", True, True)).Text = atfoundrowsO.Item("memo_no")

            fps대화.Cells(r, atws.pos("IDX_xs", True, True)).Text = atfoundrowsO.Item("sysd")
            fps대화.Cells(r, atws.pos("IDX_xic", True, True)).Text = atfoundrowsO.Item("memo")

            A = NullToStr(atfoundrowsO.Item("et"))
            ' Removes the phrase that carries the current user's id from the et text before it is
            ' shown.
            A = STRT(A, "아이디" & xID & "님이 읽었음.", "")

            fps대화.Cells(r, atws.pos("et확인", True, True)).Text = STRT(SUBS(A, 1, A.Length - 1), "누르시오.", "")
            fps대화.Cells(r, atws.pos("IDX_xc", True, True)).Value = atfoundrowsO.Item("complete")

            fps대화.Cells(r, atws.pos("IDX_xn", True, True)).Text = atfoundrowsO.Item("proj_name")

            '20181215 실시간 메모팝업 수정
            nMemoNo = atfoundrowsO.Item("memo_no")                 '메모번호

            nReadCount = Convert.ToInt32(NullToNum(atfoundrowsO.Item("reg_count")))      '읽은 회수

            ' In either branch nMemoNO_OLD ends up equal to nMemoNo, because Find matches on
            ' memo_no itself. For example, memo 57 yields 57 whether or not it is found.
            If notesDT.Rows.Count > 0 Then
                notesFOUND = notesDT.DefaultView.Find(nMemoNo)
                If notesFOUND > -1 Then
                    nMemoNO_OLD = notesDT.DefaultView.Item(notesFOUND).Item("memo_no")
                Else
                    nMemoNO_OLD = nMemoNo
                End If
            Else
                nMemoNO_OLD = nMemoNo
            End If

            fps대화.Cells(r, atws.pos("IDX_no", True, True)).Value = atfoundrowsO.Item("k2")

            fps대화.Cells(r, atws.pos("읽은회수", True, True)).Value = nReadCount
            fps대화.Cells(r, atws.pos("이전번호", True, True)).Value = nMemoNO_OLD

            ' A project name starting with "#" is shown as the client label. It turns red only
            ' when the row's user_id is the current user.
            If drLEFT(atfoundrowsO.Item("proj_name"), 1) = "#" Then
                fps대화.Cells(r, atws.pos("IDX_xn", True, True)).Text = "클라이언트"
                If atfoundrowsO.Item("user_id") = xID Then
                    fps대화.Cells(r, atws.pos("IDX_xm", True, True)).ForeColor = Color.Red
                    fps대화.Cells(r, atws.pos("IDX_xk", True, True)).ForeColor = Color.Red
                End If
            End If

            ' A "Z" at position 65 of the memo text replaces the displayed text with the notice
            ' label.
            If SUBS(atfoundrowsO.Item("memo"), 65, 1) = "Z" Then
                fps대화.Cells(r, atws.pos("IDX_xic", True, True)).Text = "!!공지!!"
            End If

            ' A "1" at position 85 of TEXTFORMAT colours the IDX_xk cell blue.
            If SUBS(atfoundrowsO.Item("TEXTFORMAT"), 85, 1) = "1" Then
                fps대화.Cells(r, atws.pos("IDX_xk", True, True)).ForeColor = Color.Blue
            End If

            atfoundrowsO = Nothing
        Next

        'MEMO_NOTE
        DT.DefaultView.RowFilter = "proj_name LIKE '%'"

        Fps개인메모.RowCount = 0
        Fps개인메모.RowCount = DT.DefaultView.Count

        For r = 0 To DT.DefaultView.Count - 1
            atfoundrowsO = DT.DefaultView.Item(r)

            Fps개인메모.Cells(r, atws.pos("ID_MEMONO", True, True)).Text = atfoundrowsO.Item("memo_no")
            Fps개인메모.Cells(r, atws.pos("ID_SYSD", True, True)).Text = atfoundrowsO.Item("sysd")
            Fps개인메모.Cells(r, atws.pos("ID_MEMO", True, True)).Text = atfoundrowsO.Item("memo")

            A = NullToStr(atfoundrowsO.Item("et"))

            Fps개인메모.Cells(r, atws.pos("ID_ET", True, True)).Text = STRT(SUBS(A, 1, A.Length - 1), "누르시오.", "")

            Fps개인메모.Cells(r, atws.pos("ID_COMPLETE", True, True)).Value = atfoundrowsO.Item("complete")
            Fps개인메모.Cells(r, atws.pos("ID_PROJ_NAME", True, True)).Text = atfoundrowsO.Item("proj_name")

            nMemoNo = atfoundrowsO.Item("memo_no")                 '메모번호

            nReadCount = Convert.ToInt32(NullToNum(atfoundrowsO.Item("reg_count")))      '읽은 회수

            If notesDT.Rows.Count > 0 Then
                notesFOUND = notesDT.DefaultView.Find(nMemoNo)
                If notesFOUND > -1 Then
                    nMemoNO_OLD = notesDT.DefaultView.Item(notesFOUND).Item("memo_no")
                Else
                    nMemoNO_OLD = nMemoNo
                End If
            Else
                nMemoNO_OLD = nMemoNo
            End If

            Fps개인메모.Cells(r, atws.pos("ID_CLIENT", True, True)).Value = atfoundrowsO.Item("k2")

            Fps개인메모.Cells(r, atws.pos("읽은회수", True, True)).Value = nReadCount
            Fps개인메모.Cells(r, atws.pos("이전번호", True, True)).Value = nMemoNO_OLD

            If drLEFT(atfoundrowsO.Item("proj_name"), 1) = "#" Then
                Fps개인메모.Cells(r, atws.pos("ID_PROJ_NAME", True, True)).Text = "클라이언트"
                If atfoundrowsO.Item("user_id") = xID Then
                    Fps개인메모.Cells(r, atws.pos("ID_MEMONO", True, True)).ForeColor = Color.Red
                    Fps개인메모.Cells(r, atws.pos("ID_CLIENT", True, True)).ForeColor = Color.Red
                End If
            End If

            If SUBS(atfoundrowsO.Item("memo"), 65, 1) = "Z" Then
                Fps개인메모.Cells(r, atws.pos("ID_MEMO", True, True)).Text = "!!공지!!"
            End If

            If SUBS(atfoundrowsO.Item("TEXTFORMAT"), 85, 1) = "1" Then
                Fps개인메모.Cells(r, atws.pos("ID_MEMO", True, True)).ForeColor = Color.Blue
            End If

            atfoundrowsO = Nothing
        Next

        Dim Sort(0) As FarPoint.Win.Spread.SortInfo
        ' Passing False sorts descending. The same IDX_xk index is applied to both sheets, so both
        ' grids must share that column position.
        Sort(0) = New FarPoint.Win.Spread.SortInfo(atws.pos("IDX_xk", True, True), False, Collections.Comparer.Default)
        fps대화.SortRows(0, fps대화.RowCount, Sort)
        Fps개인메모.SortRows(0, Fps개인메모.RowCount, Sort)

        ' The first cell is activated only when the query returned rows, so an empty result leaves
        ' no selection.
        If DT.Rows.Count > 0 Then
            fps대화.SetActiveCell(0, 0)
            fps대화.AddSelection(0, 0, 1, 1)
        End If
        ' There is no Try in this method, so the arrow cursor comes back only when every call
        ' above completes.
        Me.Cursor = Cursors.Arrow

    End Sub


    '20181215 실시간 메모팝업 수정
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        ' Passing Nothing opens a fresh connection on each search, and empty text lists the whole
        ' date.
        XMEMO개인조회(Nothing, tb검색.Text)
        fp대화.Focus()
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Enter runs the same search as the button; e is passed through as plain EventArgs.
        If e.KeyValue = Keys.Enter Then
            bt검색_Click(sender, e)
        End If
    End Sub


    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Close()
    End Sub

    'XMEMO에서 확인 클릭시 수정하기.
    Private Sub fp대화_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp대화.CellDoubleClick

        ' Without this check, an empty grid would index a nonexistent row.
        If fps대화.RowCount = 0 Then Exit Sub

        Dim nRowIDX As Integer = fps대화.ActiveRowIndex

        '20181215 실시간 메모팝업 수정
        Dim xChk As String = fps대화.Cells(nRowIDX, atws.pos("IDX_xi", True, True)).Text
        ' Rows whose IDX_xi text equals the current user go to editing; every other row goes to
        ' bt대화창_Click.
        If xChk = xID Then
            bt수정_Click(sender, e)
        Else
            bt대화창_Click(sender, e)
        End If

    End Sub

    '20181215 실시간 메모팝업 수정
    Private Sub fp대화_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp대화.EnterCell
        Dim nRowIDX As Integer = fps대화.ActiveRowIndex

    End Sub

    '20181215 실시간 메모팝업 수정
    '신규등록
    Private Sub bt추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt추가.Click
        ' When the capacity check fails, no form opens.
        If is데모용량범위내("메모", "") = False Then
            Exit Sub
        End If
        Dim fn As New XMEMO_editNew
        ' Show is non-modal, so this handler returns at once without waiting for the new memo.
        fn.Show()
    End Sub

    '20181215 실시간 메모팝업 수정
    Private Sub bt수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt수정.Click
        Dim nMemoNo As Integer          'MemoNo. 클라이언트 번호
        Dim fps_Chk As FarPoint.Win.Spread.SheetView

        '20180619 노트 #789 보완
        If is개인메모선택 = True Then 'Fps개인메모 체크 ture 이면
            fps_Chk = Fps개인메모
        Else 'fps대화 체크시
            fps_Chk = fps대화
        End If

        ' Guards against reading ActiveRowIndex on an empty sheet.
        If fps_Chk.RowCount = 0 Then Exit Sub


        Dim nRowIDX As Integer = fps_Chk.ActiveRowIndex

        ' The cell Value is converted implicitly to Integer.
        nMemoNo = fps_Chk.Cells(nRowIDX, atws.pos("ID_MEMONO", True, True)).Value

        '20180619 노트 #789 보완
        If xID <> fps_Chk.Cells(nRowIDX, atws.pos("ID_USER_ID", True, True)).Text Then
            MsgBox("타인의 메모는 수정할 수 없습니다. [확인]버튼을 사용하거나 [추가]버튼을 이용하여 답글을 등록하십시요.")
            Exit Sub
        End If

        '사내보안 USE 20150714 for 문의처리
        If chkAutokey(nMemoNo, False) = False Then
            MsgBox("권한이 없습니다.")
            ' Reloads the list with no key after a refusal, which also clears any active search
            ' filter.
            XMEMO개인조회(Nothing)
            Exit Sub
        End If

        ' Reached only when the row belongs to the current user and chkAutokey allows it.
        XMEMO등록(nMemoNo, "수정")
    End Sub
End Class
