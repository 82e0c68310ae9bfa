<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QNAnew
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QNAnew))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.sbt평균답변시간 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt질문하기 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.tb답변 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.tb질문 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt상세도움말1 = New System.Windows.Forms.Button
        Me.bt상세도움말2 = New System.Windows.Forms.Button
        Me.bt전자계산서수신인쇄 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.bt조회 = New System.Windows.Forms.Button
        Me.bt고객평가 = New System.Windows.Forms.Button
        Me.bt전체보기 = New System.Windows.Forms.Button
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt메뉴바로가기2 = New System.Windows.Forms.Button
        Me.bt메뉴바로가기1 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctFAQ = New System.Windows.Forms.ContextMenu
        Me.ctm소유권이전등본인인증 = New System.Windows.Forms.MenuItem
        Me.ctm자동갱신 = New System.Windows.Forms.MenuItem
        Me.ctm질문자메일기억 = New System.Windows.Forms.MenuItem
        Me.i평가아이콘 = New System.Windows.Forms.ImageList(Me.components)
        Me.tm읽기요청 = New System.Windows.Forms.Timer(Me.components)
        ' Text holders the code fills and reads (help numbers, waiting count, average time); not placed on the form.
        Me.lb상세도움말1 = New System.Windows.Forms.Label
        Me.lb상세도움말2 = New System.Windows.Forms.Label
        Me.bt접수상태 = New System.Windows.Forms.Button
        Me.lb평균처리시간 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Panel1.Controls.Add(Me.sbt평균답변시간)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.bt질문하기)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 55)
        Me.Panel1.TabIndex = 1
        '
        'sbt평균답변시간
        '
        Me.sbt평균답변시간.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.sbt평균답변시간.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.sbt평균답변시간.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.sbt평균답변시간.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sbt평균답변시간.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sbt평균답변시간.ForeColor = System.Drawing.Color.Silver
        Me.sbt평균답변시간.Location = New System.Drawing.Point(169, 16)
        Me.sbt평균답변시간.Name = "sbt평균답변시간"
        Me.sbt평균답변시간.Size = New System.Drawing.Size(457, 23)
        Me.sbt평균답변시간.TabIndex = 1
        Me.sbt평균답변시간.Text = "평균답변시간"
        Me.sbt평균답변시간.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(151, 55)
        Me.Button1.TabIndex = 157
        Me.Button1.Text = "질문과답변"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'bt질문하기
        '
        Me.bt질문하기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt질문하기.BackColor = System.Drawing.Color.Transparent
        Me.bt질문하기.BackgroundImage = CType(resources.GetObject("bt질문하기.BackgroundImage"), System.Drawing.Image)
        Me.bt질문하기.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt질문하기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt질문하기.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.bt질문하기.FlatAppearance.BorderSize = 0
        Me.bt질문하기.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.bt질문하기.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.bt질문하기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt질문하기.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt질문하기.ForeColor = System.Drawing.Color.White
        Me.bt질문하기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt질문하기.Location = New System.Drawing.Point(628, 10)
        Me.bt질문하기.Name = "bt질문하기"
        Me.bt질문하기.Size = New System.Drawing.Size(150, 37)
        Me.bt질문하기.TabIndex = 45
        Me.bt질문하기.Text = "목록보기(&A)"
        Me.bt질문하기.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.bt상세도움말1)
        Me.Panel2.Controls.Add(Me.bt상세도움말2)
        Me.Panel2.Controls.Add(Me.bt전자계산서수신인쇄)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.bt메뉴바로가기2)
        Me.Panel2.Controls.Add(Me.bt메뉴바로가기1)
        Me.Panel2.Controls.Add(Me.fp)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.Color.Gray
        Me.Panel2.Location = New System.Drawing.Point(0, 55)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 511)
        Me.Panel2.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.tb답변)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Location = New System.Drawing.Point(417, 290)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(365, 175)
        Me.Panel6.TabIndex = 166
        '
        'tb답변
        '
        Me.tb답변.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb답변.BackColor = System.Drawing.Color.White
        Me.tb답변.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb답변.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb답변.Location = New System.Drawing.Point(5, 40)
        Me.tb답변.Multiline = True
        Me.tb답변.Name = "tb답변"
        Me.tb답변.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb답변.Size = New System.Drawing.Size(355, 130)
        Me.tb답변.TabIndex = 41
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 164
        Me.Label2.Text = "답변내용"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.tb질문)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(20, 290)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(365, 175)
        Me.Panel5.TabIndex = 165
        '
        'tb질문
        '
        Me.tb질문.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb질문.BackColor = System.Drawing.Color.White
        Me.tb질문.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb질문.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb질문.Location = New System.Drawing.Point(5, 40)
        Me.tb질문.Multiline = True
        Me.tb질문.Name = "tb질문"
        Me.tb질문.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb질문.Size = New System.Drawing.Size(355, 130)
        Me.tb질문.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 163
        Me.Label1.Text = "질문내용"
        '
        'bt상세도움말1
        '
        Me.bt상세도움말1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상세도움말1.BackColor = System.Drawing.Color.Transparent
        Me.bt상세도움말1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt상세도움말1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt상세도움말1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt상세도움말1.FlatAppearance.BorderSize = 0
        Me.bt상세도움말1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.bt상세도움말1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.bt상세도움말1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt상세도움말1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt상세도움말1.Image = CType(resources.GetObject("bt상세도움말1.Image"), System.Drawing.Image)
        Me.bt상세도움말1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세도움말1.Location = New System.Drawing.Point(614, 470)
        Me.bt상세도움말1.Name = "bt상세도움말1"
        Me.bt상세도움말1.Size = New System.Drawing.Size(130, 35)
        Me.bt상세도움말1.TabIndex = 51
        Me.bt상세도움말1.Text = "상세도움말"
        Me.bt상세도움말1.UseVisualStyleBackColor = False
        '
        'bt상세도움말2
        '
        Me.bt상세도움말2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상세도움말2.BackColor = System.Drawing.Color.Transparent
        Me.bt상세도움말2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt상세도움말2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt상세도움말2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt상세도움말2.FlatAppearance.BorderSize = 0
        Me.bt상세도움말2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.bt상세도움말2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.bt상세도움말2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt상세도움말2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt상세도움말2.Image = CType(resources.GetObject("bt상세도움말2.Image"), System.Drawing.Image)
        Me.bt상세도움말2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세도움말2.Location = New System.Drawing.Point(474, 470)
        Me.bt상세도움말2.Name = "bt상세도움말2"
        Me.bt상세도움말2.Size = New System.Drawing.Size(130, 35)
        Me.bt상세도움말2.TabIndex = 50
        Me.bt상세도움말2.Text = "상세도움말"
        Me.bt상세도움말2.UseVisualStyleBackColor = False
        '
        'bt전자계산서수신인쇄
        '
        Me.bt전자계산서수신인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전자계산서수신인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt전자계산서수신인쇄.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt전자계산서수신인쇄.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt전자계산서수신인쇄.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt전자계산서수신인쇄.FlatAppearance.BorderSize = 0
        Me.bt전자계산서수신인쇄.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt전자계산서수신인쇄.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt전자계산서수신인쇄.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bt전자계산서수신인쇄.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt전자계산서수신인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자계산서수신인쇄.Location = New System.Drawing.Point(95, 470)
        Me.bt전자계산서수신인쇄.Name = "bt전자계산서수신인쇄"
        Me.bt전자계산서수신인쇄.Size = New System.Drawing.Size(195, 35)
        Me.bt전자계산서수신인쇄.TabIndex = 49
        Me.bt전자계산서수신인쇄.Text = "전자계산서 수신인쇄"
        Me.ToolTip1.SetToolTip(Me.bt전자계산서수신인쇄, "전자계산서 수신인쇄프로그램")
        Me.bt전자계산서수신인쇄.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 34)
        Me.Panel3.TabIndex = 159
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.bt조회)
        Me.Panel4.Controls.Add(Me.bt고객평가)
        Me.Panel4.Controls.Add(Me.bt전체보기)
        Me.Panel4.Controls.Add(Me.bt수정)
        Me.Panel4.Controls.Add(Me.bt새로고침)
        Me.Panel4.Controls.Add(Me.bt삭제)
        Me.Panel4.Location = New System.Drawing.Point(388, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(390, 34)
        Me.Panel4.TabIndex = 165
        '
        'bt조회
        '
        Me.bt조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt조회.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt조회.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt조회.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt조회.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt조회.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt조회.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bt조회.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt조회.Location = New System.Drawing.Point(8, -1)
        Me.bt조회.Name = "bt조회"
        Me.bt조회.Size = New System.Drawing.Size(43, 35)
        Me.bt조회.TabIndex = 163
        Me.bt조회.Text = "조회"
        Me.bt조회.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt조회.UseVisualStyleBackColor = False
        '
        'bt고객평가
        '
        Me.bt고객평가.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt고객평가.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt고객평가.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt고객평가.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt고객평가.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt고객평가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt고객평가.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt고객평가.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt고객평가.Location = New System.Drawing.Point(212, -1)
        Me.bt고객평가.Name = "bt고객평가"
        Me.bt고객평가.Size = New System.Drawing.Size(71, 35)
        Me.bt고객평가.TabIndex = 46
        Me.bt고객평가.Text = "고객평가"
        Me.ToolTip1.SetToolTip(Me.bt고객평가, "고객으로부터 불만족이나 친절미흡이 평가되었을 경우")
        Me.bt고객평가.UseVisualStyleBackColor = False
        '
        'bt전체보기
        '
        Me.bt전체보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전체보기.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt전체보기.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt전체보기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt전체보기.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt전체보기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전체보기.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bt전체보기.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt전체보기.Location = New System.Drawing.Point(135, -1)
        Me.bt전체보기.Name = "bt전체보기"
        Me.bt전체보기.Size = New System.Drawing.Size(68, 35)
        Me.bt전체보기.TabIndex = 160
        Me.bt전체보기.Text = "전체보기"
        Me.bt전체보기.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt전체보기.UseVisualStyleBackColor = False
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt수정.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt수정.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt수정.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt수정.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt수정.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt수정.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt수정.Location = New System.Drawing.Point(348, -1)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(43, 35)
        Me.bt수정.TabIndex = 47
        Me.bt수정.Text = "수정"
        Me.bt수정.UseVisualStyleBackColor = False
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt새로고침.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt새로고침.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt새로고침.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt새로고침.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt새로고침.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bt새로고침.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt새로고침.Location = New System.Drawing.Point(60, -1)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(68, 35)
        Me.bt새로고침.TabIndex = 48
        Me.bt새로고침.Text = "새로고침"
        Me.bt새로고침.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt삭제.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt삭제.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt삭제.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt삭제.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt삭제.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt삭제.Location = New System.Drawing.Point(294, -1)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(43, 35)
        Me.bt삭제.TabIndex = 47
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt메뉴바로가기2
        '
        Me.bt메뉴바로가기2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메뉴바로가기2.BackColor = System.Drawing.Color.Transparent
        Me.bt메뉴바로가기2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt메뉴바로가기2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt메뉴바로가기2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt메뉴바로가기2.FlatAppearance.BorderSize = 0
        Me.bt메뉴바로가기2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.bt메뉴바로가기2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.bt메뉴바로가기2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt메뉴바로가기2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt메뉴바로가기2.Image = CType(resources.GetObject("bt메뉴바로가기2.Image"), System.Drawing.Image)
        Me.bt메뉴바로가기2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메뉴바로가기2.Location = New System.Drawing.Point(470, 524)
        Me.bt메뉴바로가기2.Name = "bt메뉴바로가기2"
        Me.bt메뉴바로가기2.Size = New System.Drawing.Size(130, 35)
        Me.bt메뉴바로가기2.TabIndex = 53
        Me.bt메뉴바로가기2.Text = "작은음악실 바로가기"
        Me.bt메뉴바로가기2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt메뉴바로가기2.UseVisualStyleBackColor = False
        Me.bt메뉴바로가기2.Visible = False
        '
        'bt메뉴바로가기1
        '
        Me.bt메뉴바로가기1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메뉴바로가기1.BackColor = System.Drawing.Color.Transparent
        Me.bt메뉴바로가기1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt메뉴바로가기1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt메뉴바로가기1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt메뉴바로가기1.FlatAppearance.BorderSize = 0
        Me.bt메뉴바로가기1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.bt메뉴바로가기1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.bt메뉴바로가기1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt메뉴바로가기1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.bt메뉴바로가기1.Image = CType(resources.GetObject("bt메뉴바로가기1.Image"), System.Drawing.Image)
        Me.bt메뉴바로가기1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메뉴바로가기1.Location = New System.Drawing.Point(610, 524)
        Me.bt메뉴바로가기1.Name = "bt메뉴바로가기1"
        Me.bt메뉴바로가기1.Size = New System.Drawing.Size(130, 35)
        Me.bt메뉴바로가기1.TabIndex = 52
        Me.bt메뉴바로가기1.Text = "스트링현을 바로연주"
        Me.bt메뉴바로가기1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt메뉴바로가기1.UseVisualStyleBackColor = False
        Me.bt메뉴바로가기1.Visible = False
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fp.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Enhanced
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Location = New System.Drawing.Point(20, 55)
        Me.fp.Name = "fp"
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(762, 207)
        Me.fp.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.fpS.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fpS.ColumnHeader.DefaultStyle.Locked = False
        Me.fpS.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpS.GrayAreaBackColor = System.Drawing.Color.White
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.RowHeader.Visible = False
        Me.fpS.Rows.Default.Height = 22.0!
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 10
        '
        'ctFAQ
        '
        Me.ctFAQ.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm소유권이전등본인인증, Me.ctm자동갱신, Me.ctm질문자메일기억})
        '
        'ctm소유권이전등본인인증
        '
        Me.ctm소유권이전등본인인증.Index = 0
        Me.ctm소유권이전등본인인증.Text = "소유권이전 동의서 또는 인감증명첨부 인터넷 민원신청인입니다"
        '
        'ctm자동갱신
        '
        Me.ctm자동갱신.Index = 1
        Me.ctm자동갱신.Text = "자동갱신"
        '
        'ctm질문자메일기억
        '
        Me.ctm질문자메일기억.Index = 2
        Me.ctm질문자메일기억.Text = "질문자메일 기억겸 메일발송"
        '
        'i평가아이콘
        '
        Me.i평가아이콘.ImageStream = CType(resources.GetObject("i평가아이콘.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.i평가아이콘.TransparentColor = System.Drawing.Color.Transparent
        Me.i평가아이콘.Images.SetKeyName(0, "")
        Me.i평가아이콘.Images.SetKeyName(1, "")
        Me.i평가아이콘.Images.SetKeyName(2, "")
        Me.i평가아이콘.Images.SetKeyName(3, "")
        Me.i평가아이콘.Images.SetKeyName(4, "")
        Me.i평가아이콘.Images.SetKeyName(5, "")
        '
        'tm읽기요청
        '
        Me.tm읽기요청.Enabled = True
        Me.tm읽기요청.Interval = 500
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        '
        'QNAnew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 566)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(816, 605)
        Me.Name = "QNAnew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QNAnew"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sbt평균답변시간 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tb답변 As System.Windows.Forms.TextBox
    Friend WithEvents tb질문 As System.Windows.Forms.TextBox
    Friend WithEvents bt질문하기 As System.Windows.Forms.Button
    Friend WithEvents bt상세도움말2 As System.Windows.Forms.Button
    Friend WithEvents bt전자계산서수신인쇄 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ctFAQ As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm소유권이전등본인인증 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm자동갱신 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm질문자메일기억 As System.Windows.Forms.MenuItem
    Friend WithEvents i평가아이콘 As System.Windows.Forms.ImageList
    Friend WithEvents tm읽기요청 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt메뉴바로가기1 As System.Windows.Forms.Button
    Friend WithEvents bt메뉴바로가기2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt상세도움말1 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents bt조회 As System.Windows.Forms.Button
    Friend WithEvents bt고객평가 As System.Windows.Forms.Button
    Friend WithEvents bt전체보기 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button

End Class
