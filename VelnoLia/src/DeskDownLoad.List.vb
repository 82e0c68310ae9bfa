' Loads the rows of the myung table picked by search mode p검색조건 into the main grid FpS, one grid
' row per row of mView, and colours cells that fail format or date checks. The adapter, table and
' views it builds (mAdapter, mTable, mView, mView2) and the counters mVerCount, mYCount and
' mDupCount are class fields, so other members of the form see the result of the last load. F목록읽기
' hides the grid before calling LoadList, and LoadList shows it again at the end. Name and reason
' values rebuilt during the loop are written back through the command builder in one Update.
' Afterwards the active row is restored and the title and lb안내 show summary counts.
Option Strict Off
Option Explicit On
Imports System.Data
Imports VB = Microsoft.VisualBasic
Imports Microsoft
Imports System.Data.OleDb
Imports System.Delegate

Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' ai_chano is compared with each row's m_chano, and the matching row becomes the active row
    ''' after loading. If several rows match, the last one wins, because li_rowp is overwritten on
    ''' each match.
    ''' </summary>
    Private Sub LoadList(Optional ByVal ai_chano As Integer = 0)
        Dim li_preRow As Integer

        Dim aJikwon, aBuseo, aDosi, aTelRemark, aOldDate, aOldRemark, aOldType As ArrayList
        Dim li_i As Integer

        Dim ls_chkGroup As String
        Dim li_done As Integer
        Dim ls_tel As String

        Dim ls_name As String
        Dim ls_jikwon As String
        Dim ls_buseo As String
        Dim ls_found As String

        Dim li_cha_no, li_rowp As Integer
        Dim ls_remark As String
        Dim ls_Olddate, ls_todate As String
        Dim ls_saup As String

        Dim tmpConn As OleDbConnection
        Dim ls_Jikgub As String
        Dim ls_mobile As String
        Dim ls_mstdesign As String
        Dim ls_Accept As String
        Dim li_viplevel As Integer
        Dim ls_OldSayu, ls_LastSayu, ls_LastType As String
        Dim isCall As Boolean

        Dim li_TeleNo As Integer


        Fp.Focus()
        Me.ctm새로고침.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The current row is saved before the grid is cleared, so it can be reselected when no
        ' m_chano matches.
        li_preRow = FpS.ActiveRowIndex
        li_rowp = -1

        ' mLoaded stays False until the load finishes normally. Only the connection close is in
        ' Finally, so after an error the flag, the wait cursor and the disabled menu item are not
        ' reset.
        mLoaded = False
        Me.Cursor = Cursors.WaitCursor

        tmpConn = New OleDbConnection(config.HostConnStr)
        Try
        tmpConn.Open()
        mCmd = tmpConn.CreateCommand
        ' This count covers every row with the current VER_NO, whatever the search mode, and
        ' appears in the title.
        mCmd.CommandText = "select count(*) as cha from myung where VER_NO=?"
        mCmd.Parameters.AddWithValue("@VER_NO", config.VER_NO)
        mVerCount = CInt(util.NullToNum(mCmd.ExecuteScalar))

        mYCount = 0
        mDupCount = 0
        Dim ls_jongryo As String = " order by m_damsano, m_telno"
        Dim ls_sql As String = ""
        Dim ls_param As String = Nothing
        ' Modes 1 and 3 load every named row, 2 rows newer than one month ago, 4 rows older than
        ' that, 5 rows whose m_kind equals today's date string, and 7 rows in the current week.
        ' Mode 0 appends the pSQL검색 text.
        Select Case p검색조건

            Case 0
                ls_sql = "select * from myung where len(m_name)>0   " & pSQL검색
            Case 1
                ls_sql = "select * from myung where len(m_name)>0"
            Case 2
                ls_sql = "select * from myung where len(m_name)>0 and m_indate>?"
                ls_param = util.DTOC(config.x서버시계.AddMonths(-1), False, 0)
            Case 3
                ls_sql = "select * from myung where len(m_name)>0"
            Case 4 '''작업대상리스트
                ls_sql = "select * from myung where len(m_name)>0 and m_indate<?"
                ls_param = util.DTOC(config.x서버시계.AddMonths(-1), False, 0)
            Case 5 ''콜백대상리스트
                ls_sql = "select * from myung where len(m_name)>0 and m_kind=?"
                ls_param = util.DTOC(config.x서버시계.AddDays(0), False, 0)

            Case 6 '''' 금일 설정한 추가 리스트
                ls_chkGroup = util.cfgRead("TodayGroupADD", "", "")
                If ls_chkGroup = "" Then
                    ls_sql = "select * from myung where len(m_name)>0 and m_kind like ?"
                    ' The wildcards on both sides match any m_kind that contains today's date
                    ' string anywhere.
                    ls_param = "%" & util.DTOC(config.x서버시계.AddDays(0), False, 0) & "%"
                Else
                    ' The saved value goes between the quotes as it is, so a saved A','B gives in
                    ' ('A','B').
                    ls_sql = "select * from myung where len(m_name)>0 and m_kind in ('" & ls_chkGroup & "')"
                End If
                ' Records when this list was loaded as the date, a colon and the first five
                ' characters of HH:mm:ss, which is HH:mm.
                util.cfg("LastTodayGroupADD", util.DTOC(config.x서버시계, False, 0) & ":" & util.drLEFT(VB.Format(config.x서버시계, "HH:mm:ss"), 5))

            Case 7
                ls_sql = "select * from myung where len(m_name)>0 and datepart('ww',m_indate)=datepart('ww',date()) "
                ls_jongryo = " order by m_damsano, m_telno "

        End Select

        ls_sql &= ls_jongryo
        mAdapter = New OleDbDataAdapter(ls_sql, tmpConn)
        ' OleDb binds ? placeholders by position, so the name @p1 has no effect. Modes without a
        ' placeholder leave ls_param as Nothing and add no parameter.
        If ls_param IsNot Nothing Then mAdapter.SelectCommand.Parameters.AddWithValue("@p1", ls_param)
        ' The command builder produces the update command that mAdapter.Update uses further down.
        mBuilder = New OleDbCommandBuilder(mAdapter)
        mTable = New DataTable
        mAdapter.Fill(mTable)
        mView = New DataView(mTable)
        mView.RowStateFilter = DataViewRowState.CurrentRows
        mView2 = New DataView(mTable)
        mView2.RowStateFilter = DataViewRowState.CurrentRows

        aJikwon = New ArrayList
        aBuseo = New ArrayList
        aDosi = New ArrayList
        aTelRemark = New ArrayList


        aOldRemark = New ArrayList
        aOldDate = New ArrayList
        aOldType = New ArrayList
        aOldSayu = New ArrayList
        aMSyou = New ArrayList
        aLSyou = New ArrayList

        aBirth = New ArrayList
        aFeel = New ArrayList
        aSaup = New ArrayList

        aPriceView = New ArrayList
        aSaveGubun = New ArrayList
        aMstDesign = New ArrayList

        aMoney = New ArrayList
        aCarNo = New ArrayList
        aTAXPRINTGUBUN = New ArrayList
        aGoldTel = New ArrayList
        aQLevel = New ArrayList
        aMobile = New ArrayList
        aIsPc = New ArrayList

        ' Two months back, as a date string that is compared with each row's m_lastdate text.
        ls_todate = util.DTOC(config.x서버시계.AddMonths(-2), False, 0)
        ' Setting the count to 0 first drops the previous load's cells before the grid is sized to
        ' the new view.
        FpS.RowCount = 0
        FpS.RowCount = mView.Count
        isCall = False
        ' Grid row li_i and mView index li_i refer to the same row only because mView is not
        ' sorted until after this loop.
        For li_i = 0 To mView.Count - 1
            With mView.Item(li_i)
                ls_name = util.NullToStr(.Item("m_name"))
                ls_tel = util.NullToStr(.Item("m_telno"))
                ls_Jikgub = util.NullToStr(.Item("m_jikgub"))
                ls_jikwon = util.NullToStr(.Item("m_jikwon"))
                ls_buseo = util.NullToStr(.Item("m_dosi"))
                ls_Accept = util.NullToStr(.Item("m_Accept"))
                ls_mstdesign = util.NullToStr(.Item("m_mstdesign")) ''' 본부디자인
                ls_Olddate = util.NullToStr(.Item("m_Olddate"))
                ls_mobile = util.NullToStr(.Item("m_mobile"))
                li_viplevel = CInt(util.NullToNum(.Item("m_viplevel")))   ''''vip 등급
                ls_OldSayu = util.NullToStr(.Item("m_oldsayu"))
                ls_LastSayu = util.NullToStr(.Item("m_lastsayu"))
                ls_LastType = util.NullToStr(.Item("m_lasttype"))
                ls_remark = util.NullToStr(.Item("m_remark"))
                ls_saup = util.NullToStr(.Item("m_damsano"))
                FpS.Cells(li_i, mCol.pos("m_select", True, True)).Text = CStr(util.NullToNum(.Item("m_select")))   ''선택 
                FpS.Cells(li_i, mCol.pos("o_go", True, True)).Text = util.NullToStr(.Item("o_go"))
                FpS.Cells(li_i, mCol.pos("m_ugnum", True, True)).Text = util.NullToStr(.Item("m_ugnum"))   '''고객구분 
                FpS.Cells(li_i, mCol.pos("m_indate", True, True)).Text = util.NullToStr(.Item("m_indate"))
                FpS.Cells(li_i, mCol.pos("m_chano", True, True)).Text = util.NullToStr(.Item("m_chano"))  '''차수 
                FpS.Cells(li_i, mCol.pos("m_complain", True, True)).Text = util.NullToStr(.Item("m_complain"))
                FpS.Cells(li_i, mCol.pos("m_count", True, True)).Text = util.NullToStr(.Item("m_count")) '''해피콜 회수
                FpS.Cells(li_i, mCol.pos("m_GoldTel", True, True)).Text = util.NullToStr(.Item("m_goldtel"))
                FpS.Cells(li_i, mCol.pos("m_qlevel", True, True)).Text = util.NullToStr(.Item("m_QLEVEL"))
                FpS.Cells(li_i, mCol.pos("m_SaveGubun", True, True)).Text = util.NullToStr(.Item("m_SaveGubun"))
                FpS.Cells(li_i, mCol.pos("IS_PC", True, True)).Text = util.NullToStr(.Item("m_IS_PC"))
                FpS.Cells(li_i, mCol.pos("m_tkey", True, True)).Text = util.NullToStr(.Item("m_tkey"))

                FpS.Cells(li_i, mCol.pos("m_Accept", True, True)).Value = .Item("m_Accept")

                If ai_chano = .Item("m_chano") Then li_rowp = li_i
            End With

            FpS.Cells(li_i, mCol.pos("m_viplevel", True, True)).Value = li_viplevel
            FpS.Cells(li_i, mCol.pos("m_Accept", True, True)).Text = ls_Accept

            FpS.Cells(li_i, mCol.pos("m_name", True, True)).Text = ls_name
            FpS.Cells(li_i, mCol.pos("m_telno", True, True)).Text = ls_tel
            FpS.Cells(li_i, mCol.pos("m_jikwon", True, True)).Text = ls_jikwon
            FpS.Cells(li_i, mCol.pos("m_Buseo", True, True)).Text = ls_buseo
            FpS.Cells(li_i, mCol.pos("m_jikgub", True, True)).Text = ls_Jikgub
            FpS.Cells(li_i, mCol.pos("m_damsano", True, True)).Text = ls_saup
            FpS.Cells(li_i, mCol.pos("m_remark", True, True)).Text = ls_remark
            FpS.Cells(li_i, mCol.pos("m_LastType", True, True)).Text = ls_LastType
            FpS.Cells(li_i, mCol.pos("m_OldSayu", True, True)).Text = ls_OldSayu
            FpS.Cells(li_i, mCol.pos("m_LastSayu", True, True)).Text = ls_LastSayu

            ' A null level reads as 0 through NullToNum, so it is marked red too.
            If li_viplevel = 0 Then
                FpS.Cells(li_i, mCol.pos("m_viplevel", True, True)).BackColor = Color.Red
                FpS.Cells(li_i, mCol.pos("m_viplevel", True, True)).ForeColor = Color.White
            End If
            ' An m_OldDate value starting with y is shown raw, in red, and counted in mYCount. Any
            ' other value is shown as its first character, 년 and the number parsed from the second
            ' character on.
            If util.drLEFT(ls_Olddate, 1) = "y" Then
                FpS.Cells(li_i, mCol.pos("m_OldDate", True, True)).Text = ls_Olddate
                FpS.Cells(li_i, mCol.pos("m_OldDate", True, True)).ForeColor = Color.White
                FpS.Cells(li_i, mCol.pos("m_OldDate", True, True)).BackColor = Color.Red
                mYCount = mYCount + 1
            Else
                ' mChaNo is a class field, used here as scratch space, so its earlier value is
                ' overwritten.
                mChaNo = CInt(util.drVAL(util.SUBS(ls_Olddate, 2, 10000000), True))
                FpS.Cells(li_i, mCol.pos("m_OldDate", True, True)).Text = util.drLEFT(ls_Olddate, 1) & "년 " & util.TRA(CDec(mChaNo), "999", " ", -1, -1)
            End If
            ' The rule here is the reverse of m_OldDate's: a y value is reformatted and any other
            ' value is shown as it is.
            If util.drLEFT(ls_mobile, 1) = "y" Then
                mChaNo = CInt(util.drVAL(util.SUBS(ls_mobile, 2, 10000000), True))
                FpS.Cells(li_i, mCol.pos("m_mobile", True, True)).Text = util.drLEFT(ls_mobile, 1) & "년 " & util.TRA(CDec(mChaNo), "999", " ", -1, -1)
            Else
                FpS.Cells(li_i, mCol.pos("m_mobile", True, True)).Text = ls_mobile
            End If
            ' When config.aJigwon has an entry for the name or the phone number, the looked-up
            ' value replaces it for the checks below.
            ls_found = util.ASCAN값(config.aJigwon, ls_name, 0, 1)
            If ls_found <> "" Then
                ls_name = ls_found
            End If
            ls_found = util.ASCAN값(config.aJigwon, ls_tel, 0, 1)
            If ls_found <> "" Then
                ls_tel = ls_found
            End If


            ' Only 12-character numbers are checked. When the name does not contain the number,
            ' the name is rebuilt as the number, then ( and the m_saup text, and stored in the
            ' view row, so the Update below saves it.
            If ls_tel.Length = 12 Then
                If util.drAT(ls_tel, ls_name, False) = 0 Then
                    isCall = True
                    FpS.Cells(li_i, mCol.pos("m_telno", True, True)).BackColor = Color.Blue
                    FpS.Cells(li_i, mCol.pos("m_telno", True, True)).ForeColor = Color.White
                    If ls_name = "" Then
                        ls_name = ls_tel
                    Else
                        ls_name = ls_tel & "(" & FpS.Cells(li_i, mCol.pos("m_saup", True, True)).Text.Trim
                    End If
                    mView.Item(li_i).Item("m_name") = ls_name
                    FpS.Cells(li_i, mCol.pos("m_name", True, True)).Text = mView.Item(li_i).Item("m_name")
                End If
            End If

            ' Rows whose remark does not start with the 13-character VER_NO are greyed out.
            If util.drLEFT(ls_remark, 13) <> config.VER_NO Then
                FpS.Rows(li_i).ForeColor = Color.DarkGray
            End If
            If util.SAUPCHK(ls_saup) = False Then
                FpS.Cells(li_i, mCol.pos("m_saup", True, True)).BackColor = Color.Red
                FpS.Cells(li_i, mCol.pos("m_saup", True, True)).ForeColor = Color.White
            End If
            ' m_mstdesign is flagged when it has no $ or is shorter than 7 characters.
            If util.drAT("$", ls_mstdesign, False) = 0 Or ls_mstdesign.Length < 7 Then
                FpS.Cells(li_i, mCol.pos("m_mstdesign", True, True)).BackColor = Color.Red
                FpS.Cells(li_i, mCol.pos("m_mstdesign", True, True)).ForeColor = Color.White
            End If
            ' When the last reason does not contain the old reason, it is rebuilt from the old
            ' reason and cut to 255 characters by SUBS before it is stored in the view row.
            If util.drAT(ls_OldSayu, ls_LastSayu, False) = 0 Then
                isCall = True
                FpS.Cells(li_i, mCol.pos("m_Oldsayu", True, True)).BackColor = Color.Blue
                FpS.Cells(li_i, mCol.pos("m_Oldsayu", True, True)).ForeColor = Color.White
                If ls_LastSayu = "" Then
                    ls_LastSayu = ls_OldSayu
                Else
                    ls_LastSayu = ls_OldSayu & ",(" & FpS.Cells(li_i, mCol.pos("m_lastreamark", True, True)).Text.Trim
                End If
                mView.Item(li_i).Item("m_lastsayu") = util.SUBS(ls_LastSayu, 1, 255)
                FpS.Cells(li_i, mCol.pos("m_lastsayu", True, True)).Text = mView.Item(li_i).Item("m_lastsayu")
            End If
            If ls_LastType = "" Then
            Else
                FpS.Cells(li_i, mCol.pos("m_LastType", True, True)).ForeColor = Color.Blue
                ' mDupCount counts rows whose m_OldType cell holds two or more commas.
                If util.ATCOUNT(",", FpS.Cells(li_i, mCol.pos("m_OldType", True, True)).Text) >= 2 Then
                    mDupCount = mDupCount + 1

                End If
            End If
            FpS.Cells(li_i, mCol.pos("m_lastdate", True, True)).Text = util.STRT(ls_Accept, "", "")

            ' This is an ordinal string comparison, so it orders dates correctly only when both
            ' strings have the same fixed-width layout.
            If ls_todate > FpS.Cells(li_i, mCol.pos("m_lastdate", True, True)).Text Then
                FpS.Cells(li_i, mCol.pos("m_LastDate", True, True)).ForeColor = Color.Orange
                FpS.Cells(li_i, mCol.pos("m_LastType", True, True)).ForeColor = Color.Orange
            End If

            ' Both counters start at 0 by VB default. li_done counts rows whose m_Accept starts
            ' with today's date string, and li_TeleNo counts rows whose m_indate does.
            If util.drLEFT(FpS.Cells(li_i, mCol.pos("m_Accept", True, True)).Text, 8) = util.DTOC(config.x서버시계, False, 0) Then
                li_done = li_done + 1
            End If

            If util.drLEFT(FpS.Cells(li_i, mCol.pos("m_indate", True, True)).Text, 8) = util.DTOC(config.x서버시계, False, 0) Then
                li_TeleNo = li_TeleNo + 1
            End If

        Next

        ' Only the name and reason rebuilds set isCall. A failed save is reported and swallowed,
        ' so the grid still finishes loading.
        If isCall Then
            Try
                mAdapter.Update(mTable)
            Catch ex As Exception
                util.F에러리포트(ex.Message + "  : DownLOADLIST.VB Line:330", "COUNT SET", False)
            End Try
        End If


        ' The sort applies to mView after the grid is filled, so grid rows stay in query order and
        ' from here on no longer line up with view indexes.
        mView.Sort = "m_TELNO"
        If p검색조건 = 2 Or p검색조건 = 4 Or p검색조건 = 7 Then
            bt새로고침_Click(New Object, New System.EventArgs)
        End If
        ' Selection priority: the row matching ai_chano, then the previous row if it still exists,
        ' then row 0.
        If FpS.RowCount > 0 Then
            If li_rowp > -1 Then
                li_i = li_rowp
            Else
                If FpS.RowCount > li_preRow Then
                    li_i = li_preRow
                Else
                    li_i = 0
                End If
            End If
            FpS.SetActiveCell(li_i, 0)
            FpS.AddSelection(li_i, 0, 1, 1)
            Fp.ShowRow(0, li_i, FarPoint.Win.Spread.VerticalPosition.Top)
        End If
        Dim ls_Jrow, ls_Erow As Integer
        ' In mode 7, each row whose m_damsano appears again in a later row is marked red, so the
        ' last occurrence of each value stays uncoloured.
        If p검색조건 = 7 Then
            For ls_Jrow = 0 To FpS.RowCount - 1
                ls_saup = FpS.Cells(ls_Jrow, mCol.pos("m_damsano", True, True)).Text

                For ls_Erow = ls_Jrow + 1 To FpS.RowCount - 1
                    If ls_saup = FpS.Cells(ls_Erow, mCol.pos("m_damsano", True, True)).Text Then
                        FpS.Cells(ls_Jrow, mCol.pos("m_damsano", True, True)).ForeColor = Color.Red
                        li_cha_no = li_cha_no + 1
                        Exit For
                    End If
                Next
            Next

        End If
        Me.Text = FpS.RowCount & " 명/중복  " & mVerCount & "명/" & mYCount & "차/" & li_TeleNo & "전화예약/ " & li_done & "차 완료 "
        ' The rate is li_done divided by the row count times 100, so 15 done out of 60 shows
        ' 25.0%. The row-count check avoids dividing by zero.
        If FpS.RowCount > 0 Then lb안내.Text = "완료율 " & util.TRA((li_done / FpS.RowCount) * 100, "999.9", " ", -1, -1).Trim & "% " & li_done & "명"
        mLoaded = True
        Me.Cursor = Cursors.Arrow
        Fp.Visible = True
        pb시디.Visible = False
        Me.ctm새로고침.Enabled = True
        Finally
            ' The connection closes on every path, including after an error.
            tmpConn.Close()
        End Try
    End Sub


End Class
