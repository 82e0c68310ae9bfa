''' <summary>
''' Edits the using company's profile (상호, 사업자번호, 대표자, 전화 ...): the config.svCOMP* values that Initial
''' reads at start from the settings of the same names. Save writes both and closes with OK; Main opens it
''' when the profile is empty, PaperOrder sends the change on when it returns OK.
''' </summary>
Public Class CompanyNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the ten label and text box pairs edits one config.svCOMP* value, and Load and Save
    ''' pair them by the same order of fields.
    ''' </summary>
    Friend WithEvents lb상호 As System.Windows.Forms.Label
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents lb사업자번호 As System.Windows.Forms.Label
    Friend WithEvents tb사업자번호 As System.Windows.Forms.TextBox
    Friend WithEvents lb대표자 As System.Windows.Forms.Label
    Friend WithEvents tb대표자 As System.Windows.Forms.TextBox
    Friend WithEvents lb전화 As System.Windows.Forms.Label
    Friend WithEvents tb전화 As System.Windows.Forms.TextBox
    Friend WithEvents lb팩스 As System.Windows.Forms.Label
    Friend WithEvents tb팩스 As System.Windows.Forms.TextBox
    Friend WithEvents lb휴대폰 As System.Windows.Forms.Label
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents lb우편번호 As System.Windows.Forms.Label
    Friend WithEvents tb우편번호 As System.Windows.Forms.TextBox
    Friend WithEvents lb주소 As System.Windows.Forms.Label
    Friend WithEvents tb주소 As System.Windows.Forms.TextBox
    Friend WithEvents lb업태 As System.Windows.Forms.Label
    Friend WithEvents tb업태 As System.Windows.Forms.TextBox
    Friend WithEvents lb종목 As System.Windows.Forms.Label
    Friend WithEvents tb종목 As System.Windows.Forms.TextBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    ''' <summary>
    ''' The boxes start empty here, and Load fills them once the form is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb상호 = New System.Windows.Forms.Label
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.lb사업자번호 = New System.Windows.Forms.Label
        Me.tb사업자번호 = New System.Windows.Forms.TextBox
        Me.lb대표자 = New System.Windows.Forms.Label
        Me.tb대표자 = New System.Windows.Forms.TextBox
        Me.lb전화 = New System.Windows.Forms.Label
        Me.tb전화 = New System.Windows.Forms.TextBox
        Me.lb팩스 = New System.Windows.Forms.Label
        Me.tb팩스 = New System.Windows.Forms.TextBox
        Me.lb휴대폰 = New System.Windows.Forms.Label
        Me.tb휴대폰 = New System.Windows.Forms.TextBox
        Me.lb우편번호 = New System.Windows.Forms.Label
        Me.tb우편번호 = New System.Windows.Forms.TextBox
        Me.lb주소 = New System.Windows.Forms.Label
        Me.tb주소 = New System.Windows.Forms.TextBox
        Me.lb업태 = New System.Windows.Forms.Label
        Me.tb업태 = New System.Windows.Forms.TextBox
        Me.lb종목 = New System.Windows.Forms.Label
        Me.tb종목 = New System.Windows.Forms.TextBox
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb상호.Name = "lb상호"
        Me.lb상호.Location = New System.Drawing.Point(12, 15)
        Me.lb상호.Size = New System.Drawing.Size(80, 18)
        Me.lb상호.Text = "상호"
        Me.Controls.Add(Me.lb상호)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Location = New System.Drawing.Point(96, 12)
        Me.tb상호.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb상호)
        Me.lb사업자번호.Name = "lb사업자번호"
        Me.lb사업자번호.Location = New System.Drawing.Point(12, 43)
        Me.lb사업자번호.Size = New System.Drawing.Size(80, 18)
        Me.lb사업자번호.Text = "사업자번호"
        Me.Controls.Add(Me.lb사업자번호)
        Me.tb사업자번호.Name = "tb사업자번호"
        Me.tb사업자번호.Location = New System.Drawing.Point(96, 40)
        Me.tb사업자번호.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb사업자번호)
        Me.lb대표자.Name = "lb대표자"
        Me.lb대표자.Location = New System.Drawing.Point(12, 71)
        Me.lb대표자.Size = New System.Drawing.Size(80, 18)
        Me.lb대표자.Text = "대표자"
        Me.Controls.Add(Me.lb대표자)
        Me.tb대표자.Name = "tb대표자"
        Me.tb대표자.Location = New System.Drawing.Point(96, 68)
        Me.tb대표자.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb대표자)
        Me.lb전화.Name = "lb전화"
        Me.lb전화.Location = New System.Drawing.Point(12, 99)
        Me.lb전화.Size = New System.Drawing.Size(80, 18)
        Me.lb전화.Text = "전화"
        Me.Controls.Add(Me.lb전화)
        Me.tb전화.Name = "tb전화"
        Me.tb전화.Location = New System.Drawing.Point(96, 96)
        Me.tb전화.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb전화)
        Me.lb팩스.Name = "lb팩스"
        Me.lb팩스.Location = New System.Drawing.Point(12, 127)
        Me.lb팩스.Size = New System.Drawing.Size(80, 18)
        Me.lb팩스.Text = "팩스"
        Me.Controls.Add(Me.lb팩스)
        Me.tb팩스.Name = "tb팩스"
        Me.tb팩스.Location = New System.Drawing.Point(96, 124)
        Me.tb팩스.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb팩스)
        Me.lb휴대폰.Name = "lb휴대폰"
        Me.lb휴대폰.Location = New System.Drawing.Point(12, 155)
        Me.lb휴대폰.Size = New System.Drawing.Size(80, 18)
        Me.lb휴대폰.Text = "휴대폰"
        Me.Controls.Add(Me.lb휴대폰)
        Me.tb휴대폰.Name = "tb휴대폰"
        Me.tb휴대폰.Location = New System.Drawing.Point(96, 152)
        Me.tb휴대폰.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb휴대폰)
        Me.lb우편번호.Name = "lb우편번호"
        Me.lb우편번호.Location = New System.Drawing.Point(12, 183)
        Me.lb우편번호.Size = New System.Drawing.Size(80, 18)
        Me.lb우편번호.Text = "우편번호"
        Me.Controls.Add(Me.lb우편번호)
        Me.tb우편번호.Name = "tb우편번호"
        Me.tb우편번호.Location = New System.Drawing.Point(96, 180)
        Me.tb우편번호.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb우편번호)
        Me.lb주소.Name = "lb주소"
        Me.lb주소.Location = New System.Drawing.Point(12, 211)
        Me.lb주소.Size = New System.Drawing.Size(80, 18)
        Me.lb주소.Text = "주소"
        Me.Controls.Add(Me.lb주소)
        Me.tb주소.Name = "tb주소"
        Me.tb주소.Location = New System.Drawing.Point(96, 208)
        Me.tb주소.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb주소)
        Me.lb업태.Name = "lb업태"
        Me.lb업태.Location = New System.Drawing.Point(12, 239)
        Me.lb업태.Size = New System.Drawing.Size(80, 18)
        Me.lb업태.Text = "업태"
        Me.Controls.Add(Me.lb업태)
        Me.tb업태.Name = "tb업태"
        Me.tb업태.Location = New System.Drawing.Point(96, 236)
        Me.tb업태.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb업태)
        Me.lb종목.Name = "lb종목"
        Me.lb종목.Location = New System.Drawing.Point(12, 267)
        Me.lb종목.Size = New System.Drawing.Size(80, 18)
        Me.lb종목.Text = "종목"
        Me.Controls.Add(Me.lb종목)
        Me.tb종목.Name = "tb종목"
        Me.tb종목.Location = New System.Drawing.Point(96, 264)
        Me.tb종목.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb종목)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Location = New System.Drawing.Point(230, 298)
        Me.bt저장.Size = New System.Drawing.Size(80, 26)
        Me.bt저장.Text = "저장(&S)"
        Me.Controls.Add(Me.bt저장)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Location = New System.Drawing.Point(316, 298)
        Me.bt취소.Size = New System.Drawing.Size(80, 26)
        Me.bt취소.Text = "취소(&X)"
        Me.Controls.Add(Me.bt취소)
        Me.CancelButton = Me.bt취소
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.ClientSize = New System.Drawing.Size(408, 334)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "CompanyNew"
        Me.Text = "사용회사 정보"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Load runs each time the form is shown, so every opening starts from the values now held in
    ''' config. The background changes only when cfgFCOLOR is not zero.
    ''' </summary>
    Private Sub CompanyNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        tb상호.Text = config.svCOMPANY
        tb사업자번호.Text = config.svCOMPNO
        tb대표자.Text = config.svCOMPMAN
        tb전화.Text = config.svCOMPTEL
        tb팩스.Text = config.svCOMPFAX
        tb휴대폰.Text = config.svCOMPCELL
        tb우편번호.Text = config.svCOMPZIP
        tb주소.Text = config.svCOMPJUSO
        tb업태.Text = config.svCOMPUP
        tb종목.Text = config.svCOMPJONG
    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' Only 상호 is required, and a name of spaces alone counts as empty. On this path nothing is
        ' written and the form stays open, so every other field may be saved blank.
        If tb상호.Text.Trim = "" Then
            MsgBox("상호를 입력하십시오.", MsgBoxStyle.Exclamation, Me.Text)
            tb상호.Focus()
            Exit Sub
        End If
        ' Each value is trimmed once and the same string goes to config and to util.cfg under its
        ' own name. For example, "  ABC " is kept as "ABC" in both.
        config.svCOMPANY = tb상호.Text.Trim : util.cfg("svCOMPANY", config.svCOMPANY)
        config.svCOMPNO = tb사업자번호.Text.Trim : util.cfg("svCOMPNO", config.svCOMPNO)
        config.svCOMPMAN = tb대표자.Text.Trim : util.cfg("svCOMPMAN", config.svCOMPMAN)
        config.svCOMPTEL = tb전화.Text.Trim : util.cfg("svCOMPTEL", config.svCOMPTEL)
        config.svCOMPFAX = tb팩스.Text.Trim : util.cfg("svCOMPFAX", config.svCOMPFAX)
        config.svCOMPCELL = tb휴대폰.Text.Trim : util.cfg("svCOMPCELL", config.svCOMPCELL)
        config.svCOMPZIP = tb우편번호.Text.Trim : util.cfg("svCOMPZIP", config.svCOMPZIP)
        config.svCOMPJUSO = tb주소.Text.Trim : util.cfg("svCOMPJUSO", config.svCOMPJUSO)
        config.svCOMPUP = tb업태.Text.Trim : util.cfg("svCOMPUP", config.svCOMPUP)
        config.svCOMPJONG = tb종목.Text.Trim : util.cfg("svCOMPJONG", config.svCOMPJONG)
        ' Callers read OK only from here, after every field has been written.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' CancelButton points at this button, so Esc ends here too and leaves config unchanged.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
