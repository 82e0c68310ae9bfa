Imports System.Threading
''' <summary>
''' Drives a test screen where quick buttons fill the dt1–dt2 date range and the start button runs
''' Calculate on a worker thread. The worker and the UI share idx and bIsEnd: Calculate only
''' advances idx and finally raises bIsEnd. Timer1 polls every 300 ms to move the bar, show the time
''' elapsed since t1 and, once bIsEnd is set, return the screen to idle. IsCancel is the one switch
''' between the running and idle states, and it must run before the thread starts so the counters
''' and the start time are reset first.
''' </summary>
Public Class 진행그래프테스트
    Dim bStart As Boolean = False
    Dim thread1 As Thread

    Dim idx As Integer 'Count To(PBar1.Maximum)
    Dim bIsEnd As Boolean
    Dim t1 As Integer 'StartTime
    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' Clears the designer's placeholder text so the label starts empty.
        Me.lb안내.Text = ""
        '초기화 작업 수행
    End Sub

    Private Sub 진행그래프테스트_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets Calculate, which runs on the worker thread, set the cursor, the label and
        ' PBar1.Maximum directly.
        Control.CheckForIllegalCrossThreadCalls = False
        Me.bStart = True
    End Sub


    Private Sub ck오늘_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If Me.bStart = Nothing Then Exit Sub
        Me.dt1.Format = DateTimePickerFormat.Custom
        Me.dt1.CustomFormat = "yyyy/MM/dd"
        Me.dt2.Format = DateTimePickerFormat.Custom
        Me.dt2.CustomFormat = "yyyy/MM/dd"

        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate

        If ck오늘.Checked Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If

    End Sub

    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            ' Fills in the month that contains x가상시계. Any exception is swallowed, so assignments
            ' already made stay in place.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception

        End Try

    End Sub
    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            ' Steps back from the current dt1, not from the clock, so each click moves one more
            ' month back. dt2 is worked out from the new dt1, so these two lines must stay in this
            ' order.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As Exception

        End Try

    End Sub
    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim t1 As Integer
        t1 = dt1.Value.DayOfWeek

        Try
            ' DayOfWeek counts from Sunday as 0. For a Wednesday (3), AddDays(-10) lands on the
            ' Sunday of the week before, and dt2 becomes the following Saturday.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * t1 - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim t1 As Integer
        t1 = x가상시계.DayOfWeek
        Try
            ' For a Wednesday clock date, t1 is 3, so the range runs from AddDays(-3), a Sunday,
            ' to AddDays(3), a Saturday.
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * t1), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - t1), False, 0))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' Like 전월, this steps back from dt1 so repeated clicks go further back, and dt2 reuses
            ' the year of the new dt1.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt인쇄.Click
        '인쇄

        IsCancel(True)
        ' A new thread is created on every start, because a thread object cannot be restarted.
        thread1 = New Thread(AddressOf Calculate)
        thread1.Start()

    End Sub
    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt종료.Click
        ' Trim is needed because the designer pads the text with leading spaces, while IsCancel
        ' sets it without them.
        If Me.bt종료.Text.Trim = "종료" Then
            Me.Close()
            Exit Sub
        Else
            ' When the button reads 취소, it stops the worker and resets the screen to idle.
            thread1.Abort()
            IsCancel(False)
        End If

    End Sub

    Private Sub Calculate()
        Dim i As Integer

        Me.Cursor = Cursors.WaitCursor
        PBar1.Maximum = 2000
        ' Runs 2000 steps, so idx ends at 2000 and fills the bar.
        For i = 0 To PBar1.Maximum - 1
            idx = idx + 1
            Me.lb안내.Text = "0.00초입니다..." & idx
        Next
        ' Only signals completion. Timer1_Tick notices it and does the UI reset.
        bIsEnd = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowState()
        Dim elapsed As Integer = ToSECOND(DateAndTime.Now) - t1
        If elapsed > 0 Then
            lbTIME.Text = ToTIME(elapsed, False)
        End If

        If bIsEnd Then
            ' Stops the timer before the modal box appears, so later ticks cannot show the message
            ' again.
            IsCancel(False)
            MsgBox("처리되었습니다!")
            Exit Sub
        End If


    End Sub

    Private Sub ShowState()
        ' Skips the update when idx exceeds the maximum, because setting Value above Maximum
        ' throws.
        If PBar1.Maximum <= 0 Or idx > PBar1.Maximum Then Exit Sub
        PBar1.Value = idx
        ' For example, an idx of 500 out of 2000 gives 25%.
        lbPer.Text = ROUND((PBar1.Value / PBar1.Maximum) * 100, 1) & "%"
    End Sub

    Private Sub IsCancel(ByVal _bStart As Boolean)
        ' Clears any completion flag left from a previous run before the timer is enabled, so a
        ' new run does not end at once.
        bIsEnd = False
        Timer1.Enabled = _bStart

        Me.bt인쇄.Enabled = Not _bStart
        If _bStart Then
            t1 = ToSECOND(DateAndTime.Now)
            bt종료.Text = "취소"
            lb안내.Text = "----------------------------------"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종료"
            lb안내.Text = ""
        End If
        ' Resetting idx here makes the bar return to 0 both when a run starts and when it stops.
        idx = 0
        ShowState()

    End Sub

    
End Class
