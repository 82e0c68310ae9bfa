Option Strict Off
Option Explicit On
Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' fmi, fmk and fml work together. Rows are found with fml.Find, edited through fml's row
    ''' indexer, and saved by calling fmi.Update(fmk). An edit is written to the database only
    ''' when that Update call runs.
    ''' </summary>
    Private fmi As System.Data.OleDb.OleDbDataAdapter
    Private fmk As System.Data.DataTable
    Private fml As System.Data.DataView

#Region "폼 시작"

    ''' <summary>
    ''' On each tick, when m로드완료 is True and the 자동갱신 menu item is checked, Timer1_Tick reruns F목록읽기(0). It
    ''' then stops and restarts Timer1, so the next interval is counted from the end of the
    ''' refresh rather than from the previous tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m로드완료 = False Then Exit Sub
        If Me.ctm자동갱신.Checked = True Then
            m로드완료 = False
            Call F목록읽기(0)
            Me.Timer1.Stop()
            Me.Timer1.Start()
            m로드완료 = True
        End If

    End Sub

#End Region

#Region "상호 조회"

    ''' <summary>
    ''' Searches dt_history for company names that contain tb상호's text anywhere, newest first.
    ''' Single quotes are doubled so a name such as O'Neil stays inside the SQL string literal.
    ''' </summary>
    Private Sub bt상호_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상호.Click
        p검색조건 = 0
        pSQL검색 = "SELECT dt_history.D_DATE, dt_history.D_telno1," & ControlChars.CrLf & _
"  dt_history.d_company, dt_history.D_RECUSER " & ControlChars.CrLf & _
"  FROM dt_history" & ControlChars.CrLf & _
"  WHERE (((dt_history.d_company) Like '%" & Replace(tb상호.Text, "'", "''") & "%'))order by DT_HISTORY.D_DATE desc"
        Call F목록읽기(0)

    End Sub

#End Region

#Region "업체이력 상세내용"

    ''' <summary>
    ''' Opens GUR_HIS as a modal dialog for the active row's 이력no. A zero or negative number
    ''' goes to bt상호검색_Click instead, which runs the company search on the active row.
    ''' </summary>
    Private Sub ctm최근거래현황_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm최근거래현황.Click
        '이력번호가  있음
        Dim 이력no As Integer
        ' ctm최근거래현황_Click always uses ActiveRowIndex, which is why Fp_CellClick moves the active cell to the
        ' clicked row before calling it.
        Dim 현재행 As Integer = Me.FpS.ActiveRowIndex
        이력no = Me.FpS.Cells(현재행, m주그리드.pos("이력no", True, True)).Value
        ' Under Option Strict Off, an empty 이력no cell converts to 0, so such rows take the
        ' search path.
        If 이력no > 0 Then
            Dim DX As GUR_HIS
            DX = New GUR_HIS(이력no, 0)
            DX.MinimizeBox = False
            DX.ShowDialog()
        Else
            bt상호검색_Click(sender, e)
        End If

    End Sub

#End Region

#Region "FP_CELLCLICK"

    ''' <summary>
    ''' Every click clears cb거래처. A right click also opens the row's details through ctm최근거래현황_Click. Every
    ''' click then rebuilds FpS세부 from the FpS rows whose 번호2 text is found in one of the pieces
    ''' of the clicked row's 거래처번호.
    ''' </summary>
    Private Sub Fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick

        Me.cb거래처.Items.Clear()
        Me.cb거래처.Text = ""
        If Me.FpS.RowCount = 0 Then Exit Sub
        Dim 이력no As Integer
        Dim 세부행 As Integer
        Dim 전화번호() As String
        Dim h1 As String = ""
        Dim h1시작 As Integer
        Dim h1시작끝 As Integer
        Dim 현재행 As Integer = e.Row '현재행저장
        Dim 업체전화 As String
        Dim 거래처번호 As String
        Dim 번호 As String
        Dim ky As Integer
        Dim kkk As Integer

        ' SetActiveCell and AddSelection must run before ctm최근거래현황_Click, because ctm최근거래현황_Click reads ActiveRowIndex
        ' and not e.Row.
        If e.Button = MouseButtons.Right Then
            Me.FpS.SetActiveCell(현재행, 0)
            Me.FpS.AddSelection(현재행, 0, 1, 1)
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Call ctm최근거래현황_Click(sender, e)
        End If

        h1 = Me.FpS.Cells(현재행, m주그리드.pos("번호2", True, True)).Text
        h1 = STRT(h1, "-", "") '20110408
        h1 = STRT(h1, "(", "") '20110408
        h1 = STRT(h1, ")", "") '20110408

        거래처번호 = FpS.Cells(현재행, m주그리드.pos("거래처번호", True, True)).Text
        전화번호 = Split(거래처번호, "')")  '전화번호1을 배열로 가져오기
        ' Resetting FpS세부 to zero rows makes each click rebuild the list instead of appending
        ' to the previous one.
        Me.FpS세부.RowCount = 0
        ' fml.Find compares against the sort column, so this Sort decides which column the
        ' Find calls in the loop below match.
        Me.fml.Sort = "D_TELNO"
        ' Every FpS row is checked, not only the clicked one, against every piece split from
        ' the clicked row's 거래처번호.
        For ky = 0 To Me.FpS.RowCount - 1
            kkk = 0
            이력no = Me.FpS.Cells(ky, m주그리드.pos("이력no", True, True)).Value
            세부행 = fml.Find(이력no) '이력번호찾기
            '거래처번호 있을때 번호2 존재하면 검색
            번호 = FpS.Cells(ky, m주그리드.pos("번호2", True, True)).Text
            번호 = STRT(번호, "-", "") '20110408
            번호 = STRT(번호, "(", "") '20110408
            번호 = STRT(번호, ")", "")
            ' A row whose Find returns -1 is skipped and never copied.
            If 세부행 > -1 Then
                For h1시작 = 0 To 전화번호.Length - 1
                    업체전화 = 전화번호(h1시작)
                    ' Only pieces exactly 12 characters long whose last five characters are
                    ' not 99999 are compared. For example, a 12-character piece ending in
                    ' 99999 is ignored.
                    If 업체전화.Length = 12 Then
                        If drRIGHT(업체전화, 5) <> "99999" Then
                            If drAT(업체전화, FpS.Cells(ky, m주그리드.pos("번호2", True, True)).Text, False) > 0 Then '번호를 찾아야함 20110323 계약추가한곳
                                ' kkk counts the matches for the current row and is reset to 0
                                ' for each new row.
                                kkk += 1
                                ' Each match adds one FpS세부 row and copies every column's text
                                ' and colours from FpS row ky.
                                FpS세부.RowCount += 1
                                For h1시작끝 = 0 To Me.FpS.ColumnCount - 1
                                    FpS세부.Cells(FpS세부.RowCount - 1, h1시작끝).Text = Me.FpS.Cells(ky, h1시작끝).Text
                                    FpS세부.Rows(FpS세부.RowCount - 1).ForeColor = Me.FpS.Rows(ky).ForeColor
                                    FpS세부.Cells(FpS세부.RowCount - 1, h1시작끝).BackColor = Me.FpS.Cells(ky, h1시작끝).BackColor
                                    FpS세부.Cells(FpS세부.RowCount - 1, h1시작끝).ForeColor = Me.FpS.Cells(ky, h1시작끝).ForeColor
                                    ' When the source 대표번호 is empty, the detail row's 대표번호
                                    ' gets the source row's 1-based position. For example, ky
                                    ' = 4 shows 5.
                                    If FpS.Cells(ky, m주그리드.pos("대표번호", True, True)).Text = "" Then '20110308
                                        FpS세부.Cells(FpS세부.RowCount - 1, m주그리드.pos("대표번호", True, True)).Text = ky + 1
                                    End If
                                Next
                                ' Leaving the piece loop at the first match means each FpS row
                                ' is copied at most once.
                                Exit For
                            End If
                        End If
                    End If
                Next
            End If
        Next
    End Sub
