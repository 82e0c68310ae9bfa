Imports System.Data.OleDb

Partial Public Class DeskPaperPermit
    Inherits System.Windows.Forms.Form

    Private ghs As Boolean

    ''' <summary>
    ''' Reloads the grid and then counts the rows F유효행소장님 accepts. It copies each accepted row into
    ''' a new frmPRINT list and shows it modally. After the print form closes, it marks each
    ''' collected row's tb_SongJangInfo record as printed, then reloads the grid so the new state
    ''' shows.
    ''' </summary>
    Private Sub bt소장님_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt소장님.Click
        ' Reloading first means the rows counted and copied below come from the freshly loaded
        ' grid.
        Me.bt새로고침_Click(sender, e)

        Dim n_Count As Integer
        Dim n_proc지사번호 As New ArrayList

        For lp As Integer = 0 To FpS.RowCount - 1
            If Me.F유효행소장님(lp) = True Then n_Count = n_Count + 1
        Next
        ' With no accepted rows, a message is shown and the method stops before any print form is
        ' created or any record is marked.
        If n_Count = 0 Then
            util.SIGN("대상행이 선택되지않습니다.", 2, "대상행지정", True, False, True)
            Exit Sub
        End If

        Dim frm As frmPRINT
        ' The form is added to config.al독립폼 as a pair of the form and an empty string.
        With config.al독립폼
            frm = New frmPRINT
            .Add(New Object() {frm, ""})
        End With
        frm.Text = "출력Form"
        frm.Title = "송장 출력 List"
        With frm
            ' These five headers define the print columns; cells below are addressed through .pos
            ' with the same header texts.
            .spFIELD = New String(,) { _
                { _
                    "상호", _
                    "", _
                    "" _
                }, _
                { _
                    "대표자", _
                    "", _
                    "" _
                }, _
                { _
                    "전화번호", _
                    "", _
                    "" _
                }, _
                { _
                    "주소지", _
                    "", _
                    "" _
                }, _
                { _
                    "주문일자", _
                    "", _
                    "" _
                } _
            }
            .spEXTEND = New String(,) {}
            .fp정의(False, True)
            ' Widths and fonts are pipe-terminated lists with one entry per segment; each font
            ' entry has the form face$size$.
            .c환경폭디폴트 = "10|83|10|83|12|60|62|62|62|100|50|"
            .c환경폰트디폴트 = "굴림$9$|굴림$9$|굴림$9$|굴림$9$|굴림$9$|굴림$9$|굴림$9$|굴림$9$|굴림$9$|굴림$9$|굴림$9$|"
            .fpS.RowCount = 0
            ' Each accepted source row yields three print rows: a data row, an address row with a
            ' span and border, and an empty spacer. For example, two accepted rows give
            ' fpS.RowCount = 6.
            For lp As Integer = 0 To FpS.RowCount - 1
                If Me.F유효행소장님(lp) = True Then
                    ''  1행 - 상호 - [상호] - 대표자[대표자명]
                    .fpS.RowCount += 1 : n_Count = .fpS.RowCount - 1
                    .fpS.Cells(n_Count, .pos("상호", True)).Text = FpS.Cells(lp, ghx.pos("상호", True, True)).Text
                    .fpS.Cells(n_Count, .pos("대표자", True)).Text = FpS.Cells(lp, ghx.pos("대표자명", True, True)).Text
                    .fpS.Cells(n_Count, .pos("전화번호", True)).Text = FpS.Cells(lp, ghx.pos("대표전화", True, True)).Text
                    .fpS.Cells(n_Count, .pos("주소지", True)).Text = FpS.Cells(lp, ghx.pos("주소지", True, True)).Text
                    .fpS.Cells(n_Count, .pos("주문일자", True)).Text = FpS.Cells(lp, ghx.pos("주문일자", True, True)).Text
                    .fpS.RowCount += 1 : n_Count = .fpS.RowCount - 1
                    .fpS.Cells(n_Count, .pos("상호", True)).Text = FpS.Cells(lp, ghx.pos("주소지", True, True)).Text
                    ' On the address row, the cell under 상호 spans four columns.
                    .fpS.Cells(n_Count, .pos("상호", True)).ColumnSpan = 4
                    ' The border covers every column of the address row, closing off each
                    ' recipient's block.
                    .fpS.Cells(n_Count, 0, n_Count, .fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
                    .fpS.RowCount += 1
                    ' Branch numbers are collected in print order and are only used after the
                    ' dialog closes.
                    n_proc지사번호.Add(FpS.Cells(lp, ghx.pos("지사번호", True, True)).Text)
                End If
            Next
            ' ShowDialog blocks, so the printed flags below are written only once the print form
            ' is closed.
            .ShowDialog()
        End With

        Dim n_proc시행 As Integer
        For lp As Integer = 0 To n_proc지사번호.Count - 1
            ' CType to Integer fails on non-numeric text, so the 지사번호 column must hold digits.
            n_proc시행 = CType(n_proc지사번호(lp), Integer)

            Dim oConn_PER As New OleDbConnection(config.HostConnStr)
            ' Each number gets its own adapter; the CommandBuilder derives the UPDATE from this
            ' SELECT, and Fill and Update open and close the connection themselves.
            Dim da_proc As New OleDbDataAdapter("Select * from tb_SongJangInfo where pinnum = " & n_proc시행, oConn_PER)
            Dim cm_proc As OleDbCommandBuilder = New OleDbCommandBuilder(da_proc)
            Dim dt_proc As New DataTable

            da_proc.Fill(dt_proc)
            ' Only the first matching record is changed; a number with no record is skipped
            ' without notice.
            If dt_proc.Rows.Count > 0 Then
                With dt_proc.Rows(0)
                    .Item("FrPinPrint") = "Y"
                    ' The value is config.xJIGWON명 followed by ".P" and six digits of config.x가상시계
                    ' in yyMMdd form.
                    .Item("fr_useno") = config.xJIGWON명 & ".P" & Format(config.x가상시계, "yyMMdd") ''프린트사용된값입력
                    da_proc.Update(dt_proc)
                End With
            End If
        Next lp
        ghs = False
        Me.bt새로고침_Click(sender, e)
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        With Me
            .F새로고침소장님()
        End With
    End Sub

    ''' <summary>
    ''' While ghm is False, toggling the check box does not reload the grid.
    ''' </summary>
    Private Sub ck소장님only_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck소장님only.CheckedChanged
        If ghm = False Then Exit Sub
        Me.F새로고침소장님()
    End Sub

    ''' <summary>
    ''' Loads a chosen .xls into Fp외부, keeps only its first sheet and trims it at the first blank
    ''' row. It then pairs column 4 with column 6 of each row. Inside one transaction, it updates
    ''' that day's tb_SongJangProc rows whose fr_송장번호 appears among the column 6 values.
    ''' </summary>
    Private Sub bt송장번호불러오기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt송장번호불러오기.Click
        Dim the_openfile As New OpenFileDialog
        With the_openfile
            .InitialDirectory = "C:\"
            .Filter = "Excel files (*.xls)|*.xls"
            .Multiselect = False
        End With

        Dim sPath As String

        If the_openfile.ShowDialog = DialogResult.OK Then
            sPath = the_openfile.FileName
            ' If util.drAT returns 0 for the picker's date text and the chosen path, the import
            ' stops before the file is opened.
            If util.drAT(util.DTOC(dt송장번호.Value, True, 0), sPath, False) = 0 Then
                MsgBox("엑셀파일 데이타점검바랍니다.")
                Exit Sub
            End If

            Try

                If Me.Fp외부.IsExcelFile(sPath) Then
                    With Me.Fp외부
                        .Sheets(0).RowCount = 0
                        ' Setting text cells as the default before loading means values are read
                        ' back through .Text as written.
                        .Sheets(0).DefaultStyle.CellType = util_Farpoint.TxtCell
                        .OpenExcel(sPath, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet)
                        Dim nSheet As Integer
                        If .Sheets.Count > 1 Then
                            ' Extra sheets are removed from the last one down, so the remaining
                            ' indexes stay valid during removal.
                            For nSheet = .Sheets.Count - 1 To 1 Step -1
                                .Sheets.RemoveAt(nSheet)
                            Next
                        End If
                        With .Sheets(0)
                            ' Rows 0 to 2 are skipped. At the first row where columns 0 and 1 are
                            ' both blank, RowCount becomes lp + 1. For example, a blank row 10
                            ' leaves rows 0 to 10, and the blank row is kept.
                            For lp As Integer = 3 To .RowCount - 1
                                If .Cells(lp, 0).Text.Trim = "" And .Cells(lp, 1).Text.Trim = "" Then
                                    .RowCount = lp + 1
                                    Exit For
                                End If
                            Next
                        End With
                    End With
                Else
                    MsgBox("지정 데이타 파일이름과 일치하지 않습니다.")
                    Exit Sub
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "송장번호불러오기")
                Exit Sub
            End Try

            Dim n_proc송장번호 As New ArrayList
            Dim n_proc지사번호 As New ArrayList
            Dim n_proc시행 As Integer
            Dim s_proc지사명, s_proc지사코드 As String
            Dim s_proc처방코드, s_proc송장번호 As String
            Dim s_proc사용일자, s_proc현재값 As String, n_proc첨자 As Integer
            With Me.Fp외부.Sheets(0)
                For row As Integer = 3 To .RowCount - 1
                    s_proc송장번호 = .Cells(row, 6).Text.Trim
                    s_proc현재값 = util.STRT(.Cells(row, 7).Text.Trim, "", "")
                    s_proc지사코드 = .Cells(row, 10).Text.Trim
                    s_proc지사코드 = util.SUBS(s_proc지사코드, 1, s_proc지사코드.Length - 3)
                    s_proc지사명 = .Cells(row, 4).Text.Trim
                    ' A row is added only when column 4 is filled. Both lists grow together, so
                    ' one index pairs column 4 text in n_proc송장번호 with column 6 text in
                    ' n_proc지사번호.
                    If s_proc지사명 <> "" Then
                        n_proc송장번호.Add(.Cells(row, 4).Text.Trim)
                        n_proc지사번호.Add(s_proc송장번호)
                    End If
                Next row
            End With

            Dim oConn_PER As New OleDbConnection(config.HostConnStr)
            Dim dt_proc As New DataTable
            Dim ocm As OleDbCommand
            ocm = oConn_PER.CreateCommand()
            Try
                oConn_PER.Open()
                ' OLE DB uses positional ? markers, so the parameter name is ignored and only the
                ' order counts.
                Dim da_proc As New OleDbDataAdapter("Select * from tb_SongJangProc where fr_방문날짜 = ? AND fr_처방코드='21'", oConn_PER)
                da_proc.SelectCommand.Parameters.AddWithValue("@p1", util.DTOC(dt송장번호.Value, False, 0))

                da_proc.Fill(dt_proc)
                ' The transaction begins after Fill, and every update runs through ocm inside it.
                ' The Finally block closes the connection on both success and error.
                Dim tran_proc As OleDbTransaction = oConn_PER.BeginTransaction()
                ocm.Transaction = tran_proc

                For lp As Integer = 0 To dt_proc.Rows.Count - 1
                    With dt_proc.Rows(lp)
                        s_proc사용일자 = util.NullToStr(.Item("fr_방문날짜"))
                        s_proc처방코드 = util.NullToStr(.Item("fr_구분"))
                        s_proc송장번호 = util.NullToStr(.Item("fr_송장번호"))
                        s_proc현재값 = util.STRT(util.NullToStr(.Item("fr_비고")).Trim, "", "")
                        s_proc지사코드 = util.NullToStr(.Item("fr_지사코드")).Trim
                        s_proc지사코드 = util.SUBS(s_proc지사코드, 1, s_proc지사코드.Length - 3)
                        s_proc지사명 = util.NullToStr(.Item("fr_지사명"))
                        n_proc시행 = CInt(.Item("fr_ProcIndex"))
                        ' IndexOf returns the first match, so if the sheet repeats a number, its
                        ' first row's column 4 text is used.
                        n_proc첨자 = n_proc지사번호.IndexOf(s_proc송장번호)
                        ' The update needs a sheet match, fr_구분 equal to one of the two values, a
                        ' date equal to the picker's, and an empty fr_지사명.
                        If n_proc첨자 > -1 And (s_proc처방코드 = "정기구독" Or s_proc처방코드 = "지사번호없음") Then
                            If s_proc사용일자 = util.DTOC(dt송장번호.Value, False, 0) And s_proc지사명 = "" Then
                                ' The update writes this text into fr_지사명, so the row's
                                ' fr_지사명 is no longer empty and a later import
                                ' skips it.
                                s_proc지사명 = CStr(n_proc송장번호(n_proc첨자))
                                ocm.CommandText = "Update tb_SongJangProc Set " _
                                        & " fr_지사명 = ? " _
                                        & ",fr_고갱님 = ?" _
                                        & ",fr_가상시계 = ?" _
                                        & " Where fr_ProcIndex= ?"
                                ' The command is reused for each row, so parameters are cleared
                                ' and re-added in placeholder order.
                                ocm.Parameters.Clear()
                                ocm.Parameters.AddWithValue("@p1", s_proc지사명)
                                ocm.Parameters.AddWithValue("@p2", config.xJIGWON명)
                                ocm.Parameters.AddWithValue("@p3", Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss"))
                                ocm.Parameters.AddWithValue("@p4", n_proc시행)
                                ocm.ExecuteNonQuery()
                            End If
                        End If
                    End With

                Next lp
                tran_proc.Commit()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            Finally
                oConn_PER.Close()
            End Try

            ' The grid is reloaded only after a committed import; both error paths exit before
            ' this line.
            Me.bt새로고침_Click(sender, e)
        End If
    End Sub

    Private Sub bt송장조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt송장조회.Click

        Dim n_FP행 As Integer = FpS.ActiveRowIndex

        ' The row count is checked before the active row's cell is read, so an empty grid does
        ' nothing.
        If FpS.RowCount = 0 Then Exit Sub
        Dim s_INVO_NO As String
        s_INVO_NO = FpS.Cells(n_FP행, ghx.pos("송장번호", True, True)).Text
        If s_INVO_NO = "" Then Exit Sub
        ' The tracking number is escaped before being appended to the query string, then opened
        ' with Process.Start.
        Dim s_url As String = "http://info.jopenbiz.net/iPlusForPup_shop.jsp?INVO_NO=" & Uri.EscapeDataString(s_INVO_NO)
        System.Diagnostics.Process.Start("IExplore", s_url)

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then checks every row before any update. One checked row with an
    ''' empty 송장번호 aborts the whole send, so nothing is partly sent. Each checked row's tb_LGTak
    ''' record is then updated from the grid.
    ''' </summary>
    Private Sub bt송장전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt송장전송.Click
        If MsgBox("선택된행소장님정보를 LG택배사전송Table로 송출하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim oConn_PER As New OleDbConnection(config.HostShopConnStr)
        For nCheck As Integer = 0 To FpS.RowCount - 1
            If FpS.Cells(nCheck, 0).Value = True And FpS.Cells(nCheck, ghx.pos("송장번호", True, True)).Text.Trim = "" Then
                ' The reported row number is 1-based, so nCheck 0 is shown as row 1.
                MsgBox("선택된 " & (nCheck + 1) & "행의 송장번호가 비정상입니다." & vbCrLf &
                "다른방법으로 진행바랍니다.")
                Exit Sub
            End If
        Next

        For lp As Integer = 0 To FpS.RowCount - 1
            If FpS.Cells(lp, 0).Value = True Then
                ' Lookup is by 송장번호 through a positional parameter; a number with no tb_LGTak
                ' record is skipped without notice.
                Dim da_proc As New OleDbDataAdapter("Select * from tb_LGTak Where SjNo = ?",
                                                     oConn_PER)
                da_proc.SelectCommand.Parameters.AddWithValue("@SjNo", FpS.Cells(lp, ghx.pos("송장번호", True, True)).Text)
                Dim cm_proc As OleDbCommandBuilder = New OleDbCommandBuilder(da_proc)
                Dim dt_proc As New DataTable

                da_proc.Fill(dt_proc)
                If dt_proc.Rows.Count > 0 Then
                    Dim r As DataRow = dt_proc.Rows(0)
                    r.Item("ProgState") = 5
                    r.Item("전송고갱님") = "전송"
                    ' 전송일시 is copied from the grid as text. The same text, passed through
                    ' util.YEAR4 and util.STRT, gives ProcState. 등록시간 is taken from config.x서버시계.
                    r.Item("전송일시") = FpS.Cells(lp, ghx.pos("전송일시", True, True)).Text
                    Dim STAMP As String = FpS.Cells(lp, ghx.pos("전송일시", True, True)).Text
                    r.Item("ProcState") = util.STRT(util.YEAR4(STAMP), "2000", "1999")
                    r.Item("등록시간") = config.x서버시계
                    da_proc.Update(dt_proc)
                End If
            End If
        Next lp

    End Sub

End Class
