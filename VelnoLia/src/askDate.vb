Public Class askDate

    '-- 최소 날짜
    Public p최소날짜 As String = ""
    '-- 날짜 체크 실행
    Public auto오늘체크기능 As Boolean = True
    '-- 자동으로 당월 끝일 산출
    Public auto당월끝일 As Boolean = False

    ''' <summary>
    ''' The minimum date comes from p최소날짜 when the caller set it. Otherwise it is January 1 of the
    ''' configured start year.
    ''' </summary>
    Private Sub askDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If p최소날짜 = "" Then
            dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) + "-01-01")
        Else
            dt1.MinDate = CTOD(p최소날짜)
        End If
        ' The label is cleared only when it holds this exact hint, so text set by the caller is
        ' kept.
        If lb안내.Text = "화살표 키 이용 년월 이동" Then lb안내.Text = ""
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
