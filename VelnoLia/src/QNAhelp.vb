''' <summary>
''' Shows a manual page in the embedded browser and restores, then saves, the window's size and
''' position through a config string. Load calls SET_폼조정 to apply the saved geometry and hide
''' navigation when asked, then navigates to url and shows one of two overlapping favourite buttons.
''' The close box and wait cursor stay until a document completes, navigation fails, or a
''' five-second fallback fires. Callers must set the public fields before showing the form, because
''' Load reads them.
''' </summary>
Public Class QNAhelp

    Public url As String
    ''' <summary>
    ''' When set, SET_폼조정 hides back, forward and home in both the menu and the toolbar, while print
    ''' and favourites remain.
    ''' </summary>
    Public is콘트롤off As Boolean '프로그램에서 직접 사용하는 것
    Public 제목 As String = ""
    Public is직원용 As Boolean

    Dim fmState As String = ""
    Dim default_fmState As String
    ''' <summary>
    ''' Used when nothing is saved under cfg_fmStateR.
    ''' </summary>
    Dim cfg_fmState As String = "0000800600000000"
    Dim cfg_fmStateR As String = "s.frmQNA_help"
    Dim fm초기진행중 As Boolean

    Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    Sub New(ByVal url As String)
        InitializeComponent()
        Me.url = url
    End Sub

    Private Sub frmQNA_help_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Restoring the normal state first makes Height, Width, Top and Left report the restored
        ' bounds, not the maximized or minimized ones.
        Me.WindowState = FormWindowState.Normal '창모드

        ' Fields are height (4), width (4), top (5) and left (5), and SET_폼조정 reads them back at
        ' offsets 1, 5, 9 and 14, so widths and order must change together.
        Dim wsTmp As String = ""
        wsTmp &= drSTR(Me.Height, 4)
        wsTmp &= drSTR(Me.Width, 4)
        wsTmp &= drSTR(Me.Top, 5)
        wsTmp &= drSTR(Me.Left, 5)

        ' fmState still holds the string read at load, so a window that was not moved or resized
        ' writes nothing.
        If fmState = wsTmp Then Exit Sub
        cfg(cfg_fmStateR, wsTmp)

    End Sub

    Private Sub frmQNA_help_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SET_폼조정()

        If is직원용 Then
            Me.Text = "Dr.Web - 직원용 매뉴얼"
        End If

        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = True

        web.Navigate(url)

        ' Pages under top.guideA.asp get no favourite buttons. For other pages, the number after
        ' guideA.asp?code= is padded by STRZERO to five characters and searched for in the saved
        ' list.
        If drAT("top.guideA.asp", url, False) > 0 Then
            bt즐겨찾기On.Visible = False : bt즐겨찾기Off.Visible = False
        Else
            Dim j즐겨찾기 As String = cfgRead("DrHelp_즐겨찾기", "", "").Trim
            Dim nn As Integer = drSPLIT(url, "guideA.asp?code=", 2, 1000)(1)
            If drAT(STRZERO(nn, 5), j즐겨찾기, False) > 0 Then
                bt즐겨찾기On.Visible = True : bt즐겨찾기Off.Visible = False
            Else
                bt즐겨찾기On.Visible = False : bt즐겨찾기Off.Visible = True
            End If
        End If

        If 제목 <> "" Then
            Me.Text += " - " + 제목
        End If

        fm초기진행중 = True

    End Sub

    Private Sub SET_폼조정()

        ' The close box stays hidden until Timer1, Timer2 or NavigateError turns it back on.
        ControlBox = False
        If is콘트롤off Then
            ctm이전.Visible = False
            ctm다음.Visible = False
            ctm홈.Visible = False
            bt이전.Visible = False
            bt다음.Visible = False
        End If

        ' The browser fills the form, so the buttons are raised to draw over it. Both favourite
        ' buttons sit at one spot, so visibility alone decides which one shows.
        bt즐겨찾기Off.BringToFront()
        bt즐겨찾기On.BringToFront()
        bt이전.BringToFront()
        bt다음.BringToFront()
        bt인쇄.BringToFront()

        fmState = cfgRead(cfg_fmStateR, cfg_fmState, "")  '0000800600000000
        If fmState.Trim = "" Then fmState = cfg_fmState
        ' Arguments go top, left, width and height, cut from the offsets that the closing handler
        ' writes.
        F폼조정_독립(Me, CInt(drVAL(SUBS(fmState, 9, 5), True)), CInt(drVAL(SUBS(fmState, 14, 5), True)), CInt(drVAL(SUBS(fmState, 5, 4), True)), CInt(drVAL(SUBS(fmState, 1, 4), True)), False)
        ' 크기,위치   0000500600000000
        default_fmState = SUBS(fmState, 19, 10000000)

    End Sub

    Private Sub ctm이전_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm이전.Click
        bt이전_Click(sender, e)
    End Sub

    Private Sub ctm다음_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm다음.Click
        bt다음_Click(sender, e)
    End Sub

    Private Sub ctm홈_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm홈.Click
        web.GoHome()
    End Sub

    Private Sub bt이전_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이전.Click
        Try
            web.GoBack()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub bt다음_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다음.Click
        Try
            web.GoForward()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False

        web.Focus()
        fm초기진행중 = True
        ControlBox = True

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub web_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles web.DocumentComplete
        web.Focus()
        ' After each completed document, focus, cursor and close box are restored one second
        ' later.
        Timer2.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        web.Focus()
        fm초기진행중 = True
        ControlBox = True

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub web_NavigateError(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateErrorEvent) Handles web.NavigateError
        web.Focus()
        fm초기진행중 = True
        ControlBox = True

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub ctm인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm인쇄.Click
        Dim a As Object
        Dim b As SHDocVw.OLECMDID

        a = ""
        b = SHDocVw.OLECMDID.OLECMDID_PRINTPREVIEW
        ' Opens print preview with a user prompt, and the empty string fills the optional in and
        ' out arguments.
        web.ExecWB(b, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, a, a)
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Call ctm인쇄_Click(sender, e)
    End Sub

    ''' <summary>
    ''' On shows while the page is a favourite, so clicking it removes the page, and clicking Off
    ''' adds it.
    ''' </summary>
    Private Sub bt즐겨찾기On_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt즐겨찾기On.Click
        Call 즐겨찾기_보관하기(False)
    End Sub

    Private Sub bt즐겨찾기Off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt즐겨찾기Off.Click
        Call 즐겨찾기_보관하기(True)
    End Sub

    Private Sub 즐겨찾기_보관하기(ByVal isHere As Boolean)
        Dim q1즐겨찾기 As String = cfgRead("DrHelp_즐겨찾기", "", "").Trim
        Dim nn As Integer = drSPLIT(url, "guideA.asp?code=", 2, 1000)(1)
        ' Every copy of the code is removed first, so adding never duplicates it and removing
        ' leaves none.
        q1즐겨찾기 = STRT(q1즐겨찾기, STRZERO(nn, 5), "")  ' 기존 데이타를 완전제거
        q1즐겨찾기 = STRT(q1즐겨찾기, ",,", ",").Trim(","c)
        If isHere Then
            ' A comma goes only between entries, so an empty list becomes just the padded code.
            If q1즐겨찾기.Length > 0 Then
                q1즐겨찾기 += "," + STRZERO(nn, 5)
            Else
                q1즐겨찾기 += STRZERO(nn, 5)
            End If
        End If

        cfg("DrHelp_즐겨찾기", q1즐겨찾기)

        bt즐겨찾기On.Visible = isHere
        bt즐겨찾기Off.Visible = Not isHere
    End Sub

End Class
