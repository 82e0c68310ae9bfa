<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPay_Multi
    Inherits Form_Gray3D

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UcPanelTitleH1 = New VelnoLia.ucPanelTitleH
        Me.lblMessage = New VelnoLia.ucPanelTitleH
        Me.btPrtGurae = New VelnoLia.crystalButton
        Me.btPrtMini = New VelnoLia.crystalButton
        Me.btBS = New VelnoLia.crystalButton
        Me.bt0 = New VelnoLia.crystalButton
        Me.bt1 = New VelnoLia.crystalButton
        Me.bt2 = New VelnoLia.crystalButton
        Me.bt3 = New VelnoLia.crystalButton
        Me.bt4 = New VelnoLia.crystalButton
        Me.bt5 = New VelnoLia.crystalButton
        Me.bt6 = New VelnoLia.crystalButton
        Me.bt1000 = New VelnoLia.crystalButton
        Me.bt7 = New VelnoLia.crystalButton
        Me.bt8 = New VelnoLia.crystalButton
        Me.bt9 = New VelnoLia.crystalButton
        Me.bt100 = New VelnoLia.crystalButton
        Me.lblJunJan = New VelnoLia.ucLabelV
        Me.btPrtVat = New VelnoLia.crystalButton
        Me.btNoPrt = New VelnoLia.crystalButton
        Me.pnCashgum = New VelnoLia.ucPanelTitleV
        Me.lblTotGum = New VelnoLia.ucLabelV
        Me.pnCardGum = New VelnoLia.ucPanelTitleV
        Me.tbCashGum = New System.Windows.Forms.TextBox
        Me.cbCardList = New System.Windows.Forms.ComboBox
        Me.cbBankList = New System.Windows.Forms.ComboBox
        Me.pnBankGum = New VelnoLia.ucPanelTitleV
        Me.tbCardGum = New System.Windows.Forms.TextBox
        Me.tbBankGum = New System.Windows.Forms.TextBox
        Me.lblMisu = New VelnoLia.ucLabelV
        Me.lblTotIpgum = New VelnoLia.ucLabelV
        Me.btCLS = New VelnoLia.crystalButton
        Me.btMinus = New VelnoLia.crystalButton
        Me.btClose = New VelnoLia.crystalButton
        Me.btEnter = New VelnoLia.crystalButton
        Me.btJan = New VelnoLia.crystalButton
        Me.btUp = New VelnoLia.crystalButton
        Me.btDown = New VelnoLia.crystalButton
        Me.bt현금승인 = New VelnoLia.crystalButton
        Me.bt카드승인 = New VelnoLia.crystalButton
        Me.pn포인트 = New VelnoLia.ucPanelTitleV
        Me.bt포인트관리조회 = New VelnoLia.crystalButton
        Me.tb사용할포인트 = New System.Windows.Forms.TextBox
        Me.lb현재포인트 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'UcPanelTitleH1
        '
        Me.UcPanelTitleH1.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_WHite
        Me.UcPanelTitleH1.Location = New System.Drawing.Point(366, 93)
        Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
        Me.UcPanelTitleH1.Size = New System.Drawing.Size(357, 275)
        Me.UcPanelTitleH1.TabIndex = 358
        Me.UcPanelTitleH1.TabStop = False
        Me.UcPanelTitleH1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleH1.TitleCenter = False
        Me.UcPanelTitleH1.TitleFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH1.TitleText = ""
        Me.UcPanelTitleH1.TitleWidth = 100
        '
        'lblMessage
        '
        Me.lblMessage.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_WHite
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(17, 491)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(326, 49)
        Me.lblMessage.TabIndex = 359
        Me.lblMessage.TabStop = False
        Me.lblMessage.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessage.TitleCenter = True
        Me.lblMessage.TitleFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblMessage.TitleText = "결재하실 사유금액을 입력해주세요."
        Me.lblMessage.TitleWidth = 100
        '
        'btPrtGurae
        '
        Me.btPrtGurae.AlignCenter = True
        Me.btPrtGurae.BackColor = System.Drawing.Color.White
        Me.btPrtGurae.BKColor = System.Drawing.Color.White
        Me.btPrtGurae.BorderColor = System.Drawing.Color.DarkBlue
        Me.btPrtGurae.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btPrtGurae.CaptionText = "전자거래명세서"
        Me.btPrtGurae.CaptionTextBottom = "F3"
        Me.btPrtGurae.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrtGurae.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrtGurae.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrtGurae.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btPrtGurae.HColor = System.Drawing.Color.DodgerBlue
        Me.btPrtGurae.Location = New System.Drawing.Point(435, 419)
        Me.btPrtGurae.Name = "btPrtGurae"
        Me.btPrtGurae.PlaySound = False
        Me.btPrtGurae.RoundButton = True
        Me.btPrtGurae.Size = New System.Drawing.Size(69, 61)
        Me.btPrtGurae.SoundFile = "Domisol(Alt+D).wav"
        Me.btPrtGurae.TabIndex = 384
        Me.btPrtGurae.TabStop = False
        Me.btPrtGurae.TopGradientColor = System.Drawing.Color.White
        Me.btPrtGurae.Value = ""
        '
        'btPrtMini
        '
        Me.btPrtMini.AlignCenter = True
        Me.btPrtMini.BackColor = System.Drawing.Color.White
        Me.btPrtMini.BKColor = System.Drawing.Color.White
        Me.btPrtMini.BorderColor = System.Drawing.Color.DarkBlue
        Me.btPrtMini.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btPrtMini.CaptionText = "영수증출력"
        Me.btPrtMini.CaptionTextBottom = "F6"
        Me.btPrtMini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrtMini.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrtMini.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrtMini.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btPrtMini.HColor = System.Drawing.Color.Chartreuse
        Me.btPrtMini.Location = New System.Drawing.Point(581, 419)
        Me.btPrtMini.Name = "btPrtMini"
        Me.btPrtMini.PlaySound = False
        Me.btPrtMini.RoundButton = True
        Me.btPrtMini.Size = New System.Drawing.Size(69, 61)
        Me.btPrtMini.SoundFile = "Domisol(Alt+D).wav"
        Me.btPrtMini.TabIndex = 15
        Me.btPrtMini.TabStop = False
        Me.btPrtMini.TopGradientColor = System.Drawing.Color.White
        Me.btPrtMini.Value = ""
        '
        'btBS
        '
        Me.btBS.AlignCenter = True
        Me.btBS.BackColor = System.Drawing.Color.White
        Me.btBS.BKColor = System.Drawing.Color.White
        Me.btBS.BorderColor = System.Drawing.Color.DarkBlue
        Me.btBS.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btBS.CaptionText = "←"
        Me.btBS.CaptionTextBottom = ""
        Me.btBS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btBS.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btBS.FontBottom = Nothing
        Me.btBS.ForeColorBottom = System.Drawing.Color.Empty
        Me.btBS.HColor = System.Drawing.Color.DodgerBlue
        Me.btBS.Location = New System.Drawing.Point(645, 175)
        Me.btBS.Name = "btBS"
        Me.btBS.PlaySound = False
        Me.btBS.RoundButton = True
        Me.btBS.Size = New System.Drawing.Size(60, 53)
        Me.btBS.SoundFile = "Domisol(Alt+D).wav"
        Me.btBS.TabIndex = 382
        Me.btBS.TabStop = False
        Me.btBS.TopGradientColor = System.Drawing.Color.White
        Me.btBS.Value = ""
        '
        'bt0
        '
        Me.bt0.AlignCenter = True
        Me.bt0.BackColor = System.Drawing.Color.White
        Me.bt0.BKColor = System.Drawing.Color.White
        Me.bt0.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt0.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt0.CaptionText = "0"
        Me.bt0.CaptionTextBottom = ""
        Me.bt0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt0.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt0.FontBottom = Nothing
        Me.bt0.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt0.HColor = System.Drawing.Color.Gold
        Me.bt0.Location = New System.Drawing.Point(515, 291)
        Me.bt0.Name = "bt0"
        Me.bt0.PlaySound = False
        Me.bt0.RoundButton = True
        Me.bt0.Size = New System.Drawing.Size(60, 53)
        Me.bt0.SoundFile = "Domisol(Alt+D).wav"
        Me.bt0.TabIndex = 381
        Me.bt0.TabStop = False
        Me.bt0.TopGradientColor = System.Drawing.Color.White
        Me.bt0.Value = "0"
        '
        'bt1
        '
        Me.bt1.AlignCenter = True
        Me.bt1.BackColor = System.Drawing.Color.White
        Me.bt1.BKColor = System.Drawing.Color.White
        Me.bt1.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt1.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt1.CaptionText = "1"
        Me.bt1.CaptionTextBottom = ""
        Me.bt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt1.FontBottom = Nothing
        Me.bt1.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt1.HColor = System.Drawing.Color.Gold
        Me.bt1.Location = New System.Drawing.Point(450, 233)
        Me.bt1.Name = "bt1"
        Me.bt1.PlaySound = False
        Me.bt1.RoundButton = True
        Me.bt1.Size = New System.Drawing.Size(60, 53)
        Me.bt1.SoundFile = "Domisol(Alt+D).wav"
        Me.bt1.TabIndex = 380
        Me.bt1.TabStop = False
        Me.bt1.TopGradientColor = System.Drawing.Color.White
        Me.bt1.Value = "1"
        '
        'bt2
        '
        Me.bt2.AlignCenter = True
        Me.bt2.BackColor = System.Drawing.Color.White
        Me.bt2.BKColor = System.Drawing.Color.White
        Me.bt2.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt2.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt2.CaptionText = "2"
        Me.bt2.CaptionTextBottom = ""
        Me.bt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt2.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt2.FontBottom = Nothing
        Me.bt2.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt2.HColor = System.Drawing.Color.Gold
        Me.bt2.Location = New System.Drawing.Point(515, 233)
        Me.bt2.Name = "bt2"
        Me.bt2.PlaySound = False
        Me.bt2.RoundButton = True
        Me.bt2.Size = New System.Drawing.Size(60, 53)
        Me.bt2.SoundFile = "Domisol(Alt+D).wav"
        Me.bt2.TabIndex = 379
        Me.bt2.TabStop = False
        Me.bt2.TopGradientColor = System.Drawing.Color.White
        Me.bt2.Value = "2"
        '
        'bt3
        '
        Me.bt3.AlignCenter = True
        Me.bt3.BackColor = System.Drawing.Color.White
        Me.bt3.BKColor = System.Drawing.Color.White
        Me.bt3.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt3.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt3.CaptionText = "3"
        Me.bt3.CaptionTextBottom = ""
        Me.bt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt3.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt3.FontBottom = Nothing
        Me.bt3.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt3.HColor = System.Drawing.Color.Gold
        Me.bt3.Location = New System.Drawing.Point(580, 233)
        Me.bt3.Name = "bt3"
        Me.bt3.PlaySound = False
        Me.bt3.RoundButton = True
        Me.bt3.Size = New System.Drawing.Size(60, 53)
        Me.bt3.SoundFile = "Domisol(Alt+D).wav"
        Me.bt3.TabIndex = 378
        Me.bt3.TabStop = False
        Me.bt3.TopGradientColor = System.Drawing.Color.White
        Me.bt3.Value = "3"
        '
        'bt4
        '
        Me.bt4.AlignCenter = True
        Me.bt4.BackColor = System.Drawing.Color.White
        Me.bt4.BKColor = System.Drawing.Color.White
        Me.bt4.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt4.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt4.CaptionText = "4"
        Me.bt4.CaptionTextBottom = ""
        Me.bt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt4.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt4.FontBottom = Nothing
        Me.bt4.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt4.HColor = System.Drawing.Color.Gold
        Me.bt4.Location = New System.Drawing.Point(450, 175)
        Me.bt4.Name = "bt4"
        Me.bt4.PlaySound = False
        Me.bt4.RoundButton = True
        Me.bt4.Size = New System.Drawing.Size(60, 53)
        Me.bt4.SoundFile = "Domisol(Alt+D).wav"
        Me.bt4.TabIndex = 377
        Me.bt4.TabStop = False
        Me.bt4.TopGradientColor = System.Drawing.Color.White
        Me.bt4.Value = "4"
        '
        'bt5
        '
        Me.bt5.AlignCenter = True
        Me.bt5.BackColor = System.Drawing.Color.White
        Me.bt5.BKColor = System.Drawing.Color.White
        Me.bt5.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt5.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt5.CaptionText = "5"
        Me.bt5.CaptionTextBottom = ""
        Me.bt5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt5.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt5.FontBottom = Nothing
        Me.bt5.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt5.HColor = System.Drawing.Color.Gold
        Me.bt5.Location = New System.Drawing.Point(515, 175)
        Me.bt5.Name = "bt5"
        Me.bt5.PlaySound = False
        Me.bt5.RoundButton = True
        Me.bt5.Size = New System.Drawing.Size(60, 53)
        Me.bt5.SoundFile = "Domisol(Alt+D).wav"
        Me.bt5.TabIndex = 376
        Me.bt5.TabStop = False
        Me.bt5.TopGradientColor = System.Drawing.Color.White
        Me.bt5.Value = "5"
        '
        'bt6
        '
        Me.bt6.AlignCenter = True
        Me.bt6.BackColor = System.Drawing.Color.White
        Me.bt6.BKColor = System.Drawing.Color.White
        Me.bt6.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt6.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt6.CaptionText = "6"
        Me.bt6.CaptionTextBottom = ""
        Me.bt6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt6.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt6.FontBottom = Nothing
        Me.bt6.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt6.HColor = System.Drawing.Color.Gold
        Me.bt6.Location = New System.Drawing.Point(580, 175)
        Me.bt6.Name = "bt6"
        Me.bt6.PlaySound = False
        Me.bt6.RoundButton = True
        Me.bt6.Size = New System.Drawing.Size(60, 53)
        Me.bt6.SoundFile = "Domisol(Alt+D).wav"
        Me.bt6.TabIndex = 375
        Me.bt6.TabStop = False
        Me.bt6.Tag = "6"
        Me.bt6.TopGradientColor = System.Drawing.Color.White
        Me.bt6.Value = ""
        '
        'bt1000
        '
        Me.bt1000.AlignCenter = True
        Me.bt1000.BackColor = System.Drawing.Color.White
        Me.bt1000.BKColor = System.Drawing.Color.White
        Me.bt1000.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt1000.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt1000.CaptionText = "1000"
        Me.bt1000.CaptionTextBottom = ""
        Me.bt1000.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1000.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt1000.FontBottom = Nothing
        Me.bt1000.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt1000.HColor = System.Drawing.Color.Gold
        Me.bt1000.Location = New System.Drawing.Point(450, 291)
        Me.bt1000.Name = "bt1000"
        Me.bt1000.PlaySound = False
        Me.bt1000.RoundButton = True
        Me.bt1000.Size = New System.Drawing.Size(60, 53)
        Me.bt1000.SoundFile = "1000원.wav"
        Me.bt1000.TabIndex = 374
        Me.bt1000.TabStop = False
        Me.bt1000.TopGradientColor = System.Drawing.Color.White
        Me.bt1000.Value = "1000"
        '
        'bt7
        '
        Me.bt7.AlignCenter = True
        Me.bt7.BackColor = System.Drawing.Color.White
        Me.bt7.BKColor = System.Drawing.Color.White
        Me.bt7.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt7.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt7.CaptionText = "7"
        Me.bt7.CaptionTextBottom = ""
        Me.bt7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt7.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt7.FontBottom = Nothing
        Me.bt7.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt7.HColor = System.Drawing.Color.Gold
        Me.bt7.Location = New System.Drawing.Point(450, 117)
        Me.bt7.Name = "bt7"
        Me.bt7.PlaySound = False
        Me.bt7.RoundButton = True
        Me.bt7.Size = New System.Drawing.Size(60, 53)
        Me.bt7.SoundFile = "Domisol(Alt+D).wav"
        Me.bt7.TabIndex = 373
        Me.bt7.TabStop = False
        Me.bt7.TopGradientColor = System.Drawing.Color.White
        Me.bt7.Value = "7"
        '
        'bt8
        '
        Me.bt8.AlignCenter = True
        Me.bt8.BackColor = System.Drawing.Color.White
        Me.bt8.BKColor = System.Drawing.Color.White
        Me.bt8.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt8.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt8.CaptionText = "8"
        Me.bt8.CaptionTextBottom = ""
        Me.bt8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt8.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt8.FontBottom = Nothing
        Me.bt8.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt8.HColor = System.Drawing.Color.Gold
        Me.bt8.Location = New System.Drawing.Point(515, 117)
        Me.bt8.Name = "bt8"
        Me.bt8.PlaySound = False
        Me.bt8.RoundButton = True
        Me.bt8.Size = New System.Drawing.Size(60, 53)
        Me.bt8.SoundFile = "Domisol(Alt+D).wav"
        Me.bt8.TabIndex = 372
        Me.bt8.TabStop = False
        Me.bt8.TopGradientColor = System.Drawing.Color.White
        Me.bt8.Value = "8"
        '
        'bt9
        '
        Me.bt9.AlignCenter = True
        Me.bt9.BackColor = System.Drawing.Color.White
        Me.bt9.BKColor = System.Drawing.Color.White
        Me.bt9.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt9.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt9.CaptionText = "9"
        Me.bt9.CaptionTextBottom = ""
        Me.bt9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt9.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt9.FontBottom = Nothing
        Me.bt9.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt9.HColor = System.Drawing.Color.Gold
        Me.bt9.Location = New System.Drawing.Point(580, 117)
        Me.bt9.Name = "bt9"
        Me.bt9.PlaySound = False
        Me.bt9.RoundButton = True
        Me.bt9.Size = New System.Drawing.Size(60, 53)
        Me.bt9.SoundFile = "Domisol(Alt+D).wav"
        Me.bt9.TabIndex = 371
        Me.bt9.TabStop = False
        Me.bt9.TopGradientColor = System.Drawing.Color.White
        Me.bt9.Value = "9"
        '
        'bt100
        '
        Me.bt100.AlignCenter = True
        Me.bt100.BackColor = System.Drawing.Color.White
        Me.bt100.BKColor = System.Drawing.Color.White
        Me.bt100.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt100.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt100.CaptionText = "100"
        Me.bt100.CaptionTextBottom = ""
        Me.bt100.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt100.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt100.FontBottom = Nothing
        Me.bt100.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt100.HColor = System.Drawing.Color.Gold
        Me.bt100.Location = New System.Drawing.Point(579, 291)
        Me.bt100.Name = "bt100"
        Me.bt100.PlaySound = False
        Me.bt100.RoundButton = True
        Me.bt100.Size = New System.Drawing.Size(60, 53)
        Me.bt100.SoundFile = "100원.wav"
        Me.bt100.TabIndex = 370
        Me.bt100.TabStop = False
        Me.bt100.TopGradientColor = System.Drawing.Color.White
        Me.bt100.Value = "100"
        '
        'lblJunJan
        '
        Me.lblJunJan.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Gray
        Me.lblJunJan.Body_Align = System.Drawing.ContentAlignment.MiddleRight
        Me.lblJunJan.Body_Caption = ""
        Me.lblJunJan.Body_Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJunJan.Body_ForCOlor = System.Drawing.SystemColors.ControlText
        Me.lblJunJan.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJunJan.Location = New System.Drawing.Point(21, 13)
        Me.lblJunJan.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.lblJunJan.Name = "lblJunJan"
        Me.lblJunJan.Size = New System.Drawing.Size(171, 69)
        Me.lblJunJan.TabIndex = 392
        Me.lblJunJan.TabStop = False
        Me.lblJunJan.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblJunJan.TitleFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblJunJan.TitleHeight = 35
        Me.lblJunJan.TitleText = "잔금원"
        '
        'btPrtVat
        '
        Me.btPrtVat.AlignCenter = True
        Me.btPrtVat.BackColor = System.Drawing.Color.White
        Me.btPrtVat.BKColor = System.Drawing.Color.White
        Me.btPrtVat.BorderColor = System.Drawing.Color.DarkBlue
        Me.btPrtVat.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btPrtVat.CaptionText = "거래+적색영수증"
        Me.btPrtVat.CaptionTextBottom = "F5"
        Me.btPrtVat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrtVat.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrtVat.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrtVat.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btPrtVat.HColor = System.Drawing.Color.DodgerBlue
        Me.btPrtVat.Location = New System.Drawing.Point(508, 419)
        Me.btPrtVat.Name = "btPrtVat"
        Me.btPrtVat.PlaySound = False
        Me.btPrtVat.RoundButton = True
        Me.btPrtVat.Size = New System.Drawing.Size(69, 61)
        Me.btPrtVat.SoundFile = "Domisol(Alt+D).wav"
        Me.btPrtVat.TabIndex = 394
        Me.btPrtVat.TabStop = False
        Me.btPrtVat.TopGradientColor = System.Drawing.Color.White
        Me.btPrtVat.Value = ""
        '
        'btNoPrt
        '
        Me.btNoPrt.AlignCenter = True
        Me.btNoPrt.BackColor = System.Drawing.Color.White
        Me.btNoPrt.BKColor = System.Drawing.Color.White
        Me.btNoPrt.BorderColor = System.Drawing.Color.DarkBlue
        Me.btNoPrt.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btNoPrt.CaptionText = "용지절약"
        Me.btNoPrt.CaptionTextBottom = "F4"
        Me.btNoPrt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btNoPrt.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btNoPrt.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btNoPrt.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btNoPrt.HColor = System.Drawing.Color.DodgerBlue
        Me.btNoPrt.Location = New System.Drawing.Point(362, 419)
        Me.btNoPrt.Name = "btNoPrt"
        Me.btNoPrt.PlaySound = False
        Me.btNoPrt.RoundButton = True
        Me.btNoPrt.Size = New System.Drawing.Size(69, 61)
        Me.btNoPrt.SoundFile = "Domisol(Alt+D).wav"
        Me.btNoPrt.TabIndex = 395
        Me.btNoPrt.TabStop = False
        Me.btNoPrt.TopGradientColor = System.Drawing.Color.White
        Me.btNoPrt.Value = ""
        '
        'pnCashgum
        '
        Me.pnCashgum.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Blue
        Me.pnCashgum.Location = New System.Drawing.Point(17, 93)
        Me.pnCashgum.Name = "pnCashgum"
        Me.pnCashgum.Size = New System.Drawing.Size(326, 95)
        Me.pnCashgum.TabIndex = 398
        Me.pnCashgum.TabStop = False
        Me.pnCashgum.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnCashgum.TitleFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnCashgum.TitleHeight = 45
        Me.pnCashgum.TitleText = "현금결재금액"
        '
        'lblTotGum
        '
        Me.lblTotGum.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Gray
        Me.lblTotGum.Body_Align = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotGum.Body_Caption = ""
        Me.lblTotGum.Body_Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotGum.Body_ForCOlor = System.Drawing.SystemColors.ControlText
        Me.lblTotGum.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotGum.Location = New System.Drawing.Point(199, 13)
        Me.lblTotGum.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.lblTotGum.Name = "lblTotGum"
        Me.lblTotGum.Size = New System.Drawing.Size(171, 69)
        Me.lblTotGum.TabIndex = 401
        Me.lblTotGum.TabStop = False
        Me.lblTotGum.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotGum.TitleFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTotGum.TitleHeight = 35
        Me.lblTotGum.TitleText = "결재금액"
        '
        'pnCardGum
        '
        Me.pnCardGum.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Blue
        Me.pnCardGum.Location = New System.Drawing.Point(17, 192)
        Me.pnCardGum.Name = "pnCardGum"
        Me.pnCardGum.Size = New System.Drawing.Size(326, 95)
        Me.pnCardGum.TabIndex = 403
        Me.pnCardGum.TabStop = False
        Me.pnCardGum.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnCardGum.TitleFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnCardGum.TitleHeight = 45
        Me.pnCardGum.TitleText = "신용카드결재금액/카드사"
        '
        'tbCashGum
        '
        Me.tbCashGum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCashGum.Font = New System.Drawing.Font("굴림", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCashGum.ForeColor = System.Drawing.Color.Blue
        Me.tbCashGum.Location = New System.Drawing.Point(106, 144)
        Me.tbCashGum.Name = "tbCashGum"
        Me.tbCashGum.Size = New System.Drawing.Size(220, 32)
        Me.tbCashGum.TabIndex = 101
        Me.tbCashGum.Text = "0"
        Me.tbCashGum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbCardList
        '
        Me.cbCardList.BackColor = System.Drawing.Color.PowderBlue
        Me.cbCardList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCardList.DropDownWidth = 200
        Me.cbCardList.Font = New System.Drawing.Font("돋움", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cbCardList.FormattingEnabled = True
        Me.cbCardList.Location = New System.Drawing.Point(106, 203)
        Me.cbCardList.Name = "cbCardList"
        Me.cbCardList.Size = New System.Drawing.Size(220, 29)
        Me.cbCardList.TabIndex = 404
        Me.cbCardList.TabStop = False
        '
        'cbBankList
        '
        Me.cbBankList.BackColor = System.Drawing.Color.PowderBlue
        Me.cbBankList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBankList.DropDownWidth = 200
        Me.cbBankList.Font = New System.Drawing.Font("돋움", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cbBankList.FormattingEnabled = True
        Me.cbBankList.Location = New System.Drawing.Point(105, 306)
        Me.cbBankList.Name = "cbBankList"
        Me.cbBankList.Size = New System.Drawing.Size(220, 29)
        Me.cbBankList.TabIndex = 406
        Me.cbBankList.TabStop = False
        '
        'pnBankGum
        '
        Me.pnBankGum.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Blue
        Me.pnBankGum.Location = New System.Drawing.Point(17, 293)
        Me.pnBankGum.Name = "pnBankGum"
        Me.pnBankGum.Size = New System.Drawing.Size(326, 95)
        Me.pnBankGum.TabIndex = 405
        Me.pnBankGum.TabStop = False
        Me.pnBankGum.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnBankGum.TitleFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnBankGum.TitleHeight = 45
        Me.pnBankGum.TitleText = "수표결재금액/은행"
        '
        'tbCardGum
        '
        Me.tbCardGum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCardGum.Font = New System.Drawing.Font("굴림", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCardGum.ForeColor = System.Drawing.Color.Blue
        Me.tbCardGum.Location = New System.Drawing.Point(106, 243)
        Me.tbCardGum.Name = "tbCardGum"
        Me.tbCardGum.Size = New System.Drawing.Size(220, 32)
        Me.tbCardGum.TabIndex = 102
        Me.tbCardGum.Text = "0"
        Me.tbCardGum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbBankGum
        '
        Me.tbBankGum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBankGum.Font = New System.Drawing.Font("굴림", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBankGum.ForeColor = System.Drawing.Color.Blue
        Me.tbBankGum.Location = New System.Drawing.Point(35, 347)
        Me.tbBankGum.Name = "tbBankGum"
        Me.tbBankGum.Size = New System.Drawing.Size(290, 32)
        Me.tbBankGum.TabIndex = 103
        Me.tbBankGum.Text = "0"
        Me.tbBankGum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMisu
        '
        Me.lblMisu.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Gray
        Me.lblMisu.Body_Align = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMisu.Body_Caption = ""
        Me.lblMisu.Body_Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisu.Body_ForCOlor = System.Drawing.Color.Firebrick
        Me.lblMisu.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisu.ForeColor = System.Drawing.Color.Black
        Me.lblMisu.Location = New System.Drawing.Point(555, 13)
        Me.lblMisu.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.lblMisu.Name = "lblMisu"
        Me.lblMisu.Size = New System.Drawing.Size(171, 69)
        Me.lblMisu.TabIndex = 410
        Me.lblMisu.TabStop = False
        Me.lblMisu.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMisu.TitleFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblMisu.TitleHeight = 35
        Me.lblMisu.TitleText = "미수금액"
        '
        'lblTotIpgum
        '
        Me.lblTotIpgum.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Gray
        Me.lblTotIpgum.Body_Align = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotIpgum.Body_Caption = ""
        Me.lblTotIpgum.Body_Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIpgum.Body_ForCOlor = System.Drawing.Color.Firebrick
        Me.lblTotIpgum.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIpgum.ForeColor = System.Drawing.Color.Black
        Me.lblTotIpgum.Location = New System.Drawing.Point(377, 13)
        Me.lblTotIpgum.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.lblTotIpgum.Name = "lblTotIpgum"
        Me.lblTotIpgum.Size = New System.Drawing.Size(171, 69)
        Me.lblTotIpgum.TabIndex = 409
        Me.lblTotIpgum.TabStop = False
        Me.lblTotIpgum.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotIpgum.TitleFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTotIpgum.TitleHeight = 35
        Me.lblTotIpgum.TitleText = "합계금액"
        '
        'btCLS
        '
        Me.btCLS.AlignCenter = True
        Me.btCLS.BackColor = System.Drawing.Color.White
        Me.btCLS.BKColor = System.Drawing.Color.White
        Me.btCLS.BorderColor = System.Drawing.Color.DarkBlue
        Me.btCLS.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btCLS.CaptionText = "C.C"
        Me.btCLS.CaptionTextBottom = ""
        Me.btCLS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCLS.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCLS.FontBottom = Nothing
        Me.btCLS.ForeColorBottom = System.Drawing.Color.Empty
        Me.btCLS.HColor = System.Drawing.Color.DodgerBlue
        Me.btCLS.Location = New System.Drawing.Point(384, 232)
        Me.btCLS.Name = "btCLS"
        Me.btCLS.PlaySound = False
        Me.btCLS.RoundButton = True
        Me.btCLS.Size = New System.Drawing.Size(60, 53)
        Me.btCLS.SoundFile = "Domisol(Alt+D).wav"
        Me.btCLS.TabIndex = 411
        Me.btCLS.TabStop = False
        Me.btCLS.TopGradientColor = System.Drawing.Color.White
        Me.btCLS.Value = ""
        '
        'btMinus
        '
        Me.btMinus.AlignCenter = True
        Me.btMinus.BackColor = System.Drawing.Color.White
        Me.btMinus.BKColor = System.Drawing.Color.White
        Me.btMinus.BorderColor = System.Drawing.Color.DarkBlue
        Me.btMinus.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btMinus.CaptionText = "-"
        Me.btMinus.CaptionTextBottom = ""
        Me.btMinus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btMinus.Font = New System.Drawing.Font("돋움", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btMinus.FontBottom = Nothing
        Me.btMinus.ForeColorBottom = System.Drawing.Color.Empty
        Me.btMinus.HColor = System.Drawing.Color.DodgerBlue
        Me.btMinus.Location = New System.Drawing.Point(645, 117)
        Me.btMinus.Name = "btMinus"
        Me.btMinus.PlaySound = False
        Me.btMinus.RoundButton = True
        Me.btMinus.Size = New System.Drawing.Size(60, 53)
        Me.btMinus.SoundFile = "Domisol(Alt+D).wav"
        Me.btMinus.TabIndex = 412
        Me.btMinus.TabStop = False
        Me.btMinus.TopGradientColor = System.Drawing.Color.White
        Me.btMinus.Value = ""
        '
        'btClose
        '
        Me.btClose.AlignCenter = True
        Me.btClose.BackColor = System.Drawing.Color.White
        Me.btClose.BKColor = System.Drawing.Color.White
        Me.btClose.BorderColor = System.Drawing.Color.DarkBlue
        Me.btClose.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
        Me.btClose.CaptionText = "종  료"
        Me.btClose.CaptionTextBottom = "ESC"
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btClose.HColor = System.Drawing.Color.Chartreuse
        Me.btClose.Location = New System.Drawing.Point(654, 419)
        Me.btClose.Name = "btClose"
        Me.btClose.PlaySound = False
        Me.btClose.RoundButton = True
        Me.btClose.Size = New System.Drawing.Size(69, 61)
        Me.btClose.SoundFile = "Domisol(Alt+D).wav"
        Me.btClose.TabIndex = 414
        Me.btClose.TabStop = False
        Me.btClose.TopGradientColor = System.Drawing.Color.White
        Me.btClose.Value = ""
        '
        'btEnter
        '
        Me.btEnter.AlignCenter = True
        Me.btEnter.BackColor = System.Drawing.Color.White
        Me.btEnter.BKColor = System.Drawing.Color.White
        Me.btEnter.BorderColor = System.Drawing.Color.DarkBlue
        Me.btEnter.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btEnter.CaptionText = "엔터"
        Me.btEnter.CaptionTextBottom = ""
        Me.btEnter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btEnter.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btEnter.FontBottom = Nothing
        Me.btEnter.ForeColorBottom = System.Drawing.Color.Empty
        Me.btEnter.HColor = System.Drawing.Color.DodgerBlue
        Me.btEnter.Location = New System.Drawing.Point(645, 234)
        Me.btEnter.Name = "btEnter"
        Me.btEnter.PlaySound = False
        Me.btEnter.RoundButton = True
        Me.btEnter.Size = New System.Drawing.Size(60, 110)
        Me.btEnter.SoundFile = "Domisol(Alt+D).wav"
        Me.btEnter.TabIndex = 413
        Me.btEnter.TabStop = False
        Me.btEnter.TopGradientColor = System.Drawing.Color.White
        Me.btEnter.Value = ""
        '
        'btJan
        '
        Me.btJan.AlignCenter = True
        Me.btJan.BackColor = System.Drawing.Color.White
        Me.btJan.BKColor = System.Drawing.Color.White
        Me.btJan.BorderColor = System.Drawing.Color.DarkBlue
        Me.btJan.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btJan.CaptionText = "잔금"
        Me.btJan.CaptionTextBottom = "Tab"
        Me.btJan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btJan.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btJan.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btJan.ForeColorBottom = System.Drawing.Color.Black
        Me.btJan.HColor = System.Drawing.Color.DodgerBlue
        Me.btJan.Location = New System.Drawing.Point(384, 291)
        Me.btJan.Name = "btJan"
        Me.btJan.PlaySound = False
        Me.btJan.RoundButton = True
        Me.btJan.Size = New System.Drawing.Size(60, 53)
        Me.btJan.SoundFile = "Domisol(Alt+D).wav"
        Me.btJan.TabIndex = 418
        Me.btJan.TabStop = False
        Me.btJan.TopGradientColor = System.Drawing.Color.White
        Me.btJan.Value = ""
        '
        'btUp
        '
        Me.btUp.AlignCenter = True
        Me.btUp.BackColor = System.Drawing.Color.White
        Me.btUp.BKColor = System.Drawing.Color.White
        Me.btUp.BorderColor = System.Drawing.Color.DarkBlue
        Me.btUp.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btUp.CaptionText = "△"
        Me.btUp.CaptionTextBottom = ""
        Me.btUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btUp.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btUp.FontBottom = Nothing
        Me.btUp.ForeColorBottom = System.Drawing.Color.Empty
        Me.btUp.HColor = System.Drawing.Color.DodgerBlue
        Me.btUp.Location = New System.Drawing.Point(384, 117)
        Me.btUp.Name = "btUp"
        Me.btUp.PlaySound = False
        Me.btUp.RoundButton = True
        Me.btUp.Size = New System.Drawing.Size(60, 53)
        Me.btUp.SoundFile = "Domisol(Alt+D).wav"
        Me.btUp.TabIndex = 417
        Me.btUp.TabStop = False
        Me.btUp.TopGradientColor = System.Drawing.Color.White
        Me.btUp.Value = ""
        '
        'btDown
        '
        Me.btDown.AlignCenter = True
        Me.btDown.BackColor = System.Drawing.Color.White
        Me.btDown.BKColor = System.Drawing.Color.White
        Me.btDown.BorderColor = System.Drawing.Color.DarkBlue
        Me.btDown.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btDown.CaptionText = "▽"
        Me.btDown.CaptionTextBottom = ""
        Me.btDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDown.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDown.FontBottom = Nothing
        Me.btDown.ForeColorBottom = System.Drawing.Color.Empty
        Me.btDown.HColor = System.Drawing.Color.DodgerBlue
        Me.btDown.Location = New System.Drawing.Point(384, 174)
        Me.btDown.Name = "btDown"
        Me.btDown.PlaySound = False
        Me.btDown.RoundButton = True
        Me.btDown.Size = New System.Drawing.Size(60, 53)
        Me.btDown.SoundFile = "Domisol(Alt+D).wav"
        Me.btDown.TabIndex = 419
        Me.btDown.TabStop = False
        Me.btDown.TopGradientColor = System.Drawing.Color.White
        Me.btDown.Value = ""
        '
        'bt현금승인
        '
        Me.bt현금승인.AlignCenter = True
        Me.bt현금승인.BackColor = System.Drawing.Color.White
        Me.bt현금승인.BKColor = System.Drawing.Color.White
        Me.bt현금승인.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt현금승인.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt현금승인.CaptionText = "현금승인"
        Me.bt현금승인.CaptionTextBottom = ""
        Me.bt현금승인.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt현금승인.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt현금승인.FontBottom = Nothing
        Me.bt현금승인.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt현금승인.HColor = System.Drawing.Color.DodgerBlue
        Me.bt현금승인.Location = New System.Drawing.Point(29, 143)
        Me.bt현금승인.Name = "bt현금승인"
        Me.bt현금승인.PlaySound = False
        Me.bt현금승인.RoundButton = True
        Me.bt현금승인.Size = New System.Drawing.Size(71, 33)
        Me.bt현금승인.SoundFile = "Domisol(Alt+D).wav"
        Me.bt현금승인.TabIndex = 420
        Me.bt현금승인.TabStop = False
        Me.bt현금승인.TopGradientColor = System.Drawing.Color.White
        Me.bt현금승인.Value = ""
        '
        'bt카드승인
        '
        Me.bt카드승인.AlignCenter = True
        Me.bt카드승인.BackColor = System.Drawing.Color.White
        Me.bt카드승인.BKColor = System.Drawing.Color.White
        Me.bt카드승인.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt카드승인.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt카드승인.CaptionText = "카드승인"
        Me.bt카드승인.CaptionTextBottom = ""
        Me.bt카드승인.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt카드승인.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt카드승인.FontBottom = Nothing
        Me.bt카드승인.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt카드승인.HColor = System.Drawing.Color.DodgerBlue
        Me.bt카드승인.Location = New System.Drawing.Point(29, 242)
        Me.bt카드승인.Name = "bt카드승인"
        Me.bt카드승인.PlaySound = False
        Me.bt카드승인.RoundButton = True
        Me.bt카드승인.Size = New System.Drawing.Size(71, 33)
        Me.bt카드승인.SoundFile = "Domisol(Alt+D).wav"
        Me.bt카드승인.TabIndex = 421
        Me.bt카드승인.TabStop = False
        Me.bt카드승인.TopGradientColor = System.Drawing.Color.White
        Me.bt카드승인.Value = ""
        '
        'pn포인트
        '
        Me.pn포인트.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Blue
        Me.pn포인트.Location = New System.Drawing.Point(17, 393)
        Me.pn포인트.Name = "pn포인트"
        Me.pn포인트.Size = New System.Drawing.Size(326, 95)
        Me.pn포인트.TabIndex = 422
        Me.pn포인트.TabStop = False
        Me.pn포인트.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pn포인트.TitleFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pn포인트.TitleHeight = 45
        Me.pn포인트.TitleText = "포인트"
        '
        'bt포인트관리조회
        '
        Me.bt포인트관리조회.AlignCenter = True
        Me.bt포인트관리조회.BackColor = System.Drawing.Color.White
        Me.bt포인트관리조회.BKColor = System.Drawing.Color.White
        Me.bt포인트관리조회.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt포인트관리조회.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt포인트관리조회.CaptionText = "포인트관리"
        Me.bt포인트관리조회.CaptionTextBottom = ""
        Me.bt포인트관리조회.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt포인트관리조회.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt포인트관리조회.FontBottom = Nothing
        Me.bt포인트관리조회.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt포인트관리조회.HColor = System.Drawing.Color.DodgerBlue
        Me.bt포인트관리조회.Location = New System.Drawing.Point(29, 443)
        Me.bt포인트관리조회.Name = "bt포인트관리조회"
        Me.bt포인트관리조회.PlaySound = False
        Me.bt포인트관리조회.RoundButton = True
        Me.bt포인트관리조회.Size = New System.Drawing.Size(71, 33)
        Me.bt포인트관리조회.SoundFile = "Domisol(Alt+D).wav"
        Me.bt포인트관리조회.TabIndex = 424
        Me.bt포인트관리조회.TabStop = False
        Me.bt포인트관리조회.TopGradientColor = System.Drawing.Color.White
        Me.bt포인트관리조회.Value = ""
        '
        'tb사용할포인트
        '
        Me.tb사용할포인트.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb사용할포인트.Font = New System.Drawing.Font("굴림", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb사용할포인트.ForeColor = System.Drawing.Color.Blue
        Me.tb사용할포인트.Location = New System.Drawing.Point(106, 444)
        Me.tb사용할포인트.Name = "tb사용할포인트"
        Me.tb사용할포인트.Size = New System.Drawing.Size(220, 32)
        Me.tb사용할포인트.TabIndex = 423
        Me.tb사용할포인트.Text = "0"
        Me.tb사용할포인트.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lb현재포인트
        '
        Me.lb현재포인트.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lb현재포인트.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb현재포인트.Location = New System.Drawing.Point(182, 410)
        Me.lb현재포인트.Name = "lb현재포인트"
        Me.lb현재포인트.Size = New System.Drawing.Size(146, 17)
        Me.lb현재포인트.TabIndex = 425
        Me.lb현재포인트.Text = "포인트"
        Me.lb현재포인트.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fmPay_Multi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.BGColorGreen = False
        Me.ClientSize = New System.Drawing.Size(745, 545)
        Me.ControlBox = False
        Me.Controls.Add(Me.lb현재포인트)
        Me.Controls.Add(Me.bt포인트관리조회)
        Me.Controls.Add(Me.tb사용할포인트)
        Me.Controls.Add(Me.pn포인트)
        Me.Controls.Add(Me.bt카드승인)
        Me.Controls.Add(Me.bt현금승인)
        Me.Controls.Add(Me.btDown)
        Me.Controls.Add(Me.btJan)
        Me.Controls.Add(Me.btUp)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btEnter)
        Me.Controls.Add(Me.btMinus)
        Me.Controls.Add(Me.btCLS)
        Me.Controls.Add(Me.lblMisu)
        Me.Controls.Add(Me.lblTotIpgum)
        Me.Controls.Add(Me.tbBankGum)
        Me.Controls.Add(Me.tbCardGum)
        Me.Controls.Add(Me.cbBankList)
        Me.Controls.Add(Me.pnBankGum)
        Me.Controls.Add(Me.cbCardList)
        Me.Controls.Add(Me.tbCashGum)
        Me.Controls.Add(Me.pnCardGum)
        Me.Controls.Add(Me.lblTotGum)
        Me.Controls.Add(Me.pnCashgum)
        Me.Controls.Add(Me.btNoPrt)
        Me.Controls.Add(Me.btPrtVat)
        Me.Controls.Add(Me.lblJunJan)
        Me.Controls.Add(Me.btPrtGurae)
        Me.Controls.Add(Me.btPrtMini)
        Me.Controls.Add(Me.btBS)
        Me.Controls.Add(Me.bt0)
        Me.Controls.Add(Me.bt1)
        Me.Controls.Add(Me.bt2)
        Me.Controls.Add(Me.bt3)
        Me.Controls.Add(Me.bt4)
        Me.Controls.Add(Me.bt5)
        Me.Controls.Add(Me.bt6)
        Me.Controls.Add(Me.bt1000)
        Me.Controls.Add(Me.bt7)
        Me.Controls.Add(Me.bt8)
        Me.Controls.Add(Me.bt9)
        Me.Controls.Add(Me.bt100)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.UcPanelTitleH1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmPay_Multi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "복합결재 금액입력"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UcPanelTitleH1 As VelnoLia.ucPanelTitleH
    Friend WithEvents lblMessage As VelnoLia.ucPanelTitleH
    Friend WithEvents btPrtGurae As VelnoLia.crystalButton
    Friend WithEvents btPrtMini As VelnoLia.crystalButton
    Friend WithEvents btBS As VelnoLia.crystalButton
    Friend WithEvents bt0 As VelnoLia.crystalButton
    Friend WithEvents bt1 As VelnoLia.crystalButton
    Friend WithEvents bt2 As VelnoLia.crystalButton
    Friend WithEvents bt3 As VelnoLia.crystalButton
    Friend WithEvents bt4 As VelnoLia.crystalButton
    Friend WithEvents bt5 As VelnoLia.crystalButton
    Friend WithEvents bt6 As VelnoLia.crystalButton
    Friend WithEvents bt1000 As VelnoLia.crystalButton
    Friend WithEvents bt7 As VelnoLia.crystalButton
    Friend WithEvents bt8 As VelnoLia.crystalButton
    Friend WithEvents bt9 As VelnoLia.crystalButton
    Friend WithEvents bt100 As VelnoLia.crystalButton
    Friend WithEvents lblJunJan As VelnoLia.ucLabelV
    Friend WithEvents btPrtVat As VelnoLia.crystalButton
    Friend WithEvents btNoPrt As VelnoLia.crystalButton
    Friend WithEvents pnCashgum As VelnoLia.ucPanelTitleV
    Friend WithEvents lblTotGum As VelnoLia.ucLabelV
    Friend WithEvents pnCardGum As VelnoLia.ucPanelTitleV
    Friend WithEvents tbCashGum As System.Windows.Forms.TextBox
    Friend WithEvents cbCardList As System.Windows.Forms.ComboBox
    Friend WithEvents cbBankList As System.Windows.Forms.ComboBox
    Friend WithEvents pnBankGum As VelnoLia.ucPanelTitleV
    Friend WithEvents tbCardGum As System.Windows.Forms.TextBox
    Friend WithEvents tbBankGum As System.Windows.Forms.TextBox
    Friend WithEvents lblMisu As VelnoLia.ucLabelV
    Friend WithEvents lblTotIpgum As VelnoLia.ucLabelV
    Friend WithEvents btCLS As VelnoLia.crystalButton
    Friend WithEvents btMinus As VelnoLia.crystalButton
    Friend WithEvents btClose As VelnoLia.crystalButton
    Friend WithEvents btEnter As VelnoLia.crystalButton
    Friend WithEvents btJan As VelnoLia.crystalButton
    Friend WithEvents btUp As VelnoLia.crystalButton
    Friend WithEvents btDown As VelnoLia.crystalButton
    Friend WithEvents bt현금승인 As crystalButton
    Friend WithEvents bt카드승인 As crystalButton
    Friend WithEvents pn포인트 As ucPanelTitleV
    Friend WithEvents bt포인트관리조회 As crystalButton
    Friend WithEvents tb사용할포인트 As TextBox
    Friend WithEvents lb현재포인트 As Label
End Class
