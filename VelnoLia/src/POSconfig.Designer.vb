Partial Class POSconfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.ck단위대신박스입수 = New System.Windows.Forms.CheckBox
        Me.ck단위보이게 = New System.Windows.Forms.CheckBox
        Me.ckEaHap = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.cbUseJijomInfo = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.rbJikyong = New System.Windows.Forms.RadioButton
        Me.rbJijom = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cbAllowIpgum = New System.Windows.Forms.CheckBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.rbShortCutType1 = New System.Windows.Forms.RadioButton
        Me.rbShortCutType2 = New System.Windows.Forms.RadioButton
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.cbInserItem = New System.Windows.Forms.CheckBox
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.rbCardPay_Van = New System.Windows.Forms.RadioButton
        Me.rbCardPay_Novan = New System.Windows.Forms.RadioButton
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.cbGuraeChange = New System.Windows.Forms.CheckBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ck수주를견적으로대체 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbSujuName = New System.Windows.Forms.TextBox
        Me.bt단가처리법 = New System.Windows.Forms.Button
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.chkDoVat = New System.Windows.Forms.CheckBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.rbDanga1 = New System.Windows.Forms.RadioButton
        Me.rbDanga1000 = New System.Windows.Forms.RadioButton
        Me.rbDanga100 = New System.Windows.Forms.RadioButton
        Me.rbDanga10 = New System.Windows.Forms.RadioButton
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.ck바코드비고검색 = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.UpDown수량허용자리수 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.ck금전함카드결제제외 = New System.Windows.Forms.CheckBox
        Me.rd금전함사용 = New System.Windows.Forms.RadioButton
        Me.rd금전함사용안함 = New System.Windows.Forms.RadioButton
        Me.gbBasicCode = New System.Windows.Forms.GroupBox
        Me.lblSawonName = New System.Windows.Forms.Label
        Me.lblJiJomName = New System.Windows.Forms.Label
        Me.lblDcName = New System.Windows.Forms.Label
        Me.lblSomaeName = New System.Windows.Forms.Label
        Me.lblSawonCode = New System.Windows.Forms.Label
        Me.lblJijomCode = New System.Windows.Forms.Label
        Me.lblDcCode = New System.Windows.Forms.Label
        Me.lblSomaeCode = New System.Windows.Forms.Label
        Me.btSearchSawonCode = New System.Windows.Forms.Button
        Me.btSearchDcCode = New System.Windows.Forms.Button
        Me.btSearchSomaeCode = New System.Windows.Forms.Button
        Me.btSearchJiJomCode = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbRound = New System.Windows.Forms.RadioButton
        Me.rbCut = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.bt여백환경 = New System.Windows.Forms.Button
        Me.gbSelectPrt = New System.Windows.Forms.GroupBox
        Me.rbSelectMiniPrt = New System.Windows.Forms.RadioButton
        Me.rbSelectNormalPrt = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ck품목란금액부가세포함인쇄 = New System.Windows.Forms.CheckBox
        Me.chkPrtVatCalc = New System.Windows.Forms.CheckBox
        Me.chkPrtVatNoCalc = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbCallVatItemNameForm = New System.Windows.Forms.CheckBox
        Me.tbItemNameNoVat = New System.Windows.Forms.TextBox
        Me.tbItemNameVAT = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.tbprtTopMargin = New System.Windows.Forms.TextBox
        Me.tbprtLeftMargin = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.btSelectPrt = New System.Windows.Forms.Button
        Me.tbPrtName = New System.Windows.Forms.TextBox
        Me.rb프린터드라이버방식 = New System.Windows.Forms.RadioButton
        Me.rb프린터직접연결방식콤포트 = New System.Windows.Forms.RadioButton
        Me.cbPrtPort = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cbIpgumList = New System.Windows.Forms.CheckBox
        Me.cbPrtJan = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbRTitle = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.rbscr고객OFF = New System.Windows.Forms.RadioButton
        Me.rbscr1280x1024고객 = New System.Windows.Forms.RadioButton
        Me.rbScr1024x768고객 = New System.Windows.Forms.RadioButton
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.tb포인트_현금비카드 = New System.Windows.Forms.TextBox
        Me.tb포인트_카드 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.rd포인트_거래처별 = New System.Windows.Forms.RadioButton
        Me.rd포인트_결재방법별 = New System.Windows.Forms.RadioButton
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.ck전표저장실시간체크 = New System.Windows.Forms.CheckBox
        Me.ck마이너스기호반품인식 = New System.Windows.Forms.CheckBox
        Me.ck최근거래내역창띄우기 = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.ckSCANNER2CUT = New System.Windows.Forms.CheckBox
        Me.ckSCANNER1CUT = New System.Windows.Forms.CheckBox
        Me.cbSCANNER2PORT = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbSCANNER1PORT = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rbScr1024x600 = New System.Windows.Forms.RadioButton
        Me.rbscr1280x1024 = New System.Windows.Forms.RadioButton
        Me.rbScr1024x768 = New System.Windows.Forms.RadioButton
        Me.btCancle = New System.Windows.Forms.Button
        Me.btSave = New System.Windows.Forms.Button
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.UpDown매출할인버림자릿수 = New System.Windows.Forms.NumericUpDown
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.UpDown수량허용자리수, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.gbBasicCode.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gbSelectPrt.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.UpDown매출할인버림자릿수, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.ItemSize = New System.Drawing.Size(80, 25)
        Me.TabControl1.Location = New System.Drawing.Point(8, 5)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(759, 452)
        Me.TabControl1.TabIndex = 28
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.bt출력대분류)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox21)
        Me.TabPage1.Controls.Add(Me.GroupBox32)
        Me.TabPage1.Controls.Add(Me.GroupBox29)
        Me.TabPage1.Controls.Add(Me.GroupBox23)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.bt단가처리법)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox16)
        Me.TabPage1.Controls.Add(Me.GroupBox12)
        Me.TabPage1.Controls.Add(Me.gbBasicCode)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(751, 419)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "기본환경"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'bt출력대분류
        '
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Location = New System.Drawing.Point(14, 378)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(139, 35)
        Me.bt출력대분류.TabIndex = 76
        Me.bt출력대분류.Text = "판매목록 출력대분류"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.ck단위대신박스입수)
        Me.GroupBox11.Controls.Add(Me.ck단위보이게)
        Me.GroupBox11.Controls.Add(Me.ckEaHap)
        Me.GroupBox11.Location = New System.Drawing.Point(526, 190)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(206, 90)
        Me.GroupBox11.TabIndex = 50
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "단위 관련"
        '
        'ck단위대신박스입수
        '
        Me.ck단위대신박스입수.AutoSize = True
        Me.ck단위대신박스입수.Location = New System.Drawing.Point(76, 71)
        Me.ck단위대신박스입수.Name = "ck단위대신박스입수"
        Me.ck단위대신박스입수.Size = New System.Drawing.Size(124, 16)
        Me.ck단위대신박스입수.TabIndex = 4
        Me.ck단위대신박스입수.Text = "박스→EA,입수,단위"
        Me.ck단위대신박스입수.UseVisualStyleBackColor = True
        '
        'ck단위보이게
        '
        Me.ck단위보이게.Location = New System.Drawing.Point(20, 41)
        Me.ck단위보이게.Name = "ck단위보이게"
        Me.ck단위보이게.Size = New System.Drawing.Size(148, 29)
        Me.ck단위보이게.TabIndex = 3
        Me.ck단위보이게.Text = "전표에 단위 표시(체크해제시 PACK박스)"
        Me.ck단위보이게.UseVisualStyleBackColor = True
        '
        'ckEaHap
        '
        Me.ckEaHap.AutoSize = True
        Me.ckEaHap.Location = New System.Drawing.Point(20, 20)
        Me.ckEaHap.Name = "ckEaHap"
        Me.ckEaHap.Size = New System.Drawing.Size(124, 16)
        Me.ckEaHap.TabIndex = 2
        Me.ckEaHap.Text = "박스수량 표시 안함"
        Me.ckEaHap.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cbUseJijomInfo)
        Me.GroupBox10.Controls.Add(Me.Label26)
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.rbJikyong)
        Me.GroupBox10.Controls.Add(Me.rbJijom)
        Me.GroupBox10.Location = New System.Drawing.Point(14, 131)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(278, 109)
        Me.GroupBox10.TabIndex = 50
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "거래처 선택시 직영/지점 선택 판단방식"
        '
        'cbUseJijomInfo
        '
        Me.cbUseJijomInfo.AutoSize = True
        Me.cbUseJijomInfo.Location = New System.Drawing.Point(33, 78)
        Me.cbUseJijomInfo.Name = "cbUseJijomInfo"
        Me.cbUseJijomInfo.Size = New System.Drawing.Size(216, 16)
        Me.cbUseJijomInfo.TabIndex = 7
        Me.cbUseJijomInfo.Text = "지점표시 안함 (사업자번호 경고창 체크)"
        Me.cbUseJijomInfo.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(37, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(207, 12)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "필요시 해당 거래처에서 설정가능합니다"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(34, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(215, 12)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "거래처별 중요상태에 우선적용.하위 설정임"
        '
        'rbJikyong
        '
        Me.rbJikyong.AutoSize = True
        Me.rbJikyong.Checked = True
        Me.rbJikyong.Location = New System.Drawing.Point(37, 20)
        Me.rbJikyong.Name = "rbJikyong"
        Me.rbJikyong.Size = New System.Drawing.Size(59, 16)
        Me.rbJikyong.TabIndex = 1
        Me.rbJikyong.TabStop = True
        Me.rbJikyong.Text = "직영점"
        Me.rbJikyong.UseVisualStyleBackColor = True
        '
        'rbJijom
        '
        Me.rbJijom.AutoSize = True
        Me.rbJijom.Location = New System.Drawing.Point(126, 20)
        Me.rbJijom.Name = "rbJijom"
        Me.rbJijom.Size = New System.Drawing.Size(59, 16)
        Me.rbJijom.TabIndex = 0
        Me.rbJijom.Text = "지점들"
        Me.rbJijom.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cbAllowIpgum)
        Me.GroupBox4.Location = New System.Drawing.Point(526, 76)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(206, 47)
        Me.GroupBox4.TabIndex = 49
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "수주확정"
        '
        'cbAllowIpgum
        '
        Me.cbAllowIpgum.AutoSize = True
        Me.cbAllowIpgum.Location = New System.Drawing.Point(20, 20)
        Me.cbAllowIpgum.Name = "cbAllowIpgum"
        Me.cbAllowIpgum.Size = New System.Drawing.Size(128, 16)
        Me.cbAllowIpgum.TabIndex = 2
        Me.cbAllowIpgum.Text = "수주입금 시키기"
        Me.cbAllowIpgum.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label38)
        Me.GroupBox21.Controls.Add(Me.rbShortCutType1)
        Me.GroupBox21.Controls.Add(Me.rbShortCutType2)
        Me.GroupBox21.Location = New System.Drawing.Point(14, 298)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(278, 69)
        Me.GroupBox21.TabIndex = 48
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "거래처 디비 혹은 선택목록 확인"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 42)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(255, 29)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "조회된 거래처 목록에서 키세트를[F2]키를 이용하면 숫자크기 라벨을 볼수있다"
        '
        'rbShortCutType1
        '
        Me.rbShortCutType1.AutoSize = True
        Me.rbShortCutType1.Checked = True
        Me.rbShortCutType1.Location = New System.Drawing.Point(13, 20)
        Me.rbShortCutType1.Name = "rbShortCutType1"
        Me.rbShortCutType1.Size = New System.Drawing.Size(87, 16)
        Me.rbShortCutType1.TabIndex = 1
        Me.rbShortCutType1.TabStop = True
        Me.rbShortCutType1.Text = "키단축 사용"
        Me.rbShortCutType1.UseVisualStyleBackColor = True
        '
        'rbShortCutType2
        '
        Me.rbShortCutType2.AutoSize = True
        Me.rbShortCutType2.Location = New System.Drawing.Point(127, 20)
        Me.rbShortCutType2.Name = "rbShortCutType2"
        Me.rbShortCutType2.Size = New System.Drawing.Size(139, 16)
        Me.rbShortCutType2.TabIndex = 0
        Me.rbShortCutType2.Text = "마우스 클릭처리로 변경"
        Me.rbShortCutType2.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.cbInserItem)
        Me.GroupBox32.Location = New System.Drawing.Point(526, 288)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(206, 43)
        Me.GroupBox32.TabIndex = 47
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "거래처 저장옵션"
        '
        'cbInserItem
        '
        Me.cbInserItem.AutoSize = True
        Me.cbInserItem.Location = New System.Drawing.Point(14, 19)
        Me.cbInserItem.Name = "cbInserItem"
        Me.cbInserItem.Size = New System.Drawing.Size(164, 16)
        Me.cbInserItem.TabIndex = 3
        Me.cbInserItem.Text = "삽입 인덱스로 항목삽입"
        Me.cbInserItem.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.rbCardPay_Van)
        Me.GroupBox29.Controls.Add(Me.rbCardPay_Novan)
        Me.GroupBox29.Location = New System.Drawing.Point(525, 10)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(206, 60)
        Me.GroupBox29.TabIndex = 46
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "카드 결제선택"
        '
        'rbCardPay_Van
        '
        Me.rbCardPay_Van.AutoSize = True
        Me.rbCardPay_Van.Enabled = False
        Me.rbCardPay_Van.Location = New System.Drawing.Point(20, 35)
        Me.rbCardPay_Van.Name = "rbCardPay_Van"
        Me.rbCardPay_Van.Size = New System.Drawing.Size(158, 16)
        Me.rbCardPay_Van.TabIndex = 4
        Me.rbCardPay_Van.Text = "VAN카드 결제시[일반거래]"
        Me.rbCardPay_Van.UseVisualStyleBackColor = True
        '
        'rbCardPay_Novan
        '
        Me.rbCardPay_Novan.AutoSize = True
        Me.rbCardPay_Novan.Checked = True
        Me.rbCardPay_Novan.Location = New System.Drawing.Point(20, 16)
        Me.rbCardPay_Novan.Name = "rbCardPay_Novan"
        Me.rbCardPay_Novan.Size = New System.Drawing.Size(121, 16)
        Me.rbCardPay_Novan.TabIndex = 3
        Me.rbCardPay_Novan.TabStop = True
        Me.rbCardPay_Novan.Text = "VAN카드[사용안함]"
        Me.rbCardPay_Novan.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.cbGuraeChange)
        Me.GroupBox23.Controls.Add(Me.RadioButton5)
        Me.GroupBox23.Controls.Add(Me.RadioButton4)
        Me.GroupBox23.Location = New System.Drawing.Point(307, 328)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(203, 85)
        Me.GroupBox23.TabIndex = 45
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "구매/발주 거래명세서"
        '
        'cbGuraeChange
        '
        Me.cbGuraeChange.AutoSize = True
        Me.cbGuraeChange.Location = New System.Drawing.Point(15, 60)
        Me.cbGuraeChange.Name = "cbGuraeChange"
        Me.cbGuraeChange.Size = New System.Drawing.Size(164, 16)
        Me.cbGuraeChange.TabIndex = 2
        Me.cbGuraeChange.Text = "구매/발주 거래재분리 계산"
        Me.cbGuraeChange.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(8, 38)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(183, 16)
        Me.RadioButton5.TabIndex = 1
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "거래처2 거래명세서 사용 안함"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(8, 16)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(131, 16)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.Text = "거래처2 거래명세서 사용"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ck수주를견적으로대체)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.tbSujuName)
        Me.GroupBox3.Location = New System.Drawing.Point(307, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 116)
        Me.GroupBox3.TabIndex = 44
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "수주➡견적"
        '
        'ck수주를견적으로대체
        '
        Me.ck수주를견적으로대체.AutoSize = True
        Me.ck수주를견적으로대체.Location = New System.Drawing.Point(11, 86)
        Me.ck수주를견적으로대체.Name = "ck수주를견적으로대체"
        Me.ck수주를견적으로대체.Size = New System.Drawing.Size(140, 16)
        Me.ck수주를견적으로대체.TabIndex = 4
        Me.ck수주를견적으로대체.Text = "수주단계에서 견적처리"
        Me.ck수주를견적으로대체.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(188, 29)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "판매화면에서 수주라는 용어 대신 사용할 리턴될용어"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "용어변경"
        '
        'tbSujuName
        '
        Me.tbSujuName.Location = New System.Drawing.Point(65, 20)
        Me.tbSujuName.Name = "tbSujuName"
        Me.tbSujuName.Size = New System.Drawing.Size(120, 21)
        Me.tbSujuName.TabIndex = 1
        Me.tbSujuName.Text = "수주"
        '
        'bt단가처리법
        '
        Me.bt단가처리법.Location = New System.Drawing.Point(190, 378)
        Me.bt단가처리법.Name = "bt단가처리법"
        Me.bt단가처리법.Size = New System.Drawing.Size(102, 35)
        Me.bt단가처리법.TabIndex = 25
        Me.bt단가처리법.Text = "단가처리법"
        Me.bt단가처리법.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.chkDoVat)
        Me.GroupBox18.Location = New System.Drawing.Point(14, 246)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(278, 40)
        Me.GroupBox18.TabIndex = 22
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "출력시 VAT계산 설정"
        '
        'chkDoVat
        '
        Me.chkDoVat.AutoSize = True
        Me.chkDoVat.Location = New System.Drawing.Point(9, 18)
        Me.chkDoVat.Name = "chkDoVat"
        Me.chkDoVat.Size = New System.Drawing.Size(210, 16)
        Me.chkDoVat.TabIndex = 6
        Me.chkDoVat.Text = "부가세를 항상 공급가에 더해주기"
        Me.chkDoVat.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.rbDanga1)
        Me.GroupBox17.Controls.Add(Me.rbDanga1000)
        Me.GroupBox17.Controls.Add(Me.rbDanga100)
        Me.GroupBox17.Controls.Add(Me.rbDanga10)
        Me.GroupBox17.Location = New System.Drawing.Point(307, 246)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(203, 57)
        Me.GroupBox17.TabIndex = 21
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "마지막 계산단가 보정"
        '
        'rbDanga1
        '
        Me.rbDanga1.AutoSize = True
        Me.rbDanga1.Location = New System.Drawing.Point(28, 15)
        Me.rbDanga1.Name = "rbDanga1"
        Me.rbDanga1.Size = New System.Drawing.Size(47, 16)
        Me.rbDanga1.TabIndex = 3
        Me.rbDanga1.TabStop = True
        Me.rbDanga1.Text = "1원"
        Me.rbDanga1.UseVisualStyleBackColor = True
        '
        'rbDanga1000
        '
        Me.rbDanga1000.AutoSize = True
        Me.rbDanga1000.Location = New System.Drawing.Point(118, 33)
        Me.rbDanga1000.Name = "rbDanga1000"
        Me.rbDanga1000.Size = New System.Drawing.Size(47, 16)
        Me.rbDanga1000.TabIndex = 2
        Me.rbDanga1000.TabStop = True
        Me.rbDanga1000.Text = "1천"
        Me.rbDanga1000.UseVisualStyleBackColor = True
        '
        'rbDanga100
        '
        Me.rbDanga100.AutoSize = True
        Me.rbDanga100.Location = New System.Drawing.Point(28, 34)
        Me.rbDanga100.Name = "rbDanga100"
        Me.rbDanga100.Size = New System.Drawing.Size(47, 16)
        Me.rbDanga100.TabIndex = 1
        Me.rbDanga100.TabStop = True
        Me.rbDanga100.Text = "1백"
        Me.rbDanga100.UseVisualStyleBackColor = True
        '
        'rbDanga10
        '
        Me.rbDanga10.AutoSize = True
        Me.rbDanga10.Location = New System.Drawing.Point(118, 15)
        Me.rbDanga10.Name = "rbDanga10"
        Me.rbDanga10.Size = New System.Drawing.Size(47, 16)
        Me.rbDanga10.TabIndex = 0
        Me.rbDanga10.Text = "1십"
        Me.rbDanga10.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.ck바코드비고검색)
        Me.GroupBox16.Controls.Add(Me.Label37)
        Me.GroupBox16.Controls.Add(Me.UpDown수량허용자리수)
        Me.GroupBox16.Location = New System.Drawing.Point(307, 131)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(203, 91)
        Me.GroupBox16.TabIndex = 20
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "판매실시간 자동계산 환경"
        '
        'ck바코드비고검색
        '
        Me.ck바코드비고검색.Location = New System.Drawing.Point(11, 45)
        Me.ck바코드비고검색.Name = "ck바코드비고검색"
        Me.ck바코드비고검색.Size = New System.Drawing.Size(162, 37)
        Me.ck바코드비고검색.TabIndex = 13
        Me.ck바코드비고검색.Text = "바코드는 비고검색으로 위임합니다."
        Me.ck바코드비고검색.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(87, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 12)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "허용치"
        '
        'UpDown수량허용자리수
        '
        Me.UpDown수량허용자리수.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UpDown수량허용자리수.Location = New System.Drawing.Point(134, 14)
        Me.UpDown수량허용자리수.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.UpDown수량허용자리수.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDown수량허용자리수.Name = "UpDown수량허용자리수"
        Me.UpDown수량허용자리수.ReadOnly = True
        Me.UpDown수량허용자리수.Size = New System.Drawing.Size(39, 25)
        Me.UpDown수량허용자리수.TabIndex = 7
        Me.UpDown수량허용자리수.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.ck금전함카드결제제외)
        Me.GroupBox12.Controls.Add(Me.rd금전함사용)
        Me.GroupBox12.Controls.Add(Me.rd금전함사용안함)
        Me.GroupBox12.Location = New System.Drawing.Point(526, 344)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(203, 67)
        Me.GroupBox12.TabIndex = 21
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "금전함 사용여부"
        '
        'ck금전함카드결제제외
        '
        Me.ck금전함카드결제제외.AutoSize = True
        Me.ck금전함카드결제제외.Location = New System.Drawing.Point(14, 43)
        Me.ck금전함카드결제제외.Name = "ck금전함카드결제제외"
        Me.ck금전함카드결제제외.Size = New System.Drawing.Size(100, 16)
        Me.ck금전함카드결제제외.TabIndex = 4
        Me.ck금전함카드결제제외.Text = "카드결제 제외"
        Me.ck금전함카드결제제외.UseVisualStyleBackColor = True
        '
        'rd금전함사용
        '
        Me.rd금전함사용.AutoSize = True
        Me.rd금전함사용.Location = New System.Drawing.Point(15, 18)
        Me.rd금전함사용.Name = "rd금전함사용"
        Me.rd금전함사용.Size = New System.Drawing.Size(47, 16)
        Me.rd금전함사용.TabIndex = 3
        Me.rd금전함사용.Text = "사용"
        Me.rd금전함사용.UseVisualStyleBackColor = True
        '
        'rd금전함사용안함
        '
        Me.rd금전함사용안함.AutoSize = True
        Me.rd금전함사용안함.Checked = True
        Me.rd금전함사용안함.Location = New System.Drawing.Point(120, 18)
        Me.rd금전함사용안함.Name = "rd금전함사용안함"
        Me.rd금전함사용안함.Size = New System.Drawing.Size(71, 16)
        Me.rd금전함사용안함.TabIndex = 2
        Me.rd금전함사용안함.TabStop = True
        Me.rd금전함사용안함.Text = "사용안함"
        Me.rd금전함사용안함.UseVisualStyleBackColor = True
        '
        'gbBasicCode
        '
        Me.gbBasicCode.Controls.Add(Me.lblSawonName)
        Me.gbBasicCode.Controls.Add(Me.lblJiJomName)
        Me.gbBasicCode.Controls.Add(Me.lblDcName)
        Me.gbBasicCode.Controls.Add(Me.lblSomaeName)
        Me.gbBasicCode.Controls.Add(Me.lblSawonCode)
        Me.gbBasicCode.Controls.Add(Me.lblJijomCode)
        Me.gbBasicCode.Controls.Add(Me.lblDcCode)
        Me.gbBasicCode.Controls.Add(Me.lblSomaeCode)
        Me.gbBasicCode.Controls.Add(Me.btSearchSawonCode)
        Me.gbBasicCode.Controls.Add(Me.btSearchDcCode)
        Me.gbBasicCode.Controls.Add(Me.btSearchSomaeCode)
        Me.gbBasicCode.Controls.Add(Me.btSearchJiJomCode)
        Me.gbBasicCode.Controls.Add(Me.Label31)
        Me.gbBasicCode.Controls.Add(Me.Label33)
        Me.gbBasicCode.Controls.Add(Me.Label34)
        Me.gbBasicCode.Controls.Add(Me.Label32)
        Me.gbBasicCode.Enabled = False
        Me.gbBasicCode.Location = New System.Drawing.Point(14, 6)
        Me.gbBasicCode.Name = "gbBasicCode"
        Me.gbBasicCode.Size = New System.Drawing.Size(278, 117)
        Me.gbBasicCode.TabIndex = 18
        Me.gbBasicCode.TabStop = False
        Me.gbBasicCode.Text = "기본코드 설정"
        '
        'lblSawonName
        '
        Me.lblSawonName.BackColor = System.Drawing.Color.White
        Me.lblSawonName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSawonName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSawonName.ForeColor = System.Drawing.Color.Red
        Me.lblSawonName.Location = New System.Drawing.Point(101, 66)
        Me.lblSawonName.Name = "lblSawonName"
        Me.lblSawonName.Size = New System.Drawing.Size(118, 18)
        Me.lblSawonName.TabIndex = 26
        Me.lblSawonName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJiJomName
        '
        Me.lblJiJomName.BackColor = System.Drawing.Color.White
        Me.lblJiJomName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJiJomName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblJiJomName.ForeColor = System.Drawing.Color.Red
        Me.lblJiJomName.Location = New System.Drawing.Point(101, 89)
        Me.lblJiJomName.Name = "lblJiJomName"
        Me.lblJiJomName.Size = New System.Drawing.Size(118, 18)
        Me.lblJiJomName.TabIndex = 25
        Me.lblJiJomName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDcName
        '
        Me.lblDcName.BackColor = System.Drawing.Color.White
        Me.lblDcName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDcName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDcName.ForeColor = System.Drawing.Color.Red
        Me.lblDcName.Location = New System.Drawing.Point(101, 43)
        Me.lblDcName.Name = "lblDcName"
        Me.lblDcName.Size = New System.Drawing.Size(118, 18)
        Me.lblDcName.TabIndex = 24
        Me.lblDcName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSomaeName
        '
        Me.lblSomaeName.BackColor = System.Drawing.Color.White
        Me.lblSomaeName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSomaeName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSomaeName.ForeColor = System.Drawing.Color.Red
        Me.lblSomaeName.Location = New System.Drawing.Point(101, 20)
        Me.lblSomaeName.Name = "lblSomaeName"
        Me.lblSomaeName.Size = New System.Drawing.Size(118, 18)
        Me.lblSomaeName.TabIndex = 23
        Me.lblSomaeName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSawonCode
        '
        Me.lblSawonCode.BackColor = System.Drawing.Color.White
        Me.lblSawonCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSawonCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSawonCode.ForeColor = System.Drawing.Color.Red
        Me.lblSawonCode.Location = New System.Drawing.Point(44, 66)
        Me.lblSawonCode.Name = "lblSawonCode"
        Me.lblSawonCode.Size = New System.Drawing.Size(55, 18)
        Me.lblSawonCode.TabIndex = 22
        Me.lblSawonCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJijomCode
        '
        Me.lblJijomCode.BackColor = System.Drawing.Color.White
        Me.lblJijomCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJijomCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblJijomCode.ForeColor = System.Drawing.Color.Red
        Me.lblJijomCode.Location = New System.Drawing.Point(44, 89)
        Me.lblJijomCode.Name = "lblJijomCode"
        Me.lblJijomCode.Size = New System.Drawing.Size(55, 18)
        Me.lblJijomCode.TabIndex = 21
        Me.lblJijomCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDcCode
        '
        Me.lblDcCode.BackColor = System.Drawing.Color.White
        Me.lblDcCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDcCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDcCode.ForeColor = System.Drawing.Color.Red
        Me.lblDcCode.Location = New System.Drawing.Point(44, 43)
        Me.lblDcCode.Name = "lblDcCode"
        Me.lblDcCode.Size = New System.Drawing.Size(55, 18)
        Me.lblDcCode.TabIndex = 20
        Me.lblDcCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSomaeCode
        '
        Me.lblSomaeCode.BackColor = System.Drawing.Color.White
        Me.lblSomaeCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSomaeCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSomaeCode.ForeColor = System.Drawing.Color.Red
        Me.lblSomaeCode.Location = New System.Drawing.Point(44, 20)
        Me.lblSomaeCode.Name = "lblSomaeCode"
        Me.lblSomaeCode.Size = New System.Drawing.Size(55, 18)
        Me.lblSomaeCode.TabIndex = 19
        Me.lblSomaeCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btSearchSawonCode
        '
        Me.btSearchSawonCode.Location = New System.Drawing.Point(226, 64)
        Me.btSearchSawonCode.Name = "btSearchSawonCode"
        Me.btSearchSawonCode.Size = New System.Drawing.Size(40, 23)
        Me.btSearchSawonCode.TabIndex = 18
        Me.btSearchSawonCode.Text = "코드"
        Me.btSearchSawonCode.UseVisualStyleBackColor = True
        '
        'btSearchDcCode
        '
        Me.btSearchDcCode.Location = New System.Drawing.Point(226, 41)
        Me.btSearchDcCode.Name = "btSearchDcCode"
        Me.btSearchDcCode.Size = New System.Drawing.Size(40, 23)
        Me.btSearchDcCode.TabIndex = 16
        Me.btSearchDcCode.Text = "코드"
        Me.btSearchDcCode.UseVisualStyleBackColor = True
        '
        'btSearchSomaeCode
        '
        Me.btSearchSomaeCode.Location = New System.Drawing.Point(226, 18)
        Me.btSearchSomaeCode.Name = "btSearchSomaeCode"
        Me.btSearchSomaeCode.Size = New System.Drawing.Size(40, 23)
        Me.btSearchSomaeCode.TabIndex = 15
        Me.btSearchSomaeCode.Text = "코드"
        Me.btSearchSomaeCode.UseVisualStyleBackColor = True
        '
        'btSearchJiJomCode
        '
        Me.btSearchJiJomCode.Location = New System.Drawing.Point(226, 87)
        Me.btSearchJiJomCode.Name = "btSearchJiJomCode"
        Me.btSearchJiJomCode.Size = New System.Drawing.Size(40, 23)
        Me.btSearchJiJomCode.TabIndex = 17
        Me.btSearchJiJomCode.Text = "코드"
        Me.btSearchJiJomCode.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 69)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 12)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "수금"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 46)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 12)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = "에누"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 23)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(29, 12)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "판매"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 92)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 12)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "지점"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbRound)
        Me.GroupBox5.Controls.Add(Me.rbCut)
        Me.GroupBox5.Location = New System.Drawing.Point(526, 128)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(205, 57)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "수량 소숫점 계산방식"
        '
        'rbRound
        '
        Me.rbRound.AutoSize = True
        Me.rbRound.Checked = True
        Me.rbRound.Location = New System.Drawing.Point(56, 20)
        Me.rbRound.Name = "rbRound"
        Me.rbRound.Size = New System.Drawing.Size(111, 16)
        Me.rbRound.TabIndex = 3
        Me.rbRound.TabStop = True
        Me.rbRound.Text = "사사오입[반올림]"
        Me.rbRound.UseVisualStyleBackColor = True
        '
        'rbCut
        '
        Me.rbCut.AutoSize = True
        Me.rbCut.Location = New System.Drawing.Point(56, 37)
        Me.rbCut.Name = "rbCut"
        Me.rbCut.Size = New System.Drawing.Size(99, 16)
        Me.rbCut.TabIndex = 2
        Me.rbCut.Text = "소숫점 절사[6"
        Me.rbCut.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.bt여백환경)
        Me.TabPage2.Controls.Add(Me.gbSelectPrt)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(751, 419)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "원부전표"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'bt여백환경
        '
        Me.bt여백환경.Location = New System.Drawing.Point(562, 12)
        Me.bt여백환경.Name = "bt여백환경"
        Me.bt여백환경.Size = New System.Drawing.Size(152, 35)
        Me.bt여백환경.TabIndex = 41
        Me.bt여백환경.Text = "프린터마아진[여백]"
        Me.bt여백환경.UseVisualStyleBackColor = True
        '
        'gbSelectPrt
        '
        Me.gbSelectPrt.Controls.Add(Me.rbSelectMiniPrt)
        Me.gbSelectPrt.Controls.Add(Me.rbSelectNormalPrt)
        Me.gbSelectPrt.Location = New System.Drawing.Point(317, 321)
        Me.gbSelectPrt.Name = "gbSelectPrt"
        Me.gbSelectPrt.Size = New System.Drawing.Size(241, 44)
        Me.gbSelectPrt.TabIndex = 40
        Me.gbSelectPrt.TabStop = False
        Me.gbSelectPrt.Text = "원부전표 인쇄선택"
        '
        'rbSelectMiniPrt
        '
        Me.rbSelectMiniPrt.AutoSize = True
        Me.rbSelectMiniPrt.Checked = True
        Me.rbSelectMiniPrt.Location = New System.Drawing.Point(27, 19)
        Me.rbSelectMiniPrt.Name = "rbSelectMiniPrt"
        Me.rbSelectMiniPrt.Size = New System.Drawing.Size(83, 16)
        Me.rbSelectMiniPrt.TabIndex = 3
        Me.rbSelectMiniPrt.TabStop = True
        Me.rbSelectMiniPrt.Text = "미니전표"
        Me.rbSelectMiniPrt.UseVisualStyleBackColor = True
        '
        'rbSelectNormalPrt
        '
        Me.rbSelectNormalPrt.AutoSize = True
        Me.rbSelectNormalPrt.Location = New System.Drawing.Point(131, 19)
        Me.rbSelectNormalPrt.Name = "rbSelectNormalPrt"
        Me.rbSelectNormalPrt.Size = New System.Drawing.Size(83, 16)
        Me.rbSelectNormalPrt.TabIndex = 2
        Me.rbSelectNormalPrt.Text = "일반전표"
        Me.rbSelectNormalPrt.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ck품목란금액부가세포함인쇄)
        Me.GroupBox2.Controls.Add(Me.chkPrtVatCalc)
        Me.GroupBox2.Controls.Add(Me.chkPrtVatNoCalc)
        Me.GroupBox2.Location = New System.Drawing.Point(316, 118)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 91)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "부가세 인쇄"
        '
        'ck품목란금액부가세포함인쇄
        '
        Me.ck품목란금액부가세포함인쇄.AutoSize = True
        Me.ck품목란금액부가세포함인쇄.Location = New System.Drawing.Point(13, 62)
        Me.ck품목란금액부가세포함인쇄.Name = "ck품목란금액부가세포함인쇄"
        Me.ck품목란금액부가세포함인쇄.Size = New System.Drawing.Size(180, 16)
        Me.ck품목란금액부가세포함인쇄.TabIndex = 21
        Me.ck품목란금액부가세포함인쇄.Text = "품목란 금액에 부가세 포함인쇄"
        Me.ck품목란금액부가세포함인쇄.UseVisualStyleBackColor = True
        '
        'chkPrtVatCalc
        '
        Me.chkPrtVatCalc.AutoSize = True
        Me.chkPrtVatCalc.Location = New System.Drawing.Point(13, 40)
        Me.chkPrtVatCalc.Name = "chkPrtVatCalc"
        Me.chkPrtVatCalc.Size = New System.Drawing.Size(218, 16)
        Me.chkPrtVatCalc.TabIndex = 6
        Me.chkPrtVatCalc.Text = "부가세 별도로 표시[공급가에 추가]"
        Me.chkPrtVatCalc.UseVisualStyleBackColor = True
        '
        'chkPrtVatNoCalc
        '
        Me.chkPrtVatNoCalc.AutoSize = True
        Me.chkPrtVatNoCalc.Location = New System.Drawing.Point(13, 20)
        Me.chkPrtVatNoCalc.Name = "chkPrtVatNoCalc"
        Me.chkPrtVatNoCalc.Size = New System.Drawing.Size(150, 16)
        Me.chkPrtVatNoCalc.TabIndex = 8
        Me.chkPrtVatNoCalc.Text = "부가세 별도로 표시[0]"
        Me.chkPrtVatNoCalc.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbCallVatItemNameForm)
        Me.GroupBox1.Controls.Add(Me.tbItemNameNoVat)
        Me.GroupBox1.Controls.Add(Me.tbItemNameVAT)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(317, 226)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 89)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "부가세 해당상품명 포맙지정"
        '
        'cbCallVatItemNameForm
        '
        Me.cbCallVatItemNameForm.Location = New System.Drawing.Point(8, 68)
        Me.cbCallVatItemNameForm.Name = "cbCallVatItemNameForm"
        Me.cbCallVatItemNameForm.Size = New System.Drawing.Size(223, 19)
        Me.cbCallVatItemNameForm.TabIndex = 9
        Me.cbCallVatItemNameForm.Text = "운영중 [부가세]자동설정/해제 실행에 사용"
        Me.cbCallVatItemNameForm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbCallVatItemNameForm.UseVisualStyleBackColor = True
        '
        'tbItemNameNoVat
        '
        Me.tbItemNameNoVat.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbItemNameNoVat.Location = New System.Drawing.Point(82, 44)
        Me.tbItemNameNoVat.Name = "tbItemNameNoVat"
        Me.tbItemNameNoVat.Size = New System.Drawing.Size(149, 21)
        Me.tbItemNameNoVat.TabIndex = 38
        '
        'tbItemNameVAT
        '
        Me.tbItemNameVAT.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbItemNameVAT.Location = New System.Drawing.Point(82, 17)
        Me.tbItemNameVAT.Name = "tbItemNameVAT"
        Me.tbItemNameVAT.Size = New System.Drawing.Size(149, 21)
        Me.tbItemNameVAT.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(7, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 12)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "부가세 "" 표시"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "부가세 복사"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.tbprtTopMargin)
        Me.GroupBox9.Controls.Add(Me.tbprtLeftMargin)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.btSelectPrt)
        Me.GroupBox9.Controls.Add(Me.tbPrtName)
        Me.GroupBox9.Controls.Add(Me.rb프린터드라이버방식)
        Me.GroupBox9.Controls.Add(Me.rb프린터직접연결방식콤포트)
        Me.GroupBox9.Controls.Add(Me.cbPrtPort)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(302, 135)
        Me.GroupBox9.TabIndex = 20
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "프린터선택"
        '
        'tbprtTopMargin
        '
        Me.tbprtTopMargin.Enabled = False
        Me.tbprtTopMargin.Location = New System.Drawing.Point(249, 100)
        Me.tbprtTopMargin.Name = "tbprtTopMargin"
        Me.tbprtTopMargin.Size = New System.Drawing.Size(42, 21)
        Me.tbprtTopMargin.TabIndex = 32
        Me.tbprtTopMargin.Text = "0"
        Me.tbprtTopMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbprtTopMargin.Visible = False
        '
        'tbprtLeftMargin
        '
        Me.tbprtLeftMargin.Enabled = False
        Me.tbprtLeftMargin.Location = New System.Drawing.Point(139, 100)
        Me.tbprtLeftMargin.Name = "tbprtLeftMargin"
        Me.tbprtLeftMargin.Size = New System.Drawing.Size(41, 21)
        Me.tbprtLeftMargin.TabIndex = 31
        Me.tbprtLeftMargin.Text = "0"
        Me.tbprtLeftMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbprtLeftMargin.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(186, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 12)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "상단 거리"
        Me.Label15.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(76, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 12)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "좌측 여백"
        Me.Label14.Visible = False
        '
        'btSelectPrt
        '
        Me.btSelectPrt.Enabled = False
        Me.btSelectPrt.Location = New System.Drawing.Point(268, 71)
        Me.btSelectPrt.Name = "btSelectPrt"
        Me.btSelectPrt.Size = New System.Drawing.Size(25, 21)
        Me.btSelectPrt.TabIndex = 25
        Me.btSelectPrt.Text = "▶"
        Me.btSelectPrt.UseVisualStyleBackColor = True
        Me.btSelectPrt.Visible = False
        '
        'tbPrtName
        '
        Me.tbPrtName.Enabled = False
        Me.tbPrtName.ForeColor = System.Drawing.Color.Red
        Me.tbPrtName.Location = New System.Drawing.Point(47, 71)
        Me.tbPrtName.Name = "tbPrtName"
        Me.tbPrtName.Size = New System.Drawing.Size(215, 21)
        Me.tbPrtName.TabIndex = 20
        Me.tbPrtName.Text = "해당되는 프린터가 없습니다."
        Me.tbPrtName.Visible = False
        '
        'rb프린터드라이버방식
        '
        Me.rb프린터드라이버방식.AutoSize = True
        Me.rb프린터드라이버방식.Location = New System.Drawing.Point(18, 52)
        Me.rb프린터드라이버방식.Name = "rb프린터드라이버방식"
        Me.rb프린터드라이버방식.Size = New System.Drawing.Size(131, 16)
        Me.rb프린터드라이버방식.TabIndex = 26
        Me.rb프린터드라이버방식.Text = "프린터 드라이버 방식"
        Me.rb프린터드라이버방식.UseVisualStyleBackColor = True
        '
        'rb프린터직접연결방식콤포트
        '
        Me.rb프린터직접연결방식콤포트.AutoSize = True
        Me.rb프린터직접연결방식콤포트.Checked = True
        Me.rb프린터직접연결방식콤포트.Location = New System.Drawing.Point(18, 20)
        Me.rb프린터직접연결방식콤포트.Name = "rb프린터직접연결방식콤포트"
        Me.rb프린터직접연결방식콤포트.Size = New System.Drawing.Size(95, 16)
        Me.rb프린터직접연결방식콤포트.TabIndex = 25
        Me.rb프린터직접연결방식콤포트.TabStop = True
        Me.rb프린터직접연결방식콤포트.Text = "직접연결 포트"
        Me.rb프린터직접연결방식콤포트.UseVisualStyleBackColor = True
        '
        'cbPrtPort
        '
        Me.cbPrtPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrtPort.FormattingEnabled = True
        Me.cbPrtPort.Location = New System.Drawing.Point(201, 20)
        Me.cbPrtPort.Name = "cbPrtPort"
        Me.cbPrtPort.Size = New System.Drawing.Size(74, 20)
        Me.cbPrtPort.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(138, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 12)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "프린터포트"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cbIpgumList)
        Me.GroupBox6.Controls.Add(Me.cbPrtJan)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.tbRTitle)
        Me.GroupBox6.Location = New System.Drawing.Point(316, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(240, 103)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "원부전표 인쇄"
        '
        'cbIpgumList
        '
        Me.cbIpgumList.AutoSize = True
        Me.cbIpgumList.Location = New System.Drawing.Point(6, 56)
        Me.cbIpgumList.Name = "cbIpgumList"
        Me.cbIpgumList.Size = New System.Drawing.Size(128, 16)
        Me.cbIpgumList.TabIndex = 20
        Me.cbIpgumList.Text = "수주입금 인쇄하기"
        Me.cbIpgumList.UseVisualStyleBackColor = True
        '
        'cbPrtJan
        '
        Me.cbPrtJan.AutoSize = True
        Me.cbPrtJan.Location = New System.Drawing.Point(6, 75)
        Me.cbPrtJan.Name = "cbPrtJan"
        Me.cbPrtJan.Size = New System.Drawing.Size(208, 16)
        Me.cbPrtJan.TabIndex = 19
        Me.cbPrtJan.Text = "하단 개행후 잔액표시[블럭인쇄]"
        Me.cbPrtJan.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 12)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "제목"
        '
        'tbRTitle
        '
        Me.tbRTitle.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbRTitle.Location = New System.Drawing.Point(45, 20)
        Me.tbRTitle.Name = "tbRTitle"
        Me.tbRTitle.Size = New System.Drawing.Size(151, 21)
        Me.tbRTitle.TabIndex = 17
        Me.tbRTitle.Text = "거래내역서"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox19)
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.GroupBox13)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(751, 419)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "시스템"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.rbscr고객OFF)
        Me.GroupBox15.Controls.Add(Me.rbscr1280x1024고객)
        Me.GroupBox15.Controls.Add(Me.rbScr1024x768고객)
        Me.GroupBox15.Location = New System.Drawing.Point(298, 14)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(200, 83)
        Me.GroupBox15.TabIndex = 42
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "고객화면 해상도"
        '
        'rbscr고객OFF
        '
        Me.rbscr고객OFF.AutoSize = True
        Me.rbscr고객OFF.Checked = True
        Me.rbscr고객OFF.Location = New System.Drawing.Point(20, 20)
        Me.rbscr고객OFF.Name = "rbscr고객OFF"
        Me.rbscr고객OFF.Size = New System.Drawing.Size(71, 16)
        Me.rbscr고객OFF.TabIndex = 2
        Me.rbscr고객OFF.TabStop = True
        Me.rbscr고객OFF.Text = "사용안함"
        Me.rbscr고객OFF.UseVisualStyleBackColor = True
        '
        'rbscr1280x1024고객
        '
        Me.rbscr1280x1024고객.AutoSize = True
        Me.rbscr1280x1024고객.Location = New System.Drawing.Point(20, 57)
        Me.rbscr1280x1024고객.Name = "rbscr1280x1024고객"
        Me.rbscr1280x1024고객.Size = New System.Drawing.Size(146, 16)
        Me.rbscr1280x1024고객.TabIndex = 1
        Me.rbscr1280x1024고객.Text = "1280x1024용 멀티"
        Me.rbscr1280x1024고객.UseVisualStyleBackColor = True
        '
        'rbScr1024x768고객
        '
        Me.rbScr1024x768고객.AutoSize = True
        Me.rbScr1024x768고객.Location = New System.Drawing.Point(20, 39)
        Me.rbScr1024x768고객.Name = "rbScr1024x768고객"
        Me.rbScr1024x768고객.Size = New System.Drawing.Size(129, 16)
        Me.rbScr1024x768고객.TabIndex = 0
        Me.rbScr1024x768고객.Text = "1024x768용 멀티"
        Me.rbScr1024x768고객.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.tb포인트_현금비카드)
        Me.GroupBox14.Controls.Add(Me.tb포인트_카드)
        Me.GroupBox14.Controls.Add(Me.Label6)
        Me.GroupBox14.Controls.Add(Me.Label8)
        Me.GroupBox14.Controls.Add(Me.rd포인트_거래처별)
        Me.GroupBox14.Controls.Add(Me.rd포인트_결재방법별)
        Me.GroupBox14.Location = New System.Drawing.Point(298, 111)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(241, 107)
        Me.GroupBox14.TabIndex = 41
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "포인트 적립환경"
        '
        'tb포인트_현금비카드
        '
        Me.tb포인트_현금비카드.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb포인트_현금비카드.Location = New System.Drawing.Point(116, 78)
        Me.tb포인트_현금비카드.Name = "tb포인트_현금비카드"
        Me.tb포인트_현금비카드.Size = New System.Drawing.Size(94, 21)
        Me.tb포인트_현금비카드.TabIndex = 42
        '
        'tb포인트_카드
        '
        Me.tb포인트_카드.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb포인트_카드.Location = New System.Drawing.Point(116, 51)
        Me.tb포인트_카드.Name = "tb포인트_카드"
        Me.tb포인트_카드.Size = New System.Drawing.Size(94, 21)
        Me.tb포인트_카드.TabIndex = 41
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 12)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "현금+비카드 %"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(25, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "카드"
        '
        'rd포인트_거래처별
        '
        Me.rd포인트_거래처별.AutoSize = True
        Me.rd포인트_거래처별.Checked = True
        Me.rd포인트_거래처별.Location = New System.Drawing.Point(27, 23)
        Me.rd포인트_거래처별.Name = "rd포인트_거래처별"
        Me.rd포인트_거래처별.Size = New System.Drawing.Size(71, 16)
        Me.rd포인트_거래처별.TabIndex = 3
        Me.rd포인트_거래처별.TabStop = True
        Me.rd포인트_거래처별.Text = "거래처별"
        Me.rd포인트_거래처별.UseVisualStyleBackColor = True
        '
        'rd포인트_결재방법별
        '
        Me.rd포인트_결재방법별.AutoSize = True
        Me.rd포인트_결재방법별.Location = New System.Drawing.Point(131, 23)
        Me.rd포인트_결재방법별.Name = "rd포인트_결재방법별"
        Me.rd포인트_결재방법별.Size = New System.Drawing.Size(83, 16)
        Me.rd포인트_결재방법별.TabIndex = 2
        Me.rd포인트_결재방법별.Text = "결재방법별"
        Me.rd포인트_결재방법별.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.ck전표저장실시간체크)
        Me.GroupBox13.Controls.Add(Me.ck마이너스기호반품인식)
        Me.GroupBox13.Controls.Add(Me.ck최근거래내역창띄우기)
        Me.GroupBox13.Location = New System.Drawing.Point(12, 261)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(240, 93)
        Me.GroupBox13.TabIndex = 40
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "판매 여부"
        '
        'ck전표저장실시간체크
        '
        Me.ck전표저장실시간체크.AutoSize = True
        Me.ck전표저장실시간체크.Location = New System.Drawing.Point(13, 64)
        Me.ck전표저장실시간체크.Name = "ck전표저장실시간체크"
        Me.ck전표저장실시간체크.Size = New System.Drawing.Size(142, 16)
        Me.ck전표저장실시간체크.TabIndex = 10
        Me.ck전표저장실시간체크.Text = "전표저장 실시간 체크"
        Me.ck전표저장실시간체크.UseVisualStyleBackColor = True
        '
        'ck마이너스기호반품인식
        '
        Me.ck마이너스기호반품인식.AutoSize = True
        Me.ck마이너스기호반품인식.Location = New System.Drawing.Point(13, 42)
        Me.ck마이너스기호반품인식.Name = "ck마이너스기호반품인식"
        Me.ck마이너스기호반품인식.Size = New System.Drawing.Size(148, 16)
        Me.ck마이너스기호반품인식.TabIndex = 9
        Me.ck마이너스기호반품인식.Text = "-수량 반품수량으로 인식"
        Me.ck마이너스기호반품인식.UseVisualStyleBackColor = True
        '
        'ck최근거래내역창띄우기
        '
        Me.ck최근거래내역창띄우기.AutoSize = True
        Me.ck최근거래내역창띄우기.Location = New System.Drawing.Point(13, 20)
        Me.ck최근거래내역창띄우기.Name = "ck최근거래내역창띄우기"
        Me.ck최근거래내역창띄우기.Size = New System.Drawing.Size(156, 16)
        Me.ck최근거래내역창띄우기.TabIndex = 8
        Me.ck최근거래내역창띄우기.Text = "최근거래 디비 창띄우기"
        Me.ck최근거래내역창띄우기.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ckSCANNER2CUT)
        Me.GroupBox7.Controls.Add(Me.ckSCANNER1CUT)
        Me.GroupBox7.Controls.Add(Me.cbSCANNER2PORT)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.cbSCANNER1PORT)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 111)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(261, 135)
        Me.GroupBox7.TabIndex = 21
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "바코드 스케너 제어"
        '
        'ckSCANNER2CUT
        '
        Me.ckSCANNER2CUT.AutoSize = True
        Me.ckSCANNER2CUT.Location = New System.Drawing.Point(20, 99)
        Me.ckSCANNER2CUT.Name = "ckSCANNER2CUT"
        Me.ckSCANNER2CUT.Size = New System.Drawing.Size(145, 16)
        Me.ckSCANNER2CUT.TabIndex = 22
        Me.ckSCANNER2CUT.Text = "지시 문자열 제거[CR]"
        Me.ckSCANNER2CUT.UseVisualStyleBackColor = True
        '
        'ckSCANNER1CUT
        '
        Me.ckSCANNER1CUT.AutoSize = True
        Me.ckSCANNER1CUT.Location = New System.Drawing.Point(20, 77)
        Me.ckSCANNER1CUT.Name = "ckSCANNER1CUT"
        Me.ckSCANNER1CUT.Size = New System.Drawing.Size(145, 16)
        Me.ckSCANNER1CUT.TabIndex = 21
        Me.ckSCANNER1CUT.Text = "지시 문자열 제거[CR]"
        Me.ckSCANNER1CUT.UseVisualStyleBackColor = True
        '
        'cbSCANNER2PORT
        '
        Me.cbSCANNER2PORT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSCANNER2PORT.FormattingEnabled = True
        Me.cbSCANNER2PORT.Location = New System.Drawing.Point(173, 46)
        Me.cbSCANNER2PORT.Name = "cbSCANNER2PORT"
        Me.cbSCANNER2PORT.Size = New System.Drawing.Size(74, 20)
        Me.cbSCANNER2PORT.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(149, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "스케너 [2]번 포트연결"
        '
        'cbSCANNER1PORT
        '
        Me.cbSCANNER1PORT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSCANNER1PORT.FormattingEnabled = True
        Me.cbSCANNER1PORT.Location = New System.Drawing.Point(173, 20)
        Me.cbSCANNER1PORT.Name = "cbSCANNER1PORT"
        Me.cbSCANNER1PORT.Size = New System.Drawing.Size(74, 20)
        Me.cbSCANNER1PORT.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "스케너 [1]번 포트연결"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rbScr1024x600)
        Me.GroupBox8.Controls.Add(Me.rbscr1280x1024)
        Me.GroupBox8.Controls.Add(Me.rbScr1024x768)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(200, 83)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "마스터 해상도 모드설정"
        '
        'rbScr1024x600
        '
        Me.rbScr1024x600.AutoSize = True
        Me.rbScr1024x600.Location = New System.Drawing.Point(20, 57)
        Me.rbScr1024x600.Name = "rbScr1024x600"
        Me.rbScr1024x600.Size = New System.Drawing.Size(159, 16)
        Me.rbScr1024x600.TabIndex = 2
        Me.rbScr1024x600.Text = "1024x600용 싱글화면"
        Me.rbScr1024x600.UseVisualStyleBackColor = True
        '
        'rbscr1280x1024
        '
        Me.rbscr1280x1024.AutoSize = True
        Me.rbscr1280x1024.Enabled = False
        Me.rbscr1280x1024.Location = New System.Drawing.Point(20, 38)
        Me.rbscr1280x1024.Name = "rbscr1280x1024"
        Me.rbscr1280x1024.Size = New System.Drawing.Size(115, 16)
        Me.rbscr1280x1024.TabIndex = 1
        Me.rbscr1280x1024.Text = "1280x1024멀티"
        Me.rbscr1280x1024.UseVisualStyleBackColor = True
        '
        'rbScr1024x768
        '
        Me.rbScr1024x768.AutoSize = True
        Me.rbScr1024x768.Checked = True
        Me.rbScr1024x768.Location = New System.Drawing.Point(20, 20)
        Me.rbScr1024x768.Name = "rbScr1024x768"
        Me.rbScr1024x768.Size = New System.Drawing.Size(109, 16)
        Me.rbScr1024x768.TabIndex = 0
        Me.rbScr1024x768.TabStop = True
        Me.rbScr1024x768.Text = "1024x768멀티"
        Me.rbScr1024x768.UseVisualStyleBackColor = True
        '
        'btCancle
        '
        Me.btCancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancle.Location = New System.Drawing.Point(773, 386)
        Me.btCancle.Name = "btCancle"
        Me.btCancle.Size = New System.Drawing.Size(99, 71)
        Me.btCancle.TabIndex = 31
        Me.btCancle.Text = "Cancle"
        Me.btCancle.UseVisualStyleBackColor = True
        '
        'btSave
        '
        Me.btSave.Location = New System.Drawing.Point(773, 309)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(99, 71)
        Me.btSave.TabIndex = 30
        Me.btSave.Text = "저장"
        Me.btSave.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label9)
        Me.GroupBox19.Controls.Add(Me.UpDown매출할인버림자릿수)
        Me.GroupBox19.Location = New System.Drawing.Point(298, 261)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(203, 58)
        Me.GroupBox19.TabIndex = 43
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "매출 할인계산 버림처리"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(87, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "허용치"
        '
        'UpDown매출할인버림자릿수
        '
        Me.UpDown매출할인버림자릿수.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UpDown매출할인버림자릿수.Location = New System.Drawing.Point(134, 14)
        Me.UpDown매출할인버림자릿수.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.UpDown매출할인버림자릿수.Name = "UpDown매출할인버림자릿수"
        Me.UpDown매출할인버림자릿수.ReadOnly = True
        Me.UpDown매출할인버림자릿수.Size = New System.Drawing.Size(39, 25)
        Me.UpDown매출할인버림자릿수.TabIndex = 7
        Me.UpDown매출할인버림자릿수.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'POSconfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 466)
        Me.Controls.Add(Me.btCancle)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "POSconfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "판매포스환경설정"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.UpDown수량허용자리수, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.gbBasicCode.ResumeLayout(False)
        Me.gbBasicCode.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.gbSelectPrt.ResumeLayout(False)
        Me.gbSelectPrt.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.UpDown매출할인버림자릿수, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
