' Loads the list grid's rows into dt_pub from one or more configured connections. DataLoad clears
' dt_pub and calls DataLoadSub for the first connection, then for each later one only while
' ctm멀티커넥션 is checked and that entry's password check passes. DataLoadSub builds the column list
' and the filter, runs a count query to set the paging state, and then runs the page query, whose
' rows are appended to dt_pub. nCHECK_POS marks where each connection's rows begin, so each row
' can be stamped with the label of its source connection.
Imports VelnoLia.Util
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model


Imports EDI


Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Indexes of key columns that were added only so the code can look them up; DataLoadSub hides
    ''' these columns in the grid.
    ''' </summary>
    Private nFIELD() As Integer


    ''' <summary>
    ''' The first dt_pub row not yet stamped with a connection label. It is reset to 0 by DataLoad
    ''' and advanced after each connection's rows are added.
    ''' </summary>
    Private nCHECK_POS As Integer
    ''' <summary>
    ''' The start time in milliseconds and the server clock reading, both taken before loading and
    ''' handed to F서버시계교정 afterwards.
    ''' </summary>
    Private nst1 As Long
    Private snow1 As Date

    Private dt_ALDAVEL As New DataTable

    Private sTEMP_SQL As String
    Private sPAGE_LINE_DEFAULT As String
    Private CURR_PAGE As Integer '화면에 표시된 페이지 수
    Private IPAGE_TOT As Double '전체페이지 숫자
    Private sPAGE_LINE As String '페이지당 표시라인수
    Private nTOT_CNT As Integer '검색된 총건수
    ''' <summary>
    ''' With 23 rows at 10 per page there are 3 pages, the last holding 3 rows, so is_LAST_PAGE_LT
    ''' becomes True.
    ''' </summary>
    Private nLast_PAGE_ROW As Integer  '계산된 마지막 페이지의 실제 라인수
    Private is_LAST_PAGE_LT As Boolean '마지막 페이지의 라인수가 페이지라인수 보다 작은지 여부

