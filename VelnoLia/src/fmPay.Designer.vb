<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPay
    Inherits Form_Gray3D

    'Form은 추가로 개체 모델을 나열합니다. Dispose를 재정의하여 추가로 개체 모델을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UcPanelTitleH1 As ucPanelTitleH

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UcPanelTitleH1 = New ucPanelTitleH()
        Me.lblMessage = New ucPanelTitleH()
        Me.bt거래서F4 = New crystalButton()
        Me.bt영수증F6 = New crystalButton()
        Me.btBS = New crystalButton()
        Me.bt0 = New crystalButton()
        Me.bt1 = New crystalButton()
        Me.bt2 = New crystalButton()
        Me.bt3 = New crystalButton()
        Me.bt4 = New crystalButton()
        Me.bt5 = New crystalButton()
        Me.bt6 = New crystalButton()
        Me.bt1000 = New crystalButton()
        Me.bt7 = New crystalButton()
        Me.bt8 = New crystalButton()
        Me.bt9 = New crystalButton()
        Me.bt100 = New crystalButton()
        Me.lblChange = New ucLabelV()
        Me.lblTotGum = New ucLabelV()
        Me.lblRemainGum = New ucLabelV()
        Me.bt세금서F5 = New crystalButton()
        Me.bt인쇄안함F3 = New crystalButton()
        Me.tbCashGum = New System.Windows.Forms.TextBox()
        Me.UcPanelTitleV1 = New ucPanelTitleV()
        Me.PnCashPay = New System.Windows.Forms.Panel()
        Me.PnCardPay = New System.Windows.Forms.Panel()
        Me.tbCardNum = New System.Windows.Forms.TextBox()
        Me.tbCardMonth = New System.Windows.Forms.TextBox()
        Me.UcPanelTitleV4 = New ucPanelTitleV()
        Me.UcPanelTitleV3 = New ucPanelTitleV()
        Me.tbCardGum = New System.Windows.Forms.TextBox()
        Me.UcPanelTitleV2 = New ucPanelTitleV()
        Me.tbCardGumNoVan = New System.Windows.Forms.TextBox()
        Me.pnCardGum = New ucPanelTitleV()
        Me.pnCardPay_Novan = New System.Windows.Forms.Panel()
        Me.cbcardList = New System.Windows.Forms.ComboBox()
        Me.bt닫기ESC = New crystalButton()
        Me.btCLS = New crystalButton()
        Me.bt현금영수증Enter = New crystalButton()
        Me.PnCashPay.SuspendLayout()
        Me.PnCardPay.SuspendLayout()
        Me.pnCardPay_Novan.SuspendLayout()
        Me.SuspendLayout()
        '
        'UcPanelTitleH1
        '
        Me.UcPanelTitleH1.BkColor = ucPanelTitleH.eBkColor.Sub_WHite
        Me.UcPanelTitleH1.Location = New System.Drawing.Point(306, 62)
        Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
        Me.UcPanelTitleH1.Size = New System.Drawing.Size(360, 261)
        Me.UcPanelTitleH1.TabIndex = 3
        Me.UcPanelTitleH1.TabStop = False
        Me.UcPanelTitleH1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleH1.TitleCenter = False
        Me.UcPanelTitleH1.TitleFont = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH1.TitleText = ""
        Me.UcPanelTitleH1.TitleWidth = 100
        '
        'lblMessage
        '
        Me.lblMessage.BkColor = ucPanelTitleH.eBkColor.Sub_WHite
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(306, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(360, 49)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.TabStop = False
        Me.lblMessage.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessage.TitleCenter = True
        Me.lblMessage.TitleFont = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblMessage.TitleText = ""
        Me.lblMessage.TitleWidth = 100
        '
        'bt거래서F4
        '
        Me.bt거래서F4.AlignCenter = True
        Me.bt거래서F4.BackColor = System.Drawing.Color.White
        Me.bt거래서F4.BKColor = System.Drawing.Color.White
        Me.bt거래서F4.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt거래서F4.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt거래서F4.CaptionText = ""
        Me.bt거래서F4.CaptionTextBottom = ""
        Me.bt거래서F4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt거래서F4.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt거래서F4.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt거래서F4.ForeColorBottom = System.Drawing.Color.DimGray
        Me.bt거래서F4.HColor = System.Drawing.Color.DodgerBlue
        Me.bt거래서F4.Location = New System.Drawing.Point(499, 195)
        Me.bt거래서F4.Name = "bt거래서F4"
        Me.bt거래서F4.PlaySound = False
        Me.bt거래서F4.RoundButton = True
        Me.bt거래서F4.Size = New System.Drawing.Size(67, 54)
        Me.bt거래서F4.SoundFile = ""
        Me.bt거래서F4.TabIndex = 384
        Me.bt거래서F4.TabStop = False
        Me.bt거래서F4.TopGradientColor = System.Drawing.Color.White
        Me.bt거래서F4.Value = ""
        '
        'bt영수증F6
        '
        Me.bt영수증F6.AlignCenter = True
        Me.bt영수증F6.BackColor = System.Drawing.Color.White
        Me.bt영수증F6.BKColor = System.Drawing.Color.White
        Me.bt영수증F6.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt영수증F6.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt영수증F6.CaptionText = ""
        Me.bt영수증F6.CaptionTextBottom = ""
        Me.bt영수증F6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt영수증F6.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt영수증F6.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt영수증F6.ForeColorBottom = System.Drawing.Color.DimGray
        Me.bt영수증F6.HColor = System.Drawing.Color.Chartreuse
        Me.bt영수증F6.Location = New System.Drawing.Point(570, 79)
        Me.bt영수증F6.Name = "bt영수증F6"
        Me.bt영수증F6.PlaySound = False
        Me.bt영수증F6.RoundButton = True
        Me.bt영수증F6.Size = New System.Drawing.Size(77, 54)
        Me.bt영수증F6.SoundFile = ""
        Me.bt영수증F6.TabIndex = 15
        Me.bt영수증F6.TabStop = False
        Me.bt영수증F6.TopGradientColor = System.Drawing.Color.White
        Me.bt영수증F6.Value = ""
        '
        'btBS
        '
        Me.btBS.AlignCenter = True
        Me.btBS.BackColor = System.Drawing.Color.White
        Me.btBS.BKColor = System.Drawing.Color.White
        Me.btBS.BorderColor = System.Drawing.Color.DarkBlue
        Me.btBS.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btBS.CaptionText = ""
        Me.btBS.CaptionTextBottom = ""
        Me.btBS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btBS.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btBS.FontBottom = Nothing
        Me.btBS.ForeColorBottom = System.Drawing.Color.Empty
        Me.btBS.HColor = System.Drawing.Color.DodgerBlue
        Me.btBS.Location = New System.Drawing.Point(499, 79)
        Me.btBS.Name = "btBS"
        Me.btBS.PlaySound = False
        Me.btBS.RoundButton = True
        Me.btBS.Size = New System.Drawing.Size(67, 54)
        Me.btBS.SoundFile = ""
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
        Me.bt0.CaptionText = ""
        Me.bt0.CaptionTextBottom = ""
        Me.bt0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt0.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt0.FontBottom = Nothing
        Me.bt0.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt0.HColor = System.Drawing.Color.Gold
        Me.bt0.Location = New System.Drawing.Point(381, 253)
        Me.bt0.Name = "bt0"
        Me.bt0.PlaySound = False
        Me.bt0.RoundButton = True
        Me.bt0.Size = New System.Drawing.Size(52, 54)
        Me.bt0.SoundFile = ""
        Me.bt0.TabIndex = 381
        Me.bt0.TabStop = False
        Me.bt0.TopGradientColor = System.Drawing.Color.White
        Me.bt0.Value = ""
        '
        'bt1
        '
        Me.bt1.AlignCenter = True
        Me.bt1.BackColor = System.Drawing.Color.White
        Me.bt1.BKColor = System.Drawing.Color.White
        Me.bt1.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt1.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt1.CaptionText = ""
        Me.bt1.CaptionTextBottom = ""
        Me.bt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt1.FontBottom = Nothing
        Me.bt1.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt1.HColor = System.Drawing.Color.Gold
        Me.bt1.Location = New System.Drawing.Point(325, 195)
        Me.bt1.Name = "bt1"
        Me.bt1.PlaySound = False
        Me.bt1.RoundButton = True
        Me.bt1.Size = New System.Drawing.Size(52, 54)
        Me.bt1.SoundFile = ""
        Me.bt1.TabIndex = 380
        Me.bt1.TabStop = False
        Me.bt1.TopGradientColor = System.Drawing.Color.White
        Me.bt1.Value = ""
        '
        'bt2
        '
        Me.bt2.AlignCenter = True
        Me.bt2.BackColor = System.Drawing.Color.White
        Me.bt2.BKColor = System.Drawing.Color.White
        Me.bt2.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt2.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt2.CaptionText = ""
        Me.bt2.CaptionTextBottom = ""
        Me.bt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt2.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt2.FontBottom = Nothing
        Me.bt2.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt2.HColor = System.Drawing.Color.Gold
        Me.bt2.Location = New System.Drawing.Point(381, 195)
        Me.bt2.Name = "bt2"
        Me.bt2.PlaySound = False
        Me.bt2.RoundButton = True
        Me.bt2.Size = New System.Drawing.Size(52, 54)
        Me.bt2.SoundFile = ""
        Me.bt2.TabIndex = 379
        Me.bt2.TabStop = False
        Me.bt2.TopGradientColor = System.Drawing.Color.White
        Me.bt2.Value = ""
        '
        'bt3
        '
        Me.bt3.AlignCenter = True
        Me.bt3.BackColor = System.Drawing.Color.White
        Me.bt3.BKColor = System.Drawing.Color.White
        Me.bt3.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt3.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt3.CaptionText = ""
        Me.bt3.CaptionTextBottom = ""
        Me.bt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt3.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt3.FontBottom = Nothing
        Me.bt3.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt3.HColor = System.Drawing.Color.Gold
        Me.bt3.Location = New System.Drawing.Point(437, 195)
        Me.bt3.Name = "bt3"
        Me.bt3.PlaySound = False
        Me.bt3.RoundButton = True
        Me.bt3.Size = New System.Drawing.Size(52, 54)
        Me.bt3.SoundFile = ""
        Me.bt3.TabIndex = 378
        Me.bt3.TabStop = False
        Me.bt3.TopGradientColor = System.Drawing.Color.White
        Me.bt3.Value = ""
        '
        'bt4
        '
        Me.bt4.AlignCenter = True
        Me.bt4.BackColor = System.Drawing.Color.White
        Me.bt4.BKColor = System.Drawing.Color.White
        Me.bt4.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt4.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt4.CaptionText = ""
        Me.bt4.CaptionTextBottom = ""
        Me.bt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt4.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt4.FontBottom = Nothing
        Me.bt4.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt4.HColor = System.Drawing.Color.Gold
        Me.bt4.Location = New System.Drawing.Point(325, 137)
        Me.bt4.Name = "bt4"
        Me.bt4.PlaySound = False
        Me.bt4.RoundButton = True
        Me.bt4.Size = New System.Drawing.Size(52, 54)
        Me.bt4.SoundFile = ""
        Me.bt4.TabIndex = 377
        Me.bt4.TabStop = False
        Me.bt4.TopGradientColor = System.Drawing.Color.White
        Me.bt4.Value = ""
        '
        'bt5
        '
        Me.bt5.AlignCenter = True
        Me.bt5.BackColor = System.Drawing.Color.White
        Me.bt5.BKColor = System.Drawing.Color.White
        Me.bt5.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt5.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt5.CaptionText = ""
        Me.bt5.CaptionTextBottom = ""
        Me.bt5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt5.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt5.FontBottom = Nothing
        Me.bt5.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt5.HColor = System.Drawing.Color.Gold
        Me.bt5.Location = New System.Drawing.Point(381, 137)
        Me.bt5.Name = "bt5"
        Me.bt5.PlaySound = False
        Me.bt5.RoundButton = True
        Me.bt5.Size = New System.Drawing.Size(52, 54)
        Me.bt5.SoundFile = ""
        Me.bt5.TabIndex = 376
        Me.bt5.TabStop = False
        Me.bt5.TopGradientColor = System.Drawing.Color.White
        Me.bt5.Value = ""
        '
        'bt6
        '
        Me.bt6.AlignCenter = True
        Me.bt6.BackColor = System.Drawing.Color.White
        Me.bt6.BKColor = System.Drawing.Color.White
        Me.bt6.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt6.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt6.CaptionText = ""
        Me.bt6.CaptionTextBottom = ""
        Me.bt6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt6.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt6.FontBottom = Nothing
        Me.bt6.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt6.HColor = System.Drawing.Color.Gold
        Me.bt6.Location = New System.Drawing.Point(437, 137)
        Me.bt6.Name = "bt6"
        Me.bt6.PlaySound = False
        Me.bt6.RoundButton = True
        Me.bt6.Size = New System.Drawing.Size(52, 54)
        Me.bt6.SoundFile = ""
        Me.bt6.TabIndex = 375
        Me.bt6.TabStop = False
        Me.bt6.Tag = ""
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
        Me.bt1000.CaptionText = ""
        Me.bt1000.CaptionTextBottom = ""
        Me.bt1000.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1000.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt1000.FontBottom = Nothing
        Me.bt1000.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt1000.HColor = System.Drawing.Color.Gold
        Me.bt1000.Location = New System.Drawing.Point(437, 253)
        Me.bt1000.Name = "bt1000"
        Me.bt1000.PlaySound = False
        Me.bt1000.RoundButton = True
        Me.bt1000.Size = New System.Drawing.Size(52, 54)
        Me.bt1000.SoundFile = ""
        Me.bt1000.TabIndex = 374
        Me.bt1000.TabStop = False
        Me.bt1000.TopGradientColor = System.Drawing.Color.White
        Me.bt1000.Value = ""
        '
        'bt7
        '
        Me.bt7.AlignCenter = True
        Me.bt7.BackColor = System.Drawing.Color.White
        Me.bt7.BKColor = System.Drawing.Color.White
        Me.bt7.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt7.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt7.CaptionText = ""
        Me.bt7.CaptionTextBottom = ""
        Me.bt7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt7.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt7.FontBottom = Nothing
        Me.bt7.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt7.HColor = System.Drawing.Color.Gold
        Me.bt7.Location = New System.Drawing.Point(325, 79)
        Me.bt7.Name = "bt7"
        Me.bt7.PlaySound = False
        Me.bt7.RoundButton = True
        Me.bt7.Size = New System.Drawing.Size(52, 54)
        Me.bt7.SoundFile = ""
        Me.bt7.TabIndex = 373
        Me.bt7.TabStop = False
        Me.bt7.TopGradientColor = System.Drawing.Color.White
        Me.bt7.Value = ""
        '
        'bt8
        '
        Me.bt8.AlignCenter = True
        Me.bt8.BackColor = System.Drawing.Color.White
        Me.bt8.BKColor = System.Drawing.Color.White
        Me.bt8.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt8.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt8.CaptionText = ""
        Me.bt8.CaptionTextBottom = ""
        Me.bt8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt8.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt8.FontBottom = Nothing
        Me.bt8.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt8.HColor = System.Drawing.Color.Gold
        Me.bt8.Location = New System.Drawing.Point(381, 79)
        Me.bt8.Name = "bt8"
        Me.bt8.PlaySound = False
        Me.bt8.RoundButton = True
        Me.bt8.Size = New System.Drawing.Size(52, 54)
        Me.bt8.SoundFile = ""
        Me.bt8.TabIndex = 372
        Me.bt8.TabStop = False
        Me.bt8.TopGradientColor = System.Drawing.Color.White
        Me.bt8.Value = ""
        '
        'bt9
        '
        Me.bt9.AlignCenter = True
        Me.bt9.BackColor = System.Drawing.Color.White
        Me.bt9.BKColor = System.Drawing.Color.White
        Me.bt9.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt9.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt9.CaptionText = ""
        Me.bt9.CaptionTextBottom = ""
        Me.bt9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt9.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt9.FontBottom = Nothing
        Me.bt9.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt9.HColor = System.Drawing.Color.Gold
        Me.bt9.Location = New System.Drawing.Point(437, 79)
        Me.bt9.Name = "bt9"
        Me.bt9.PlaySound = False
        Me.bt9.RoundButton = True
        Me.bt9.Size = New System.Drawing.Size(52, 54)
        Me.bt9.SoundFile = ""
        Me.bt9.TabIndex = 371
        Me.bt9.TabStop = False
        Me.bt9.TopGradientColor = System.Drawing.Color.White
        Me.bt9.Value = ""
        '
        'bt100
        '
        Me.bt100.AlignCenter = True
        Me.bt100.BackColor = System.Drawing.Color.White
        Me.bt100.BKColor = System.Drawing.Color.White
        Me.bt100.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt100.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt100.CaptionText = ""
        Me.bt100.CaptionTextBottom = ""
        Me.bt100.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt100.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt100.FontBottom = Nothing
        Me.bt100.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt100.HColor = System.Drawing.Color.Gold
        Me.bt100.Location = New System.Drawing.Point(325, 253)
        Me.bt100.Name = "bt100"
        Me.bt100.PlaySound = False
        Me.bt100.RoundButton = True
        Me.bt100.Size = New System.Drawing.Size(52, 54)
        Me.bt100.SoundFile = ""
        Me.bt100.TabIndex = 370
        Me.bt100.TabStop = False
        Me.bt100.TopGradientColor = System.Drawing.Color.White
        Me.bt100.Value = ""
        '
        'lblChange
        '
        Me.lblChange.BkColor = ucPanelTitleV.eBkColor.Sub_Gray
        Me.lblChange.Body_Align = System.Drawing.ContentAlignment.MiddleRight
        Me.lblChange.Body_Caption = ""
        Me.lblChange.Body_Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange.Body_ForCOlor = System.Drawing.SystemColors.ControlText
        Me.lblChange.Location = New System.Drawing.Point(-2, 83)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.Size(274, 72)
        Me.lblChange.TabIndex = 396
        Me.lblChange.TabStop = False
        Me.lblChange.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChange.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblChange.TitleHeight = 35
        Me.lblChange.TitleText = ""
        '
        'lblTotGum
        '
        Me.lblTotGum.BkColor = ucPanelTitleV.eBkColor.Sub_Gray
        Me.lblTotGum.Body_Align = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotGum.Body_Caption = ""
        Me.lblTotGum.Body_Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotGum.Body_ForCOlor = System.Drawing.SystemColors.ControlText
        Me.lblTotGum.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotGum.Location = New System.Drawing.Point(27, 12)
        Me.lblTotGum.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.lblTotGum.Name = "lblTotGum"
        Me.lblTotGum.Size = New System.Drawing.Size(274, 72)
        Me.lblTotGum.TabIndex = 0
        Me.lblTotGum.TabStop = False
        Me.lblTotGum.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotGum.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTotGum.TitleHeight = 35
        Me.lblTotGum.TitleText = ""
        '
        'lblRemainGum
        '
        Me.lblRemainGum.BkColor = ucPanelTitleV.eBkColor.Sub_Gray
        Me.lblRemainGum.Body_Align = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRemainGum.Body_Caption = ""
        Me.lblRemainGum.Body_Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemainGum.Body_ForCOlor = System.Drawing.SystemColors.ControlText
        Me.lblRemainGum.Location = New System.Drawing.Point(26, 251)
        Me.lblRemainGum.Name = "lblRemainGum"
        Me.lblRemainGum.Size = New System.Drawing.Size(274, 72)
        Me.lblRemainGum.TabIndex = 1
        Me.lblRemainGum.TabStop = False
        Me.lblRemainGum.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRemainGum.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblRemainGum.TitleHeight = 35
        Me.lblRemainGum.TitleText = ""
        '
        'bt세금서F5
        '
        Me.bt세금서F5.AlignCenter = True
        Me.bt세금서F5.BackColor = System.Drawing.Color.White
        Me.bt세금서F5.BKColor = System.Drawing.Color.White
        Me.bt세금서F5.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt세금서F5.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt세금서F5.CaptionText = ""
        Me.bt세금서F5.CaptionTextBottom = ""
        Me.bt세금서F5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt세금서F5.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt세금서F5.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt세금서F5.ForeColorBottom = System.Drawing.Color.DimGray
        Me.bt세금서F5.HColor = System.Drawing.Color.DodgerBlue
        Me.bt세금서F5.Location = New System.Drawing.Point(499, 253)
        Me.bt세금서F5.Name = "bt세금서F5"
        Me.bt세금서F5.PlaySound = False
        Me.bt세금서F5.RoundButton = True
        Me.bt세금서F5.Size = New System.Drawing.Size(67, 54)
        Me.bt세금서F5.SoundFile = ""
        Me.bt세금서F5.TabIndex = 394
        Me.bt세금서F5.TabStop = False
        Me.bt세금서F5.TopGradientColor = System.Drawing.Color.White
        Me.bt세금서F5.Value = ""
        '
        'bt인쇄안함F3
        '
        Me.bt인쇄안함F3.AlignCenter = True
        Me.bt인쇄안함F3.BackColor = System.Drawing.Color.White
        Me.bt인쇄안함F3.BKColor = System.Drawing.Color.White
        Me.bt인쇄안함F3.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt인쇄안함F3.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt인쇄안함F3.CaptionText = ""
        Me.bt인쇄안함F3.CaptionTextBottom = ""
        Me.bt인쇄안함F3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt인쇄안함F3.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인쇄안함F3.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인쇄안함F3.ForeColorBottom = System.Drawing.Color.DimGray
        Me.bt인쇄안함F3.HColor = System.Drawing.Color.DodgerBlue
        Me.bt인쇄안함F3.Location = New System.Drawing.Point(499, 137)
        Me.bt인쇄안함F3.Name = "bt인쇄안함F3"
        Me.bt인쇄안함F3.PlaySound = False
        Me.bt인쇄안함F3.RoundButton = True
        Me.bt인쇄안함F3.Size = New System.Drawing.Size(67, 54)
        Me.bt인쇄안함F3.SoundFile = ""
        Me.bt인쇄안함F3.TabIndex = 395
        Me.bt인쇄안함F3.TabStop = False
        Me.bt인쇄안함F3.TopGradientColor = System.Drawing.Color.White
        Me.bt인쇄안함F3.Value = ""
        '
        'tbCashGum
        '
        Me.tbCashGum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCashGum.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCashGum.ForeColor = System.Drawing.Color.Blue
        Me.tbCashGum.Location = New System.Drawing.Point(13, 39)
        Me.tbCashGum.Name = "tbCashGum"
        Me.tbCashGum.Size = New System.Drawing.Size(248, 32)
        Me.tbCashGum.TabIndex = 1
        Me.tbCashGum.Text = ""
        Me.tbCashGum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UcPanelTitleV1
        '
        Me.UcPanelTitleV1.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
        Me.UcPanelTitleV1.Location = New System.Drawing.Point(-1, 0)
        Me.UcPanelTitleV1.Name = "UcPanelTitleV1"
        Me.UcPanelTitleV1.Size = New System.Drawing.Size(274, 82)
        Me.UcPanelTitleV1.TabIndex = 0
        Me.UcPanelTitleV1.TabStop = False
        Me.UcPanelTitleV1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleV1.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV1.TitleHeight = 35
        Me.UcPanelTitleV1.TitleText = ""
        '
        'PnCashPay
        '
        Me.PnCashPay.Controls.Add(Me.tbCashGum)
        Me.PnCashPay.Controls.Add(Me.UcPanelTitleV1)
        Me.PnCashPay.Controls.Add(Me.lblChange)
        Me.PnCashPay.Location = New System.Drawing.Point(331, 341)
        Me.PnCashPay.Name = "PnCashPay"
        Me.PnCashPay.Size = New System.Drawing.Size(272, 155)
        Me.PnCashPay.TabIndex = 399
        '
        'PnCardPay
        '
        Me.PnCardPay.Controls.Add(Me.tbCardNum)
        Me.PnCardPay.Controls.Add(Me.tbCardMonth)
        Me.PnCardPay.Controls.Add(Me.UcPanelTitleV4)
        Me.PnCardPay.Controls.Add(Me.UcPanelTitleV3)
        Me.PnCardPay.Controls.Add(Me.tbCardGum)
        Me.PnCardPay.Controls.Add(Me.UcPanelTitleV2)
        Me.PnCardPay.Location = New System.Drawing.Point(30, 341)
        Me.PnCardPay.Name = "PnCardPay"
        Me.PnCardPay.Size = New System.Drawing.Size(271, 155)
        Me.PnCardPay.TabIndex = 400
        '
        'tbCardNum
        '
        Me.tbCardNum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCardNum.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCardNum.ForeColor = System.Drawing.Color.Blue
        Me.tbCardNum.Location = New System.Drawing.Point(8, 122)
        Me.tbCardNum.Name = "tbCardNum"
        Me.tbCardNum.Size = New System.Drawing.Size(165, 22)
        Me.tbCardNum.TabIndex = 402
        Me.tbCardNum.Text = ""
        Me.tbCardNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCardMonth
        '
        Me.tbCardMonth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCardMonth.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCardMonth.ForeColor = System.Drawing.Color.Blue
        Me.tbCardMonth.Location = New System.Drawing.Point(196, 122)
        Me.tbCardMonth.Name = "tbCardMonth"
        Me.tbCardMonth.Size = New System.Drawing.Size(61, 22)
        Me.tbCardMonth.TabIndex = 401
        Me.tbCardMonth.Text = ""
        Me.tbCardMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UcPanelTitleV4
        '
        Me.UcPanelTitleV4.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
        Me.UcPanelTitleV4.Location = New System.Drawing.Point(182, 83)
        Me.UcPanelTitleV4.Name = "UcPanelTitleV4"
        Me.UcPanelTitleV4.Size = New System.Drawing.Size(89, 72)
        Me.UcPanelTitleV4.TabIndex = 400
        Me.UcPanelTitleV4.TabStop = False
        Me.UcPanelTitleV4.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleV4.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV4.TitleHeight = 35
        Me.UcPanelTitleV4.TitleText = ""
        '
        'UcPanelTitleV3
        '
        Me.UcPanelTitleV3.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
        Me.UcPanelTitleV3.Location = New System.Drawing.Point(-2, 83)
        Me.UcPanelTitleV3.Name = "UcPanelTitleV3"
        Me.UcPanelTitleV3.Size = New System.Drawing.Size(188, 72)
        Me.UcPanelTitleV3.TabIndex = 399
        Me.UcPanelTitleV3.TabStop = False
        Me.UcPanelTitleV3.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleV3.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV3.TitleHeight = 35
        Me.UcPanelTitleV3.TitleText = ""
        '
        'tbCardGum
        '
        Me.tbCardGum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCardGum.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCardGum.ForeColor = System.Drawing.Color.Blue
        Me.tbCardGum.Location = New System.Drawing.Point(11, 40)
        Me.tbCardGum.Name = "tbCardGum"
        Me.tbCardGum.Size = New System.Drawing.Size(248, 32)
        Me.tbCardGum.TabIndex = 3
        Me.tbCardGum.TabStop = False
        Me.tbCardGum.Text = ""
        Me.tbCardGum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbCardGum.Visible = False
        '
        'UcPanelTitleV2
        '
        Me.UcPanelTitleV2.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
        Me.UcPanelTitleV2.Location = New System.Drawing.Point(-2, 0)
        Me.UcPanelTitleV2.Name = "UcPanelTitleV2"
        Me.UcPanelTitleV2.Size = New System.Drawing.Size(274, 82)
        Me.UcPanelTitleV2.TabIndex = 0
        Me.UcPanelTitleV2.TabStop = False
        Me.UcPanelTitleV2.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleV2.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV2.TitleHeight = 35
        Me.UcPanelTitleV2.TitleText = ""
        '
        'tbCardGumNoVan
        '
        Me.tbCardGumNoVan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCardGumNoVan.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCardGumNoVan.ForeColor = System.Drawing.Color.Blue
        Me.tbCardGumNoVan.Location = New System.Drawing.Point(15, 83)
        Me.tbCardGumNoVan.Name = "tbCardGumNoVan"
        Me.tbCardGumNoVan.Size = New System.Drawing.Size(243, 32)
        Me.tbCardGumNoVan.TabIndex = 0
        Me.tbCardGumNoVan.Text = ""
        Me.tbCardGumNoVan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnCardGum
        '
        Me.pnCardGum.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
        Me.pnCardGum.Location = New System.Drawing.Point(0, 0)
        Me.pnCardGum.Name = "pnCardGum"
        Me.pnCardGum.Size = New System.Drawing.Size(273, 131)
        Me.pnCardGum.TabIndex = 0
        Me.pnCardGum.TabStop = False
        Me.pnCardGum.TitleAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnCardGum.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnCardGum.TitleHeight = 75
        Me.pnCardGum.TitleText = ""
        '
        'pnCardPay_Novan
        '
        Me.pnCardPay_Novan.Controls.Add(Me.cbcardList)
        Me.pnCardPay_Novan.Controls.Add(Me.tbCardGumNoVan)
        Me.pnCardPay_Novan.Controls.Add(Me.pnCardGum)
        Me.pnCardPay_Novan.Location = New System.Drawing.Point(610, 354)
        Me.pnCardPay_Novan.Name = "pnCardPay_Novan"
        Me.pnCardPay_Novan.Size = New System.Drawing.Size(273, 131)
        Me.pnCardPay_Novan.TabIndex = 408
        '
        'cbcardList
        '
        Me.cbcardList.BackColor = System.Drawing.Color.PowderBlue
        Me.cbcardList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcardList.DropDownWidth = 200
        Me.cbcardList.Font = New System.Drawing.Font("", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cbcardList.FormattingEnabled = True
        Me.cbcardList.Location = New System.Drawing.Point(15, 35)
        Me.cbcardList.Name = "cbcardList"
        Me.cbcardList.Size = New System.Drawing.Size(243, 29)
        Me.cbcardList.TabIndex = 2
        Me.cbcardList.TabStop = False
        '
        'bt닫기ESC
        '
        Me.bt닫기ESC.AlignCenter = True
        Me.bt닫기ESC.BackColor = System.Drawing.Color.White
        Me.bt닫기ESC.BKColor = System.Drawing.Color.White
        Me.bt닫기ESC.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt닫기ESC.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt닫기ESC.CaptionText = ""
        Me.bt닫기ESC.CaptionTextBottom = ""
        Me.bt닫기ESC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt닫기ESC.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt닫기ESC.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt닫기ESC.ForeColorBottom = System.Drawing.Color.DimGray
        Me.bt닫기ESC.HColor = System.Drawing.Color.DodgerBlue
        Me.bt닫기ESC.Location = New System.Drawing.Point(570, 253)
        Me.bt닫기ESC.Name = "bt닫기ESC"
        Me.bt닫기ESC.PlaySound = False
        Me.bt닫기ESC.RoundButton = True
        Me.bt닫기ESC.Size = New System.Drawing.Size(77, 54)
        Me.bt닫기ESC.SoundFile = ""
        Me.bt닫기ESC.TabIndex = 409
        Me.bt닫기ESC.TabStop = False
        Me.bt닫기ESC.TopGradientColor = System.Drawing.Color.White
        Me.bt닫기ESC.Value = ""
        '
        'btCLS
        '
        Me.btCLS.AlignCenter = True
        Me.btCLS.BackColor = System.Drawing.Color.White
        Me.btCLS.BKColor = System.Drawing.Color.White
        Me.btCLS.BorderColor = System.Drawing.Color.DarkBlue
        Me.btCLS.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btCLS.CaptionText = ""
        Me.btCLS.CaptionTextBottom = ""
        Me.btCLS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCLS.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCLS.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCLS.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btCLS.HColor = System.Drawing.Color.DodgerBlue
        Me.btCLS.Location = New System.Drawing.Point(751, 213)
        Me.btCLS.Name = "btCLS"
        Me.btCLS.PlaySound = False
        Me.btCLS.RoundButton = True
        Me.btCLS.Size = New System.Drawing.Size(77, 54)
        Me.btCLS.SoundFile = ""
        Me.btCLS.TabIndex = 410
        Me.btCLS.TabStop = False
        Me.btCLS.TopGradientColor = System.Drawing.Color.White
        Me.btCLS.Value = ""
        '
        'bt현금영수증Enter
        '
        Me.bt현금영수증Enter.AlignCenter = True
        Me.bt현금영수증Enter.BackColor = System.Drawing.Color.White
        Me.bt현금영수증Enter.BKColor = System.Drawing.Color.White
        Me.bt현금영수증Enter.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt현금영수증Enter.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt현금영수증Enter.CaptionText = ""
        Me.bt현금영수증Enter.CaptionTextBottom = ""
        Me.bt현금영수증Enter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt현금영수증Enter.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt현금영수증Enter.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt현금영수증Enter.ForeColorBottom = System.Drawing.Color.DimGray
        Me.bt현금영수증Enter.HColor = System.Drawing.Color.DodgerBlue
        Me.bt현금영수증Enter.Location = New System.Drawing.Point(570, 135)
        Me.bt현금영수증Enter.Name = "bt현금영수증Enter"
        Me.bt현금영수증Enter.PlaySound = False
        Me.bt현금영수증Enter.RoundButton = True
        Me.bt현금영수증Enter.Size = New System.Drawing.Size(77, 114)
        Me.bt현금영수증Enter.SoundFile = ""
        Me.bt현금영수증Enter.TabIndex = 411
        Me.bt현금영수증Enter.TabStop = False
        Me.bt현금영수증Enter.TopGradientColor = System.Drawing.Color.White
        Me.bt현금영수증Enter.Value = ""
        '
        'fmPay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.BGColorGreen = False
        Me.ClientSize = New System.Drawing.Size(699, 335)
        Me.ControlBox = False
        Me.Controls.Add(Me.bt현금영수증Enter)
        Me.Controls.Add(Me.btCLS)
        Me.Controls.Add(Me.bt닫기ESC)
        Me.Controls.Add(Me.pnCardPay_Novan)
        Me.Controls.Add(Me.PnCardPay)
        Me.Controls.Add(Me.PnCashPay)
        Me.Controls.Add(Me.bt인쇄안함F3)
        Me.Controls.Add(Me.bt세금서F5)
        Me.Controls.Add(Me.lblRemainGum)
        Me.Controls.Add(Me.lblTotGum)
        Me.Controls.Add(Me.bt거래서F4)
        Me.Controls.Add(Me.bt영수증F6)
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
        Me.Name = "fmPay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.PnCashPay.ResumeLayout(False)
        Me.PnCashPay.PerformLayout()
        Me.PnCardPay.ResumeLayout(False)
        Me.PnCardPay.PerformLayout()
        Me.pnCardPay_Novan.ResumeLayout(False)
        Me.pnCardPay_Novan.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage As ucPanelTitleH
    Friend WithEvents bt거래서F4 As crystalButton
    Friend WithEvents bt영수증F6 As crystalButton
    Friend WithEvents btBS As crystalButton
    Friend WithEvents bt0 As crystalButton
    Friend WithEvents bt1 As crystalButton
    Friend WithEvents bt2 As crystalButton
    Friend WithEvents bt3 As crystalButton
    Friend WithEvents bt4 As crystalButton
    Friend WithEvents bt5 As crystalButton
    Friend WithEvents bt6 As crystalButton
    Friend WithEvents bt1000 As crystalButton
    Friend WithEvents bt7 As crystalButton
    Friend WithEvents bt8 As crystalButton
    Friend WithEvents bt9 As crystalButton
    Friend WithEvents bt100 As crystalButton
    Friend WithEvents lblTotGum As ucLabelV
    Friend WithEvents lblRemainGum As ucLabelV
    Friend WithEvents bt세금서F5 As crystalButton
    Friend WithEvents bt인쇄안함F3 As crystalButton
    Friend WithEvents lblChange As ucLabelV
    Friend WithEvents tbCashGum As System.Windows.Forms.TextBox
    Friend WithEvents UcPanelTitleV1 As ucPanelTitleV
    Friend WithEvents PnCashPay As System.Windows.Forms.Panel
    Friend WithEvents PnCardPay As System.Windows.Forms.Panel
    Friend WithEvents UcPanelTitleV4 As ucPanelTitleV
    Friend WithEvents UcPanelTitleV3 As ucPanelTitleV
    Friend WithEvents tbCardGum As System.Windows.Forms.TextBox
    Friend WithEvents UcPanelTitleV2 As ucPanelTitleV
    Friend WithEvents tbCardNum As System.Windows.Forms.TextBox
    Friend WithEvents tbCardMonth As System.Windows.Forms.TextBox
    Friend WithEvents tbCardGumNoVan As System.Windows.Forms.TextBox
    Friend WithEvents pnCardGum As ucPanelTitleV
    Friend WithEvents pnCardPay_Novan As System.Windows.Forms.Panel
    Friend WithEvents bt닫기ESC As crystalButton
    Friend WithEvents btCLS As crystalButton
    Friend WithEvents cbcardList As System.Windows.Forms.ComboBox
    Friend WithEvents bt현금영수증Enter As crystalButton
End Class
