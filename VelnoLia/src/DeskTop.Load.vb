Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' m화면배치 holds the layout string to compare against when closing, and guy names the setting that
    ''' cfg writes it under.
    ''' </summary>
    Dim m화면배치 As String, guy As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("DeskTop.guy")

    Private Sub DeskTop_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If xID = "galvevel" Then Me.Close()
        If xJIGWON = "관리자" Then
            F독립폼관리(New Desk서비스메신저, "", False, False)
            Dim T As String = ""

            T = cfgRead(파일_로그인동작, 섹션_알림설정, "")

            Dim 이전내용 = SUBS(T, 19, 10000000)
            Call createFp거래처S(sender, e)
            Call createFp계산서S(sender, e)
        ElseIf xJIGWON = "직원" Then
            Call createFp거래처S(sender, e)
            ' Staff get only the customer list, and both this window and the main form start
            ' minimized.
            Me.WindowState = FormWindowState.Minimized
            config.n메인폼.WindowState = FormWindowState.Minimized
        End If
    End Sub

    Private Sub DeskTop_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        NotifyIcon1.Visible = False
        ' Hiding the tray icon before disposing it takes it out of the notification area right
        ' away.
        NotifyIcon1.Dispose()
    End Sub

    Private Sub DeskTop_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring to Normal first means the saved size and position are the normal bounds, not
        ' those of a minimized or maximized window.
        Me.WindowState = FormWindowState.Normal

        ' The layout is packed field by field at the widths given to drSTR: height, width, top,
        ' left, every column of each sheet, the splitter distance and a one-character flag.
        ' Reading it back depends on this order and on each sheet's column count.
        Dim T As String = ""
        T &= drSTR(Me.Height, 4)
        T &= drSTR(Me.Width, 4)
        T &= drSTR(Me.Top, 5)
        T &= drSTR(Me.Left, 5)

        Dim i As Integer
        For i = 0 To Me.Fp거래처S.Columns.Count - 1
            T &= drSTR(Me.Fp거래처S.Columns(i).Width, 3)
        Next
        For i = 0 To Me.Fp최근거래S.Columns.Count - 1
            T &= drSTR(Me.Fp최근거래S.Columns(i).Width, 3)
        Next
        For i = 0 To Me.Fp품목S.Columns.Count - 1
            T &= drSTR(Me.Fp품목S.Columns(i).Width, 3)
        Next
        For i = 0 To Me.Fp용지S.Columns.Count - 1
            T &= drSTR(Me.Fp용지S.Columns(i).Width, 3)
        Next
        For i = 0 To Me.Fp메신저S.Columns.Count - 1
            T &= drSTR(Me.Fp메신저S.Columns(i).Width, 3)
        Next
        For i = 0 To Me.Fp계산서S.Columns.Count - 1
            T &= drSTR(Me.Fp계산서S.Columns(i).Width, 3)
        Next

        T &= drSTR(SplitContainer1.SplitterDistance, 4)

        T &= StrIF(ctm통화기록표시.Checked, "1", "0")

        ' The setting is written only when the layout differs from m화면배치.
        If m화면배치 <> T Then
            cfg(guy, T)
        End If

        Me.Hide()
        Me.NotifyIcon1.Visible = True
        ' Cancelling the close keeps the form alive, hidden behind the tray icon.
        e.Cancel = True
    End Sub

End Class
