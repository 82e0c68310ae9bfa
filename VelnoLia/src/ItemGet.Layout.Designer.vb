Imports System.Data.OleDb
Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemGet))
        Me.bt중복검사 = New System.Windows.Forms.Button
        Me.tb현재고 = New System.Windows.Forms.TextBox
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt제조처리 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt박스바코드변환 = New System.Windows.Forms.Button
        Me.bt바코드변환 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.bt비고 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.bt단위 = New System.Windows.Forms.Button
        Me.bt관리코드 = New System.Windows.Forms.Button
        Me.bt규격 = New System.Windows.Forms.Button
        Me.bt품명 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cb대분류 = New System.Windows.Forms.ComboBox
        Me.cb세무처리 = New System.Windows.Forms.ComboBox
        Me.tb비고2 = New System.Windows.Forms.TextBox
        Me.cb품목구분 = New System.Windows.Forms.ComboBox
        Me.tbAS재고 = New System.Windows.Forms.TextBox
        Me.tb적정재고 = New System.Windows.Forms.TextBox
        Me.tb박스입수 = New System.Windows.Forms.TextBox
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.tb단위 = New System.Windows.Forms.TextBox
        Me.tb관리코드 = New System.Windows.Forms.TextBox
        Me.tb규격 = New System.Windows.Forms.TextBox
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.gb이월자료 = New System.Windows.Forms.GroupBox
        Me.bt이월박스 = New System.Windows.Forms.Button
        Me.tb이월박스 = New System.Windows.Forms.TextBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.up이월연도 = New System.Windows.Forms.NumericUpDown
        Me.tb이월단가 = New System.Windows.Forms.TextBox
        Me.tb이월재고 = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.gb품목사진 = New System.Windows.Forms.GroupBox
        Me.lb사진갯수 = New System.Windows.Forms.Label
        Me.bt다음 = New System.Windows.Forms.Button
        Me.bt이전 = New System.Windows.Forms.Button
        Me.bturl입력 = New System.Windows.Forms.Button
        Me.pb품목사진 = New System.Windows.Forms.PictureBox
        Me.bt품목사진 = New System.Windows.Forms.Button
        Me.bt확대 = New System.Windows.Forms.Button
        Me.bt사진삭제 = New System.Windows.Forms.Button
        Me.lb품목사진 = New System.Windows.Forms.Label
        Me.gb기본단가 = New System.Windows.Forms.GroupBox
        Me.lbPER3 = New System.Windows.Forms.Label
        Me.lbPER2 = New System.Windows.Forms.Label
        Me.lbPER1 = New System.Windows.Forms.Label
        Me.bt출고B가 = New System.Windows.Forms.Button
        Me.bt출고A가 = New System.Windows.Forms.Button
        Me.bt소비가 = New System.Windows.Forms.Button
        Me.tb소비가 = New System.Windows.Forms.TextBox
        Me.tb출고B가 = New System.Windows.Forms.TextBox
        Me.tb출고A가 = New System.Windows.Forms.TextBox
        Me.tb입고가 = New System.Windows.Forms.TextBox
        Me.bt입고가 = New System.Windows.Forms.Button
        Me.bt지점처리 = New System.Windows.Forms.Button
        Me.gb확장단가 = New System.Windows.Forms.GroupBox
        Me.lbPER10 = New System.Windows.Forms.Label
        Me.lbPER9 = New System.Windows.Forms.Label
        Me.lbPER8 = New System.Windows.Forms.Label
        Me.lbPER7 = New System.Windows.Forms.Label
        Me.lbPER6 = New System.Windows.Forms.Label
        Me.lbPER5 = New System.Windows.Forms.Label
        Me.lbPER4 = New System.Windows.Forms.Label
        Me.bt출고I가 = New System.Windows.Forms.Button
        Me.bt출고H가 = New System.Windows.Forms.Button
        Me.bt출고G가 = New System.Windows.Forms.Button
        Me.bt출고F가 = New System.Windows.Forms.Button
        Me.bt출고E가 = New System.Windows.Forms.Button
        Me.bt출고D가 = New System.Windows.Forms.Button
        Me.tb출고H가 = New System.Windows.Forms.TextBox
        Me.tb출고I가 = New System.Windows.Forms.TextBox
        Me.tb출고G가 = New System.Windows.Forms.TextBox
        Me.tb출고D가 = New System.Windows.Forms.TextBox
        Me.tb출고C가 = New System.Windows.Forms.TextBox
        Me.tb출고F가 = New System.Windows.Forms.TextBox
        Me.tb출고E가 = New System.Windows.Forms.TextBox
        Me.bt출고C가 = New System.Windows.Forms.Button
        Me.dt등록일 = New System.Windows.Forms.DateTimePicker
        Me.bt제품카드 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.ck선택사항기억 = New System.Windows.Forms.CheckBox
        Me.tb비고3 = New System.Windows.Forms.TextBox
        Me.bt박스재고 = New System.Windows.Forms.Button
        Me.tb박스재고 = New System.Windows.Forms.TextBox
        Me.cb부위코드 = New System.Windows.Forms.ComboBox
        Me.tb부위 = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt박스품목검색 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.bt자동단가계산환경 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.bt출고W가 = New System.Windows.Forms.Button
        Me.bt출고V가 = New System.Windows.Forms.Button
        Me.bt출고U가 = New System.Windows.Forms.Button
        Me.bt출고T가 = New System.Windows.Forms.Button
        Me.bt출고S가 = New System.Windows.Forms.Button
        Me.bt출고R가 = New System.Windows.Forms.Button
        Me.tb출고V가 = New System.Windows.Forms.TextBox
        Me.tb출고W가 = New System.Windows.Forms.TextBox
        Me.tb출고U가 = New System.Windows.Forms.TextBox
        Me.tb출고R가 = New System.Windows.Forms.TextBox
        Me.tb출고Q가 = New System.Windows.Forms.TextBox
        Me.tb출고T가 = New System.Windows.Forms.TextBox
        Me.tb출고S가 = New System.Windows.Forms.TextBox
        Me.bt출고Q가 = New System.Windows.Forms.Button
        Me.bt출고P가 = New System.Windows.Forms.Button
        Me.bt출고O가 = New System.Windows.Forms.Button
        Me.bt출고N가 = New System.Windows.Forms.Button
        Me.bt출고M가 = New System.Windows.Forms.Button
        Me.bt출고L가 = New System.Windows.Forms.Button
        Me.bt출고K가 = New System.Windows.Forms.Button
        Me.tb출고O가 = New System.Windows.Forms.TextBox
        Me.tb출고P가 = New System.Windows.Forms.TextBox
        Me.tb출고N가 = New System.Windows.Forms.TextBox
        Me.tb출고K가 = New System.Windows.Forms.TextBox
        Me.tb출고J가 = New System.Windows.Forms.TextBox
        Me.tb출고M가 = New System.Windows.Forms.TextBox
        Me.tb출고L가 = New System.Windows.Forms.TextBox
        Me.bt출고J가 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.tb품목별할인률 = New System.Windows.Forms.TextBox
        Me.bt주문코드 = New System.Windows.Forms.Button
        Me.tb주문코드 = New System.Windows.Forms.TextBox
        Me.bt매입처 = New System.Windows.Forms.Button
        Me.tb매입처 = New System.Windows.Forms.TextBox
        Me.cb쇠고기_돼지_주류 = New System.Windows.Forms.ComboBox
        Me.ck확장기능 = New System.Windows.Forms.CheckBox
        Me.ct최근품목검색열 = New System.Windows.Forms.ContextMenu
        Me.ctm최근검색1 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색2 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색3 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색4 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색5 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색6 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색7 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색8 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색9 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색10 = New System.Windows.Forms.MenuItem
        Me.bt과거검색이력 = New System.Windows.Forms.Button
        Me.pn육류이력제 = New System.Windows.Forms.Panel
        Me.cb주종 = New System.Windows.Forms.ComboBox
        Me.pn철강 = New System.Windows.Forms.Panel
        Me.lb구조율 = New System.Windows.Forms.Label
        Me.lb비중 = New System.Windows.Forms.Label
        Me.tb철강비중 = New System.Windows.Forms.TextBox
        Me.tb철강구조율 = New System.Windows.Forms.TextBox
        Me.cb철강종류 = New System.Windows.Forms.ComboBox
        Me.tb색상지정 = New System.Windows.Forms.TextBox
        Me.bt색상지정 = New System.Windows.Forms.Button
        Me.bt세부정보쇼핑몰 = New System.Windows.Forms.Button
        Me.ckLOT처리 = New System.Windows.Forms.CheckBox
        Me.tb박스품목검색 = New System.Windows.Forms.TextBox
        Me.lb박스품목내부코드 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.cb포인트 = New System.Windows.Forms.ComboBox
        Me.pn온라인주문수량제한 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb온라인주문제한_총주문 = New System.Windows.Forms.TextBox
        Me.tb온라인주문제한_지점별 = New System.Windows.Forms.TextBox
        Me.bt클라우드 = New System.Windows.Forms.Button
        Me.tm클라우드체커 = New System.Windows.Forms.Timer(Me.components)
        Me.cb샵연동 = New System.Windows.Forms.ComboBox
        Me.tb평균매출일 = New System.Windows.Forms.TextBox
        Me.tb여유수량 = New System.Windows.Forms.TextBox
        Me.gb이월자료.SuspendLayout()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb품목사진.SuspendLayout()
        CType(Me.pb품목사진, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb기본단가.SuspendLayout()
        Me.gb확장단가.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pn육류이력제.SuspendLayout()
        Me.pn철강.SuspendLayout()
        Me.pn온라인주문수량제한.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt중복검사
        '
        Me.bt중복검사.BackColor = System.Drawing.Color.Transparent
        Me.bt중복검사.Location = New System.Drawing.Point(8, 525)
        Me.bt중복검사.Name = "bt중복검사"
        Me.bt중복검사.Size = New System.Drawing.Size(100, 40)
        Me.bt중복검사.TabIndex = 14
        Me.bt중복검사.TabStop = False
        Me.bt중복검사.Text = "중복검사"
        Me.ToolTip1.SetToolTip(Me.bt중복검사, "품명옆 단축키 B")
        Me.bt중복검사.UseVisualStyleBackColor = False
        '
        'tb현재고
        '
        Me.tb현재고.Location = New System.Drawing.Point(80, 157)
        Me.tb현재고.Name = "tb현재고"
        Me.tb현재고.Size = New System.Drawing.Size(101, 21)
        Me.tb현재고.TabIndex = 6
        Me.tb현재고.Text = "0"
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(771, 525)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 40)
        Me.bt취소.TabIndex = 18
        Me.bt취소.TabStop = False
        Me.bt취소.Text = "취 소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt제조처리
        '
        Me.bt제조처리.BackColor = System.Drawing.Color.Transparent
        Me.bt제조처리.Location = New System.Drawing.Point(222, 525)
        Me.bt제조처리.Name = "bt제조처리"
        Me.bt제조처리.Size = New System.Drawing.Size(100, 40)
        Me.bt제조처리.TabIndex = 16
        Me.bt제조처리.TabStop = False
        Me.bt제조처리.Text = "제조처리"
        Me.bt제조처리.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(663, 525)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(96, 40)
        Me.bt저장.TabIndex = 17
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "저 장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt박스바코드변환
        '
        Me.bt박스바코드변환.BackColor = System.Drawing.Color.Transparent
        Me.bt박스바코드변환.Location = New System.Drawing.Point(533, 337)
        Me.bt박스바코드변환.Name = "bt박스바코드변환"
        Me.bt박스바코드변환.Size = New System.Drawing.Size(99, 24)
        Me.bt박스바코드변환.TabIndex = 31
        Me.bt박스바코드변환.TabStop = False
        Me.bt박스바코드변환.Text = "박스바코드변환"
        Me.bt박스바코드변환.UseCompatibleTextRendering = True
        Me.bt박스바코드변환.UseVisualStyleBackColor = False
        '
        'bt바코드변환
        '
        Me.bt바코드변환.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드변환.Location = New System.Drawing.Point(242, 95)
        Me.bt바코드변환.Name = "bt바코드변환"
        Me.bt바코드변환.Size = New System.Drawing.Size(80, 24)
        Me.bt바코드변환.TabIndex = 30
        Me.bt바코드변환.TabStop = False
        Me.bt바코드변환.Text = "바코드변환"
        Me.bt바코드변환.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Transparent
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Location = New System.Drawing.Point(472, 305)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(72, 24)
        Me.Button29.TabIndex = 29
        Me.Button29.TabStop = False
        Me.Button29.Text = "세무처리"
        Me.Button29.UseCompatibleTextRendering = True
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Transparent
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Location = New System.Drawing.Point(296, 305)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(72, 24)
        Me.Button28.TabIndex = 28
        Me.Button28.TabStop = False
        Me.Button28.Text = "품목구분"
        Me.Button28.UseCompatibleTextRendering = True
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Transparent
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Location = New System.Drawing.Point(232, 391)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(56, 24)
        Me.Button15.TabIndex = 27
        Me.Button15.TabStop = False
        Me.Button15.Text = "분실재고"
        Me.Button15.UseCompatibleTextRendering = True
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Transparent
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Location = New System.Drawing.Point(232, 364)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(56, 24)
        Me.Button14.TabIndex = 26
        Me.Button14.TabStop = False
        Me.Button14.Text = "현재고"
        Me.Button14.UseCompatibleTextRendering = True
        Me.Button14.UseVisualStyleBackColor = False
        '
        'bt비고
        '
        Me.bt비고.BackColor = System.Drawing.Color.Transparent
        Me.bt비고.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt비고.ForeColor = System.Drawing.Color.Blue
        Me.bt비고.Location = New System.Drawing.Point(232, 336)
        Me.bt비고.Name = "bt비고"
        Me.bt비고.Size = New System.Drawing.Size(56, 24)
        Me.bt비고.TabIndex = 25
        Me.bt비고.TabStop = False
        Me.bt비고.Text = "비고(&N)"
        Me.ToolTip1.SetToolTip(Me.bt비고, "이전단축키 ALT+N")
        Me.bt비고.UseCompatibleTextRendering = True
        Me.bt비고.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(8, 216)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 24)
        Me.Button9.TabIndex = 24
        Me.Button9.TabStop = False
        Me.Button9.Text = "AS재고"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(8, 186)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(64, 24)
        Me.Button8.TabIndex = 23
        Me.Button8.TabStop = False
        Me.Button8.Text = "적정재고"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Transparent
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(8, 155)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(64, 24)
        Me.Button7.TabIndex = 22
        Me.Button7.TabStop = False
        Me.Button7.Text = "현재고"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(173, 125)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(63, 24)
        Me.Button6.TabIndex = 21
        Me.Button6.TabStop = False
        Me.Button6.Text = "적요A"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'bt단위
        '
        Me.bt단위.BackColor = System.Drawing.Color.Transparent
        Me.bt단위.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt단위.Location = New System.Drawing.Point(8, 125)
        Me.bt단위.Name = "bt단위"
        Me.bt단위.Size = New System.Drawing.Size(64, 24)
        Me.bt단위.TabIndex = 20
        Me.bt단위.TabStop = False
        Me.bt단위.Text = "단위(&U)"
        Me.bt단위.UseVisualStyleBackColor = False
        '
        'bt관리코드
        '
        Me.bt관리코드.BackColor = System.Drawing.Color.Transparent
        Me.bt관리코드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt관리코드.ForeColor = System.Drawing.Color.Blue
        Me.bt관리코드.Location = New System.Drawing.Point(8, 95)
        Me.bt관리코드.Name = "bt관리코드"
        Me.bt관리코드.Size = New System.Drawing.Size(64, 24)
        Me.bt관리코드.TabIndex = 19
        Me.bt관리코드.TabStop = False
        Me.bt관리코드.Text = "관리코드"
        Me.ToolTip1.SetToolTip(Me.bt관리코드, "이전단축키 ALT+U")
        Me.bt관리코드.UseVisualStyleBackColor = False
        '
        'bt규격
        '
        Me.bt규격.BackColor = System.Drawing.Color.Transparent
        Me.bt규격.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt규격.Location = New System.Drawing.Point(8, 66)
        Me.bt규격.Name = "bt규격"
        Me.bt규격.Size = New System.Drawing.Size(64, 24)
        Me.bt규격.TabIndex = 18
        Me.bt규격.TabStop = False
        Me.bt규격.Text = "규격(&S)"
        Me.bt규격.UseVisualStyleBackColor = False
        '
        'bt품명
        '
        Me.bt품명.BackColor = System.Drawing.Color.Transparent
        Me.bt품명.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품명.Location = New System.Drawing.Point(8, 37)
        Me.bt품명.Name = "bt품명"
        Me.bt품명.Size = New System.Drawing.Size(64, 24)
        Me.bt품명.TabIndex = 17
        Me.bt품명.TabStop = False
        Me.bt품명.Text = "품명(&H)"
        Me.bt품명.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 16
        Me.Button1.TabStop = False
        Me.Button1.Text = "대분류"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cb대분류
        '
        Me.cb대분류.BackColor = System.Drawing.Color.Yellow
        Me.cb대분류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb대분류.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb대분류.ForeColor = System.Drawing.Color.ForestGreen
        Me.cb대분류.ItemHeight = 12
        Me.cb대분류.Location = New System.Drawing.Point(102, 8)
        Me.cb대분류.MaxDropDownItems = 50
        Me.cb대분류.Name = "cb대분류"
        Me.cb대분류.Size = New System.Drawing.Size(220, 20)
        Me.cb대분류.TabIndex = 0
        Me.cb대분류.TabStop = False
        '
        'cb세무처리
        '
        Me.cb세무처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb세무처리.Location = New System.Drawing.Point(552, 306)
        Me.cb세무처리.Name = "cb세무처리"
        Me.cb세무처리.Size = New System.Drawing.Size(80, 20)
        Me.cb세무처리.TabIndex = 10
        '
        'tb비고2
        '
        Me.tb비고2.Location = New System.Drawing.Point(296, 365)
        Me.tb비고2.Name = "tb비고2"
        Me.tb비고2.Size = New System.Drawing.Size(336, 21)
        Me.tb비고2.TabIndex = 12
        Me.tb비고2.Text = "  "
        '
        'cb품목구분
        '
        Me.cb품목구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목구분.Location = New System.Drawing.Point(376, 306)
        Me.cb품목구분.Name = "cb품목구분"
        Me.cb품목구분.Size = New System.Drawing.Size(80, 20)
        Me.cb품목구분.TabIndex = 9
        '
        'tbAS재고
        '
        Me.tbAS재고.Location = New System.Drawing.Point(80, 216)
        Me.tbAS재고.Name = "tbAS재고"
        Me.tbAS재고.Size = New System.Drawing.Size(101, 21)
        Me.tbAS재고.TabIndex = 8
        '
        'tb적정재고
        '
        Me.tb적정재고.Location = New System.Drawing.Point(80, 188)
        Me.tb적정재고.Name = "tb적정재고"
        Me.tb적정재고.Size = New System.Drawing.Size(101, 21)
        Me.tb적정재고.TabIndex = 7
        Me.tb적정재고.Text = "0"
        '
        'tb박스입수
        '
        Me.tb박스입수.Location = New System.Drawing.Point(242, 126)
        Me.tb박스입수.Name = "tb박스입수"
        Me.tb박스입수.Size = New System.Drawing.Size(79, 21)
        Me.tb박스입수.TabIndex = 5
        '
        'tb비고
        '
        Me.tb비고.Location = New System.Drawing.Point(296, 338)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(236, 21)
        Me.tb비고.TabIndex = 11
        Me.tb비고.Text = " 없 음"
        '
        'tb단위
        '
        Me.tb단위.Location = New System.Drawing.Point(80, 127)
        Me.tb단위.Name = "tb단위"
        Me.tb단위.Size = New System.Drawing.Size(87, 21)
        Me.tb단위.TabIndex = 4
        Me.tb단위.Text = "EA"
        '
        'tb관리코드
        '
        Me.tb관리코드.Location = New System.Drawing.Point(80, 96)
        Me.tb관리코드.Name = "tb관리코드"
        Me.tb관리코드.Size = New System.Drawing.Size(156, 21)
        Me.tb관리코드.TabIndex = 3
        Me.tb관리코드.Text = "AHview 물 period 50"
        '
        'tb규격
        '
        Me.tb규격.Location = New System.Drawing.Point(80, 67)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(242, 21)
        Me.tb규격.TabIndex = 2
        Me.tb규격.Text = "  "
        '
        'tb품명
        '
        Me.tb품명.Location = New System.Drawing.Point(80, 38)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(242, 21)
        Me.tb품명.TabIndex = 1
        Me.tb품명.Text = " 1품목입력"
        '
        'gb이월자료
        '
        Me.gb이월자료.BackColor = System.Drawing.Color.Transparent
        Me.gb이월자료.Controls.Add(Me.bt이월박스)
        Me.gb이월자료.Controls.Add(Me.tb이월박스)
        Me.gb이월자료.Controls.Add(Me.Button12)
        Me.gb이월자료.Controls.Add(Me.Button11)
        Me.gb이월자료.Controls.Add(Me.up이월연도)
        Me.gb이월자료.Controls.Add(Me.tb이월단가)
        Me.gb이월자료.Controls.Add(Me.tb이월재고)
        Me.gb이월자료.Controls.Add(Me.Button10)
        Me.gb이월자료.Location = New System.Drawing.Point(8, 371)
        Me.gb이월자료.Name = "gb이월자료"
        Me.gb이월자료.Size = New System.Drawing.Size(208, 142)
        Me.gb이월자료.TabIndex = 14
        Me.gb이월자료.TabStop = False
        Me.gb이월자료.Text = "이월자료"
        Me.gb이월자료.UseCompatibleTextRendering = True
        '
        'bt이월박스
        '
        Me.bt이월박스.BackColor = System.Drawing.Color.Transparent
        Me.bt이월박스.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt이월박스.Location = New System.Drawing.Point(8, 110)
        Me.bt이월박스.Name = "bt이월박스"
        Me.bt이월박스.Size = New System.Drawing.Size(64, 24)
        Me.bt이월박스.TabIndex = 29
        Me.bt이월박스.TabStop = False
        Me.bt이월박스.Text = "이월박스"
        Me.bt이월박스.UseVisualStyleBackColor = False
        '
        'tb이월박스
        '
        Me.tb이월박스.Location = New System.Drawing.Point(80, 111)
        Me.tb이월박스.Name = "tb이월박스"
        Me.tb이월박스.Size = New System.Drawing.Size(104, 21)
        Me.tb이월박스.TabIndex = 28
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Transparent
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(8, 80)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(64, 24)
        Me.Button12.TabIndex = 27
        Me.Button12.TabStop = False
        Me.Button12.Text = "이월단가"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Transparent
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(8, 50)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(64, 24)
        Me.Button11.TabIndex = 26
        Me.Button11.TabStop = False
        Me.Button11.Text = "이월잔량"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'up이월연도
        '
        Me.up이월연도.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up이월연도.Location = New System.Drawing.Point(80, 19)
        Me.up이월연도.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.up이월연도.Name = "up이월연도"
        Me.up이월연도.Size = New System.Drawing.Size(64, 26)
        Me.up이월연도.TabIndex = 0
        '
        'tb이월단가
        '
        Me.tb이월단가.Location = New System.Drawing.Point(80, 81)
        Me.tb이월단가.Name = "tb이월단가"
        Me.tb이월단가.Size = New System.Drawing.Size(104, 21)
        Me.tb이월단가.TabIndex = 2
        '
        'tb이월재고
        '
        Me.tb이월재고.Location = New System.Drawing.Point(80, 51)
        Me.tb이월재고.Name = "tb이월재고"
        Me.tb이월재고.Size = New System.Drawing.Size(104, 21)
        Me.tb이월재고.TabIndex = 1
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(8, 19)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(64, 24)
        Me.Button10.TabIndex = 25
        Me.Button10.TabStop = False
        Me.Button10.Text = "이월연도"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'gb품목사진
        '
        Me.gb품목사진.BackColor = System.Drawing.Color.Transparent
        Me.gb품목사진.Controls.Add(Me.lb사진갯수)
        Me.gb품목사진.Controls.Add(Me.bt다음)
        Me.gb품목사진.Controls.Add(Me.bt이전)
        Me.gb품목사진.Controls.Add(Me.bturl입력)
        Me.gb품목사진.Controls.Add(Me.pb품목사진)
        Me.gb품목사진.Controls.Add(Me.bt품목사진)
        Me.gb품목사진.Controls.Add(Me.bt확대)
        Me.gb품목사진.Controls.Add(Me.bt사진삭제)
        Me.gb품목사진.Location = New System.Drawing.Point(328, 6)
        Me.gb품목사진.Name = "gb품목사진"
        Me.gb품목사진.Size = New System.Drawing.Size(304, 256)
        Me.gb품목사진.TabIndex = 15
        Me.gb품목사진.TabStop = False
        Me.gb품목사진.Text = "품목사진"
        Me.gb품목사진.UseCompatibleTextRendering = True
        '
        'lb사진갯수
        '
        Me.lb사진갯수.AutoSize = True
        Me.lb사진갯수.Location = New System.Drawing.Point(216, 228)
        Me.lb사진갯수.Name = "lb사진갯수"
        Me.lb사진갯수.Size = New System.Drawing.Size(35, 12)
        Me.lb사진갯수.TabIndex = 71
        Me.lb사진갯수.Text = "10/35"
        Me.lb사진갯수.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bt다음
        '
        Me.bt다음.BackColor = System.Drawing.Color.Transparent
        Me.bt다음.Location = New System.Drawing.Point(277, 222)
        Me.bt다음.Name = "bt다음"
        Me.bt다음.Size = New System.Drawing.Size(22, 26)
        Me.bt다음.TabIndex = 69
        Me.bt다음.Text = ">"
        Me.bt다음.UseVisualStyleBackColor = False
        '
        'bt이전
        '
        Me.bt이전.BackColor = System.Drawing.Color.Transparent
        Me.bt이전.Location = New System.Drawing.Point(255, 222)
        Me.bt이전.Name = "bt이전"
        Me.bt이전.Size = New System.Drawing.Size(22, 26)
        Me.bt이전.TabIndex = 70
        Me.bt이전.Text = "<"
        Me.bt이전.UseVisualStyleBackColor = False
        '
        'bturl입력
        '
        Me.bturl입력.BackColor = System.Drawing.Color.Transparent
        Me.bturl입력.Location = New System.Drawing.Point(56, 222)
        Me.bturl입력.Name = "bturl입력"
        Me.bturl입력.Size = New System.Drawing.Size(52, 26)
        Me.bturl입력.TabIndex = 7
        Me.bturl입력.TabStop = False
        Me.bturl입력.Text = "웹에서"
        Me.bturl입력.UseCompatibleTextRendering = True
        Me.bturl입력.UseVisualStyleBackColor = False
        '
        'pb품목사진
        '
        Me.pb품목사진.Location = New System.Drawing.Point(6, 16)
        Me.pb품목사진.Name = "pb품목사진"
        Me.pb품목사진.Size = New System.Drawing.Size(290, 200)
        Me.pb품목사진.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb품목사진.TabIndex = 5
        Me.pb품목사진.TabStop = False
        '
        'bt품목사진
        '
        Me.bt품목사진.BackColor = System.Drawing.Color.Transparent
        Me.bt품목사진.Location = New System.Drawing.Point(4, 222)
        Me.bt품목사진.Name = "bt품목사진"
        Me.bt품목사진.Size = New System.Drawing.Size(52, 26)
        Me.bt품목사진.TabIndex = 0
        Me.bt품목사진.TabStop = False
        Me.bt품목사진.Text = "로컬에서"
        Me.bt품목사진.UseCompatibleTextRendering = True
        Me.bt품목사진.UseVisualStyleBackColor = False
        '
        'bt확대
        '
        Me.bt확대.BackColor = System.Drawing.Color.Transparent
        Me.bt확대.Location = New System.Drawing.Point(109, 222)
        Me.bt확대.Name = "bt확대"
        Me.bt확대.Size = New System.Drawing.Size(52, 26)
        Me.bt확대.TabIndex = 1
        Me.bt확대.TabStop = False
        Me.bt확대.Text = "크게보기"
        Me.bt확대.UseCompatibleTextRendering = True
        Me.bt확대.UseVisualStyleBackColor = False
        '
        'bt사진삭제
        '
        Me.bt사진삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt사진삭제.Location = New System.Drawing.Point(161, 222)
        Me.bt사진삭제.Name = "bt사진삭제"
        Me.bt사진삭제.Size = New System.Drawing.Size(52, 26)
        Me.bt사진삭제.TabIndex = 6
        Me.bt사진삭제.TabStop = False
        Me.bt사진삭제.Text = "사진삭제"
        Me.bt사진삭제.UseCompatibleTextRendering = True
        Me.bt사진삭제.UseVisualStyleBackColor = False
        '
        'lb품목사진
        '
        Me.lb품목사진.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb품목사진.Location = New System.Drawing.Point(328, 265)
        Me.lb품목사진.Name = "lb품목사진"
        Me.lb품목사진.Size = New System.Drawing.Size(230, 32)
        Me.lb품목사진.TabIndex = 7
        Me.lb품목사진.Text = "로컬사진 웹사진 모두 6MB제한"
        Me.lb품목사진.UseCompatibleTextRendering = True
        '
        'gb기본단가
        '
        Me.gb기본단가.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb기본단가.BackColor = System.Drawing.Color.Transparent
        Me.gb기본단가.Controls.Add(Me.lbPER3)
        Me.gb기본단가.Controls.Add(Me.lbPER2)
        Me.gb기본단가.Controls.Add(Me.lbPER1)
        Me.gb기본단가.Controls.Add(Me.bt출고B가)
        Me.gb기본단가.Controls.Add(Me.bt출고A가)
        Me.gb기본단가.Controls.Add(Me.bt소비가)
        Me.gb기본단가.Controls.Add(Me.tb소비가)
        Me.gb기본단가.Controls.Add(Me.tb출고B가)
        Me.gb기본단가.Controls.Add(Me.tb출고A가)
        Me.gb기본단가.Controls.Add(Me.tb입고가)
        Me.gb기본단가.Controls.Add(Me.bt입고가)
        Me.gb기본단가.Location = New System.Drawing.Point(6, 6)
        Me.gb기본단가.Name = "gb기본단가"
        Me.gb기본단가.Size = New System.Drawing.Size(215, 155)
        Me.gb기본단가.TabIndex = 12
        Me.gb기본단가.TabStop = False
        Me.gb기본단가.Text = "기본단가"
        '
        'lbPER3
        '
        Me.lbPER3.AutoSize = True
        Me.lbPER3.Location = New System.Drawing.Point(173, 121)
        Me.lbPER3.Name = "lbPER3"
        Me.lbPER3.Size = New System.Drawing.Size(43, 12)
        Me.lbPER3.TabIndex = 33
        Me.lbPER3.Text = "1000%"
        '
        'lbPER2
        '
        Me.lbPER2.AutoSize = True
        Me.lbPER2.Location = New System.Drawing.Point(173, 90)
        Me.lbPER2.Name = "lbPER2"
        Me.lbPER2.Size = New System.Drawing.Size(43, 12)
        Me.lbPER2.TabIndex = 32
        Me.lbPER2.Text = "1000%"
        '
        'lbPER1
        '
        Me.lbPER1.AutoSize = True
        Me.lbPER1.Location = New System.Drawing.Point(173, 61)
        Me.lbPER1.Name = "lbPER1"
        Me.lbPER1.Size = New System.Drawing.Size(43, 12)
        Me.lbPER1.TabIndex = 31
        Me.lbPER1.Text = "1000%"
        '
        'bt출고B가
        '
        Me.bt출고B가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고B가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고B가.Location = New System.Drawing.Point(8, 114)
        Me.bt출고B가.Name = "bt출고B가"
        Me.bt출고B가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고B가.TabIndex = 30
        Me.bt출고B가.TabStop = False
        Me.bt출고B가.Text = "출고B가"
        Me.bt출고B가.UseVisualStyleBackColor = False
        '
        'bt출고A가
        '
        Me.bt출고A가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고A가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고A가.Location = New System.Drawing.Point(8, 84)
        Me.bt출고A가.Name = "bt출고A가"
        Me.bt출고A가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고A가.TabIndex = 29
        Me.bt출고A가.TabStop = False
        Me.bt출고A가.Text = "출고A가"
        Me.bt출고A가.UseVisualStyleBackColor = False
        '
        'bt소비가
        '
        Me.bt소비가.BackColor = System.Drawing.Color.Transparent
        Me.bt소비가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt소비가.Location = New System.Drawing.Point(8, 54)
        Me.bt소비가.Name = "bt소비가"
        Me.bt소비가.Size = New System.Drawing.Size(64, 24)
        Me.bt소비가.TabIndex = 28
        Me.bt소비가.TabStop = False
        Me.bt소비가.Text = "소비가"
        Me.bt소비가.UseVisualStyleBackColor = False
        '
        'tb소비가
        '
        Me.tb소비가.Location = New System.Drawing.Point(79, 56)
        Me.tb소비가.Name = "tb소비가"
        Me.tb소비가.Size = New System.Drawing.Size(89, 21)
        Me.tb소비가.TabIndex = 1
        Me.tb소비가.Text = "0"
        '
        'tb출고B가
        '
        Me.tb출고B가.Location = New System.Drawing.Point(79, 116)
        Me.tb출고B가.Name = "tb출고B가"
        Me.tb출고B가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고B가.TabIndex = 3
        Me.tb출고B가.Text = "0"
        '
        'tb출고A가
        '
        Me.tb출고A가.Location = New System.Drawing.Point(79, 85)
        Me.tb출고A가.Name = "tb출고A가"
        Me.tb출고A가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고A가.TabIndex = 2
        Me.tb출고A가.Text = "0"
        '
        'tb입고가
        '
        Me.tb입고가.Location = New System.Drawing.Point(79, 25)
        Me.tb입고가.Name = "tb입고가"
        Me.tb입고가.Size = New System.Drawing.Size(89, 21)
        Me.tb입고가.TabIndex = 0
        Me.tb입고가.Text = "0"
        '
        'bt입고가
        '
        Me.bt입고가.BackColor = System.Drawing.Color.Transparent
        Me.bt입고가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt입고가.Location = New System.Drawing.Point(8, 24)
        Me.bt입고가.Name = "bt입고가"
        Me.bt입고가.Size = New System.Drawing.Size(64, 24)
        Me.bt입고가.TabIndex = 27
        Me.bt입고가.TabStop = False
        Me.bt입고가.Text = "입고가"
        Me.bt입고가.UseVisualStyleBackColor = False
        '
        'bt지점처리
        '
        Me.bt지점처리.BackColor = System.Drawing.Color.Transparent
        Me.bt지점처리.Location = New System.Drawing.Point(116, 525)
        Me.bt지점처리.Name = "bt지점처리"
        Me.bt지점처리.Size = New System.Drawing.Size(100, 40)
        Me.bt지점처리.TabIndex = 15
        Me.bt지점처리.TabStop = False
        Me.bt지점처리.Text = "지점처리"
        Me.bt지점처리.UseVisualStyleBackColor = False
        '
        'gb확장단가
        '
        Me.gb확장단가.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb확장단가.BackColor = System.Drawing.Color.Transparent
        Me.gb확장단가.Controls.Add(Me.lbPER10)
        Me.gb확장단가.Controls.Add(Me.lbPER9)
        Me.gb확장단가.Controls.Add(Me.lbPER8)
        Me.gb확장단가.Controls.Add(Me.lbPER7)
        Me.gb확장단가.Controls.Add(Me.lbPER6)
        Me.gb확장단가.Controls.Add(Me.lbPER5)
        Me.gb확장단가.Controls.Add(Me.lbPER4)
        Me.gb확장단가.Controls.Add(Me.bt출고I가)
        Me.gb확장단가.Controls.Add(Me.bt출고H가)
        Me.gb확장단가.Controls.Add(Me.bt출고G가)
        Me.gb확장단가.Controls.Add(Me.bt출고F가)
        Me.gb확장단가.Controls.Add(Me.bt출고E가)
        Me.gb확장단가.Controls.Add(Me.bt출고D가)
        Me.gb확장단가.Controls.Add(Me.tb출고H가)
        Me.gb확장단가.Controls.Add(Me.tb출고I가)
        Me.gb확장단가.Controls.Add(Me.tb출고G가)
        Me.gb확장단가.Controls.Add(Me.tb출고D가)
        Me.gb확장단가.Controls.Add(Me.tb출고C가)
        Me.gb확장단가.Controls.Add(Me.tb출고F가)
        Me.gb확장단가.Controls.Add(Me.tb출고E가)
        Me.gb확장단가.Controls.Add(Me.bt출고C가)
        Me.gb확장단가.Location = New System.Drawing.Point(6, 198)
        Me.gb확장단가.Name = "gb확장단가"
        Me.gb확장단가.Size = New System.Drawing.Size(215, 240)
        Me.gb확장단가.TabIndex = 13
        Me.gb확장단가.TabStop = False
        Me.gb확장단가.Text = "확장단가"
        '
        'lbPER10
        '
        Me.lbPER10.AutoSize = True
        Me.lbPER10.Location = New System.Drawing.Point(173, 212)
        Me.lbPER10.Name = "lbPER10"
        Me.lbPER10.Size = New System.Drawing.Size(43, 12)
        Me.lbPER10.TabIndex = 43
        Me.lbPER10.Text = "1000%"
        '
        'lbPER9
        '
        Me.lbPER9.AutoSize = True
        Me.lbPER9.Location = New System.Drawing.Point(173, 182)
        Me.lbPER9.Name = "lbPER9"
        Me.lbPER9.Size = New System.Drawing.Size(43, 12)
        Me.lbPER9.TabIndex = 42
        Me.lbPER9.Text = "1000%"
        '
        'lbPER8
        '
        Me.lbPER8.AutoSize = True
        Me.lbPER8.Location = New System.Drawing.Point(173, 152)
        Me.lbPER8.Name = "lbPER8"
        Me.lbPER8.Size = New System.Drawing.Size(43, 12)
        Me.lbPER8.TabIndex = 41
        Me.lbPER8.Text = "1000%"
        '
        'lbPER7
        '
        Me.lbPER7.AutoSize = True
        Me.lbPER7.Location = New System.Drawing.Point(173, 122)
        Me.lbPER7.Name = "lbPER7"
        Me.lbPER7.Size = New System.Drawing.Size(43, 12)
        Me.lbPER7.TabIndex = 40
        Me.lbPER7.Text = "1000%"
        '
        'lbPER6
        '
        Me.lbPER6.AutoSize = True
        Me.lbPER6.Location = New System.Drawing.Point(173, 90)
        Me.lbPER6.Name = "lbPER6"
        Me.lbPER6.Size = New System.Drawing.Size(43, 12)
        Me.lbPER6.TabIndex = 39
        Me.lbPER6.Text = "1000%"
        '
        'lbPER5
        '
        Me.lbPER5.AutoSize = True
        Me.lbPER5.Location = New System.Drawing.Point(173, 60)
        Me.lbPER5.Name = "lbPER5"
        Me.lbPER5.Size = New System.Drawing.Size(43, 12)
        Me.lbPER5.TabIndex = 38
        Me.lbPER5.Text = "1000%"
        '
        'lbPER4
        '
        Me.lbPER4.AutoSize = True
        Me.lbPER4.Location = New System.Drawing.Point(173, 29)
        Me.lbPER4.Name = "lbPER4"
        Me.lbPER4.Size = New System.Drawing.Size(43, 12)
        Me.lbPER4.TabIndex = 34
        Me.lbPER4.Text = "1000%"
        '
        'bt출고I가
        '
        Me.bt출고I가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고I가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고I가.Location = New System.Drawing.Point(8, 206)
        Me.bt출고I가.Name = "bt출고I가"
        Me.bt출고I가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고I가.TabIndex = 37
        Me.bt출고I가.TabStop = False
        Me.bt출고I가.Text = "출고I가"
        Me.bt출고I가.UseVisualStyleBackColor = False
        '
        'bt출고H가
        '
        Me.bt출고H가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고H가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고H가.Location = New System.Drawing.Point(8, 176)
        Me.bt출고H가.Name = "bt출고H가"
        Me.bt출고H가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고H가.TabIndex = 36
        Me.bt출고H가.TabStop = False
        Me.bt출고H가.Text = "출고H가"
        Me.bt출고H가.UseVisualStyleBackColor = False
        '
        'bt출고G가
        '
        Me.bt출고G가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고G가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고G가.Location = New System.Drawing.Point(8, 146)
        Me.bt출고G가.Name = "bt출고G가"
        Me.bt출고G가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고G가.TabIndex = 35
        Me.bt출고G가.TabStop = False
        Me.bt출고G가.Text = "출고G가"
        Me.bt출고G가.UseVisualStyleBackColor = False
        '
        'bt출고F가
        '
        Me.bt출고F가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고F가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고F가.Location = New System.Drawing.Point(8, 116)
        Me.bt출고F가.Name = "bt출고F가"
        Me.bt출고F가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고F가.TabIndex = 34
        Me.bt출고F가.TabStop = False
        Me.bt출고F가.Text = "출고F가"
        Me.bt출고F가.UseVisualStyleBackColor = False
        '
        'bt출고E가
        '
        Me.bt출고E가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고E가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고E가.Location = New System.Drawing.Point(8, 84)
        Me.bt출고E가.Name = "bt출고E가"
        Me.bt출고E가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고E가.TabIndex = 33
        Me.bt출고E가.TabStop = False
        Me.bt출고E가.Text = "출고E가"
        Me.bt출고E가.UseVisualStyleBackColor = False
        '
        'bt출고D가
        '
        Me.bt출고D가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고D가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고D가.Location = New System.Drawing.Point(8, 54)
        Me.bt출고D가.Name = "bt출고D가"
        Me.bt출고D가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고D가.TabIndex = 32
        Me.bt출고D가.TabStop = False
        Me.bt출고D가.Text = "출고D가"
        Me.bt출고D가.UseVisualStyleBackColor = False
        '
        'tb출고H가
        '
        Me.tb출고H가.Location = New System.Drawing.Point(79, 177)
        Me.tb출고H가.Name = "tb출고H가"
        Me.tb출고H가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고H가.TabIndex = 5
        Me.tb출고H가.Text = "0"
        '
        'tb출고I가
        '
        Me.tb출고I가.Location = New System.Drawing.Point(79, 207)
        Me.tb출고I가.Name = "tb출고I가"
        Me.tb출고I가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고I가.TabIndex = 6
        Me.tb출고I가.Text = "0"
        '
        'tb출고G가
        '
        Me.tb출고G가.Location = New System.Drawing.Point(79, 147)
        Me.tb출고G가.Name = "tb출고G가"
        Me.tb출고G가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고G가.TabIndex = 4
        Me.tb출고G가.Text = "0"
        '
        'tb출고D가
        '
        Me.tb출고D가.Location = New System.Drawing.Point(79, 55)
        Me.tb출고D가.Name = "tb출고D가"
        Me.tb출고D가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고D가.TabIndex = 1
        Me.tb출고D가.Text = "0"
        '
        'tb출고C가
        '
        Me.tb출고C가.Location = New System.Drawing.Point(79, 25)
        Me.tb출고C가.Name = "tb출고C가"
        Me.tb출고C가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고C가.TabIndex = 0
        Me.tb출고C가.Text = "0"
        '
        'tb출고F가
        '
        Me.tb출고F가.Location = New System.Drawing.Point(79, 117)
        Me.tb출고F가.Name = "tb출고F가"
        Me.tb출고F가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고F가.TabIndex = 3
        Me.tb출고F가.Text = "0"
        '
        'tb출고E가
        '
        Me.tb출고E가.Location = New System.Drawing.Point(79, 85)
        Me.tb출고E가.Name = "tb출고E가"
        Me.tb출고E가.Size = New System.Drawing.Size(89, 21)
        Me.tb출고E가.TabIndex = 2
        Me.tb출고E가.Text = "0"
        '
        'bt출고C가
        '
        Me.bt출고C가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고C가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고C가.Location = New System.Drawing.Point(8, 24)
        Me.bt출고C가.Name = "bt출고C가"
        Me.bt출고C가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고C가.TabIndex = 31
        Me.bt출고C가.TabStop = False
        Me.bt출고C가.Text = "출고C가"
        Me.bt출고C가.UseVisualStyleBackColor = False
        '
        'dt등록일
        '
        Me.dt등록일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt등록일.Location = New System.Drawing.Point(712, 8)
        Me.dt등록일.Name = "dt등록일"
        Me.dt등록일.Size = New System.Drawing.Size(134, 21)
        Me.dt등록일.TabIndex = 11
        '
        'bt제품카드
        '
        Me.bt제품카드.BackColor = System.Drawing.Color.Transparent
        Me.bt제품카드.Location = New System.Drawing.Point(328, 525)
        Me.bt제품카드.Name = "bt제품카드"
        Me.bt제품카드.Size = New System.Drawing.Size(100, 40)
        Me.bt제품카드.TabIndex = 19
        Me.bt제품카드.TabStop = False
        Me.bt제품카드.Text = "제품카드"
        Me.bt제품카드.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Transparent
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Location = New System.Drawing.Point(642, 8)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(64, 24)
        Me.Button16.TabIndex = 26
        Me.Button16.TabStop = False
        Me.Button16.Text = "등록일"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'ck선택사항기억
        '
        Me.ck선택사항기억.BackColor = System.Drawing.Color.Transparent
        Me.ck선택사항기억.Location = New System.Drawing.Point(522, 548)
        Me.ck선택사항기억.Name = "ck선택사항기억"
        Me.ck선택사항기억.Size = New System.Drawing.Size(104, 16)
        Me.ck선택사항기억.TabIndex = 137
        Me.ck선택사항기억.Text = "선택사항 기억"
        Me.ck선택사항기억.UseVisualStyleBackColor = False
        '
        'tb비고3
        '
        Me.tb비고3.Location = New System.Drawing.Point(296, 391)
        Me.tb비고3.Multiline = True
        Me.tb비고3.Name = "tb비고3"
        Me.tb비고3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb비고3.Size = New System.Drawing.Size(336, 93)
        Me.tb비고3.TabIndex = 32
        Me.tb비고3.Text = "  "
        '
        'bt박스재고
        '
        Me.bt박스재고.BackColor = System.Drawing.Color.Transparent
        Me.bt박스재고.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt박스재고.Location = New System.Drawing.Point(8, 246)
        Me.bt박스재고.Name = "bt박스재고"
        Me.bt박스재고.Size = New System.Drawing.Size(64, 24)
        Me.bt박스재고.TabIndex = 139
        Me.bt박스재고.TabStop = False
        Me.bt박스재고.Text = "박스재고"
        Me.bt박스재고.UseVisualStyleBackColor = False
        '
        'tb박스재고
        '
        Me.tb박스재고.Location = New System.Drawing.Point(80, 248)
        Me.tb박스재고.Name = "tb박스재고"
        Me.tb박스재고.Size = New System.Drawing.Size(101, 21)
        Me.tb박스재고.TabIndex = 138
        '
        'cb부위코드
        '
        Me.cb부위코드.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb부위코드.Location = New System.Drawing.Point(88, 4)
        Me.cb부위코드.Name = "cb부위코드"
        Me.cb부위코드.Size = New System.Drawing.Size(116, 20)
        Me.cb부위코드.TabIndex = 140
        '
        'tb부위
        '
        Me.tb부위.Location = New System.Drawing.Point(210, 4)
        Me.tb부위.Name = "tb부위"
        Me.tb부위.Size = New System.Drawing.Size(183, 21)
        Me.tb부위.TabIndex = 142
        Me.tb부위.Text = "부위 선택 -> "
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 10
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 2
        '
        'bt박스품목검색
        '
        Me.bt박스품목검색.BackColor = System.Drawing.Color.Transparent
        Me.bt박스품목검색.Image = CType(resources.GetObject("bt박스품목검색.Image"), System.Drawing.Image)
        Me.bt박스품목검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt박스품목검색.Location = New System.Drawing.Point(259, 157)
        Me.bt박스품목검색.Name = "bt박스품목검색"
        Me.bt박스품목검색.Size = New System.Drawing.Size(63, 23)
        Me.bt박스품목검색.TabIndex = 177
        Me.bt박스품목검색.TabStop = False
        Me.bt박스품목검색.Text = "검색"
        Me.ToolTip1.SetToolTip(Me.bt박스품목검색, "Ctrl + D")
        Me.bt박스품목검색.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(638, 39)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(233, 475)
        Me.TabControl1.TabIndex = 143
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.bt자동단가계산환경)
        Me.TabPage1.Controls.Add(Me.gb기본단가)
        Me.TabPage1.Controls.Add(Me.gb확장단가)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(225, 449)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "01.일반"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'bt자동단가계산환경
        '
        Me.bt자동단가계산환경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt자동단가계산환경.BackColor = System.Drawing.Color.Transparent
        Me.bt자동단가계산환경.Location = New System.Drawing.Point(86, 170)
        Me.bt자동단가계산환경.Name = "bt자동단가계산환경"
        Me.bt자동단가계산환경.Size = New System.Drawing.Size(128, 24)
        Me.bt자동단가계산환경.TabIndex = 32
        Me.bt자동단가계산환경.TabStop = False
        Me.bt자동단가계산환경.Text = "자동단가계산환경"
        Me.bt자동단가계산환경.UseCompatibleTextRendering = True
        Me.bt자동단가계산환경.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.bt출고W가)
        Me.TabPage2.Controls.Add(Me.bt출고V가)
        Me.TabPage2.Controls.Add(Me.bt출고U가)
        Me.TabPage2.Controls.Add(Me.bt출고T가)
        Me.TabPage2.Controls.Add(Me.bt출고S가)
        Me.TabPage2.Controls.Add(Me.bt출고R가)
        Me.TabPage2.Controls.Add(Me.tb출고V가)
        Me.TabPage2.Controls.Add(Me.tb출고W가)
        Me.TabPage2.Controls.Add(Me.tb출고U가)
        Me.TabPage2.Controls.Add(Me.tb출고R가)
        Me.TabPage2.Controls.Add(Me.tb출고Q가)
        Me.TabPage2.Controls.Add(Me.tb출고T가)
        Me.TabPage2.Controls.Add(Me.tb출고S가)
        Me.TabPage2.Controls.Add(Me.bt출고Q가)
        Me.TabPage2.Controls.Add(Me.bt출고P가)
        Me.TabPage2.Controls.Add(Me.bt출고O가)
        Me.TabPage2.Controls.Add(Me.bt출고N가)
        Me.TabPage2.Controls.Add(Me.bt출고M가)
        Me.TabPage2.Controls.Add(Me.bt출고L가)
        Me.TabPage2.Controls.Add(Me.bt출고K가)
        Me.TabPage2.Controls.Add(Me.tb출고O가)
        Me.TabPage2.Controls.Add(Me.tb출고P가)
        Me.TabPage2.Controls.Add(Me.tb출고N가)
        Me.TabPage2.Controls.Add(Me.tb출고K가)
        Me.TabPage2.Controls.Add(Me.tb출고J가)
        Me.TabPage2.Controls.Add(Me.tb출고M가)
        Me.TabPage2.Controls.Add(Me.tb출고L가)
        Me.TabPage2.Controls.Add(Me.bt출고J가)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(225, 449)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "02.도/소매단가"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'bt출고W가
        '
        Me.bt출고W가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고W가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고W가.Location = New System.Drawing.Point(11, 412)
        Me.bt출고W가.Name = "bt출고W가"
        Me.bt출고W가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고W가.TabIndex = 65
        Me.bt출고W가.TabStop = False
        Me.bt출고W가.Text = "출고W가"
        Me.bt출고W가.UseVisualStyleBackColor = False
        '
        'bt출고V가
        '
        Me.bt출고V가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고V가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고V가.Location = New System.Drawing.Point(11, 382)
        Me.bt출고V가.Name = "bt출고V가"
        Me.bt출고V가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고V가.TabIndex = 64
        Me.bt출고V가.TabStop = False
        Me.bt출고V가.Text = "출고V가"
        Me.bt출고V가.UseVisualStyleBackColor = False
        '
        'bt출고U가
        '
        Me.bt출고U가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고U가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고U가.Location = New System.Drawing.Point(11, 352)
        Me.bt출고U가.Name = "bt출고U가"
        Me.bt출고U가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고U가.TabIndex = 63
        Me.bt출고U가.TabStop = False
        Me.bt출고U가.Text = "출고U가"
        Me.bt출고U가.UseVisualStyleBackColor = False
        '
        'bt출고T가
        '
        Me.bt출고T가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고T가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고T가.Location = New System.Drawing.Point(11, 322)
        Me.bt출고T가.Name = "bt출고T가"
        Me.bt출고T가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고T가.TabIndex = 62
        Me.bt출고T가.TabStop = False
        Me.bt출고T가.Text = "출고T가"
        Me.bt출고T가.UseVisualStyleBackColor = False
        '
        'bt출고S가
        '
        Me.bt출고S가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고S가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고S가.Location = New System.Drawing.Point(11, 290)
        Me.bt출고S가.Name = "bt출고S가"
        Me.bt출고S가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고S가.TabIndex = 61
        Me.bt출고S가.TabStop = False
        Me.bt출고S가.Text = "출고S가"
        Me.bt출고S가.UseVisualStyleBackColor = False
        '
        'bt출고R가
        '
        Me.bt출고R가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고R가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고R가.Location = New System.Drawing.Point(11, 260)
        Me.bt출고R가.Name = "bt출고R가"
        Me.bt출고R가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고R가.TabIndex = 60
        Me.bt출고R가.TabStop = False
        Me.bt출고R가.Text = "출고R가"
        Me.bt출고R가.UseVisualStyleBackColor = False
        '
        'tb출고V가
        '
        Me.tb출고V가.Location = New System.Drawing.Point(82, 383)
        Me.tb출고V가.Name = "tb출고V가"
        Me.tb출고V가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고V가.TabIndex = 57
        Me.tb출고V가.Text = "0"
        '
        'tb출고W가
        '
        Me.tb출고W가.Location = New System.Drawing.Point(82, 413)
        Me.tb출고W가.Name = "tb출고W가"
        Me.tb출고W가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고W가.TabIndex = 58
        Me.tb출고W가.Text = "0"
        '
        'tb출고U가
        '
        Me.tb출고U가.Location = New System.Drawing.Point(82, 353)
        Me.tb출고U가.Name = "tb출고U가"
        Me.tb출고U가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고U가.TabIndex = 56
        Me.tb출고U가.Text = "0"
        '
        'tb출고R가
        '
        Me.tb출고R가.Location = New System.Drawing.Point(82, 261)
        Me.tb출고R가.Name = "tb출고R가"
        Me.tb출고R가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고R가.TabIndex = 53
        Me.tb출고R가.Text = "0"
        '
        'tb출고Q가
        '
        Me.tb출고Q가.Location = New System.Drawing.Point(82, 231)
        Me.tb출고Q가.Name = "tb출고Q가"
        Me.tb출고Q가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고Q가.TabIndex = 52
        Me.tb출고Q가.Text = "0"
        '
        'tb출고T가
        '
        Me.tb출고T가.Location = New System.Drawing.Point(82, 323)
        Me.tb출고T가.Name = "tb출고T가"
        Me.tb출고T가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고T가.TabIndex = 55
        Me.tb출고T가.Text = "0"
        '
        'tb출고S가
        '
        Me.tb출고S가.Location = New System.Drawing.Point(82, 291)
        Me.tb출고S가.Name = "tb출고S가"
        Me.tb출고S가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고S가.TabIndex = 54
        Me.tb출고S가.Text = "0"
        '
        'bt출고Q가
        '
        Me.bt출고Q가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고Q가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고Q가.Location = New System.Drawing.Point(11, 230)
        Me.bt출고Q가.Name = "bt출고Q가"
        Me.bt출고Q가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고Q가.TabIndex = 59
        Me.bt출고Q가.TabStop = False
        Me.bt출고Q가.Text = "출고Q가"
        Me.bt출고Q가.UseVisualStyleBackColor = False
        '
        'bt출고P가
        '
        Me.bt출고P가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고P가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고P가.Location = New System.Drawing.Point(11, 197)
        Me.bt출고P가.Name = "bt출고P가"
        Me.bt출고P가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고P가.TabIndex = 51
        Me.bt출고P가.TabStop = False
        Me.bt출고P가.Text = "출고P가"
        Me.bt출고P가.UseVisualStyleBackColor = False
        '
        'bt출고O가
        '
        Me.bt출고O가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고O가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고O가.Location = New System.Drawing.Point(11, 167)
        Me.bt출고O가.Name = "bt출고O가"
        Me.bt출고O가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고O가.TabIndex = 50
        Me.bt출고O가.TabStop = False
        Me.bt출고O가.Text = "출고O가"
        Me.bt출고O가.UseVisualStyleBackColor = False
        '
        'bt출고N가
        '
        Me.bt출고N가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고N가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고N가.Location = New System.Drawing.Point(11, 137)
        Me.bt출고N가.Name = "bt출고N가"
        Me.bt출고N가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고N가.TabIndex = 49
        Me.bt출고N가.TabStop = False
        Me.bt출고N가.Text = "출고N가"
        Me.bt출고N가.UseVisualStyleBackColor = False
        '
        'bt출고M가
        '
        Me.bt출고M가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고M가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고M가.Location = New System.Drawing.Point(11, 107)
        Me.bt출고M가.Name = "bt출고M가"
        Me.bt출고M가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고M가.TabIndex = 48
        Me.bt출고M가.TabStop = False
        Me.bt출고M가.Text = "출고M가"
        Me.bt출고M가.UseVisualStyleBackColor = False
        '
        'bt출고L가
        '
        Me.bt출고L가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고L가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고L가.Location = New System.Drawing.Point(11, 75)
        Me.bt출고L가.Name = "bt출고L가"
        Me.bt출고L가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고L가.TabIndex = 47
        Me.bt출고L가.TabStop = False
        Me.bt출고L가.Text = "출고L가"
        Me.bt출고L가.UseVisualStyleBackColor = False
        '
        'bt출고K가
        '
        Me.bt출고K가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고K가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고K가.Location = New System.Drawing.Point(11, 45)
        Me.bt출고K가.Name = "bt출고K가"
        Me.bt출고K가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고K가.TabIndex = 46
        Me.bt출고K가.TabStop = False
        Me.bt출고K가.Text = "출고K가"
        Me.bt출고K가.UseVisualStyleBackColor = False
        '
        'tb출고O가
        '
        Me.tb출고O가.Location = New System.Drawing.Point(82, 168)
        Me.tb출고O가.Name = "tb출고O가"
        Me.tb출고O가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고O가.TabIndex = 43
        Me.tb출고O가.Text = "0"
        '
        'tb출고P가
        '
        Me.tb출고P가.Location = New System.Drawing.Point(82, 198)
        Me.tb출고P가.Name = "tb출고P가"
        Me.tb출고P가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고P가.TabIndex = 44
        Me.tb출고P가.Text = "0"
        '
        'tb출고N가
        '
        Me.tb출고N가.Location = New System.Drawing.Point(82, 138)
        Me.tb출고N가.Name = "tb출고N가"
        Me.tb출고N가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고N가.TabIndex = 42
        Me.tb출고N가.Text = "0"
        '
        'tb출고K가
        '
        Me.tb출고K가.Location = New System.Drawing.Point(82, 46)
        Me.tb출고K가.Name = "tb출고K가"
        Me.tb출고K가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고K가.TabIndex = 39
        Me.tb출고K가.Text = "0"
        '
        'tb출고J가
        '
        Me.tb출고J가.Location = New System.Drawing.Point(82, 16)
        Me.tb출고J가.Name = "tb출고J가"
        Me.tb출고J가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고J가.TabIndex = 38
        Me.tb출고J가.Text = "0"
        '
        'tb출고M가
        '
        Me.tb출고M가.Location = New System.Drawing.Point(82, 108)
        Me.tb출고M가.Name = "tb출고M가"
        Me.tb출고M가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고M가.TabIndex = 41
        Me.tb출고M가.Text = "0"
        '
        'tb출고L가
        '
        Me.tb출고L가.Location = New System.Drawing.Point(82, 76)
        Me.tb출고L가.Name = "tb출고L가"
        Me.tb출고L가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고L가.TabIndex = 40
        Me.tb출고L가.Text = "0"
        '
        'bt출고J가
        '
        Me.bt출고J가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고J가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고J가.Location = New System.Drawing.Point(11, 15)
        Me.bt출고J가.Name = "bt출고J가"
        Me.bt출고J가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고J가.TabIndex = 45
        Me.bt출고J가.TabStop = False
        Me.bt출고J가.Text = "출고J가"
        Me.bt출고J가.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(8, 276)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 24)
        Me.Button4.TabIndex = 145
        Me.Button4.TabStop = False
        Me.Button4.Text = "할인률(%)"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'tb품목별할인률
        '
        Me.tb품목별할인률.Location = New System.Drawing.Point(80, 279)
        Me.tb품목별할인률.Name = "tb품목별할인률"
        Me.tb품목별할인률.Size = New System.Drawing.Size(101, 21)
        Me.tb품목별할인률.TabIndex = 144
        '
        'bt주문코드
        '
        Me.bt주문코드.BackColor = System.Drawing.Color.Transparent
        Me.bt주문코드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt주문코드.Location = New System.Drawing.Point(8, 305)
        Me.bt주문코드.Name = "bt주문코드"
        Me.bt주문코드.Size = New System.Drawing.Size(81, 24)
        Me.bt주문코드.TabIndex = 147
        Me.bt주문코드.TabStop = False
        Me.bt주문코드.Text = "광고비(메모)"
        Me.bt주문코드.UseVisualStyleBackColor = False
        Me.bt주문코드.Visible = False
        '
        'tb주문코드
        '
        Me.tb주문코드.Location = New System.Drawing.Point(80, 307)
        Me.tb주문코드.Name = "tb주문코드"
        Me.tb주문코드.Size = New System.Drawing.Size(208, 21)
        Me.tb주문코드.TabIndex = 146
        Me.tb주문코드.Visible = False
        '
        'bt매입처
        '
        Me.bt매입처.BackColor = System.Drawing.Color.Transparent
        Me.bt매입처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt매입처.Location = New System.Drawing.Point(8, 334)
        Me.bt매입처.Name = "bt매입처"
        Me.bt매입처.Size = New System.Drawing.Size(64, 24)
        Me.bt매입처.TabIndex = 149
        Me.bt매입처.TabStop = False
        Me.bt매입처.Text = "매입처"
        Me.bt매입처.UseVisualStyleBackColor = False
        '
        'tb매입처
        '
        Me.tb매입처.Location = New System.Drawing.Point(80, 337)
        Me.tb매입처.Name = "tb매입처"
        Me.tb매입처.Size = New System.Drawing.Size(136, 21)
        Me.tb매입처.TabIndex = 148
        '
        'cb쇠고기_돼지_주류
        '
        Me.cb쇠고기_돼지_주류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb쇠고기_돼지_주류.Location = New System.Drawing.Point(3, 4)
        Me.cb쇠고기_돼지_주류.Name = "cb쇠고기_돼지_주류"
        Me.cb쇠고기_돼지_주류.Size = New System.Drawing.Size(79, 20)
        Me.cb쇠고기_돼지_주류.TabIndex = 150
        '
        'ck확장기능
        '
        Me.ck확장기능.BackColor = System.Drawing.Color.Transparent
        Me.ck확장기능.Location = New System.Drawing.Point(522, 527)
        Me.ck확장기능.Name = "ck확장기능"
        Me.ck확장기능.Size = New System.Drawing.Size(72, 16)
        Me.ck확장기능.TabIndex = 151
        Me.ck확장기능.Text = "확장 기능"
        Me.ck확장기능.UseVisualStyleBackColor = False
        '
        'ct최근품목검색열
        '
        Me.ct최근품목검색열.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10})
        '
        'ctm최근검색1
        '
        Me.ctm최근검색1.Checked = True
        Me.ctm최근검색1.Index = 0
        Me.ctm최근검색1.Text = "9999"
        '
        'ctm최근검색2
        '
        Me.ctm최근검색2.Index = 1
        Me.ctm최근검색2.Text = "9999"
        '
        'ctm최근검색3
        '
        Me.ctm최근검색3.Index = 2
        Me.ctm최근검색3.Text = "9999"
        '
        'ctm최근검색4
        '
        Me.ctm최근검색4.Index = 3
        Me.ctm최근검색4.Text = "9999"
        '
        'ctm최근검색5
        '
        Me.ctm최근검색5.Index = 4
        Me.ctm최근검색5.Text = "9999"
        '
        'ctm최근검색6
        '
        Me.ctm최근검색6.Index = 5
        Me.ctm최근검색6.Text = "9999"
        '
        'ctm최근검색7
        '
        Me.ctm최근검색7.Index = 6
        Me.ctm최근검색7.Text = "9999"
        '
        'ctm최근검색8
        '
        Me.ctm최근검색8.Index = 7
        Me.ctm최근검색8.Text = "9999"
        '
        'ctm최근검색9
        '
        Me.ctm최근검색9.Index = 8
        Me.ctm최근검색9.Text = "9999"
        '
        'ctm최근검색10
        '
        Me.ctm최근검색10.Index = 9
        Me.ctm최근검색10.Text = "9999"
        '
        'bt과거검색이력
        '
        Me.bt과거검색이력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt과거검색이력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt과거검색이력.Location = New System.Drawing.Point(80, 7)
        Me.bt과거검색이력.Name = "bt과거검색이력"
        Me.bt과거검색이력.Size = New System.Drawing.Size(20, 22)
        Me.bt과거검색이력.TabIndex = 169
        Me.bt과거검색이력.Text = "▼"
        '
        'pn육류이력제
        '
        Me.pn육류이력제.Controls.Add(Me.cb주종)
        Me.pn육류이력제.Controls.Add(Me.cb부위코드)
        Me.pn육류이력제.Controls.Add(Me.tb부위)
        Me.pn육류이력제.Controls.Add(Me.cb쇠고기_돼지_주류)
        Me.pn육류이력제.Location = New System.Drawing.Point(226, 488)
        Me.pn육류이력제.Name = "pn육류이력제"
        Me.pn육류이력제.Size = New System.Drawing.Size(405, 27)
        Me.pn육류이력제.TabIndex = 170
        '
        'cb주종
        '
        Me.cb주종.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb주종.Location = New System.Drawing.Point(286, 4)
        Me.cb주종.Name = "cb주종"
        Me.cb주종.Size = New System.Drawing.Size(116, 20)
        Me.cb주종.TabIndex = 151
        '
        'pn철강
        '
        Me.pn철강.Controls.Add(Me.lb구조율)
        Me.pn철강.Controls.Add(Me.lb비중)
        Me.pn철강.Controls.Add(Me.tb철강비중)
        Me.pn철강.Controls.Add(Me.tb철강구조율)
        Me.pn철강.Controls.Add(Me.cb철강종류)
        Me.pn철강.Location = New System.Drawing.Point(227, 451)
        Me.pn철강.Name = "pn철강"
        Me.pn철강.Size = New System.Drawing.Size(405, 27)
        Me.pn철강.TabIndex = 171
        '
        'lb구조율
        '
        Me.lb구조율.AutoSize = True
        Me.lb구조율.Location = New System.Drawing.Point(264, 7)
        Me.lb구조율.Name = "lb구조율"
        Me.lb구조율.Size = New System.Drawing.Size(41, 12)
        Me.lb구조율.TabIndex = 153
        Me.lb구조율.Text = "구조율"
        Me.lb구조율.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lb비중
        '
        Me.lb비중.AutoSize = True
        Me.lb비중.Location = New System.Drawing.Point(147, 7)
        Me.lb비중.Name = "lb비중"
        Me.lb비중.Size = New System.Drawing.Size(29, 12)
        Me.lb비중.TabIndex = 152
        Me.lb비중.Text = "비중"
        Me.lb비중.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb철강비중
        '
        Me.tb철강비중.Location = New System.Drawing.Point(182, 3)
        Me.tb철강비중.Name = "tb철강비중"
        Me.tb철강비중.Size = New System.Drawing.Size(76, 21)
        Me.tb철강비중.TabIndex = 151
        '
        'tb철강구조율
        '
        Me.tb철강구조율.Location = New System.Drawing.Point(306, 4)
        Me.tb철강구조율.Name = "tb철강구조율"
        Me.tb철강구조율.Size = New System.Drawing.Size(86, 21)
        Me.tb철강구조율.TabIndex = 142
        '
        'cb철강종류
        '
        Me.cb철강종류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb철강종류.Items.AddRange(New Object() {"SS400", "BT 60", "BT 160", "HT 60", "HT 160", "ST 60", "ST 160", "ST 260", "ST 360", "ST 460", "ST 560", "STS304", "STS308"})
        Me.cb철강종류.Location = New System.Drawing.Point(3, 4)
        Me.cb철강종류.Name = "cb철강종류"
        Me.cb철강종류.Size = New System.Drawing.Size(130, 20)
        Me.cb철강종류.TabIndex = 150
        '
        'tb색상지정
        '
        Me.tb색상지정.Location = New System.Drawing.Point(266, 249)
        Me.tb색상지정.Name = "tb색상지정"
        Me.tb색상지정.Size = New System.Drawing.Size(56, 21)
        Me.tb색상지정.TabIndex = 172
        Me.tb색상지정.Text = "x"
        Me.tb색상지정.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bt색상지정
        '
        Me.bt색상지정.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt색상지정.ForeColor = System.Drawing.Color.Blue
        Me.bt색상지정.Location = New System.Drawing.Point(197, 248)
        Me.bt색상지정.Name = "bt색상지정"
        Me.bt색상지정.Size = New System.Drawing.Size(63, 23)
        Me.bt색상지정.TabIndex = 173
        Me.bt색상지정.Text = "색상지정"
        Me.bt색상지정.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt세부정보쇼핑몰
        '
        Me.bt세부정보쇼핑몰.BackColor = System.Drawing.Color.Transparent
        Me.bt세부정보쇼핑몰.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt세부정보쇼핑몰.Location = New System.Drawing.Point(197, 277)
        Me.bt세부정보쇼핑몰.Name = "bt세부정보쇼핑몰"
        Me.bt세부정보쇼핑몰.Size = New System.Drawing.Size(63, 24)
        Me.bt세부정보쇼핑몰.TabIndex = 174
        Me.bt세부정보쇼핑몰.TabStop = False
        Me.bt세부정보쇼핑몰.Text = "사양/단위"
        Me.bt세부정보쇼핑몰.UseVisualStyleBackColor = False
        '
        'ckLOT처리
        '
        Me.ckLOT처리.BackColor = System.Drawing.Color.Transparent
        Me.ckLOT처리.Location = New System.Drawing.Point(434, 527)
        Me.ckLOT처리.Name = "ckLOT처리"
        Me.ckLOT처리.Size = New System.Drawing.Size(72, 16)
        Me.ckLOT처리.TabIndex = 175
        Me.ckLOT처리.Text = "LOT 처리"
        Me.ckLOT처리.UseVisualStyleBackColor = False
        '
        'tb박스품목검색
        '
        Me.tb박스품목검색.Location = New System.Drawing.Point(190, 158)
        Me.tb박스품목검색.Name = "tb박스품목검색"
        Me.tb박스품목검색.Size = New System.Drawing.Size(63, 21)
        Me.tb박스품목검색.TabIndex = 176
        '
        'lb박스품목내부코드
        '
        Me.lb박스품목내부코드.AutoSize = True
        Me.lb박스품목내부코드.Location = New System.Drawing.Point(199, 192)
        Me.lb박스품목내부코드.Name = "lb박스품목내부코드"
        Me.lb박스품목내부코드.Size = New System.Drawing.Size(9, 12)
        Me.lb박스품목내부코드.TabIndex = 72
        Me.lb박스품목내부코드.Text = "x"
        Me.lb박스품목내부코드.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(197, 216)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(63, 24)
        Me.Button2.TabIndex = 179
        Me.Button2.TabStop = False
        Me.Button2.Text = "포인트"
        Me.Button2.UseCompatibleTextRendering = True
        Me.Button2.UseVisualStyleBackColor = False
        '
        'cb포인트
        '
        Me.cb포인트.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb포인트.Items.AddRange(New Object() {"사용", "사용않함"})
        Me.cb포인트.Location = New System.Drawing.Point(266, 218)
        Me.cb포인트.Name = "cb포인트"
        Me.cb포인트.Size = New System.Drawing.Size(55, 20)
        Me.cb포인트.TabIndex = 178
        '
        'pn온라인주문수량제한
        '
        Me.pn온라인주문수량제한.Controls.Add(Me.Label3)
        Me.pn온라인주문수량제한.Controls.Add(Me.Label1)
        Me.pn온라인주문수량제한.Controls.Add(Me.Label2)
        Me.pn온라인주문수량제한.Controls.Add(Me.tb온라인주문제한_총주문)
        Me.pn온라인주문수량제한.Controls.Add(Me.tb온라인주문제한_지점별)
        Me.pn온라인주문수량제한.Location = New System.Drawing.Point(226, 422)
        Me.pn온라인주문수량제한.Name = "pn온라인주문수량제한"
        Me.pn온라인주문수량제한.Size = New System.Drawing.Size(400, 27)
        Me.pn온라인주문수량제한.TabIndex = 172
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(131, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "(판매X)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(264, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "판매X"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 12)
        Me.Label2.TabIndex = 152
        Me.Label2.Text = "온라인주문수량제한"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb온라인주문제한_총주문
        '
        Me.tb온라인주문제한_총주문.Location = New System.Drawing.Point(176, 3)
        Me.tb온라인주문제한_총주문.Name = "tb온라인주문제한_총주문"
        Me.tb온라인주문제한_총주문.Size = New System.Drawing.Size(83, 21)
        Me.tb온라인주문제한_총주문.TabIndex = 151
        '
        'tb온라인주문제한_지점별
        '
        Me.tb온라인주문제한_지점별.Location = New System.Drawing.Point(307, 4)
        Me.tb온라인주문제한_지점별.Name = "tb온라인주문제한_지점별"
        Me.tb온라인주문제한_지점별.Size = New System.Drawing.Size(85, 21)
        Me.tb온라인주문제한_지점별.TabIndex = 142
        '
        'bt클라우드
        '
        Me.bt클라우드.BackColor = System.Drawing.Color.Transparent
        Me.bt클라우드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt클라우드.ForeColor = System.Drawing.Color.Blue
        Me.bt클라우드.Location = New System.Drawing.Point(564, 265)
        Me.bt클라우드.Name = "bt클라우드"
        Me.bt클라우드.Size = New System.Drawing.Size(64, 24)
        Me.bt클라우드.TabIndex = 72
        Me.bt클라우드.TabStop = False
        Me.bt클라우드.Text = "클라우드"
        Me.bt클라우드.UseCompatibleTextRendering = True
        Me.bt클라우드.UseVisualStyleBackColor = False
        '
        'tm클라우드체커
        '
        Me.tm클라우드체커.Interval = 1000
        '
        'cb샵연동
        '
        Me.cb샵연동.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb샵연동.Items.AddRange(New Object() {"사용", "사용않함"})
        Me.cb샵연동.Location = New System.Drawing.Point(266, 279)
        Me.cb샵연동.Name = "cb샵연동"
        Me.cb샵연동.Size = New System.Drawing.Size(55, 20)
        Me.cb샵연동.TabIndex = 180
        '
        'tb평균매출일
        '
        Me.tb평균매출일.Location = New System.Drawing.Point(190, 188)
        Me.tb평균매출일.Name = "tb평균매출일"
        Me.tb평균매출일.Size = New System.Drawing.Size(63, 21)
        Me.tb평균매출일.TabIndex = 181
        Me.ToolTip1.SetToolTip(Me.tb평균매출일, "평균매출일")
        '
        'tb여유수량
        '
        Me.tb여유수량.Location = New System.Drawing.Point(259, 188)
        Me.tb여유수량.Name = "tb여유수량"
        Me.tb여유수량.Size = New System.Drawing.Size(63, 21)
        Me.tb여유수량.TabIndex = 182
        Me.ToolTip1.SetToolTip(Me.tb여유수량, "여유수량")
        '
        'ItemGet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(876, 571)
        Me.Controls.Add(Me.tb여유수량)
        Me.Controls.Add(Me.cb샵연동)
        Me.Controls.Add(Me.bt클라우드)
        Me.Controls.Add(Me.pn온라인주문수량제한)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cb포인트)
        Me.Controls.Add(Me.lb박스품목내부코드)
        Me.Controls.Add(Me.bt박스품목검색)
        Me.Controls.Add(Me.tb박스품목검색)
        Me.Controls.Add(Me.ckLOT처리)
        Me.Controls.Add(Me.bt세부정보쇼핑몰)
        Me.Controls.Add(Me.tb색상지정)
        Me.Controls.Add(Me.bt색상지정)
        Me.Controls.Add(Me.pn철강)
        Me.Controls.Add(Me.pn육류이력제)
        Me.Controls.Add(Me.bt과거검색이력)
        Me.Controls.Add(Me.ck확장기능)
        Me.Controls.Add(Me.bt매입처)
        Me.Controls.Add(Me.tb매입처)
        Me.Controls.Add(Me.bt주문코드)
        Me.Controls.Add(Me.tb주문코드)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.tb품목별할인률)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.bt박스재고)
        Me.Controls.Add(Me.tb박스재고)
        Me.Controls.Add(Me.tb비고3)
        Me.Controls.Add(Me.ck선택사항기억)
        Me.Controls.Add(Me.bt박스바코드변환)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.bt바코드변환)
        Me.Controls.Add(Me.bt제조처리)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.bt지점처리)
        Me.Controls.Add(Me.bt비고)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.dt등록일)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.bt제품카드)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.bt중복검사)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt단위)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt관리코드)
        Me.Controls.Add(Me.lb품목사진)
        Me.Controls.Add(Me.bt규격)
        Me.Controls.Add(Me.gb품목사진)
        Me.Controls.Add(Me.bt품명)
        Me.Controls.Add(Me.gb이월자료)
        Me.Controls.Add(Me.tb품명)
        Me.Controls.Add(Me.cb대분류)
        Me.Controls.Add(Me.tb규격)
        Me.Controls.Add(Me.cb세무처리)
        Me.Controls.Add(Me.tb관리코드)
        Me.Controls.Add(Me.tb비고2)
        Me.Controls.Add(Me.tb단위)
        Me.Controls.Add(Me.cb품목구분)
        Me.Controls.Add(Me.tb현재고)
        Me.Controls.Add(Me.tbAS재고)
        Me.Controls.Add(Me.tb비고)
        Me.Controls.Add(Me.tb적정재고)
        Me.Controls.Add(Me.tb박스입수)
        Me.Controls.Add(Me.tb평균매출일)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ItemGet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "품목등록"
        Me.gb이월자료.ResumeLayout(False)
        Me.gb이월자료.PerformLayout()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb품목사진.ResumeLayout(False)
        Me.gb품목사진.PerformLayout()
        CType(Me.pb품목사진, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb기본단가.ResumeLayout(False)
        Me.gb기본단가.PerformLayout()
        Me.gb확장단가.ResumeLayout(False)
        Me.gb확장단가.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pn육류이력제.ResumeLayout(False)
        Me.pn육류이력제.PerformLayout()
        Me.pn철강.ResumeLayout(False)
        Me.pn철강.PerformLayout()
        Me.pn온라인주문수량제한.ResumeLayout(False)
        Me.pn온라인주문수량제한.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
