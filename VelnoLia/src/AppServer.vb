Public Class AppServer

    ''' <summary>
    ''' Load sets the background from the color setting, then runs one check at once, so the labels
    ''' are filled before the first 60-second timer tick.
    ''' </summary>
    Private Sub AppServer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg가변창바탕색
        End If

        '-- 로직 --
        tm_1min_홈피서버체크_Tick(sender, e)
    End Sub

    ''' <summary>
    ''' The timer is stopped for the whole check and started again after it, so the next check comes
    ''' a full minute after this one ends.
    ''' </summary>
    Private Sub tm_1min_홈피서버체크_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_1min_홈피서버체크.Tick
        Dim rtn As Boolean
        tm_1min_홈피서버체크.Stop()
        rtn = Service()
        tm_1min_홈피서버체크.Start()
    End Sub

    ''' <summary>
    ''' Each server gets its own Try, so one failing call still lets the others be checked. A label
    ''' shows the first 20 characters of TimeStamp and the first 5 of the HelloWorld reply. Nothing
    ''' here turns a red label or the changed title back.
    ''' </summary>
    Private Function Service() As Boolean
        lb앱서버체크84.Text = "대기 중입니다."
        Dim webClient As New System.Net.WebClient
        webClient.Encoding = System.Text.Encoding.UTF8
        Dim reply1 As String = ""
        Dim reply2 As String = ""
        Try
            Using server84 As New peltefen1446_84_WS_EOrder.WS_EOrder

                lb앱서버체크84.Text = drLEFT(TimeStamp, 20) + " " + drLEFT(server84.HelloWorld, 5)
            End Using
        Catch ex As Exception
            lb앱서버체크84.Text = drLEFT(TimeStamp, 20) + " 오류"
            lb앱서버체크84.ForeColor = System.Drawing.Color.Red
            Text = "오류"
        End Try
        Try
            Using server86 As New peltefen86_1448_WS_EOrder.WS_EOrder

                lb앱서버체크86.Text = drLEFT(TimeStamp, 20) + " " + drLEFT(server86.HelloWorld, 5)
            End Using
        Catch ex As Exception
            lb앱서버체크86.Text = drLEFT(TimeStamp, 20) + " 오류"
            lb앱서버체크86.ForeColor = System.Drawing.Color.Red
            Text = "오류"
        End Try
        Try
            Using server87 As New telvadex_1449_WS_EOrder.WS_EOrder

                lb앱서버체크87.Text = drLEFT(TimeStamp, 20) + " " + drLEFT(server87.HelloWorld, 5)
            End Using
        Catch ex As Exception
            lb앱서버체크87.Text = drLEFT(TimeStamp, 20) + " 오류"
            lb앱서버체크87.ForeColor = System.Drawing.Color.Red
            Text = "오류"
        End Try
        webClient.Dispose()

    End Function

End Class
