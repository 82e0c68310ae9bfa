''' <summary>
''' Preview window that owns a caller-supplied PrintDocument. It handles zoom, paging, the print
''' range and the page or printer settings. In e-mail or SMS mode it starts the matching send
''' routine once, shortly after the window is shown.
''' </summary>
Public Class frmPREVIEW
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Left/up and right/down pairs share the same value, so the same command works for vertical
    ''' and horizontal scrolling; only the page and line commands are sent by this form.
    ''' </summary>
    Public Enum ScrollBarCommands
        '가로/세로 스크롤 Commands
        SB_LINELEFT = 0
        SB_LINEUP = 0
        SB_LINERIGHT = 1
        SB_LINEDOWN = 1
        SB_PAGELEFT = 2
        SB_PAGEUP = 2
        SB_PAGERIGHT = 3
        SB_PAGEDOWN = 3
        SB_THUMBPOSITION = 4
        SB_THUMBTRACK = 5
        SB_TOP = 6
        SB_LEFT = 6
        SB_BOTTOM = 7
        SB_RIGHT = 7
        'The end of scroll notification.
        SB_ENDSCROLL = 8
    End Enum

    ''' <summary>
    ''' PD must be set by the caller before the form loads; Load and Draw read it directly, and a
    ''' failure there is reported by the Load handler's Catch block.
    ''' </summary>
    Public PD As System.Drawing.Printing.PrintDocument
    Public PS As System.Drawing.Printing.PrinterSettings
    ''' <summary>
    ''' PP is the object the page setup dialog edits in place, and it becomes PD's default page
    ''' settings only when the dialog returns OK.
    ''' </summary>
    Public PP As System.Drawing.Printing.PageSettings
    ''' <summary>
    ''' When True, printing starts from config.PageStart by presetting config.Page.
    ''' </summary>
    Public is중간범위인쇄 As Boolean
    Public isPDF작성only As Boolean
    ''' <summary>
    ''' Decides which of the print and mail buttons stays enabled, and makes Timer1 open the mail
    ''' dialog right after the window is shown.
    ''' </summary>
    Public is이메일 As Boolean
    Public p이메일거래처 As Integer
    ''' <summary>
    ''' When True and is이메일 is False, Timer1 runs SMS문자_발송 right after the window is shown.
    ''' </summary>
    Public is문자발송 As Boolean
    Public p상호 As String
    Public p휴대폰 As String
    Public p지점이동공급자 As String
    Public n거래처별_복수공급자 As Integer
    Public p문서명 As String
    ''' <summary>
    ''' Applied to PD before the first draw, and also chooses the width divisor and the second zoom
    ''' mode in cbZoom_SelectedIndexChanged.
    ''' </summary>
    Public isLandScape As Boolean
    ''' <summary>
    ''' Shown as a millimetre label; zero or a negative value leaves the label empty.
    ''' </summary>
    Public pWidth As Integer

    Public autoCenter As Boolean

    Public nOutMargV As Double
    Public nOutMargH As Double
    Public nOutMargB As Double

    Public Declare Auto Function SendMessage Lib "user32.dll" ( _
    ByVal hWnd As IntPtr, _
    ByVal msg As Integer, _
    ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' KeyPreview lets frmPREVIEW_KeyDown see F2 and Escape even when a child control has focus.
    ''' </summary>
    Private Sub frmPREVIEW_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, btEnd, btFirst, btNext, btPage, btPrev, btPrintExit, bt메일, bt취소)
        End If
        ' Indexes 0 and 1 are fit modes computed from the window size; their text is never parsed.
        ' Indexes 2 and up are parsed from the text, so new entries must keep the "N %" form.
        cbZoom.Items.Add("100 %")
        cbZoom.Items.Add("200 %")
        cbZoom.Items.Add("300 %")
        cbZoom.Items.Add("400 %")
        cbZoom.Items.Add("500 %")
        cbZoom.Items.Add("600 %")
        cbZoom.Items.Add("800 %")
        cbZoom.Items.Add("1000 %")
        cbZoom.Items.Add("1200 %")
        ' Setting the index raises cbZoom_SelectedIndexChanged, so the first fit-to-width zoom is
        ' applied here, during Load.
        cbZoom.SelectedIndex = 0

        If Me.pWidth > 0 Then
            Me.lbWidth.Text = Me.pWidth & "mm"
        Else
            Me.lbWidth.Text = ""
        End If

        Me.tb시작페이지.Text = 1

        ' If PD is unusable, the error is shown and tm오류창닫기 closes the window about half a second
        ' later instead of leaving an empty preview.
        Try
            PrintPreviewControl1.StartPage = 0
            PD.DefaultPageSettings.Landscape = Me.isLandScape
            Draw()

        Catch ex As Exception
            MsgBox("미리보기 실패" _
             & vbLf & "프린터 설치 여부 또는" _
             & vbLf & "프린트 설정을 점검하세요", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "경고")
            Me.tm오류창닫기.Enabled = True
        End Try

        ' E-mail mode disables printing. Every other mode, including SMS, disables the mail
        ' button.
        If Me.is이메일 Then
            btPrintExit.Enabled = False
        Else
            bt메일.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Assigning the document makes the preview control render its pages again; the title shows the
    ''' printer in use.
    ''' </summary>
    Public Sub Draw()
        Me.Text = "[DR.Preview] " & PD.PrinterSettings.PrinterName
        PrintPreviewControl1.Document = PD

    End Sub

    ''' <summary>
    ''' Called after the page settings change and just before Draw, so config.Page is back at 0 when
    ''' the pages are rendered again.
    ''' </summary>
    Public Sub tDrInit()
        config.Page = 0
    End Sub

    ''' <summary>
    ''' F2 also reaches this through both key handlers, but only while the button is enabled.
    ''' </summary>
    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrintExit.Click
        PrtDlg.Document = PD
        If PrtDlg.ShowDialog() = DialogResult.OK Then
            ' For example, with a range print from page 3, config.Page is preset to 2; a start of
            ' 1 leaves config.Page as it is.
            If is중간범위인쇄 And config.PageStart > 1 Then
                config.Page = config.PageStart - 1
            End If
            ' The window closes only when Print returns normally; an exception shows its full text
            ' and keeps the preview open.
            Try
                PD.Print()
                Me.Close()
            Catch exc As Exception
                MessageBox.Show(exc.ToString)
            End Try
        End If
    End Sub
    Private Sub btPrinterInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim PrintDialog As New PrintDialog
        PrintDialog.Document = PD
        PrintDialog.PrinterSettings = Me.PS

        Dim res As DialogResult = PrintDialog.ShowDialog()

        If res = DialogResult.OK Then
            PD.PrinterSettings = Me.PS
            PD.DefaultPageSettings = Me.PS.DefaultPageSettings

            tDrInit()

            Draw()
        End If
    End Sub

    ''' <summary>
    ''' PP is passed to the dialog so the user's edits land in it, and it is copied into PD only on
    ''' OK.
    ''' </summary>
    Private Sub btPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPage.Click
        Dim PagSetDialog As New PageSetupDialog
        PagSetDialog.Document = PD
        PagSetDialog.PageSettings = PP
        Dim res As DialogResult = PagSetDialog.ShowDialog()

        If res = DialogResult.OK Then
            PD.DefaultPageSettings = PP

            tDrInit()
            Draw()

        End If
    End Sub

    ''' <summary>
    ''' Fit modes divide the window size by fixed constants. For example, a portrait form 1624
    ''' pixels wide gives 1624 / 812 = 2.0 at index 0. Other entries use Val, so "300 %" gives 300 /
    ''' 100 = 3.0.
    ''' </summary>
    Private Sub cbZoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbZoom.SelectedIndexChanged
        Select Case cbZoom.SelectedIndex
            Case 0
                If Not isLandScape Then
                    PrintPreviewControl1.Zoom = Me.Size.Width / 812
                Else
                    PrintPreviewControl1.Zoom = Me.Size.Width / 1150
                End If
            Case 1
                If Not isLandScape Then
                    PrintPreviewControl1.Zoom = Me.Size.Height / 1200
                Else
                    ' Landscape index 1 lets the control size the page itself. Choosing any other
                    ' entry sets Zoom, which turns AutoZoom off again.
                    PrintPreviewControl1.AutoZoom = True
                End If
            Case Else
                PrintPreviewControl1.Zoom = Val(cbZoom.Text) / 100
        End Select

        PrintPreviewControl1.Focus()
    End Sub

    ''' <summary>
    ''' Toggles between the two fit modes; any other zoom goes back to index 0.
    ''' </summary>
    Private Sub PrintPreviewControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewControl1.DoubleClick
        If cbZoom.SelectedIndex = 0 Then
            cbZoom.SelectedIndex = 1
        Else
            cbZoom.SelectedIndex = 0
        End If

        PrintPreviewControl1.Focus()
    End Sub


    Private Sub btFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFirst.Click
        PrintPreviewControl1.StartPage = 0
        lbPage.Text = (PrintPreviewControl1.StartPage + 1) & " of " & config.TotalPage
        PrintPreviewControl1.Focus()
    End Sub
    Private Sub btEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEnd.Click
        ' StartPage is zero-based, so the last page of 5 is StartPage 4, shown as "5 of 5".
        PrintPreviewControl1.StartPage = config.TotalPage - 1
        lbPage.Text = (PrintPreviewControl1.StartPage + 1) & " of " & config.TotalPage
        PrintPreviewControl1.Focus()
    End Sub
    Private Sub btNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNext.Click
        ' No upper bound is checked here, unlike btPrev_Click, which stops at 0.
        PrintPreviewControl1.StartPage += 1
        lbPage.Text = (PrintPreviewControl1.StartPage + 1) & " of " & config.TotalPage
        PrintPreviewControl1.Focus()
    End Sub
    Private Sub btPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrev.Click
        If PrintPreviewControl1.StartPage > 0 Then
            PrintPreviewControl1.StartPage -= 1
            lbPage.Text = (PrintPreviewControl1.StartPage + 1) & " of " & config.TotalPage
        End If
    End Sub
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The page label is rebuilt on every repaint. The end-page box follows config.TotalPage only
    ''' until the user has validated either range box.
    ''' </summary>
    Private Sub PrintPreviewControl1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PrintPreviewControl1.Paint
        lbPage.Text = (PrintPreviewControl1.StartPage + 1) & " of " & config.TotalPage
        If m종료페이지수정 = False Then
            tb종료페이지.Text = config.TotalPage
        End If
    End Sub

    ''' <summary>
    ''' These key cases also run after ProcessCmdKey, which returns False and so lets the keys
    ''' through.
    ''' </summary>
    Private Sub PrintPreviewControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrintPreviewControl1.KeyDown
        If e.KeyCode = Keys.PageDown Then
            btNext_Click(sender, e)
        ElseIf e.KeyCode = Keys.PageUp Then
            btPrev_Click(sender, e)
        ElseIf e.KeyCode = Keys.Home Then
            btFirst_Click(sender, e)
        ElseIf e.KeyCode = Keys.End Then
            btEnd_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            'Scroll up
            SendMessage(PrintPreviewControl1.Handle, 277, ScrollBarCommands.SB_PAGEUP, 0)
        ElseIf e.KeyCode = Keys.Down Then
            'Scroll down
            SendMessage(PrintPreviewControl1.Handle, 277, ScrollBarCommands.SB_PAGEDOWN, 0)
        ElseIf e.KeyCode = Keys.F2 Then
            If btPrintExit.Enabled Then
                btPrint_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus is taken first so the preview keeps receiving keys and wheel messages.
    ''' </summary>
    Private Sub PrintPreviewControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewControl1.Click
        PrintPreviewControl1.Focus()
        ' Mouse buttons page in PrintPreviewControl1_MouseUp.
    End Sub

    Private Sub tb종료페이지_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb종료페이지.LostFocus
        tb종료페이지_Validated1(sender, e)
    End Sub
    Private Sub tb종료페이지_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        tb종료페이지_Validated1(sender, e)
    End Sub

    ''' <summary>
    ''' Runs when the start box loses focus and, through tb종료페이지_LostFocus, when the end box does.
    ''' OrElse keeps the numeric comparison from running on non-numeric text. For example, with 5
    ''' pages, a start of "7" becomes 1 and an end of "abc" becomes 5.
    ''' </summary>
    Private Sub tb종료페이지_Validated1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb시작페이지.LostFocus
        If Not IsNumeric(tb시작페이지.Text) OrElse (tb시작페이지.Text < 1 Or tb시작페이지.Text > config.TotalPage) Then
            tb시작페이지.Text = 1
        End If
        If Not IsNumeric(tb종료페이지.Text) OrElse (tb종료페이지.Text < 1 Or tb종료페이지.Text > config.TotalPage) Then
            tb종료페이지.Text = config.TotalPage
        End If

        ' The checked values are stored in config.PageStart and config.PageEnd, where
        ' btPrint_Click reads the start page.
        config.PageStart = tb시작페이지.Text
        config.PageEnd = tb종료페이지.Text
    End Sub
    ''' <summary>
    ''' Set by tb시작페이지_Validated and never cleared, so once the user validates either range box,
    ''' Paint stops overwriting the end page.
    ''' </summary>
    Private m종료페이지수정 As Boolean

    ''' <summary>
    ''' Escape is marked handled before closing so the key is not processed further.
    ''' </summary>
    Private Sub frmPREVIEW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                If btPrintExit.Enabled Then
                    Call btPrint_Click(sender, e)
                End If
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Wheel messages are sent with 277 and the page up/down commands, so one notch scrolls a whole
    ''' page; a zero delta does nothing.
    ''' </summary>
    Private Sub PrintPreviewControl1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PrintPreviewControl1.MouseWheel

        If e.Delta < 0 Then
            SendMessage(PrintPreviewControl1.Handle, 277, ScrollBarCommands.SB_PAGEDOWN, 0)
        ElseIf e.Delta > 0 Then
            SendMessage(PrintPreviewControl1.Handle, 277, ScrollBarCommands.SB_PAGEUP, 0)
        End If
    End Sub

    ''' <summary>
    ''' Runs before any control's KeyDown. The base result is discarded, so the function returns
    ''' False and the keys still reach the KeyDown handlers. Up/down keys are sent with 277 and
    ''' left/right with 276; Home and End jump straight to the first or last page.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.PageUp Then
            'Scroll up one page
            SendMessage(PrintPreviewControl1.Handle, 277, ScrollBarCommands.SB_PAGEUP, 0)
            PrintPreviewControl1.Focus()
        ElseIf keyData = Keys.PageDown Then
            'Scroll down one page
            SendMessage(PrintPreviewControl1.Handle, 277, ScrollBarCommands.SB_PAGEDOWN, 0)
            PrintPreviewControl1.Focus()
        ElseIf keyData = Keys.Up Then
            'Scroll up
            SendMessage(PrintPreviewControl1.Handle, 277, ScrollBarCommands.SB_LINEUP, 0)
            PrintPreviewControl1.Focus()
        ElseIf keyData = Keys.Down Then
            'Scroll down
            SendMessage(PrintPreviewControl1.Handle, 277, ScrollBarCommands.SB_LINEDOWN, 0)
            PrintPreviewControl1.Focus()
        ElseIf keyData = Keys.Left Then
            'Scroll left
            SendMessage(PrintPreviewControl1.Handle, 276, ScrollBarCommands.SB_PAGELEFT, 0)
            PrintPreviewControl1.Focus()
        ElseIf keyData = Keys.Right Then
            'Scroll right
            SendMessage(PrintPreviewControl1.Handle, 276, ScrollBarCommands.SB_PAGERIGHT, 0)
            PrintPreviewControl1.Focus()
        ElseIf keyData = Keys.Home Then
            btFirst_Click(New Object, New System.EventArgs)
        ElseIf keyData = Keys.End Then
            btEnd_Click(New Object, New System.EventArgs)
        End If
        MyBase.ProcessCmdKey(msg, keyData)
    End Function


    ''' <summary>
    ''' The left button goes back a page and the right button goes forward; other buttons are
    ''' ignored.
    ''' </summary>
    Private Sub PrintPreviewControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PrintPreviewControl1.MouseUp
        'Check for right or left mouse constant.
        'The MouseEventArgs object can tell us the 
        'button
        If e.Button = MouseButtons.Left Then
            btPrev_Click(sender, e)
        ElseIf e.Button = MouseButtons.Right Then
            btNext_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' The array is sized from the PDF count's upper bound, so an empty folder gives an upper bound
    ''' of -1 and a zero-length array. All PDFs in the startup folder are attached, not only this
    ''' document's.
    ''' </summary>
    Private Sub bt메일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt메일.Click
        Dim directoryInfo As System.IO.DirectoryInfo

        directoryInfo = New System.IO.DirectoryInfo(System.Windows.Forms.Application.StartupPath)
        Dim i = 0
        Dim files(directoryInfo.GetFiles("*.pdf").GetUpperBound(0)) As String

        For Each fi As System.IO.FileInfo In directoryInfo.GetFiles("*.pdf")
            files(i) = fi.FullName
            i = i + 1
        Next

        ' A positive util.drAT result for the document name hides the preview while the mail
        ' dialog is open.
        If util.drAT("", Me.p문서명, False) > 0 Then
            Me.Hide()
        End If

        ' Only an information message: the send continues whatever the answer.
        If MainUt.VIP유료(False) = False And config.TotalPage > 1 Then
            MsgBox("본 문서는 총 " & config.TotalPage & "매  입니다." _
                    & vbLf & "무료버젼설치사용자는  매출보고서  월거래건이 50건 미만" _
                    & vbLf & "및 전표건수(매입+매출+매출~매입) 200건 미만시에" _
                    & vbLf & "1매로한  제한된 문서만 발행(이메일/팩스/문자)하며," _
                    & vbLf & "실물은 인쇄되지않습니다. 제약조건을 해소하려면," _
                    & vbLf & "KICC유료웹결제(◑a버튼)를 통해 구매해주세요." _
                    , MsgBoxStyle.Information, "출력-문서발행제한수" _
                    )
        End If
        Dim x As New frmEMAIL
        x.p이메일거래처 = Me.p이메일거래처
        x.pa첨부파일 = files
        x.p문서명 = Me.p문서명
        x.isPDF작성only = Me.isPDF작성only
        ' Yes closes the preview. Any other result closes it only when util.drAT again returns a
        ' positive value for the document name.
        If x.ShowDialog = DialogResult.Yes Then
            Me.Close()
        Else
            If util.drAT("", Me.p문서명, False) > 0 Then
                Me.Close()
            End If
        End If

        ' In PDF-only mode the preview closes after the dialog whatever it returned.
        If isPDF작성only Then
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Uploads each statement PDF, asks for the phone and message text, checks the charge, inserts
    ''' one SC_TRAN row per one or two files and records the charge. Every exit path restores the
    ''' cursor and closes the window.
    ''' </summary>
    Private Sub SMS문자_발송()
        Dim i As Integer
        Dim cmm As OleDb.OleDbCommand

        Me.Cursor = Cursors.WaitCursor
        Me.Hide()

        Dim ftp As k_FTP


        ftp = New k_FTP("203.0.113.10", "<FTP_USER>", "<FTP_PASSWORD>", "/httpdocs/SMS/", 1637)

        Dim directoryInfo = New System.IO.DirectoryInfo(System.Windows.Forms.Application.StartupPath)
        ' The dashes are removed from the company number, which becomes the prefix of every upload
        ' name.
        Dim strFirst As String = STRT(config.svCOMPNO, "-", "")
        Dim aFilelist As New ArrayList()
        Dim strFilename As String
        ' Only files ending in 거래명세서.pdf are picked up, whatever p문서명 is. Each copy gets a running
        ' number i and today's date, is written by relative path and is uploaded right away.
        ' An existing name moves the number on to the next free one.
        For Each fi As System.IO.FileInfo In directoryInfo.GetFiles("*거래명세서.pdf")
            Do
                i = i + 1
                strFilename = strFirst & "_" & Format(Now, "yyyyMMdd") & "순" & STRZERO(i, 3) & "인터넷.pdf"
            Loop While System.IO.File.Exists(strFilename)
            System.IO.File.Copy(fi.FullName, strFilename)
            aFilelist.Add(strFilename)
            ftp.UploadFile(strFilename)
        Next

        ' With no uploaded files nothing is charged or queued.
        If aFilelist.Count = 0 Then
            MsgBox(Me.p문서명 & "이(가) 생성되지않았습니다. 거래처SMS서버에파일전송은 실패했습니다.", MsgBoxStyle.Exclamation, "문자발송")
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If

        Dim f As SMS거래표 = New SMS거래표
        Dim iCnt As Integer

        ' Statements go two per message. For example, 5 files give Math.Ceiling(5 / 2) = 3
        ' messages, and the charge shown and checked is 3 × 8 = 24.
        If Me.p문서명 = "거래명세서" Then
            iCnt = Math.Ceiling(aFilelist.Count / 2)
            f.lb요금안내.Text = "[양면인쇄] 종이절약효과! 전송비절감!"
        Else
            iCnt = aFilelist.Count
            f.lb요금안내.Text = ""
        End If

        f.lb안내.Text = Me.p문서명 & "(" & aFilelist.Count & "개)이(가) 거래처 SMS서버에파일전송 되었습니다."
        f.lb안내2.Text = "문자 " & iCnt & "건(" & (iCnt * 8)

        f.tb휴대폰.Text = Me.p휴대폰
        f.tb제목.Text = VatUtil.sv공급자대체("상호", Me.p지점이동공급자, "", False, 0) & " " & Me.p문서명 & "(" & aFilelist.Count & "개) " & Me.p상호 & "님 문서"
        f.tb내용.Text = ""

        ' Cancel, or OK with an empty phone box, closes the window without charging or queuing
        ' anything.
        If f.ShowDialog = DialogResult.OK Then
            If f.tb휴대폰.Text.Trim.Length = 0 Then
                Me.Cursor = Cursors.Arrow
                Me.Close()
                Exit Sub
            End If
        Else
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If

        Dim x As New SMSimg
        ' Nothing is written to SC_TRAN unless this check passes for iCnt × 8.
        If x.F송신건수인증(iCnt * 8) = False Then
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If


        Dim conn As New OleDb.OleDbConnection(config.LMSConnStr)
        Try
        conn.Open()

        cmm = conn.CreateCommand

        ' OleDb binds parameters by position, so the order of these Add calls must match the
        ' placeholder order in the INSERT.
        cmm.Parameters.Add("TR_SENDDATE", OleDb.OleDbType.Date, 60)
        cmm.Parameters.Add("TR_ID", OleDb.OleDbType.VarChar, 60)
        cmm.Parameters.Add("TR_PHONE", OleDb.OleDbType.VarChar, 15)
        cmm.Parameters.Add("TR_CALLBACK", OleDb.OleDbType.VarChar, 15)
        cmm.Parameters.Add("TR_MSG", OleDb.OleDbType.VarChar, 2000)
        cmm.Parameters.Add("TR_ETC1", OleDb.OleDbType.Integer, 10)
        cmm.Parameters.Add("TR_FILE1", OleDb.OleDbType.VarChar, 512)
        cmm.Parameters.Add("TR_FILE2", OleDb.OleDbType.VarChar, 512)

        cmm.Parameters.Add("branch_code", OleDb.OleDbType.VarChar, 32)
        cmm.Parameters.Add("item_code", OleDb.OleDbType.VarChar, 20)

        ' i now indexes aFilelist. Do…Loop While runs at least once, which is safe because the
        ' list has at least one file by this point.
        i = 0
        Do
            ' The send time is the server clock plus i seconds. With 5 statements the rows use
            ' files (0,1), (2,3) and (4) at offsets 0, 2 and 4 seconds.
            cmm.Parameters("TR_SENDDATE").Value = config.x서버시계.AddSeconds(i)
            cmm.Parameters("TR_ID").Value = ""
            cmm.Parameters("TR_PHONE").Value = f.tb휴대폰.Text
            cmm.Parameters("TR_CALLBACK").Value = NullToStr(config.pSMS테이블.Rows(0).Item("Q발신전화"))
            cmm.Parameters("TR_MSG").Value = f.tb제목.Text & vbLf & drLEFT(f.tb내용.Text, 2000)

            ' A pair is taken only when a second file remains; an odd last file goes alone with
            ' TR_ETC1 = 1 and an empty TR_FILE2.
            If Me.p문서명 = "거래명세서" _
                AndAlso (i + 1) < aFilelist.Count Then
                cmm.Parameters("TR_ETC1").Value = 2
                cmm.Parameters("TR_FILE1").Value = "http://sms.example/SMS/" & aFilelist.Item(i)
                cmm.Parameters("TR_FILE2").Value = "http://sms.example/SMS/" & aFilelist.Item(i + 1)
                i = i + 2
            Else
                cmm.Parameters("TR_ETC1").Value = 1
                cmm.Parameters("TR_FILE1").Value = "http://sms.example/SMS/" & aFilelist.Item(i)
                cmm.Parameters("TR_FILE2").Value = ""
                i = i + 1
            End If
            cmm.Parameters("branch_code").Value = config.xCPU
            cmm.Parameters("item_code").Value = NullToStr(config.pSMS테이블.Rows(0).Item("Q상호"))

            cmm.CommandText = "INSERT INTO SC_TRAN ( TR_SENDDATE, TR_ID, TR_PHONE, TR_CALLBACK, TR_MSG, TR_ETC1, TR_FILE1, TR_FILE2, " _
                              & "branch_code, item_code) " _
                              & " VALUES (@TR_SENDDATE, @TR_ID, @TR_PHONE, @TR_CALLBACK, @TR_MSG, @TR_ETC1, @TR_FILE1, @TR_FILE2, " _
                              & " @branch_code, @item_code ) "

            cmm.ExecuteNonQuery()

        Loop While i < aFilelist.Count
        Catch ex As Exception
            conn.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "문자발송")
            Me.Close()
            Exit Sub
        End Try

        conn.Close()

        Me.Cursor = Cursors.Arrow
        ' The charge is recorded only after every row has been inserted, using the same iCnt × 8
        ' that was checked.
        x.F송신건수갱신("거래처_문자발송(" & (iCnt * 8))

        MsgBox("SMS INTERNET문서 전송 완료")
        Me.Close()

    End Sub

    ''' <summary>
    ''' The timer is disabled first so it cannot fire again while the modal e-mail or SMS dialogs
    ''' are open. E-mail wins if both flags are set.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Me.Timer1.Enabled = False

        If is이메일 Then
            bt메일_Click(sender, e)
        ElseIf Me.is문자발송 Then
            Call SMS문자_발송()
        End If
    End Sub

    ''' <summary>
    ''' Handles both boxes, so validating either one stops Paint from refilling the end page.
    ''' </summary>
    Private Sub tb시작페이지_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb시작페이지.Validated, tb종료페이지.Validated
        m종료페이지수정 = True

    End Sub

    Private Sub tm오류창닫기_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm오류창닫기.Tick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starting Timer1 here means the automatic e-mail or SMS path runs only after Load has
    ''' finished and the window is visible.
    ''' </summary>
    Private Sub frmPREVIEW_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Timer1.Enabled = True
    End Sub
End Class
