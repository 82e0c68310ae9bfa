Option Explicit On 

Imports System
Imports System.Data.SqlClient


''' <summary>
''' Handles clicks on a task bar notifier held in a WithEvents field. A click on the notifier
''' restores the base form and gives it focus. A text click is first checked against that same
''' notifier before it is handled.
''' </summary>
Public Class clsTaskBarObj
#Region "Windows 프로그램 개체 정의... 클래스에서 다루는 대상 프로그램의 프레임"
    Private WithEvents taskbarNotifier1 As ClsTaskBarNotifier  '상태바 데이터와 내용을 가진 개체

    Private msgCaption As String  '상태바에 표시할 제목

    Private BaseForm As System.Windows.Forms.Form  '기준 폼 - 복귀용
    Private SendForm As System.Windows.Forms.Form  '상태바 메세지 발신된 폼

    Private Sub Click(ByVal sender As Object,
                      ByVal e As System.EventArgs) Handles taskbarNotifier1.Click
        '상태바 표시개체를 클릭하면 해당 프로그램 프레임으로 복귀

        If Not BaseForm Is Nothing Then
            ' The base form is set back to Normal before Focus, so a minimized form is shown again
            ' before it is activated.
            BaseForm.WindowState = FormWindowState.Normal
            BaseForm.Focus()  '어플 활성화
        End If
    End Sub

    Private Sub taskbarNotifier1_TextClick(ByVal sender As Object,
                                           ByVal e As System.EventArgs) Handles taskbarNotifier1.TextClick
        '상태바 표시개체 항목 클릭
        Dim swf As ClsTaskBarNotifier = CType(sender, ClsTaskBarNotifier)
        If swf.Equals(taskbarNotifier1) Then
            Dim url As String = msgCaption
        End If
    End Sub

    ''' <summary>
    ''' Shows the notifier at the bottom right of the screen with pTitle and pText for pShowMs
    ''' milliseconds. pCaption is kept for a text click; pForm is the form a click returns to.
    ''' </summary>
    Public Sub New(ByVal pCaption As String, ByVal pTitle As String, ByVal pText As String, ByVal pShowMs As Integer, ByVal pForm As System.Windows.Forms.Form)
        msgCaption = pCaption
        BaseForm = pForm
        SendForm = pForm

        taskbarNotifier1 = New ClsTaskBarNotifier
        taskbarNotifier1.Text = pTitle
        taskbarNotifier1.lbText.Text = pTitle & vbCrLf & pText
        Dim wa As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        taskbarNotifier1.Location = New System.Drawing.Point(wa.Right - taskbarNotifier1.Width, wa.Bottom - taskbarNotifier1.Height)
        taskbarNotifier1.Show()

        Dim t As New System.Windows.Forms.Timer
        t.Interval = Math.Max(1, pShowMs)
        AddHandler t.Tick, Sub(s As Object, e As System.EventArgs)
                               t.Stop() : t.Dispose()
                               If Not taskbarNotifier1.IsDisposed Then taskbarNotifier1.Close()
                           End Sub
        t.Start()
    End Sub
#End Region

End Class
