Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appended at the end of the remark text composed for a linked voucher.
    ''' </summary>
    Dim zsz As String

#Region "전표연결"
    ''' <summary>
    ''' Processes the checked rows, or the active row when multi-select is off, through 전표찾기작업. It
    ''' runs only after a guard check, a non-empty grid and a Yes answer. In batch mode every
    ''' checked row is validated before any row is changed, so one bad row aborts the whole batch.
    ''' The grid is then reloaded and a count reported.
    ''' </summary>
    Private Sub 여신연결관리ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn가수금제외.Click
        ' Stops unless the shared guard check with this key passes.
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11868) Then
            Exit Sub
        End If

        If fpS.RowCount = 0 Then Exit Sub

        Dim dr As MsgBoxResult
        dr = MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175192), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175232))

        If dr = MsgBoxResult.No Then Exit Sub


        If chk다중선택.Checked Then

            Dim i As Integer
            Dim 일치여부 As Boolean
            Dim 불일치여부 As Boolean

            Dim 선택확인 As Boolean
            ' This first pass only proves that at least one row is checked.
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells.Item(i, zrt.pos("", True, True)).Value = True Then
                    선택확인 = True
                End If
            Next

            If 선택확인 = False Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175254))
                Exit Sub
            End If


            ' The second pass rejects any checked row whose two status cells both differ from
            ' their allowed texts, and classifies the rest. VB's And evaluates every cell here; it
            ' does not short-circuit.
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells.Item(i, zrt.pos("", True, True)).Value = True And (fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175294), True, True)).Text <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175302) And fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175312), True, True)).Text <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175320)) Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175332))
                    Exit Sub
                End If

                ' A checked row sets 일치여부 when one column holds the first text, otherwise 불일치여부
                ' when another column holds the second text. A row matching neither sets no flag.
                If fpS.Cells.Item(i, zrt.pos("", True, True)).Value = True And fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175378), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175392) Then
                    일치여부 = True
                ElseIf fpS.Cells.Item(i, zrt.pos("", True, True)).Value = True And fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175398), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175412) Then
                    불일치여부 = True
                End If

            Next

            ' Both flags set means the checked rows are of mixed kinds, which is refused. For
            ' example, two rows of the first kind plus one of the second set both flags, so
            ' nothing is processed.
            If 불일치여부 And 일치여부 Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175418))
                Exit Sub
            End If


            ' The same batch-wide flags go to every row. With three checked rows of the first
            ' kind, 전표찾기작업 runs three times with (True, False) and 총건수 ends at 3.
            Dim 총건수 As Integer
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells.Item(i, zrt.pos("", True, True)).Value = True Then
                    전표찾기작업(i, 일치여부, 불일치여부)
                    총건수 = 총건수 + 1
                End If
            Next
            ' Clears the header select-all cell and every row mark, so the next action starts with
            ' nothing checked.
            fpS.ColumnHeader.Cells.Item(1, 0).Value = False

            For i = 0 To fpS.RowCount - 1
                fpS.Cells.Item(i, zrt.pos("", True, True)).Value = False
            Next
            ' Reloads the grid only when at least one row was processed.
            If 총건수 > 0 Then
                fp전체조회()
            End If

            If 불일치여부 = True Then
                MsgBox(총건수.ToString & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175472))
            Else
                MsgBox(총건수.ToString & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175506))
            End If
        Else
            ' Single mode works on the active row. The status check only blocks when that row is
            ' also checked.
            If fpS.Cells.Item(fpS.ActiveRowIndex, zrt.pos("", True, True)).Value = True And (fpS.Cells.Item(fpS.ActiveRowIndex, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175534), True, True)).Text <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175542) And fpS.Cells.Item(fpS.ActiveRowIndex, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175552), True, True)).Text <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175560)) Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175572))
                Exit Sub
            End If
            Dim 일치여부 As Boolean
            Dim 불일치여부 As Boolean

            If fpS.Cells.Item(fpS.ActiveRowIndex, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175618), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175632) Then
                일치여부 = True
            ElseIf fpS.Cells.Item(fpS.ActiveRowIndex, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175638), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175652) Then
                불일치여부 = True
            End If
            전표찾기작업(fpS.ActiveRowIndex, 일치여부, 불일치여부)
            ' Here the grid is reloaded unconditionally, unlike in batch mode.
            fp전체조회()

            If 불일치여부 Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175658))
            Else
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175684))
            End If
        End If

    End Sub

    Private Sub fp_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged
        ' Reads, by late binding, a property of the first resized column into a local.
        Dim i As Integer = CallByName(e.ColumnList(0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175704), CallType.Get)
    End Sub

    Private Sub fp_ComboDropDown(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ComboDropDown
        Dim x수정행 As Object = Me.fp.ActiveSheet.ActiveRowIndex
        Dim x수정열 As Object = Me.fp.ActiveSheet.ActiveColumnIndex
        ' Keeps the active row's cell text in ztq when a combo list opens, that is, before the
        ' user picks a new value.
        Me.ztq = Me.fpS.Cells.Item(x수정행, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175730), True, True)).Text
    End Sub

#End Region

#Region "전표찾기"
    ''' <summary>
    ''' Links every checked row to one voucher chosen in the Tio전표찾기 dialog. For each row it writes
    ''' the voucher number and a composed remark back to the row's database record and recolours the
    ''' row. All checked rows are validated first, so a date mismatch or a flagged row aborts before
    ''' the dialog opens. This guard exits when the check returns True, the opposite of the other
    ''' handler.
    ''' </summary>
    Private Sub 전표찾기ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전표연결.Click  '실행부분
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11872) Then

            Exit Sub
        End If
        ' Reset so the date rule below starts fresh on each click.
        zth = 0
        zte = ""

        If fpS.RowCount = 0 Then Exit Sub
        Dim i As Integer

        Dim 날짜 As String
        Dim 라인연결 As Boolean
        Dim 라인연결2 As Integer
        For i = 0 To fpS.RowCount - 1
            If fpS.Cells.Item(i, zrt.pos("", True, True)).Value = True Then
                ' 날짜 is cut by util.SUBS from characters 3 to 8 of a date cell, with one text
                ' replaced.
                Dim 날짜1 As String
                날짜1 = fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175742), True, True)).Text
                날짜 = Replace(util.SUBS(fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175752), True, True)).Text, 3, 8), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175764), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175770))
                ' All checked rows must share one date, because the dialog is opened for that
                ' single date. zte holds the previous row's date. For example, two rows with the
                ' same date pass, but a third with a different date stops the click.
                If zte <> 날짜 And zte <> "" Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175776))
                    Exit Sub
                End If
                ' A row whose numeric column holds exactly 1 blocks the whole link.
                If util.drVAL(fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175798), True, True)).Text, True) = 1 Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175812))
                    Exit Sub
                End If
                라인연결 = True
                라인연결2 = 라인연결2 + 1
                zth = zth + 1
                zte = 날짜
            End If
        Next
        ' No checked rows means there is nothing to link.
        If 라인연결 = False Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175892))
            Exit Sub
        End If
        Dim 컨넥션 As OleDbConnection = New OleDbConnection(config.ConnStr)
        Dim 연결건수 As Integer
        Dim x실행된갯수 As Integer

        컨넥션.Open()
        연결건수 = 1
        ' zth now equals the checked-row count minus one.
        zth = zth - 1

        ' One dialog instance serves the whole loop, so its result fields persist from row to row.
        Dim fm As Tio전표찾기
        fm = New Tio전표찾기()

        For i = 0 To fpS.RowCount - 1
            If fpS.Cells.Item(i, zrt.pos("", True, True)).Value = True Then
                x실행된갯수 = x실행된갯수 + 1

                ' 연결건수 stays 1, so the dialog is shown only for the first checked row and later
                ' rows reuse its mJunNo. For example, three checked rows all get the same voucher
                ' number from a single pick.
                If 연결건수 = x실행된갯수 Then
                    fm.is단순전표번호찾기 = True
                    fm.mDate = 날짜
                    fm.mJunNo = 0
                    fm.mKind = 3
                    fm.ParamConn = 컨넥션
                    fm.MinimizeBox = False
                    fm.ShowDialog()
                    ' No voucher was chosen (-1 or 0). If the row already holds a value, the user
                    ' may confirm clearing it, which sets mJunNo to 0 and writes an empty link.
                    ' Declining jumps to LX and ends the handler.
                    If (fm.mJunNo = -1 Or fm.mJunNo = 0) And fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175930), True, True)).Text <> "" Then
                        Dim dr As MsgBoxResult
                        dr = MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2175938), MsgBoxStyle.YesNo)
                        If dr = MsgBoxResult.Yes Then
                            fm.mJunNo = 0
                        Else
                            컨넥션.Close()
                            GoTo LX
                        End If
                    ElseIf (fm.mJunNo = -1 Or fm.mJunNo = 0) And fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176022), True, True)).Text = "" Then
                        ' No voucher was chosen and there is nothing to clear, so the handler
                        ' simply ends.
                        컨넥션.Close()
                        Exit Sub

                    End If
                End If
                Dim 날짜1 As String
                Dim 날짜2 As String
                Dim 날짜3 As String
                날짜1 = fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176030), True, True)).Text
                날짜2 = fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176042), True, True)).Text

                Dim query As String
                ' Both branches select one record by zry, the row's first date text, the first 10
                ' characters of the second date text and a numeric key. Single quotes are doubled
                ' so a value cannot close its SQL literal. Substring(0, 10) needs at least 10
                ' characters.
                If rb여신.Checked Then
                    query = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176054) & zry & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176140) & Replace(날짜1, "'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176174) & Replace(날짜2.Substring(0, 10), "'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176214) & util.drVAL(fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176248), True, True)).Text, True) & ""
                Else
                    ' The second mode also removes one text from the date before quoting it.
                    query = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176260) & zry & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176344) & Replace(날짜1, "'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176378) & Replace(Replace(날짜2.Substring(0, 10), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176416), ""), "'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176422) & util.drVAL(fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176456), True, True)).Text, True) & ""

                End If

                Dim adapter As OleDbDataAdapter
                Dim abuilder As OleDbCommandBuilder
                Dim dt As DataTable

                adapter = New OleDbDataAdapter(query, 컨넥션)
                ' The command builder derives the UPDATE used by adapter.Update from this SELECT,
                ' so the query must return the table's key columns.
                abuilder = New OleDbCommandBuilder(adapter)
                dt = New DataTable()
                adapter.Fill(dt)
                ' Only the first matching record is changed; no match leaves the grid row
                ' untouched.
                If dt.Rows.Count > 0 Then
                    Dim row As DataRow = dt.Rows(0)
                    row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176468)) = fm.mJunNo
                    ' mJunNo 0 clears the link: one column is emptied and no remark is composed.
                    If fm.mJunNo = 0 Then
                        row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176488)) = ""
                        날짜3 = ""
                    Else
                        날짜3 = fm.외부용날짜 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176502) & util.DTOC(config.x가상시계, False, 0) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176508) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176514)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176534) & fm.외부용거래처명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176540) & fm.외부용품목명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176546) & fm.외부용합계금액 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176552) & config.xID & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176558) & zsz
                        ' 날짜3 already holds the dialog's date, party, item and total, the clock
                        ' date and time, config.xID and zsz. The voucher's note from getBigo is
                        ' appended after it, between two fixed texts.
                        Dim bigo As String
                        bigo = getBigo(fm.mJunNo, fm.외부용날짜)
                        날짜3 = 날짜3 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176564) & bigo & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176572)
                        row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176580)) = 날짜3
                    End If
                    ' A failed update is reported and that row is skipped; later rows are still
                    ' processed.
                    Try
                        adapter.Update(dt)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Continue For
                    End Try

                    ' util.NullToNum makes a null count as 0, so an unset column shows the mode's
                    ' fixed text instead of the voucher number.
                    If (util.NullToNum(row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176594))) = 0) Then
                        If rb여신.Checked Then
                            fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176614), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176622)
                        Else
                            fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176632), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176640)
                        End If
                    Else
                        fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176652), True, True)).Text = fm.mJunNo
                    End If

                    연결내용표시(fpS, i, 날짜3)


                    ' Columns 0..zsn inclusive take a fixed colour, and columns zsf to the end
                    ' become white and editable. The two lines after these loops run last, so they
                    ' override the loops for their own cells.
                    For c As Integer = 0 To zsn
                        fpS.Cells.Item(i, c).BackColor = ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176660))
                    Next
                    For c As Integer = zsf To fpS.ColumnCount - 1
                        fpS.Cells.Item(i, c).BackColor = Color.White
                        fpS.Cells.Item(i, c).Locked = False
                    Next

                    fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176678), True, True)).BackColor = zst
                    fpS.Cells.Item(i, zrt.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176690), True, True)).Locked = True

                End If

            End If
        Next

        컨넥션.Close()
        ' As in the other handler, the header and row marks are cleared after linking.
        fpS.ColumnHeader.Cells.Item(1, 0).Value = False

        For i = 0 To fpS.RowCount - 1
            fpS.Cells.Item(i, zrt.pos("", True, True)).Value = False
        Next

