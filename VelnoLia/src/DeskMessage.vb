' Scores the customer on the active grid row and writes a grade text and colour to bt등급. It also
' handles the menu items that choose a list filter and the mouse moves over the answer, question
' and grid controls. The score lives in hrl. Each call to F등급표시 resets it to 100000, then changes
' it using queries on a second connection opened from ConnStr and on the caller's HostConn. The
' menu handlers set hqb, change the check marks, then call F전체읽기(-1) to reload the list.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data
Imports LormeLiaClass '스프레드 관련 기능은 따로 클래스로
Imports ed6Ijd6V48tSg9p6EG

Partial Public Class Desk서비스메신저
	Inherits System.Windows.Forms.Form

	'■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□
	'◈전역변수리스트영역◈
	'■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□

#Region " 전역변수리스트영역 "
	'점포번호
	Private hpg As Integer
	''' <summary>
	''' Set to Now by the mouse-move handler, but only while the push alarm menu item is unchecked.
	''' </summary>
	Private hpl As DateTime

	''' <summary>
	''' Set to True by both filter menu handlers just before they reload the list.
	''' </summary>
	Private hqb As Boolean


	''' <summary>
	''' Grade score for F등급표시. It is reset to 100000 on each call and changed in steps of 100000,
	''' 3000 and 1000. The banding Select Case at the end of that method then turns it into the
	''' label.
	''' </summary>
	Private hrl As Integer

	''' <summary>
	''' 기술정비아님 판단
	''' </summary>
	''' <remarks></remarks>
	Private hrm As Boolean

#End Region

	'■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■
	'■◈기본관련함수
	'■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■□■■

    Sub F등급표시(ByVal HostConn As OleDbConnection, ByVal dt등록정보 As DataTable)
        ' Returns before touching the label when 유효사용자(3508) is False.
        If 유효사용자(3508) = False Then
            Exit Sub
        End If

        ' An unchecked display item, or -2 in hpg, blanks the label and skips every query.
        If ctm고객등급표시.Checked = False OrElse hpg = -2 Then
            bt등급.Text = ""
            Exit Sub
        End If

        hrl = 100000

        Dim p총점 As Integer = 0
        Dim a As OleDbDataAdapter

        Dim s학원명, sSql As String

        Dim HsConnClub As OleDbConnection

        Dim t1, t2, t3, t4, t5 As String

        Dim dt, dt2, da등급 As DataTable
        Dim i As Integer

        Dim nCHK As Integer = fpS.ActiveRowIndex

        ' Nothing is scored on an empty grid, so no later cell access runs against row indexes
        ' that do not exist.
        If fpS.RowCount = 0 Then Exit Sub

		' Column indexes come from hqk.pos by header name. The post number from the active row is
		' stored in hql.
		hql = CInt(fpS.Cells(nCHK, hqk.pos("글번호", True, True)).Value)

        t1 = fpS.Cells(nCHK, hqk.pos("점포번호", True, True)).Text    '점포번호
        t2 = fpS.Cells(nCHK, hqk.pos("점포명", True, True)).Text      '점포명
        t3 = fpS.Cells(nCHK, hqk.pos("제조사", True, True)).Text
        t4 = fpS.Cells(nCHK, hqk.pos("요청내용", True, True)).Text
        '//////////////////////////////////////////////////////////////////////////////////

        t1 = STRT(STRT(t1, "S", ""), "R", "")

        ' When the caller's table already has a positive value in this column, the lookup is keyed
        ' by a number from that row. Otherwise it is keyed by the store number and maker text.
        If dt등록정보.Rows.Count > 0 AndAlso NullToNum(dt등록정보.Rows(0)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772114))) > 0 Then	'기존등급

            With dt등록정보.Rows(0)
                sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(772126) & NullToNum(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772140)))
            End With
        Else

            ' Single quotes are doubled so the store number and maker text stay inside their SQL
            ' string literals.
            sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(772152) & t1.Replace("'", "''") & _
                enOkNhWuVuCNOPbMVj.eaFkVdCf4(772236) & t3.Replace("'", "''") + _
                enOkNhWuVuCNOPbMVj.eaFkVdCf4(772276) & t3.Replace("'", "''") + _
                enOkNhWuVuCNOPbMVj.eaFkVdCf4(772316)
        End If


        ' The second connection is closed by the Finally block further down. The explicit Close
        ' calls before each Exit Sub are therefore repeated there.
        HsConnClub = New OleDbConnection(ConnStr)
        HsConnClub.Open()
        Try

        sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(772326) & sSql

        a = New OleDbDataAdapter(sSql, HsConnClub)
        dt2 = New DataTable
        ' If this lookup fails, the label is blanked and the error reported, so no partial grade
        ' is shown.
        Try
            a.Fill(dt2)
        Catch es1 As Exception
            bt등급.Text = ""
            F에러리포트(sSql & vbCrLf & es1.Message, "F등급표시", False)
            HsConnClub.Close()
            Exit Sub
        End Try

        ' With no row here, none of the scoring that follows runs inside this block, and dt등록정보
        ' stays as the caller passed it.
        If dt2.Rows.Count > 0 Then

            Dim CRC_PRC As Integer
            With 	dt2.Rows(0)
                Dim agss, t점포명 As String
                CRC_PRC = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772420))								'기존등급
                agss = NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772432))) '대리점

                ' A match of either text in agss raises the score by a full band. The second test
                ' runs on the upper-cased value.
                If drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772446), agss, False) > 0 OrElse drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772454), agss.ToUpper, False) > 0 Then
                    hrl += 100000
                End If

                '■ 특수업종꺼내기
                Dim sa As DeskTop = New DeskTop


                ' The returned array is read at indexes 2 and 3, so it must have at least four
                ' entries.
                Dim sUP() As String = sa.F특수업종읽기(HostConn, t1, NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772464))))

                Dim nLevel As Integer = sUP(3)

                ' Levels 1, 3 and 4, or a match in sUP(2), continue to normal scoring. Any other
                ' case fixes a green label and returns without the remaining queries.
                Select Case sUP(3)
                    Case 1, 3, 4
                        GoTo 30
                    Case Else
                        If drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772476), sUP(2), False) > 0 Then
                            GoTo 30
                        Else

                            hrm = True
                            hrl += 100000

                            bt등급.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(772492)
                            bt등급.ForeColor = Color.Green

                            '■ 마지막 인포 메세지 출력
                            HsConnClub.Close()

                            Exit Sub
                        End If
                End Select

30:

                ' hrm ends up False whenever scoring continues past this point.
                hrm = False
            End With
            Dim nY As Integer
            Dim nYYYY As Integer = year(x서버시계)
            ' Counts down from the server year to the year before, so exactly two per-year queries
            ' run.
            For nY = year(x서버시계) To nYYYY - 1 Step -1
                sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(772502) & cYY(nY) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(772554) & CRC_PRC
                Try
                    a = New OleDbDataAdapter(sSql, HsConnClub)
                    da등급 = New DataTable
                    a.Fill(da등급)
                Catch es1 As Exception
                    Me.Cursor = Cursors.Arrow
					F에러리포트(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772582) & sSql & enOkNhWuVuCNOPbMVj.eaFkVdCf4(772620) & es1.Message, enOkNhWuVuCNOPbMVj.eaFkVdCf4(772626), False)
                    HsConnClub.Close()
                    Exit Sub
                End Try
                ' Each count found costs 3000. For example, counts of 2 and 1 lower the score by
                ' 9000.
                hrl -= da등급.Rows(0)(0) * 3000
            Next


            '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

            If dt등록정보.Rows.Count > 0 AndAlso NullToNum(dt등록정보.Rows(0)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772660))) > 0 Then
                '기존등급

            Else
                ' Only when the caller gave no keyed registration row is one looked up, first by
                ' the number read from dt2.
                sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(772672) & CRC_PRC & _
                       enOkNhWuVuCNOPbMVj.eaFkVdCf4(772758)

                a = New OleDbDataAdapter(sSql, HostConn)
                dt등록정보 = New DataTable
                Try
                    a.Fill(dt등록정보)
                Catch es1 As Exception
                    Me.Cursor = Cursors.Arrow
					F에러리포트(enOkNhWuVuCNOPbMVj.eaFkVdCf4(772818) & sSql & enOkNhWuVuCNOPbMVj.eaFkVdCf4(772856) & es1.Message, enOkNhWuVuCNOPbMVj.eaFkVdCf4(772862), False)
                    HsConnClub.Close()
                    Exit Sub
                End Try

                ' The store-name lookup is a fallback. It runs only when the number lookup found
                ' nothing and the name is non-empty and differs from the compared literal.
                If dt등록정보.Rows.Count = 0 And t2.Length > 0 AndAlso t2 <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(772896) Then

                    sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(772924) & t2.Replace("'", "''") & _
                            enOkNhWuVuCNOPbMVj.eaFkVdCf4(773016)

                    a = New OleDbDataAdapter(sSql, HostConn)
                    dt등록정보 = New DataTable
                    ' A failure of this fallback is ignored, leaving dt등록정보 empty.
                    Try
                        a.Fill(dt등록정보)
                    Catch ex As Exception

                    End Try
                End If
            End If

            If dt등록정보.Rows.Count > 0 Then

                With dt등록정보.Rows(0)

                    Dim btr, t등급 As String
                    Dim nLevel As Integer

                    ' Inside btr, characters 2–3 give a numeric level and character 4 an optional
                    ' grade letter. The first character picks the status branch.
                    btr = NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(773078)))

                    nLevel = drVAL(SUBS(btr, 2, 2), True)
                    t등급 = SUBS(btr, 4, 1).Trim
                    t등급 = StrIF(t등급.Length > 0, enOkNhWuVuCNOPbMVj.eaFkVdCf4(773100) & t등급, "")

                    Select Case drLEFT(btr, 1)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(773106)		'대기
                            btr = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773112)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(773120)		'신청중
                            btr = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773126) & t등급
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(773138)		'취소
                            btr = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773144) & t등급
                            hrl += 100000
                    Case Else
                            btr = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773156) & TRA(nLevel, enOkNhWuVuCNOPbMVj.eaFkVdCf4(773166), enOkNhWuVuCNOPbMVj.eaFkVdCf4(773174), -1, -1).Trim & t등급
                            ' The level scales the bonus. Level 2, for example, adds 200000, which
                            ' alone lifts a score of 100000 into the top band.
                            hrl += nLevel * 100000
                    End Select
                End With
            End If
        End If
		Finally
		' Runs on every exit from the Try, including the early Exit Sub paths above.
		HsConnClub.Close()
		End Try

        Dim nn As Integer

        ' Billing options are collected from the registration row. Without that row, the request
        ' text is used for the lookup.
        If dt등록정보.Rows.Count > 0 Then
            Dim n과금옵션, m과금하위옵션 As String
            Dim agd As ArrayList = New ArrayList
            With dt등록정보.Rows(0)

                n과금옵션 = NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(773180))).Trim
                m과금하위옵션 = NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(773202))).Trim
                '//////////////////////////////////////////////////////////////

                If drRIGHT(m과금하위옵션, 5) <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(773222) AndAlso m과금하위옵션 <> "" Then
                    ' The sub-option is kept only if it is non-empty and its last five characters
                    ' differ from the compared literal.
                    agd.Add(m과금하위옵션)
                End If

                Dim UPW() As String

                UPW = Split(n과금옵션, enOkNhWuVuCNOPbMVj.eaFkVdCf4(773236))
                For Each ctx As String In UPW
                    n과금옵션 = ctx
                    ' Each split option must be new to the list, exactly 12 characters long and
                    ' pass the same five-character suffix test. For example, a 12-character option
                    ' listed twice is added once.
                    If agd.IndexOf(n과금옵션) = -1 AndAlso n과금옵션.Length = 12 AndAlso drRIGHT(n과금옵션, 5) <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(773242) Then
                        agd.Add(n과금옵션)
                    End If
                Next
            End With

            If agd.Count > 0 Then
                sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773256)
                For nn = 0 To agd.Count - 1
                    sSql = sSql + agd(nn) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(773262)
                Next
                ' After the loop, the query text is shortened by two characters, trimming what
                ' follows the final option.
                sSql = SUBS(sSql, 1, sSql.Length - 2)
                sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773272) & sSql & enOkNhWuVuCNOPbMVj.eaFkVdCf4(773356)
            Else
                sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773362) & t4.Replace("'", "''") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(773442)
            End If
        Else
            sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773448) & t4.Replace("'", "''") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(773528)
        End If

        ' Fill opens HostConn itself if it is closed and closes it again afterwards.
        a = New OleDbDataAdapter(sSql, HostConn)
        dt = New DataTable
        Try
            a.Fill(dt)
        Catch es2 As OleDbException
			F에러리포트(enOkNhWuVuCNOPbMVj.eaFkVdCf4(773534) & sSql & enOkNhWuVuCNOPbMVj.eaFkVdCf4(773572) & es2.Message, enOkNhWuVuCNOPbMVj.eaFkVdCf4(773578), False)
            Exit Sub
        Catch es1 As Exception
			F에러리포트(enOkNhWuVuCNOPbMVj.eaFkVdCf4(773612) & sSql & enOkNhWuVuCNOPbMVj.eaFkVdCf4(773650) & es1.Message, enOkNhWuVuCNOPbMVj.eaFkVdCf4(773656), False)
            Exit Sub
        End Try

        ' The first cell of this result costs 1000 per unit. For example, 5 lowers the score by
        ' 5000.
        hrl -= dt.Rows(0)(0) * 1000

        s학원명 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773690)
        s학원명 = (s학원명) + enOkNhWuVuCNOPbMVj.eaFkVdCf4(773724) & t1.Replace("'", "''") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(773814)

        ' Lists billing rows for the store number. Each row's name decides whether its amount
        ' counts as plus or minus.
        sSql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(773820) & s학원명

        a = New OleDbDataAdapter(sSql, HostConn)
        dt = New DataTable
        Try
            a.Fill(dt)
        Catch es2 As OleDbException
			F에러리포트(enOkNhWuVuCNOPbMVj.eaFkVdCf4(773896) & sSql & enOkNhWuVuCNOPbMVj.eaFkVdCf4(773934) & es2.Message, enOkNhWuVuCNOPbMVj.eaFkVdCf4(773940), False)
            Exit Sub
        Catch es1 As Exception
			F에러리포트(enOkNhWuVuCNOPbMVj.eaFkVdCf4(773974) & sSql & enOkNhWuVuCNOPbMVj.eaFkVdCf4(774012) & es1.Message, enOkNhWuVuCNOPbMVj.eaFkVdCf4(774018), False)
            Exit Sub
        End Try

        Dim nYY, nSum As Integer

        Dim nPlus, nMinus As Integer
        Dim a과금명 As String

        Dim bPlus As Boolean = False

        For nn = 0 To dt.Rows.Count - 1

            With dt.Rows(nn)

                a과금명 = NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(774052)))
                ' Characters 9–10 of the second column give the per-row amount, which is
                ' multiplied by 1000.
                nYY = drVAL(SUBS(NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(774064))), 9, 2), True)

            End With

            ' A name containing any of the six texts marks the row as a plus. Every other row adds
            ' to the minus total.
            If drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(774076), a과금명, False) > 0 _
                Or drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(774086), a과금명, False) > 0 _
                 Or drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(774094), a과금명, False) > 0 _
                  Or drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(774104), a과금명, False) > 0 _
                   Or drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(774110), a과금명, False) > 0 _
                     Or drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(774122), a과금명, False) > 0 Then

                bPlus = True
                nPlus += nYY * 1000
            Else
                nMinus += nYY * 1000
            End If
        Next

        bt등급.Text = ""

        ' A single plus row means only plus amounts are added and all minus amounts are ignored.
        If bPlus Then
            hrl += nPlus
        Else
            hrl -= nMinus
        End If

        ' Worked example: 100000, minus 9000, plus 100000, minus 5000, minus 12000 gives 174000.
        ' That reaches the second band, shown in green. Anything below 100000 is shown in red.
        Select Case hrl
            Case Is >= 200000
                bt등급.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(774130)
                bt등급.ForeColor = Color.Green
            Case Is >= 100000
                bt등급.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(774136)
                bt등급.ForeColor = Color.Green
            Case Is >= 70000
                bt등급.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(774142)
                bt등급.ForeColor = Color.Red
            Case Is >= 30000
                bt등급.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(774148)
                bt등급.ForeColor = Color.Red
            Case Is >= 0
                bt등급.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(774154)
                bt등급.ForeColor = Color.Red
            Case Else
                bt등급.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(774160)
                bt등급.ForeColor = Color.Red
        End Select

        ' The suffix marks whether plus or minus billing rows affected the score. Plus takes
        ' priority.
        If nPlus > 0 Then
            bt등급.Text += enOkNhWuVuCNOPbMVj.eaFkVdCf4(774166)
        ElseIf nMinus > 0 Then
            bt등급.Text += enOkNhWuVuCNOPbMVj.eaFkVdCf4(774172)
        End If

    End Sub

    Private Sub htx(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm고객등급표시.Click
        ' The click handler toggles the check itself. The next call of F등급표시 reads it.
        ctm고객등급표시.Checked = Not ctm고객등급표시.Checked

    End Sub

    ''' <summary>
    ''' One handler serves nine filter items and makes them exclusive: all are cleared, then the
    ''' clicked sender is checked. The cast requires the sender to be a MenuItem.
    ''' </summary>
    Private Sub ctm전체_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm전체.Click, ctm일반QnA.Click, ctm용지주문검색날짜.Click, ctm전자인증서검색.Click, ctm모바일신청.Click, ctm쇼핑몰주문검색.Click, ctm기술요청검색.Click, ctm자동결제검색.Click, ctm휴대폰인증검색.Click
        ' This handler returns when 유효사용자(3512) is True, and also when hpy is False.
        If 유효사용자(3512) = True Then
            Exit Sub
        End If
        '■ 구버젼은 빠져나간다.
        If hpy = False Then Exit Sub

        ctm전체.Checked = False
        ctm일반QnA.Checked = False
        ctm전자인증서검색.Checked = False

        ctm용지주문검색날짜.Checked = False
        ctm쇼핑몰주문검색.Checked = False
        ctm모바일신청.Checked = False
        ctm기술요청검색.Checked = False
        ctm휴대폰인증검색.Checked = False
        ctm자동결제검색.Checked = False

        hqb = True

        CType(a, MenuItem).Checked = True
        ' -1 is passed to F전체읽기 after the filter has changed.
        F전체읽기(-1)
    End Sub

    Private Sub ctm완료답변제외_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm완료답변제외.Click
        '■ 구버젼은 빠져나간다.
        If hpy = False Then Exit Sub

        hqb = True
        ' Unlike the filter items, this one toggles on its own and does not clear the others
        ' before reloading.
        ctm완료답변제외.Checked = Not ctm완료답변제외.Checked
        F전체읽기(-1)
    End Sub

    Private Sub tb답변_MouseMove(ByVal a As Object, ByVal b As System.Windows.Forms.MouseEventArgs) Handles tb답변.MouseMove, tb질문.MouseMove, fp.MouseMove
        If ctm푸쉬알람서비스.Checked = False Then
            ' Shared by the answer box, question box and grid, so moving over any of them updates
            ' hpl.
            hpl = Now()
        End If
    End Sub

    Private Sub tb답변_MouseHover(ByVal a As Object, ByVal b As System.EventArgs) Handles tb답변.MouseHover, tb질문.MouseHover, fp.MouseHover
    End Sub

End Class