#Region " 윈도우에 DATA:READ "

    Public Sub DataLoad(Optional ByVal is검색버튼 As Boolean = False)

        Dim i As Integer

        nst1 = util.ToMiliSECOND(Now()) '조회 시작 시간
        snow1 = config.x서버시계

        '멀티커넥션 적용할 마지막 로우의 위치(첫번째 커넥션으로 조회되는 마지막 로우의 위치)
        nCHECK_POS = 0

        ' A fresh table on each load, so rows from every queried connection collect in this one
        ' table.
        dt_pub = New DataTable

        For i = 0 To config.al멀티커넥션.Count - 1

            If i >= 1 Then

                ' Exit For stops at the first extra connection when multi-connection is off, so
                ' every connection after it is skipped as well.
                If Not Me.ctm멀티커넥션.Checked Then Exit For

                '2. PW에 따른 권한에 따른 대응
                If Not config.ChkPass(MsgCodeString("3754098"), 1, config.al멀티커넥션(i)(3)) Then

                    '권한이 없으면

                    util.SIGN(MsgCodeString("3754106") & util.STRZERO(i, 2) & MsgCodeString("3754150") & config.al멀티커넥션(i)(2), 2, MsgCodeString("3754156"), True, False, True)

                Else

                    DataLoadSub(i, is검색버튼)

                End If

            Else

                DataLoadSub(i, is검색버튼)

            End If


        Next

        util.F서버시계교정(nst1, snow1)

    End Sub


    Public Sub DataLoadSub(ByVal i커넥션 As Integer, Optional ByVal is검색버튼 As Boolean = False)

        Dim sCODE_FIELD() As String
        Dim SPLIT_FIELD() As String

        Dim i, al_POS, nPOS_, i_n, j As Integer

        Dim sFIELD As String
        Dim sFROM As String

        Dim sOPTION As String
        Dim stSQL As String

        Dim sCONN_STRING As String

        Dim odCONNECTION_ As OleDb.OleDbConnection
        Dim odDA As OleDb.OleDbDataAdapter


        Dim PARTNER_ENG As String '기본설정 검색조건
        Dim SQL_WHERE As String '기타설정 검색조건
        Dim dtCOUNT As DataTable
        Dim TOT_LINE As Integer '한 페이지당 조회건수
        Dim sTEMP_FIELD As String
        Dim sTEMP_KNAME As String

        Dim cm As Object

        ' A blank page-size setting falls back to sPAGE_LINE_DEFAULT.
        sPAGE_LINE = util.cfgRead(MsgCodeString("3754168"), "", "")

        If sPAGE_LINE.Trim = "" Then

            sPAGE_LINE = sPAGE_LINE_DEFAULT

        End If



        ' The fields of a multi-connection entry are used by position: (0) as a Dr_ini for
        ' settings, (1) as the connection string, (2) as the label text and (3) in the password
        ' check.
        cm = config.al멀티커넥션(i커넥션)

        sCONN_STRING = cm(1)

        PARTNER_ENG = util.cfg자유(CType(config.al멀티커넥션(i커넥션)(0), Dr_ini), MsgCodeString("3754184"), "", "")

        Me.Cursor = Cursors.WaitCursor

        sFROM = ""


        ' For each spFIELD entry, the position of a marker string in column 3 decides what enters
        ' the column list. If the marker is absent, the whole expression is used; at position 1, a
        ' generated entry carrying the field's index is used; further in, only the text before the
        ' marker is used.
        For i = 0 To Me.f.spFIELD.GetUpperBound(0)

            sFIELD = Me.f.spFIELD(i, 3)

            ' sFIELD가 여러개의 단어로 구성되어 있는 경우

            nPOS_ = util.drAT(MsgCodeString("3754194"), sFIELD, False)

            If nPOS_ = 0 Then

                sFROM = sFROM & sFIELD & MsgCodeString("3754202")

            ElseIf nPOS_ = 1 Then

                sFROM = sFROM & MsgCodeString("3754208") & CStr(i) & MsgCodeString("3754238")

            Else

                sFROM = sFROM & util.SUBS(sFIELD, 1, nPOS_ - 1) & MsgCodeString("3754244")

            End If

        Next


        ' Extended columns are numbered after spFIELD's last index, so their numbers never collide
        ' with the numbers of the main fields.
        For i = 0 To Me.f.spEXTEND.GetUpperBound(0)

            sFROM = sFROM & MsgCodeString("3754250") & Me.f.spFIELD.GetUpperBound(0) + i + 1 & MsgCodeString("3754280")

        Next


        ' The last character is dropped before splitting, which leaves no empty trailing item.
        sFROM = util.SUBS(sFROM, 1, sFROM.Length - 1)

        sCODE_FIELD = Split(sFROM, MsgCodeString("3754286"))

        Select Case WORK

            Case MsgCodeString("3754292")

                SPLIT_FIELD = Split(MsgCodeString("3754306"), MsgCodeString("3754450"))

            Case MsgCodeString("3754456")
                SPLIT_FIELD = Split(MsgCodeString("3754464"), MsgCodeString("3754508"))

            Case MsgCodeString("3754514")

                SPLIT_FIELD = Split(MsgCodeString("3754534"), MsgCodeString("3754586"))

        End Select


        ' ReDim to -1 leaves an empty array, so the later hide loop does nothing when no key
        ' column had to be added.
        ReDim nFIELD(-1)

        For i = 0 To SPLIT_FIELD.Length - 1

            ' A required key column that is not already in the list is appended and recorded in
            ' nFIELD for hiding. Either way, its index is stored in posCODE, posNAME or posCODE2
            ' for the grid code.
            nPOS_ = util.StrASCAN(sCODE_FIELD, SPLIT_FIELD(i))

            If nPOS_ = -1 Then

                util.arrStrADD(sCODE_FIELD, SPLIT_FIELD(i))

                util.AADD(nFIELD, sCODE_FIELD.Length - 1)
                nPOS_ = sCODE_FIELD.Length - 1

            End If

            Select Case SPLIT_FIELD(i)

                Case MsgCodeString("3754592")

                    posCODE = nPOS_

                Case MsgCodeString("3754604")

                    posNAME = nPOS_

                Case MsgCodeString("3754616")

                    Me.posCODE2 = nPOS_

            End Select

        Next


        sFIELD = ""

        For i = 0 To sCODE_FIELD.Length - 1

            If i < sCODE_FIELD.Length - 1 Then '

                sFIELD = sFIELD & sCODE_FIELD(i) & MsgCodeString("3754630")

            Else

                sFIELD = sFIELD & sCODE_FIELD(i)

            End If

        Next


        '''''''''''''''''''''옵션셋팅 ''''''''''''''''
        sOPTION = ""

        If Me.ctm공란보기.Checked = False Then
            sOPTION = sOPTION & MsgCodeString("3754636")
        End If

        If Me.ctm제외상호보기.Checked = False Then
            If sOPTION = "" Then
                sOPTION = MsgCodeString("3754658")
            Else
                sOPTION = sOPTION & MsgCodeString("3754718")
            End If
        End If


        ' On the first start with cfgFGUR_START set to 2, and when the load was not started by the
        ' search button, the search is replaced and paging is hidden. is공란표시 is then cleared, so
        ' this happens only once.
        If WORK = MsgCodeString("3754788") And is검색버튼 = False And config.cfgFGUR_START = 2 And Me.is공란표시 = True Then
            Me.sql검색 = MsgCodeString("3754802")
            Me.pnPaging.Visible = False
            is공란표시 = False
        End If


        If Me.sql검색 <> "" Then
            If sOPTION = "" Then
                sOPTION = Me.sql검색
            Else
                sOPTION = sOPTION & MsgCodeString("3754832") & Me.sql검색
            End If
        End If

        ' 권한설정 반영
        sOPTION = MainUt.SQL거래처검색_권한제한(Me.WORK, sOPTION)

        ' When a current item code exists and a filter is present, the filter is combined with
        ' Now신규항목코드. That code is then reset to 0, so it affects only this load.
        If Now항목코드 > 0 AndAlso sOPTION.Trim.Length > 0 Then

            sOPTION = MsgCodeString("3754846") & sOPTION & MsgCodeString("3754852") & Now신규항목코드
            Now신규항목코드 = 0
        End If

        ''''''''''''''''''''''옵션셋팅 ''''''''''''''''


        odCONNECTION_ = New OleDb.OleDbConnection(sCONN_STRING)

        sFROM = MsgCodeString("3754876")

        ' The al_POS setting chooses between two ordering texts, and it is consulted only when the
        ' setting read into PARTNER_ENG matches.
        al_POS = Convert.ToInt32(util.cfg숫자(MsgCodeString("3754888"), MsgCodeString("3754906"), ""))

        If PARTNER_ENG = MsgCodeString("3754912") Then

            If al_POS = 0 Then
                sFROM = MsgCodeString("3754926")

            Else
                sFROM = MsgCodeString("3755168")

            End If
        Else
            sFROM = MsgCodeString("3755394")
        End If


        ' PARTNER_ENG is reused from here on to hold the clause for the selected tab, which is
        ' empty for tab 0.
        PARTNER_ENG = ""

        If tabControl.SelectedIndex = 0 Then

            PARTNER_ENG = ""

        ElseIf tabControl.SelectedIndex = 1 Then

            PARTNER_ENG = MsgCodeString("3755538")

        ElseIf tabControl.SelectedIndex = 2 Then

            PARTNER_ENG = MsgCodeString("3755622")

        ElseIf tabControl.SelectedIndex = 3 Then

            PARTNER_ENG = MsgCodeString("3755684")

            ' Tab 3 also keeps a complete query text in sTEMP_SQL for later use.
            Me.sTEMP_SQL = MsgCodeString("3755732") & sFIELD & MsgCodeString("3755750") & Me.WORK & MsgCodeString("3755766") & sFROM

        ElseIf tabControl.SelectedIndex = 4 Then

            PARTNER_ENG = MsgCodeString("3755852")

        End If

        If tabControl.SelectedIndex = 0 Then
            SQL_WHERE = ""
        Else
            SQL_WHERE = MsgCodeString("3755994")
        End If

        ' 한 페이지당 조회건수

        TOT_LINE = Convert.ToInt32(Me.sPAGE_LINE)

        sTEMP_FIELD = MsgCodeString("3756012") & WORK

        ' With no filter, part of the tab clause is removed by Replace before the count query is
        ' built.
        If sOPTION = "" Then

            ''''''''''''''''''''''''-조회건수 카운터와 실제 데이터로딩을
            '''''''''''''''''''''''' SQL구문을 분리시키면서-'''''''''''''''

            stSQL = sTEMP_FIELD & SQL_WHERE & Replace(PARTNER_ENG, MsgCodeString("3756072"), "")

            sTEMP_KNAME = MsgCodeString("3756084") & sFIELD & MsgCodeString("3756102") & WORK

        Else

            stSQL = sTEMP_FIELD & MsgCodeString("3756118") & sOPTION & MsgCodeString("3756138") & PARTNER_ENG

            sTEMP_KNAME = MsgCodeString("3756144") & sFIELD & MsgCodeString("3756162") & WORK & MsgCodeString("3756178") & sOPTION & MsgCodeString("3756198") & PARTNER_ENG

        End If


        dtCOUNT = New DataTable


        Try

            util.DebugToFile(Format$(Now(), MsgCodeString("3756204")) & MsgCodeString("3756252") & stSQL, False)

            odDA = New OleDb.OleDbDataAdapter(stSQL, odCONNECTION_)

            odDA.Fill(dtCOUNT)

            util.DebugToFile(Format$(Now(), MsgCodeString("3756288")) & MsgCodeString("3756336"), False)

            If dtCOUNT.DefaultView.Count > 0 Then

                '나중에 이결과를 페이지 정보 표시한곳으로 넘긴다

                With dtCOUNT.DefaultView(0)

                    ' The count row supplies the total row count shown on the paging bar.
                    Me.nTOT_CNT = Convert.ToInt32(util.NullToNum(.Item(MsgCodeString("3756378"))))

                    '총 페이지수

                    If CDbl(Me.sPAGE_LINE) = 0 Then

                        Me.IPAGE_TOT = 1
                        Me.lbTotalPage.Text = MsgCodeString("3756388")

                    Else

                        '올림

                        Me.IPAGE_TOT = Math.Ceiling(Convert.ToDouble(util.NullToNum(.Item(MsgCodeString("3756394")))) / CDbl(Me.sPAGE_LINE))

                        ' With 23 rows and 10 per page, Ceiling gives 3 pages and Mod gives 3 rows
                        ' on the last page.
                        nLast_PAGE_ROW = CInt(Convert.ToDouble(util.NullToNum(.Item(MsgCodeString("3756404")))) Mod CDbl(Me.sPAGE_LINE))

                        If nLast_PAGE_ROW = 0 Then
                            is_LAST_PAGE_LT = False
                        Else
                            is_LAST_PAGE_LT = True
                        End If

                        Me.lbTotalPage.Text = Me.IPAGE_TOT.ToString

                        ' With zero rows, the current page is reset to 1, so the paging values
                        ' stay valid.
                        If Me.IPAGE_TOT = 0 Then
                            Me.lbTotalPage.Text = MsgCodeString("3756414")
                            CURR_PAGE = 1
                            Me.tbCurrentPageNum.Text = MsgCodeString("3756420")
                        End If

                    End If

                End With

            End If

        Catch ex As Exception

            ' A failed count shows the message and returns before the page query runs, so dt_pub
            ' keeps only the rows loaded from earlier connections.
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Arrow
            Exit Sub

        End Try

        ' 마지막 페이지일때만 구문을 변환처리해야 되므로 아래와 같이 변환
        If is_LAST_PAGE_LT = False Then

            ' The row count for this page is taken from nLast_PAGE_ROW only on a short last page.
            ' For example, page 3 of the 23-row case fetches 3 rows; every other page fetches
            ' TOT_LINE rows.
            i_n = TOT_LINE

        ElseIf Me.CURR_PAGE = Me.IPAGE_TOT Then

            i_n = nLast_PAGE_ROW

        Else

            i_n = TOT_LINE

        End If

        ' A page size of 0 loads every row in one query and skips the page arithmetic.
        If CDbl(Me.sPAGE_LINE) = 0 Then '페이징 표시건수 지정 없을 경우(전체 표시시)
            stSQL = sTEMP_KNAME & MsgCodeString("3756426") & sFROM & MsgCodeString("3756450")

        ElseIf sOPTION = "" Then
            ' The page query uses the row count i_n and the offset CURR_PAGE*TOT_LINE, so page 3
            ' with 10 lines passes 3 and 30.
            stSQL = MsgCodeString("3756462") & sFIELD & MsgCodeString("3756480") & i_n & MsgCodeString("3756520") & CURR_PAGE * TOT_LINE _
            & MsgCodeString("3756564") & WORK & SQL_WHERE _
            & Replace(PARTNER_ENG, MsgCodeString("3756584"), "") & MsgCodeString("3756596") & sFROM & MsgCodeString("3756620") & sFROM & MsgCodeString("3756664") & sFROM & MsgCodeString("3756712")
        Else
            stSQL = MsgCodeString("3756724") & sFIELD & MsgCodeString("3756742") & i_n & MsgCodeString("3756782") & CURR_PAGE * TOT_LINE _
            & MsgCodeString("3756826") & WORK & MsgCodeString("3756846") & sOPTION & MsgCodeString("3756866") & PARTNER_ENG & MsgCodeString("3756872") & sFROM & MsgCodeString("3756896") & sFROM & MsgCodeString("3756940") & sFROM & MsgCodeString("3756988")
        End If


        Try
            util.DebugToFile(Format$(Now(), MsgCodeString("3757000")) & MsgCodeString("3757048") & stSQL, False)

            odDA = New OleDb.OleDbDataAdapter(stSQL, odCONNECTION_)

            ' Fill appends to the existing dt_pub, which puts this connection's rows after those
            ' already loaded.
            odDA.Fill(Me.dt_pub)

            util.DebugToFile(Format$(Now(), MsgCodeString("3757084")) & MsgCodeString("3757132"), False)

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try


        For i = 0 To nFIELD.GetUpperBound(0)

            Me.lstitem.SetColumnVisible(nFIELD(i), False)

        Next

        If config.al멀티커넥션.Count > 0 Then

            ' Rows from nCHECK_POS onward came from this connection. Each one is labelled with the
            ' two-digit connection index, a separator text and entry (2), so connection 1 starts
            ' with "01".
            For j = Me.nCHECK_POS To Me.dt_pub.Rows.Count - 1

                Me.dt_pub.Rows(j).Item(f.pos(MsgCodeString("3757174"), True, True)) = util.STRZERO(i커넥션, 2) & MsgCodeString("3757188") & config.al멀티커넥션(i커넥션)(2)

            Next

            nCHECK_POS = Me.dt_pub.Rows.Count

        End If

        ' The lookup table is loaded and sorted only when the grid has the matching column.
        If f.pos(MsgCodeString("3757194"), False, True) > -1 Then

            odDA = New OleDb.OleDbDataAdapter(MsgCodeString("3757206"), odCONNECTION_)
            odDA.Fill(dt_ALDAVEL)

            dt_ALDAVEL.DefaultView.Sort = MsgCodeString("3757258")

        End If
        ' The cursor is restored here even when the page query failed, because that failure only
        ' showed a message and did not leave the method.
        Me.Cursor = Cursors.Arrow

    End Sub


#End Region


End Class
