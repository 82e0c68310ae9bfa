<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPREVIEW
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lbWidth As System.Windows.Forms.Label

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPREVIEW))
        Me.lbWidth = New System.Windows.Forms.Label()
        Me.btPage = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb종료페이지 = New System.Windows.Forms.TextBox()
        Me.tb시작페이지 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.btEnd = New System.Windows.Forms.Button()
        Me.btNext = New System.Windows.Forms.Button()
        Me.btPrev = New System.Windows.Forms.Button()
        Me.btFirst = New System.Windows.Forms.Button()
        Me.lbPage = New System.Windows.Forms.Label()
        Me.cbZoom = New System.Windows.Forms.ComboBox()
        Me.btPrintExit = New System.Windows.Forms.Button()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.PrtDlg = New System.Windows.Forms.PrintDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt메일 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm오류창닫기 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lbWidth
        '
        Me.lbWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWidth.Location = New System.Drawing.Point(688, 9)
        Me.lbWidth.Name = "lbWidth"
        Me.lbWidth.Size = New System.Drawing.Size(100, 17)
        Me.lbWidth.TabIndex = 35
        Me.lbWidth.Text = "210mm"
        '
        'btPage
        '
        Me.btPage.Image = CType(resources.GetObject("btPage.Image"), System.Drawing.Image)
        Me.btPage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPage.Location = New System.Drawing.Point(88, 0)
        Me.btPage.Name = "btPage"
        Me.btPage.Size = New System.Drawing.Size(56, 31)
        Me.btPage.TabIndex = 2
        Me.btPage.Text = "설정"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(584, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "_"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb종료페이지
        '
        Me.tb종료페이지.Location = New System.Drawing.Point(600, 6)
        Me.tb종료페이지.Name = "tb종료페이지"
        Me.tb종료페이지.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb종료페이지.Size = New System.Drawing.Size(32, 21)
        Me.tb종료페이지.TabIndex = 32
        Me.tb종료페이지.TabStop = False
        '
        'tb시작페이지
        '
        Me.tb시작페이지.Location = New System.Drawing.Point(552, 6)
        Me.tb시작페이지.Name = "tb시작페이지"
        Me.tb시작페이지.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb시작페이지.Size = New System.Drawing.Size(32, 21)
        Me.tb시작페이지.TabIndex = 31
        Me.tb시작페이지.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(472, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "페이지 (묶음만)"
        '
        'bt취소
        '
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(321, 0)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(57, 31)
        Me.bt취소.TabIndex = 7
        Me.bt취소.Text = "닫기"
        '
        'btEnd
        '
        Me.btEnd.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.btEnd.Location = New System.Drawing.Point(291, 0)
        Me.btEnd.Name = "btEnd"
        Me.btEnd.Size = New System.Drawing.Size(30, 31)
        Me.btEnd.TabIndex = 6
        Me.btEnd.Text = "◀|"
        '
        'btNext
        '
        Me.btNext.Location = New System.Drawing.Point(261, 0)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(30, 31)
        Me.btNext.TabIndex = 5
        Me.btNext.Text = "▶"
        Me.ToolTip1.SetToolTip(Me.btNext, "다음 페이지로 이동합니다")
        '
        'btPrev
        '
        Me.btPrev.Location = New System.Drawing.Point(231, 0)
        Me.btPrev.Name = "btPrev"
        Me.btPrev.Size = New System.Drawing.Size(30, 31)
        Me.btPrev.TabIndex = 4
        Me.btPrev.Text = "◀"
        Me.ToolTip1.SetToolTip(Me.btPrev, "이전 페이지로 이동합니다")
        '
        'btFirst
        '
        Me.btFirst.Location = New System.Drawing.Point(201, 0)
        Me.btFirst.Name = "btFirst"
        Me.btFirst.Size = New System.Drawing.Size(30, 31)
        Me.btFirst.TabIndex = 3
        Me.btFirst.Text = "|▶"
        '
        'lbPage
        '
        Me.lbPage.Location = New System.Drawing.Point(648, 9)
        Me.lbPage.Name = "lbPage"
        Me.lbPage.Size = New System.Drawing.Size(44, 17)
        Me.lbPage.TabIndex = 23
        Me.lbPage.Text = "0 of 0"
        '
        'cbZoom
        '
        Me.cbZoom.Location = New System.Drawing.Point(384, 5)
        Me.cbZoom.Name = "cbZoom"
        Me.cbZoom.Size = New System.Drawing.Size(80, 20)
        Me.cbZoom.TabIndex = 22
        Me.cbZoom.TabStop = False
        Me.cbZoom.Text = "cb출력비율지정"
        Me.ToolTip1.SetToolTip(Me.cbZoom, "프린트되는 문서의 크기를 지정합니다.")
        '
        'btPrintExit
        '
        Me.btPrintExit.Image = CType(resources.GetObject("btPrintExit.Image"), System.Drawing.Image)
        Me.btPrintExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrintExit.Location = New System.Drawing.Point(0, 0)
        Me.btPrintExit.Name = "btPrintExit"
        Me.btPrintExit.Size = New System.Drawing.Size(88, 31)
        Me.btPrintExit.TabIndex = 1
        Me.btPrintExit.Text = "인쇄 [F2]"
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(0, 31)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(792, 488)
        Me.PrintPreviewControl1.TabIndex = 0
        '
        'PrtDlg
        '
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt메일
        '
        Me.bt메일.BackColor = System.Drawing.Color.Transparent
        Me.bt메일.Image = CType(resources.GetObject("bt메일.Image"), System.Drawing.Image)
        Me.bt메일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메일.Location = New System.Drawing.Point(144, 0)
        Me.bt메일.Name = "bt메일"
        Me.bt메일.Size = New System.Drawing.Size(56, 31)
        Me.bt메일.TabIndex = 164
        Me.bt메일.Text = "메일 "
        Me.bt메일.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt메일, "문자,이메일,인터넷문서전송,http://kakao.com")
        Me.bt메일.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'tm오류창닫기
        '
        Me.tm오류창닫기.Interval = 500
        '
        'frmPREVIEW
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 518)
        Me.Controls.Add(Me.bt메일)
        Me.Controls.Add(Me.lbWidth)
        Me.Controls.Add(Me.btPage)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tb종료페이지)
        Me.Controls.Add(Me.tb시작페이지)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.btEnd)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.btPrev)
        Me.Controls.Add(Me.btFirst)
        Me.Controls.Add(Me.lbPage)
        Me.Controls.Add(Me.cbZoom)
        Me.Controls.Add(Me.btPrintExit)
        Me.Controls.Add(Me.PrintPreviewControl1)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 552)
        Me.Name = "frmPREVIEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[DR.Preview]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btPage As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb종료페이지 As System.Windows.Forms.TextBox
    Friend WithEvents tb시작페이지 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btEnd As System.Windows.Forms.Button
    Friend WithEvents btNext As System.Windows.Forms.Button
    Friend WithEvents btPrev As System.Windows.Forms.Button
    Friend WithEvents btFirst As System.Windows.Forms.Button
    Friend WithEvents lbPage As System.Windows.Forms.Label
    Friend WithEvents cbZoom As System.Windows.Forms.ComboBox
    Friend WithEvents btPrintExit As System.Windows.Forms.Button
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents PrtDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt메일 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tm오류창닫기 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
