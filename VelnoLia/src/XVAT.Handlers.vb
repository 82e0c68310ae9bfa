Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports VelnoLia.util
Imports VelnoLia.HDN
Imports VelnoLia.HKN

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshed from the i수량열, i단가열, i공급가열 and i세액열 cells of the active item row on every
    ''' navigation key, so each step computes from what was just typed.
    ''' </summary>
    Dim d수량, d단가, avhw, d세액 As Decimal
    ''' <summary>
    ''' Re-entry guard: resetting SelectedIndex inside the tab-change handler raises the same event
    ''' again.
    ''' </summary>
    Dim is탭변경중 As Boolean

    ''' <summary>
    ''' Gives the active editor a green-yellow background and sets its cursor position.
    ''' </summary>
    Private Sub Fp매출_EditModeOn(sender As Object, e As EventArgs) Handles Fp매출.EditModeOn
        Try
            ' Editors whose ToString equals cs.텍스트박스 are left unchanged.
            If Fp매출.EditingControl.ToString() <> cs.텍스트박스 Then
                Dim stEditor As FarPoint.Win.Spread.CellType.GeneralEditor
                ' The cast throws for editors that are not GeneralEditor. The empty Catch then
                ' leaves them with default colors.
                stEditor = CType(Fp매출.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                stEditor.BackColor = Color.GreenYellow
                '컨트롤.EditModeCursorPosition=Home, End, CursorTextStart,CursorTextEnd,OldSetting
                stEditor.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter, Tab, and optionally Up/Down walk a fixed cell path through the sales grid. On item
    ''' rows, leaving a cell also reformats it and recalculates the dependent amount.
    ''' </summary>
    Private Sub Fp매출_KeyUp(sender As Object, e As KeyEventArgs) Handles Fp매출.KeyUp

        Dim stRow As Integer, stCol As Integer
        stRow = FpS매출.ActiveRowIndex
        stCol = FpS매출.ActiveColumnIndex

        '화살표로 셀이동을 사용하는경우 방향키탭에서 미사용시에만 가능토록
        Dim stArrow As Boolean
        ' When cfgFARROW_MOV is not 1, Up and Down skip all navigation and only re-enter edit mode
        ' below.
        stArrow = cfgFARROW_MOV = 1 _
            And (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down)

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Or stArrow Then
            ' Rows 13 to 16 are the item lines handled with amount calculation.
            If stRow >= 13 And stRow <= 16 Then
                d수량 = CDec(drVAL(FpS매출.Cells(stRow, i수량열).Text))
                d단가 = CDec(drVAL(FpS매출.Cells(stRow, i단가열).Text))
                avhw = CDec(drVAL(FpS매출.Cells(stRow, i공급가열).Text))
                d세액 = CDec(drVAL(FpS매출.Cells(stRow, i세액열).Text))
                Select Case stCol
                    Case i품목열
                        FpS매출.SetActiveCell(stRow, i규격열)
                    Case i규격열
                        FpS매출.SetActiveCell(stRow, i수량열)
                    Case i수량열
                        FpS매출.Cells(stRow, i수량열).Text = TRA(d수량, xxPICEA)
                        ' The i공급가열 amount is always d수량 times d단가. For example, 3 and 1,500 give
                        ' 4,500.
                        FpS매출.Cells(stRow, i공급가열).Text = TRA(d수량 * d단가, xxPICGUM)
                        FpS매출.SetActiveCell(stRow, i단가열)
                    Case i단가열
                        FpS매출.Cells(stRow, i단가열).Text = TRA(d단가, xxPICPR)
                        FpS매출.Cells(stRow, i공급가열).Text = TRA(d수량 * d단가, xxPICGUM)
                        FpS매출.SetActiveCell(stRow, i공급가열)
                    Case i공급가열
                        Dim st공급가, st세액 As Decimal
                        FpS매출.Cells(stRow, i공급가열).Text = TRA(avhw, xxPICGUM)
                        ' With non-taxable and split both checked, the entered amount is treated
                        ' as tax-included. Otherwise, a zero tax cell gets avhw * svFBUGA unless
                        ' exempt or zero-rated is chosen. With svFBUGA at 0.1, 10,000 gives 1,000.
                        If rd비과세.Checked And ck비과세나누기.Checked Then
                            ' 11,000 / 1.1 = 10,000. 10,500 / 1.1 = 9,545.45, which ROUND to 0
                            ' places makes 9,545.
                            st공급가 = ROUND(avhw / 1.1, 0)
                            ' Tax is taken as the remainder, so supply plus tax equals the entered
                            ' total exactly. For example, 10,500 - 9,545 = 955.
                            st세액 = avhw - st공급가
                            FpS매출.Cells(stRow, i공급가열).Text = TRA(st공급가, xxPICGUM)
                            FpS매출.Cells(stRow, i세액열).Text = TRA(st세액, xxPICGUM)
                        ElseIf d세액 = 0 And Not rd면세.Checked And Not rd영세.Checked And svFBUGA > 0 Then
                            '부가세가 0인경우 기본부가세율로 변환
                            FpS매출.Cells(stRow, i세액열).Text = TRA(avhw * svFBUGA, xxPICGUM)
                        End If
                        FpS매출.SetActiveCell(stRow, i세액열)
                    Case i세액열
                        ' A value strictly between -1 and 1 is read as a rate on avhw: 0.1 on
                        ' 20,000 gives 2,000. Anything else is kept as an amount.
                        If d세액 < 1 And d세액 > -1 Then
                            FpS매출.Cells(stRow, i세액열).Text = TRA(avhw * d세액, xxPICGUM)
                        Else
                            FpS매출.Cells(stRow, i세액열).Text = TRA(d세액, xxPICGUM)
                        End If
                        FpS매출.SetActiveCell(stRow, i비고열)
                    Case i비고열
                        ' Within this block, rows 13 to 15 go to the next row's first column.
                        ' Row 16 jumps to cell (20, 5).
                        If stRow >= 13 And stRow <= 15 Then
                            FpS매출.SetActiveCell(stRow + 1, i품목열)
                        Else
                            FpS매출.SetActiveCell(20, 5)
                        End If
                    Case Else
                End Select
                '매출 셀색깔변환
                F시트합계(FpS매출)
                Fp매출.EditMode = True
            ElseIf stRow = 2 And stCol = 20 Then
                Dim stID As String
                stID = FpS매출.Cells(2, 20).Text
                ' A filled ID is handed to util.AUTOIDCHECK and the cursor stays put. A blank one
                ' moves to the next header row.
                If stID <> "" Then
                    util.AUTOIDCHECK(stID)
                Else
                    FpS매출.SetActiveCell(3, 20)
                    Fp매출.EditMode = True
                End If
            ElseIf stRow = 2 And stCol = 27 Then
                Dim stNo As Decimal
                stNo = CDec(drVAL(FpS매출.Cells(2, 27).Text))
                ' Positive numbers are rewritten through STRZERO with width 4. Zero or negative
                ' values clear the cell.
                If stNo > 0 Then
                    FpS매출.Cells(2, 27).Text = STRZERO(stNo, 4)
                Else
                    FpS매출.Cells(2, 27).Text = ""
                End If
            Else
                ' Header path: (0,26), (0,29), (1,26), (2,20), then rows 3 to 8 at columns 20/27,
                ' then (11,4), then the first item line. Row 18 steps through columns 5, 10, 15
                ' and 20. Cells not listed keep the cursor where it is.
                If stRow = 0 And stCol = 26 Then
                    FpS매출.SetActiveCell(0, 29)
                ElseIf stRow = 0 And stCol = 29 Then
                    FpS매출.SetActiveCell(1, 26)
                ElseIf stRow = 1 And stCol = 26 Then
                    FpS매출.SetActiveCell(2, 20)
                ElseIf stRow = 3 And stCol = 20 Then
                    FpS매출.SetActiveCell(3, 27)
                ElseIf stRow = 3 And stCol = 27 Then
                    FpS매출.SetActiveCell(4, 20)
                ElseIf stRow = 4 And stCol = 20 Then
                    FpS매출.SetActiveCell(5, 20)
                ElseIf stRow = 5 And stCol = 20 Then
                    FpS매출.SetActiveCell(5, 27)
                ElseIf stRow = 5 And stCol = 27 Then
                    FpS매출.SetActiveCell(6, 20)
                ElseIf stRow = 6 And stCol = 20 Then
                    FpS매출.SetActiveCell(6, 27)
                ElseIf stRow = 6 And stCol = 27 Then
                    FpS매출.SetActiveCell(7, 20)
                ElseIf stRow = 7 And stCol = 20 Then
                    FpS매출.SetActiveCell(8, 20)
                ElseIf stRow = 8 And stCol = 20 Then
                    FpS매출.SetActiveCell(11, 4)
                ElseIf stRow = 11 And stCol = 4 Then
                    FpS매출.SetActiveCell(13, i품목열)
                ElseIf stRow = 18 And stCol = 5 Then
                    FpS매출.SetActiveCell(18, 10)
                ElseIf stRow = 18 And stCol = 10 Then
                    FpS매출.SetActiveCell(18, 15)
                ElseIf stRow = 18 And stCol = 15 Then
                    FpS매출.SetActiveCell(18, 20)
                End If
                Fp매출.EditMode = True
            End If
        End If
        ' Runs for every key release, so the grid always returns to edit mode.
        Fp매출.EditMode = True
    End Sub

    ''' <summary>
    ''' Collects the work-order numbers of checked rows and loads their records in one query. Each
    ''' checked row is matched to its record and handed to avkp, then the invoices are printed.
    ''' </summary>
    Sub bt인쇄_Click(sender As Object, e As EventArgs) Handles bt인쇄.Click
        If fpS.RowCount = 0 Then Exit Sub

        If PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("프린터가 설정되어 있지 않습니다", MsgBoxStyle.Critical, "프린터설정")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim rr As Integer
        Dim stS2 As Boolean = False
        Dim ii As Integer
        Dim mSQL1 As String = ""
        For ii = 0 To fpS.RowCount - 1
            ' Column 0 holds the selection check box.
            If fpS.Cells(ii, 0).Value = True Then
                rr = CInt(drVAL(fpS.Cells(ii, f.pos(col.작지번호)).Text))
                ' Builds a list such as "12,15,30,".
                mSQL1 = mSQL1 & rr & ","
                stS2 = True
            End If
        Next ii
        ' When no row is checked, the cursor is reset and util.SIGN is shown before leaving.
        Select Case True
            Case stS2
            Case Else
                Me.Cursor = Cursors.Arrow
                util.SIGN("", 2, , True, , True)

                Exit Sub
        End Select

        If mSQL1 <> "" Then
            ' Length - 1 is passed to util.SUBS to cut the comma appended after the last number.
            mSQL1 = util.SUBS(mSQL1, 1, mSQL1.Length - 1)
            Dim conn As New OleDbConnection(config.ConnStr)
            ' The IN list is built only from CInt results, so it holds integers and commas.
            avjs = New OleDbDataAdapter("" _
                                      & "SELECT *" _
                                      & " FROM " & nt.작업지시 _
                                      & " WHERE 작업지시번호 IN  (" + mSQL1 + ")", conn)
            avjt = New DataTable
            avjs.Fill(avjt)
            ' DefaultView.Find searches the sort column, so this sort must be set before the
            ' lookup loop.
            avjt.DefaultView.Sort = "작업지시번호"
        End If

        Dim a As Integer
        For ii = 0 To fpS.RowCount - 1
            If fpS.Cells(ii, 0).Value = True Then
                a = CInt(drVAL(fpS.Cells(ii, f.pos(col.작지번호)).Text))
                ' Find returns -1 when no record has this number. The message then reports the
                ' 1-based grid row.
                avju = avjt.DefaultView.Find(a)
                If avju = -1 Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("인쇄대상 전표가 현재행에 정위치하지 않음 " & ii + 1, MsgBoxStyle.Critical, "대상전표 찾기 실패")
                    Exit Sub
                End If
                DisplayRow(avjt, avju, ii)
            End If
        Next

        ' Page counter is reset before each print run.
        config.Page = 0
        ' WORK 1 prints as sales (is매입 False); with empty sqlPOS it leaves the fourth optional
        ' argument at default, with sqlPOS it passes True as the fourth. Any other WORK prints as
        ' purchase (is매입 True).
        If WORK = 1 Then
            If sqlPOS = "" Then
                P계산서인쇄(fpS, f, False, , True, True, True)
            Else
                P계산서인쇄(fpS, f, False, True, True, True, True)
            End If
        Else
            P계산서인쇄(fpS, f, True, , True, True, True)
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If is탭변경중 Then Return
        is탭변경중 = True
        ' A disabled second tab sends the user back to the first tab after a message, with 10000
        ' passed to util.SIGN.
        If Not TabPage2.Enabled Then
            util.SIGN("작업지시가 접수되지 않았습니다." _
                      & vbCrLf & vbCrLf _
                      & "작업지시번호 입력후" _
                      & vbCrLf _
                      & "부가세관리프로그램에서" _
                      & vbCrLf _
                      & "[접수]버튼을 눌러주시기 바랍니다.", 10000)
            TabControl1.SelectedIndex = 0
        End If
        ' Opening the second tab puts focus on the customer box.
        If TabControl1.SelectedIndex = 1 Then
            tb거래처.Focus()
        End If
        is탭변경중 = False
    End Sub

    Private Sub TabControl1_TabIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.TabIndexChanged

    End Sub

    Private Sub fp_CellClick(sender As Object, e As CellClickEventArgs) Handles fp.CellClick
        ' Clicking the column-0 header sets every row to the opposite of row 0's current check
        ' value. If row 0 is checked, all rows become unchecked.
        If fpS.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then    '컬럼해더 전체선택
            Dim stPOS As Boolean
            stPOS = Not fpS.Cells(0, 0).Value
            Dim i As Integer
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, 0).Value = stPOS
            Next i
        End If
        If fpS.RowCount > 0 Then
            Dim stR As Integer = e.Row

            Select Case e.Button
                ' A right-click also makes the row's check cell active and selected.
                Case System.Windows.Forms.MouseButtons.Right
                    fpS.SetActiveCell(stR, 0)
                    fpS.AddSelection(stR, 0, 1, 1)
                Case Else
            End Select

            Dim p_row1, p_SEQ, p_GUBN As Integer
            Dim stEYYYYMM As String
            Dim stENO As String

            p_row1 = CInt(drVAL(fpS.Cells(stR, f.pos(col.작지번호)).Text))
            p_SEQ = CInt(drVAL(fpS.Cells(stR, f.pos(col.전자_SEQ)).Text))
            p_GUBN = CInt(drVAL(fpS.Cells(stR, f.pos(col.전자_구분)).Text))
            stEYYYYMM = drLEFT(fpS.Cells(stR, f.pos(col.일자)).Text, 12)
            stENO = STRZERO(p_row1, 10)

            Dim fb As New DataTable
            ' E-invoice status is refreshed only for rows with 전자_구분 1 and a sequence of at least
            ' 1.
            If (p_GUBN = 1) AndAlso (p_SEQ >= 1) Then
                fb = P전자계산서SEQ레코드(p_SEQ, p_GUBN, True)
                If fb.Rows.Count > 0 Then
                    ' Only the first record of the returned view is shown.
                    With fb.DefaultView(0)
                        fpS.Cells(stR, f.pos(col.전자_상태)).Text = P전자계산서상태(NullToStr(.Item(col.전자_상태)))
                        fpS.Cells(stR, f.pos(col.전자_확인번호)).Text = NullToStr(.Item(col.전자_확인번호))
                        fpS.Cells(stR, f.pos(col.전자_에러)).Text = eTax에러메시지(NullToStr(.Item(col.전자_에러)))
                        fpS.Cells(stR, f.pos(col.전자_TYPE)).Text = eTax메시지타입(NullToStr(.Item(col.전자_TYPE)))
                        fpS.Cells(stR, f.pos(col.전자_추가메세지)).Text = NullToStr(.Item(col.전자_추가메세지))
                        ' For a rejected invoice the raw error code is also copied into the
                        ' 전자_반려에러 column.
                        If NullToStr(.Item(col.전자_상태)) = cs.국세청반려 Then
                            fpS.Cells(stR, f.pos(col.전자_반려에러)).Text = NullToStr(.Item(col.전자_에러))
                        End If
                        ' Inside this branch p_GUBN is always 1, so the rejection message column
                        ' is always filled.
                        Select Case p_GUBN
                            Case 1
                                fpS.Cells(stR, f.pos(col.전자_반려메시지)).Text = eTax반려메시지(NullToStr(.Item(col.전자_반려에러)))
                            Case Else
                        End Select
                    End With
                End If
                ' The displayed status text is converted again with the True flag. When drAT finds
                ' it in config.x전자계산서무효SQL (result above 0), the row's error and extra message go
                ' to the guide label.
                Dim reValS As String = P전자계산서상태(fpS.Cells(stR, f.pos(col.전자_상태)).Text, True)
                If drAT(reValS, config.x전자계산서무효SQL) > 0 Then
                    lb안내.Text = fpS.Cells(stR, f.pos(col.전자_에러)).Text & " " & fpS.Cells(stR, f.pos(col.전자_추가메세지)).Text
                Else
                    lb안내.Text = "국세청으로부터 회신되면 안내메시지가 표시됩니다."
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts down to the filing deadline at 23:59:59. Days up to the 20th target the 25th of the
    ''' current month, later days the 5th of the next month. At 12:00 on the 10th this shows 15
    ''' days, 11 hours and 59 minutes.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim f5DD As String
        Dim xxD, xyD As Date
        Dim ts As TimeSpan
        If Not is로드완료 Then Exit Sub
        Dim stD As String = STRZERO(config.x서버시계.Day, 2)
        ' The day is compared as a two-character string, so "05" orders before "20" as in numbers.
        If stD <= "20" Then
            ' The first 7 characters of the DTOC4 text are joined with "-25", and CTOD below reads
            ' the result back as a date.
            f5DD = drLEFT(DTOC4(config.x서버시계, False), 7) & "-25"
        Else
            ' AddMonths(1) also moves December into January of the following year.
            f5DD = drLEFT(DTOC4(config.x서버시계.AddMonths(1), False), 7) & "-05"
        End If
        xxD = CTOD(f5DD)
        xyD = New Date(xxD.Year, xxD.Month, xxD.Day, 23, 59, 59)
        ts = xyD.Subtract(config.x서버시계)
        bt신고마감.Text = "[" & ts.Days & "일" & ts.Hours & "시" & ts.Minutes & "분]" & " 남음"
        ' The button turns red on days 16 through 25 and black otherwise.
        If stD <= "25" AndAlso stD >= "16" Then
            bt신고마감.ForeColor = Color.Red
        Else
            bt신고마감.ForeColor = Color.Black
        End If
        Text = avic _
            & "゜" _
            & ""
    End Sub

    Private Sub fp_KeyUp(sender As Object, e As KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Escape closes the form. F5 calls F읽기 with an empty argument.
    ''' </summary>
    Private Sub fp_KeyUpRead(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
            Case Keys.F5
                F읽기("")
        End Select
    End Sub

    ''' <summary>
    ''' Item line i (1-based) is grid row 12 + i, with month in column 0 and day in column 1.
    ''' Returns {date text, message}; an empty date text means blank or rejected.
    ''' </summary>
    Public Function F날짜변환(i As Integer) As String()
        Dim mID = FpS매출.Cells(13 + i - 1, 0).Text & "-" & FpS매출.Cells(13 + i - 1, 1).Text & "일"
        ' A blank month and day returns a hint message without a dialog.
        If FpS매출.Cells(13 + i - 1, 0).Text.Trim() & FpS매출.Cells(13 + i - 1, 1).Text.Trim() = "" Then
            Return {"", "작성일자에서 연/월 참고요"}
        End If
        Dim muDate As Date
        Try
            ' The year comes from dt작성. An impossible month/day such as 2/30 throws and lands in
            ' the Catch.
            muDate = New Date(dt작성.Value.Year, FpS매출.Cells(13 + i - 1, 0).Text, FpS매출.Cells(13 + i - 1, 1).Text)
        Catch ex As Exception
            MsgBox(i & "행 날짜가 잘못 입력됨", MsgBoxStyle.Critical, mID)
            Dim rtV(1) As String
            rtV(0) = ""
            rtV(1) = "날짜가 잘못 입력됨"
            Return rtV
        End Try
        ' Evidence month must equal the month of dt작성.
        If dt작성.Value.Month <> drVAL(FpS매출.Cells(13 + i - 1, 0).Text) Then
            MsgBox(i & "행 작성월이 일치하지않음" & vbCrLf & vbCrLf _
                   & "작성일자의 월과 증빙의 월이 같아야함" & vbCrLf & vbCrLf _
                   & "변환은되나 일단 중단함. 작성일자의 월과 증빙의 월을 맞추세요", MsgBoxStyle.Critical, mID)
            Dim rtV(1) As String
            rtV(0) = ""
            rtV(1) = "변환은되나 일단 중단함. 작성일자의 월과 증빙의 월을 맞추세요"
            Return rtV
        End If
        ' The writing day must not be earlier than the evidence day. Writing on the 15th with
        ' evidence on the 20th is rejected.
        If dt작성.Value.Day < drVAL(FpS매출.Cells(13 + i - 1, 1).Text) Then
            MsgBox(i & "행 작성일자가 증빙일자보다 앞섭니다." _
                   & vbCrLf & vbCrLf _
                   & "작성일자의 일를 증빙의 일과 같거나 크게 수정후 중단함", MsgBoxStyle.Critical, mID)
            Dim rtV(1) As String
            rtV(0) = ""
            rtV(1) = "작성일자의 일를 증빙의 일과 같거나 크게 수정후 중단함"
            Return rtV
        End If
        ' On success the message element is empty.
        Return {DTOC4(muDate), ""}
    End Function
End Class
