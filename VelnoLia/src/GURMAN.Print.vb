Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports VelnoLia.DBjobs
Imports VelnoLia.DrCodes
Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

#Region "멀티스레드버전 멤버"
    ''' <summary>
    ''' Created anew for each print and aborted by the stop button.
    ''' </summary>
    Private m인쇄스레드 As System.Threading.Thread
    ''' <summary>
    ''' Progress count that F진행표시 copies into PBar1, reset to 0 by every F실행상태설정 call.
    ''' </summary>
    Private m진행수 As Integer
    Private m복수거래처출력 As Boolean
    ''' <summary>
    ''' Start time in seconds, the base for the elapsed time shown by the tick.
    ''' </summary>
    Private m시작초 As Integer
    Private uqo As Integer
    Private uqp As Integer

    Private Sub bt종료_Click(sender As Object, e As EventArgs) Handles bt종료.Click
        ' The button text tells the state: "닫기" means idle, so anything else means a job is
        ' running.
        If bt종료.Text.Trim = "닫기" Then
            Me.Close()
        Else
            m인쇄스레드.Abort()
            F실행상태설정(False)
        End If
    End Sub

    Private Sub T1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        F진행표시()
        ' For example, a start at second 100 and a tick at second 165 shows 65 seconds.
        Dim tSec As Integer = util.ToSECOND(Now) - m시작초
        If tSec > 0 Then
            lbTIME.Text = util.ToTIME(tSec, False)
        End If
        If m복수거래처출력 = True Then
            ' The timer is stopped and m복수거래처출력 is cleared before ShowDialog blocks, so a later tick
            ' cannot show the window twice.
            F실행상태설정(False)
            m복수거래처출력 = False
            If is모달폼 = True Then
                m출력폼.MinimizeBox = False
                m출력폼.ShowDialog()
            Else
                ' The window becomes an MDI child only when the 창초기화 setting is 0.
                If util.cfg숫자("창초기화", util.Require, "") = 0 Then m출력폼.MdiParent = config.n메인폼
                m출력폼.Show()
            End If
        End If
    End Sub

    Private Sub F진행표시()
        ' This skips a zero maximum, which would divide by zero, and a value above the maximum,
        ' which ProgressBar rejects; 37 of 120 shows 30.8%.
        If PBar1.Maximum <= 0 Or m진행수 > PBar1.Maximum Then Exit Sub
        PBar1.Value = m진행수
        lbPer.Text = util.ROUND(CDec(PBar1.Value / PBar1.Maximum * 100), 1) & "%"
    End Sub

    Private Sub F실행상태설정(isRunning As Boolean)
        Timer1.Enabled = isRunning
        bt인쇄.Enabled = Not isRunning
        bt복수거래처선택.Enabled = Not isRunning
        gb출력양식.Enabled = Not isRunning
        gb소계조건.Enabled = Not isRunning
        gb출력조건.Enabled = Not isRunning
        gb출력기간.Enabled = Not isRunning
        gb거래처입력.Enabled = Not isRunning
        gb원장하단문구인쇄.Enabled = Not isRunning
        lv복수거래처.Enabled = Not isRunning
        If isRunning = True Then
            m시작초 = util.ToSECOND(Now)
            m복수거래처출력 = False
            bt종료.Text = "중단"
        Else
            Cursor = Cursors.Arrow
            bt종료.Text = "닫기"
            tb거래처.Focus()
        End If
        F라이트제한()
        m진행수 = 0
        F진행표시()
    End Sub

    Private Sub bt인쇄_Click(sender As Object, e As EventArgs) Handles bt인쇄.Click

        uos = util.DTOC(dt1.Value, False, 0)
        uot = util.DTOC(dt2.Value, False, 0)
        ' When this table name is not in config.x전체테이블, the start date is moved back before
        ' printing.
        Dim tSTR As String = config.FD & util.drLEFT(uos, 2)
        If util.StrASCAN(config.x전체테이블, tSTR) = -1 Then
            MsgBox("선택된 기간내 매출자료가 없습니다" & vbCrLf &
                   "전체기간의 매출내역을 출력합니다", vbInformation, "DrNET작지")
            uos = util.cYY(config.x가상시계.Year) & config.MD시작
        End If

        If config.DemoCheck(uos, uot, uqo, uqp, True) = False Then Exit Sub

        ' Layout 6 is allowed only when VIP유료 or F특수업종(24) is true; otherwise the first layout is
        ' used.
        If Not (VIP유료(False) Or F특수업종(24)) Then
            If m출력양식 = 6 Then
                MsgBox("영수증기능은 지원하지않는 기능입니다.")
                cb출력양식.SelectedIndex = 0
                m출력양식 = cb출력양식.SelectedIndex + 1
            End If
        End If

        Dim is관리 As Boolean = config.MAINWORK = "관리"
        Dim 지원양식() As Integer = {1, 4, 5}
        ' In 관리 mode only layouts 1, 4 and 5 are allowed; any other layout switches to layout 4
        ' and returns without printing.
        If is관리 And util.ASCAN(지원양식, m출력양식) = -1 Then
            MsgBox("관리작업에서는 매출1,매출2(2개폼),판매5 양식만 지원합니다.")
            cb출력양식.SelectedIndex = 3
            m출력양식 = cb출력양식.SelectedIndex + 1
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        F실행상태설정(True)

        m출력폼 = New frmPRINT

        ' The print window is registered in config.al독립폼 before the worker starts.
        config.al독립폼.Add(New Object() {m출력폼, ""})
        m인쇄스레드 = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf F인쇄작업))
        m인쇄스레드.Start()
    End Sub
#End Region

End Class
