<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAskCardInfo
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
        Me.tbCardMonth = New System.Windows.Forms.TextBox
        Me.UcPanelTitleV4 = New VelnoLia.ucPanelTitleV
        Me.tbCardGum = New System.Windows.Forms.TextBox
        Me.UcPanelTitleV2 = New VelnoLia.ucPanelTitleV
        Me.btClose = New VelnoLia.crystalButton
        Me.btCLS = New VelnoLia.crystalButton
        Me.UcPanelTitleV1 = New VelnoLia.ucPanelTitleV
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'UcPanelTitleH1
        '
        Me.UcPanelTitleH1.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_WHite
        Me.UcPanelTitleH1.Location = New System.Drawing.Point(306, 62)
        Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
        Me.UcPanelTitleH1.Size = New System.Drawing.Size(349, 261)
        Me.UcPanelTitleH1.TabIndex = 358
        Me.UcPanelTitleH1.TabStop = False
        Me.UcPanelTitleH1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleH1.TitleCenter = False
        Me.UcPanelTitleH1.TitleFont = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH1.TitleText = ""
        Me.UcPanelTitleH1.TitleWidth = 100
        '
        'lblMessage
        '
        Me.lblMessage.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_WHite
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(306, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(350, 49)
        Me.lblMessage.TabIndex = 359
        Me.lblMessage.TabStop = False
        Me.lblMessage.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessage.TitleCenter = True
        Me.lblMessage.TitleFont = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblMessage.TitleText = ""
        Me.lblMessage.TitleWidth = 100
        '
        'btPrtMini
        '
        Me.btPrtMini.AlignCenter = True
        Me.btPrtMini.BackColor = System.Drawing.Color.White
        Me.btPrtMini.BKColor = System.Drawing.Color.White
        Me.btPrtMini.BorderColor = System.Drawing.Color.DarkBlue
        Me.btPrtMini.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btPrtMini.CaptionText = ""
        Me.btPrtMini.CaptionTextBottom = ""
        Me.btPrtMini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrtMini.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrtMini.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrtMini.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btPrtMini.HColor = System.Drawing.Color.Chartreuse
        Me.btPrtMini.Location = New System.Drawing.Point(570, 137)
        Me.btPrtMini.Name = "btPrtMini"
        Me.btPrtMini.PlaySound = False
        Me.btPrtMini.RoundButton = True
        Me.btPrtMini.Size = New System.Drawing.Size(67, 112)
        Me.btPrtMini.SoundFile = ""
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
        'tbCardMonth
        '
        Me.tbCardMonth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCardMonth.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCardMonth.ForeColor = System.Drawing.Color.Blue
        Me.tbCardMonth.Location = New System.Drawing.Point(209, 290)
        Me.tbCardMonth.Name = "tbCardMonth"
        Me.tbCardMonth.Size = New System.Drawing.Size(61, 22)
        Me.tbCardMonth.TabIndex = 401
        Me.tbCardMonth.Text = ""
        Me.tbCardMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UcPanelTitleV4
        '
        Me.UcPanelTitleV4.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Blue
        Me.UcPanelTitleV4.Location = New System.Drawing.Point(195, 251)
        Me.UcPanelTitleV4.Name = "UcPanelTitleV4"
        Me.UcPanelTitleV4.Size = New System.Drawing.Size(89, 72)
        Me.UcPanelTitleV4.TabIndex = 400
        Me.UcPanelTitleV4.TabStop = False
        Me.UcPanelTitleV4.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleV4.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV4.TitleHeight = 35
        Me.UcPanelTitleV4.TitleText = ""
        '
        'tbCardGum
        '
        Me.tbCardGum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCardGum.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCardGum.ForeColor = System.Drawing.Color.Blue
        Me.tbCardGum.Location = New System.Drawing.Point(23, 53)
        Me.tbCardGum.Name = "tbCardGum"
        Me.tbCardGum.Size = New System.Drawing.Size(248, 32)
        Me.tbCardGum.TabIndex = 3
        Me.tbCardGum.Text = ""
        Me.tbCardGum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UcPanelTitleV2
        '
        Me.UcPanelTitleV2.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Blue
        Me.UcPanelTitleV2.Location = New System.Drawing.Point(10, 13)
        Me.UcPanelTitleV2.Name = "UcPanelTitleV2"
        Me.UcPanelTitleV2.Size = New System.Drawing.Size(274, 82)
        Me.UcPanelTitleV2.TabIndex = 398
        Me.UcPanelTitleV2.TabStop = False
        Me.UcPanelTitleV2.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleV2.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV2.TitleHeight = 35
        Me.UcPanelTitleV2.TitleText = ""
        '
        'btClose
        '
        Me.btClose.AlignCenter = True
        Me.btClose.BackColor = System.Drawing.Color.White
        Me.btClose.BKColor = System.Drawing.Color.White
        Me.btClose.BorderColor = System.Drawing.Color.DarkBlue
        Me.btClose.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btClose.CaptionText = ""
        Me.btClose.CaptionTextBottom = ""
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.FontBottom = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btClose.HColor = System.Drawing.Color.DodgerBlue
        Me.btClose.Location = New System.Drawing.Point(570, 253)
        Me.btClose.Name = "btClose"
        Me.btClose.PlaySound = False
        Me.btClose.RoundButton = True
        Me.btClose.Size = New System.Drawing.Size(67, 54)
        Me.btClose.SoundFile = ""
        Me.btClose.TabIndex = 409
        Me.btClose.TabStop = False
        Me.btClose.TopGradientColor = System.Drawing.Color.White
        Me.btClose.Value = ""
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
        Me.btCLS.Location = New System.Drawing.Point(570, 79)
        Me.btCLS.Name = "btCLS"
        Me.btCLS.PlaySound = False
        Me.btCLS.RoundButton = True
        Me.btCLS.Size = New System.Drawing.Size(67, 54)
        Me.btCLS.SoundFile = ""
        Me.btCLS.TabIndex = 410
        Me.btCLS.TabStop = False
        Me.btCLS.TopGradientColor = System.Drawing.Color.White
        Me.btCLS.Value = ""
        '
        'UcPanelTitleV1
        '
        Me.UcPanelTitleV1.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Blue
        Me.UcPanelTitleV1.Location = New System.Drawing.Point(10, 109)
        Me.UcPanelTitleV1.Name = "UcPanelTitleV1"
        Me.UcPanelTitleV1.Size = New System.Drawing.Size(274, 82)
        Me.UcPanelTitleV1.TabIndex = 411
        Me.UcPanelTitleV1.TabStop = False
        Me.UcPanelTitleV1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleV1.TitleFont = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV1.TitleHeight = 35
        Me.UcPanelTitleV1.TitleText = ""
        '
        'tb비고
        '
        Me.tb비고.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb비고.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb비고.ForeColor = System.Drawing.Color.Blue
        Me.tb비고.Location = New System.Drawing.Point(22, 148)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(248, 32)
        Me.tb비고.TabIndex = 412
        Me.tb비고.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fmAskCardInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.BGColorGreen = False
        Me.ClientSize = New System.Drawing.Size(668, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.tb비고)
        Me.Controls.Add(Me.UcPanelTitleV1)
        Me.Controls.Add(Me.tbCardMonth)
        Me.Controls.Add(Me.UcPanelTitleV4)
        Me.Controls.Add(Me.btCLS)
        Me.Controls.Add(Me.tbCardGum)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.UcPanelTitleV2)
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
        Me.Name = "fmAskCardInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents UcPanelTitleH1 As VelnoLia.ucPanelTitleH
    Friend WithEvents lblMessage As VelnoLia.ucPanelTitleH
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
    Friend WithEvents UcPanelTitleV4 As VelnoLia.ucPanelTitleV
    Friend WithEvents tbCardGum As System.Windows.Forms.TextBox
    Friend WithEvents UcPanelTitleV2 As VelnoLia.ucPanelTitleV
    Friend WithEvents tbCardMonth As System.Windows.Forms.TextBox
    Friend WithEvents btClose As VelnoLia.crystalButton
    Friend WithEvents btCLS As VelnoLia.crystalButton
    Friend WithEvents UcPanelTitleV1 As VelnoLia.ucPanelTitleV
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
End Class
