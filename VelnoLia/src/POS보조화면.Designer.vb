<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class POS보조화면
    Inherits ucMain

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lb검수일시 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb광고문 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btExit = New VelnoLia.crystalButton()
        Me.UcPanelTitleH2 = New VelnoLia.ucPanelTitleH()
        Me.UcPanelTitleV4 = New VelnoLia.ucPanelTitleV()
        Me.lblPanmeEa = New System.Windows.Forms.Label()
        Me.lblPanmeGum = New System.Windows.Forms.Label()
        Me.lblBanpumEa = New System.Windows.Forms.Label()
        Me.lblBanpumGum = New System.Windows.Forms.Label()
        Me.lblDcGum = New System.Windows.Forms.Label()
        Me.lblSumEa = New System.Windows.Forms.Label()
        Me.lblSumGum = New System.Windows.Forms.Label()
        Me.lb총계_제목 = New System.Windows.Forms.Label()
        Me.lb판매_제목 = New System.Windows.Forms.Label()
        Me.lb할인_제목 = New System.Windows.Forms.Label()
        Me.lb반품_제목 = New System.Windows.Forms.Label()
        Me.lbl고객상호 = New System.Windows.Forms.Label()
        Me.lblGTel = New System.Windows.Forms.Label()
        Me.lblGJuso = New System.Windows.Forms.Label()
        Me.dgvJunpo = New VelnoLia.ucDatagridviewL()
        Me.UcPanelTitleH4 = New VelnoLia.ucPanelTitleH()
        Me.lblTotGum = New System.Windows.Forms.Label()
        Me.web = New System.Windows.Forms.WebBrowser()
        CType(Me.dgvJunpo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb검수일시
        '
        Me.lb검수일시.AutoSize = True
        Me.lb검수일시.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lb검수일시.Font = New System.Drawing.Font("돋움체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb검수일시.ForeColor = System.Drawing.Color.Gold
        Me.lb검수일시.Location = New System.Drawing.Point(12, 15)
        Me.lb검수일시.Name = "lb검수일시"
        Me.lb검수일시.Size = New System.Drawing.Size(111, 15)
        Me.lb검수일시.TabIndex = 0
        Me.lb검수일시.Text = "오 늘 의  총 계"
        '
        'lb광고문
        '
        Me.lb광고문.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb광고문.AutoSize = True
        Me.lb광고문.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lb광고문.Font = New System.Drawing.Font("돋움체", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lb광고문.ForeColor = System.Drawing.Color.Black
        Me.lb광고문.Location = New System.Drawing.Point(19, 710)
        Me.lb광고문.Name = "lb광고문"
        Me.lb광고문.Size = New System.Drawing.Size(58, 15)
        Me.lb광고문.TabIndex = 167
        Me.lb광고문.Text = "Label1"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(783, 712)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(219, 13)
        Me.Label3.TabIndex = 425
        Me.Label3.Text = "한 의 원  장 비  1 6 9 번 ( 유니트운용중 )"
        '
        'btExit
        '
        Me.btExit.AlignCenter = True
        Me.btExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btExit.BackColor = System.Drawing.Color.White
        Me.btExit.BKColor = System.Drawing.Color.White
        Me.btExit.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.btExit.BottomGreadientColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.btExit.CaptionText = "닫기"
        Me.btExit.CaptionTextBottom = ""
        Me.btExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btExit.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExit.FontBottom = Nothing
        Me.btExit.ForeColorBottom = System.Drawing.Color.Empty
        Me.btExit.HColor = System.Drawing.Color.GreenYellow
        Me.btExit.Location = New System.Drawing.Point(982, 14)
        Me.btExit.Name = "btExit"
        Me.btExit.PlaySound = False
        Me.btExit.RoundButton = False
        Me.btExit.Size = New System.Drawing.Size(19, 19)
        Me.btExit.SoundFile = "C:\WINDOWS\Media\Windows XP 로그온.wav"
        Me.btExit.TabIndex = 427
        Me.btExit.TopGradientColor = System.Drawing.Color.White
        Me.btExit.Value = ""
        Me.btExit.Visible = False
        '
        'UcPanelTitleH2
        '
        Me.UcPanelTitleH2.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Main_Blue
        Me.UcPanelTitleH2.Location = New System.Drawing.Point(15, 153)
        Me.UcPanelTitleH2.Name = "UcPanelTitleH2"
        Me.UcPanelTitleH2.Size = New System.Drawing.Size(441, 131)
        Me.UcPanelTitleH2.TabIndex = 432
        Me.UcPanelTitleH2.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleH2.TitleCenter = False
        Me.UcPanelTitleH2.TitleFont = New System.Drawing.Font("돋움체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH2.TitleText = ""
        Me.UcPanelTitleH2.TitleWidth = 65
        '
        'UcPanelTitleV4
        '
        Me.UcPanelTitleV4.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Main_White
        Me.UcPanelTitleV4.ForeColor = System.Drawing.Color.DarkGreen
        Me.UcPanelTitleV4.Location = New System.Drawing.Point(15, 52)
        Me.UcPanelTitleV4.Name = "UcPanelTitleV4"
        Me.UcPanelTitleV4.Size = New System.Drawing.Size(441, 94)
        Me.UcPanelTitleV4.TabIndex = 433
        Me.UcPanelTitleV4.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleV4.TitleFont = New System.Drawing.Font("돋움체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV4.TitleHeight = 28
        Me.UcPanelTitleV4.TitleText = ""
        '
        'lblPanmeEa
        '
        Me.lblPanmeEa.BackColor = System.Drawing.Color.White
        Me.lblPanmeEa.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPanmeEa.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblPanmeEa.Location = New System.Drawing.Point(191, 176)
        Me.lblPanmeEa.Name = "lblPanmeEa"
        Me.lblPanmeEa.Size = New System.Drawing.Size(61, 15)
        Me.lblPanmeEa.TabIndex = 435
        Me.lblPanmeEa.Text = "0"
        Me.lblPanmeEa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPanmeGum
        '
        Me.lblPanmeGum.BackColor = System.Drawing.Color.White
        Me.lblPanmeGum.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPanmeGum.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblPanmeGum.Location = New System.Drawing.Point(306, 176)
        Me.lblPanmeGum.Name = "lblPanmeGum"
        Me.lblPanmeGum.Size = New System.Drawing.Size(109, 15)
        Me.lblPanmeGum.TabIndex = 434
        Me.lblPanmeGum.Text = "0"
        Me.lblPanmeGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBanpumEa
        '
        Me.lblBanpumEa.BackColor = System.Drawing.Color.White
        Me.lblBanpumEa.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBanpumEa.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblBanpumEa.Location = New System.Drawing.Point(191, 200)
        Me.lblBanpumEa.Name = "lblBanpumEa"
        Me.lblBanpumEa.Size = New System.Drawing.Size(61, 15)
        Me.lblBanpumEa.TabIndex = 437
        Me.lblBanpumEa.Text = "0"
        Me.lblBanpumEa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBanpumGum
        '
        Me.lblBanpumGum.BackColor = System.Drawing.Color.White
        Me.lblBanpumGum.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBanpumGum.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblBanpumGum.Location = New System.Drawing.Point(306, 200)
        Me.lblBanpumGum.Name = "lblBanpumGum"
        Me.lblBanpumGum.Size = New System.Drawing.Size(109, 15)
        Me.lblBanpumGum.TabIndex = 436
        Me.lblBanpumGum.Text = "0"
        Me.lblBanpumGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDcGum
        '
        Me.lblDcGum.BackColor = System.Drawing.Color.White
        Me.lblDcGum.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDcGum.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblDcGum.Location = New System.Drawing.Point(306, 224)
        Me.lblDcGum.Name = "lblDcGum"
        Me.lblDcGum.Size = New System.Drawing.Size(109, 15)
        Me.lblDcGum.TabIndex = 438
        Me.lblDcGum.Text = "0"
        Me.lblDcGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumEa
        '
        Me.lblSumEa.BackColor = System.Drawing.Color.White
        Me.lblSumEa.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumEa.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblSumEa.Location = New System.Drawing.Point(191, 247)
        Me.lblSumEa.Name = "lblSumEa"
        Me.lblSumEa.Size = New System.Drawing.Size(61, 15)
        Me.lblSumEa.TabIndex = 440
        Me.lblSumEa.Text = "0"
        Me.lblSumEa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumGum
        '
        Me.lblSumGum.BackColor = System.Drawing.Color.White
        Me.lblSumGum.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumGum.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblSumGum.Location = New System.Drawing.Point(306, 247)
        Me.lblSumGum.Name = "lblSumGum"
        Me.lblSumGum.Size = New System.Drawing.Size(109, 15)
        Me.lblSumGum.TabIndex = 439
        Me.lblSumGum.Text = "0"
        Me.lblSumGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb총계_제목
        '
        Me.lb총계_제목.BackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lb총계_제목.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb총계_제목.ForeColor = System.Drawing.Color.Black
        Me.lb총계_제목.Location = New System.Drawing.Point(33, 248)
        Me.lb총계_제목.Name = "lb총계_제목"
        Me.lb총계_제목.Size = New System.Drawing.Size(36, 15)
        Me.lb총계_제목.TabIndex = 444
        Me.lb총계_제목.Text = "총계"
        Me.lb총계_제목.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb판매_제목
        '
        Me.lb판매_제목.BackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lb판매_제목.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb판매_제목.ForeColor = System.Drawing.Color.Black
        Me.lb판매_제목.Location = New System.Drawing.Point(33, 176)
        Me.lb판매_제목.Name = "lb판매_제목"
        Me.lb판매_제목.Size = New System.Drawing.Size(36, 15)
        Me.lb판매_제목.TabIndex = 441
        Me.lb판매_제목.Text = "판매"
        Me.lb판매_제목.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb할인_제목
        '
        Me.lb할인_제목.BackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lb할인_제목.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb할인_제목.ForeColor = System.Drawing.Color.Black
        Me.lb할인_제목.Location = New System.Drawing.Point(33, 224)
        Me.lb할인_제목.Name = "lb할인_제목"
        Me.lb할인_제목.Size = New System.Drawing.Size(36, 15)
        Me.lb할인_제목.TabIndex = 443
        Me.lb할인_제목.Text = "할인"
        Me.lb할인_제목.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb반품_제목
        '
        Me.lb반품_제목.BackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lb반품_제목.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb반품_제목.ForeColor = System.Drawing.Color.Black
        Me.lb반품_제목.Location = New System.Drawing.Point(33, 200)
        Me.lb반품_제목.Name = "lb반품_제목"
        Me.lb반품_제목.Size = New System.Drawing.Size(36, 15)
        Me.lb반품_제목.TabIndex = 442
        Me.lb반품_제목.Text = "반품"
        Me.lb반품_제목.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl고객상호
        '
        Me.lbl고객상호.AutoSize = True
        Me.lbl고객상호.BackColor = System.Drawing.Color.White
        Me.lbl고객상호.Font = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbl고객상호.ForeColor = System.Drawing.Color.Black
        Me.lbl고객상호.Location = New System.Drawing.Point(28, 70)
        Me.lbl고객상호.Name = "lbl고객상호"
        Me.lbl고객상호.Size = New System.Drawing.Size(76, 16)
        Me.lbl고객상호.TabIndex = 445
        Me.lbl고객상호.Text = "고객상호"
        Me.lbl고객상호.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGTel
        '
        Me.lblGTel.AutoSize = True
        Me.lblGTel.BackColor = System.Drawing.Color.White
        Me.lblGTel.ForeColor = System.Drawing.Color.Black
        Me.lblGTel.Location = New System.Drawing.Point(30, 99)
        Me.lblGTel.Name = "lblGTel"
        Me.lblGTel.Size = New System.Drawing.Size(53, 12)
        Me.lblGTel.TabIndex = 446
        Me.lblGTel.Text = "전화번호"
        '
        'lblGJuso
        '
        Me.lblGJuso.AutoSize = True
        Me.lblGJuso.BackColor = System.Drawing.Color.White
        Me.lblGJuso.ForeColor = System.Drawing.Color.Black
        Me.lblGJuso.Location = New System.Drawing.Point(30, 119)
        Me.lblGJuso.Name = "lblGJuso"
        Me.lblGJuso.Size = New System.Drawing.Size(29, 12)
        Me.lblGJuso.TabIndex = 447
        Me.lblGJuso.Text = "주소"
        '
        'dgvJunpo
        '
        Me.dgvJunpo.AllowUserToAddRows = False
        Me.dgvJunpo.AllowUserToResizeColumns = False
        Me.dgvJunpo.AllowUserToResizeRows = False
        Me.dgvJunpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvJunpo.BackgroundColor = System.Drawing.Color.White
        Me.dgvJunpo.CausesValidation = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvJunpo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvJunpo.ColumnHeadersHeight = 28
        Me.dgvJunpo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJunpo.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvJunpo.EnableHeadersVisualStyles = False
        Me.dgvJunpo.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvJunpo.Location = New System.Drawing.Point(468, 56)
        Me.dgvJunpo.MultiSelect = False
        Me.dgvJunpo.Name = "dgvJunpo"
        Me.dgvJunpo.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvJunpo.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvJunpo.RowHeadersVisible = False
        Me.dgvJunpo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvJunpo.RowTemplate.Height = 28
        Me.dgvJunpo.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvJunpo.SelBackColorOnEnter = System.Drawing.Color.RoyalBlue
        Me.dgvJunpo.SelBackColorOnLeave = System.Drawing.Color.LightSkyBlue
        Me.dgvJunpo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJunpo.SelForeColorOnEnter = System.Drawing.Color.Yellow
        Me.dgvJunpo.SelForeColorOnLeave = System.Drawing.Color.Black
        Me.dgvJunpo.Size = New System.Drawing.Size(525, 633)
        Me.dgvJunpo.TabIndex = 450
        '
        'UcPanelTitleH4
        '
        Me.UcPanelTitleH4.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Main_Green
        Me.UcPanelTitleH4.ForeColor = System.Drawing.Color.DarkGreen
        Me.UcPanelTitleH4.Location = New System.Drawing.Point(15, 291)
        Me.UcPanelTitleH4.Name = "UcPanelTitleH4"
        Me.UcPanelTitleH4.Size = New System.Drawing.Size(441, 83)
        Me.UcPanelTitleH4.TabIndex = 451
        Me.UcPanelTitleH4.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UcPanelTitleH4.TitleCenter = False
        Me.UcPanelTitleH4.TitleFont = New System.Drawing.Font("돋움체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH4.TitleText = "총 금액"
        Me.UcPanelTitleH4.TitleWidth = 65
        '
        'lblTotGum
        '
        Me.lblTotGum.BackColor = System.Drawing.Color.White
        Me.lblTotGum.Font = New System.Drawing.Font("굴림", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotGum.ForeColor = System.Drawing.Color.Blue
        Me.lblTotGum.Location = New System.Drawing.Point(93, 307)
        Me.lblTotGum.Name = "lblTotGum"
        Me.lblTotGum.Size = New System.Drawing.Size(341, 54)
        Me.lblTotGum.TabIndex = 452
        Me.lblTotGum.Text = "0"
        Me.lblTotGum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'web
        '
        Me.web.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.web.IsWebBrowserContextMenuEnabled = False
        Me.web.Location = New System.Drawing.Point(22, 388)
        Me.web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web.Name = "web"
        Me.web.ScrollBarsEnabled = False
        Me.web.Size = New System.Drawing.Size(427, 301)
        Me.web.TabIndex = 453
        '
        'POS보조화면
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1014, 738)
        Me.Controls.Add(Me.web)
        Me.Controls.Add(Me.lblTotGum)
        Me.Controls.Add(Me.UcPanelTitleH4)
        Me.Controls.Add(Me.dgvJunpo)
        Me.Controls.Add(Me.lbl고객상호)
        Me.Controls.Add(Me.lblGTel)
        Me.Controls.Add(Me.lblGJuso)
        Me.Controls.Add(Me.lblPanmeEa)
        Me.Controls.Add(Me.lblPanmeGum)
        Me.Controls.Add(Me.lblBanpumEa)
        Me.Controls.Add(Me.lblBanpumGum)
        Me.Controls.Add(Me.lblDcGum)
        Me.Controls.Add(Me.lblSumEa)
        Me.Controls.Add(Me.lblSumGum)
        Me.Controls.Add(Me.lb총계_제목)
        Me.Controls.Add(Me.lb판매_제목)
        Me.Controls.Add(Me.lb할인_제목)
        Me.Controls.Add(Me.lb반품_제목)
        Me.Controls.Add(Me.UcPanelTitleV4)
        Me.Controls.Add(Me.UcPanelTitleH2)
        Me.Controls.Add(Me.btExit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lb광고문)
        Me.Controls.Add(Me.lb검수일시)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Height_Footer = 30
        Me.Height_Header = 40
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "POS보조화면"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "한의원 고객화면"
        CType(Me.dgvJunpo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb검수일시 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb광고문 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btExit As VelnoLia.crystalButton
    Friend WithEvents UcPanelTitleH2 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleV4 As VelnoLia.ucPanelTitleV
    Friend WithEvents lblPanmeEa As System.Windows.Forms.Label
    Friend WithEvents lblPanmeGum As System.Windows.Forms.Label
    Friend WithEvents lblBanpumEa As System.Windows.Forms.Label
    Friend WithEvents lblBanpumGum As System.Windows.Forms.Label
    Friend WithEvents lblDcGum As System.Windows.Forms.Label
    Friend WithEvents lblSumEa As System.Windows.Forms.Label
    Friend WithEvents lblSumGum As System.Windows.Forms.Label
    Friend WithEvents lb총계_제목 As System.Windows.Forms.Label
    Friend WithEvents lb판매_제목 As System.Windows.Forms.Label
    Friend WithEvents lb할인_제목 As System.Windows.Forms.Label
    Friend WithEvents lb반품_제목 As System.Windows.Forms.Label
    Friend WithEvents lbl고객상호 As System.Windows.Forms.Label
    Friend WithEvents lblGTel As System.Windows.Forms.Label
    Friend WithEvents lblGJuso As System.Windows.Forms.Label
    Friend WithEvents dgvJunpo As VelnoLia.ucDatagridviewL
    Friend WithEvents UcPanelTitleH4 As VelnoLia.ucPanelTitleH
    Friend WithEvents lblTotGum As System.Windows.Forms.Label
    Friend WithEvents web As System.Windows.Forms.WebBrowser
End Class
