<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackUpHomePage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackUpHomePage))
        Me.btMDB백업 = New System.Windows.Forms.Button
        Me.btMiniERP전체백업 = New System.Windows.Forms.Button
        Me.btMiniERP증분백업 = New System.Windows.Forms.Button
        Me.lb메시지 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lb처리량 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.lb최근백업 = New System.Windows.Forms.Label
        Me.rd홈피서버 = New System.Windows.Forms.RadioButton
        Me.rdMiniERP서버 = New System.Windows.Forms.RadioButton
        Me.gb인증서버전환 = New System.Windows.Forms.GroupBox
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbTIME = New System.Windows.Forms.Label
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.bt종료 = New System.Windows.Forms.Button
        Me.tm자동실행 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tm담당자Hide = New System.Windows.Forms.Timer(Me.components)
        Me.gb인증서버전환.SuspendLayout()
        Me.SuspendLayout()
        '
        'btMDB백업
        '
        Me.btMDB백업.Location = New System.Drawing.Point(157, 91)
        Me.btMDB백업.Name = "btMDB백업"
        Me.btMDB백업.Size = New System.Drawing.Size(75, 23)
        Me.btMDB백업.TabIndex = 0
        Me.btMDB백업.Text = "MDB백업"
        Me.btMDB백업.UseVisualStyleBackColor = True
        Me.btMDB백업.Visible = False
        '
        'btMiniERP전체백업
        '
        Me.btMiniERP전체백업.Location = New System.Drawing.Point(188, 91)
        Me.btMiniERP전체백업.Name = "btMiniERP전체백업"
        Me.btMiniERP전체백업.Size = New System.Drawing.Size(118, 23)
        Me.btMiniERP전체백업.TabIndex = 1
        Me.btMiniERP전체백업.Text = "MiniERP전체백업"
        Me.btMiniERP전체백업.UseVisualStyleBackColor = True
        Me.btMiniERP전체백업.Visible = False
        '
        'btMiniERP증분백업
        '
        Me.btMiniERP증분백업.Location = New System.Drawing.Point(12, 12)
        Me.btMiniERP증분백업.Name = "btMiniERP증분백업"
        Me.btMiniERP증분백업.Size = New System.Drawing.Size(138, 33)
        Me.btMiniERP증분백업.TabIndex = 2
        Me.btMiniERP증분백업.Text = "MiniERP증분백업"
        Me.btMiniERP증분백업.UseVisualStyleBackColor = True
        '
        'lb메시지
        '
        Me.lb메시지.AutoSize = True
        Me.lb메시지.Location = New System.Drawing.Point(10, 96)
        Me.lb메시지.Name = "lb메시지"
        Me.lb메시지.Size = New System.Drawing.Size(41, 12)
        Me.lb메시지.TabIndex = 3
        Me.lb메시지.Text = "Label2"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(157, 120)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "로그"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lb처리량
        '
        Me.lb처리량.AutoSize = True
        Me.lb처리량.Location = New System.Drawing.Point(10, 121)
        Me.lb처리량.Name = "lb처리량"
        Me.lb처리량.Size = New System.Drawing.Size(41, 12)
        Me.lb처리량.TabIndex = 6
        Me.lb처리량.Text = "Label4"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(238, 120)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'lb최근백업
        '
        Me.lb최근백업.AutoSize = True
        Me.lb최근백업.Location = New System.Drawing.Point(10, 72)
        Me.lb최근백업.Name = "lb최근백업"
        Me.lb최근백업.Size = New System.Drawing.Size(53, 12)
        Me.lb최근백업.TabIndex = 9
        Me.lb최근백업.Text = "최근백업:"
        '
        'rd홈피서버
        '
        Me.rd홈피서버.AutoSize = True
        Me.rd홈피서버.Checked = True
        Me.rd홈피서버.ForeColor = System.Drawing.Color.Blue
        Me.rd홈피서버.Location = New System.Drawing.Point(21, 20)
        Me.rd홈피서버.Name = "rd홈피서버"
        Me.rd홈피서버.Size = New System.Drawing.Size(71, 16)
        Me.rd홈피서버.TabIndex = 10
        Me.rd홈피서버.TabStop = True
        Me.rd홈피서버.Text = "홈피서버"
        Me.rd홈피서버.UseVisualStyleBackColor = True
        '
        'rdMiniERP서버
        '
        Me.rdMiniERP서버.AutoSize = True
        Me.rdMiniERP서버.Location = New System.Drawing.Point(118, 20)
        Me.rdMiniERP서버.Name = "rdMiniERP서버"
        Me.rdMiniERP서버.Size = New System.Drawing.Size(95, 16)
        Me.rdMiniERP서버.TabIndex = 11
        Me.rdMiniERP서버.TabStop = True
        Me.rdMiniERP서버.Text = "MiniERP서버"
        Me.rdMiniERP서버.UseVisualStyleBackColor = True
        '
        'gb인증서버전환
        '
        Me.gb인증서버전환.Controls.Add(Me.rd홈피서버)
        Me.gb인증서버전환.Controls.Add(Me.rdMiniERP서버)
        Me.gb인증서버전환.Location = New System.Drawing.Point(223, 9)
        Me.gb인증서버전환.Name = "gb인증서버전환"
        Me.gb인증서버전환.Size = New System.Drawing.Size(223, 47)
        Me.gb인증서버전환.TabIndex = 12
        Me.gb인증서버전환.TabStop = False
        Me.gb인증서버전환.Text = "인증서버"
        '
        'bt새로고침
        '
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(216, 68)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(21, 21)
        Me.bt새로고침.TabIndex = 198
        Me.bt새로고침.Text = "    "
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Control
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.Location = New System.Drawing.Point(0, 143)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(451, 151)
        Me.ListView1.TabIndex = 199
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(390, 311)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 202
        Me.lbTIME.Text = "RESUT"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(398, 297)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 201
        Me.lbPer.Text = "0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(4, 301)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(380, 23)
        Me.PBar1.TabIndex = 200
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(355, 62)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(91, 35)
        Me.bt종료.TabIndex = 203
        Me.bt종료.Text = "반복종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'tm자동실행
        '
        Me.tm자동실행.Interval = 5000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "백업관리"
        '
        'tm담당자Hide
        '
        Me.tm담당자Hide.Interval = 3000
        '
        'BackUpHomePage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(451, 331)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.bt새로고침)
        Me.Controls.Add(Me.gb인증서버전환)
        Me.Controls.Add(Me.lb최근백업)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lb처리량)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lb메시지)
        Me.Controls.Add(Me.btMiniERP증분백업)
        Me.Controls.Add(Me.btMiniERP전체백업)
        Me.Controls.Add(Me.btMDB백업)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackUpHomePage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "mini백업관리"
        Me.gb인증서버전환.ResumeLayout(False)
        Me.gb인증서버전환.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btMDB백업 As System.Windows.Forms.Button
    Friend WithEvents btMiniERP전체백업 As System.Windows.Forms.Button
    Friend WithEvents btMiniERP증분백업 As System.Windows.Forms.Button
    Friend WithEvents lb메시지 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lb처리량 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lb최근백업 As System.Windows.Forms.Label
    Friend WithEvents rd홈피서버 As System.Windows.Forms.RadioButton
    Friend WithEvents rdMiniERP서버 As System.Windows.Forms.RadioButton
    Friend WithEvents gb인증서버전환 As System.Windows.Forms.GroupBox
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents tm자동실행 As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents tm담당자Hide As System.Windows.Forms.Timer
End Class
