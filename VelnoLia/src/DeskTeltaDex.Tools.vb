Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    ''' <summary>
    ''' Idle time since erz, computed once per tick in tm1000ms컨트롤_Tick and used for both the 600-second check
    ''' and the countdown label.
    ''' </summary>
    Dim esb As TimeSpan


    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub tm1000ms컨트롤_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1000ms컨트롤.Tick
        ' The focus request is handled before anything else and cleared at once, so later Exit Sub
        ' paths cannot leave it pending for another tick.
        Select Case esw
            Case "거래처" : Me.bt거래처.Focus()
            Case "품명" : Me.tb품명.Focus()
            Case "매출전표" : Me.bt매출.Focus()
        End Select
        esw = ""

        ' Visibility starts from the connection state, but Case Else hides the button for any
        ' unrecognised messenger even while it is connected.
        bt메신저확인처리.Visible = config.OCommMsgBank.is메신저연결중()
        Select Case config.OCommMsgBank.Which메신저
            Case "MS메신저"
                bt메신저확인처리.Text = "MS-MSN"
                bt메신저확인처리.ForeColor = Color.Green
            Case "네이트온"
                bt메신저확인처리.Text = "네이트온"
                bt메신저확인처리.ForeColor = Color.Blue
            Case "야후"
                bt메신저확인처리.Text = "야후"
                bt메신저확인처리.ForeColor = SystemColors.ControlText
            Case Else
                bt메신저확인처리.Visible = False
        End Select

        ' A pending start-date request is acted on only while pb시디 is hidden. It is compared as a
        ' string with the DTOC4 text of dt1, so date order follows the text order of that output.
        ' A request at or after dt1 is already covered and is simply dropped.
        If (pb시디.Visible = False) AndAlso (config.OCommMsgBank.계좌시작일자요청 <> "") Then
            If config.OCommMsgBank.계좌시작일자요청 >= util.DTOC4(dt1.Value, False) Then
                config.OCommMsgBank.계좌시작일자요청 = ""
            Else
                ' A request later than today is clamped to Now, and otherwise dt1 moves back to
                ' the requested date. The request is cleared before bt계좌거래내역_Click runs, and Exit Sub skips
                ' the idle check and the label update for this tick.
                If config.OCommMsgBank.계좌시작일자요청 > util.DTOC4(Now, False) Then dt1.Value = Now Else dt1.Value = util.CTOD(config.OCommMsgBank.계좌시작일자요청)
                config.OCommMsgBank.계좌시작일자요청 = ""
                Call bt계좌거래내역_Click(sender, e)
                Exit Sub
            End If
        End If

        esb = Now.Subtract(erz)
        ' After more than 600 idle seconds, erz is reset first, so the refresh fires once per idle
        ' period. While pb시디 is visible, bt계좌거래내역_Click is skipped but the clock still restarts.
        If esb.TotalSeconds > 600 Then
            erz = Now
            If pb시디.Visible = False Then bt계좌거래내역_Click(sender, e)
        End If

        ' Remaining seconds until the idle refresh; for example, 450 seconds idle passes CLng(150)
        ' to util.ToTIME.
        lb지연시간.Text = util.ToTIME(CLng(600 - esb.TotalSeconds), False)

    End Sub

    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub bt검색붙여넣기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색붙여넣기.Click
        ' Runs btDB검색_Click directly, just as the search button would. Assigning Text also raises
        ' TextChanged when the text differs, so tb검색_TextChanged counts this as activity.
        tb검색.Text = Clipboard.GetText()
        btDB검색_Click(sender, e)


    End Sub


    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub tb검색_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb검색.TextChanged


        ' Typing in the search box postpones the 600-second idle refresh in tm1000ms컨트롤_Tick.
        erz = Now '탐색하는 동안 공백기록


    End Sub


    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub fp_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp.MouseHover, gb출력기간.MouseHover, gb매출전표작성.MouseHover


    End Sub


    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub fp_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fp.MouseMove, gb출력기간.MouseMove, gb매출전표작성.MouseMove


        ' Only mouse movement over the grid or the two group boxes counts as activity; hovering,
        ' handled by fp_MouseHover, does nothing.
        erz = Now '마우스 움직일때를 최근동작시점으로


    End Sub

    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub F매출전표일괄발행(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' With an empty grid, or when the user answers No, the method returns before any
        ' connection is opened.
        If fpS.RowCount = 0 Then Exit Sub
        If MsgBox("선택된 데이터에 대한" & vbLf & "매출전표 번호를 일괄 발행하시겠습니까?", MsgBoxStyle.YesNo, "일괄발행") = MsgBoxResult.No Then Exit Sub


        '거래처
        Dim temp매출거래처 As Integer = config.x가수금거래처
        ' These configuration codes are read once before the loop and reused for every inserted
        ' row.
        Dim temp입금거래처 As Integer = config.x계좌거래처
        Dim temp영업고정코드 As Integer = config.cfg영업고정코드


        '매출전표생성
        Dim temp년월 As String
        Dim temp입금일자 As String
        Dim temp매출번호 As String
        Dim temp순번 As Integer
        Dim temp순번현재 As Integer
        Dim temp입금번호 As Integer
        Dim temp순상호 As String
        Dim temp적요 As String = ""
        Dim temp유형 As String
        Dim 바이닝 As IL91_BIGO2 = New IL91_BIGO2
        Dim temp전표내역 As String

        ' One connection serves the whole batch: every insert, read-back and update runs on it,
        ' and it is closed only after F전체가수금표시.
        Dim oleConnection As OleDbConnection = New OleDbConnection(config.ConnStr)

        'Connection을 엽니다.
        oleConnection.Open()
        Try

        Dim cmd = oleConnection.CreateCommand

        ' OLE DB binds ? placeholders by their position in the Parameters collection, not by name,
        ' so the order of this collection is what pairs values with the VALUES list.
        cmd.Parameters.Clear()
        cmd.Parameters.Add("@순번", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@관리번호", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@거래일자", OleDb.OleDbType.VarWChar)

        cmd.Parameters.Add("@직원번호", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@입금번호", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@습득번호", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@거래처번호", OleDb.OleDbType.Integer)

        cmd.Parameters.Add("@입금액", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@출금액", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@수입액", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@지출액", OleDb.OleDbType.Integer)

        cmd.Parameters.Add("@참조코드", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@연결코드", OleDb.OleDbType.Integer)

        cmd.Parameters.Add("@매출액", OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("@순수익", OleDb.OleDbType.Decimal)

        cmd.Parameters.Add("@전표내역", OleDb.OleDbType.VarWChar, 255)
        cmd.Parameters.Add("@바이너리", OleDb.OleDbType.VarWChar, 255)


        '-------------
        Dim str년월 As String = ""
        ' Every row of fpS is visited; rows are not limited by selection.
        For 행 As Integer = 0 To fpS.RowCount - 1
            temp매출번호 = fpS.Cells(행, esg.pos("매출전표번호", True, True)).Text


            ' The key from util.SUBS(…, 3, 8) groups rows for numbering, is stored as the
            ' transaction date and chooses the target table prefix.
            temp순상호 = util.SUBS(fpS.Cells(행, esg.pos("순상호", True, True)).Text, 3, 8)
            temp입금번호 = CInt(util.drVAL(fpS.Cells(행, esg.pos("입금번호", True, True)).Text, True))
            temp입금일자 = fpS.Cells(행, esg.pos("입금일자", True, True)).Text
            temp적요 = fpS.Cells(행, esg.pos("적요", True, True)).Text

            ' Only rows whose 적요 is exactly "보너스" get a slip; all other rows are left untouched.
            If temp적요 = "보너스" Then
                ' A new number comes from F신규번호 only when the key differs from the previous bonus
                ' row. For keys A, A, B, both A rows share one temp순번 with counters 1 and 2, and B
                ' gets a fresh number with counter 1. For keys A, B, A, the second A fetches
                ' again.
                If str년월 <> temp순상호 Then
                    temp순번 = ILUTIL.F신규번호(oleConnection, temp순상호)
                    str년월 = temp순상호
                    temp순번현재 = 0
                End If

                ' The table name is the first two characters of the key (util.drLEFT) plus 매입매출전표.
                ' The literal 입력 value 4 is the same one the read-back query filters on.
                temp유형 = "insert into [" & util.drLEFT(temp순상호, 2) & "매입매출전표] (" & _
                            "순번, 입력, 관리번호, 거래일자, 공급사업자, 세액조정공제, 상환순번, " & _
                            "직원번호, gubun, 거래처번호, 입금액, 출금액, 수입액, 지출액, " & _
                            "참조코드, 연결코드, " & _
                            "매출액, 매출세액, 매출부가세증서번호, 순수익, " & _
                            "전표문서, 박스개수, " & _
                            "전표내역, 바이너리" & _
                            ") " & _
                            "values " & _
                            "(?, 4, ?, ?, ?, 0, 0, " & _
                            "?, ?, ?, ?, ?, ?, ?, " & _
                            "?, ?, " & _
                            "?, 0, '', ?, " & _
                            "5, 0, " & _
                            "?, ?)"

                cmd.CommandText = temp유형
                ' The counter is incremented before use, so the first row of each group gets 관리번호
                ' 1.
                temp순번현재 = temp순번현재 + 1
                cmd.Parameters("@순번").Value = temp순번
                cmd.Parameters("@관리번호").Value = temp순번현재
                cmd.Parameters("@거래일자").Value = temp순상호
                cmd.Parameters("@직원번호").Value = config.xKIND.대입
                cmd.Parameters("@입금번호").Value = temp매출거래처
                cmd.Parameters("@습득번호").Value = 0
                cmd.Parameters("@거래처번호").Value = 16
                cmd.Parameters("@입금액").Value = 12
                cmd.Parameters("@출금액").Value = temp입금거래처
                cmd.Parameters("@수입액").Value = temp입금번호
                cmd.Parameters("@지출액").Value = 0

                cmd.Parameters("@참조코드").Value = temp영업고정코드
                cmd.Parameters("@연결코드").Value = 0

                cmd.Parameters("@매출액").Value = 0
                cmd.Parameters("@순수익").Value = temp입금일자
                cmd.Parameters("@전표내역").Value = ""

                바이닝 = New IL91_BIGO2
                바이닝.Decoding("")
                바이닝.TimeStamp = util.TimeStamp()

                ' The binary column gets a new IL91_BIGO2 that is decoded from an empty string and
                ' carries only a fresh timestamp.
                cmd.Parameters("@바이너리").Value = 바이닝.Encoding()

                cmd.ExecuteNonQuery()

                ' The read-back targets the unprefixed [매입매출전표] table and matches 순번 against the
                ' grid's 매출전표번호 text, not against the newly issued temp순번.
                temp년월 = "select * from [매입매출전표] where 입력 = 4 and (순번 = ?)"
                Dim dp매입매출 As OleDbDataAdapter = New OleDbDataAdapter(temp년월, oleConnection)
                dp매입매출.SelectCommand.Parameters.AddWithValue("@순번", temp매출번호)
                ' The command builder generates the UPDATE that dp매입매출.Update runs below;
                ' OleDbCommandBuilder needs a key column in the selected result to do so.
                Dim cb매입매출 As OleDbCommandBuilder = New OleDbCommandBuilder(dp매입매출)
                Dim ds매입매출 As DataTable = New DataTable
                dp매입매출.Fill(ds매입매출)

                ' When no row matches, the grid row keeps its old values and no message is shown.
                If ds매입매출.Rows.Count > 0 Then
                    ds매입매출.Rows(0).Item("전표문서") = temp순번
                    ' The details string is space-separated: key, date, time, "0", "0", 입금번호, xID.
                    ' F전표내역표시 reads fields 0 to 5 by position, so field 5 shows 입금번호 and fields 3 and
                    ' 4 always show "0".
                    temp전표내역 = temp순상호 & " " & util.DTOC(config.x가상시계, False, 0) & " " & _
                                    Format(config.x가상시계, "HH:mm:ss") & " 0 0 " & _
                                    temp입금번호 & " " & _
                                    config.xID

                    ds매입매출.Rows(0).Item("바이너리") = temp전표내역
                    dp매입매출.Update(ds매입매출)

                    ' The 전표 cell shows the new number and returns to the normal colour; F전표내역표시 then
                    ' fills and colours the slip detail columns.
                    fpS.Cells(행, esg.pos("전표", True, True)).Text = temp순번
                    fpS.Cells(행, esg.pos("전표", True, True)).ForeColor = SystemColors.ControlText
                    F전표내역표시(fpS, 행, temp전표내역)
                End If
            End If
        Next
        ' F전체가수금표시 receives the connection while it is still open, before Close.
        F전체가수금표시(oleConnection)
        Finally
        oleConnection.Close()
        End Try

        MsgBox("일괄 발행을 완료했습니다~!")
    End Sub

    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub F전표내역표시(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal 행 As Integer, ByVal 전표내역 As String)


        ' Fields 0 to 5 of the space-separated details written by F매출전표일괄발행 are copied into six columns,
        ' so the field order here must match the format built there.
        Dim 짤라 As String() = util.drSPLIT(전표내역, " ", 10, 1000)
        sheet.Cells(행, esg.pos("전표이용분류", True, True)).Text = 짤라(0)
        sheet.Cells(행, esg.pos("전표발행일자", True, True)).Text = 짤라(1)
        sheet.Cells(행, esg.pos("전표발행시간", True, True)).Text = 짤라(2)

        sheet.Cells(행, esg.pos("전표부가세포함금액", True, True)).Text = 짤라(3)
        sheet.Cells(행, esg.pos("전표매출디비전환금액", True, True)).Text = 짤라(4)
        sheet.Cells(행, esg.pos("전표순수익금액", True, True)).Text = 짤라(5)

        ' Zero net profit is tested first, then a zero VAT-inclusive amount. Either case paints
        ' all three amount cells OrangeRed. The Else branch resets them, so a row that was red
        ' earlier is cleared. The match is on the exact text "0".
        If sheet.Cells(행, esg.pos("전표순수익금액", True, True)).Text = "0" Then '매출전표가 생성되었는데 순이익이 0원이라면
            sheet.Cells(행, esg.pos("전표부가세포함금액", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(행, esg.pos("전표매출디비전환금액", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(행, esg.pos("전표순수익금액", True, True)).ForeColor = Color.OrangeRed
        ElseIf sheet.Cells(행, esg.pos("전표부가세포함금액", True, True)).Text = "0" Then
            sheet.Cells(행, esg.pos("전표부가세포함금액", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(행, esg.pos("전표매출디비전환금액", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(행, esg.pos("전표순수익금액", True, True)).ForeColor = Color.OrangeRed
        Else
            sheet.Cells(행, esg.pos("전표부가세포함금액", True, True)).ForeColor = SystemColors.ControlText
            sheet.Cells(행, esg.pos("전표매출디비전환금액", True, True)).ForeColor = SystemColors.ControlText
            sheet.Cells(행, esg.pos("전표순수익금액", True, True)).ForeColor = SystemColors.ControlText
        End If


    End Sub


    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub fp_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged
        ' Only the first column in the change list is mirrored, and it uses the same index in
        ' fp가수금S, which assumes both sheets share one column layout.
        Dim temp컬럼번호 As Integer = CInt(e.ColumnList(0).FirstColumn)
        fp가수금S.Columns(temp컬럼번호).Width = fpS.Columns(temp컬럼번호).Width


    End Sub

    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub fp가수금_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp가수금.CellDoubleClick

        Dim temp순번 As Integer
        Dim 행번호 As Integer
        Dim temp순상호 As String


        행번호 = fp가수금S.ActiveRow.Index
        ' The key is read from the active row of fp가수금S, using the same esg column position as in
        ' fpS.
        temp순상호 = fp가수금S.Cells(행번호, esg.pos("순상호", True, True)).Text

        ' The first fpS row with the same 순상호 text is activated, selected and scrolled to the top
        ' of viewport 0. Later matches are ignored, and when none matches nothing changes.
        For temp순번 = 0 To fpS.RowCount - 1
            If temp순상호 = fpS.Cells(temp순번, esg.pos("순상호", True, True)).Text Then
                fpS.SetActiveCell(temp순번, 0)
                fpS.AddSelection(temp순번, 0, 1, 1)
                fp.ShowRow(0, temp순번, FarPoint.Win.Spread.VerticalPosition.Top)
                Exit Sub
            End If
        Next

    End Sub

    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub btDB검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDB검색.Click


        Dim StrWHERE As String = ""
        Dim StrSQL As String = ""
        ' The trimmed input is normalised by MainUt.F순상호. temp검색문자 doubles single quotes so the
        ' text stays inside the SQL string literals.
        Dim temp검색 As String = MainUt.F순상호(tb검색.Text.Trim)
        Dim temp검색문자 As String = Replace(temp검색, "'", "''")


        If temp검색 <> "" Then
            ' A positive numeric value is matched exactly against the number columns, plus the two
            ' account columns as text. Anything else becomes a LIKE '%…%' search over five text
            ' columns.
            If util.drVAL(temp검색, True) > 0 Then
                Dim temp검색번호 As String = CStr(util.drVAL(temp검색, True))
                StrSQL = "([입금번호] = " & temp검색번호 & ") or " & _
                            "([접수번호] = " & temp검색번호 & ") or " & _
                            "([입금거래처] = " & temp검색번호 & ") or " & _
                            "([계좌거래처] = " & temp검색번호 & ") or " & _
                            "([take] = " & temp검색번호 & ") or " & _
                            "([입금계좌] = '" & temp검색문자 & "') or " & _
                            "([출금계좌] = '" & temp검색문자 & "')"
            Else
                StrSQL = "([순상호] like '%" & temp검색문자 & "%') or " & _
                            "([입금자] like '%" & temp검색문자 & "%') or " & _
                            "([비고] like '%" & temp검색문자 & "%') or " & _
                            "([계좌별칭] like '%" & temp검색문자 & "%') or " & _
                            "([입금확인] like '%" & temp검색문자 & "%')"
            End If
        End If

        ' Index 1 adds [출금액] = 0 and index 2 adds [입금액] = 0; index 0 adds no condition. bt저장된계좌조회_Click uses
        ' the same meaning of these indexes.
        If StrSQL = "" Then StrSQL = "(1 = 1)"
        Select Case cb입출금.SelectedIndex
            Case 0
            Case 1
                StrSQL = "(" & StrSQL & ") and [출금액] = 0"
            Case 2
                StrSQL = "(" & StrSQL & ") and [입금액] = 0"
        End Select


        ' The table name comes from erl, and results are ordered by [입금일자].
        StrWHERE = "Select * from [" & erl & "] where " & StrSQL & " order by [입금일자]"


        ' F조회실행 receives the full query plus the normalised search text.
        Call F조회실행(StrWHERE, temp검색)
    End Sub

    '====================================================================================================
    '====================================================================================================
    '====================================================================================================
    Private Sub bt저장된계좌조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장된계좌조회.Click


        Dim StrFULL쿼리 As String = ""
        Dim StrSQL As String
        Dim StrFROM As String
        Dim StrWHERE As String
        ' StrWHEREs stays empty for index 0. Otherwise it appends a [금액] alias column: [입금액] for
        ' index 1 and [출금액] for index 2.
        Dim StrWHEREs As String = ""


        'StrFROM
        StrFROM = "from [" & erl & "] "

        'StrWHERE
        StrWHERE = "입금일자 between '" & Format(dt1.Value, "yyyy-MM-dd") & "' and '" & Format(dt2.Value, "yyyy-MM-dd") & "'"

        'StrSQL 쿼리문
        StrSQL = "([입금계좌] = '" & Replace(esx, "'", "''") & "')"


        'oo입출금
        Select Case cb입출금.SelectedIndex
            Case 0
            Case 1
                StrWHEREs = ", [입금액] as [금액]"
            Case 2
                StrWHEREs = ", [출금액] as [금액]"
        End Select


        ' The date range is inclusive on both ends in yyyy-MM-dd form. For example, dt1
        ' 2023-01-01, dt2 2023-01-31 and index 1 give "select *, [입금액] as [금액] from [...] where
        ' 입금일자 between '2023-01-01' and '2023-01-31' and ([입금계좌] = '...')".
        StrFULL쿼리 = "select *" & StrWHEREs & " " & StrFROM & "where " & StrWHERE & " and (" & StrSQL & ")"


        ' Unlike btDB검색_Click, no search text is passed to F조회실행 here.
        Call F조회실행(StrFULL쿼리, "")
    End Sub
End Class