#End Region

#Region "실제로 cb거래처에 거래처번호 넣는다."

    ''' <summary>
    ''' Matches row 행 to an account. Rows with an empty cleaned name, or with a cleaned 번호2
    ''' shorter than 7 characters or a 전화번호2 rejected by SAUPCHK (unless 강제검색), go to F행제외(행,
    ''' False). Otherwise DT_HISTORY is searched by name, and the first record that matches on
    ''' phone or on ii supplies d_com_NO.
    ''' </summary>
    Private Sub F상호검색(ByVal 행 As Integer, Optional ByVal 안내표시 As Boolean = True, Optional ByVal 강제검색 As Boolean = False)
        '상호검색함수, 선택된 행에 대해서.
        '1.업체명 검색
        '2.전화번호 검색 only '검색자 10을 찾는다. 회사번호가 정확..
        '3.1,2에 해당사항없음
        Dim 이력번호 As Integer
        Dim 찾은수 As Integer
        Dim co1 As OleDb.OleDbCommand
        Dim cn1 As OleDb.OleDbConnection
        Dim 검색업체, 검색전화, 결과, 결과전화 As String
        Dim ii As String
        Dim 거래처번호 As Integer
        Dim index As Integer
        결과전화 = ""
        결과 = ""
        검색업체 = STRT(FpS.Cells(행, m주그리드.pos("상호", True, True)).Text, "(주)", "") '검색조건 시작
        검색업체 = STRT(검색업체, "", "")
        검색업체 = STRT(검색업체, "", "")
        If SUBS(검색업체, 1, 1) = " " Then 검색업체 = SUBS(검색업체, 2, 10000000).Trim
        ' An empty name would match every record in the LIKE query, so this case is sent to
        ' F행제외 instead.
        If 검색업체.Length = 0 Then '20110427 검색조건은 이걸 빼면 문제가있음.
            Call F행제외(행, False)
            Exit Sub
        End If
        '모바일에서 전화를 거를했을때 이력번호를 찾아야함 20110113
        검색전화 = FpS.Cells(행, m주그리드.pos("번호2", True, True)).Text
        검색전화 = STRT(검색전화, "-", "")
        검색전화 = STRT(검색전화, "(", "")
        검색전화 = STRT(검색전화, ")", "").Trim
        If 검색전화.Length < 7 Then
            If 강제검색 = False Then
                Call F행제외(행, False)
                Exit Sub
            End If
        End If
        ii = FpS.Cells(행, m주그리드.pos("전화번호2", True, True)).Text
        ii = STRT(ii, "-", "")
        If SUBS(ii, 1, 1) = " " Then ii = SUBS(ii, 2, 10000000).Trim
        ' When drAT finds no "010" in ii, ii is regrouped 3-2-5 by SUBS before SAUPCHK. For
        ' example, "1234567890" becomes "123-45-67890".
        If drAT("010", ii, False) = 0 Then ii = SUBS(ii, 1, 3) + "-" + SUBS(ii, 4, 2) + "-" + SUBS(ii, 6, 5) + ""
        If SAUPCHK(ii) = False Then
            If 강제검색 = False Then
                Call F행제외(행, False)
                Exit Sub
            End If

        End If
        ' The dashes are removed again, so ii is compared later as a plain string against the
        ' cleaned company name.
        ii = STRT(ii, "-", "").Trim
        ' This connection is also passed to fpd, so it must still be open when fpd runs. It is
        ' closed at the end of F상호검색.
        cn1 = New OleDb.OleDbConnection(ConnStr)
        cn1.Open()
        Try
        co1 = cn1.CreateCommand()

        ' ck앞자검색 chooses the query. Checked means names that start with 검색업체. Unchecked means
        ' a contains-style pattern, ordered by d_company.
        If Me.ck앞자검색.Checked = True Then
            co1.CommandText = "SELECT DT_HISTORY.D_com_NO,DT_HISTORY.d_telno1," & ControlChars.CrLf & _
            "DT_HISTORY.d_company, DT_HISTORY.d_lname, DT_HISTORY.D_SEQ, " & ControlChars.CrLf & _
            "DT_HISTORY.U_ORGAN,DT_HISTORY.seq_no, DT_HISTORY.d_date" & ControlChars.CrLf & _
            " FROM DT_HISTORY" & ControlChars.CrLf & _
            " Where DT_HISTORY.d_company like '" + Replace(검색업체, "'", "''") + "%'"
        Else
            co1.CommandText = "SELECT * FROM(SELECT DT_HISTORY.D_com_NO,DT_HISTORY.d_telno1," & ControlChars.CrLf & _
            "DT_HISTORY.d_company, DT_HISTORY.d_lname, DT_HISTORY.D_SEQ, " & ControlChars.CrLf & _
            "DT_HISTORY.U_ORGAN,DT_HISTORY.seq_no, DT_HISTORY.d_date" & ControlChars.CrLf & _
            " FROM DT_HISTORY" & ControlChars.CrLf & _
            " Where DT_HISTORY.d_company like  '%" + Replace(검색업체, "'", "''") + "" + Replace(검색업체, "'", "''") + "%'" & ControlChars.CrLf & _
            " ) order by d_company"
        End If
        Dim r2 As OleDb.OleDbDataReader
        r2 = co1.ExecuteReader
        ' cb거래처 is refilled with one line per record read, numbered from 1 through 찾은수.
        Me.cb거래처.Items.Clear()
        While r2.Read
            찾은수 += 1
            결과전화 = NullToStr(r2("d_telno1"))
            결과전화 = STRT(결과전화, "-", "")
            결과전화 = STRT(결과전화, "(", "")
            결과전화 = STRT(결과전화, ")", "").Trim
            결과 = NullToStr(r2("d_company"))
            결과 = STRT(결과, "(주)", "")
            결과 = STRT(결과, "(주)", "").Trim
            ' Each item is fixed-width text built from the count, d_com_NO, date, company,
            ' phone and d_lname, with U_ORGAN and SEQ_NO appended.
            Me.cb거래처.Items.Add(drSTR(찾은수, 2) + " " + drSTR(r2("d_com_NO"), 6) + " " + prtASPACE(r2("d_date"), 14) + "" + prtASPACE(r2("d_company"), 40) + "" + prtASPACE(결과전화, 14) + "" + prtASPACE(r2("d_lname"), 20) & "" & r2("U_ORGAN") & "" & r2("SEQ_NO"))
            ' A record matches when its cleaned phone has at least 7 characters and contains
            ' the last four characters of 검색전화, or when its cleaned name is 10 characters long
            ' and equals ii. For example, 검색전화 "0212345678" gives "5678", which is found in
            ' "0311115678".
            If (결과전화.Length >= 7 And drAT(drRIGHT(검색전화, 4), 결과전화, False) > 0) Or (결과.Length = 10 And 결과 = ii) Then '번호맞으면
                거래처번호 = r2("d_com_NO")
                Exit While
            End If
        End While
        r2.Close()
        '데이타 만듬
        If 거래처번호 > 0 Then
            ' Because reading stops at the match, item 찾은수 - 1 is the matched record, and the
            ' combo box shows it.
            Me.cb거래처.Text = Me.cb거래처.Items(찾은수 - 1)
            FpS.Cells(행, m주그리드.pos("거래처번호", True, True)).Value = 거래처번호
            FpS.Cells(행, m주그리드.pos("거래처번호", True, True)).BackColor = Color.White
            FpS.Cells(행, m주그리드.pos("거래처번호", True, True)).ForeColor = Color.Black
            이력번호 = FpS.Cells(행, m주그리드.pos("이력no", True, True)).Value
            ' If the history row is not found in fml, the message asks the user to reload, and
            ' nothing is saved.
            index = fml.Find(이력번호)
            If index = -1 Then
                MsgBox(이력번호, MsgBoxStyle.Information, "다시 로드 해주세요")
                Exit Sub
            End If
            ' The account number is written into the fml row first. fmi.Update(fmk) then saves
            ' it.
            fml(index)("d_com_NO") = 거래처번호 '거래처번호로 변환
            Me.fmi.Update(Me.fmk)
        Else
            ' No records at all: with 안내표시 on, SIGN shows a notice. Otherwise, when 검색전화 has
            ' at least 7 characters and ii has 10, fpd inserts a visit record.
            If Me.cb거래처.Items.Count = 0 Then
                '22검색
                If 안내표시 = True Then
                    SIGN("상호 " + 검색업체, 1, "", True, False, True)
                Else
                    If 검색전화.Length >= 7 And ii.Length = 10 Then
                        Call fpd(cn1, (행))
                    End If

                End If
            Else  '전화번호 발견이 안된것
                ' When records were found but none matched, the combo box shows the last item
                ' read.
                Me.cb거래처.Text = Me.cb거래처.Items(찾은수 - 1)
            End If
        End If
        Finally
            cn1.Close()
        End Try
    End Sub