' Reached by the GoTo when the user declines to clear a link; that path leaves the marks checked.
LX:
    End Sub

    ''' <summary>
    ''' Returns the note stored with voucher autokey3 on date ddate, read as a single scalar. The
    ''' SELECT is assembled from fixed pieces that differ by mode (rb여신), then filtered by the date,
    ''' with quotes doubled, and by the key.
    ''' </summary>
    Function getBigo(ByVal autokey3 As Integer, ByVal ddate As String) As String

        Dim bigo As String
        Dim NETOBJ As OleDbConnection
        Dim cmd As OleDbCommand
        Dim Query As String

        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11876) Then
            NETOBJ = New OleDbConnection(config.ConnStr)
            NETOBJ.Open()
            cmd = NETOBJ.CreateCommand

            Query = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176702)
            Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176764)
            If rb여신.Checked Then
                Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176958)
                Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2176974)
                Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177026)
            Else
                Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177062)
                Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177078)
                Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177130)
                Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177188)
            End If
        End If
        Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177224) & Replace(ddate, "'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177304) & autokey3 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177332)
        Query = Query & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2177368)

        cmd = NETOBJ.CreateCommand
        cmd.CommandText = Query
        ' ExecuteScalar yields the first column of the first returned row.
        bigo = cmd.ExecuteScalar
        NETOBJ.Close()

        ' The same value is kept in the ztp field and returned.
        ztp = bigo
        Return ztp
    End Function

    ''' <summary>
    ''' Cell text captured by fp_ComboDropDown when a drop-down opens.
    ''' </summary>
    Dim ztq As String
#End Region
End Class
