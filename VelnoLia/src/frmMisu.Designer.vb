<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMisu
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents gb기간입력 As System.Windows.Forms.GroupBox
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents tmBar As System.Windows.Forms.Timer
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm가상테이블처리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm무거래압축 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmALL As System.Windows.Forms.MenuItem
    Friend WithEvents cb시작년 As System.Windows.Forms.ComboBox
    Friend WithEvents cb시작월 As System.Windows.Forms.ComboBox
    Friend WithEvents cb끝월 As System.Windows.Forms.ComboBox
    Friend WithEvents cb끝년 As System.Windows.Forms.ComboBox
    Friend WithEvents ctm안전모드 As System.Windows.Forms.MenuItem
    Friend WithEvents bt초기화 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents lb대쉬 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMisu))
        Me.bt실행 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctmALL = New System.Windows.Forms.MenuItem
        Me.ctm무거래압축 = New System.Windows.Forms.MenuItem
        Me.ctm가상테이블처리 = New System.Windows.Forms.MenuItem
        Me.ctm안전모드 = New System.Windows.Forms.MenuItem
        Me.gb기간입력 = New System.Windows.Forms.GroupBox
        Me.cb끝월 = New System.Windows.Forms.ComboBox
        Me.cb끝년 = New System.Windows.Forms.ComboBox
        Me.cb시작월 = New System.Windows.Forms.ComboBox
        Me.cb시작년 = New System.Windows.Forms.ComboBox
        Me.lb대쉬 = New System.Windows.Forms.Label
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.lbTIME = New System.Windows.Forms.Label
        Me.tmBar = New System.Windows.Forms.Timer(Me.components)
        Me.bt초기화 = New System.Windows.Forms.Button
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.gb기간입력.SuspendLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt실행
        '
        Me.bt실행.BackColor = System.Drawing.Color.Transparent
        Me.bt실행.Location = New System.Drawing.Point(296, 16)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(96, 40)
        Me.bt실행.TabIndex = 4
        Me.bt실행.Text = ""
        Me.bt실행.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(296, 64)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 40)
        Me.bt취소.TabIndex = 5
        Me.bt취소.Text = ""
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(8, 80)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(272, 124)
        Me.ListBox1.TabIndex = 6
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmALL, Me.ctm무거래압축, Me.ctm가상테이블처리, Me.ctm안전모드})
        '
        'ctmALL
        '
        Me.ctmALL.Index = 0
        Me.ctmALL.Text = ""
        '
        'ctm무거래압축
        '
        Me.ctm무거래압축.Index = 1
        Me.ctm무거래압축.Text = ""
        '
        'ctm가상테이블처리
        '
        Me.ctm가상테이블처리.Index = 2
        Me.ctm가상테이블처리.Text = ""
        '
        'ctm안전모드
        '
        Me.ctm안전모드.Index = 3
        Me.ctm안전모드.Text = ""
        '
        'gb기간입력
        '
        Me.gb기간입력.BackColor = System.Drawing.Color.Transparent
        Me.gb기간입력.Controls.Add(Me.cb끝월)
        Me.gb기간입력.Controls.Add(Me.cb끝년)
        Me.gb기간입력.Controls.Add(Me.cb시작월)
        Me.gb기간입력.Controls.Add(Me.cb시작년)
        Me.gb기간입력.Controls.Add(Me.lb대쉬)
        Me.gb기간입력.Location = New System.Drawing.Point(8, 8)
        Me.gb기간입력.Name = "gb기간입력"
        Me.gb기간입력.Size = New System.Drawing.Size(272, 64)
        Me.gb기간입력.TabIndex = 28
        Me.gb기간입력.TabStop = False
        Me.gb기간입력.Text = ""
        '
        'cb끝월
        '
        Me.cb끝월.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb끝월.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb끝월.Location = New System.Drawing.Point(216, 24)
        Me.cb끝월.MaxDropDownItems = 12
        Me.cb끝월.Name = "cb끝월"
        Me.cb끝월.Size = New System.Drawing.Size(48, 24)
        Me.cb끝월.TabIndex = 4
        '
        'cb끝년
        '
        Me.cb끝년.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb끝년.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb끝년.Location = New System.Drawing.Point(152, 24)
        Me.cb끝년.MaxDropDownItems = 12
        Me.cb끝년.Name = "cb끝년"
        Me.cb끝년.Size = New System.Drawing.Size(64, 24)
        Me.cb끝년.TabIndex = 3
        '
        'cb시작월
        '
        Me.cb시작월.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작월.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb시작월.Location = New System.Drawing.Point(80, 24)
        Me.cb시작월.MaxDropDownItems = 12
        Me.cb시작월.Name = "cb시작월"
        Me.cb시작월.Size = New System.Drawing.Size(48, 24)
        Me.cb시작월.TabIndex = 2
        '
        'cb시작년
        '
        Me.cb시작년.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작년.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb시작년.Location = New System.Drawing.Point(16, 24)
        Me.cb시작년.MaxDropDownItems = 12
        Me.cb시작년.Name = "cb시작년"
        Me.cb시작년.Size = New System.Drawing.Size(64, 24)
        Me.cb시작년.TabIndex = 1
        '
        'lb대쉬
        '
        Me.lb대쉬.AutoSize = True
        Me.lb대쉬.BackColor = System.Drawing.SystemColors.Control
        Me.lb대쉬.Location = New System.Drawing.Point(135, 31)
        Me.lb대쉬.Name = "lb대쉬"
        Me.lb대쉬.Size = New System.Drawing.Size(11, 12)
        Me.lb대쉬.TabIndex = 0
        Me.lb대쉬.Text = ""
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(304, 320)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(88, 16)
        Me.lbPer.TabIndex = 32
        Me.lbPer.Text = ""
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 336)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(384, 23)
        Me.PBar1.TabIndex = 31
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(8, 208)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(272, 124)
        Me.ListBox2.TabIndex = 33
        '
        'pb시디
        '
        Me.pb시디.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject("pb시디.Image"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(352, 112)
        Me.pb시디.Name = "pb시디"
        Me.pb시디.Size = New System.Drawing.Size(32, 40)
        Me.pb시디.TabIndex = 34
        Me.pb시디.TabStop = False
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(328, 152)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 36
        Me.lbTIME.Text = ""
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'tmBar
        '
        Me.tmBar.Interval = 500
        '
        'bt초기화
        '
        Me.bt초기화.Location = New System.Drawing.Point(296, 283)
        Me.bt초기화.Name = "bt초기화"
        Me.bt초기화.Size = New System.Drawing.Size(96, 23)
        Me.bt초기화.TabIndex = 37
        Me.bt초기화.Text = ""
        Me.bt초기화.UseVisualStyleBackColor = True
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'frmMisu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(400, 365)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.bt초기화)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.pb시디)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb기간입력)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt실행)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMisu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb기간입력.ResumeLayout(False)
        Me.gb기간입력.PerformLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
