Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' a is the chosen job code and is written into sjatousa, sjajobu and jasajulstate; b is
    ''' the job's caption, used in prompts and the log. This method opens no transaction, so
    ''' when an Exit Sub fires in the second loop, the updates already made for earlier rows
    ''' stay in place.
    ''' </summary>
    Private Sub 일괄작업(ByVal a As Integer, ByVal b As String)
        Dim jarr As ArrayList
        Dim str진행 As String
        Dim Fcmd As OleDb.OleDbCommand
        Dim 대상건수, 처리건수 As Integer
        Dim str예약, str처리상태, str접수 As String
        Dim tx As TIOSHEET
        Dim 진행상태, 상대전표, 하회선, 순번 As Integer
        Dim rdr As OleDb.OleDbDataReader
        Dim sjazrlblsur As String, sjazrlblchul As String '서브작업자
        Dim dt As DataTable
        Dim str요청, sjazrljunup, sjazrlchulno As String

        ' jarr is used only for its count in the checks and the confirmation prompt.
        jarr = New ArrayList

        '입력자료 체크
        If Me.fps.RowCount = 0 Then Exit Sub

        For 행 As Integer = 0 To Me.fps.RowCount - 1
            ' A row counts only if it is both ticked and visible, so rows hidden by a filter
            ' are skipped even when ticked; the second loop uses the same test so the prompt's
            ' count matches.
            If Me.fps.Cells(행, 0).Value = True Then
                If Me.fps.Rows(행).Visible Then
                    mJunNo = util.drVAL(Me.fps.Cells(행, fp그리드유틸.pos("전표번호", True, True)).Text, True)
                    jarr.Add(mJunNo)
                End If
            End If
        Next

        If jarr.Count = 0 Then
            MsgBox("처리대상이 없습니다.", MsgBoxStyle.Critical, "대상 확인!")
            Exit Sub
        End If

        ' A job code of 0 means no job was chosen, and nothing may be written with it.
        If a = 0 Then
            MsgBox("처리할 업무가 선택되지 않았습니다", MsgBoxStyle.Critical, "업무 확인")
            Exit Sub
        End If

        If MsgBox("처리대상 (" & jarr.Count & ")건" & vbCr & vbCr & _
                  b & " 을 수행할까요?", MsgBoxStyle.YesNo, "작업확인") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The processing loop runs the checks for each row in order, and the first failing
        ' check stops the whole batch at that row.
        tx = New TIOSHEET

        '처리대상자료 처리
        For 행 As Integer = 0 To Me.fps.RowCount - 1
            If Me.fps.Cells(행, 0).Value = True Then
                If Me.fps.Rows(행).Visible Then
                    '전표 상태점검
                    If Me.fps.Cells(행, fp그리드유틸.pos("접수여부", True, True)).Value = True Then
                        ' When 접수여부 is ticked, the batch stops here before any query runs for
                        ' this row.
                        MsgBox("하회선 처리구분이 되지 않았습니다")
                        Exit Sub
                    End If

                    ' str접수 is bound to most ? parameters below, and util.drLEFT(str접수, 2) is
                    ' appended to the TIOSUBPORT and TIOSHEETSUB table names.
                    str접수 = util.SUBS(Me.fps.Cells(행, fp그리드유틸.pos("접수일시", True, True)).Text, 3, 10000000)
                    순번 = util.drVAL(Me.fps.Cells(행, fp그리드유틸.pos("순번", True, True)).Text, True)
                    상대전표 = util.drVAL(Me.fps.Cells(행, fp그리드유틸.pos("상대전표", True, True)).Text, True)
                    하회선 = util.drVAL(Me.fps.Cells(행, fp그리드유틸.pos("하회선", True, True)).Text, True)
                    str예약 = Me.fps.Cells(행, fp그리드유틸.pos("예약구분", True, True)).Text

                    진행상태 = util.drVAL(Me.fps.Cells(행, fp그리드유틸.pos("진행상태", True, True)).Text, True)
                    ' The state defaults to "2". Only cases 22 and 23, and case 19 with a 하회선
                    ' above 0, change it to "3" and put 하회선 in place of 상대전표. For example,
                    ' state 19 with 하회선 7 gives "3" and 상대전표 7, while 하회선 0 keeps "2" and
                    ' instead requires a to pass the config.OUTARR check.
                    str처리상태 = "2"
                    Select Case 진행상태
                        ' These two groups of states pass through with no change and no extra
                        ' check.
                        Case 1, 2, 3, 4, 14

                        Case 5, 6, 11, 12

                        Case 17, 18
                            ' For states 17 and 18, a negative util.ASCAN result for a in
                            ' config.OUTARR stops the batch.
                            If util.ASCAN(config.OUTARR, a) < 0 Then
                                MsgBox("전송구간 처리부서가 아니면 처리요청 불가", MsgBoxStyle.Critical, "경고" & 순번)
                                Exit Sub
                            End If
                        Case 19
                            If 하회선 > 0 Then
                                str처리상태 = "3"
                                상대전표 = 하회선
                            Else
                                If util.ASCAN(config.OUTARR, a) < 0 Then
                                    MsgBox("전송구간 처리부서가 아니면 처리요청 불가", MsgBoxStyle.Critical, "경고" & 순번)
                                    Exit Sub
                                End If
                            End If

                        Case 22, 23
                            str처리상태 = "3"
                            상대전표 = 하회선

                        ' Any other 진행상태 stops the batch.
                        Case Else
                            MsgBox("처리대상자료는 장비(전송)처리 점검시점이 아닙니다", MsgBoxStyle.Critical, "상태확인 (" & 순번)
                            Exit Sub
                    End Select

                    ' One command is reused for every query on this row; Parameters.Clear
                    ' comes before each new text because OleDb binds ? placeholders by
                    ' position.
                    Fcmd = ParamConn.CreateCommand

                    '진행서브작업자 미처리 조회
                    Fcmd.CommandText = "Select sjazrljunup, sjazrlsa From TIOSHEETSUB Where sjazrljup=?" & _
                          " And sjatousa Is Null And sjazrljuno=" & 순번.ToString
                    ' This is the first parameter on a fresh command, so no Clear is needed
                    ' here.
                    Fcmd.Parameters.AddWithValue("?", str접수)

                    ' Both branches close the reader before anything else runs on this
                    ' connection.
                    rdr = Fcmd.ExecuteReader

                    If rdr.Read Then
                        MsgBox(str접수 & "-" & 순번 & " 서브작업 : " & rdr("sjazrljunup") & " 미처리 작업자" & vbCr & vbCr & _
                               util.NullToStr(rdr("sjazrlsa")) & vbCr & vbCr & _
                               "모뎀장비요청처리 작업이 미처리되어" & vbCr & "모뎀장비요청처리 후 처리 가능합니다.", MsgBoxStyle.Critical, "미처리 확인")
                        rdr.Close()
                        Exit Sub
                    Else
                        rdr.Close()
                    End If

                    '진행모뎀 상태점검
                    Fcmd.CommandText = "select sjazst from TIOSUBPORT" & _
                                       " Where sjadate=?" & _
                                       " And sjazrljuno=" & 순번.ToString & _
                                       " And sjazrlst=" & 진행상태.ToString & _
                                       " And sjatously=" & 상대전표.ToString
                    Fcmd.Parameters.Clear()
                    ' sjadate is bound to util.YEAR4(str접수), not to str접수; the same value is
                    ' used for sjatoudate and jasajulkey below.
                    Fcmd.Parameters.AddWithValue("?", util.YEAR4(str접수))
                    rdr = Fcmd.ExecuteReader

                    ' If no TIOSUBPORT row matches, or its sjazst is blank, both overlap
                    ' checks are skipped.
                    If rdr.Read Then
                        str진행 = util.NullToStr(rdr(0))
                        rdr.Close()

                        If str진행.Trim <> "" Then
                            Fcmd.CommandText = "Select count(1) From TIOSHEETSUB Where sjazrljunup=? And sjatousa Is Null"
                            Fcmd.Parameters.Clear()
                            Fcmd.Parameters.AddWithValue("?", str진행)
                            ' If any TIOSHEETSUB row for this sjazst value still has no
                            ' sjatousa, the batch stops.
                            If Fcmd.ExecuteScalar > 0 Then
                                MsgBox("이미 처리가 되었거나 취소되었습니다", MsgBoxStyle.Critical, "상태확인 (" & 순번 & ") 진행 : " & str진행)
                                Exit Sub
                            End If

                            Fcmd.CommandText = "Select count(1) From TIOSUBPORT Where sjazrljunup=? And sjatousa Is Null"
                            Fcmd.Parameters.Clear()
                            Fcmd.Parameters.AddWithValue("?", str진행)
                            If Fcmd.ExecuteScalar > 0 Then
                                MsgBox("동일부서의 모뎀처리작업이 서로 겹칩니다. 다른작업이 완료되지 않았거나 오류건이 존재합니다.", MsgBoxStyle.Critical, "상태확인 (" & 순번 & ") 진행 : " & str진행)
                                Exit Sub
                            End If
                        End If
                    Else
                        rdr.Close()
                    End If

                    ' Unlike the target query below, this one ignores sjatousa and selects every
                    ' row for this slip whose sjazrlchulno is set.
                    Me.da전표 = New OleDb.OleDbDataAdapter( _
                                                     "select sjazrlchulno From TIOSUBPORT" & util.drLEFT(str접수, 2) & _
                                                    " WHere sjazrljup=?" & _
                                                    " And sjazrljuno=" & 순번.ToString & _
                                                    " And sjatously=" & 상대전표.ToString & _
                                                    " And sjazrlchulno Is Not Null", _
                                                    ParamConn)
                    Me.da전표.SelectCommand.Parameters.AddWithValue("?", str접수)
                    dt = New DataTable
                    Me.da전표.Fill(dt)

                    '접수의뢰구간 위치 찾기
                    sjazrlchulno = ""
                    If dt.Rows.Count > 0 Then
                        For 줄 As Integer = 0 To dt.Rows.Count - 1
                            ' The first element that util.drSPLIT returns on "|", trimmed, is
                            ' the key looked up in TIOREQCHECK.
                            sjazrlchulno = util.drSPLIT(CStr(dt.Rows(줄).Item(0)), "|", 2, 1000)(0).Trim

                            Fcmd.CommandText = "Select sjazrljunup From TIOREQCHECK Where sjazrljupo=?"
                            Fcmd.Parameters.Clear()
                            Fcmd.Parameters.AddWithValue("?", sjazrlchulno)

                            rdr = Fcmd.ExecuteReader

                            ' A match stops the batch before any update for this slip has
                            ' run.
                            If rdr.Read = True Then
                                rdr.Close()
                                MsgBox("[국선의뢰구간]에 미처리된 작업이 있습니다. " & vbCr & _
                                       "처리후 조작가능 합니다.", MsgBoxStyle.Critical, "접수번호 : " & 순번 & " / " & sjazrlchulno)
                                Exit Sub
                            Else
                                rdr.Close()
                            End If
                        Next
                    End If

                    ' These are reset for each slip so that values from the previous row do
                    ' not carry over.
                    sjazrljunup = ""
                    str요청 = ""

                    '서브작업처리 미처리 건 조회
                    Me.da전표 = New OleDb.OleDbDataAdapter( _
                                        "select sjazrljup From TIOSUBPORT" & util.drLEFT(str접수, 2) & _
                                       " WHere sjazrljup=?" & _
                                       " And sjazrljuno=" & 순번.ToString & _
                                       " And sjatously=" & 상대전표.ToString & _
                                       " And sjatousa Is Null", _
                                       ParamConn)
                    Me.da전표.SelectCommand.Parameters.AddWithValue("?", str접수)
                    dt = New DataTable
                    ' Each row returned here is one target: TIOSUBPORT rows for this slip and
                    ' 상대전표 that have no sjatousa yet.
                    Me.da전표.Fill(dt)

                    ' 대상건수 goes up by one per target row, and 처리건수 adds the rows each update
                    ' actually changed. For example, three targets whose updates change 1, 1
                    ' and 0 rows give "총 3건 중 처리 2".
                    For 줄 As Integer = 0 To dt.Rows.Count - 1
                        대상건수 = 대상건수 + 1
                        str요청 = CStr(dt.Rows(줄)(0))

                        ' sjazrljunup is the part of str요청 that util.SUBS takes, starting 3
                        ' past the position where util.drAT finds 요청번호.
                        sjazrljunup = util.SUBS(str요청, util.drAT("요청번호", str요청, False) + 3, 10000000)
                        ' Both reads depend only on ParamConn and a, so every pass of this
                        ' loop uses the same arguments.
                        sjazrlblsur = CStr(DBUtil.GuraeReadFast(ParamConn, "sjazrlblsur", a, False, False))
                        sjazrlblchul = CStr(DBUtil.GuraeReadFast(ParamConn, "sjazrlblchul", a, False, False))

                        ' Because of the Is Null guard, a repeated run leaves rows that are
                        ' already stamped unchanged and adds 0 to 처리건수.
                        Fcmd.CommandText = "update TIOSHEETSUB Set sjatousa=" & a.ToString & _
                                           ", sjazrlblsur=?" & _
                                           ", sjazrlblchul=?" & _
                                           ", sjatoudate=?" & _
                                           ", sjatouno=" & 순번.ToString & _
                                           ", sjatouseq=" & 상대전표.ToString & _
                                           " Where sjazrljunup=? And sjatousa Is Null"
                        Fcmd.Parameters.Clear()
                        ' These four Adds must follow the order of the ? marks: sjazrlblsur,
                        ' sjazrlblchul, sjatoudate, then sjazrljunup.
                        Fcmd.Parameters.AddWithValue("?", sjazrlblsur)
                        Fcmd.Parameters.AddWithValue("?", sjazrlblchul)
                        Fcmd.Parameters.AddWithValue("?", util.YEAR4(str접수))
                        Fcmd.Parameters.AddWithValue("?", sjazrljunup)

                        처리건수 = 처리건수 + Fcmd.ExecuteNonQuery
                    Next

                    '진행모뎀에만 접수 기록
                    Fcmd.CommandText = "UPDATE TIOSUBPORT" & util.drLEFT(str접수, 2) & _
                                       " Set sjazst='" & str처리상태 & "'," & _
                                       " sjajobu=" & a.ToString & _
                                       " where sjazrljup=?" & _
                                       " And sjazrljuno=" & 순번.ToString & _
                                       " And sjazst<>'" & str처리상태 & "'" & _
                                       " And sjatously=" & 상대전표.ToString
                    Fcmd.Parameters.Clear()
                    Fcmd.Parameters.AddWithValue("?", str접수)

                    ' This sets sjazst to the state chosen above and sjajobu to a; the
                    ' sjazst<> condition skips rows that already have that state.
                    Fcmd.ExecuteNonQuery()

                    '처리결과 update
                    Fcmd.CommandText = "update TIOSHEETSUB" & util.drLEFT(str접수, 2) & _
                                       " Set sjatousa=" & a.ToString & _
                                       " where sjazrljup=?" & _
                                       " And sjazrljuno=" & 순번.ToString & _
                                       " And sjatousa Is Null"
                    Fcmd.Parameters.Clear()
                    Fcmd.Parameters.AddWithValue("?", str접수)

                    ' This update matches the year-suffixed TIOSHEETSUB table by sjazrljup and
                    ' sjazrljuno, and its row count is not added to 처리건수.
                    Fcmd.ExecuteNonQuery()

                    '상태 update
                    Fcmd.CommandText = "update TIOSUBSTATE" & _
                                       " Set jasajulstate=" & a.ToString & _
                                       " where jasajulkey=?" & _
                                       " And jasajulno=" & 순번.ToString & _
                                       " And jasajulsangdae=" & 상대전표.ToString
                    Fcmd.Parameters.Clear()
                    Fcmd.Parameters.AddWithValue("?", util.YEAR4(str접수))

                    ' The state row is matched on 상대전표, which cases 19 and 22/23 may have
                    ' replaced with 하회선.
                    Fcmd.ExecuteNonQuery()

                    ' The log line holds str접수, 순번, 예약구분 and the job caption, separated by
                    ' tabs, and is written once for each slip that completes.
                    MainUt.F작업로그기록(ParamConn, str접수 & vbTab & 순번 & vbTab & str예약 & vbTab & b, "일괄 처리요청", False, "", 0, "전표")
                    MainUt.MISUCHECK("", str접수, Nothing)

                End If
            End If
        Next

        ' 대상건수 counts target TIOSUBPORT rows, not slips, so slips that had none still get the
        ' later updates and a log line but add nothing to this total.
        If 대상건수 > 0 Then
            MsgBox("총 " & 대상건수 & "건 중 처리 " & 처리건수, MsgBoxStyle.Information, b)
        Else
            MsgBox("처리된 건이 없습니다", MsgBoxStyle.Information, b)
        End If

    End Sub

    Private Sub bt기타_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt기타.Click
        ' The Point is relative to the button, so the menu opens at its top-left corner.
        Me.ContextMenu1.Show(bt기타, New Point(0, 0))
    End Sub
End Class
