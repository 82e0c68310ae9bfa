Imports System.Data.OleDb

Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by 엑셀로트읽기 as soon as one grid row has been filled from the Excel sheet.
    ''' </summary>
    Dim b초기화사용 As Boolean

    ''' <summary>
    ''' Builds a separate print form from the current grid: copies the field definitions, sets
    ''' titles and widths, then copies each cell's text row by row. An empty grid exits before any
    ''' form is created.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt인쇄.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim aa As frmPRINT
        Dim c출력형식 As String

        Dim i, j As Int32

        aa = New frmPRINT
        ' The new form is added to the shared config.al독립폼 list, paired with an empty string,
        ' before it is shown.
        config.al독립폼.Add(New Object() {aa, ""})
        aa.spFIELD = mFp유틸.spFIELD
        aa.spEXTEND = mFp유틸.spEXTEND
        aa.Text = "재고조정리스트"

        c출력형식 = ""
        If rd본사.Checked Then
            c출력형식 = "본사"
        Else
            c출력형식 = "지점:" + cb지점.Text
        End If

        ' The first subtitle is "본사" or "지점:" plus the branch name. The second is the adjustment
        ' date formatted by DTOC4.
        aa.SubTitle = {c출력형식, "조정일자:" + DTOC4(dt1.Value, False)}
        aa.Title = aa.Text
        aa.c환경폭디폴트 = "2,3,1,1,0,0,7"
        aa.fp정의(True, True)

        ' Columns(from, to) is a range, so every column from the lot number position through the
        ' current stock position is hidden in the printout.
        aa.fp.Sheets(0).Columns(mFp유틸.pos("로트번호", True, True), mFp유틸.pos("현재고", True, True)).Visible = False

        ' The target grid is sized first so each source row has a row to receive it. Cells are
        ' copied as text, so the printout shows the values as the grid displays them.
        aa.fpS.RowCount = fpS.RowCount

        For i = 0 To fpS.RowCount - 1
            For j = 0 To fpS.ColumnCount - 1
                aa.fpS.Cells(i, j).Text = fpS.Cells(i, j).Text
            Next
        Next

        ' When this setting reads 0, the print form opens as a child of the main MDI form;
        ' otherwise it is a free window.
        If cfg숫자("UP", "총괄DEFAULT", "") = 0 Then
            aa.MdiParent = config.n메인폼
        End If

        aa.Show()
    End Sub

    ''' <summary>
    ''' Reads one .xls file, keeps only its first sheet and scans from row index 3. Each row with a
    ''' positive quantity writes "초기화", its lot and its expiry into the first matching grid row.
    ''' After row 4, the first row whose quantity is not positive ends the scan. For example, zero
    ''' quantities in rows 3 and 4 are passed over, but a zero in row 5 stops it.
    ''' </summary>
    Private Sub 엑셀로트읽기()
        Dim ad As OpenFileDialog
        Dim a경로 As String

        ad = New OpenFileDialog()
        ad.InitialDirectory = "C:"
        ad.Filter = "엑셀파일(*.xls)|*.xls;*.XLS"
        ad.Multiselect = False

        If ad.ShowDialog = Windows.Forms.DialogResult.OK Then
            a경로 = ad.FileName

            Try
                Dim i, j As Integer
                Dim ii, c로트 As String
                Dim a수량 As Int32

                If Fp외부.IsExcelFile(a경로) Then
                    Fp외부.Sheets(0).RowCount = 0
                    Fp외부.Sheets(0).DefaultStyle.CellType = util_Farpoint.TxtCell
                    Fp외부.OpenExcel(a경로, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet)

                    ' Sheets are deleted from the last index down to 1, so removals never shift an
                    ' index still to be visited.
                    For i = Fp외부.Sheets.Count - 1 To 1 Step -1
                        Fp외부.Sheets.RemoveAt(i)
                    Next

                    With Fp외부.Sheets(0)
                        For i = 3 To .RowCount - 1
                            a수량 = CInt(drVAL(.Cells(i, mFp유틸.pos("수량", True, True)).Text, True))
                            If a수량 > 0 Then
                                c로트 = .Cells(i, mFp유틸.pos("로트", True, True)).Text
                                ii = .Cells(i, mFp유틸.pos("유통기간", True, True)).Text

                                For j = 0 To fpS.RowCount - 1
                                    If a수량 = drVAL(fpS.Cells(j, mFp유틸.pos("품목코드", True, True)).Text, True) Then
                                        fpS.Cells(j, mFp유틸.pos("조정사유", True, True)).Text = "초기화"
                                        fpS.Cells(j, mFp유틸.pos("로트번호", True, True)).Text = c로트
                                        fpS.Cells(j, mFp유틸.pos("유통기간", True, True)).Text = ii
                                        b초기화사용 = True
                                        ' Only the first matching grid row is filled. A later
                                        ' sheet row that matches the same grid row overwrites its
                                        ' lot and expiry.
                                        Exit For
                                    End If
                                Next
                            ElseIf i > 4 Then
                                Exit For
                            End If
                        Next
                    End With

                Else
                    MsgBox("해당파일은 EXCEL 파일이 아닙니다.")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "에러")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub tb품명_KeyUp(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        Select Case b.KeyCode

            ' Enter marks the key as handled, then passes the same sender and arguments to 품명엔터.
            Case Keys.Enter
                b.Handled = True
                품명엔터(a, b)

        End Select
    End Sub

    ''' <summary>
    ''' After confirmation, selects lots whose stock is at or below zero and that have no qualifying
    ''' slip usage up to the adjustment date. It writes one outbound row per lot into that year's
    ''' _LOTI table under one shared slip number, logs the run and reloads the grid.
    ''' </summary>
    Private Sub ctm로트재고초기화0처리_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm로트재고초기화0처리.Click
        If MsgBox("현 조회차수에 미사용중인 로트재고를 초기화합니다. 진행하시겠습니까?", _
                  MsgBoxStyle.YesNo, "로트재고초기화") <> MsgBoxResult.Yes Then Exit Sub

        Dim Cmd As OleDbCommand
        Dim ad1 As OleDbDataAdapter
        Dim cn As OleDbConnection
        Dim i, j, j1 As Int32
        Dim c작업내용 As String = "미사용로트초기화"
        Dim c수정일자 As New DateTime
        Dim no As Integer
        Dim dt2 As DataTable
        Dim tio As TIOSHEET
        Dim c로트 As String
        Dim a수량 As Decimal
        Dim cs As String
        c수정일자 = dt1.Value
        ' yy picks the yearly _LOTI table and is the last year of the 전표 union, which starts at
        ' 2014.
        Dim yy As Integer = CInt(c수정일자.Year)
        Dim 지점 As Integer

        cn = New OleDbConnection(config.ConnStr)
        dt2 = New DataTable()
        cn.Open()

        Dim cND As String = ""
        Dim n대분류코드 As Integer
        ' When category processing is chosen, the filter on the category code read from lb대분류코드 is
        ' added to either query below.
        If rd대분류별처리.Checked Then
            n대분류코드 = CInt(drVAL(lb대분류코드.Text, True))
            cND = " AND A.분류3코드=" & n대분류코드 & " "
        End If

        ' Branch mode: j is the movement code written to JEPCODE. The branch code comes from
        ' config.OUTARR at the combo index plus one, so index 0 reads OUTARR(1).
        If rd지점.Checked Then
            j = 27
            지점 = config.OUTARR(cb지점.SelectedIndex + 1)

            '사용로트
            Dim c1 As String = "SELECT LOTNO,PMCODE,JDATE,SJCODE,JEPCODE,BACKYN,INBACK,CHYN FROM 전표"
            c1 = UNION_ALL_전표(2014, c수정일자.Year, c1, 1)

            Dim c2 As String = "SELECT LOTNO,PMCODE2 AS PMCODE,JEGUBUN,JDATE,JEPCODE2,BACKYN2,INBACK2,CHYN2 FROM 전표"
            c2 = UNION_ALL_전표(2014, c수정일자.Year, c2, 1)

            ' The left join keeps only items with no usage row (B.LOTNO IS NULL). It joins on item
            ' code alone, so any usage of the item excludes all its lots. The result is limited to
            ' the branch through A.차수.
            cs = "
                SELECT A.*,0 LOTUSE FROM ZPMALL A LEFT OUTER JOIN (
                    SELECT LOTNO,PMCODE FROM (" & c1 & ") T1
                    WHERE JDATE<=#" & DTOC(dt1.Value, False, 0) & "#
                            AND SJCODE=" & 지점 & "
                            AND JEPCODE IN (0,11,12,13,14,15,16,100,110,201,3,5)
                            AND BACKYN<>1 AND INBACK<>1 AND CHYN<>1
                    UNION ALL
                    SELECT LOTNO,PMCODE FROM (" & c2 & ") T2
                    WHERE JEGUBUN='D' AND JDATE<=#" & DTOC(dt1.Value, False, 0) & "#
                            AND JEPCODE2 IN (100,110,201,3,5)
                            AND BACKYN2<>1 AND INBACK2<>1 AND CHYN2<>1
                ) B ON A.품목코드=B.PMCODE WHERE B.LOTNO IS NULL AND A.현재고<=0 " & cND & " AND A.차수=" & 지점 & " ORDER BY A.품목코드
            "
        Else
            ' Head office mode writes SJCODE 0 and reads MALLZA with a single usage source.
            j = 10
            지점 = 0

            '사용로트
            Dim c1 As String = "SELECT LOTNO,PMCODE,JEPCODE,JDATE FROM 전표"
            c1 = UNION_ALL_전표(2014, c수정일자.Year, c1, 1)

            cs = "
                SELECT A.*,0 LOTUSE FROM MALLZA A LEFT OUTER JOIN (
                    SELECT LOTNO,PMCODE FROM (" & c1 & ") T1
                    WHERE JEPCODE<20 AND JDATE<=#" & DTOC(dt1.Value, False, 0) & "#
                ) B ON A.품목코드=B.PMCODE WHERE B.LOTNO IS NULL AND A.현재고<=0 " & cND & " ORDER BY A.품목코드
            "

        End If

        Try
            ad1 = New OleDbDataAdapter(cs, cn)
            ad1.Fill(dt2)
        Catch ex As Exception
            ' A failed query writes the full SQL to the debug file before stopping.
            util.DebugToFile("로트0초기화:" + cs, False)
            MsgBox("조회에 문제가 있습니다")
            Exit Sub
        End Try

        If dt2.Rows.Count = 0 Then
            MsgBox("초기화할 데이터가 없습니다")
            Exit Sub
        End If

        tio = New TIOSHEET
        ' One new slip number for the adjustment date is taken once and shared by every inserted
        ' row.
        no = tio.F신규번호(cn, DTOC(dt1.Value, False, 0), "", "", True)
        tio.Dispose()

        ' OLE DB binds ? markers by position, so the order of these Add calls must match the
        ' INSERT column list. The names only serve the lookups below.
        Cmd = cn.CreateCommand
        Cmd.Parameters.Add("@NO", OleDbType.Integer)
        Cmd.Parameters.Add("@SEQ", OleDbType.Integer)
        Cmd.Parameters.Add("@JDATE", OleDbType.VarChar, 8)
        Cmd.Parameters.Add("@PMCODE", OleDbType.Integer)
        Cmd.Parameters.Add("@SJCODE", OleDbType.Integer)
        Cmd.Parameters.Add("@JEPCODE", OleDbType.Integer)
        Cmd.Parameters.Add("@BIGO", OleDbType.VarChar, 255)
        Cmd.Parameters.Add("@IPGOQTY", OleDbType.Decimal)
        Cmd.Parameters.Add("@OUTQTY", OleDbType.Decimal)
        Cmd.Parameters.Add("@EXCHAQTY", OleDbType.Decimal)
        Cmd.Parameters.Add("@JANQTY", OleDbType.Decimal)
        Cmd.Parameters.Add("@CONF", OleDbType.Integer)
        Cmd.Parameters.Add("@SEQ2", OleDbType.Integer)
        Cmd.Parameters.Add("@PRICE", OleDbType.Decimal)
        Cmd.Parameters.Add("@BA", OleDbType.VarChar, 255)
        Cmd.Parameters.Add("@LOTNO", OleDbType.VarChar, 255)
        Cmd.Parameters.Add("@STIME", OleDbType.Integer)


        For i = 0 To dt2.Rows.Count - 1
            j1 = CInt(dt2.Rows(i)("품목코드"))
            c로트 = CStr(dt2.Rows(i)("로트번호"))
            ' 현재고 is at most zero here because of the query, so OUTQTY takes that value. For
            ' example, a stock of -3 gives OUTQTY -3.
            a수량 = CDec(dt2.Rows(i)("현재고"))

            Cmd.Parameters("@NO").Value = no
            Cmd.Parameters("@SEQ").Value = 0
            Cmd.Parameters("@JDATE").Value = DTOC(dt1.Value, False, 0)
            Cmd.Parameters("@PMCODE").Value = j1
            Cmd.Parameters("@SJCODE").Value = 지점
            Cmd.Parameters("@JEPCODE").Value = j
            Cmd.Parameters("@BIGO").Value = "-"
            Cmd.Parameters("@IPGOQTY").Value = 0
            Cmd.Parameters("@OUTQTY").Value = a수량
            Cmd.Parameters("@EXCHAQTY").Value = 0
            Cmd.Parameters("@JANQTY").Value = 0
            Cmd.Parameters("@CONF").Value = 0
            Cmd.Parameters("@SEQ2").Value = 0
            Cmd.Parameters("@PRICE").Value = 0
            Cmd.Parameters("@BA").Value = TimeStamp()
            Cmd.Parameters("@LOTNO").Value = c로트
            Cmd.Parameters("@STIME").Value = 0

            ' Lots whose stock is exactly zero produce no ledger row.
            If Cmd.Parameters("@OUTQTY").Value <> 0 Then
                ' The number of ? markers has to equal the 17 listed columns and parameters.
                Cmd.CommandText = "INSERT INTO " + cYY(yy) + "_LOTI (NO,SEQ,JDATE,PMCODE,SJCODE,JEPCODE,BIGO,IPGOQTY,OUTQTY,EXCHAQTY," & _
                      "JANQTY,CONF,SEQ2,PRICE,BA,LOTNO,STIME) VALUES (" & _
                      REPL("?,", 16) & "?)"


                Try
                    Cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message + "-.Loti생성중 오류:")
                    Exit Sub
                End Try
            End If
        Next

        ' The work log is written on the same connection before it closes. MISUCHECK then runs for
        ' the adjustment date.
        Call MainUt.F작업로그기록(cn, "로트재고초기화:" + c작업내용, "재고정리", False, "", 0, "SILSA")
        cn.Close()

        MainUt.MISUCHECK("", DTOC(dt1.Value, False, 0), Nothing)

        ' Re-selects the first cell of the active category row so that F실사목록읽기 reloads the grid. The
        ' final count is the number of rows the query returned.
        j1 = Fps대분류.ActiveRowIndex
        Fps대분류.SetActiveCell(j1, 0)
        Call F실사목록읽기()
        MsgBox("미사용로트 0 초기화완료건수:" + CStr(dt2.Rows.Count), MsgBoxStyle.Information, "로트초기화")
    End Sub
End Class
