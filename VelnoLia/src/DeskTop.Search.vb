Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

    Private m초기설정완료 As Boolean
    ''' <summary>
    ''' Ignores the selection change unless m초기설정완료 is True. Otherwise it appends the chosen phrase and
    ''' a tab to the service notes. The caret is placed at Length - 1, just before that tab: text
    ''' "abc" plus phrase "x" gives "abcx" followed by a tab, length 5, so the caret sits at 4.
    ''' </summary>
    Private Sub cb단답형_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb단답형.SelectedIndexChanged
        If m초기설정완료 Then
        Else
            Exit Sub
        End If

        ' SelectedIndex is -1 when nothing is selected, so nothing is appended in that case.
        If cb단답형.SelectedIndex >= 0 Then
            tb서비스내역.Text &= cb단답형.Items(cb단답형.SelectedIndex) & vbTab
            tb서비스내역.SelectionStart = tb서비스내역.Text.Length - 1
            tb서비스내역.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Holds the 글번호 of the row F거래처검색 selected, taken from the grid cell text; it is reset to 0 when
    ''' a search finds nothing.
    ''' </summary>
    Private m선택거래처코드 As Integer
    ''' <summary>
    ''' Holds the 거래처 name of the row F거래처검색 selected; it is empty when no row was found.
    ''' </summary>
    Private m선택거래처명 As String

    ''' <summary>
    ''' A name to reselect after the next search. Together with m재선택유형, it is compared against the 거래처
    ''' column and cleared once a search returns rows.
    ''' </summary>
    Private m재선택거래처 As String
    Private m재선택유형 As String

    Dim m거래처열 As fp유틸
    ''' <summary>
    ''' Searches active accounts (사용중지 null or 0) and rebuilds the grid. The search key comes from
    ''' the optional id, keyword and registration number, or from the search box. It then selects
    ''' one row and passes it to F거래처세부표시 while the connection is still open. An empty search that also
    ''' has no id returns early and leaves the grid unchanged.
    ''' </summary>
    Private Sub F거래처검색(Optional ByVal nUid As Integer = 0, Optional ByVal sKeyword As String = "", Optional ByVal sRegNo As String = "")
        Me.Text = " 거래처 검색 [ " & tb거래처검색.Text
        Dim daR As OleDb.OleDbDataAdapter
        Dim conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        Try


        Dim dt As New DataTable
        Dim i As Integer, iR As Integer
        Dim sQuery As String
        ' sKeyword serves only as a flag here; the name text is read from tb거래처검색. The legal-form
        ' markers and one fixed name string are stripped from it first.
        If sKeyword <> "" And sRegNo <> "" Then
            Dim strN As String
            strN = util.STRT(tb거래처검색.Text.Trim, "주식회사", "")
            strN = util.STRT(strN, "㈜", "")
            strN = util.STRT(strN, "(주)", "")
            strN = util.STRT(strN, "(유)", "")
            strN = util.STRT(strN, "(합)", "")
            strN = util.STRT(strN, "한빛상사", "")

            ' Stripping can leave nothing, for example input of only "(주)". The connection is then
            ' closed and no search runs.
            If strN.Trim.Length = 0 Then
                conn.Close()
                Exit Sub
            End If


            F최근검색추가(0, strN)
            ' Single quotes are doubled after F최근검색추가 has been given the unescaped text. This keeps
            ' the quote from ending the SQL string literal.
            strN = strN.Replace("'", "''")
            sRegNo = sRegNo.Replace("'", "''")

            dt = New DataTable
            sQuery = " SELECT " & _
                               " 글번호, 출력순위, Bit_검사실, Bit_치과, Bit_영상, Bit_환자, " & _
                               " 거래처명, 조회비고, 거래처TEL, 거래처FAX, 거래처REG, " & _
                               " 핸드폰, EMAIL, ID, 직급, 담당, 홈페이지, " & _
                               " 주소, 계산서주소, 우편번호, 계산서우편번호, 계산서사업자명, " & _
                               " 거래처코드, 사용중지 " & vbCrLf & _
                               " FROM 거래처  " & vbCrLf & _
                               " WHERE ISNULL(사용중지,0)=0 " & vbCrLf & _
                               " AND 거래처REG LIKE '%" & sRegNo & "%'" & vbCrLf & _
                               " AND 거래처명 LIKE '%" & strN & "%'" & vbCrLf & _
                               " ORDER BY 2"
            daR = New OleDb.OleDbDataAdapter(sQuery, conn)
            daR.Fill(dt)

            ' The strict query demands both a registration match and a name match. If it returns
            ' no rows, this builds a broader OR filter on strN alone, which the query further down
            ' runs. sRegNo plays no part in that second attempt.
            If dt.Rows.Count = 0 Then
                sQuery = " AND (거래처명 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR ID LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR EMAIL LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 핸드폰 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 거래처TEL LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 거래처FAX LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 주소 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 계산서주소 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 조회비고 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 거래처REG LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 담당 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 직급 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 홈페이지 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 계산서사업자명 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 거래처코드 LIKE '%" & strN & "%')" & vbCrLf
            End If
        ElseIf sKeyword <> "" Then
            Dim sKey As String = sKeyword.Replace("'", "''")
            sQuery = " AND (" & vbCrLf & _
                               "거래처명 LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR ID LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR EMAIL LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 핸드폰 LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 거래처TEL LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 거래처FAX LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 주소 LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 계산서주소 LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 조회비고 LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 거래처REG LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 담당 LIKE '%" & sKey & "%'" & vbCrLf & _
                               " OR 홈페이지 LIKE '%" & sKey & "%'" & vbCrLf & _
                               ") " & vbCrLf
            ' The search box is overwritten with the keyword after the window title was built from
            ' its earlier text.
            tb거래처검색.Text = sKeyword
        Else
            ' strD strips only one fixed string from the input. strN also strips the legal-form
            ' markers, so the two patterns below can differ.
            Dim strD As String = util.STRT(tb거래처검색.Text.Trim, "홍길동", "")
            Dim strN As String
            strN = util.STRT(tb거래처검색.Text.Trim, "한빛상사", "")
            strN = util.STRT(strN, "주식회사", "")
            strN = util.STRT(strN, "㈜", "")
            strN = util.STRT(strN, "(주)", "")
            strN = util.STRT(strN, "(유)", "")
            strN = util.STRT(strN, "(합)", "")

            ' With no usable text, a positive nUid turns the search into a direct 글번호 lookup.
            ' Without one, the method exits.
            If strN.Trim.Length = 0 And nUid = 0 Then
                conn.Close()
                Exit Sub
            ElseIf strN.Trim.Length = 0 And nUid > 0 Then
                sQuery = " AND 글번호 = " & CStr(nUid)
            Else

                F최근검색추가(0, strN)
                strN = Replace(strN, "'", "''")
                strD = Replace(strD, "'", "''")

                ' strN is matched as a name prefix here, and as a substring in the remaining
                ' conditions.
                sQuery = " AND ( 거래처명 LIKE '" & strN & "%'" & vbCrLf
                sQuery += " OR 거래처명 LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 계산서사업자명 LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 조회비고 LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 담당 LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 직급 LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR ID LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR EMAIL LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 핸드폰 LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 거래처TEL LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 거래처FAX LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 거래처REG LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 홈페이지 LIKE '%" & strD & "%'" & vbCrLf
                sQuery += " OR 거래처명 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 계산서사업자명 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 조회비고 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 담당 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 직급 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR ID LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR EMAIL LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 핸드폰 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 거래처TEL LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 거래처FAX LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 거래처REG LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 홈페이지 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 주소 LIKE '%" & strN & "%'" & vbCrLf
                sQuery += " OR 계산서주소 LIKE '%" & strN & "%'" & vbCrLf
                ' This condition sits inside the parentheses, so rows whose 글번호 equals nUid are
                ' matched next to the text conditions; with nUid 0 the test is against 글번호 0.
                sQuery += " OR 글번호 = " & CStr(nUid) & ")" & vbCrLf

            End If

        End If

        ' dt is empty on every path except a successful strict query in the first branch. So this
        ' query runs unless that strict query already produced rows.
        If dt.Rows.Count = 0 Then
            daR = New OleDb.OleDbDataAdapter(" SELECT " & _
                               " 글번호, 출력순위, Bit_검사실, Bit_치과, Bit_영상, Bit_환자, " & _
                               " 거래처명, 조회비고, 거래처TEL, 거래처FAX, 거래처REG, " & _
                               " 핸드폰, EMAIL, ID, 직급, 담당, 홈페이지, " & _
                               " 주소, 계산서주소, 우편번호, 계산서우편번호, 계산서사업자명, " & _
                               " 거래처코드, 사용중지 " & vbCrLf & _
                               " FROM 거래처  " & vbCrLf & _
                               " WHERE ISNULL(사용중지,0)=0 " & vbCrLf & _
                               sQuery & vbCrLf & " ORDER BY 2", conn)
            daR.Fill(dt)
        End If

        ' Setting RowCount to 0 first drops the previous results before the grid is sized to the
        ' new row count.
        Fp거래처S.RowCount = 0
        Fp거래처S.RowCount = dt.Rows.Count
        Dim nDrr As Integer
        For iR = 0 To dt.Rows.Count - 1
            With dt.Rows(iR)

                nDrr = Convert.ToInt32(util.NullToNum(.Item("글번호")))

                ' A row whose 글번호 is null or 0 gets a star in the 거래처명 column; the account name
                ' itself goes to the 거래처 column.
                Fp거래처S.Cells(iR, m거래처열.pos("거래처명", True, True)).Text = util.StrIF(nDrr = 0, "★", "")
                Fp거래처S.Cells(iR, m거래처열.pos("글번호", True, True)).Text = .Item("글번호")
                Fp거래처S.Cells(iR, m거래처열.pos("거래처", True, True)).Text =
                    util.NullToStr(.Item("거래처명"))
                Fp거래처S.Cells(iR, m거래처열.pos("거래처TEL", True, True)).Text =
                    util.NullToStr(.Item("거래처TEL"))

                Fp거래처S.Cells(iR, m거래처열.pos("거래처REG", True, True)).Text =
                    util.NullToStr(.Item("거래처REG"))
                Fp거래처S.Cells(iR, m거래처열.pos("거래처대표", True, True)).Text =
                    util.NullToStr(.Item("담당"))

                Fp거래처S.Cells(iR, m거래처열.pos("거래처weB", True, True)).Text =
                    util.NullToStr(.Item("홈페이지"))
                Fp거래처S.Cells(iR, m거래처열.pos("거래처Ftp_Id", True, True)).Text =
                    util.NullToStr(.Item("ID"))
                Fp거래처S.Cells(iR, m거래처열.pos("거래처HandPhone", True, True)).Text =
                    util.NullToStr(.Item("핸드폰"))
                Fp거래처S.Cells(iR, m거래처열.pos("거래처Email", True, True)).Text =
                    util.NullToStr(.Item("EMAIL"))

                Fp거래처S.Cells(iR, m거래처열.pos("조회비고", True, True)).Text =
                    util.NullToStr(.Item("조회비고"))

                Fp거래처S.Cells(iR, m거래처열.pos("담당자", True, True)).Text =
                    util.NullToStr(.Item("직급"))
                Fp거래처S.Cells(iR, m거래처열.pos("주소", True, True)).Text =
                    util.NullToStr(.Item("주소"))

                Fp거래처S.Cells(iR, m거래처열.pos("계산서사업자명", True, True)).Text =
                    util.NullToStr(.Item("계산서사업자명"))

            End With
        Next iR

        ' The active row defaults to 0. A name match against m재선택거래처 or m재선택유형 replaces it, and a 글번호
        ' match with nUid is checked last, so it overrides the name match.
        If Fp거래처S.RowCount > 0 Then
            Dim nAct As Integer
            nAct = 0
            If Me.m재선택거래처.Trim.Length > 0 Then
                For i = 0 To Fp거래처S.RowCount - 1
                    If Fp거래처S.Cells(i, m거래처열.pos("거래처", True, True)).Text = Me.m재선택거래처 _
                    Or (Me.m재선택유형.Trim.Length > 0 _
                    And Fp거래처S.Cells(i, m거래처열.pos("거래처", True, True)).Text = Me.m재선택유형) Then
                        nAct = i
                        Exit For
                    End If
                Next
                Me.m재선택거래처 = ""
                Me.m재선택유형 = ""
            End If
            If nUid > 0 Then
                For i = 0 To Fp거래처S.RowCount - 1
                    If util.drVAL(Fp거래처S.Cells(i, m거래처열.pos("글번호", True, True)).Text, True) = nUid Then
                        nAct = i
                        Exit For
                    End If
                Next
            End If

            ' Makes the row the active cell and selection, then scrolls it to the vertical centre
            ' of the grid's first viewport.
            Fp거래처S.SetActiveCell(nAct, 0)
            Fp거래처S.AddSelection(nAct, 0, 1, 1)
            Fp거래처.ShowRow(0, nAct, FarPoint.Win.Spread.VerticalPosition.Center)

            ' The selected id is read back from the grid text and converted to an Integer on
            ' assignment.
            Me.m선택거래처코드 = Fp거래처S.Cells(nAct, m거래처열.pos("글번호", True, True)).Text
            Me.m선택거래처명 = Fp거래처S.Cells(nAct, m거래처열.pos("거래처", True, True)).Text
            lb선택거래처.Text = Fp거래처S.Cells(nAct, m거래처열.pos("거래처", True, True)).Text

            ' F거래처세부표시 receives the connection before it is closed below, so it must not be moved after
            ' conn.Close.
            F거래처세부표시(nAct, conn)
        Else
            ' When no row matched, the selection is cleared and the label marks the entry as a new
            ' account.
            Me.m선택거래처코드 = 0
            Me.m선택거래처명 = ""
            lb선택거래처.Text = "☆신규 거래처"
        End If

        Finally
            conn.Close()
        End Try

    End Sub

End Class
