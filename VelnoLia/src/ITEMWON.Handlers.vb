Partial Public Class ITEMWON

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region



#Region "titles..."

    ''' <summary>
    ''' When True, bt품목선택_Click sends empty name and spec to ITEMEDIT instead of the text box
    ''' contents; the Enter handlers set it False before searching, and every search sets it True
    ''' again.
    ''' </summary>
    Private yyq As Boolean 'TYPE=1/2
#End Region

#Region " Item 선택 "
    Private Sub bt품목선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목선택.Click
        ''ITEM SELECT
        '  바로  인쇄는  유령항목이 되면  안 된다.

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lv복수품목.Focus()
        Dim kk, k품명 As String
        ' After any search yyq stays True, so a later button click ignores the typed text until
        ' Enter is pressed in one of the text boxes.
        If Me.yyq Then
            k품명 = ""
            kk = ""
        Else
            k품명 = Me.tb품명.Text
            kk = Me.tb규격.Text
        End If

        Dim arr() As String

        arr = ITEMEDIT(0, k품명, kk, False, Me.yyq, False, False, 0, "")
        n선택품목코드 = CInt(arr(0))
        ' Set whether or not an item came back.
        Me.yyq = True 'Type=2
        ' With zero or less the list, the text boxes and bt인쇄 keep their previous state.
        If n선택품목코드 > 0 Then

            Me.tb품명.Text = arr(1)
            k품명 = arr(1)
            Me.tb규격.Text = arr(2)
            kk = arr(2)

            Me.bt인쇄.Enabled = True
            ' The list always ends up with one checked row: name, spec, unit read through
            ' ItemRead, then the item number.
            Me.lv복수품목.Items.Clear()
            Me.lv복수품목.Items.Add(k품명)
            Me.lv복수품목.Items(0).SubItems.Add(kk)
            Me.lv복수품목.Items(0).SubItems.Add(ItemRead("수량단위", n선택품목코드, False, False))
            Me.lv복수품목.Items(0).SubItems.Add(n선택품목코드)
            Me.lv복수품목.Items(0).Checked = True

            Me.bt인쇄.Focus()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub


    Private Sub tb품명_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves from name to spec when spec is editable; otherwise it searches straight
            ' away with the typed name.
            If tb규격.Enabled Then
                tb규격.Focus()
            Else

                Me.yyq = False 'Type=1
                Call bt품목선택_Click(sender, e)
            End If

        End If
    End Sub

    Private Sub tb규격_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.yyq = False
            Call bt품목선택_Click(sender, e)

        End If
    End Sub

#End Region

#Region " CONFIG / 초기화 "

    Private Sub cb출력양식_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb출력양식.SelectedIndexChanged
        If Not Me.yyt Then
        Else
            ' The 1-based position is passed to cfg, so the first entry sends 1, and the result is
            ' kept in n출력양식.
            Me.n출력양식 = cfg(CS_PRT3, cb출력양식.SelectedIndex + 1) '출력양식
        End If

    End Sub

    Private Sub ITEMWON_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Escape closes the form; other keys are ignored.
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub tb품명_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb규격.GotFocus, tb품명.GotFocus

        ' 1 selects Hangul input and 2 selects Alpha; any other value leaves the input mode as it
        ' was.
        Select Case cfgFHAN_ON2
            Case 1
                CType(sender, Control).ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                CType(sender, Control).ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub


    Private Sub 모달창_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        x모달창카운트 = x모달창카운트 - 1
    End Sub

#End Region
#Region "양식변경..."
    Private Sub bt양식변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt양식변경.Click

        Dim fm As frm양식변경 = New frm양식변경(46)
        ' ShowDialog blocks this form until the layout dialog closes.
        fm.ShowDialog()
        fm.Dispose()


    End Sub

#End Region

#Region "화면설정..."
    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged

    End Sub

    Private Sub ck오늘_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If Not Me.is로드완료 Then Exit Sub

        'The month that is displayed by DateTimePicker.
        Me.dt1.Format = DateTimePickerFormat.Custom
        Me.dt1.CustomFormat = "yyyy년MM월dd일"
        Me.dt2.Format = DateTimePickerFormat.Custom
        Me.dt2.CustomFormat = "yyyy년MM월dd일"

        ' MinDate is set before Value because a Value earlier than MinDate raises an exception.
        Me.dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "-01-01")
        Me.dt2.MinDate = Me.dt1.MinDate

        ' Checked gives a one-day range on the real current date; unchecked gives the month of
        ' x가상시계, from day 01 to the day ENDDAY returns.
        If ck오늘.Checked Then

            Me.dt1.Value = Today
            Me.dt2.Value = Today
        Else
            Me.dt1.Value = CTOD(drLEFT(DTOC(x가상시계), 8) + "01")
            Me.dt2.Value = CTOD(ENDDAY(DTOC(x가상시계)))
        End If
    End Sub

    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        Me.dt1.Value = Today
        Me.dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            ' Any exception, for example a date below MinDate, is swallowed and the pickers keep
            ' their old values.
            Me.dt1.Value = CTOD(drLEFT(DTOC(x가상시계), 8) + "01")
            Me.dt2.Value = CTOD(ENDDAY(DTOC(x가상시계)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try

            ' dt2 is computed from the already updated dt1, so this line must run first.
            Me.dt1.Value = CTOD(drLEFT(DTOC(Me.dt1.Value.AddMonths(-1)), 8) + "01")
            Me.dt2.Value = CTOD(ENDDAY(DTOC(Me.dt1.Value)))


        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click

        ' DayOfWeek counts Sunday as 0; on a Wednesday j is 3, so dt1 moves back 10 days to the
        ' Sunday of the previous week and dt2 becomes that Saturday.
        Dim j As Integer = Me.dt1.Value.DayOfWeek
        Try
            Me.dt1.Value = CTOD(DTOC(Me.dt1.Value.AddDays(((-1 * j) - 7))))
            Me.dt2.Value = Me.dt1.Value.AddDays((6))


        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Steps back one day from the current start and makes it a one-day range.
            Me.dt1.Value = CTOD(DTOC(Me.dt1.Value.AddDays((-1))))
            Me.dt2.Value = Me.dt1.Value

        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click
        ' Gives Sunday to Saturday around x가상시계; on a Friday j is 5, so the range runs from 5 days
        ' back to 1 day ahead.
        Dim j As Integer = x가상시계.DayOfWeek
        Try

            Me.dt1.Value = CTOD(DTOC(x가상시계.AddDays((-1 * j))))
            Me.dt2.Value = CTOD(DTOC(x가상시계.AddDays((6 - j))))

        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            Me.dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0)), 4) + "-01-01")
            Me.dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0)), 4) + "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' dt2 on the next line reads this new dt1, so the order matters.
            Me.dt1.Value = CTOD(drLEFT(DTOC(Me.dt1.Value.AddYears(-1)), 4) + "-01-01")
            Me.dt2.Value = CTOD(drLEFT(DTOC(Me.dt1.Value), 4) + "-12-31")

        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim hj As QNAhelp = New QNAhelp
        hj.url = url_Help(1417)

        ' Show is non-modal, so the help window stays open beside this form.
        hj.Show()
    End Sub

#End Region

    Private Sub ck옵션_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck계정색상표시.CheckedChanged, ck현장인쇄.CheckedChanged, ck거래내역없어도인쇄.CheckedChanged, ck단가.CheckedChanged, ck금액표시.CheckedChanged
        If Not Me.is로드완료 Then Exit Sub

        Dim k As Integer

        ' Every control in a옵션체크목록 is recolored, not only the sender: blue when checked, black
        ' otherwise.
        For k = 0 To UBound(Me.a옵션체크목록)
            If Me.a옵션체크목록(k).Checked Then
                Me.a옵션체크목록(k).ForeColor = Color.Blue
            Else
                Me.a옵션체크목록(k).ForeColor = Color.Black
            End If
        Next
    End Sub




End Class
