Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports System.Math

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer 생성 코드 "

#End Region

    Dim hzz As DataTable



    ''' <summary>
    ''' Only the five flag columns react. The handler reads the order row by idx, decodes its 답변
    ''' into ibd and changes just the clicked flag to Y or N. It then encodes the whole message back
    ''' into 답변, saves it, and redraws the detail on the same connection.
    ''' </summary>
    Private Sub fpS_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked
        Dim rowx, colx As Integer
        rowx = e.Row
        colx = e.Column

        Dim b처리제외 As Boolean
        Select Case colx
            Case m_목록열위치.pos("제외여부", True, True) _
                , m_목록열위치.pos("입금여부", True, True) _
                , m_목록열위치.pos("계산서발행여부", True, True) _
                , m_목록열위치.pos("주문승인", True, True) _
                , m_목록열위치.pos("맞춤제작", True, True)

                ' Nothing in this handler turns ck자동갱신 back on, so it stays off after any flag
                ' edit.
                ck자동갱신.Checked = False

                ' The cell's current checkbox value drives the stored flag, e.g. a ticked 입금여부
                ' cell gives 입금여부 = "Y", an unticked one "N".
                b처리제외 = fpS.Cells(rowx, colx).Value
                Me.Cursor = Cursors.WaitCursor

                m_작업번호 = fpS.Cells(rowx, m_목록열위치.pos("_인덱스", True, True)).Value
                Dim Msn2Conn As OleDbConnection = New OleDbConnection(config.HostConnStr)

                Dim sql As String
                Try
                    Msn2Conn.Open()
                    sql = "SELECT * FROM TB_ORDER_MSG WHERE idx = " & m_작업번호
                    Dim da As OleDbDataAdapter = New OleDbDataAdapter(sql, Msn2Conn)
                    ' The command builder writes the UPDATE that da.Update runs below; it needs
                    ' the SELECT * to bring back the table's key column.
                    Dim ds As OleDbCommandBuilder = New OleDbCommandBuilder(da)
                    Dim dt As DataTable = New DataTable()

                    da.Fill(dt)
                    ' If no row has this idx, Rows(0) throws, the Catch reports it, and nothing is
                    ' written.
                    iau = util.NullToStr(dt.Rows(0).Item("답변"))
                    ' Decoding first keeps the other flags already in the message, since Encoding
                    ' rebuilds 답변 from all of ibd's fields.
                    ibd.Decoding(iau)

                    Select Case colx
                        Case m_목록열위치.pos("제외여부", True, True)
                            ibd.처리제외여부 = util.StrIF(b처리제외, "Y", "N")
                            ' 제외자 is only set for 제외여부, and it records the current user whether
                            ' the flag turns Y or N.
                            ibd.제외자 = config.xID
                        Case m_목록열위치.pos("입금여부", True, True)
                            ibd.입금여부 = util.StrIF(b처리제외, "Y", "N")
                        Case m_목록열위치.pos("계산서발행여부", True, True)
                            ibd.계산서발행여부 = util.StrIF(b처리제외, "Y", "N")
                        Case m_목록열위치.pos("주문승인", True, True)
                            ibd.용지승인여부 = util.StrIF(b처리제외, "Y", "N")
                        Case m_목록열위치.pos("맞춤제작", True, True)
                            ibd.맞춤제작여부 = util.StrIF(b처리제외, "Y", "N")
                    End Select

                    iau = ibd.Encoding()
                    dt.Rows(0).Item("답변") = iau
                    da.Update(dt)
                    ' 상세표시 reuses Msn2Conn while it is still open; the Finally block closes it
                    ' only after the redraw returns.
                    Call 상세표시(Msn2Conn)

                Catch ex As Exception
                    util.F에러리포트("" & sql & " : " & ex.Message, "", False)
                Finally
                    Msn2Conn.Close()
                    Me.Cursor = Cursors.Arrow
                End Try

        End Select

    End Sub


    Private Sub fpS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True : Me.Close()
        End Select
    End Sub

    Private Sub fpS_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp.SelectionChanged

    End Sub

    ''' <summary>
    ''' Resets every per-order value and control, so a row that later finds no match shows nothing
    ''' from the previously shown order.
    ''' </summary>
    Private Sub 상세초기화()
        config.OCommMsgBank.set초기화("")
        ibd = New COrderMsn()
        iav = ""
        iak = ""

        bt휴대폰.ForeColor = SystemColors.ControlText
        bt메일.ForeColor = SystemColors.ControlText
        imgDN.ForeColor = SystemColors.ControlText

        lb질문일자.Text = ""
        tb질문.Text = ""
        tb답변자.Text = ""
        tb질문업체.Text = ""
        tb질문업체정보.Text = ""
        tb답변.Text = ""
        tb휴대폰.Text = ""

        gb입력.Enabled = False
        fpAIS.RowCount = 0
        Fp계좌조회S.RowCount = 0
    End Sub

    ''' <summary>
    ''' Loads the active row's order message, filtered by both origin and idx, into the detail
    ''' controls and ibd. It copies amounts and flags into the matching hzw row and colours the 대한양면
    ''' cell from mapping_tb. Finally it calls FAI시트표시 with both connections. The caller owns Msn2Conn
    ''' and must pass it open; Conn주문접수 is opened and closed here.
    ''' </summary>
    Private Sub 상세표시(ByVal Msn2Conn As OleDbConnection)

        Call 상세초기화()
        gb입력.Enabled = True

        Dim sql As String
        Dim da As OleDbDataAdapter
        Dim MsnCmd As OleDbCommand
        Dim Conn주문접수 As OleDbConnection
        Dim dt As DataTable
        Dim jy As Integer

        Dim crow As Integer = fpS.ActiveRowIndex

        ' With an empty sheet the method returns right after clearing the detail.
        If fpS.RowCount = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        m_작업번호 = fpS.Cells(crow, m_목록열위치.pos("_인덱스", True, True)).Value
        iam = fpS.Cells(crow, m_목록열위치.pos("업체명", True, True)).Text

        MsnCmd = Msn2Conn.CreateCommand()
        ' OleDb binds ? placeholders by position, not by name, so the single AddWithValue fills
        ' origin; a Nothing ibc is sent as an empty string.
        sql = "SELECT * FROM TB_ORDER_MSG WHERE origin=? AND idx=" & m_작업번호
        da = New OleDbDataAdapter(sql, Msn2Conn)
        da.SelectCommand.Parameters.AddWithValue("@origin", If(ibc, ""))

        dt = New DataTable()
        Try
            da.Fill(dt)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            util.F에러리포트("" & sql & " : " & ex.Message, "", False)
            Exit Sub
        End Try

        Dim dt매핑 As DataTable

        If dt.Rows.Count > 0 Then

            ' hzz keeps its own copy of the rows just read, separate from dt.
            hzz = dt.Copy
            With dt.Rows(0)

                iaj = .Item("REGDATE")
                iak = util.NullToStr(.Item("수신처"))
                ial = .Item("수신사")
                iap = .Item("origin")
                iam = .Item("업체명")
                iat = util.NullToStr(.Item("Last_Answer_Dt"))

                iau = util.NullToStr(.Item("답변"))
                ibd.Decoding(iau)

                iav = util.NullToStr(.Item("업체코드"))
                iaf = Convert.ToInt32(util.NullToNum(.Item("양면지")))
                iag = Convert.ToInt32(util.NullToNum(.Item("스티커")))

                iax = util.NullToStr(.Item("전체금액"))

                iay = util.F전화번호체크(util.NullToStr(.Item("휴대폰")))
                tb휴대폰.Text = iay
                iaz = util.NullToStr(.Item("메일"))
                tb메일.Text = iaz


                ' Scans hzw for the row whose _인덱스 equals m_작업번호 and refreshes it from the database,
                ' stopping at the first match; with no match hzw is left as it was. Note the
                ' renames, e.g. 계산서발행여부 goes into 계산서.
                For jy = 0 To hzw.Rows.Count - 1
                    With hzw.Rows(jy)
                        If m_작업번호 = .Item("_인덱스") Then
                            .Item("입금액") = dt.Rows(0).Item("입금액")
                            .Item("전체금액") = dt.Rows(0).Item("전체금액")
                            .Item("계산서") = dt.Rows(0).Item("계산서발행여부")
                            .Item("맞춤제작") = dt.Rows(0).Item("맞춤제작여부")
                            .Item("용지승인") = dt.Rows(0).Item("용지승인여부")
                            Exit For
                        End If
                    End With


                Next


                bt휴대폰.ForeColor = SystemColors.ControlText
                bt메일.ForeColor = SystemColors.ControlText
                imgDN.ForeColor = SystemColors.ControlText


                iah = .Item("Lately_Open_Dt")
                iai = .Item("lately_answer_dt")
                iaq = .Item("guest_name")
                ian = .Item("type_name")
                iar = .Item("folder_file_gb")
                iao = .Item("title")

                iaw = util.NullToStr(.Item("유통사게시번호"))


                ' Red buttons flag an order that has a phone number or mail address on file.
                If iay.Length > 0 Then bt휴대폰.ForeColor = Color.Red
                If iaz.Length > 0 Then bt메일.ForeColor = Color.Red

                ' imgDN is marked red when util.drAT finds ian in the fixed list and returns
                ' non-zero.
                If util.drAT("롯데,금영", ian, False) <> 0 Then imgDN.ForeColor = Color.Red

                tb질문.Text = .Item("질문")
                tb답변자.Text = .Item("답변자")
                tb질문업체.Text = .Item("업체명")
                tb질문업체정보.Text = .Item("업체코드") & " " & .Item("사업자번호")


                ' A blank or whitespace-only 답변 shows an empty box; otherwise the box gets the
                ' stored 답변 text as it is, the same string ibd decoded.
                If util.NullToStr(.Item("답변")).Trim = "" Then
                    tb답변.Text = ""

                Else
                    tb답변.Text = .Item("답변")
                End If


                F행갱신(crow, False)

            End With
        End If

        ' Mapping data comes from config.ConnStr, a different connection string from the
        ' HostConnStr used for order messages.
        Conn주문접수 = New OleDbConnection(config.ConnStr)
        Try
            Conn주문접수.Open()


            ' The mapping lookup runs only when the trimmed 수신처 is exactly 12 characters; for any
            ' other length the 대한양면 cell keeps whatever colours it had.
            If Len(Trim(iak)) = 12 Then
                ' TOP 1 with ORDER BY 작업순서 picks the row with the lowest 작업순서. A check_yn starting
                ' with "N" colours the cell orange, any other value red, both with white text; no
                ' mapping row gives white with black text.
                sql = "SELECT TOP 1 check_yn FROM mapping_tb WHERE kt_gijunrn=? ORDER BY 작업순서"

                da = New OleDbDataAdapter(sql, Conn주문접수)
                da.SelectCommand.Parameters.AddWithValue("@kt_gijunrn", iak)

                dt매핑 = New DataTable()

                da.Fill(dt매핑)

                If dt매핑.Rows.Count > 0 Then
                    If util.drLEFT(CStr(dt매핑.Rows(0).Item("check_yn")), 1) = "N" Then
                        fpS.Cells(crow, m_목록열위치.pos("대한양면", True, True)).BackColor = Color.Orange
                    Else
                        fpS.Cells(crow, m_목록열위치.pos("대한양면", True, True)).BackColor = Color.Red
                    End If
                    fpS.Cells(crow, m_목록열위치.pos("대한양면", True, True)).ForeColor = Color.White
                Else
                    fpS.Cells(crow, m_목록열위치.pos("대한양면", True, True)).BackColor = Color.White
                    fpS.Cells(crow, m_목록열위치.pos("대한양면", True, True)).ForeColor = Color.Black
                End If
            End If

            ' FAI시트표시 must run while Conn주문접수 is still open, since it is closed right after.
            FAI시트표시(Msn2Conn, Conn주문접수, fpS.ActiveRowIndex, fpS.ActiveColumnIndex)

        Finally
            Conn주문접수.Close()

            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Prepares a new reply for the active row. It needs that row's first cell to be selected;
    ''' otherwise util.SIGN is shown and nothing changes. It stamps iah and iai from the server
    ''' clock, zeroes the counts and puts the staff name in as 답변자. It locks the question, unlocks
    ''' the answer, then calls icf(False).
    ''' </summary>
    Private Sub bt추가답하기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt추가답하기.Click
        tb질문.Text = ""
        iav = ""

        Dim crow As Integer = fpS.ActiveRowIndex
        If Not fpS.IsSelected(crow, 0) Then
            util.SIGN("", 2, "", True, False, True)
            Exit Sub
        End If

        ' iah and iai are built from the same config.x서버시계 value, so both get the same stamp.
        iah = util.DTOC4(config.x서버시계, False) & "" & util.drLEFT(Format(config.x서버시계, ""), 5)
        iai = util.DTOC4(config.x서버시계, False) & "" & util.drLEFT(Format(config.x서버시계, ""), 5)
        iaj = fpS.Cells(crow, m_목록열위치.pos("", True, True)).Text
        iam = fpS.Cells(crow, m_목록열위치.pos("", True, True)).Text
        iaf = 0
        iag = 0

        tb질문.Text = ""
        iaq = ""
        ian = ""
        iar = config.xJIGWON명
        tb답변자.Text = iar

        tb질문.ReadOnly = True
        tb답변자.ReadOnly = False
        tb답변.ReadOnly = False
        tb답변.Focus()

        hyz = True
        hza = False
        icf(False)
    End Sub
End Class
