<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GUR_GRP
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbYear1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbYear2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gb거래처 As System.Windows.Forms.GroupBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rd사원 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents gb기간 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GUR_GRP))
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.gb기간 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbYear1 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth1 = New System.Windows.Forms.NumericUpDown
        Me.tbYear2 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth2 = New System.Windows.Forms.NumericUpDown
        Me.gb거래처 = New System.Windows.Forms.GroupBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rd사원 = New System.Windows.Forms.RadioButton
        Me.rd거래처 = New System.Windows.Forms.RadioButton
        Me.gb기간.SuspendLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbYear2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb거래처.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(296, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(96, 40)
        Me.bt인쇄.TabIndex = 1
        Me.bt인쇄.Text = " 인쇄"
        Me.bt인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(296, 64)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(96, 40)
        Me.bt종료.TabIndex = 4
        Me.bt종료.Text = " 종료"
        '
        'gb기간
        '
        Me.gb기간.Controls.Add(Me.Label5)
        Me.gb기간.Controls.Add(Me.tbYear1)
        Me.gb기간.Controls.Add(Me.tbMonth1)
        Me.gb기간.Controls.Add(Me.tbYear2)
        Me.gb기간.Controls.Add(Me.tbMonth2)
        Me.gb기간.Location = New System.Drawing.Point(8, 8)
        Me.gb기간.Name = "gb기간"
        Me.gb기간.Size = New System.Drawing.Size(272, 64)
        Me.gb기간.TabIndex = 2
        Me.gb기간.TabStop = False
        Me.gb기간.Text = "당월부터"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(128, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "~"
        '
        'tbYear1
        '
        Me.tbYear1.Font = New System.Drawing.Font("한컴돋움", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear1.Location = New System.Drawing.Point(16, 24)
        Me.tbYear1.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.tbYear1.Minimum = New Decimal(New Integer() {1991, 0, 0, 0})
        Me.tbYear1.Name = "tbYear1"
        Me.tbYear1.ReadOnly = True
        Me.tbYear1.Size = New System.Drawing.Size(64, 26)
        Me.tbYear1.TabIndex = 26
        Me.tbYear1.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'tbMonth1
        '
        Me.tbMonth1.Font = New System.Drawing.Font("한컴돋움", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth1.Location = New System.Drawing.Point(80, 24)
        Me.tbMonth1.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth1.Name = "tbMonth1"
        Me.tbMonth1.ReadOnly = True
        Me.tbMonth1.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth1.TabIndex = 29
        Me.tbMonth1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbYear2
        '
        Me.tbYear2.Font = New System.Drawing.Font("한컴돋움", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear2.Location = New System.Drawing.Point(152, 24)
        Me.tbYear2.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.tbYear2.Minimum = New Decimal(New Integer() {1991, 0, 0, 0})
        Me.tbYear2.Name = "tbYear2"
        Me.tbYear2.ReadOnly = True
        Me.tbYear2.Size = New System.Drawing.Size(64, 26)
        Me.tbYear2.TabIndex = 28
        Me.tbYear2.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'tbMonth2
        '
        Me.tbMonth2.Font = New System.Drawing.Font("한컴돋움", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth2.Location = New System.Drawing.Point(216, 24)
        Me.tbMonth2.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth2.Name = "tbMonth2"
        Me.tbMonth2.ReadOnly = True
        Me.tbMonth2.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth2.TabIndex = 30
        Me.tbMonth2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gb거래처
        '
        Me.gb거래처.Controls.Add(Me.bt거래처)
        Me.gb거래처.Controls.Add(Me.tb거래처)
        Me.gb거래처.Location = New System.Drawing.Point(8, 152)
        Me.gb거래처.Name = "gb거래처"
        Me.gb거래처.Size = New System.Drawing.Size(160, 104)
        Me.gb거래처.TabIndex = 0
        Me.gb거래처.TabStop = False
        Me.gb거래처.Text = "거래처"
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(16, 24)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(128, 32)
        Me.bt거래처.TabIndex = 54
        Me.bt거래처.Text = "거  래  처"
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(16, 64)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(128, 21)
        Me.tb거래처.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rd사원)
        Me.GroupBox6.Controls.Add(Me.rd거래처)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(272, 56)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "거래처별/사원별"
        '
        'rd사원
        '
        Me.rd사원.Location = New System.Drawing.Point(144, 24)
        Me.rd사원.Name = "rd사원"
        Me.rd사원.Size = New System.Drawing.Size(104, 24)
        Me.rd사원.TabIndex = 1
        Me.rd사원.Text = "사원별"
        '
        'rd거래처
        '
        Me.rd거래처.Checked = True
        Me.rd거래처.Location = New System.Drawing.Point(16, 24)
        Me.rd거래처.Name = "rd거래처"
        Me.rd거래처.Size = New System.Drawing.Size(104, 24)
        Me.rd거래처.TabIndex = 0
        Me.rd거래처.TabStop = True
        Me.rd거래처.Text = "거래처별"
        '
        'GUR_GRP
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(400, 269)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.gb거래처)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.gb기간)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GUR_GRP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처별 년월 매입/매출 현황"
        Me.gb기간.ResumeLayout(False)
        Me.gb기간.PerformLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbYear2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb거래처.ResumeLayout(False)
        Me.gb거래처.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
