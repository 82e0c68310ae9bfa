Imports FarPoint.Win.Spread.CellType
Partial Public Class GURDAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to G_EDIT only; it is False during a lookup started by Enter and True after any
    ''' lookup has finished.
    ''' </summary>
    Private mMouse_S2 As Boolean

    Private Sub sspSet()
        Dim TextNT As New TextCellType
        '텍스트 설정
        TextNT.CharacterCasing = CharacterCasing.Normal
        TextNT.CharacterSet = CharacterSet.Ascii

        'numcell 설정
        Dim numNT As New NumberCellType
        numNT.DecimalPlaces = 0
        Dim numNT1 As New NumberCellType
        numNT1.DecimalPlaces = 4

    End Sub
    ''' <summary>
    ''' Despite the name, this runs on KeyUp, so the lookup fires when Enter is released and clears
    ''' mMouse_S2 first to mark the call as keyboard-driven.
    ''' </summary>
    Private Sub tb거래처_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            mMouse_S2 = False
            bt거래처_Click(sender, e)
        End If
    End Sub

    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click

        ' The DsRTDB(2) guard exits before the cursor changes, so an early exit leaves the form
        ' untouched.
        If DsRTDB(2) = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Focus moves off the text box while the lookup runs, and moves to the print button only
        ' if a customer is found.
        PBar1.Focus()
        Dim ary As String()

        If WORK = "매출" Then
            ary = MAINUT3.G_EDIT(0, tb거래처.Text, False, mMouse_S2, False, False)
        Else
            ary = MAINUT3.S_EDIT(0, tb거래처.Text, False, False)
        End If
        mMouse_S2 = True
        ' Element 0 is converted to Integer; a result of zero or less keeps the typed text and
        ' leaves the print button as it was.
        mCust = ary(0)
        If mCust > 0 Then
            tb거래처.Text = ary(1)
            mCustName = ary(1)
            bt인쇄.Enabled = True
            bt인쇄.Focus()
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click

        ' IIf picks 7 for the sales form and 9 otherwise.
        Dim dlgSearch As New frm양식변경(IIf(WORK = "매출", 7, 9))
        dlgSearch.ShowDialog()
        dlgSearch.Dispose()
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        PARTSEL(False)
    End Sub
    Private Sub frmUsers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
    Private Sub tb거래처_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb거래처.GotFocus
        ' 1 switches the box to Korean input and 2 to Latin input; any other setting leaves the
        ' IME mode alone.
        Select Case cfgFHAN_ON1
            Case 1
                tb거래처.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                tb거래처.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub

    ''' <summary>
    ''' Handles both radio buttons and is also called by ck개별거래처, so the title stays in step with
    ''' both the mode and the sales or purchase choice.
    ''' </summary>
    Private Sub rd매출_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd매출.CheckedChanged, rd매입.CheckedChanged
        If DsRTDB(2) = True Then Exit Sub
        If ck개별거래처.Checked = False Then
            If rd매출.Checked = True Then
                Me.Text = "전체매출현황"
            Else
                Me.Text = "전체매입현황"
            End If
        Else
            If rd매출.Checked = True Then
                ' Only the "매출" form relabels the button and group box, so the other form keeps
                ' whatever captions it already had.
                If WORK = "매출" Then
                    Me.Text = SaName("1") & "매출현황"
                    bt거래처.Text = SaName("1") & " 선택"
                    gb거래처.Text = SaName("1") & " 조회"
                Else
                    Me.Text = "거래처지출현황"
                End If

            Else
                If WORK = "매출" Then
                    Me.Text = SaName("2") & "매입현황"
                    bt거래처.Text = SaName("2") & " 선택"
                    gb거래처.Text = SaName("2") & " 조회"
                Else
                    Me.Text = "거래처입금현황"
                End If
            End If
        End If
    End Sub

    Private Sub ck개별거래처_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck개별거래처.CheckedChanged
        ' The single-customer box and the range box are always enabled opposite to each other.
        gb거래처.Enabled = ck개별거래처.Checked
        gb출력범위.Enabled = Not ck개별거래처.Checked
        If ck개별거래처.Checked = False Then
            bt인쇄.Enabled = True
            tb거래처시작범위.Focus()
        Else
            ' Printing stays possible in individual mode only if an earlier lookup has already set
            ' mCust above zero.
            If mCust > 0 Then
                bt인쇄.Enabled = True
            Else
                bt인쇄.Enabled = False
            End If
            tb거래처.Focus()
        End If
        rd매출_CheckedChanged(sender, e)
    End Sub


    Private Sub tb거래처범위_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb거래처끝범위.TextChanged, tb거래처시작범위.TextChanged
        ' Trim makes whitespace-only boxes count as empty, so the label appears only when both
        ' ends of the range are blank.
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb거래처전체출력.Visible = True
        Else
            lb거래처전체출력.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The ck오늘 handler does nothing while this is False.
    ''' </summary>
    Dim mDate_YD1 As Boolean
    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If DsRTDB(2) = True Then Exit Sub
        If mDate_YD1 = False Then Exit Sub
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy.MM.dd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy.MM.dd dddd"
        ' MinDate is set before any value is assigned, because a DateTimePicker throws if its
        ' Value falls below MinDate.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate
        If ck오늘.Checked = True Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            ' Takes the first eight characters of the formatted date and appends "01" for the start,
            ' and uses ENDDAY for the end of the same month.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub

    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click

        ' DayOfWeek counts Sunday as 0, and it is read before dt1 changes. For a Wednesday (3),
        ' AddDays(-10) gives the Sunday of the previous week and dt2 becomes the Saturday six days
        ' later.
        Dim li요일 As Integer = dt1.Value.DayOfWeek
        ' A caught exception is discarded, so a failure after dt1 is set leaves dt1 changed and
        ' dt2 unchanged.
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * li요일 - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click

        ' The week runs Sunday to Saturday around x가상시계 rather than the picker. For a Thursday
        ' (4), the range is AddDays(-4) through AddDays(2).
        Dim li요일 As Integer = x가상시계.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * li요일), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - li요일), False, 0))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' AddYears(0) leaves the date unchanged; the first four characters of the formatted
            ' date are joined with "-01-01" and "-12-31" to give the start and end of the year.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' As in bt전월, dt1 moves back a year first, and dt2 is then built from the new dt1, so
            ' both fall in the same earlier year.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

End Class
