Partial Class Gita2
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents tp2A As System.Windows.Forms.TabPage
    Friend WithEvents tp5 As System.Windows.Forms.TabPage
    Friend WithEvents tp6 As System.Windows.Forms.TabPage
    Friend WithEvents tb8 As System.Windows.Forms.TabPage
    Friend WithEvents tb9 As System.Windows.Forms.TabPage
    Friend WithEvents tp2B As System.Windows.Forms.TabPage
    Friend WithEvents tp2C As System.Windows.Forms.TabPage
    Friend WithEvents tp2D As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btMain As System.Windows.Forms.Button
    Friend WithEvents btDefault As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btSubCancel As System.Windows.Forms.Button
    Friend WithEvents btSub As System.Windows.Forms.Button
    Friend WithEvents ListSub As System.Windows.Forms.ListView
    Friend WithEvents ListMain As System.Windows.Forms.ListView
    Friend WithEvents bt적용 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt프린터지정 As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm일반양식 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래명세표 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm세금계산서 As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ctm기타 As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt메뉴바탕색 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tp2A = New System.Windows.Forms.TabPage
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.tp2B = New System.Windows.Forms.TabPage
        Me.tp2C = New System.Windows.Forms.TabPage
        Me.tp2D = New System.Windows.Forms.TabPage
        Me.tp5 = New System.Windows.Forms.TabPage
        Me.tp6 = New System.Windows.Forms.TabPage
        Me.tb8 = New System.Windows.Forms.TabPage
        Me.tb9 = New System.Windows.Forms.TabPage
        Me.btMain = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.btDefault = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btSubCancel = New System.Windows.Forms.Button
        Me.btSub = New System.Windows.Forms.Button
        Me.ListSub = New System.Windows.Forms.ListView
        Me.ListMain = New System.Windows.Forms.ListView
        Me.bt적용 = New System.Windows.Forms.Button
        Me.bt프린터지정 = New System.Windows.Forms.Button
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm일반양식 = New System.Windows.Forms.MenuItem
        Me.ctm거래명세표 = New System.Windows.Forms.MenuItem
        Me.ctm세금계산서 = New System.Windows.Forms.MenuItem
        Me.ctm기타 = New System.Windows.Forms.MenuItem
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt메뉴바탕색 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.tp2A.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tp2A)
        Me.TabControl1.Controls.Add(Me.tp2B)
        Me.TabControl1.Controls.Add(Me.tp2C)
        Me.TabControl1.Controls.Add(Me.tp2D)
        Me.TabControl1.Controls.Add(Me.tp5)
        Me.TabControl1.Controls.Add(Me.tp6)
        Me.TabControl1.Controls.Add(Me.tb8)
        Me.TabControl1.Controls.Add(Me.tb9)
        Me.TabControl1.Font = New System.Drawing.Font("Gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 24)
        Me.TabControl1.TabIndex = 1
        '
        'tp2A
        '
        Me.tp2A.Controls.Add(Me.ListBox1)
        Me.tp2A.Location = New System.Drawing.Point(4, 22)
        Me.tp2A.Name = "tp2A"
        Me.tp2A.Size = New System.Drawing.Size(768, 0)
        Me.tp2A.TabIndex = 0
        Me.tp2A.Text = "기본화면"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(16, 16)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(736, 329)
        Me.ListBox1.TabIndex = 0
        '
        'tp2B
        '
        Me.tp2B.Location = New System.Drawing.Point(4, 22)
        Me.tp2B.Name = "tp2B"
        Me.tp2B.Size = New System.Drawing.Size(768, -2)
        Me.tp2B.TabIndex = 5
        Me.tp2B.Text = "입력화면"
        '
        'tp2C
        '
        Me.tp2C.Location = New System.Drawing.Point(4, 22)
        Me.tp2C.Name = "tp2C"
        Me.tp2C.Size = New System.Drawing.Size(768, -2)
        Me.tp2C.TabIndex = 6
        Me.tp2C.Text = "설계화면"
        '
        'tp2D
        '
        Me.tp2D.Location = New System.Drawing.Point(4, 22)
        Me.tp2D.Name = "tp2D"
        Me.tp2D.Size = New System.Drawing.Size(768, -2)
        Me.tp2D.TabIndex = 7
        Me.tp2D.Text = "메뉴바 설정"
        '
        'tp5
        '
        Me.tp5.Location = New System.Drawing.Point(4, 22)
        Me.tp5.Name = "tp5"
        Me.tp5.Size = New System.Drawing.Size(768, -2)
        Me.tp5.TabIndex = 1
        Me.tp5.Text = "인쇄출력"
        '
        'tp6
        '
        Me.tp6.Location = New System.Drawing.Point(4, 22)
        Me.tp6.Name = "tp6"
        Me.tp6.Size = New System.Drawing.Size(768, -2)
        Me.tp6.TabIndex = 2
        Me.tp6.Text = "전산자동화"
        '
        'tb8
        '
        Me.tb8.Location = New System.Drawing.Point(4, 22)
        Me.tb8.Name = "tb8"
        Me.tb8.Size = New System.Drawing.Size(768, -2)
        Me.tb8.TabIndex = 3
        Me.tb8.Text = "테이블검토"
        '
        'tb9
        '
        Me.tb9.Location = New System.Drawing.Point(4, 22)
        Me.tb9.Name = "tb9"
        Me.tb9.Size = New System.Drawing.Size(768, -2)
        Me.tb9.TabIndex = 4
        Me.tb9.Text = "기초자료"
        '
        'btMain
        '
        Me.btMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btMain.Location = New System.Drawing.Point(9, 336)
        Me.btMain.Name = "btMain"
        Me.btMain.Size = New System.Drawing.Size(183, 40)
        Me.btMain.TabIndex = 0
        Me.btMain.Text = "정 보 찾 기 (메 인)"
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt확인.Location = New System.Drawing.Point(9, 432)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 3
        Me.bt확인.Text = "확    인"
        '
        'btDefault
        '
        Me.btDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btDefault.Location = New System.Drawing.Point(105, 384)
        Me.btDefault.Name = "btDefault"
        Me.btDefault.Size = New System.Drawing.Size(88, 40)
        Me.btDefault.TabIndex = 4
        Me.btDefault.Text = "기본화면으로~Quick"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(448, 331)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(336, 22)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.Text = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(392, 335)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "검색명 : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btSubCancel
        '
        Me.btSubCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSubCancel.Location = New System.Drawing.Point(296, 432)
        Me.btSubCancel.Name = "btSubCancel"
        Me.btSubCancel.Size = New System.Drawing.Size(88, 40)
        Me.btSubCancel.TabIndex = 8
        Me.btSubCancel.Text = "닫      기"
        '
        'btSub
        '
        Me.btSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSub.Location = New System.Drawing.Point(256, 360)
        Me.btSub.Name = "btSub"
        Me.btSub.Size = New System.Drawing.Size(128, 32)
        Me.btSub.TabIndex = 9
        Me.btSub.Text = "검     색"
        '
        'ListSub
        '
        Me.ListSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListSub.Font = New System.Drawing.Font("Gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ListSub.Location = New System.Drawing.Point(392, 358)
        Me.ListSub.Name = "ListSub"
        Me.ListSub.Size = New System.Drawing.Size(392, 112)
        Me.ListSub.TabIndex = 22
        '
        'ListMain
        '
        Me.ListMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListMain.Font = New System.Drawing.Font("Gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ListMain.Location = New System.Drawing.Point(8, 32)
        Me.ListMain.Name = "ListMain"
        Me.ListMain.Size = New System.Drawing.Size(776, 294)
        Me.ListMain.TabIndex = 21
        '
        'bt적용
        '
        Me.bt적용.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt적용.Location = New System.Drawing.Point(9, 384)
        Me.bt적용.Name = "bt적용"
        Me.bt적용.Size = New System.Drawing.Size(88, 40)
        Me.bt적용.TabIndex = 23
        Me.bt적용.Text = "적      용"
        '
        'bt프린터지정
        '
        Me.bt프린터지정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt프린터지정.ContextMenu = Me.ContextMenu1
        Me.bt프린터지정.Location = New System.Drawing.Point(104, 432)
        Me.bt프린터지정.Name = "bt프린터지정"
        Me.bt프린터지정.Size = New System.Drawing.Size(88, 40)
        Me.bt프린터지정.TabIndex = 24
        Me.bt프린터지정.Text = "프린터 지정"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm일반양식, Me.ctm거래명세표, Me.ctm세금계산서, Me.ctm기타})
        '
        'ctm일반양식
        '
        Me.ctm일반양식.Index = 0
        Me.ctm일반양식.Text = "일반양식"
        '
        'ctm거래명세표
        '
        Me.ctm거래명세표.Index = 1
        Me.ctm거래명세표.Text = "거래명세표"
        '
        'ctm세금계산서
        '
        Me.ctm세금계산서.Index = 2
        Me.ctm세금계산서.Text = "세금계산서"
        '
        'ctm기타
        '
        Me.ctm기타.Index = 3
        Me.ctm기타.Text = "? 기타 양식"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(216, 400)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 32)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "차수변경은 난이도에서 조절"
        '
        'bt메뉴바탕색
        '
        Me.bt메뉴바탕색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt메뉴바탕색.ContextMenu = Me.ContextMenu1
        Me.bt메뉴바탕색.Location = New System.Drawing.Point(200, 432)
        Me.bt메뉴바탕색.Name = "bt메뉴바탕색"
        Me.bt메뉴바탕색.Size = New System.Drawing.Size(88, 40)
        Me.bt메뉴바탕색.TabIndex = 27
        Me.bt메뉴바탕색.Text = "<메뉴색변경>"
        '
        'Gita2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 478)
        Me.Controls.Add(Me.bt메뉴바탕색)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bt프린터지정)
        Me.Controls.Add(Me.bt적용)
        Me.Controls.Add(Me.ListSub)
        Me.Controls.Add(Me.ListMain)
        Me.Controls.Add(Me.btSub)
        Me.Controls.Add(Me.btSubCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btDefault)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.btMain)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.Name = "Gita2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dr 설정정보 Ver 2.0"
        Me.TabControl1.ResumeLayout(False)
        Me.tp2A.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
