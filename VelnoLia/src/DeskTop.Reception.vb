' Loads the recent-activity panel for the selected customer in four steps that share one OleDb
' connection: paper rows go into Fp용지S, the salesman's count for today goes into gb검색's title, the
' customer record and its messenger rows go into tb거래처다운 and Fp메신저S, and a grade label is chosen
' last. The steps share the partial class's fields (선택사업번호, m영업자, m거래처코드, m특별등급 and the counters).
' Each earlier step adds to or subtracts from m기여금액, so the grade and lb기여금액 must come after all
' of them. SQL text and column keys are built from GetStr strings.
Imports System.Data.OleDb

Imports VelnoLia.Config

Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj


Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A caller may pass its own open connection, and this method then leaves it open. With no
    ''' argument, the method opens one from HostConnStr and disposes of only that one in Finally.
    ''' </summary>
    Private Sub 접수현황_가져오기(Optional ByVal conn As OleDbConnection = Nothing)
        ' When DupCheck(3028) is False, the method returns before anything is queried, and every
        ' grid and label keeps its previous contents.
        If (DupCheck(3028) = False) Then
            Return
        End If

        Dim adp As OleDbDataAdapter
        Dim cmd As OleDbCommand

        Dim 보관소 As String
        Dim sql As String
        '---------------------------------------------
        Dim 거래처코드 As String
        Dim 거래처명 As String
        Dim 용지구분 As String
        Dim 사업번호 As String
        Dim 접수일자 As String
        Dim 담당자 As String
        '---------------------------------------------
        Dim dt_pick As DataTable
        Dim dt_b2b As DataTable
        Dim i As Int32
        Dim k As Int32
        Dim 행 As Int32
        Dim 기여 As Boolean
        '---------------------------------------------
        Dim 기여건수 As Integer
        Dim 진상금액 As Int32
        Dim 기여금액 As Int32
        '---------------------------------------------
        Dim row As DataRow
        Dim 지원 As String
        Dim 수량 As Integer
        Dim 번호목록 As ArrayList
        Dim 번호배열 As String()
        Dim 번호 As String
        Dim 대표번호 As String
        Dim 등급값 As Integer
        Dim 등급 As String
        Dim 버전 As String
        Dim 연결생성 As Boolean = False
        '=============================================================================
        Try
        If conn Is Nothing Then
            conn = New OleDbConnection(HostConnStr)
            연결생성 = True
            conn.Open()
        End If


        보관소 = ""
        sql = ""
        '==============================================================
        거래처명 = util.STRT(lb선택거래처.Text, GetStr(708612), "")
        보관소 = GetStr(708618)
        ' Picks one of three filters: the business number alone when ck사업번호 is checked, the
        ' customer name together with the business number when it is not, and the name alone when
        ' no business number is selected.
        If ck사업번호.Checked And Not (선택사업번호 = "") Then
            보관소 = 보관소 & GetStr(708652) & 선택사업번호 & GetStr(708678)
        ElseIf 선택사업번호 <> "" Then
            보관소 = 보관소 & GetStr(708684) & 거래처명 & GetStr(708744) & 선택사업번호 & GetStr(708770)
        Else
            보관소 = 보관소 & GetStr(708778) & 거래처명 & GetStr(708836)
        End If
        sql = GetStr(708842) & 보관소 & GetStr(708918)
        util.F에러리포트(GetStr(708964), GetStr(709014), False)
        util.F에러리포트(conn.DataSource, GetStr(709048), False)
        util.F에러리포트(sql, GetStr(709082), False)
        adp = New OleDbDataAdapter(sql, conn)
        dt_pick = New DataTable
        adp.Fill(dt_pick)
        ' Setting RowCount to 0 first drops the previous rows before the grid is sized to the new
        ' result.
        Fp용지S.RowCount = 0
        Fp용지S.RowCount = dt_pick.Rows.Count
        For i = 0 To dt_pick.Rows.Count - 1
            행 = i
            row = dt_pick.Rows(i)
            접수일자 = util.NullToStr(row(GetStr(709116)))
            용지구분 = util.NullToStr(row(GetStr(709130)))
            거래처코드 = util.NullToStr(row(GetStr(709142)))
            Fp용지S.Cells(행, m용지열.pos(GetStr(709160), True, True)).Text = util.NullToStr(row(GetStr(709168)))
            Fp용지S.Cells(행, m용지열.pos(GetStr(709180), True, True)).Text = util.NullToStr(row(GetStr(709192)))
            Fp용지S.Cells(행, m용지열.pos(GetStr(709204), True, True)).Text = util.NullToStr(row(GetStr(709212)))
            Fp용지S.Cells(행, m용지열.pos(GetStr(709222), True, True)).Text = util.NullToStr(row(GetStr(709232)))
            ' Cells whose date column equals today, as formatted by util.DTOC, are painted
            ' OrangeRed with white text.
            If util.NullToStr(row(GetStr(709248))) = util.DTOC(Today, False, 0) Then
                Fp용지S.Cells(행, m용지열.pos(GetStr(709264), True, True)).BackColor = Color.OrangeRed
                Fp용지S.Cells(행, m용지열.pos(GetStr(709274), True, True)).ForeColor = Color.White
            End If
            Fp용지S.Cells(행, m용지열.pos(GetStr(709284), True, True)).Text = 접수일자
            If 접수일자 = util.DTOC(Today, False, 0) Then
                Fp용지S.Cells(행, m용지열.pos(GetStr(709294), True, True)).BackColor = Color.OrangeRed
                Fp용지S.Cells(행, m용지열.pos(GetStr(709304), True, True)).ForeColor = Color.White
            End If
            Fp용지S.Cells(행, m용지열.pos(GetStr(709314), True, True)).Text = 거래처코드
            Fp용지S.Cells(행, m용지열.pos(GetStr(709324), True, True)).Text = util.NullToStr(row(GetStr(709340)))
            Fp용지S.Cells(행, m용지열.pos(GetStr(709350), True, True)).Text = util.SUBS(util.NullToStr(row(GetStr(709358))), 9, 2)
            Fp용지S.Cells(행, m용지열.pos(GetStr(709370), True, True)).Text = 용지구분
            Fp용지S.Cells(행, m용지열.pos(GetStr(709378), True, True)).Text = util.NullToStr(row(GetStr(709388)))
            Fp용지S.Cells(행, m용지열.pos(GetStr(709400), True, True)).Text = util.NullToStr(row(GetStr(709412))) & GetStr(709436) &
                util.NullToStr(row(GetStr(709442))) & GetStr(709464) &
                util.TRA(util.NullToNum(row(GetStr(709470))), GetStr(709484), GetStr(709508), -1, -1).Trim()
            Fp용지S.Cells(행, m용지열.pos(GetStr(709514), True, True)).Text = util.NullToStr(row(GetStr(709526)))
            지원 = util.NullToStr(row(GetStr(709550)))
            지원 = util.ASCAN값(aJigwon, 지원, 0, 1)
            If 지원 = "" And Not (xJIGWON = GetStr(709560)) Then
                지원 = util.NullToStr(row(GetStr(709566)))
            End If
            Fp용지S.Cells(행, m용지열.pos(GetStr(709576), True, True)).Text = 지원
            수량 = CInt(util.drVAL(Fp용지S.Cells(행, m용지열.pos(GetStr(709586), True, True)).Text, True))
            ' A row whose 용지구분 contains any of six marker strings adds 1000 per unit to 기여금액, and
            ' every other row adds to 진상금액. For example, 3 units on a matching row add 3000 to
            ' 기여금액.
            If util.drAT(GetStr(709594), 용지구분, False) > 0 Or util.drAT(GetStr(709604), 용지구분, False) > 0 Or
               util.drAT(GetStr(709612), 용지구분, False) > 0 Or util.drAT(GetStr(709622), 용지구분, False) > 0 Or
               util.drAT(GetStr(709628), 용지구분, False) > 0 Or util.drAT(GetStr(709640), 용지구분, False) > 0 Then
                기여 = True
                기여건수 = 기여건수 + 1
                기여금액 = 기여금액 + 수량 * 1000
            Else
                진상금액 = 진상금액 + 수량 * 1000
            End If
            row = Nothing
        Next
        Fp용지S.ColumnHeader.Cells(0, m용지열.pos(GetStr(709648), True, True)).Text = GetStr(709656) & 기여건수 & GetStr(709666)
        ' 기여 starts False and is only ever set True, so a single matching row is enough to make
        ' the whole contribution sum count. With 2 contribution units and 1 other unit, m기여금액
        ' rises by 2000 and the 1000 is ignored.
        If 기여 Then
            m기여금액 = m기여금액 + 기여금액
        Else
            m기여금액 = m기여금액 - 진상금액
        End If
        If Fp용지S.RowCount > 0 Then
            Fp용지S.AddSelection(0, 0, 1, 1)
            Fp용지S.SetActiveCell(0, 0)
        End If
        '==============================================================
        cmd = conn.CreateCommand()
        ' Today's count for m영업자 is queried only when cfg영업고정코드 is positive. Otherwise m오늘건수 and
        ' gb검색 keep their earlier values.
        If cfg영업고정코드 > 0 Then
            cmd.CommandText = GetStr(709672) & util.DTOC4(x서버시계, False) & GetStr(709774) & m영업자 & GetStr(709808)
            util.F에러리포트(cmd.CommandText, GetStr(709814), False)
            m오늘건수 = CInt(cmd.ExecuteScalar())
            gb검색.Text = m영업자 & GetStr(709848) & m영업건수 & GetStr(709870) & m오늘건수
        End If
        '==============================================================
        sql = GetStr(709890) & m거래처코드 & GetStr(709976)
        util.F에러리포트(sql, GetStr(710036), False)
        adp = New OleDbDataAdapter(sql, conn)
        dt_b2b = New DataTable
        adp.Fill(dt_b2b)
        ' If no record is found for m거래처코드, the lookup is retried once by 선택사업번호, provided that
        ' number is not empty and differs from one fixed string.
        If dt_b2b.Rows.Count = 0 AndAlso 선택사업번호.Length > 0 AndAlso 선택사업번호 <> GetStr(710070) Then
            sql = GetStr(710098) & 선택사업번호 & GetStr(710190)
            util.F에러리포트(sql, GetStr(710252), False)
            adp = New OleDbDataAdapter(sql, conn)
            dt_b2b = New DataTable
            adp.Fill(dt_b2b)
        End If
        ' These resets run before the record is read, so an empty lookup leaves the panel cleared
        ' and m거래처번호 at 0.
        tb거래처다운.Text = GetStr(710286)
        m거래처번호 = 0
        Fp메신저S.RowCount = 0
        사업번호 = ""
        담당자 = ""
        If dt_b2b.Rows.Count > 0 Then
            번호목록 = New ArrayList
            ' Only the first record is used, even when the query returns several.
            row = dt_b2b.Rows(0)
            m거래처번호 = CInt(util.NullToStr(row(GetStr(710316))))
            번호 = util.NullToStr(row(GetStr(710334))).Trim()
            대표번호 = util.NullToStr(row(GetStr(710356))).Trim()
            ' The representative number goes into the list first when it is not empty and its last
            ' five characters differ from a fixed suffix.
            If util.drRIGHT(대표번호, 5) <> GetStr(710376) AndAlso 대표번호 <> "" Then
                번호목록.Add(대표번호)
            End If
            번호배열 = Split(번호, GetStr(710390))
            For k = 0 To 번호배열.Length - 1
                번호 = 번호배열(k)
                ' Each split number is added once, and only when it is exactly 12 characters long
                ' and does not end in the excluded five-character suffix.
                If 번호목록.IndexOf(번호) = -1 AndAlso 번호.Length = 12 AndAlso util.drRIGHT(번호, 5) <> GetStr(710396) Then
                    번호목록.Add(번호)
                End If
            Next
            등급 = util.NullToStr(row(GetStr(710410)))
            등급값 = CInt(util.drVAL(util.SUBS(등급, 2, 10000000), True))
            ' The first character of 등급 picks the label. The third case adds a flat 100000 to
            ' m기여금액, and Case Else adds 등급값 × 100000, so 등급값 2 adds 200000.
            Select Case util.drLEFT(등급, 1)
                Case GetStr(710432)
                    등급 = GetStr(710438)
                Case GetStr(710446)
                    등급 = GetStr(710452)
                Case GetStr(710464)
                    등급 = GetStr(710470)
                    m기여금액 = m기여금액 + 100000
                Case Else
                    등급 = GetStr(710484) & util.TRA(등급값, GetStr(710494), GetStr(710502), -1, -1).Trim()
                    m기여금액 = m기여금액 + 등급값 * 100000
            End Select
            버전 = ""
            ' The version label depends on whether the column begins with the same VER_NO.Length
            ' characters as VER_NO.
            If VER_NO = util.drLEFT(util.NullToStr(row(GetStr(710508))), VER_NO.Length) Then
                버전 = GetStr(710518)
            Else
                버전 = GetStr(710538)
            End If
            tb거래처다운.Text = util.NullToStr(row(GetStr(710566))) & GetStr(710578) &
                util.NullToStr(row(GetStr(710586))) & GetStr(710604) &
                util.NullToStr(row(GetStr(710618))) & GetStr(710636) &
                등급 & GetStr(710644) &
                util.NullToStr(row(GetStr(710652))) & GetStr(710662) &
                버전 & GetStr(710670) &
                util.NullToStr(row(GetStr(710678))) & GetStr(710688) &
                util.NullToStr(row(GetStr(710704))) & GetStr(710736) &
                util.NullToNum(row(GetStr(710754))) & GetStr(710786) &
                util.NullToStr(row(GetStr(710804))) & GetStr(710834) &
                util.NullToStr(row(GetStr(710842))) & GetStr(710858) &
                util.NullToStr(row(GetStr(710866))) & GetStr(710884) &
                util.NullToStr(row(GetStr(710892))) & GetStr(710908) &
                util.NullToStr(row(GetStr(710916))) & GetStr(710936) &
                util.NullToStr(row(GetStr(710944))) & GetStr(710962) &
                util.NullToStr(row(GetStr(710970)))
            사업번호 = util.NullToStr(row(GetStr(710990))) & GetStr(711010) & util.NullToStr(row(GetStr(711018)))
            담당자 = util.NullToStr(row(GetStr(711040)))
            tb거래처다운.Text = tb거래처다운.Text.Trim()
            row = Nothing
            ' Messenger rows are queried only when at least one number was collected. Otherwise
            ' Fp메신저S stays at the 0 rows set above.
            If 번호목록.Count > 0 Then
                sql = GetStr(711060)
                For i = 0 To 번호목록.Count - 1
                    sql = sql + 번호목록(i) & GetStr(711066)
                Next
                sql = util.SUBS(sql, 1, sql.Length - 2)
                If ck사업번호.Checked And Not (선택사업번호 = "") Then
                    sql = GetStr(711076) & 선택사업번호 & GetStr(711160)
                ElseIf 선택사업번호 <> "" Then
                    sql = GetStr(711254) & MainUt.F순상호(lb선택거래처.Text) & GetStr(711356) & 선택사업번호 & GetStr(711384)
                Else
                    sql = GetStr(711478) & MainUt.F순상호(lb선택거래처.Text) & GetStr(711578)
                End If
                adp = New OleDbDataAdapter(sql, conn)
                util.F에러리포트(sql, GetStr(711672), False)
                dt메신저 = New DataTable
                adp.Fill(dt메신저)
                ' Each messenger row subtracts 1000 from m기여금액, so 4 rows subtract 4000.
                m기여금액 = m기여금액 - dt메신저.Rows.Count * 1000
                Fp메신저S.RowCount = 0
                Fp메신저S.RowCount = dt메신저.Rows.Count
                m메신저건수 = dt메신저.Rows.Count
                Fp메신저S.ColumnHeader.Cells(0, m메신저열.pos(GetStr(711706), True, True)).Text = GetStr(711714) & dt메신저.Rows.Count & GetStr(711724)
                For 행 = 0 To dt메신저.Rows.Count - 1
                    row = dt메신저.Rows(행)
                    ' These columns are read with CStr, which throws on DBNull, so they must hold
                    ' values. The columns at 280 and 282 go through util.NullToStr and may be
                    ' null.
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(711730), True, True)).Text = CStr(row(GetStr(711738)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(711756), True, True)).Text = CStr(row(GetStr(711764)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(711774), True, True)).Text = CStr(row(GetStr(711782)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(711794), True, True)).Text = CStr(row(GetStr(711804)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(711818), True, True)).Text = CStr(row(GetStr(711828)))
                    ' The first 10 characters of the timestamp are compared with today's date from
                    ' util.DTOC4, and matching cells are highlighted like the paper rows.
                    If util.drLEFT(CStr(row(GetStr(711844))), 10) = util.DTOC4(Today, False) Then
                        Fp메신저S.Cells(행, m메신저열.pos(GetStr(711858), True, True)).BackColor = Color.OrangeRed
                        Fp메신저S.Cells(행, m메신저열.pos(GetStr(711868), True, True)).ForeColor = Color.White
                    End If
                    If util.drLEFT(CStr(row(GetStr(711878))), 10) = util.DTOC4(Today, False) Then
                        Fp메신저S.Cells(행, m메신저열.pos(GetStr(711894), True, True)).BackColor = Color.OrangeRed
                        Fp메신저S.Cells(행, m메신저열.pos(GetStr(711904), True, True)).ForeColor = Color.White
                    End If
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(711914), True, True)).Text = CStr(row(GetStr(711932)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(711950), True, True)).Text = CStr(row(GetStr(711960)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(711976), True, True)).Text = CStr(row(GetStr(711988)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(712006), True, True)).Text = CStr(row(GetStr(712016)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(712034), True, True)).Text = CStr(row(GetStr(712046)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(712066), True, True)).Text = util.NullToStr(row(GetStr(712078)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(712090), True, True)).Text = CStr(row(GetStr(712100)))
                    Fp메신저S.Cells(행, m메신저열.pos(GetStr(712110), True, True)).Text = util.NullToStr(row(GetStr(712128)))
                    row = Nothing
                Next
            End If
            If Fp메신저S.RowCount > 0 Then
                Fp메신저S.AddSelection(0, 0, 1, 1)
                Fp메신저S.SetActiveCell(0, 0)
            End If
        End If
        '==============================================================
        Select Case m기여금액
            ' Cases are tested from the top, so the first threshold at or below m기여금액 wins. A
            ' total of 85000 skips 200000 and 100000 and takes the 70000 label, and a negative
            ' total reaches Case Else.
            Case Is >= 200000
                bt등급.Text = GetStr(712146)
            Case Is >= 100000
                bt등급.Text = GetStr(712152)
            Case Is >= 70000
                bt등급.Text = GetStr(712158)
            Case Is >= 30000
                bt등급.Text = GetStr(712164)
            Case Is >= 0
                bt등급.Text = GetStr(712170)
            Case Else
                bt등급.Text = GetStr(712176)
        End Select
        ' The special-grade flag replaces the threshold label, but the suffix below is still
        ' appended.
        If m특별등급 Then
            bt등급.Text = GetStr(712182)
        End If
        ' The suffix uses only this call's local totals, and contribution takes precedence over
        ' the other amount when both are positive.
        If 기여금액 > 0 Then
            bt등급.Text &= GetStr(712188)
        ElseIf 진상금액 > 0 Then
            bt등급.Text &= GetStr(712194)
        End If
        lb기여금액.Text = util.TRG(m기여금액, xxPICGUM, GetStr(712200))
        ' The expected amount is m접수건수 × 3000 plus m메신저건수 × 1000, so 2 receptions and 5 messages
        ' give 11000. m접수건수 itself is not set by this method.
        tb거래처다운.Text = tb거래처다운.Text & GetStr(712206) & m접수건수 & GetStr(712232) & m메신저건수 & GetStr(712258) &
            util.TRG(m접수건수 * 3000 + m메신저건수 * 1000, xxPICGUM, GetStr(712268)).Trim() & GetStr(712274) &
            util.TRG(기여금액, xxPICGUM, GetStr(712298)).Trim() & GetStr(712304) &
            util.TRG(진상금액, xxPICGUM, GetStr(712332)).Trim() & GetStr(712338) &
            사업번호 & GetStr(712350) & 담당자
        util.F에러리포트(GetStr(712358), GetStr(712404), False)
        '==============================================================
        Finally
            ' Only a connection this method created is disposed of. One passed in by the caller
            ' stays open.
            If 연결생성 AndAlso conn IsNot Nothing Then conn.Dispose()
        End Try
    End Sub

End Class
