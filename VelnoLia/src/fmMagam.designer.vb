<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmMagam
    Inherits VelnoLia.Form_Gray3D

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
        Me.UcPanelTitleV2 = New VelnoLia.ucPanelTitleV
        Me.UcPanelTitleH1 = New VelnoLia.ucPanelTitleH
        Me.UcPanelTitleH2 = New VelnoLia.ucPanelTitleH
        Me.UcPanelTitleH3 = New VelnoLia.ucPanelTitleH
        Me.UcPanelTitleH4 = New VelnoLia.ucPanelTitleH
        Me.UcPanelTitleH5 = New VelnoLia.ucPanelTitleH
        Me.UcPanelTitleH6 = New VelnoLia.ucPanelTitleH
        Me.UcPanelTitleH7 = New VelnoLia.ucPanelTitleH
        Me.tb100000 = New VelnoLia.ucTextBoxE
        Me.tb10000 = New VelnoLia.ucTextBoxE
        Me.tb500 = New VelnoLia.ucTextBoxE
        Me.tb50 = New VelnoLia.ucTextBoxE
        Me.tb100 = New VelnoLia.ucTextBoxE
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl50000 = New System.Windows.Forms.Label
        Me.tb50000 = New VelnoLia.ucTextBoxE
        Me.UcPanelTitleH10 = New VelnoLia.ucPanelTitleH
        Me.lbl10 = New System.Windows.Forms.Label
        Me.tb10 = New VelnoLia.ucTextBoxE
        Me.lbl5000 = New System.Windows.Forms.Label
        Me.lbl50 = New System.Windows.Forms.Label
        Me.lbl100 = New System.Windows.Forms.Label
        Me.lbl500 = New System.Windows.Forms.Label
        Me.tb5000 = New VelnoLia.ucTextBoxE
        Me.lbl1000 = New System.Windows.Forms.Label
        Me.lbl10000 = New System.Windows.Forms.Label
        Me.tb1000 = New VelnoLia.ucTextBoxE
        Me.lbl100000 = New System.Windows.Forms.Label
        Me.lblCashGum = New System.Windows.Forms.Label
        Me.UcPanelTitleH9 = New VelnoLia.ucPanelTitleH
        Me.UcPanelTitleH8 = New VelnoLia.ucPanelTitleH
        Me.UcPanelTitleV1 = New VelnoLia.ucPanelTitleV
        Me.UcPanelTitleV3 = New VelnoLia.ucPanelTitleV
        Me.UcPanelTitleV4 = New VelnoLia.ucPanelTitleV
        Me.btPrint = New VelnoLia.crystalButton
        Me.tbMagam = New System.Windows.Forms.Label
        Me.lblNowCash = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbMagamList = New System.Windows.Forms.TextBox
        Me.btClose = New VelnoLia.crystalButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UcPanelTitleV2
        '
        Me.UcPanelTitleV2.BkColor = ucPanelTitleV.eBkColor.Sub_Gray
        Me.UcPanelTitleV2.Location = New System.Drawing.Point(395, 15)
        Me.UcPanelTitleV2.Name = "UcPanelTitleV2"
        Me.UcPanelTitleV2.Size = New System.Drawing.Size(377, 506)
        Me.UcPanelTitleV2.TabIndex = 5
        Me.UcPanelTitleV2.TabStop = False
        Me.UcPanelTitleV2.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleV2.TitleFont = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV2.TitleHeight = 45
        Me.UcPanelTitleV2.TitleText = ""
        '
        'UcPanelTitleH1
        '
        Me.UcPanelTitleH1.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH1.Location = New System.Drawing.Point(17, 20)
        Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
        Me.UcPanelTitleH1.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH1.TabIndex = 8
        Me.UcPanelTitleH1.TabStop = False
        Me.UcPanelTitleH1.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH1.TitleCenter = False
        Me.UcPanelTitleH1.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH1.TitleText = "100,000원권"
        Me.UcPanelTitleH1.TitleWidth = 80
        '
        'UcPanelTitleH2
        '
        Me.UcPanelTitleH2.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH2.Location = New System.Drawing.Point(17, 115)
        Me.UcPanelTitleH2.Name = "UcPanelTitleH2"
        Me.UcPanelTitleH2.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH2.TabIndex = 9
        Me.UcPanelTitleH2.TabStop = False
        Me.UcPanelTitleH2.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH2.TitleCenter = False
        Me.UcPanelTitleH2.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH2.TitleText = "10,000원권"
        Me.UcPanelTitleH2.TitleWidth = 80
        '
        'UcPanelTitleH3
        '
        Me.UcPanelTitleH3.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH3.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH3.Location = New System.Drawing.Point(17, 207)
        Me.UcPanelTitleH3.Name = "UcPanelTitleH3"
        Me.UcPanelTitleH3.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH3.TabIndex = 10
        Me.UcPanelTitleH3.TabStop = False
        Me.UcPanelTitleH3.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH3.TitleCenter = False
        Me.UcPanelTitleH3.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH3.TitleText = "1,000원권"
        Me.UcPanelTitleH3.TitleWidth = 80
        '
        'UcPanelTitleH4
        '
        Me.UcPanelTitleH4.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH4.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH4.Location = New System.Drawing.Point(17, 254)
        Me.UcPanelTitleH4.Name = "UcPanelTitleH4"
        Me.UcPanelTitleH4.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH4.TabIndex = 11
        Me.UcPanelTitleH4.TabStop = False
        Me.UcPanelTitleH4.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH4.TitleCenter = False
        Me.UcPanelTitleH4.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH4.TitleText = "500원권"
        Me.UcPanelTitleH4.TitleWidth = 80
        '
        'UcPanelTitleH5
        '
        Me.UcPanelTitleH5.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH5.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH5.Location = New System.Drawing.Point(17, 301)
        Me.UcPanelTitleH5.Name = "UcPanelTitleH5"
        Me.UcPanelTitleH5.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH5.TabIndex = 12
        Me.UcPanelTitleH5.TabStop = False
        Me.UcPanelTitleH5.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH5.TitleCenter = False
        Me.UcPanelTitleH5.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH5.TitleText = "100원권"
        Me.UcPanelTitleH5.TitleWidth = 80
        '
        'UcPanelTitleH6
        '
        Me.UcPanelTitleH6.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH6.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH6.Location = New System.Drawing.Point(17, 348)
        Me.UcPanelTitleH6.Name = "UcPanelTitleH6"
        Me.UcPanelTitleH6.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH6.TabIndex = 13
        Me.UcPanelTitleH6.TabStop = False
        Me.UcPanelTitleH6.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH6.TitleCenter = False
        Me.UcPanelTitleH6.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH6.TitleText = "50원권"
        Me.UcPanelTitleH6.TitleWidth = 80
        '
        'UcPanelTitleH7
        '
        Me.UcPanelTitleH7.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH7.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH7.Location = New System.Drawing.Point(17, 395)
        Me.UcPanelTitleH7.Name = "UcPanelTitleH7"
        Me.UcPanelTitleH7.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH7.TabIndex = 14
        Me.UcPanelTitleH7.TabStop = False
        Me.UcPanelTitleH7.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH7.TitleCenter = False
        Me.UcPanelTitleH7.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH7.TitleText = "10원권"
        Me.UcPanelTitleH7.TitleWidth = 80
        '
        'tb100000
        '
        Me.tb100000.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb100000.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb100000.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100000.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb100000.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100000.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb100000.Location = New System.Drawing.Point(106, 32)
        Me.tb100000.Name = "tb100000"
        Me.tb100000.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100000.NumericOnly = True
        Me.tb100000.Size = New System.Drawing.Size(77, 28)
        Me.tb100000.TabIndex = 0
        Me.tb100000.Text = "0"
        Me.tb100000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb10000
        '
        Me.tb10000.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb10000.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb10000.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10000.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb10000.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10000.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb10000.Location = New System.Drawing.Point(106, 127)
        Me.tb10000.Name = "tb10000"
        Me.tb10000.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10000.NumericOnly = True
        Me.tb10000.Size = New System.Drawing.Size(77, 28)
        Me.tb10000.TabIndex = 2
        Me.tb10000.Text = "0"
        Me.tb10000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb500
        '
        Me.tb500.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb500.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb500.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb500.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb500.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb500.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb500.Location = New System.Drawing.Point(106, 266)
        Me.tb500.Name = "tb500"
        Me.tb500.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb500.NumericOnly = True
        Me.tb500.Size = New System.Drawing.Size(77, 28)
        Me.tb500.TabIndex = 5
        Me.tb500.Text = "0"
        Me.tb500.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb50
        '
        Me.tb50.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb50.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb50.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb50.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb50.Location = New System.Drawing.Point(106, 360)
        Me.tb50.Name = "tb50"
        Me.tb50.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50.NumericOnly = True
        Me.tb50.Size = New System.Drawing.Size(77, 28)
        Me.tb50.TabIndex = 7
        Me.tb50.Text = "0"
        Me.tb50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb100
        '
        Me.tb100.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb100.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb100.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb100.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb100.Location = New System.Drawing.Point(106, 313)
        Me.tb100.Name = "tb100"
        Me.tb100.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100.NumericOnly = True
        Me.tb100.Size = New System.Drawing.Size(77, 28)
        Me.tb100.TabIndex = 6
        Me.tb100.Text = "0"
        Me.tb100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.lbl50000)
        Me.GroupBox1.Controls.Add(Me.tb50000)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH10)
        Me.GroupBox1.Controls.Add(Me.lbl10)
        Me.GroupBox1.Controls.Add(Me.tb10)
        Me.GroupBox1.Controls.Add(Me.lbl5000)
        Me.GroupBox1.Controls.Add(Me.tb50)
        Me.GroupBox1.Controls.Add(Me.lbl50)
        Me.GroupBox1.Controls.Add(Me.tb100)
        Me.GroupBox1.Controls.Add(Me.lbl100)
        Me.GroupBox1.Controls.Add(Me.lbl500)
        Me.GroupBox1.Controls.Add(Me.tb5000)
        Me.GroupBox1.Controls.Add(Me.lbl1000)
        Me.GroupBox1.Controls.Add(Me.tb500)
        Me.GroupBox1.Controls.Add(Me.lbl10000)
        Me.GroupBox1.Controls.Add(Me.tb1000)
        Me.GroupBox1.Controls.Add(Me.lbl100000)
        Me.GroupBox1.Controls.Add(Me.tb100000)
        Me.GroupBox1.Controls.Add(Me.tb10000)
        Me.GroupBox1.Controls.Add(Me.lblCashGum)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH9)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH8)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH7)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH1)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH6)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH2)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH5)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH3)
        Me.GroupBox1.Controls.Add(Me.UcPanelTitleH4)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 509)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "   "
        '
        'lbl50000
        '
        Me.lbl50000.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl50000.ForeColor = System.Drawing.Color.Coral
        Me.lbl50000.Location = New System.Drawing.Point(198, 83)
        Me.lbl50000.Name = "lbl50000"
        Me.lbl50000.Size = New System.Drawing.Size(122, 23)
        Me.lbl50000.TabIndex = 34
        Me.lbl50000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb50000
        '
        Me.tb50000.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb50000.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb50000.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50000.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb50000.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50000.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb50000.Location = New System.Drawing.Point(106, 81)
        Me.tb50000.Name = "tb50000"
        Me.tb50000.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50000.NumericOnly = True
        Me.tb50000.Size = New System.Drawing.Size(77, 28)
        Me.tb50000.TabIndex = 1
        Me.tb50000.Text = "0"
        Me.tb50000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UcPanelTitleH10
        '
        Me.UcPanelTitleH10.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH10.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH10.Location = New System.Drawing.Point(17, 69)
        Me.UcPanelTitleH10.Name = "UcPanelTitleH10"
        Me.UcPanelTitleH10.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH10.TabIndex = 33
        Me.UcPanelTitleH10.TabStop = False
        Me.UcPanelTitleH10.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH10.TitleCenter = False
        Me.UcPanelTitleH10.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH10.TitleText = "50,000원권"
        Me.UcPanelTitleH10.TitleWidth = 80
        '
        'lbl10
        '
        Me.lbl10.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10.ForeColor = System.Drawing.Color.Coral
        Me.lbl10.Location = New System.Drawing.Point(198, 409)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(122, 23)
        Me.lbl10.TabIndex = 30
        Me.lbl10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb10
        '
        Me.tb10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb10.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb10.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb10.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb10.Location = New System.Drawing.Point(106, 407)
        Me.tb10.Name = "tb10"
        Me.tb10.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10.NumericOnly = True
        Me.tb10.Size = New System.Drawing.Size(77, 28)
        Me.tb10.TabIndex = 8
        Me.tb10.Text = "0"
        Me.tb10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl5000
        '
        Me.lbl5000.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5000.ForeColor = System.Drawing.Color.Coral
        Me.lbl5000.Location = New System.Drawing.Point(198, 174)
        Me.lbl5000.Name = "lbl5000"
        Me.lbl5000.Size = New System.Drawing.Size(122, 23)
        Me.lbl5000.TabIndex = 29
        Me.lbl5000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl50
        '
        Me.lbl50.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl50.ForeColor = System.Drawing.Color.Coral
        Me.lbl50.Location = New System.Drawing.Point(198, 362)
        Me.lbl50.Name = "lbl50"
        Me.lbl50.Size = New System.Drawing.Size(122, 23)
        Me.lbl50.TabIndex = 29
        Me.lbl50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl100
        '
        Me.lbl100.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl100.ForeColor = System.Drawing.Color.Coral
        Me.lbl100.Location = New System.Drawing.Point(198, 315)
        Me.lbl100.Name = "lbl100"
        Me.lbl100.Size = New System.Drawing.Size(122, 23)
        Me.lbl100.TabIndex = 28
        Me.lbl100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl500
        '
        Me.lbl500.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl500.ForeColor = System.Drawing.Color.Coral
        Me.lbl500.Location = New System.Drawing.Point(198, 268)
        Me.lbl500.Name = "lbl500"
        Me.lbl500.Size = New System.Drawing.Size(122, 23)
        Me.lbl500.TabIndex = 27
        Me.lbl500.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb5000
        '
        Me.tb5000.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb5000.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb5000.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb5000.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb5000.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb5000.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb5000.Location = New System.Drawing.Point(106, 172)
        Me.tb5000.Name = "tb5000"
        Me.tb5000.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb5000.NumericOnly = True
        Me.tb5000.Size = New System.Drawing.Size(77, 28)
        Me.tb5000.TabIndex = 3
        Me.tb5000.Text = "0"
        Me.tb5000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl1000
        '
        Me.lbl1000.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1000.ForeColor = System.Drawing.Color.Coral
        Me.lbl1000.Location = New System.Drawing.Point(198, 221)
        Me.lbl1000.Name = "lbl1000"
        Me.lbl1000.Size = New System.Drawing.Size(122, 23)
        Me.lbl1000.TabIndex = 26
        Me.lbl1000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl10000
        '
        Me.lbl10000.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10000.ForeColor = System.Drawing.Color.Coral
        Me.lbl10000.Location = New System.Drawing.Point(198, 129)
        Me.lbl10000.Name = "lbl10000"
        Me.lbl10000.Size = New System.Drawing.Size(122, 23)
        Me.lbl10000.TabIndex = 25
        Me.lbl10000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb1000
        '
        Me.tb1000.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb1000.FocusedBackColor = System.Drawing.SystemColors.Info
        Me.tb1000.FocusedFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb1000.FocusedForeColor = System.Drawing.Color.Blue
        Me.tb1000.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb1000.ForeColor = System.Drawing.Color.SteelBlue
        Me.tb1000.Location = New System.Drawing.Point(106, 219)
        Me.tb1000.Name = "tb1000"
        Me.tb1000.NormalFont = New System.Drawing.Font("굴림체", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb1000.NumericOnly = True
        Me.tb1000.Size = New System.Drawing.Size(77, 28)
        Me.tb1000.TabIndex = 4
        Me.tb1000.Text = "0"
        Me.tb1000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl100000
        '
        Me.lbl100000.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl100000.ForeColor = System.Drawing.Color.Coral
        Me.lbl100000.Location = New System.Drawing.Point(198, 34)
        Me.lbl100000.Name = "lbl100000"
        Me.lbl100000.Size = New System.Drawing.Size(122, 23)
        Me.lbl100000.TabIndex = 24
        Me.lbl100000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCashGum
        '
        Me.lblCashGum.BackColor = System.Drawing.Color.White
        Me.lblCashGum.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashGum.Location = New System.Drawing.Point(184, 461)
        Me.lblCashGum.Name = "lblCashGum"
        Me.lblCashGum.Size = New System.Drawing.Size(127, 23)
        Me.lblCashGum.TabIndex = 31
        Me.lblCashGum.Text = "999,999,999원"
        Me.lblCashGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UcPanelTitleH9
        '
        Me.UcPanelTitleH9.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH9.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH9.Location = New System.Drawing.Point(15, 444)
        Me.UcPanelTitleH9.Name = "UcPanelTitleH9"
        Me.UcPanelTitleH9.Size = New System.Drawing.Size(318, 56)
        Me.UcPanelTitleH9.TabIndex = 24
        Me.UcPanelTitleH9.TabStop = False
        Me.UcPanelTitleH9.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleH9.TitleCenter = False
        Me.UcPanelTitleH9.TitleFont = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH9.TitleText = "총   계"
        Me.UcPanelTitleH9.TitleWidth = 165
        '
        'UcPanelTitleH8
        '
        Me.UcPanelTitleH8.BkColor = ucPanelTitleH.eBkColor.Sub_Gray
        Me.UcPanelTitleH8.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH8.Location = New System.Drawing.Point(17, 160)
        Me.UcPanelTitleH8.Name = "UcPanelTitleH8"
        Me.UcPanelTitleH8.Size = New System.Drawing.Size(178, 50)
        Me.UcPanelTitleH8.TabIndex = 27
        Me.UcPanelTitleH8.TabStop = False
        Me.UcPanelTitleH8.TitleAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UcPanelTitleH8.TitleCenter = False
        Me.UcPanelTitleH8.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH8.TitleText = "5,000원권"
        Me.UcPanelTitleH8.TitleWidth = 80
        '
        'UcPanelTitleV1
        '
        Me.UcPanelTitleV1.BkColor = ucPanelTitleV.eBkColor.Sub_Gray
        Me.UcPanelTitleV1.Location = New System.Drawing.Point(789, 15)
        Me.UcPanelTitleV1.Name = "UcPanelTitleV1"
        Me.UcPanelTitleV1.Size = New System.Drawing.Size(169, 88)
        Me.UcPanelTitleV1.TabIndex = 34
        Me.UcPanelTitleV1.TabStop = False
        Me.UcPanelTitleV1.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleV1.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV1.TitleHeight = 40
        Me.UcPanelTitleV1.TitleText = "엑셀 저장"
        '
        'UcPanelTitleV3
        '
        Me.UcPanelTitleV3.BkColor = ucPanelTitleV.eBkColor.Sub_Gray
        Me.UcPanelTitleV3.Location = New System.Drawing.Point(789, 108)
        Me.UcPanelTitleV3.Name = "UcPanelTitleV3"
        Me.UcPanelTitleV3.Size = New System.Drawing.Size(169, 88)
        Me.UcPanelTitleV3.TabIndex = 35
        Me.UcPanelTitleV3.TabStop = False
        Me.UcPanelTitleV3.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleV3.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV3.TitleHeight = 40
        Me.UcPanelTitleV3.TitleText = "출력"
        '
        'UcPanelTitleV4
        '
        Me.UcPanelTitleV4.BkColor = ucPanelTitleV.eBkColor.Sub_Gray
        Me.UcPanelTitleV4.Location = New System.Drawing.Point(789, 202)
        Me.UcPanelTitleV4.Name = "UcPanelTitleV4"
        Me.UcPanelTitleV4.Size = New System.Drawing.Size(169, 88)
        Me.UcPanelTitleV4.TabIndex = 36
        Me.UcPanelTitleV4.TabStop = False
        Me.UcPanelTitleV4.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleV4.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV4.TitleHeight = 40
        Me.UcPanelTitleV4.TitleText = "닫기"
        '
        'btPrint
        '
        Me.btPrint.AlignCenter = True
        Me.btPrint.BackColor = System.Drawing.Color.White
        Me.btPrint.BKColor = System.Drawing.Color.White
        Me.btPrint.BorderColor = System.Drawing.Color.DarkBlue
        Me.btPrint.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btPrint.CaptionText = ""
        Me.btPrint.CaptionTextBottom = ""
        Me.btPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrint.Font = New System.Drawing.Font("굴림체", 10.0!)
        Me.btPrint.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrint.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btPrint.HColor = System.Drawing.Color.DodgerBlue
        Me.btPrint.Location = New System.Drawing.Point(787, 451)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.PlaySound = False
        Me.btPrint.RoundButton = True
        Me.btPrint.Size = New System.Drawing.Size(83, 61)
        Me.btPrint.SoundFile = "..\Wav\yes.wav"
        Me.btPrint.TabIndex = 38
        Me.btPrint.TabStop = False
        Me.btPrint.TopGradientColor = System.Drawing.Color.White
        Me.btPrint.Value = ""
        '
        'tbMagam
        '
        Me.tbMagam.BackColor = System.Drawing.Color.White
        Me.tbMagam.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMagam.Location = New System.Drawing.Point(809, 63)
        Me.tbMagam.Name = "tbMagam"
        Me.tbMagam.Size = New System.Drawing.Size(127, 23)
        Me.tbMagam.TabIndex = 32
        Me.tbMagam.Text = "999,999,999원"
        Me.tbMagam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNowCash
        '
        Me.lblNowCash.BackColor = System.Drawing.Color.White
        Me.lblNowCash.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNowCash.Location = New System.Drawing.Point(809, 156)
        Me.lblNowCash.Name = "lblNowCash"
        Me.lblNowCash.Size = New System.Drawing.Size(127, 23)
        Me.lblNowCash.TabIndex = 39
        Me.lblNowCash.Text = "999,999,999원"
        Me.lblNowCash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(809, 250)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 23)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "999,999,999원"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMagamList
        '
        Me.tbMagamList.BackColor = System.Drawing.Color.White
        Me.tbMagamList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbMagamList.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMagamList.ForeColor = System.Drawing.Color.Black
        Me.tbMagamList.Location = New System.Drawing.Point(422, 67)
        Me.tbMagamList.Multiline = True
        Me.tbMagamList.Name = "tbMagamList"
        Me.tbMagamList.ReadOnly = True
        Me.tbMagamList.Size = New System.Drawing.Size(324, 402)
        Me.tbMagamList.TabIndex = 41
        Me.tbMagamList.TabStop = False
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
        Me.btClose.Font = New System.Drawing.Font("굴림체", 10.0!)
        Me.btClose.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btClose.HColor = System.Drawing.Color.DodgerBlue
        Me.btClose.Location = New System.Drawing.Point(872, 451)
        Me.btClose.Name = "btClose"
        Me.btClose.PlaySound = False
        Me.btClose.RoundButton = True
        Me.btClose.Size = New System.Drawing.Size(83, 61)
        Me.btClose.SoundFile = "..\Wav\no.wav"
        Me.btClose.TabIndex = 42
        Me.btClose.TabStop = False
        Me.btClose.TopGradientColor = System.Drawing.Color.White
        Me.btClose.Value = ""
        '
        'fmMagam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.BGColorGreen = False
        Me.ClientSize = New System.Drawing.Size(974, 530)
        Me.ControlBox = False
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.tbMagamList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblNowCash)
        Me.Controls.Add(Me.tbMagam)
        Me.Controls.Add(Me.btPrint)
        Me.Controls.Add(Me.UcPanelTitleV4)
        Me.Controls.Add(Me.UcPanelTitleV3)
        Me.Controls.Add(Me.UcPanelTitleV1)
        Me.Controls.Add(Me.UcPanelTitleV2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmMagam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "일마감"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UcPanelTitleV2 As VelnoLia.ucPanelTitleV
    Friend WithEvents UcPanelTitleH1 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleH2 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleH3 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleH4 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleH5 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleH6 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleH7 As VelnoLia.ucPanelTitleH
    Friend WithEvents tb100000 As VelnoLia.ucTextBoxE
    Friend WithEvents tb10000 As VelnoLia.ucTextBoxE
    Friend WithEvents tb500 As VelnoLia.ucTextBoxE
    Friend WithEvents tb50 As VelnoLia.ucTextBoxE
    Friend WithEvents tb100 As VelnoLia.ucTextBoxE
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl100000 As System.Windows.Forms.Label
    Friend WithEvents tb10 As VelnoLia.ucTextBoxE
    Friend WithEvents tb1000 As VelnoLia.ucTextBoxE
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lbl50 As System.Windows.Forms.Label
    Friend WithEvents lbl100 As System.Windows.Forms.Label
    Friend WithEvents lbl500 As System.Windows.Forms.Label
    Friend WithEvents lbl1000 As System.Windows.Forms.Label
    Friend WithEvents lbl10000 As System.Windows.Forms.Label
    Friend WithEvents lblCashGum As System.Windows.Forms.Label
    Friend WithEvents UcPanelTitleH8 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleH9 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleV1 As VelnoLia.ucPanelTitleV
    Friend WithEvents UcPanelTitleV3 As VelnoLia.ucPanelTitleV
    Friend WithEvents UcPanelTitleV4 As VelnoLia.ucPanelTitleV
    Friend WithEvents btPrint As VelnoLia.crystalButton
    Friend WithEvents tbMagam As System.Windows.Forms.Label
    Friend WithEvents lblNowCash As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl5000 As System.Windows.Forms.Label
    Friend WithEvents tb5000 As VelnoLia.ucTextBoxE
    Friend WithEvents tbMagamList As System.Windows.Forms.TextBox
    Friend WithEvents btClose As VelnoLia.crystalButton
    Friend WithEvents lbl50000 As System.Windows.Forms.Label
    Friend WithEvents tb50000 As VelnoLia.ucTextBoxE
    Friend WithEvents UcPanelTitleH10 As VelnoLia.ucPanelTitleH

End Class
