Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the selected grid row's support request by its 번호 value, then reads the customer's STB
    ''' table. It fills the form and colours labels and grid cells from both results. One connection
    ''' (conn) and one command (cmd) serve the detail query, the customer query and the obs updates,
    ''' and conn is closed at the end.
    ''' </summary>
    Private Sub F입력내용세팅()
        F입력창초기화()
        Dim index As Integer = fpS.ActiveRowIndex
        ' index is read from ActiveRowIndex first; an empty grid leaves the form cleared by
        ' F입력창초기화 and does nothing more.
        If fpS.RowCount = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        선택번호 = CInt(fpS.Cells(index, hqk.pos("번호", True, True)).Value)
        업체명 = fpS.Cells(index, hqk.pos("업체명", True, True)).Text

        ' This connection stays open for the rest of the method and is closed either on an error
        ' exit or after all updates have run.
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)
        Try
        conn.Open()
        Dim cmd As OleDb.OleDbCommand = conn.CreateCommand
        Dim strSQL As String = "select * from " & Host시리얼 & "supportindb where seq=" & 선택번호
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSQL, conn)
        Dim dt As DataTable = New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            conn.Close()
            Me.Cursor = Cursors.Arrow
            ' The cursor is restored before reporting. The report carries the full SQL text and
            ' exception message so the failing query can be reproduced.
            F에러리포트("데이터 조회 오류 : " & strSQL & vbCrLf & ex.Message, "F선택정보표시", False)
            Exit Sub
        End Try
        If dt.Rows.Count > 0 Then
            Dim je0 As DataRow = dt.Rows(0)
            작성일 = je0("wdate")
            사업자번호 = NullToStr(je0("bizno"))
            설치일 = je0("setdate")
            담당자 = je0("person")


            업체명 = je0("bname")
            대표자 = NullToStr(je0("bboss"))
            업체구분 = NullToStr(je0("gubun"))
            비고 = NullToStr(je0("bigo"))
            비고복호기.Decoding(비고)
            원구분 = NullToStr(je0("worngubun"))
            사이트디스크 = Convert.ToInt32(NullToNum(je0("sitedisk")))
            사이트메모리 = Convert.ToInt32(NullToNum(je0("sitemem")))

            '업체번호(눈마킹)-2005-07-14
            업체전화 = NullToStr(je0("telF"))
            '업체휴대폰번호
            업체휴대폰 = F전화번호체크(NullToStr(je0("handyB")))
            tb휴대폰.Text = 업체휴대폰
            업체메일 = NullToStr(je0("mailB"))
            tb메일.Text = 업체메일

            ' The cached list row with the same seq gets the freshly read title, admin, bigo2,
            ' person and gubun. This keeps the list in step with the database without reloading
            ' it. Exit For stops at the first match.
            For ax As Integer = 0 To 화면조회표.Rows.Count - 1
                Dim dr As DataRow = 화면조회표.Rows(ax)
                If 선택번호 = dr("seq") Then
                    dr("title") = dt.Rows(0)("title")
                    dr("admin") = dt.Rows(0)("admin")
                    dr("bigo2") = dt.Rows(0)("bigo2")
                    dr("person") = dt.Rows(0)("person")
                    dr("gubun") = dt.Rows(0)("gubun")
                    Exit For
                End If
                dr = Nothing
            Next

            ' An empty 업체구분 leaves the six labels with whatever colours they already had;
            ' otherwise all six are greyed before the flags below turn some red.
            If 업체구분 = "" Then
            Else
                lb지점.ForeColor = Color.Silver
                lb제조.ForeColor = Color.Silver
                lb회계.ForeColor = Color.Silver
                lb영업.ForeColor = Color.Silver
                lb간이.ForeColor = Color.Silver
                lbVIP.ForeColor = Color.Silver
            End If

            ' Positions 1 to 4 of 업체구분 are independent flags; a "1" at a position turns that label
            ' red.
            If SUBS(업체구분, 1, 1) = "1" Then lb지점.ForeColor = Color.Red
            If SUBS(업체구분, 2, 1) = "1" Then lb제조.ForeColor = Color.Red
            If SUBS(업체구분, 3, 1) = "1" Then lb회계.ForeColor = Color.Red
            If SUBS(업체구분, 4, 1) = "1" Then lb영업.ForeColor = Color.Red

            ' 간이 starts red and stays red for codes 2 to 5 with a different text. Code 1 turns it
            ' silver again, and any other value keeps the previous text.
            lb간이.ForeColor = Color.Red
            Select Case SUBS(업체구분, 5, 1)
                Case "1"
                    lb간이.Text = "간이"
                    lb간이.ForeColor = Color.Silver
                Case "2"
                    lb간이.Text = "간이예정자"
                Case "3"
                    lb간이.Text = "간이폐업"
                Case "4"
                    lb간이.Text = "간이해지"
                Case "5"
                    lb간이.Text = "법인"
            End Select

            기록 = je0("giruk")
            기록2 = je0("giruk2")
            구매구분 = je0("buygubun")
            사용제품 = je0("226")
            작성년월 = je0("util.drym()")
            A구분 = je0("agubun")
            컴퓨터이름 = NullToStr(je0("ComputerName"))

            ' These buttons are only ever turned red here, never reset, so their colour depends on
            ' the earlier state when the field is empty.
            If 업체휴대폰.Length > 0 Then
                bt휴대폰.ForeColor = Color.Red
            End If
            If 업체메일.Length > 0 Then
                bt메일.ForeColor = Color.Red
            End If

            ' This is a string comparison of the two characters at position 6. For example, "03"
            ' sorts after "01" and the label reads "VIP03", while "01" or "00" shows plain "VIP".
            If SUBS(업체구분, 6, 2) > "01" Then
                lbVIP.Text = "VIP" & SUBS(업체구분, 6, 2)
                lbVIP.ForeColor = Color.Red
            Else
                lbVIP.Text = "VIP"
            End If

            If drAT("동기식", 사용제품, False) <> 0 Then
                imgDN.ForeColor = Color.Red
            End If

            tb질문.Text = je0("title")
            tb답변자.Text = je0("admin")
            tb질문업체.Text = je0("person")
            tb질문업체정보.Text = je0("person") & "," & je0("task")
            tb맥.Text = je0("MAC")
            tb사업번호.Text = NullToStr(je0("BusinessNo"))
            tb답변.Text = je0("bigo2")

            ' Runs only when the request row was found, after all fields above are set.
            F정보설정(index, False)
            je0 = Nothing
        End If

        '업체번호 패치
        If 사업자번호.Trim.Length = 12 Then
            ' The business-number lookup uses config.ConnStr, not the host connection. Fill opens
            ' and closes conn2 itself because it is passed closed.
            Dim conn2 As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)

            Dim strSQL2 As String = "select obs from newkizok where bno=?"

            Dim da2 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSQL2, conn2)
            ' OLE DB binds ? placeholders by position, so this value fills the single ? whatever
            ' the parameter name is.
            da2.SelectCommand.Parameters.AddWithValue("@bno", 사업자번호)
            Dim dt2 As DataTable = New DataTable
            da2.Fill(dt2)

            '업체번호 패치
            If dt2.Rows.Count > 0 Then
                ' The 사업자번호 cell is coloured as follows: orange when the matched obs starts with
                ' "D", red for any other match, and white on black when newkizok has no such bno.
                If drLEFT(dt2.Rows(0)("obs"), 1) = "D" Then
                    fpS.Cells(index, hqk.pos("사업자번호", True, True)).BackColor = Color.Orange
                Else
                    fpS.Cells(index, hqk.pos("사업자번호", True, True)).BackColor = Color.Red
                End If
                fpS.Cells(index, hqk.pos("사업자번호", True, True)).ForeColor = Color.White
            Else
                fpS.Cells(index, hqk.pos("사업자번호", True, True)).BackColor = Color.White
                fpS.Cells(index, hqk.pos("사업자번호", True, True)).ForeColor = Color.Black
            End If

        End If


        If fpS.RowCount = 0 Then Exit Sub
        ' In 보조창모드 the search box is left alone; otherwise it takes the row's business number.
        If is보조창모드 = False Then tb검색.Text = fpS.Cells(index, hqk.pos("사업자번호", True, True)).Text

        lb첨부파일.Text = fpS.Cells(index, hqk.pos("첨부파일", True, True)).Text
        ToolTip1.SetToolTip(lb첨부파일, lb첨부파일.Text)

        Dim dtCust As DataTable = Nothing
        ' Names that are blank or start with "마" skip the customer query and fall to the else
        ' branch below. For 업체명 "ABC" the query is select * from [ABC].dbo.[ABCSTB] order by seq
        ' desc, so Rows(0) is the highest seq.
        If 업체명.Trim.Length > 0 AndAlso drLEFT(업체명, 1) <> "마" Then
            strSQL = "select * from " & F식별자(업체명) & ".dbo." & F식별자(업체명 & "STB") & " order by seq desc"
            da = New OleDb.OleDbDataAdapter(strSQL, conn)
            dtCust = New DataTable
            Try
                da.Fill(dtCust)
            Catch ex As Exception
                conn.Close()
                Me.Cursor = Cursors.Arrow
                F에러리포트("데이터 조회 오류 : " & strSQL & vbCrLf & ex.Message, "F선택정보표시", False)
                Exit Sub
            End Try
        End If

        ' Names starting with "대" and customers with no STB rows also take the else branch.
        If 업체명.Trim.Length > 0 AndAlso drLEFT(업체명, 1) <> "대" AndAlso dtCust IsNot Nothing AndAlso dtCust.Rows.Count > 0 Then
            Dim trade As String = ""
            Dim prod As String = ""
            Dim custno As String = ""

            With dtCust.Rows(0)
                custno = NullToStr(.Item("custno"))

                ' prod is "[" plus the trimmed character SUBS takes at position 4 of custno. An A
                ' or E custno whose fourth character is X therefore shows "[[X".
                prod = SUBS(custno, 4, 1).Trim
                prod = "[" + StrIF(prod.Length > 0, prod, "")

                ' A 업체전화 starting with "D" prepends 'D' to obs for this seq and blackens the name
                ' cell.
                If SUBS(업체전화, 1, 1) = "D" Then
                    cmd.CommandText = "update newtkizok set obs='D'+ obs where seq=" & 선택번호 & " and obs not like 'D%'"
                    cmd.ExecuteNonQuery()
                    fpS.Cells(index, hqk.pos("업체명", True, True)).ForeColor = Color.Black
                End If

                ' trade is chosen by the first custno character. A custno starting with any letter
                ' other than D, A, E, G or P leaves trade empty and the label colour unchanged.
                Select Case drLEFT(custno, 1)
                    Case "D"
                        trade = "[" & SUBS(custno, 2, 2)
                        lb사용제품.ForeColor = Color.Blue
                    Case "A"
                        trade = "[" & prod
                        lb사용제품.ForeColor = Color.Orange
                    Case "E"
                        trade = "[" & prod
                        lb사용제품.ForeColor = Color.Green
                    Case "G", "P"
                        trade = "[" & SUBS(custno, 2, 2) & "+" & prod
                        lb사용제품.ForeColor = Color.Black
                End Select

                ' When the first six characters of ver differ from config.VER_NO, the fields are
                ' hyphen-joined. On a match, prgname and dbname are wrapped as <prgname→dbname>.
                ' setdate is cut to 8 characters, and lastlogin and regdate to 10.
                If drLEFT(NullToStr(.Item("ver")), 6) <> config.VER_NO Then
                    gb입력.Text = trade & "-" & NullToStr(.Item("prgname")) & "-" & NullToStr(.Item("dbname")) & "-" & _
                    NullToStr(.Item("os")) & "-" & NullToStr(.Item("cpu")) & "-" & drLEFT(NullToStr(.Item("setdate")), 8) & "-" & _
                    NullToStr(.Item("ip")) & "-" & drLEFT(NullToStr(.Item("lastlogin")), 10) & "-" & drLEFT(NullToStr(.Item("regdate")), 10)
                Else '수정된버젼
                    gb입력.Text = trade & "<" & NullToStr(.Item("prgname")) & "→" & NullToStr(.Item("dbname")) & _
                    ">" & NullToStr(.Item("os")) & "-" & NullToStr(.Item("cpu")) & "-" & drLEFT(NullToStr(.Item("setdate")), 8) & "-" & _
                    NullToStr(.Item("ip")) & "-" & drLEFT(NullToStr(.Item("lastlogin")), 10) & "-" & drLEFT(NullToStr(.Item("regdate")), 10)
                End If

                lb사용제품.Text = trade
            End With

            ' F등급표시 is handed the still-open conn, so it must run before conn.Close.
            If ctm고객등급표시.Checked Then F등급표시(conn, dtCust)
            If drLEFT(custno, 1) = "D" Then
                bt등급.Text = "연결"
                bt등급.ForeColor = Color.Blue
            End If
        Else
            ' Names starting with "대리점" or "지" are described here from the name alone. Only a name
            ' exactly "지점" gets 연결; other 지 names get 출동.
            If drLEFT(업체명, 3) = "대리점" Then
                lb사용제품.Text = "본사"
                bt등급.ForeColor = Color.Red
                lb사용제품.ForeColor = Color.Red
                bt등급.Text = "연결"
                gb입력.Text = "엔터를 누루시면 DR은 120% NET으로 연결됩니다."
            ElseIf drLEFT(업체명, 1) = "지" Then
                lb사용제품.Text = "지점"
                bt등급.ForeColor = Color.Red
                lb사용제품.ForeColor = Color.Red
                If 업체명 = "지점" Then
                    bt등급.Text = "연결"
                    gb입력.Text = "엔터를 누루시면 현재의 지점을 연결합니다."
                Else
                    bt등급.Text = "출동"
                    gb입력.Text = "엔터를 누루시면 고객소스를 연결합니다."
                End If

            Else
                ' With neither NET nor Eseva in 사용제품, the labels are cleared, '마' is prepended to
                ' obs for this seq, and the name cell turns red.
                If drAT("NET형", 사용제품, False) > 0 Then
                    gb입력.Text = "엔터를 누루시면 NET소스를 연결합니다."
                    bt등급.ForeColor = Color.Violet
                    bt등급.Text = "동거"
                    lb사용제품.Text = "NET"
                    lb사용제품.ForeColor = Color.Violet
                ElseIf drAT("NET", 사용제품, False) > 0 Or drAT("Eseva", 사용제품, False) > 0 Then
                    gb입력.Text = "엔터를 누루시면 NET소스를 연결합니다."
                    bt등급.ForeColor = Color.Violet
                    bt등급.Text = "동거"
                    lb사용제품.Text = "NET"
                    lb사용제품.ForeColor = Color.Violet
                Else
                    gb입력.Text = "고객정보 입력내역"
                    bt등급.Text = ""
                    lb사용제품.Text = ""
                    cmd.CommandText = "update newtkizok set obs='마'+ obs where seq=" & 선택번호 & " and obs not like '마%'"
                    cmd.ExecuteNonQuery()
                    fpS.Cells(index, hqk.pos("업체명", True, True)).ForeColor = Color.Red
                End If

            End If
        End If

        Finally
            ' cmd's updates above share conn, so closing must come after them and after F등급표시.
            conn.Close()
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in T-SQL brackets and doubles any "]" so it reads as one identifier. For
    ''' example, "a]b" becomes "[a]]b]".
    ''' </summary>
    Private Shared Function F식별자(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function

End Class
