Partial Public Class DeskTop
	Inherits System.Windows.Forms.Form

#Region " 파트 #040 거래처 트리뷰 "

    ''' <summary>
    ''' Layout string read by sub배치읽기: three characters per column width for Fp거래처S, Fp최근거래S, Fp품목S,
    ''' Fp용지S, Fp메신저S and Fp계산서S in that order, then four characters of splitter distance and one
    ''' flag character.
    ''' </summary>
    Dim vs설정정보 As String
    ''' <summary>
    ''' Its pos maps a column key to the column index in Fp거래처S, so cell writes do not depend on
    ''' fixed column positions.
    ''' </summary>
    Dim fp거래처S갱신 As fp유틸
    ''' <summary>
    ''' Same as fp거래처S갱신, but for the columns of Fp최근거래S.
    ''' </summary>
    Dim fp거래처S최근거래S갱신 As fp유틸

    ''' <summary>
    ''' Set only when config.cfg영업고정코드 is above zero, from the scalar result of the extra query in
    ''' sub최근거래읽기.
    ''' </summary>
    Dim out초기표시 As Integer

    ''' <summary>
    ''' Number of slips put into Fp최근거래S by the last sub최근거래읽기 call.
    ''' </summary>
    Dim Out거래완료 As Integer
    ''' <summary>
    ''' Lowered by 3000 for each row sub최근거래읽기 reads and never reset there, so the total carries
    ''' over from one call to the next.
    ''' </summary>
    Dim out읽기차감 As Integer

    ''' <summary>
    ''' Splitter distance restored by sub배치읽기.
    ''' </summary>
    Dim Out지금완료 As Integer

#End Region


