Partial Public Class DeskPaperPermit
    ''' <summary>
    ''' The approval time F승인완료 stores in 승인일: the server clock cut down to its 10-minute step,
    ''' the date as DTOC writes it followed by hours and minutes.
    ''' </summary>
    Private ReadOnly Property NOW10분단위 As String
        Get
            Dim t As Date = config.x서버시계
            t = New Date(t.Year, t.Month, t.Day, t.Hour, (t.Minute \ 10) * 10, 0)
            Return util.DTOC(t, False, 0) & " " & t.ToString("HH:mm")
        End Get
    End Property
End Class
