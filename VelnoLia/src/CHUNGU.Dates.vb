Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' ck오늘_CheckedChanged does nothing while this flag is False, so it controls whether ck오늘 changes reset the
    ''' pickers.
    ''' </summary>
    Dim cbr As Boolean

    Private Sub ck오늘_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles ck오늘.CheckedChanged
        If cbr = False Then Exit Sub

        dt1.Format = DateTimePickerFormat.Custom : dt1.CustomFormat = "yyyy/MM/dd"
        dt2.Format = DateTimePickerFormat.Custom : dt2.CustomFormat = "yyyy/MM/dd"

        ' Both pickers get January 1 of the configured start year as their lower bound. A later
        ' Value below this bound raises an exception, which the button handlers' empty Catch
        ' blocks swallow, leaving the dates as they were.
        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate

        ' Checked gives a one-day range on the real clock's date. Unchecked gives the month
        ' containing config.x가상시계: the first eight characters of its DTOC text plus "01" for the
        ' start, and ENDDAY of that text for the end.
        If ck오늘.Checked = True Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계)))
        End If

    End Sub

    Private Sub bt오늘_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    ''' <summary>
    ''' The range comes from config.x가상시계, not from Today.
    ''' </summary>
    Private Sub bt금월_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt금월.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계)))
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The step back starts from dt1's current value, so each click moves one more month back. dt2
    ''' is computed from the dt1 just set, so the two assignments must stay in this order.
    ''' </summary>
    Private Sub bt전월_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전월.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1)), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value)))
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' DayOfWeek counts Sunday as 0. If dt1 is a Wednesday (dow 3), dt1 moves back 10 days to the
    ''' previous week's Sunday, and dt2 becomes the Saturday six days later.
    ''' </summary>
    Private Sub bt전주_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전주.Click
        Dim dow As Integer = dt1.Value.DayOfWeek

        Try
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1 * dow - 7)))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub bt전일_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전일.Click
        Try
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1)))
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' If config.x가상시계 is a Thursday (dow 4), the range runs from 4 days before it to 2 days after,
    ''' Sunday through Saturday.
    ''' </summary>
    Private Sub bt금주_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt금주.Click
        Dim dow As Integer = config.x가상시계.DayOfWeek

        Try
            dt1.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(-1 * dow)))
            dt2.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(6 - dow)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt금년.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0)), 4) & "-01-01")
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0)), 4) & "-12-31")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' dt2 reads the already-updated dt1, so both dates fall in the same year.
    ''' </summary>
    Private Sub bt전년_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전년.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddYears(-1)), 4) & "-01-01")
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both item-line controls follow the checkbox's Checked state.
    ''' </summary>
    Private Sub ck항목9개고정_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles ck항목9개고정.CheckedChanged
        lb품목줄수.Visible = ck항목9개고정.Checked
        tb품목줄수.Visible = ck항목9개고정.Checked
    End Sub
End Class