#Region " 파트 #041 거래처추가#추가등록 "


    ''' <summary>
    ''' a거래처 is the customer code placed into the query, and a거래처키 is the connection it runs on. pos
    ''' is the row of that customer in Fp거래처S and is used only for the red mark. The caller sets the
    ''' wait cursor, and every exit path here puts back the arrow.
    ''' </summary>
    Private Sub sub최근거래읽기(ByVal a거래처키 As OleDb.OleDbConnection, ByVal a거래처 As Integer, ByVal pos As Integer)
        Dim adp As OleDb.OleDbDataAdapter
        Dim S전표 As String
        Dim i As Integer
        Dim iKIND As Integer
        Dim OUTBAO As Boolean
        Dim NR As Integer

        Dim F내역차감 As Integer
        Dim F차감품목 As Integer
        Dim F상대거래처 As Integer

        '----------------------------------------------------------------------
        Dim F최대읽기건수 As Integer = 1000
        ' The DataView keeps CurrentRows only, so rows are read in table order, as the query
        ' returned them.
        Dim TBL As New DataTable
        Dim DV As New DataView(TBL)
        DV.RowStateFilter = DataViewRowState.CurrentRows

        Dim SADEOK As String
        Dim cm As OleDb.OleDbCommand


        Try
            ' The customer code goes into the query twice, between the GL_전표읽기중 fragments.
            SADEOK = GL_전표읽기중1 _
            & a거래처 _
            & GL_전표읽기중2 _
            & a거래처 _
            & GL_전표읽기중3
            '-------------------------------
            If ctm통화기록표시.Checked = False Then
                ' When the menu item is unchecked, the call-record exclusion clause is added
                ' before the year expansion, so it carries into the query built from here on.
                SADEOK = SADEOK & GL_전표읽기중3_통화기록제외
            End If
            ' The year of the server clock and config.svSTARTYEAR go with the query into
            ' util.UNION_ALL_전표, whose result becomes the query.
            SADEOK = util.UNION_ALL_전표(config.x서버시계.Year, config.svSTARTYEAR, SADEOK, -1)

            ' The inner SELECT applies TOP with a descending ORDER BY on 정렬번호3, so at most the
            ' latest 1000 rows return, put back in ascending 정렬번호3 order by the outer SELECT.
            SADEOK = " SELECT * FROM ( SELECT TOP " & F최대읽기건수 & " * FROM ( " & SADEOK & " ) " & "X정렬1 ORDER BY 정렬번호3 DESC ) X정렬2 ORDER BY 정렬번호3"
            ' The SQL is logged with a timestamp before it runs, so a failing query can be found
            ' in the report.
            util.F에러리포트(Format(Now, "yyyy.MM.dd hh:mm:ss") & vbTab & " >> " & SADEOK, GL_runTitle, False)

            ' Fill opens the connection if it is closed and closes it again afterward.
            adp = New OleDb.OleDbDataAdapter(SADEOK, a거래처키)
            adp.Fill(TBL)

        Catch ex As Exception
            ' On any query error the method returns before the grid is touched, so the previous
            ' customer's rows stay shown.
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        '--------------------
        If config.cfg영업고정코드 > 0 Then
            ' This count query sits outside the Try, so an error here reaches the caller.
            cm = a거래처키.CreateCommand
            With cm
                .CommandText = GL_최근거래읽기전 & util.cYY(config.x서버시계.Year) & GL_최근거래읽기중 _
                              & util.DTOC(config.x서버시계) _
                              & GL_최근거래읽기중_고정제외 & config.cfg영업고정코드
            End With

            util.F에러리포트(Format(Now, "yyyy.MM.dd hh:mm:ss") & vbTab & " >> " & cm.CommandText, GL_runTitle, False)
            out초기표시 = CInt(cm.ExecuteScalar)
        End If


        '지정수량 고정계산
        '---------------------------------

        Me.out읽기차감 -= TBL.Rows.Count * 3000

        ' Going to zero first drops the previous rows and their OrangeRed marks before the new
        ' count is set.
        Fp최근거래S.RowCount = 0
        Fp최근거래S.RowCount = DV.Count

        Me.Out거래완료 = DV.Count


        ' The header of the slip-number column shows the row count, for example "조회수 :42건 출력".
        Fp최근거래S.ColumnHeader.Cells(0, fp거래처S최근거래S갱신.pos(cSFP_전표NO)).Text = "조회수 :" & DV.Count & "건 출력"

        For i = 0 To DV.Count - 1
            With DV(i)
                NR = i

                ' Kinds 3 and 22 with a nonzero 수량 set OUTBAO. Nothing clears it within the call,
                ' so one such slip is enough to mark the customer row.
                iKIND = CInt(.Item(E전표.I분류종류))

                If (iKIND = 3 Or iKIND = 22) And _
                    (.Item(E전표.F수량) <> 0 Or .Item(E전표.F수량) <> 0) Then
                    OUTBAO = True
                End If

                F내역차감 = CInt(.Item(E전표.I내역))
                F차감품목 = CInt(.Item(E전표.I품목))
                S전표 = CStr(.Item(E전표.S전표NO))

                Fp최근거래S.Cells(NR, fp거래처S최근거래S갱신.pos(SFP_날짜)).Text = CStr(.Item(E전표.D날짜))
                Fp최근거래S.Cells(NR, fp거래처S최근거래S갱신.pos(cSFP_전표NO)).Text = CStr(.Item(E전표.S전표NO))
                Fp최근거래S.Cells(NR, fp거래처S최근거래S갱신.pos(SHP_순번)).Text = CStr(.Item(E전표.I순번))

                ' The check compares against the local date, not config.x서버시계. A slip whose 수금일자
                ' text equals DTOC(Today) gets its collection cell shown white on OrangeRed; a
                ' null date becomes a string and never matches.
                If util.NullToStr(.Item(E전표.S수금일자)) = util.DTOC(Today) Then
                    Fp최근거래S.Cells(NR, fp거래처S최근거래S갱신.pos(SHP_G수금)).BackColor = Color.OrangeRed
                    Fp최근거래S.Cells(NR, fp거래처S최근거래S갱신.pos(SHP_G수금)).ForeColor = Color.White
                End If

                Fp최근거래S.Cells(NR, fp거래처S최근거래S갱신.pos(SHP_품목)).Text = CStr(.Item(E전표.S품목))

                ' The kind cell gets display text from MainUt.KSTR2, while the code cell keeps the
                ' raw number.
                Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_분류)).Text = MainUt.KSTR2(iKIND, Decimal.Zero)
                Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_분류코드)).Text = CStr(iKIND)

                '------------------------------------------------------------------
                If F내역차감 > 0 Then
                    ' When the slip has a 내역 value, the name and 담당자 stored on the slip are shown,
                    ' with tax and price formatted by xxPICEA and xxPICPR.
                    Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_거래처)).Text = util.NullToStr(.Item(E전표.S거래처))
                    Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_담당자)).Text = util.NullToStr(.Item(E전표.S담당자))

                    Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(INOUTTAX1)).Text = util.TRA(CDec(.Item(E전표.F세액)), config.xxPICEA)
                    Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(INOUTVAT1)).Text = util.TRA(CDec(.Item(E전표.F단가)), config.xxPICPR)
                ElseIf F차감품목 > 0 And F상대거래처 > 0 Then
                    ' When F차감품목 is a different customer from the one viewed, that customer's name
                    ' is looked up; otherwise the name for F상대거래처 is used.
                    If F차감품목 <> a거래처 Then
                        Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_거래처)).Text = _
                            DBUtil.GuraeRead("거래처", F차감품목)
                    Else
                        Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_거래처)).Text = _
                            DBUtil.GuraeRead("거래처", F상대거래처)
                    End If
                End If

                ' The amount comes from PANVAT applied to 단가 and 세액.
                Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_금액)).Text = _
                    util.TRG(PANVAT(CDec(.Item(E전표.F단가)), CDec(.Item(E전표.F세액))))

                '부가세포함금
                '----------------
                Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_G받을금)).Text = _
                    util.TRG(CDec(.Item(E전표.F세액)), "0")

                ' NullToNum turns a null level into a number before it is formatted with "0".
                Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_G레벨)).Text = _
                util.TRG(util.NullToNum(.Item(E전표.F레벨)), "0")

                Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_비고)).Text = CStr(.Item(E전표.S출고지확인))
                Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_출고지)).Text = util.NullToStr(.Item(E전표.S출고지))
                Fp최근거래S.Cells(NR, Me.fp거래처S최근거래S갱신.pos(SHP_약칭)).Text = CStr(.Item(E전표.S약))

            End With
        Next

        '-------------------------------------------------------------------------
        If OUTBAO Then
            ' Only sets the red colour; nothing in this method clears it from an earlier call.
            Fp거래처S.Cells(pos, fp거래처S갱신.pos(거래처S보증금)).BackColor = Color.Red
            Fp거래처S.Cells(pos, fp거래처S갱신.pos(거래처S보증금)).ForeColor = Color.White
        End If

        '----------------------
        If Me.Fp최근거래S.RowCount > 0 Then
            ' Selects and activates the first cell so keyboard navigation starts at the top row.
            Me.Fp최근거래S.AddSelection(0, 0, 1, 1)
            Me.Fp최근거래S.SetActiveCell(0, 0)

        End If

        '--------------------------------------------------------------------------------------------------------
        util.F에러리포트(Format(Now, "yyyy.MM.dd hh:mm:ss") & vbTab & " Merge거래명세/합계완료", GL_runTitle, False)

        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region " 파트 #042 배치 저장 및 폼크기 조정 "

    Private Sub sub배치읽기()
        Dim i As Integer
        Dim vsW As Integer
        Dim JYCNT As Integer


        For i = 0 To Fp거래처S.Columns.Count - 1
            ' SUBS is 1-based here: column i of Fp거래처S reads characters i*3+1 to i*3+3. A width
            ' that reads as 0 falls back to 50.
            vsW = util.drVAL(util.SUBS(vs설정정보, i * 3 + 1, 3))
            Fp거래처S.Columns(i).Width = IIf(vsW = 0, 50, vsW)
        Next

        ' JYCNT moves past the characters already used. With 10 customer columns, column 0 of
        ' Fp최근거래S reads characters 31 to 33.
        JYCNT += Fp거래처S.Columns.Count * 3 '거래처

        '--------------------------------------------------------------------
        For i = 0 To Fp최근거래S.Columns.Count - 1
            vsW = util.drVAL(util.SUBS(vs설정정보, i * 3 + 1 + JYCNT, 3))
            Fp최근거래S.Columns(i).Width = IIf(vsW = 0, 50, vsW)
        Next

        JYCNT += Fp최근거래S.Columns.Count * 3

        '--------------------------------------------------------------------
        For i = 0 To Fp품목S.Columns.Count - 1
            vsW = util.drVAL(util.SUBS(vs설정정보, i * 3 + 1 + JYCNT, 3))
            Fp품목S.Columns(i).Width = IIf(vsW = 0, 50, vsW)
        Next

        JYCNT += Fp품목S.Columns.Count * 3

        '--------------------------------------------------------------------
        For i = 0 To Fp용지S.Columns.Count - 1
            vsW = util.drVAL(util.SUBS(vs설정정보, i * 3 + 1 + JYCNT, 3))
            Fp용지S.Columns(i).Width = IIf(vsW = 0, 50, vsW)
        Next
        JYCNT += Fp용지S.Columns.Count * 3

        '--------------------------------------------------------------------
        For i = 0 To Fp메신저S.Columns.Count - 1
            vsW = util.drVAL(util.SUBS(vs설정정보, i * 3 + 1 + JYCNT, 3))
            Fp메신저S.Columns(i).Width = IIf(vsW = 0, 50, vsW)
        Next
        JYCNT += Fp메신저S.Columns.Count * 3

        '--------------------------------------------------------------------
        For i = 0 To Fp계산서S.Columns.Count - 1
            vsW = util.drVAL(util.SUBS(vs설정정보, i * 3 + 1 + JYCNT, 3))
            Fp계산서S.Columns(i).Width = IIf(vsW = 0, 50, vsW)
        Next
        JYCNT += Fp계산서S.Columns.Count * 3
        '-------------------
        'SplitContainer1

        Me.Out지금완료 = util.drVAL(util.SUBS(vs설정정보, 1 + JYCNT, 4))
        SplitContainer1.SplitterDistance = Me.Out지금완료

        ' Only "0" unchecks the menu item; any other character, including a missing one, checks
        ' it.
        ctm통화기록표시.Checked = _
            util.BooIF(util.SUBS(vs설정정보, 5 + JYCNT, 1) = "0", False, True)
    End Sub

#End Region


#Region " 파트 #054 거래처 "


    ''' <summary>
    ''' Key of the customer last opened for editing, which is reused to refresh after a save.
    ''' </summary>
    Dim I_선택거래처 As Integer

    Private Sub bt항목수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles bt항목수정.Click
        If Fp거래처S.RowCount = 0 Then Exit Sub

        Dim NR As Integer
        Dim f As Form
        NR = Fp거래처S.ActiveRowIndex
        ' The key is read from the active row of Fp거래처S through its column map.
        I_선택거래처 = Fp거래처S.Cells(NR, fp거래처S갱신.pos(거래처S키)).Value

        f = MainUt.F거래처화면(GL_pgDeskTopName, I_선택거래처, 0, 0)

        f.MinimizeBox = False
        f.ShowDialog()
        ' Only an OK result reruns sub거래처조회 with the edited customer's key.
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Call sub거래처조회(I_선택거래처, "", "")
        End If
        f.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt항목추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles bt항목추가.Click
        ' The add menu opens at the button's right edge, level with its top.
        ct거래처추가팝업.Show(bt항목추가, New Point(bt항목추가.Size.Width, 0))
    End Sub

    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles bt검색.Click
        Me.Cursor = Cursors.WaitCursor
        Call sub거래처조회(0, "", "")
        ' With no hits, focus goes back to the search box with its text selected for retyping;
        ' otherwise it moves to tb서비스내역.
        If Fp거래처S.RowCount = 0 Then
            tb거래처검색.SelectAll()
            tb거래처검색.Focus()
        Else
            tb서비스내역.SelectAll()
            tb서비스내역.Focus()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tb거래처검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tb거래처검색.KeyUp
        ' Enter in the search box runs the same path as the search button.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub Fp거래처_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) _
    Handles Fp거래처.CellClick
        Dim Nr As Integer
        Nr = e.Row

        ' Details load for both left and right clicks.
        Me.F거래처세부표시(Nr, Nothing)

        If e.Button = MouseButtons.Right Then
            ' A right click also moves the active cell and selection to column 0 of the clicked
            ' row.
            Fp거래처S.SetActiveCell(Nr, 0)
            Fp거래처S.AddSelection(Nr, 0, 1, 1)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region


End Class
