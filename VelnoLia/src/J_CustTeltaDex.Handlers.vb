Imports LormeLia
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports System.Math
Imports System.Data.OleDb
Imports FarPoint.Win
Imports LormeLiaERP.LormeLiaConst
Partial Public Class J_CustTeltaDex

    Inherits System.Windows.Forms.Form

    Dim xCmd As String
    ''' <summary>
    ''' Reset to Now by most handlers; the timer measures elapsed time from here and resets it after
    ''' 600 seconds.
    ''' </summary>
    Dim xStartTime As Date
    Dim xIntervalTime As TimeSpan
    Dim mEDT As fp유틸

    ''' <summary>
    ''' When True, the next item selection ignores the name and spec boxes and opens the picker
    ''' unfiltered; Enter in those boxes sets it False so typed text is used as the filter.
    ''' </summary>
    Dim 자동입력중이냐 As Boolean
    ''' <summary>
    ''' Element 0 is read as the customer number by the history, memo and detail buttons; a value
    ''' that drVAL reads as 0 means no customer is chosen.
    ''' </summary>
    Dim 직접입력참고값() As String

    ''' <summary>
    ''' Filled by item selection with the code, name and spec at indexes 0, 1 and 2.
    ''' </summary>
    Dim xVal() As Object
    ''' <summary>
    ''' Name of the control that the next timer tick should focus; cleared on every tick, so each
    ''' request is honoured once.
    ''' </summary>
    Dim 바로가기화면명 As String


    Dim 전표번호처리 As String

    Dim 자동입력여부 As String


    Private Sub tb거래처_TextChanged(sender As System.Object, e As System.EventArgs) Handles tb거래처.TextChanged
        xStartTime = Now
        ' Clears the resolved code so a code from an earlier customer is not kept alongside edited
        ' text.
        lb거래처코드.Text = ""
    End Sub
    ''' <summary>
    ''' Resets the active row's customer so the server will take it again: loads the 거래처 record by
    ''' code, sets 서버접수여부 to 0 and 서버URL to empty, writes back through the command builder, then
    ''' zeroes the two status cells in the grid.
    ''' </summary>
    Private Sub 거래처접수버튼_Click(sender As Object, e As EventArgs)
        If fpS.RowCount = 0 Then Exit Sub
        Dim mRow As Integer = fpS.ActiveRowIndex
        Dim xDa As OleDbDataAdapter
        Dim xDt As DataTable
        Dim xDc As OleDbCommandBuilder

        Dim xConn As OleDbConnection

        xCmd = fpS.Cells(mRow, mEDT.pos("거래처코드", True, True)).Text

        If MsgBox(fpS.Cells(mRow, mEDT.pos("거래처명", True, True)).Text & vbCrLf & fpS.Cells(mRow, mEDT.pos("거래처코드", True, True)).Text & vbCrLf & vbCrLf & "이 거래처를 접수하시겠습니까?", MsgBoxStyle.YesNo, "항목 접수") = MsgBoxResult.No Then
            Exit Sub
        End If
        xConn = New OleDbConnection(ConnStr)
        Dim xString As String = ""
        Try
            xString = "SELECT * FROM 거래처 WHERE 거래처코드=?"
            xDa = New OleDbDataAdapter(xString, xConn)
            xDa.SelectCommand.Parameters.AddWithValue("@거래처코드", xCmd)
            xDc = New OleDbCommandBuilder(xDa) : xDt = New DataTable
            xDa.Fill(xDt)
            ' A blank code or no match leaves the table unchanged, so the Update that follows
            ' writes nothing.
            If xCmd.Trim <> "" AndAlso xDt.Rows.Count > 0 Then
                xDt.Rows(0)("서버접수여부") = 0
                xDt.Rows(0)("서버URL") = ""
            End If
            xDa.Update(xDt)
            fpS.Cells(mRow, mEDT.pos("거래처접수", True, True)).Text = 0
            fpS.Cells(mRow, mEDT.pos("거래처수정", True, True)).Text = 0
            lb안내.Text = "거래처를 다시 접수하였음." + fpS.Cells(mRow, mEDT.pos("거래처명", True, True)).Text
        Catch ex As Exception
            lb안내.Text = "거래처 이력 추가 에러 : " + ex.Message
        End Try
    End Sub
    Private Sub bt거래처이력_Click(sender As System.Object, e As System.EventArgs)
        If drVAL(직접입력참고값(0), True) = 0 Then
            MsgBox("거래처 번호를 선택하지 않았군요!", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim gur = New GUR_HIS(CInt(drVAL(직접입력참고값(0), True)), 0)
        gur.MinimizeBox = False
        gur.ShowDialog()
    End Sub

    Private Sub 거래처메모버튼_Click(sender As System.Object, e As System.EventArgs)

        If drVAL(직접입력참고값(0), True) = 0 Then
            MsgBox("거래처 번호를 선택하지 않았군요!", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim gur = New GURMAN()
        gur.mCust = CInt(drVAL(직접입력참고값(0), True)) : gur.MinimizeBox = False
        gur.ShowDialog()
    End Sub

    Private Sub 거래처상세(sender As System.Object, e As System.EventArgs)
        If drVAL(직접입력참고값(0), True) = 0 Then
            MsgBox("거래처 번호를 선택하지 않았군요!", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim F거래처상세 = F거래처화면("", CInt(drVAL(직접입력참고값(0), True)), 0, 0)
        F거래처상세.MinimizeBox = False
        F거래처상세.ShowDialog()
    End Sub


    ''' <summary>
    ''' Looks up a customer from the text box, used both as name and as code; a positive number
    ''' opens the detail form read-only. OK saves it, and any other close selects the customer
    ''' through XBROW instead.
    ''' </summary>
    Private Sub bt거래처_Click(sender As System.Object, e As System.EventArgs)
        Dim xx As Integer

        Dim h As Object
        h = New GuraeGet("", 0, 0, 0)
        xx = h.지정GURAE(tb거래처.Text, tb거래처.Text)
        If xx > 0 Then
            h = F거래처화면("", xx, 0, 0)
            h.거래처추가모드 = False  '읽기로만 확인
            h.ShowDialog()
            If h.DialogResult = Windows.Forms.DialogResult.OK Then
                h.SAVING()
            Else
                h = New XBROW("", True, "", "")
                h.EXECUTED = True
                h.GURAE_SELECT(xx)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs the item picker filtered by the name and spec boxes unless 자동입력중이냐 is set, copies the
    ''' chosen code, name and spec into xVal and the boxes, and asks the next timer tick to put
    ''' focus back on the name box.
    ''' </summary>
    Private Sub bt품목선택_Click(sender As Object, e As EventArgs) Handles bt품목선택.Click

        xStartTime = Now
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim xPrn As String, xSen As String
        If 자동입력중이냐 Then
            xPrn = "" : xSen = ""
        Else
            xPrn = tb품명.Text
            xSen = tb규격.Text
        End If
        Dim xIts() As String = MAINUT3.ITEMEDIT(0, xPrn, xSen, False, 자동입력중이냐, False, False, 0, "")
        xVal(0) = xIts(0).ToString : xVal(1) = xIts(1).ToString : xVal(2) = xIts(2).ToString
        tb품명.Text = xIts(1).ToString : tb규격.Text = xIts(2).ToString : lb품목코드.Text = xIts(0).ToString
        바로가기화면명 = "bt품목선택"
        자동입력중이냐 = True
        Me.Cursor = Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub tb품명_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves on to the spec box when it is usable; otherwise it searches by name
            ' alone.
            If tb규격.Enabled Then
                tb규격.Focus()
            Else
                자동입력중이냐 = False : bt더미.Focus()
                bt품목선택_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub tb규격_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            자동입력중이냐 = False
            bt품목선택_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Handles focus for both boxes but sets the input mode only on the name box: setting 1 gives
    ''' Hangul, 2 gives Alpha, and any other value leaves the mode as it is.
    ''' </summary>
    Private Sub tb품명_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb규격.GotFocus, tb품명.GotFocus
        Select Case config.cfgFHAN_ON2
            Case 1
                tb품명.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                tb품명.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub

    Private Sub bt엑셀_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Dim 자동입력된전표번호 As Integer
    Dim 자동입력전표날짜 As String
    ''' <summary>
    ''' Links checked rows to one sales voucher in two passes: the first validates and counts the
    ''' checked rows, and the second asks once for a voucher and writes it to the 바코드 table for each
    ''' checked row.
    ''' </summary>
    Private Sub bt전표연결_Click(sender As System.Object, e As System.EventArgs) Handles bt전표연결.Click

        xStartTime = Now
        자동입력전표날짜 = ""
        자동입력된전표번호 = 0
        If fpS.RowCount = 0 Then Exit Sub
        Dim mCno = 0, mJno = 0, j As Integer
        Dim xDa As OleDbDataAdapter
        Dim xDt As DataTable
        Dim xDc As OleDbCommandBuilder
        Dim xString As String
        Dim xConn As OleDbConnection

        Dim mSel As Boolean
        Dim xProduct As String, xDate As String

        ' All checked rows must share one date and have 실수 other than 1; after the loop, xDate and
        ' xProduct hold the values from the last checked row.
        For i = 0 To fpS.RowCount - 1

            If fpS.Cells(i, mEDT.pos("", True, True)).Value = True Then
                xProduct = fpS.Cells(i, mEDT.pos("품목번호", True, True)).Text
                ' Date key is characters 3 to 8 of the cell text; rows are compared by this key
                ' only.
                xDate = Util.SUBS(fpS.Cells(i, mEDT.pos("날짜", True, True)).Text, 3, 8)
                If 자동입력전표날짜 <> xDate And 자동입력전표날짜 <> "" Then
                    MsgBox("전표연계를 하려면 갯수와 같은 날의 데이타에만 해야 됩니다.")
                    Return
                End If
                If drVAL(fpS.Cells(i, mEDT.pos("실수", True, True)).Text, True) = 1 Then
                    MsgBox("차수 0 인것만 전표연계 하십시요 !!")
                    Return
                End If
                mSel = True
                mCno += 1
                자동입력된전표번호 += 1
                자동입력전표날짜 = xDate
            End If
        Next
        If Not mSel Then
            MsgBox("연계를 하려면 체크 먼저 하십시요")
            Return
        End If
        xConn = New OleDbConnection(ConnStr) : xConn.Open()

        ' With j fixed at 1, only the first checked row opens the voucher finder, and every later
        ' checked row reuses its result.
        j = 1

        자동입력된전표번호 = 자동입력된전표번호 - 1

        Dim xJun As New Tio전표찾기
        For i = 0 To fpS.RowCount - 1
            If fpS.Cells(i, mEDT.pos("", True, True)).Value = True Then
                mJno += 1
                If j = mJno Then
                    xJun.is단순전표번호찾기 = True
                    xJun.mDate = xDate
                    xJun.mJunNo = 0
                    xJun.mKind = 3
                    xJun.ParamConn = xConn
                    xJun.MinimizeBox = False
                    ' Timer paused so a tick cannot move focus or change the date picker while the
                    ' modal dialog is up.
                    tm1000ms컨트롤.Stop()
                    xJun.ShowDialog()
                    tm1000ms컨트롤.Start()
                    ' Neither 0 nor -1 is a voucher. If the row already shows a voucher number,
                    ' the user may confirm creating a new one (0 is stored); if the row has none,
                    ' the whole link is cancelled.
                    If (xJun.mJunNo = -1 Or xJun.mJunNo = 0) And fpS.Cells(i, mEDT.pos("전표번호", True, True)).Text <> "" Then
                        If MsgBox("전표를 신규로 만들겠습니까?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then xConn.Close() : Exit Sub
                        xJun.mJunNo = 0
                    ElseIf (xJun.mJunNo = -1 Or xJun.mJunNo = 0) And fpS.Cells(i, mEDT.pos("전표번호", True, True)).Text = "" Then
                        xConn.Close()
                        Exit Sub
                    End If
                End If
                ' A chosen voucher must carry the same date key as the scans; 0 (new voucher)
                ' skips this check.
                If xJun.외부용날짜 <> xDate And xJun.mJunNo <> 0 Then
                    MsgBox("전표날짜가 같지 않습니다.")
                    xConn.Close()
                    Return
                End If
                ' Loads the 바코드 row matching xProduct and stores the voucher number there.
                xProduct = fpS.Cells(i, mEDT.pos("품목번호", True, True)).Text
                xString = "SELECT * FROM 바코드 WHERE 품목번호 = ?"

                xDa = New OleDbDataAdapter(xString, xConn)
                xDa.SelectCommand.Parameters.AddWithValue("@품목번호", xProduct)
                xDc = New OleDbCommandBuilder(xDa) : xDt = New DataTable
                xDa.Fill(xDt)
                If xDt.Rows.Count > 0 Then
                    Dim xDr = xDt.Rows(0)
                    xDr("전표번호") = xJun.mJunNo
                    If xJun.mJunNo = 0 Then
                        xDr("전표연결메모") = ""
                    Else
                        ' Colon-separated memo: voucher date, current virtual clock date and time,
                        ' customer name, item name, total amount, user ID and 자동입력여부. A new
                        ' voucher (0) stores an empty memo.
                        xDr("전표연결메모") = xJun.외부용날짜 & ":" & Util.DTOC(config.x가상시계, False, 0) & ":" & Format(config.x가상시계, "HH:mm:ss") & ":" & xJun.외부용거래처명 & ":" & xJun.외부용품목명 & ":" & xJun.외부용합계금액 & ":" & config.xID & ":" & 자동입력여부
                    End If
                    Dim 추가메모 = xJun.외부용날짜 & ":" & Util.DTOC(config.x가상시계, False, 0) & ":" & Format(config.x가상시계, "HH:mm:ss") & ":" & xJun.외부용거래처명 & ":" & xJun.외부용품목명 & ":" & xJun.외부용합계금액 & ":" & config.xID & ":" & 자동입력여부
                    xDa.Update(xDt)
                    ' With Pin번호 0, the 처리 cell is labelled by direction: positive 출고 gives the
                    ' discount-store reader label, positive 입고 the duty-free one, and neither
                    ' leaves it unchanged. Otherwise the voucher number is shown in the grid.
                    If NullToNum(xDr("Pin번호")) = 0 Then
                        If CDbl(fpS.Cells(i, mEDT.pos("출고", True, True)).Text) > 0 Then
                            fpS.Cells(i, mEDT.pos("처리", True, True)).Text = "할인점리더기"
                        ElseIf CDbl(fpS.Cells(i, mEDT.pos("입고", True, True)).Text) > 0 Then
                            fpS.Cells(i, mEDT.pos("처리", True, True)).Text = "면세점리더기"
                        End If
                    Else
                        fpS.Cells(i, mEDT.pos("전표번호", True, True)).Text = xJun.mJunNo
                    End If
                    전표번호처리 = If(IsDBNull(xDr("Pin번호")), "", CStr(xDr("Pin번호")))
                    '화면 배경색 전표 번호별로 처리
                    fpS배경색입히기(fpS, i, 전표번호처리)

                    xDr = Nothing
                End If
            End If
        Next
        전표번호처리별칼라처리(xConn)
        ' Connection is closed on this path; the Exit Sub and Return exits inside the loop close
        ' it before leaving.
        xConn.Close()
        ' Unchecks every row so the next link starts from an empty selection.
        For i = 0 To fpS.RowCount - 1
            fpS.Cells(i, mEDT.pos("", True, True)).Value = False
        Next
    End Sub



    Private Sub 매출일괄버튼_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        xStartTime = Now
        btn매출일괄_Click(sender, e)
    End Sub
    Private Sub ToolStripMenuItem9_Click(sender As System.Object, e As System.EventArgs)
        tb검색.Text = ""
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs)
        tb거래처.Text = ""
        lb거래처코드.Text = ""
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As System.Object, e As System.EventArgs)
        tb품명.Text = "" : lb품목코드.Text = ""
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs)
        ' Pastes the clipboard as the customer text before running 거래처메모버튼_Click.
        tb거래처.Text = Clipboard.GetText()
        거래처메모버튼_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As System.Object, e As System.EventArgs)

        tb품명.Text = Clipboard.GetText()
        ' Pasted name is used only if 자동입력중이냐 is False; otherwise the picker opens unfiltered.
        bt품목선택_Click(sender, e)
    End Sub

    Private Sub tb규격_TextChanged(sender As System.Object, e As System.EventArgs) Handles tb품명.TextChanged, tb규격.TextChanged
        xStartTime = Now
        lb품목코드.Text = ""

    End Sub
    ''' <summary>
    ''' Each tick first honours a pending focus request. Then, while pb시디 is hidden, it applies a
    ''' pending account start-date request. If the request is not earlier than the picker's date
    ''' (compared as strings), it is dropped. If it is earlier, the picker moves back to it, but a
    ''' request later than today sets the picker to today. Either way the request is consumed.
    ''' </summary>
    Private Sub tm1000ms컨트롤_Tick(sender As Object, e As EventArgs) Handles tm1000ms컨트롤.Tick

        Select Case 바로가기화면명
            Case "bt거래처"
                bt거래처.Focus()
            Case "bt품목선택"
                tb품명.Focus()
            Case "btn매출일괄"
                btn매출일괄.Focus()
        End Select
        바로가기화면명 = ""
        If Me.pb시디.Visible = False Then
            If config.OCommMsgBank.계좌시작일자요청 <> "" Then
                If config.OCommMsgBank.계좌시작일자요청 >= DTOC4(dt1.Value, False) Then
                    config.OCommMsgBank.계좌시작일자요청 = ""
                Else
                    If config.OCommMsgBank.계좌시작일자요청 > Util.DTOC4(Now, False) Then
                        dt1.Value = Now
                    Else
                        dt1.Value = CTOD(config.OCommMsgBank.계좌시작일자요청)
                    End If
                    config.OCommMsgBank.계좌시작일자요청 = ""
                    ' Exits before the idle check, so that tick does not reset xStartTime.
                    Exit Sub
                End If
            End If
        End If
        xIntervalTime = Now.Subtract(xStartTime)
        ' Example: with the last activity 601 seconds ago, xStartTime becomes Now; at 600 seconds
        ' or less it is left alone.
        If xIntervalTime.TotalSeconds > 600 Then
            xStartTime = Now
        End If
    End Sub

End Class
