''' <summary>
''' The question window of QNAnew: it shows the record buffer of the QNAnew that opened it
''' (company, phone, writer, question, attachment) for a new question (is추가) or for the selected
''' one, takes the writer, mail, mobile number and question text, hands them back into that buffer
''' with 확인, and on closing tells QNAnew that the window is shut and the list wants a reload.
''' </summary>
Public Class QNAnewSub
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list form that opened this window; set by QNAnew before Show.
    ''' </summary>
    Public oQNAnew As QNAnew

    ''' <summary>
    ''' Only builds the controls; the buffer is read in Load, because oQNAnew is assigned after
    ''' construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub QNAnewSub_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oQNAnew Is Nothing Then Exit Sub
        Me.lb질문업체.Text = oQNAnew.company
        Me.tb전화번호.Text = oQNAnew.tel
        Me.tb메일.Text = oQNAnew.email
        Me.tb휴대폰.Text = oQNAnew.sms
        Me.lb첨부파일.Text = oQNAnew.addfile
        ' Both modes prefill company, phone, mail, mobile and attachment; only the writer and
        ' question text differ, and both are cleared for a new question.
        If oQNAnew.is추가 Then
            Me.Text = "질문하기"
            Me.tb질문자.Text = ""
            Me.tb질문.Text = ""
        Else
            Me.Text = "질문수정"
            Me.tb질문자.Text = oQNAnew.writer
            Me.tb질문.Text = oQNAnew.content
        End If
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        ' Whitespace counts as empty: a writer of only spaces shows the message, keeps the window
        ' open and leaves the buffer unchanged.
        If Me.tb질문자.Text.Trim = "" Or Me.tb질문.Text.Trim = "" Then
            MsgBox("질문자와 질문내용을 입력해주십시오.", MsgBoxStyle.Information, "메세지")
            Exit Sub
        End If
        If oQNAnew IsNot Nothing Then
            oQNAnew.writer = Me.tb질문자.Text.Trim
            ' The question keeps its outer blanks, unlike the other fields; the company and
            ' attachment labels are not written back.
            oQNAnew.content = Me.tb질문.Text
            oQNAnew.tel = Me.tb전화번호.Text.Trim
            oQNAnew.email = Me.tb메일.Text.Trim
            oQNAnew.sms = Me.tb휴대폰.Text.Trim
        End If
        ' OK lets a modal caller tell confirm from cancel; Close also ends the window when it was
        ' opened with Show.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after every close, including 취소 and the title bar, so a reload is requested even when
    ''' nothing was changed.
    ''' </summary>
    Private Sub QNAnewSub_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If oQNAnew Is Nothing Then Exit Sub
        oQNAnew.is질문창열림 = False
        oQNAnew.is읽기요청 = True
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lb질문업체 = New System.Windows.Forms.Label
        Me.tb전화번호 = New System.Windows.Forms.TextBox
        Me.tb질문자 = New System.Windows.Forms.TextBox
        Me.tb메일 = New System.Windows.Forms.TextBox
        Me.tb휴대폰 = New System.Windows.Forms.TextBox
        Me.tb질문 = New System.Windows.Forms.TextBox
        Me.lb첨부파일 = New System.Windows.Forms.Label
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb질문업체.Name = "lb질문업체"
        Me.lb질문업체.Location = New System.Drawing.Point(12, 12)
        Me.lb질문업체.Size = New System.Drawing.Size(460, 20)
        Me.tb전화번호.Name = "tb전화번호"
        Me.tb전화번호.Location = New System.Drawing.Point(12, 38)
        Me.tb전화번호.Size = New System.Drawing.Size(150, 21)
        Me.tb질문자.Name = "tb질문자"
        Me.tb질문자.Location = New System.Drawing.Point(168, 38)
        Me.tb질문자.Size = New System.Drawing.Size(100, 21)
        Me.tb메일.Name = "tb메일"
        Me.tb메일.Location = New System.Drawing.Point(274, 38)
        Me.tb메일.Size = New System.Drawing.Size(110, 21)
        Me.tb휴대폰.Name = "tb휴대폰"
        Me.tb휴대폰.Location = New System.Drawing.Point(390, 38)
        Me.tb휴대폰.Size = New System.Drawing.Size(82, 21)
        Me.tb질문.Name = "tb질문"
        Me.tb질문.Location = New System.Drawing.Point(12, 65)
        Me.tb질문.Multiline = True
        Me.tb질문.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb질문.Size = New System.Drawing.Size(460, 220)
        Me.lb첨부파일.Name = "lb첨부파일"
        Me.lb첨부파일.Location = New System.Drawing.Point(12, 291)
        Me.lb첨부파일.Size = New System.Drawing.Size(460, 20)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Location = New System.Drawing.Point(316, 317)
        Me.bt확인.Size = New System.Drawing.Size(75, 25)
        Me.bt확인.Text = "확인"
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Location = New System.Drawing.Point(397, 317)
        Me.bt취소.Size = New System.Drawing.Size(75, 25)
        Me.bt취소.Text = "취소"
        Me.ClientSize = New System.Drawing.Size(484, 354)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lb질문업체, Me.tb전화번호, Me.tb질문자, Me.tb메일, Me.tb휴대폰, Me.tb질문, Me.lb첨부파일, Me.bt확인, Me.bt취소})
        Me.Name = "QNAnewSub"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    ''' <summary>
    ''' WithEvents lets the Handles clauses above bind to these controls.
    ''' </summary>
    Friend WithEvents lb질문업체 As System.Windows.Forms.Label
    Friend WithEvents tb전화번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb질문자 As System.Windows.Forms.TextBox
    Friend WithEvents tb메일 As System.Windows.Forms.TextBox
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents tb질문 As System.Windows.Forms.TextBox
    Friend WithEvents lb첨부파일 As System.Windows.Forms.Label
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

End Class
