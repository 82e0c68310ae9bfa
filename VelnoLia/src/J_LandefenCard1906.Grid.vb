Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the card combo text on every card selection, as the part After returns for "-".
    ''' </summary>
    Dim zpw As String '카드명
    ''' <summary>
    ''' Loaded from the first matching 카드마스타 row. It keeps the previous card's value when the lookup
    ''' finds no row.
    ''' </summary>
    Dim zpx As Integer '행위자아이디
    Dim zpy As Integer '행위자타입
    Dim zsb As String '카드종류-타입

    Dim zsu As Color '금액부분 색칠
    ''' <summary>
    ''' zvq starts matching only when the clicked cell has exactly this back colour.
    ''' </summary>
    Dim zsv As Color '매칭색깔
    ''' <summary>
    ''' Holds the column of the last EnterCell event.
    ''' </summary>
    Dim zsw As Integer
    ''' <summary>
    ''' Holds the last non-empty cell text copied to the clipboard by a click outside column 0.
    ''' </summary>
    Dim ztv As String '복사된 내용

    ''' <summary>
    ''' Allows one visible J_History at a time. If one is already open, it is activated with a
    ''' warning instead of a second window being created.
    ''' </summary>
    Private Sub zvl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Dim isCheck As Boolean = False
        For Each frm As Form In My.Application.OpenForms
            If frm.Name = "J_History" AndAlso frm.Visible Then
                isCheck = True
                MsgBox("탐색해야 사용할 수 있습니다")
                frm.Activate()
                Exit For
            End If
        Next
        If Not isCheck Then
            Dim nj As New J_History

            ' The business-number key must be set before Show so the new window opens for the
            ' current 소속.
            nj.사업자번호Autokey = zry
            nj.Show()
        End If

    End Sub

    ''' <summary>
    ''' Clears every total label and empties the grid first, so figures from the previous card never
    ''' stay on screen beside the new card's settings.
    ''' </summary>
    Private Sub zvm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb카드명.SelectedIndexChanged
        Me.lb총금액.Text = ""
        Me.lb총_건수.Text = ""
        Me.lb총매입금액.Text = ""
        Me.lb총매입_건수.Text = ""
        Me.lb총취소금액.Text = ""
        Me.lb총취소_건수.Text = ""
        Me.lb총가수금.Text = ""
        Me.lb총가수금_건수.Text = ""
        Me.lb총건수.Text = ""
        Me.fpS.RowCount = 0

        Dim s카드명 As String = After(Me.cb카드명.Text, "-")
        zpw = s카드명

        '선택된 카드명을 읽어서 고유값을 가져오기...
        Dim cmd As OleDb.OleDbDataAdapter
        Dim cb As OleDb.OleDbCommandBuilder
        Dim cn As OleDb.OleDbConnection
        cmd = New OleDb.OleDbDataAdapter
        cn = New OleDb.OleDbConnection(config.ConnStr)
        Dim sql As String = ""
        ' OleDb binds ? placeholders by position, so the two AddWithValue calls must stay in the
        ' same order as the placeholders.
        sql = "select * from 카드마스타 where 소속=? and 카드명=? and 사용여부='Y' "
        cmd = New OleDb.OleDbDataAdapter(sql, cn)
        cmd.SelectCommand.Parameters.AddWithValue("@소속", CStr(zry))
        ' A Nothing card name is sent as an empty string rather than as a missing parameter value.
        cmd.SelectCommand.Parameters.AddWithValue("@카드명", If(s카드명, ""))
        cb = New OleDb.OleDbCommandBuilder(cmd)
        Dim dt As New DataTable
        cmd.Fill(dt)

        ' Only the first matching row is used. With no row, zpx, zpy and zsb silently keep their
        ' earlier values.
        If dt.DefaultView.Count > 0 Then
            Dim dr As DataRowView = dt.DefaultView.Item(0)
            ' NullToNum turns database nulls into a number before the Int32 conversion, so a null
            ' column does not throw here.
            zpx = Convert.ToInt32(NullToNum(dr("카드행위자아이디")))
            zpy = Convert.ToInt32(NullToNum(dr("카드행위자타입")))
            zsb = NullToStr(dr("카드종류-타입"))
        End If
    End Sub

    Private Sub zvn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn도움말.Click
        Dim nj As New QNAhelp
        nj.url = url_Help(3160)
        nj.Show()
    End Sub

    ''' <summary>
    ''' Exports the grid to Excel. It clones the sheets, optionally adds header rows, saves Spread
    ''' XML, runs the converter on that XML and waits, deletes the XML, then opens the .xls. It
    ''' returns False early when the .NET check or the converter download fails.
    ''' </summary>
    Private Function zvo() As Boolean
        If C닷넷버전.닷넷46이상체크() = False Then Return False
        '--------------------------------------------------------------------------------------------------
        Dim s전체경로 As String
        Dim s파일명_ex As String
        s파일명_ex = "ex_neotax.exe"

        Dim s실행경로 As String = zrw & "\" & s파일명_ex
        If J_config.xml_convert_다운로드() = False Then Return False
        '--------------------------------------------------------------------------------------------------
        Dim fmL As frmSIGN
        fmL = New frmSIGN
        ' The form shown here is closed on every exit path below, both the error returns and
        ' success, together with restoring the cursor.
        fmL = util.SIGN("...", -1, "", False, False, True)
        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor

        ''-----마지막 열,  숨겨진 열 제외 모드---------
        Dim col마지막 As Integer = fpS.ColumnCount - 1
        For ix As Integer = fpS.ColumnCount - 1 To 0 Step -1
            If fpS.Columns(ix).Visible = True Then
                col마지막 = ix
                Exit For
            End If
        Next
        '----------------------------
        Dim font1 As New Font("Tahoma", 14, FontStyle.Bold)
        Dim font2 As New Font("Tahoma", 10, FontStyle.Bold)

        ' Changes are made to clones, so the on-screen sheets keep their skin, protection and
        ' frozen columns.
        Dim fpS2 As New FarPoint.Win.Spread.FpSpread
        For I = 0 To Me.fp.Sheets.Count - 1
            ' A failed clone of any sheet aborts the whole export, reports the error and returns
            ' False.
            Try : fpS2.Sheets.Add(fpUTIL.fpClone(Me.fp.Sheets(I))) : Catch ex As Exception
                Me.Cursor = Cursors.Arrow : fmL.Close() : F에러리포트("엑셀변환 오류 : " & ex.Message, "J_LandefenCard1906.zvo", False)
                MsgBox("에러발생..관리자 문의" & ex.Message) : Return False
            End Try
            fpS2.Sheets(I).ActiveSkin = Nothing
            fpS2.Sheets(I).Protect = False
            fpS2.Sheets(I).FrozenColumnCount = Nothing
            fpS2.Sheets(I).DefaultStyle.CellType = util_Farpoint.TxtCell

            If is엑셀헤더표시 = True Then
                ' Inserts 1 plus the header row count rows at the top. For example, with 2 header
                ' rows it inserts 3 rows: row 0 gets the title, header row 1 is copied into sheet
                ' row 2, row 1 stays blank and header row 0 is not copied.
                fpS2.Sheets(I).Rows.Add(0, 1 + Me.fp.Sheets(I).ColumnHeader.RowCount)
                For J = 1 To Me.fp.Sheets(I).ColumnHeader.RowCount - 1
                    fpS2.Sheets(I).Rows(J + 1).Font = font2

                    For K = 0 To Me.fp.Sheets(I).ColumnCount - 1
                        fpS2.Sheets(I).Cells(J + 1, K).CellType = util_Farpoint.TxtCell
                        fpS2.Sheets(I).Cells(J + 1, K).Text = Me.fp.Sheets(I).ColumnHeader.Cells(J, K).Text

                        Dim ix As String = fpS2.Sheets(I).Cells(J + 1, K).Text
                    Next
                Next

                ' Removes the one column whose index zrt.pos returns for an empty name.
                fpS2.Sheets(I).RemoveColumns(zrt.pos("", True, True), 1)

                ' The title cell spans the original column count, counted before the column
                ' removal above.
                fpS2.Sheets(I).Cells(0, 0).ColumnSpan = Me.fp.Sheets(I).ColumnCount
                fpS2.Sheets(I).Cells(0, 0).Font = font2
                fpS2.Sheets(I).Rows(0).CellType = util_Farpoint.TxtCell
                fpS2.Sheets(I).Cells(0, 0).HorizontalAlignment = CellHorizontalAlignment.Center

                ' The title carries the 여신 id in 여신 mode and the combo's card text otherwise,
                ' followed by the picker date range.
                If Me.rb여신.Checked Then
                    fpS2.Sheets(I).Cells(0, 0).Text = "여신" & " - " & Me.lb여신아이디.Text & " " & Me.dt1.Text & " ~ " & Me.dt2.Text
                Else
                    fpS2.Sheets(I).Cells(0, 0).Text = "카드" & " - " & Me.cb카드명.Text & " " & Me.dt1.Text & " ~ " & Me.dt2.Text
                End If

            End If
        Next
        Dim s전체날짜폴더명, 폴더명_fn As String
        s전체날짜폴더명 = util.F엑셀파일저장폴더()

        폴더명_fn = s전체날짜폴더명 & "\" & Format(config.x가상시계, "yyyyMMdd")
        s전체경로 = 폴더명_fn & ".xml"

        ' Opened after the converter exits, so the code expects the converter to write the .xls
        ' beside the .xml under the same base name.
        Dim s전체경로_fn As String = 폴더명_fn & ".xls"
        Dim isSUCCESS As Boolean
        Try
            ' Gridlines print only when the print option value equals exactly 1.
            Dim Print_Grid As Boolean = (cfg숫자("프린트옵션", "그리드선_출력", "") = 1)
            For i As Integer = 0 To fpS2.Sheets.Count - 1
                With fpS2.Sheets(i)
                    .PrintInfo.ShowGrid = Print_Grid

                    .PrintInfo.ShowRowHeaders = False
                    .PrintInfo.ShowColumnHeaders = False
                End With
            Next
            isSUCCESS = FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(fpS2, s전체경로, False)
            '------------------------------
            If isSUCCESS Then
                Using proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(s실행경로, s전체경로)
                    proc.WaitForExit()
                End Using
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow : fmL.Close() : F에러리포트("엑셀변환 오류 : " & ex.Message, "J_LandefenCard1906.zvo", False)
            MsgBox("에러발생..관리자 문의" & ex.Message) : Return False
        End Try
        If isSUCCESS = False Then
            Me.Cursor = Cursors.Arrow : fmL.Close()
            MsgBox("에러발생..관리자 문의") : Return False
        End If
        '-------------------------------
        Try : IO.File.Delete(s전체경로) : Catch ex As Exception : End Try
        '-------------------------------
        F엑셀실행(s전체경로_fn)
        Me.Cursor = Cursors.Arrow : fmL.Close()
        Return True
    End Function

    ''' <summary>
    ''' Runs on every cell entry and repaints the whole grid each time. Colours set by earlier steps
    ''' are overwritten by later ones, so the order of the blocks below decides the final look and
    ''' the lock state.
    ''' </summary>
    Private Sub zvp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        Dim sFore As Color

        zsw = e.Column
        Dim iRow1 As Integer = Me.fpS.ActiveRowIndex
        Dim iCol1 As Integer = Me.fpS.ActiveColumnIndex
        For row = 0 To fpS.RowCount - 1

            If Me.fpS.Cells(row, zrt.pos("비고", True, True)).Text <> "합계" And _
               Me.fpS.Cells(row, zrt.pos("비고", True, True)).Text <> "1" And _
               Me.fpS.Cells(row, zrt.pos("비고", True, True)).Text <> "2" Then
                For col = zsf To Me.fpS.ColumnCount - 1
                    If Me.fpS.Cells(row, col).BackColor <> zss And _
                       Me.fpS.Cells(row, col).BackColor <> zsv Then
                        Me.fpS.Cells(row, col).BackColor = zss
                    End If
                Next
            Else
                For col = zsf To Me.fpS.ColumnCount - 1
                    If Me.fpS.Cells(row, col).BackColor <> zss And _
                       Me.fpS.Cells(row, col).BackColor <> zsv Then
                        Me.fpS.Cells(row, col).BackColor = Color.White
                    End If
                Next
            End If
            Me.fpS.Cells(row, zrt.pos("순번", True, True)).BackColor = Color.White
        Next
        ' The focus rectangle is hidden for columns left of zsf and drawn for the rest.
        If iCol1 > -1 And iCol1 < zsf Then
            Me.fp.FocusRenderer = Nothing
        Else
            Me.fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(System.Drawing.ColorTranslator.FromHtml("#991874DE"), 2)
        End If

        ' Runs after the row loop, so columns 0 through zsn end up grey on every row whatever
        ' colour the loop gave them.
        For col = 0 To zsn : For row = 0 To Me.fpS.RowCount - 1 : Me.fpS.Cells(row, col).BackColor = ColorTranslator.FromHtml("#E7E7E7") : Next : Next

        ' fpSClick is called only for an unlinked row (empty 관리부연동유무) whose 비고 is 합계 or 1, and only
        ' when the active column is 0 or greater than 9.
        If (Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text = "합계" Or Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text = "1") And _
           Me.fpS.Cells(iRow1, zrt.pos("관리부연동유무", True, True)).Text = "" And _
           (iCol1 > 9 Or iCol1 = 0) Then
            fpSClick(iRow1)
        End If

        ' Applies to unlinked VAT rows (비고 부가세 or 2) that have no account name, when the active
        ' column is past zsn.
        If (Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text = "부가세" Or Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text = "2") And _
           Me.fpS.Cells(iRow1, zrt.pos("관리부연동유무", True, True)).Text = "" And iCol1 > zsn _
           AndAlso Me.fpS.Cells(iRow1, zrt.pos("계정코드명", True, True)).Text = "" Then
            If zsr Then
                ' In fixed-employee mode the 사원명 cell is locked and filled from the 계정코드명 lookup
                ' of config.x사원고정, with that code written beside it.
                Me.fpS.Cells(iRow1, zrt.pos("사원고정", True, True)).BackColor = zss
                Me.fpS.Cells(iRow1, zrt.pos("사원명", True, True)).Locked = True
                Me.fpS.Cells(iRow1, zrt.pos("사원명", True, True)).Text = DBUtil.SaRead("계정코드명", config.x사원고정, False).ToString
                Me.fpS.Cells(iRow1, zrt.pos("사원고정", True, True)).Text = config.x사원고정
            Else
                Me.fpS.Cells(iRow1, zrt.pos("사원명", True, True)).BackColor = sFore
                ' Outside fixed-employee mode the employee name stays editable.
                Me.fpS.Cells(iRow1, zrt.pos("사원명", True, True)).Locked = False
            End If
        End If

        For col = 0 To zsn : Me.fpS.Cells(iRow1, col).BackColor = ColorTranslator.FromHtml("#E7E7E7") : Next
        ' Highlights the active row from zsf rightward with zsu, after the grey repaint of its
        ' leading columns.
        For col = zsf To Me.fpS.ColumnCount - 1
            If Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text <> "합계" And _
            Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text <> "1" And _
            Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text <> "2" Then
                Me.fpS.Cells(iRow1, col).BackColor = zsu
                Me.fp.FocusRenderer = Nothing

            ElseIf Me.fpS.Cells(iRow1, col).BackColor <> zss And _
               Me.fpS.Cells(iRow1, col).BackColor <> zsv Then
                Me.fpS.Cells(iRow1, col).BackColor = zsu
            End If
        Next

        ' Only cells not already coloured zss or zsv can be unlocked here. Marked and matched
        ' cells keep their lock.
        If iCol1 > zsn Then
            If Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text <> "합계" And _
               Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text <> "1" And _
               Me.fpS.Cells(iRow1, zrt.pos("비고", True, True)).Text <> "2" Then
                Me.fpS.Cells(iRow1, iCol1).Locked = True
                Me.fp.FocusRenderer = Nothing
            Else
                If Me.fpS.Cells(iRow1, iCol1).BackColor <> zss And _
                   Me.fpS.Cells(iRow1, iCol1).BackColor <> zsv Then
                    Me.fpS.Cells(iRow1, iCol1).Locked = False
                    Me.fpS.Cells(iRow1, iCol1).BackColor = Color.White
                Else
                    Me.fp.FocusRenderer = Nothing
                End If
            End If
        End If

        ' Runs last among the lock steps, so a column whose second header row reads 차량명 is always
        ' editable and white. This assumes the column header has at least two rows.
        If Me.fpS.ColumnHeader.Cells(1, iCol1).Text = "차량명" Then
            Me.fpS.Cells(iRow1, iCol1).Locked = False
            Me.fpS.Cells(iRow1, iCol1).BackColor = Color.White

            Me.fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(System.Drawing.ColorTranslator.FromHtml("#991874DE"), 2)
        End If

        ' Entering the check-box column starts editing at once, so a single click can toggle it.
        If iCol1 = 0 Then Me.fp.EditMode = True

        ' Label4 reports 출력 for a locked cell or 입력 for an editable one, then 수정 or 선택 depending
        ' on edit mode.
        If Me.fpS.Cells(iRow1, iCol1).Locked Then
            Me.Label4.Text = "출력 : " & Me.fpS.Cells(iRow1, iCol1).Text
        Else
            Me.Label4.Text = "입력 : " & Me.fpS.Cells(iRow1, iCol1).Text
        End If
        If Me.fp.EditMode Then
            Me.Label4.Text &= "-  수정:" & Me.fpS.Cells(iRow1, iCol1).Text
        Else
            Me.Label4.Text &= "-  선택:" & Me.fpS.Cells(iRow1, iCol1).Text
        End If
    End Sub

    Private Sub zvq(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        ' With no rows, nothing is copied or matched, and the header check box cannot be toggled
        ' either.
        If Me.fpS.RowCount = 0 Then Exit Sub

        If e.ColumnHeader = False Then
            Dim iRow1 As Integer = e.Row
            Dim iCol1 As Integer = e.Column

            Try
                Dim s As String
                s = Me.fpS.Cells(iRow1, e.Column).Text

                ' Empty text is skipped because Clipboard.SetText throws on an empty string. Any
                ' other clipboard failure is swallowed by the empty Catch.
                If s.Length > 0 And iCol1 <> 0 Then
                    Clipboard.SetText(s)
                    ztv = s
                    Me.lb안내.Text = "출력 : " & s : Me.lb안내.ForeColor = Color.Green
                End If
            Catch ex As Exception
            End Try

            ' The mode picks which amount column must hold a positive value, as returned by drVAL,
            ' before the matching routine for that mode is called.
            If Me.rb여신.Checked Then
                If drVAL(Me.fpS.Cells(iRow1, zsk).Text, True) > 0 And Me.fpS.Cells(iRow1, iCol1).BackColor = zsv Then
                    거래처매칭(iRow1)
                End If
            Else
                If drVAL(Me.fpS.Cells(iRow1, zsg).Text, True) > 0 And Me.fpS.Cells(iRow1, iCol1).BackColor = zsv Then
                    예금주매칭(iRow1)
                End If
            End If
        End If

        ' A header value of Nothing counts as unchecked, so the first header click checks every
        ' row.
        Dim bcheck = fpS.ColumnHeader.Cells(1, 0).Value IsNot Nothing AndAlso CBool(fpS.ColumnHeader.Cells(1, 0).Value)

        ' Clicking the column 0 header flips the header value and sets every row's check box to
        ' the new state.
        If e.Column = 0 Then
            If e.ColumnHeader Then
                If bcheck Then
                    fpS.ColumnHeader.Cells(1, 0).Value = False
                    For ix As Integer = 0 To fpS.RowCount - 1
                        fpS.Cells(ix, 0).Value = False
                    Next
                Else
                    fpS.ColumnHeader.Cells(1, 0).Value = True
                    For ix As Integer = 0 To fpS.RowCount - 1
                        fpS.Cells(ix, 0).Value = True
                    Next
                End If
            End If

        End If
    End Sub

End Class