#End Region

#Region "FP_Insert"
    ''' <summary>
    ''' Inserts a DT_VISIT2 row from row 행's cells on the caller's open connection. It then
    ''' reads the new identity, shows it in 방문no, and stores it as VSNO in the fml row found by
    ''' 거래처번호.
    ''' </summary>
    Private Sub fpd(ByVal cn1 As OleDb.OleDbConnection, ByVal 행 As Integer)

        Dim 거래처번호 As Integer
        Dim 번호, n1, HHI As String
        Dim co1 As OleDb.OleDbCommand
        거래처번호 = FpS.Cells(행, m주그리드.pos("거래처번호", True, True)).Value '거래처에서 받아옴
        n1 = FpS.Cells(행, m주그리드.pos("대표번호", True, True)).Text '거래처에서 받아옴
        번호 = ""
        HHI = STRT(FpS.Cells(행, m주그리드.pos("번호2", True, True)).Text, "(", "")
        HHI = STRT(HHI, ")", "")
        If SUBS(HHI, 1, 1) = " " Then HHI = SUBS(HHI, 2, 10000000).Trim
        'd_sinfo '위치와 관련된 것
        '§이 앞에 있는것은 과거 프로그램에 담당자에게 건것인데... 지금은 서울 강남을 뜻한다. 따라서 이거로 하기로 함
        '§이 뒤에 있는것은 마지막 문자가 §이것이다
        Select Case drLEFT(n1, 1)
            Case ""
                번호 = ""
            Case ""
                번호 = ""
            Case ""
                번호 = ""
            Case "", ""
                번호 = "" + SUBS(n1, 2, 10000000).Trim
        End Select

        co1 = cn1.CreateCommand()
        ' OLE DB ? markers are positional, so the AddWithValue calls must stay in the same
        ' order as the markers. DTOC4(x서버시계, False) is placed in the SQL text itself, not
        ' passed as a parameter.
        co1.CommandText = "INSERT DT_VISIT2" + _
        "(coxNO,coxNAME,dxNO,dxNAME,repNO,repNAME,vDATE,coxTEL,repTEL,dxTEL,coxFIND,dpTEL,V_STIME,V_ETIME,mDEPT,mDRNO,mDRNO2,mDRNO3,mUSER)" + _
        " VALUES (?,?,?,?," + _
        DTOC4(x서버시계, False) + "," + _
        "?,?,?,?,?,?)"
        ' drLEFT caps each value at a fixed length, for example 70 characters for HHI and 40
        ' for 번호.
        co1.Parameters.AddWithValue("?", CStr(drLEFT(HHI, 70)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(번호, 40)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(F전화필터(FpS.Cells(행, m주그리드.pos("번호2", True, True)).Text), 30)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(F전화필터(FpS.Cells(행, m주그리드.pos("전화번호2", True, True)).Text), 14)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(F사업번호필터(FpS.Cells(행, m주그리드.pos("사업번호", True, True)).Text), 14)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(STRT(FpS.Cells(행, m주그리드.pos("상호", True, True)).Text, "", ""), 40)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(STRT(FpS.Cells(행, m주그리드.pos("대표", True, True)).Text, "", ""), 40)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(STRT(FpS.Cells(행, m주그리드.pos("담당", True, True)).Text, "", ""), 7)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(STRT(FpS.Cells(행, m주그리드.pos("주소1", True, True)).Text, "", ""), 150)))
        co1.Parameters.AddWithValue("?", CStr(drLEFT(STRT(FpS.Cells(행, m주그리드.pos("업태", True, True)).Text, "", ""), 40)))
        Try
            co1.ExecuteNonQuery()
            ' The parameters are cleared so that the identity query runs with none.
            co1.Parameters.Clear()
            ' @@IDENTITY returns the last identity value made on this connection. It must
            ' therefore run on the same connection right after the insert.
            co1.CommandText = "SELECT @@IDENTITY From DT_VISIT2"
            Dim vSNO As Integer
            vSNO = co1.ExecuteScalar

            FpS.Cells(행, m주그리드.pos("방문no", True, True)).Value = vSNO
            FpS.Cells(행, m주그리드.pos("방문no", True, True)).BackColor = Color.White
            FpS.Cells(행, m주그리드.pos("방문no", True, True)).ForeColor = Color.Blue
            ' Sorting on D_com_NO lets Find match 거래처번호. This sort stays in effect after fpd
            ' returns, until Fp_CellClick sets D_TELNO again.
            fml.Sort = "D_com_NO"
            Dim index As Integer
            index = fml.Find(거래처번호)
            If index = -1 Then
                MsgBox(거래처번호, MsgBoxStyle.Information, "다시 로드 해주세요")
                Exit Sub
            End If
            fml(index)("VSNO") = vSNO '거래처번호로 변환
            Me.fmi.Update(Me.fmk)
        Catch ex As Exception
            ' If the insert, the identity read or the update throws, F에러리포트 gets the message
            ' and the current command text. 방문no is set only after the identity has been read.
            F에러리포트(ex.Message + ControlChars.CrLf + co1.CommandText, "fpd", False)
        End Try

    End Sub

#End Region

#Region "FpRun"
    ''' <summary>
    ''' Runs F상호검색 on the active row with 안내표시 and 강제검색 both True, so a short phone number or a
    ''' failed SAUPCHK does not stop the search.
    ''' </summary>
    Private Sub bt상호검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상호검색.Click

        Dim _rowcount As Integer = Me.FpS.ActiveRowIndex

        Call F상호검색(_rowcount, True, True)

    End Sub
#End Region

End Class
