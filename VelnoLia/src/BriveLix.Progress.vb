Partial Class BriveLix

    ''' <summary>
    ''' Busy display of a report run: the progress bar shows while True.
    ''' </summary>
    Private Sub 진행표시(ByVal is진행 As Boolean)
        PBar1.Visible = is진행
    End Sub
    Private Sub GroupBox(ByVal is진행 As Boolean)
        진행표시(is진행)
    End Sub

    ''' <summary>
    ''' End of a report run that found no rows: busy display off.
    ''' </summary>
    Private Sub 자료없음진행해제(ByVal is진행 As Boolean)
        진행표시(is진행)
    End Sub

    ''' <summary>
    ''' Caption of the report section being built; no control of this form shows it.
    ''' </summary>
    Private Sub 작업제목표시(ByVal s제목 As String)
    End Sub

    ''' <summary>
    ''' Item-kind display and the daily summary (일계표) run: no body of them is in the sources.
    ''' </summary>
    Private Sub 품목표시구분(ByVal is표시 As Boolean)
    End Sub
    Private Sub 일계표작업()
    End Sub

End Class
