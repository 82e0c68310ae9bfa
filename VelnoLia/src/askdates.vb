Option Strict Off
Option Explicit On
''' <summary>
''' Collects a date range in dt1 and dt2 and closes with OK when the confirm button is clicked. On
''' load, both pickers get one minimum date, taken from p최소날짜 or else built from svSTARTYEAR.
''' Ticking ck오늘 fills both pickers with today, and clearing it resets dt1 to the first of the month
''' taken from x가상시계.
''' </summary>
Public Class askDates

    Public p최소날짜 As String = ""
    Public auto오늘체크기능 As Boolean = True
    Public auto당월끝일 As Boolean = False

    Private Sub askDates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If p최소날짜 = "" Then
            dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01" & "-01")
        Else
            dt1.MinDate = CTOD(p최소날짜)
        End If

        dt2.MinDate = dt1.MinDate

        ck오늘.Visible = auto오늘체크기능


        If lb안내.Text = "취소로 하시면 해당액을 체크하지 않습니다." Then
            lb안내.Text = ""
        End If

    End Sub

    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged

        If ck오늘.Checked = True Then

            dt1.Value = Today()
            dt2.Value = Today()

        Else

            Dim sDate As String = drLEFT(DTOC(x가상시계, False, 0), 8) & "01"

            ' The dates are compared as strings, and the reset is skipped when that month start
            ' lies before dt1.MinDate, because a picker value below its minimum throws.
            If sDate >= DTOC(dt1.MinDate, False, 0) Then
                dt1.Value = CTOD(sDate)
                If auto당월끝일 Then
                    dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
                End If
            End If

        End If

    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
