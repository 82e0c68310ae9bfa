Partial Public Class fmDalteVelMain
    Inherits VelnoLia.ucMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UcPanelTitleV1 = New VelnoLia.ucPanelTitleV()
        Me.UcPanelTitleV2 = New VelnoLia.ucPanelTitleV()
        Me.pnInput = New VelnoLia.ucPanelTitleH()
        Me.dgvJunpo = New VelnoLia.ucDatagridviewL()
        Me.btItem15 = New VelnoLia.crystalButton()
        Me.btItem12 = New VelnoLia.crystalButton()
        Me.btItem09 = New VelnoLia.crystalButton()
        Me.btItem14 = New VelnoLia.crystalButton()
        Me.btItem11 = New VelnoLia.crystalButton()
        Me.btItem08 = New VelnoLia.crystalButton()
        Me.btItem13 = New VelnoLia.crystalButton()
        Me.btItem10 = New VelnoLia.crystalButton()
        Me.btItem07 = New VelnoLia.crystalButton()
        Me.btItem06 = New VelnoLia.crystalButton()
        Me.btItem05 = New VelnoLia.crystalButton()
        Me.btItem04 = New VelnoLia.crystalButton()
        Me.btItem03 = New VelnoLia.crystalButton()
        Me.btItem02 = New VelnoLia.crystalButton()
        Me.btItem01 = New VelnoLia.crystalButton()
        Me.lblPart = New System.Windows.Forms.Label()
        Me.lblItemPage = New System.Windows.Forms.Label()
        Me.btItemPrev품목이전 = New VelnoLia.crystalButton()
        Me.btItemNext품목다음 = New VelnoLia.crystalButton()
        Me.btPart06 = New VelnoLia.crystalButton()
        Me.btPart05 = New VelnoLia.crystalButton()
        Me.btpart04 = New VelnoLia.crystalButton()
        Me.btpart03 = New VelnoLia.crystalButton()
        Me.btPart02 = New VelnoLia.crystalButton()
        Me.btPart01 = New VelnoLia.crystalButton()
        Me.lblPartPage = New System.Windows.Forms.Label()
        Me.btPartNext대분류다음 = New VelnoLia.crystalButton()
        Me.btPartPrev대분류이전 = New VelnoLia.crystalButton()
        Me.UcPanelTitleH4 = New VelnoLia.ucPanelTitleH()
        Me.UcPanelTitleV4 = New VelnoLia.ucPanelTitleV()
        Me.lblNowDate = New System.Windows.Forms.Label()
        Me.lblPosName = New System.Windows.Forms.Label()
        Me.btMode = New VelnoLia.crystalButton()
        Me.lb합계메인 = New System.Windows.Forms.Label()
        Me.lblDcGum = New System.Windows.Forms.Label()
        Me.lblBanpumGum = New System.Windows.Forms.Label()
        Me.lblBanpumEa = New System.Windows.Forms.Label()
        Me.lblPanmeGum = New System.Windows.Forms.Label()
        Me.lblPanmeEa = New System.Windows.Forms.Label()
        Me.lblTitlePosName = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblNowTime = New System.Windows.Forms.Label()
        Me.tbItem = New System.Windows.Forms.TextBox()
        Me.lblGJuso = New System.Windows.Forms.Label()
        Me.lblGTel = New System.Windows.Forms.Label()
        Me.lbl고객상호 = New System.Windows.Forms.Label()
        Me.lb할인_제목 = New System.Windows.Forms.Label()
        Me.lb반품_제목 = New System.Windows.Forms.Label()
        Me.lb판매_제목 = New System.Windows.Forms.Label()
        Me.UcPanelTitleH1 = New VelnoLia.ucPanelTitleH()
        Me.btExit = New VelnoLia.crystalButton()
        Me.btMinimize = New VelnoLia.crystalButton()
        Me.btnFindItem = New VelnoLia.crystalButton()
        Me.btnFindGurae = New VelnoLia.crystalButton()
        Me.btPanmeList = New VelnoLia.crystalButton()
        Me.btBanpum = New VelnoLia.crystalButton()
        Me.btDown = New VelnoLia.crystalButton()
        Me.btUp = New VelnoLia.crystalButton()
        Me.bt지움 = New VelnoLia.crystalButton()
        Me.bt감소Ea = New VelnoLia.crystalButton()
        Me.bt증가Ea = New VelnoLia.crystalButton()
        Me.btPayCard = New VelnoLia.crystalButton()
        Me.btDrawer = New VelnoLia.crystalButton()
        Me.btPayEtc = New VelnoLia.crystalButton()
        Me.bt할인Per = New VelnoLia.crystalButton()
        Me.bt단가 = New VelnoLia.crystalButton()
        Me.bt할인Gum = New VelnoLia.crystalButton()
        Me.btWait = New VelnoLia.crystalButton()
        Me.btCls = New VelnoLia.crystalButton()
        Me.btnFind = New VelnoLia.crystalButton()
        Me.btBS = New VelnoLia.crystalButton()
        Me.bt0 = New VelnoLia.crystalButton()
        Me.bt1 = New VelnoLia.crystalButton()
        Me.bt2 = New VelnoLia.crystalButton()
        Me.bt3 = New VelnoLia.crystalButton()
        Me.bt4 = New VelnoLia.crystalButton()
        Me.bt5 = New VelnoLia.crystalButton()
        Me.bt6 = New VelnoLia.crystalButton()
        Me.bt1000 = New VelnoLia.crystalButton()
        Me.bt7 = New VelnoLia.crystalButton()
        Me.bt8 = New VelnoLia.crystalButton()
        Me.bt9 = New VelnoLia.crystalButton()
        Me.bt100 = New VelnoLia.crystalButton()
        Me.btnPayCash = New VelnoLia.crystalButton()
        Me.UcPanelTitleV3 = New VelnoLia.ucPanelTitleV()
        Me.PnButtons = New System.Windows.Forms.Panel()
        Me.pnItemButtons = New System.Windows.Forms.Panel()
        Me.pnDgvList = New System.Windows.Forms.Panel()
        Me.pnumGuraeInfo = New System.Windows.Forms.Panel()
        Me.pnumPanmeInfo = New System.Windows.Forms.Panel()
        Me.lblSumEa = New System.Windows.Forms.Label()
        Me.lblSumGum = New System.Windows.Forms.Label()
        Me.lb총계_제목 = New System.Windows.Forms.Label()
        Me.btnEnter = New VelnoLia.crystalButton()
        Me.pnbtUmNum = New System.Windows.Forms.Panel()
        Me.btum5 = New VelnoLia.crystalButton()
        Me.btum9 = New VelnoLia.crystalButton()
        Me.btum8 = New VelnoLia.crystalButton()
        Me.btumDanga = New VelnoLia.crystalButton()
        Me.btumDcGum = New VelnoLia.crystalButton()
        Me.btumDcPer = New VelnoLia.crystalButton()
        Me.btum7 = New VelnoLia.crystalButton()
        Me.btum6 = New VelnoLia.crystalButton()
        Me.btum4 = New VelnoLia.crystalButton()
        Me.btum3 = New VelnoLia.crystalButton()
        Me.btum2 = New VelnoLia.crystalButton()
        Me.btumIncEa = New VelnoLia.crystalButton()
        Me.btum1 = New VelnoLia.crystalButton()
        Me.btumDecEa = New VelnoLia.crystalButton()
        Me.btum0 = New VelnoLia.crystalButton()
        Me.btumBs = New VelnoLia.crystalButton()
        Me.btumEnter = New VelnoLia.crystalButton()
        Me.btumUp = New VelnoLia.crystalButton()
        Me.btumCls = New VelnoLia.crystalButton()
        Me.btumDown = New VelnoLia.crystalButton()
        Me.btumDel = New VelnoLia.crystalButton()
        Me.pnbtUmMenu = New System.Windows.Forms.Panel()
        Me.btumRecentGurae = New VelnoLia.crystalButton()
        Me.btumrecentItem = New VelnoLia.crystalButton()
        Me.btumNewPanme = New VelnoLia.crystalButton()
        Me.btumWait = New VelnoLia.crystalButton()
        Me.btumPayEtc = New VelnoLia.crystalButton()
        Me.btumBanPum = New VelnoLia.crystalButton()
        Me.btumPanmeList = New VelnoLia.crystalButton()
        Me.btumFindGurae = New VelnoLia.crystalButton()
        Me.btumFindItem = New VelnoLia.crystalButton()
        Me.btumMenu = New VelnoLia.crystalButton()
        Me.pnTotGum = New System.Windows.Forms.Panel()
        Me.pnumTextBox = New System.Windows.Forms.Panel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btRecentGurae = New VelnoLia.crystalButton()
        Me.btRecentItem = New VelnoLia.crystalButton()
        Me.bt메뉴 = New VelnoLia.crystalButton()
        Me.bt사원변경 = New VelnoLia.crystalButton()
        Me.btNewPanme = New VelnoLia.crystalButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt부가세 = New VelnoLia.crystalButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.pnDialog = New System.Windows.Forms.Panel()
        Me.lbldialog = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDangaMode = New System.Windows.Forms.Label()
        Me.lblInsertItem = New System.Windows.Forms.Label()
        Me.lblMiniPrt = New System.Windows.Forms.Label()
        Me.lblDrawer = New System.Windows.Forms.Label()
        Me.lb지점명 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UcPanelTitleV1.SuspendLayout()
        Me.UcPanelTitleV2.SuspendLayout()
        Me.pnInput.SuspendLayout()
        Me.UcPanelTitleH4.SuspendLayout()
        Me.UcPanelTitleV4.SuspendLayout()
        Me.UcPanelTitleH1.SuspendLayout()
        Me.UcPanelTitleV3.SuspendLayout()
        Me.PnButtons.SuspendLayout()
        Me.pnItemButtons.SuspendLayout()
        Me.pnDgvList.SuspendLayout()
        Me.pnumGuraeInfo.SuspendLayout()
        Me.pnumPanmeInfo.SuspendLayout()
        Me.pnbtUmNum.SuspendLayout()
        Me.pnbtUmMenu.SuspendLayout()
        Me.pnTotGum.SuspendLayout()
        Me.pnumTextBox.SuspendLayout()
        Me.pnDialog.SuspendLayout()
        CType(Me.dgvJunpo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UcPanelTitleV1
        '
        Me.UcPanelTitleV1.Controls.Add(Me.lblGJuso)
        Me.UcPanelTitleV1.Controls.Add(Me.lblGTel)
        Me.UcPanelTitleV1.Controls.Add(Me.lbl고객상호)
        Me.UcPanelTitleV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcPanelTitleV1.Name = "UcPanelTitleV1"
        Me.UcPanelTitleV1.Size = New System.Drawing.Size(280, 100)
        Me.UcPanelTitleV1.TabIndex = 0
        Me.UcPanelTitleV1.TitleText = "고객"
        '
        'UcPanelTitleV2
        '
        Me.UcPanelTitleV2.Controls.Add(Me.lb합계메인)
        Me.UcPanelTitleV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcPanelTitleV2.Name = "UcPanelTitleV2"
        Me.UcPanelTitleV2.Size = New System.Drawing.Size(350, 65)
        Me.UcPanelTitleV2.TabIndex = 1
        Me.UcPanelTitleV2.TitleText = "합계"
        '
        'pnInput
        '
        Me.pnInput.Controls.Add(Me.tbItem)
        Me.pnInput.Location = New System.Drawing.Point(85, 0)
        Me.pnInput.Name = "pnInput"
        Me.pnInput.Size = New System.Drawing.Size(195, 50)
        Me.pnInput.TabIndex = 2
        Me.pnInput.TitleText = "입력"
        Me.pnInput.TitleWidth = 40
        '
        'dgvJunpo
        '
        Me.dgvJunpo.AllowUserToAddRows = False
        Me.dgvJunpo.AllowUserToDeleteRows = False
        Me.dgvJunpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvJunpo.BackgroundColor = System.Drawing.Color.White
        Me.dgvJunpo.Location = New System.Drawing.Point(3, 32)
        Me.dgvJunpo.MultiSelect = False
        Me.dgvJunpo.Name = "dgvJunpo"
        Me.dgvJunpo.ReadOnly = True
        Me.dgvJunpo.RowHeadersVisible = False
        Me.dgvJunpo.RowTemplate.Height = 23
        Me.dgvJunpo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJunpo.Size = New System.Drawing.Size(634, 225)
        Me.dgvJunpo.TabIndex = 3
        '
        'btItem15
        '
        Me.btItem15.BKColor = System.Drawing.Color.White
        Me.btItem15.BorderColor = System.Drawing.Color.Gray
        Me.btItem15.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem15.CaptionText = ""
        Me.btItem15.CaptionTextBottom = ""
        Me.btItem15.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem15.Location = New System.Drawing.Point(244, 269)
        Me.btItem15.Name = "btItem15"
        Me.btItem15.Size = New System.Drawing.Size(104, 62)
        Me.btItem15.TabIndex = 4
        Me.btItem15.Value = ""
        '
        'btItem12
        '
        Me.btItem12.BKColor = System.Drawing.Color.White
        Me.btItem12.BorderColor = System.Drawing.Color.Gray
        Me.btItem12.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem12.CaptionText = ""
        Me.btItem12.CaptionTextBottom = ""
        Me.btItem12.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem12.Location = New System.Drawing.Point(244, 203)
        Me.btItem12.Name = "btItem12"
        Me.btItem12.Size = New System.Drawing.Size(104, 62)
        Me.btItem12.TabIndex = 5
        Me.btItem12.Value = ""
        '
        'btItem09
        '
        Me.btItem09.BKColor = System.Drawing.Color.White
        Me.btItem09.BorderColor = System.Drawing.Color.Gray
        Me.btItem09.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem09.CaptionText = ""
        Me.btItem09.CaptionTextBottom = ""
        Me.btItem09.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem09.Location = New System.Drawing.Point(244, 137)
        Me.btItem09.Name = "btItem09"
        Me.btItem09.Size = New System.Drawing.Size(104, 62)
        Me.btItem09.TabIndex = 6
        Me.btItem09.Value = ""
        '
        'btItem14
        '
        Me.btItem14.BKColor = System.Drawing.Color.White
        Me.btItem14.BorderColor = System.Drawing.Color.Gray
        Me.btItem14.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem14.CaptionText = ""
        Me.btItem14.CaptionTextBottom = ""
        Me.btItem14.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem14.Location = New System.Drawing.Point(136, 269)
        Me.btItem14.Name = "btItem14"
        Me.btItem14.Size = New System.Drawing.Size(104, 62)
        Me.btItem14.TabIndex = 7
        Me.btItem14.Value = ""
        '
        'btItem11
        '
        Me.btItem11.BKColor = System.Drawing.Color.White
        Me.btItem11.BorderColor = System.Drawing.Color.Gray
        Me.btItem11.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem11.CaptionText = ""
        Me.btItem11.CaptionTextBottom = ""
        Me.btItem11.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem11.Location = New System.Drawing.Point(136, 203)
        Me.btItem11.Name = "btItem11"
        Me.btItem11.Size = New System.Drawing.Size(104, 62)
        Me.btItem11.TabIndex = 8
        Me.btItem11.Value = ""
        '
        'btItem08
        '
        Me.btItem08.BKColor = System.Drawing.Color.White
        Me.btItem08.BorderColor = System.Drawing.Color.Gray
        Me.btItem08.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem08.CaptionText = ""
        Me.btItem08.CaptionTextBottom = ""
        Me.btItem08.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem08.Location = New System.Drawing.Point(136, 137)
        Me.btItem08.Name = "btItem08"
        Me.btItem08.Size = New System.Drawing.Size(104, 62)
        Me.btItem08.TabIndex = 9
        Me.btItem08.Value = ""
        '
        'btItem13
        '
        Me.btItem13.BKColor = System.Drawing.Color.White
        Me.btItem13.BorderColor = System.Drawing.Color.Gray
        Me.btItem13.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem13.CaptionText = ""
        Me.btItem13.CaptionTextBottom = ""
        Me.btItem13.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem13.Location = New System.Drawing.Point(28, 269)
        Me.btItem13.Name = "btItem13"
        Me.btItem13.Size = New System.Drawing.Size(104, 62)
        Me.btItem13.TabIndex = 10
        Me.btItem13.Value = ""
        '
        'btItem10
        '
        Me.btItem10.BKColor = System.Drawing.Color.White
        Me.btItem10.BorderColor = System.Drawing.Color.Gray
        Me.btItem10.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem10.CaptionText = ""
        Me.btItem10.CaptionTextBottom = ""
        Me.btItem10.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem10.Location = New System.Drawing.Point(28, 203)
        Me.btItem10.Name = "btItem10"
        Me.btItem10.Size = New System.Drawing.Size(104, 62)
        Me.btItem10.TabIndex = 11
        Me.btItem10.Value = ""
        '
        'btItem07
        '
        Me.btItem07.BKColor = System.Drawing.Color.White
        Me.btItem07.BorderColor = System.Drawing.Color.Gray
        Me.btItem07.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem07.CaptionText = ""
        Me.btItem07.CaptionTextBottom = ""
        Me.btItem07.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem07.Location = New System.Drawing.Point(28, 137)
        Me.btItem07.Name = "btItem07"
        Me.btItem07.Size = New System.Drawing.Size(104, 62)
        Me.btItem07.TabIndex = 12
        Me.btItem07.Value = ""
        '
        'btItem06
        '
        Me.btItem06.BKColor = System.Drawing.Color.White
        Me.btItem06.BorderColor = System.Drawing.Color.Gray
        Me.btItem06.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem06.CaptionText = ""
        Me.btItem06.CaptionTextBottom = ""
        Me.btItem06.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem06.Location = New System.Drawing.Point(244, 71)
        Me.btItem06.Name = "btItem06"
        Me.btItem06.Size = New System.Drawing.Size(104, 62)
        Me.btItem06.TabIndex = 13
        Me.btItem06.Value = ""
        '
        'btItem05
        '
        Me.btItem05.BKColor = System.Drawing.Color.White
        Me.btItem05.BorderColor = System.Drawing.Color.Gray
        Me.btItem05.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem05.CaptionText = ""
        Me.btItem05.CaptionTextBottom = ""
        Me.btItem05.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem05.Location = New System.Drawing.Point(136, 71)
        Me.btItem05.Name = "btItem05"
        Me.btItem05.Size = New System.Drawing.Size(104, 62)
        Me.btItem05.TabIndex = 14
        Me.btItem05.Value = ""
        '
        'btItem04
        '
        Me.btItem04.BKColor = System.Drawing.Color.White
        Me.btItem04.BorderColor = System.Drawing.Color.Gray
        Me.btItem04.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem04.CaptionText = ""
        Me.btItem04.CaptionTextBottom = ""
        Me.btItem04.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem04.Location = New System.Drawing.Point(28, 71)
        Me.btItem04.Name = "btItem04"
        Me.btItem04.Size = New System.Drawing.Size(104, 62)
        Me.btItem04.TabIndex = 15
        Me.btItem04.Value = ""
        '
        'btItem03
        '
        Me.btItem03.BKColor = System.Drawing.Color.White
        Me.btItem03.BorderColor = System.Drawing.Color.Gray
        Me.btItem03.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem03.CaptionText = ""
        Me.btItem03.CaptionTextBottom = ""
        Me.btItem03.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem03.Location = New System.Drawing.Point(244, 5)
        Me.btItem03.Name = "btItem03"
        Me.btItem03.Size = New System.Drawing.Size(104, 62)
        Me.btItem03.TabIndex = 16
        Me.btItem03.Value = ""
        '
        'btItem02
        '
        Me.btItem02.BKColor = System.Drawing.Color.White
        Me.btItem02.BorderColor = System.Drawing.Color.Gray
        Me.btItem02.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem02.CaptionText = ""
        Me.btItem02.CaptionTextBottom = ""
        Me.btItem02.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem02.Location = New System.Drawing.Point(136, 5)
        Me.btItem02.Name = "btItem02"
        Me.btItem02.Size = New System.Drawing.Size(104, 62)
        Me.btItem02.TabIndex = 17
        Me.btItem02.Value = ""
        '
        'btItem01
        '
        Me.btItem01.BKColor = System.Drawing.Color.White
        Me.btItem01.BorderColor = System.Drawing.Color.Gray
        Me.btItem01.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItem01.CaptionText = ""
        Me.btItem01.CaptionTextBottom = ""
        Me.btItem01.HColor = System.Drawing.Color.DodgerBlue
        Me.btItem01.Location = New System.Drawing.Point(28, 5)
        Me.btItem01.Name = "btItem01"
        Me.btItem01.Size = New System.Drawing.Size(104, 62)
        Me.btItem01.TabIndex = 18
        Me.btItem01.Value = ""
        '
        'lblPart
        '
        Me.lblPart.Location = New System.Drawing.Point(90, 112)
        Me.lblPart.Name = "lblPart"
        Me.lblPart.Size = New System.Drawing.Size(120, 32)
        Me.lblPart.TabIndex = 19
        Me.lblPart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItemPage
        '
        Me.lblItemPage.Location = New System.Drawing.Point(132, 340)
        Me.lblItemPage.Name = "lblItemPage"
        Me.lblItemPage.Size = New System.Drawing.Size(90, 36)
        Me.lblItemPage.TabIndex = 20
        Me.lblItemPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btItemPrev품목이전
        '
        Me.btItemPrev품목이전.BKColor = System.Drawing.Color.White
        Me.btItemPrev품목이전.BorderColor = System.Drawing.Color.Gray
        Me.btItemPrev품목이전.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItemPrev품목이전.CaptionText = "◀ 이전"
        Me.btItemPrev품목이전.CaptionTextBottom = ""
        Me.btItemPrev품목이전.HColor = System.Drawing.Color.DodgerBlue
        Me.btItemPrev품목이전.Location = New System.Drawing.Point(28, 340)
        Me.btItemPrev품목이전.Name = "btItemPrev품목이전"
        Me.btItemPrev품목이전.Size = New System.Drawing.Size(100, 36)
        Me.btItemPrev품목이전.TabIndex = 21
        Me.btItemPrev품목이전.Value = ""
        '
        'btItemNext품목다음
        '
        Me.btItemNext품목다음.BKColor = System.Drawing.Color.White
        Me.btItemNext품목다음.BorderColor = System.Drawing.Color.Gray
        Me.btItemNext품목다음.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btItemNext품목다음.CaptionText = "다음 ▶"
        Me.btItemNext품목다음.CaptionTextBottom = ""
        Me.btItemNext품목다음.HColor = System.Drawing.Color.DodgerBlue
        Me.btItemNext품목다음.Location = New System.Drawing.Point(226, 340)
        Me.btItemNext품목다음.Name = "btItemNext품목다음"
        Me.btItemNext품목다음.Size = New System.Drawing.Size(100, 36)
        Me.btItemNext품목다음.TabIndex = 22
        Me.btItemNext품목다음.Value = ""
        '
        'btPart06
        '
        Me.btPart06.BKColor = System.Drawing.Color.White
        Me.btPart06.BorderColor = System.Drawing.Color.Gray
        Me.btPart06.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPart06.CaptionText = ""
        Me.btPart06.CaptionTextBottom = ""
        Me.btPart06.HColor = System.Drawing.Color.DodgerBlue
        Me.btPart06.Location = New System.Drawing.Point(235, 72)
        Me.btPart06.Name = "btPart06"
        Me.btPart06.Size = New System.Drawing.Size(110, 36)
        Me.btPart06.TabIndex = 23
        Me.btPart06.Value = ""
        '
        'btPart05
        '
        Me.btPart05.BKColor = System.Drawing.Color.White
        Me.btPart05.BorderColor = System.Drawing.Color.Gray
        Me.btPart05.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPart05.CaptionText = ""
        Me.btPart05.CaptionTextBottom = ""
        Me.btPart05.HColor = System.Drawing.Color.DodgerBlue
        Me.btPart05.Location = New System.Drawing.Point(120, 72)
        Me.btPart05.Name = "btPart05"
        Me.btPart05.Size = New System.Drawing.Size(110, 36)
        Me.btPart05.TabIndex = 24
        Me.btPart05.Value = ""
        '
        'btpart04
        '
        Me.btpart04.BKColor = System.Drawing.Color.White
        Me.btpart04.BorderColor = System.Drawing.Color.Gray
        Me.btpart04.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btpart04.CaptionText = ""
        Me.btpart04.CaptionTextBottom = ""
        Me.btpart04.HColor = System.Drawing.Color.DodgerBlue
        Me.btpart04.Location = New System.Drawing.Point(5, 72)
        Me.btpart04.Name = "btpart04"
        Me.btpart04.Size = New System.Drawing.Size(110, 36)
        Me.btpart04.TabIndex = 25
        Me.btpart04.Value = ""
        '
        'btpart03
        '
        Me.btpart03.BKColor = System.Drawing.Color.White
        Me.btpart03.BorderColor = System.Drawing.Color.Gray
        Me.btpart03.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btpart03.CaptionText = ""
        Me.btpart03.CaptionTextBottom = ""
        Me.btpart03.HColor = System.Drawing.Color.DodgerBlue
        Me.btpart03.Location = New System.Drawing.Point(235, 32)
        Me.btpart03.Name = "btpart03"
        Me.btpart03.Size = New System.Drawing.Size(110, 36)
        Me.btpart03.TabIndex = 26
        Me.btpart03.Value = ""
        '
        'btPart02
        '
        Me.btPart02.BKColor = System.Drawing.Color.White
        Me.btPart02.BorderColor = System.Drawing.Color.Gray
        Me.btPart02.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPart02.CaptionText = ""
        Me.btPart02.CaptionTextBottom = ""
        Me.btPart02.HColor = System.Drawing.Color.DodgerBlue
        Me.btPart02.Location = New System.Drawing.Point(120, 32)
        Me.btPart02.Name = "btPart02"
        Me.btPart02.Size = New System.Drawing.Size(110, 36)
        Me.btPart02.TabIndex = 27
        Me.btPart02.Value = ""
        '
        'btPart01
        '
        Me.btPart01.BKColor = System.Drawing.Color.White
        Me.btPart01.BorderColor = System.Drawing.Color.Gray
        Me.btPart01.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPart01.CaptionText = ""
        Me.btPart01.CaptionTextBottom = ""
        Me.btPart01.HColor = System.Drawing.Color.DodgerBlue
        Me.btPart01.Location = New System.Drawing.Point(5, 32)
        Me.btPart01.Name = "btPart01"
        Me.btPart01.Size = New System.Drawing.Size(110, 36)
        Me.btPart01.TabIndex = 28
        Me.btPart01.Value = ""
        '
        'lblPartPage
        '
        Me.lblPartPage.Location = New System.Drawing.Point(215, 112)
        Me.lblPartPage.Name = "lblPartPage"
        Me.lblPartPage.Size = New System.Drawing.Size(50, 32)
        Me.lblPartPage.TabIndex = 29
        Me.lblPartPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btPartNext대분류다음
        '
        Me.btPartNext대분류다음.BKColor = System.Drawing.Color.White
        Me.btPartNext대분류다음.BorderColor = System.Drawing.Color.Gray
        Me.btPartNext대분류다음.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPartNext대분류다음.CaptionText = "▶"
        Me.btPartNext대분류다음.CaptionTextBottom = ""
        Me.btPartNext대분류다음.HColor = System.Drawing.Color.DodgerBlue
        Me.btPartNext대분류다음.Location = New System.Drawing.Point(270, 112)
        Me.btPartNext대분류다음.Name = "btPartNext대분류다음"
        Me.btPartNext대분류다음.Size = New System.Drawing.Size(80, 32)
        Me.btPartNext대분류다음.TabIndex = 30
        Me.btPartNext대분류다음.Value = ""
        '
        'btPartPrev대분류이전
        '
        Me.btPartPrev대분류이전.BKColor = System.Drawing.Color.White
        Me.btPartPrev대분류이전.BorderColor = System.Drawing.Color.Gray
        Me.btPartPrev대분류이전.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPartPrev대분류이전.CaptionText = "◀"
        Me.btPartPrev대분류이전.CaptionTextBottom = ""
        Me.btPartPrev대분류이전.HColor = System.Drawing.Color.DodgerBlue
        Me.btPartPrev대분류이전.Location = New System.Drawing.Point(5, 112)
        Me.btPartPrev대분류이전.Name = "btPartPrev대분류이전"
        Me.btPartPrev대분류이전.Size = New System.Drawing.Size(80, 32)
        Me.btPartPrev대분류이전.TabIndex = 31
        Me.btPartPrev대분류이전.Value = ""
        '
        'UcPanelTitleH4
        '
        Me.UcPanelTitleH4.Controls.Add(Me.btItem15)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem12)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem09)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem14)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem11)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem08)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem13)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem10)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem07)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem06)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem05)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem04)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem03)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem02)
        Me.UcPanelTitleH4.Controls.Add(Me.btItem01)
        Me.UcPanelTitleH4.Controls.Add(Me.lblItemPage)
        Me.UcPanelTitleH4.Controls.Add(Me.btItemPrev품목이전)
        Me.UcPanelTitleH4.Controls.Add(Me.btItemNext품목다음)
        Me.UcPanelTitleH4.Location = New System.Drawing.Point(0, 155)
        Me.UcPanelTitleH4.Name = "UcPanelTitleH4"
        Me.UcPanelTitleH4.Size = New System.Drawing.Size(354, 405)
        Me.UcPanelTitleH4.TabIndex = 32
        Me.UcPanelTitleH4.TitleText = "품목"
        Me.UcPanelTitleH4.TitleWidth = 24
        '
        'UcPanelTitleV4
        '
        Me.UcPanelTitleV4.Controls.Add(Me.lblPart)
        Me.UcPanelTitleV4.Controls.Add(Me.btPart06)
        Me.UcPanelTitleV4.Controls.Add(Me.btPart05)
        Me.UcPanelTitleV4.Controls.Add(Me.btpart04)
        Me.UcPanelTitleV4.Controls.Add(Me.btpart03)
        Me.UcPanelTitleV4.Controls.Add(Me.btPart02)
        Me.UcPanelTitleV4.Controls.Add(Me.btPart01)
        Me.UcPanelTitleV4.Controls.Add(Me.lblPartPage)
        Me.UcPanelTitleV4.Controls.Add(Me.btPartNext대분류다음)
        Me.UcPanelTitleV4.Controls.Add(Me.btPartPrev대분류이전)
        Me.UcPanelTitleV4.Location = New System.Drawing.Point(0, 0)
        Me.UcPanelTitleV4.Name = "UcPanelTitleV4"
        Me.UcPanelTitleV4.Size = New System.Drawing.Size(354, 150)
        Me.UcPanelTitleV4.TabIndex = 33
        Me.UcPanelTitleV4.TitleText = "대분류"
        '
        'lblNowDate
        '
        Me.lblNowDate.Location = New System.Drawing.Point(655, 10)
        Me.lblNowDate.Name = "lblNowDate"
        Me.lblNowDate.Size = New System.Drawing.Size(100, 20)
        Me.lblNowDate.TabIndex = 34
        Me.lblNowDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPosName
        '
        Me.lblPosName.Location = New System.Drawing.Point(412, 10)
        Me.lblPosName.Name = "lblPosName"
        Me.lblPosName.Size = New System.Drawing.Size(110, 20)
        Me.lblPosName.TabIndex = 35
        Me.lblPosName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btMode
        '
        Me.btMode.BKColor = System.Drawing.Color.White
        Me.btMode.BorderColor = System.Drawing.Color.Gray
        Me.btMode.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btMode.CaptionText = "판매"
        Me.btMode.CaptionTextBottom = ""
        Me.btMode.HColor = System.Drawing.Color.DodgerBlue
        Me.btMode.Location = New System.Drawing.Point(0, 0)
        Me.btMode.Name = "btMode"
        Me.btMode.Size = New System.Drawing.Size(80, 50)
        Me.btMode.TabIndex = 36
        Me.btMode.Value = ""
        '
        'lb합계메인
        '
        Me.lb합계메인.Font = New System.Drawing.Font("굴림", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb합계메인.Location = New System.Drawing.Point(5, 31)
        Me.lb합계메인.Name = "lb합계메인"
        Me.lb합계메인.Size = New System.Drawing.Size(340, 32)
        Me.lb합계메인.TabIndex = 37
        Me.lb합계메인.Text = "0"
        Me.lb합계메인.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDcGum
        '
        Me.lblDcGum.Location = New System.Drawing.Point(165, 68)
        Me.lblDcGum.Name = "lblDcGum"
        Me.lblDcGum.Size = New System.Drawing.Size(110, 24)
        Me.lblDcGum.TabIndex = 38
        Me.lblDcGum.Text = "0"
        Me.lblDcGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBanpumGum
        '
        Me.lblBanpumGum.Location = New System.Drawing.Point(165, 38)
        Me.lblBanpumGum.Name = "lblBanpumGum"
        Me.lblBanpumGum.Size = New System.Drawing.Size(110, 24)
        Me.lblBanpumGum.TabIndex = 39
        Me.lblBanpumGum.Text = "0"
        Me.lblBanpumGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBanpumEa
        '
        Me.lblBanpumEa.Location = New System.Drawing.Point(105, 38)
        Me.lblBanpumEa.Name = "lblBanpumEa"
        Me.lblBanpumEa.Size = New System.Drawing.Size(55, 24)
        Me.lblBanpumEa.TabIndex = 40
        Me.lblBanpumEa.Text = "0"
        Me.lblBanpumEa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPanmeGum
        '
        Me.lblPanmeGum.Location = New System.Drawing.Point(165, 8)
        Me.lblPanmeGum.Name = "lblPanmeGum"
        Me.lblPanmeGum.Size = New System.Drawing.Size(110, 24)
        Me.lblPanmeGum.TabIndex = 41
        Me.lblPanmeGum.Text = "0"
        Me.lblPanmeGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPanmeEa
        '
        Me.lblPanmeEa.Location = New System.Drawing.Point(105, 8)
        Me.lblPanmeEa.Name = "lblPanmeEa"
        Me.lblPanmeEa.Size = New System.Drawing.Size(55, 24)
        Me.lblPanmeEa.TabIndex = 42
        Me.lblPanmeEa.Text = "0"
        Me.lblPanmeEa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitlePosName
        '
        Me.lblTitlePosName.Location = New System.Drawing.Point(330, 10)
        Me.lblTitlePosName.Name = "lblTitlePosName"
        Me.lblTitlePosName.Size = New System.Drawing.Size(78, 20)
        Me.lblTitlePosName.TabIndex = 43
        Me.lblTitlePosName.Text = "담당:"
        Me.lblTitlePosName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(10, 10)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(180, 20)
        Me.lblCompany.TabIndex = 44
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNowTime
        '
        Me.lblNowTime.Location = New System.Drawing.Point(760, 8)
        Me.lblNowTime.Name = "lblNowTime"
        Me.lblNowTime.Size = New System.Drawing.Size(136, 22)
        Me.lblNowTime.TabIndex = 45
        Me.lblNowTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbItem
        '
        Me.tbItem.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbItem.Location = New System.Drawing.Point(45, 12)
        Me.tbItem.Name = "tbItem"
        Me.tbItem.Size = New System.Drawing.Size(145, 26)
        Me.tbItem.TabIndex = 46
        '
        'lblGJuso
        '
        Me.lblGJuso.Location = New System.Drawing.Point(5, 76)
        Me.lblGJuso.Name = "lblGJuso"
        Me.lblGJuso.Size = New System.Drawing.Size(270, 20)
        Me.lblGJuso.TabIndex = 47
        Me.lblGJuso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGTel
        '
        Me.lblGTel.Location = New System.Drawing.Point(5, 55)
        Me.lblGTel.Name = "lblGTel"
        Me.lblGTel.Size = New System.Drawing.Size(270, 20)
        Me.lblGTel.TabIndex = 48
        Me.lblGTel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl고객상호
        '
        Me.lbl고객상호.Location = New System.Drawing.Point(5, 32)
        Me.lbl고객상호.Name = "lbl고객상호"
        Me.lbl고객상호.Size = New System.Drawing.Size(270, 22)
        Me.lbl고객상호.TabIndex = 49
        Me.lbl고객상호.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb할인_제목
        '
        Me.lb할인_제목.Location = New System.Drawing.Point(45, 68)
        Me.lb할인_제목.Name = "lb할인_제목"
        Me.lb할인_제목.Size = New System.Drawing.Size(55, 24)
        Me.lb할인_제목.TabIndex = 50
        Me.lb할인_제목.Text = "순매출"
        Me.lb할인_제목.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb반품_제목
        '
        Me.lb반품_제목.Location = New System.Drawing.Point(45, 38)
        Me.lb반품_제목.Name = "lb반품_제목"
        Me.lb반품_제목.Size = New System.Drawing.Size(55, 24)
        Me.lb반품_제목.TabIndex = 51
        Me.lb반품_제목.Text = "반품"
        Me.lb반품_제목.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb판매_제목
        '
        Me.lb판매_제목.Location = New System.Drawing.Point(45, 8)
        Me.lb판매_제목.Name = "lb판매_제목"
        Me.lb판매_제목.Size = New System.Drawing.Size(55, 24)
        Me.lb판매_제목.TabIndex = 52
        Me.lb판매_제목.Text = "판매"
        Me.lb판매_제목.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UcPanelTitleH1
        '
        Me.UcPanelTitleH1.Controls.Add(Me.lblDcGum)
        Me.UcPanelTitleH1.Controls.Add(Me.lblBanpumGum)
        Me.UcPanelTitleH1.Controls.Add(Me.lblBanpumEa)
        Me.UcPanelTitleH1.Controls.Add(Me.lblPanmeGum)
        Me.UcPanelTitleH1.Controls.Add(Me.lblPanmeEa)
        Me.UcPanelTitleH1.Controls.Add(Me.lb할인_제목)
        Me.UcPanelTitleH1.Controls.Add(Me.lb반품_제목)
        Me.UcPanelTitleH1.Controls.Add(Me.lb판매_제목)
        Me.UcPanelTitleH1.Controls.Add(Me.lblSumEa)
        Me.UcPanelTitleH1.Controls.Add(Me.lblSumGum)
        Me.UcPanelTitleH1.Controls.Add(Me.lb총계_제목)
        Me.UcPanelTitleH1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
        Me.UcPanelTitleH1.Size = New System.Drawing.Size(280, 135)
        Me.UcPanelTitleH1.TabIndex = 53
        Me.UcPanelTitleH1.TitleText = "매출"
        Me.UcPanelTitleH1.TitleWidth = 40
        '
        'btExit
        '
        Me.btExit.BKColor = System.Drawing.Color.White
        Me.btExit.BorderColor = System.Drawing.Color.Gray
        Me.btExit.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btExit.CaptionText = "X"
        Me.btExit.CaptionTextBottom = ""
        Me.btExit.HColor = System.Drawing.Color.DodgerBlue
        Me.btExit.Location = New System.Drawing.Point(981, 8)
        Me.btExit.Name = "btExit"
        Me.btExit.Size = New System.Drawing.Size(19, 19)
        Me.btExit.TabIndex = 54
        Me.btExit.Value = ""
        '
        'btMinimize
        '
        Me.btMinimize.BKColor = System.Drawing.Color.White
        Me.btMinimize.BorderColor = System.Drawing.Color.Gray
        Me.btMinimize.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btMinimize.CaptionText = "_"
        Me.btMinimize.CaptionTextBottom = ""
        Me.btMinimize.HColor = System.Drawing.Color.DodgerBlue
        Me.btMinimize.Location = New System.Drawing.Point(961, 8)
        Me.btMinimize.Name = "btMinimize"
        Me.btMinimize.Size = New System.Drawing.Size(19, 19)
        Me.btMinimize.TabIndex = 55
        Me.btMinimize.Value = ""
        '
        'btnFindItem
        '
        Me.btnFindItem.BKColor = System.Drawing.Color.White
        Me.btnFindItem.BorderColor = System.Drawing.Color.Gray
        Me.btnFindItem.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btnFindItem.CaptionText = "품목찾기"
        Me.btnFindItem.CaptionTextBottom = ""
        Me.btnFindItem.HColor = System.Drawing.Color.DodgerBlue
        Me.btnFindItem.Location = New System.Drawing.Point(2, 2)
        Me.btnFindItem.Name = "btnFindItem"
        Me.btnFindItem.Size = New System.Drawing.Size(48, 46)
        Me.btnFindItem.TabIndex = 56
        Me.btnFindItem.Value = ""
        '
        'btnFindGurae
        '
        Me.btnFindGurae.BKColor = System.Drawing.Color.White
        Me.btnFindGurae.BorderColor = System.Drawing.Color.Gray
        Me.btnFindGurae.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btnFindGurae.CaptionText = "고객찾기"
        Me.btnFindGurae.CaptionTextBottom = ""
        Me.btnFindGurae.HColor = System.Drawing.Color.DodgerBlue
        Me.btnFindGurae.Location = New System.Drawing.Point(52, 2)
        Me.btnFindGurae.Name = "btnFindGurae"
        Me.btnFindGurae.Size = New System.Drawing.Size(48, 46)
        Me.btnFindGurae.TabIndex = 57
        Me.btnFindGurae.Value = ""
        '
        'btPanmeList
        '
        Me.btPanmeList.BKColor = System.Drawing.Color.White
        Me.btPanmeList.BorderColor = System.Drawing.Color.Gray
        Me.btPanmeList.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPanmeList.CaptionText = "판매내역"
        Me.btPanmeList.CaptionTextBottom = ""
        Me.btPanmeList.HColor = System.Drawing.Color.DodgerBlue
        Me.btPanmeList.Location = New System.Drawing.Point(102, 2)
        Me.btPanmeList.Name = "btPanmeList"
        Me.btPanmeList.Size = New System.Drawing.Size(48, 46)
        Me.btPanmeList.TabIndex = 58
        Me.btPanmeList.Value = ""
        '
        'btBanpum
        '
        Me.btBanpum.BKColor = System.Drawing.Color.White
        Me.btBanpum.BorderColor = System.Drawing.Color.Gray
        Me.btBanpum.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btBanpum.CaptionText = "판매"
        Me.btBanpum.CaptionTextBottom = ""
        Me.btBanpum.HColor = System.Drawing.Color.DodgerBlue
        Me.btBanpum.Location = New System.Drawing.Point(152, 2)
        Me.btBanpum.Name = "btBanpum"
        Me.btBanpum.Size = New System.Drawing.Size(48, 46)
        Me.btBanpum.TabIndex = 59
        Me.btBanpum.Value = ""
        '
        'btDown
        '
        Me.btDown.BKColor = System.Drawing.Color.White
        Me.btDown.BorderColor = System.Drawing.Color.Gray
        Me.btDown.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btDown.CaptionText = "▼"
        Me.btDown.CaptionTextBottom = ""
        Me.btDown.HColor = System.Drawing.Color.DodgerBlue
        Me.btDown.Location = New System.Drawing.Point(252, 2)
        Me.btDown.Name = "btDown"
        Me.btDown.Size = New System.Drawing.Size(48, 46)
        Me.btDown.TabIndex = 60
        Me.btDown.Value = ""
        '
        'btUp
        '
        Me.btUp.BKColor = System.Drawing.Color.White
        Me.btUp.BorderColor = System.Drawing.Color.Gray
        Me.btUp.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btUp.CaptionText = "▲"
        Me.btUp.CaptionTextBottom = ""
        Me.btUp.HColor = System.Drawing.Color.DodgerBlue
        Me.btUp.Location = New System.Drawing.Point(202, 2)
        Me.btUp.Name = "btUp"
        Me.btUp.Size = New System.Drawing.Size(48, 46)
        Me.btUp.TabIndex = 61
        Me.btUp.Value = ""
        '
        'bt지움
        '
        Me.bt지움.BKColor = System.Drawing.Color.White
        Me.bt지움.BorderColor = System.Drawing.Color.Gray
        Me.bt지움.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt지움.CaptionText = "지움"
        Me.bt지움.CaptionTextBottom = ""
        Me.bt지움.HColor = System.Drawing.Color.DodgerBlue
        Me.bt지움.Location = New System.Drawing.Point(302, 2)
        Me.bt지움.Name = "bt지움"
        Me.bt지움.Size = New System.Drawing.Size(48, 46)
        Me.bt지움.TabIndex = 62
        Me.bt지움.Value = ""
        '
        'bt감소Ea
        '
        Me.bt감소Ea.BKColor = System.Drawing.Color.White
        Me.bt감소Ea.BorderColor = System.Drawing.Color.Gray
        Me.bt감소Ea.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt감소Ea.CaptionText = "수량-"
        Me.bt감소Ea.CaptionTextBottom = ""
        Me.bt감소Ea.HColor = System.Drawing.Color.DodgerBlue
        Me.bt감소Ea.Location = New System.Drawing.Point(352, 2)
        Me.bt감소Ea.Name = "bt감소Ea"
        Me.bt감소Ea.Size = New System.Drawing.Size(48, 46)
        Me.bt감소Ea.TabIndex = 63
        Me.bt감소Ea.Value = ""
        '
        'bt증가Ea
        '
        Me.bt증가Ea.BKColor = System.Drawing.Color.White
        Me.bt증가Ea.BorderColor = System.Drawing.Color.Gray
        Me.bt증가Ea.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt증가Ea.CaptionText = "수량+"
        Me.bt증가Ea.CaptionTextBottom = ""
        Me.bt증가Ea.HColor = System.Drawing.Color.DodgerBlue
        Me.bt증가Ea.Location = New System.Drawing.Point(402, 2)
        Me.bt증가Ea.Name = "bt증가Ea"
        Me.bt증가Ea.Size = New System.Drawing.Size(48, 46)
        Me.bt증가Ea.TabIndex = 64
        Me.bt증가Ea.Value = ""
        '
        'btPayCard
        '
        Me.btPayCard.BKColor = System.Drawing.Color.White
        Me.btPayCard.BorderColor = System.Drawing.Color.Gray
        Me.btPayCard.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPayCard.CaptionText = "카드"
        Me.btPayCard.CaptionTextBottom = ""
        Me.btPayCard.HColor = System.Drawing.Color.DodgerBlue
        Me.btPayCard.Location = New System.Drawing.Point(952, 2)
        Me.btPayCard.Name = "btPayCard"
        Me.btPayCard.Size = New System.Drawing.Size(48, 46)
        Me.btPayCard.TabIndex = 65
        Me.btPayCard.Value = ""
        '
        'btDrawer
        '
        Me.btDrawer.BKColor = System.Drawing.Color.White
        Me.btDrawer.BorderColor = System.Drawing.Color.Gray
        Me.btDrawer.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btDrawer.CaptionText = "서랍"
        Me.btDrawer.CaptionTextBottom = ""
        Me.btDrawer.HColor = System.Drawing.Color.DodgerBlue
        Me.btDrawer.Location = New System.Drawing.Point(852, 2)
        Me.btDrawer.Name = "btDrawer"
        Me.btDrawer.Size = New System.Drawing.Size(48, 46)
        Me.btDrawer.TabIndex = 66
        Me.btDrawer.Value = ""
        '
        'btPayEtc
        '
        Me.btPayEtc.BKColor = System.Drawing.Color.White
        Me.btPayEtc.BorderColor = System.Drawing.Color.Gray
        Me.btPayEtc.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btPayEtc.CaptionText = "기타"
        Me.btPayEtc.CaptionTextBottom = ""
        Me.btPayEtc.HColor = System.Drawing.Color.DodgerBlue
        Me.btPayEtc.Location = New System.Drawing.Point(2, 50)
        Me.btPayEtc.Name = "btPayEtc"
        Me.btPayEtc.Size = New System.Drawing.Size(48, 46)
        Me.btPayEtc.TabIndex = 67
        Me.btPayEtc.Value = ""
        '
        'bt할인Per
        '
        Me.bt할인Per.BKColor = System.Drawing.Color.White
        Me.bt할인Per.BorderColor = System.Drawing.Color.Gray
        Me.bt할인Per.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt할인Per.CaptionText = "율할인"
        Me.bt할인Per.CaptionTextBottom = ""
        Me.bt할인Per.HColor = System.Drawing.Color.DodgerBlue
        Me.bt할인Per.Location = New System.Drawing.Point(552, 2)
        Me.bt할인Per.Name = "bt할인Per"
        Me.bt할인Per.Size = New System.Drawing.Size(48, 46)
        Me.bt할인Per.TabIndex = 68
        Me.bt할인Per.Value = ""
        '
        'bt단가
        '
        Me.bt단가.BKColor = System.Drawing.Color.White
        Me.bt단가.BorderColor = System.Drawing.Color.Gray
        Me.bt단가.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt단가.CaptionText = "단가"
        Me.bt단가.CaptionTextBottom = ""
        Me.bt단가.HColor = System.Drawing.Color.DodgerBlue
        Me.bt단가.Location = New System.Drawing.Point(452, 2)
        Me.bt단가.Name = "bt단가"
        Me.bt단가.Size = New System.Drawing.Size(48, 46)
        Me.bt단가.TabIndex = 69
        Me.bt단가.Value = ""
        '
        'bt할인Gum
        '
        Me.bt할인Gum.BKColor = System.Drawing.Color.White
        Me.bt할인Gum.BorderColor = System.Drawing.Color.Gray
        Me.bt할인Gum.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt할인Gum.CaptionText = "금액할인"
        Me.bt할인Gum.CaptionTextBottom = ""
        Me.bt할인Gum.HColor = System.Drawing.Color.DodgerBlue
        Me.bt할인Gum.Location = New System.Drawing.Point(502, 2)
        Me.bt할인Gum.Name = "bt할인Gum"
        Me.bt할인Gum.Size = New System.Drawing.Size(48, 46)
        Me.bt할인Gum.TabIndex = 70
        Me.bt할인Gum.Value = ""
        '
        'btWait
        '
        Me.btWait.BKColor = System.Drawing.Color.White
        Me.btWait.BorderColor = System.Drawing.Color.Gray
        Me.btWait.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btWait.CaptionText = "보류"
        Me.btWait.CaptionTextBottom = ""
        Me.btWait.HColor = System.Drawing.Color.DodgerBlue
        Me.btWait.Location = New System.Drawing.Point(602, 2)
        Me.btWait.Name = "btWait"
        Me.btWait.Size = New System.Drawing.Size(48, 46)
        Me.btWait.TabIndex = 71
        Me.btWait.Value = ""
        '
        'btCls
        '
        Me.btCls.BKColor = System.Drawing.Color.White
        Me.btCls.BorderColor = System.Drawing.Color.Gray
        Me.btCls.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btCls.CaptionText = "C"
        Me.btCls.CaptionTextBottom = ""
        Me.btCls.HColor = System.Drawing.Color.DodgerBlue
        Me.btCls.Location = New System.Drawing.Point(652, 2)
        Me.btCls.Name = "btCls"
        Me.btCls.Size = New System.Drawing.Size(48, 46)
        Me.btCls.TabIndex = 72
        Me.btCls.Value = ""
        '
        'btnFind
        '
        Me.btnFind.BKColor = System.Drawing.Color.White
        Me.btnFind.BorderColor = System.Drawing.Color.Gray
        Me.btnFind.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btnFind.CaptionText = "찾기"
        Me.btnFind.CaptionTextBottom = ""
        Me.btnFind.HColor = System.Drawing.Color.DodgerBlue
        Me.btnFind.Location = New System.Drawing.Point(752, 2)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(48, 46)
        Me.btnFind.TabIndex = 73
        Me.btnFind.Value = ""
        '
        'btBS
        '
        Me.btBS.BKColor = System.Drawing.Color.White
        Me.btBS.BorderColor = System.Drawing.Color.Gray
        Me.btBS.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btBS.CaptionText = "←"
        Me.btBS.CaptionTextBottom = ""
        Me.btBS.HColor = System.Drawing.Color.DodgerBlue
        Me.btBS.Location = New System.Drawing.Point(702, 2)
        Me.btBS.Name = "btBS"
        Me.btBS.Size = New System.Drawing.Size(48, 46)
        Me.btBS.TabIndex = 74
        Me.btBS.Value = ""
        '
        'bt0
        '
        Me.bt0.BKColor = System.Drawing.Color.White
        Me.bt0.BorderColor = System.Drawing.Color.Gray
        Me.bt0.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt0.CaptionText = "0"
        Me.bt0.CaptionTextBottom = ""
        Me.bt0.HColor = System.Drawing.Color.DodgerBlue
        Me.bt0.Location = New System.Drawing.Point(502, 50)
        Me.bt0.Name = "bt0"
        Me.bt0.Size = New System.Drawing.Size(48, 46)
        Me.bt0.TabIndex = 75
        Me.bt0.Value = ""
        '
        'bt1
        '
        Me.bt1.BKColor = System.Drawing.Color.White
        Me.bt1.BorderColor = System.Drawing.Color.Gray
        Me.bt1.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt1.CaptionText = "1"
        Me.bt1.CaptionTextBottom = ""
        Me.bt1.HColor = System.Drawing.Color.DodgerBlue
        Me.bt1.Location = New System.Drawing.Point(352, 50)
        Me.bt1.Name = "bt1"
        Me.bt1.Size = New System.Drawing.Size(48, 46)
        Me.bt1.TabIndex = 76
        Me.bt1.Value = ""
        '
        'bt2
        '
        Me.bt2.BKColor = System.Drawing.Color.White
        Me.bt2.BorderColor = System.Drawing.Color.Gray
        Me.bt2.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt2.CaptionText = "2"
        Me.bt2.CaptionTextBottom = ""
        Me.bt2.HColor = System.Drawing.Color.DodgerBlue
        Me.bt2.Location = New System.Drawing.Point(402, 50)
        Me.bt2.Name = "bt2"
        Me.bt2.Size = New System.Drawing.Size(48, 46)
        Me.bt2.TabIndex = 77
        Me.bt2.Value = ""
        '
        'bt3
        '
        Me.bt3.BKColor = System.Drawing.Color.White
        Me.bt3.BorderColor = System.Drawing.Color.Gray
        Me.bt3.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt3.CaptionText = "3"
        Me.bt3.CaptionTextBottom = ""
        Me.bt3.HColor = System.Drawing.Color.DodgerBlue
        Me.bt3.Location = New System.Drawing.Point(452, 50)
        Me.bt3.Name = "bt3"
        Me.bt3.Size = New System.Drawing.Size(48, 46)
        Me.bt3.TabIndex = 78
        Me.bt3.Value = ""
        '
        'bt4
        '
        Me.bt4.BKColor = System.Drawing.Color.White
        Me.bt4.BorderColor = System.Drawing.Color.Gray
        Me.bt4.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt4.CaptionText = "4"
        Me.bt4.CaptionTextBottom = ""
        Me.bt4.HColor = System.Drawing.Color.DodgerBlue
        Me.bt4.Location = New System.Drawing.Point(202, 50)
        Me.bt4.Name = "bt4"
        Me.bt4.Size = New System.Drawing.Size(48, 46)
        Me.bt4.TabIndex = 79
        Me.bt4.Value = ""
        '
        'bt5
        '
        Me.bt5.BKColor = System.Drawing.Color.White
        Me.bt5.BorderColor = System.Drawing.Color.Gray
        Me.bt5.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt5.CaptionText = "5"
        Me.bt5.CaptionTextBottom = ""
        Me.bt5.HColor = System.Drawing.Color.DodgerBlue
        Me.bt5.Location = New System.Drawing.Point(252, 50)
        Me.bt5.Name = "bt5"
        Me.bt5.Size = New System.Drawing.Size(48, 46)
        Me.bt5.TabIndex = 80
        Me.bt5.Value = ""
        '
        'bt6
        '
        Me.bt6.BKColor = System.Drawing.Color.White
        Me.bt6.BorderColor = System.Drawing.Color.Gray
        Me.bt6.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt6.CaptionText = "6"
        Me.bt6.CaptionTextBottom = ""
        Me.bt6.HColor = System.Drawing.Color.DodgerBlue
        Me.bt6.Location = New System.Drawing.Point(302, 50)
        Me.bt6.Name = "bt6"
        Me.bt6.Size = New System.Drawing.Size(48, 46)
        Me.bt6.TabIndex = 81
        Me.bt6.Value = ""
        '
        'bt1000
        '
        Me.bt1000.BKColor = System.Drawing.Color.White
        Me.bt1000.BorderColor = System.Drawing.Color.Gray
        Me.bt1000.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt1000.CaptionText = "000"
        Me.bt1000.CaptionTextBottom = ""
        Me.bt1000.HColor = System.Drawing.Color.DodgerBlue
        Me.bt1000.Location = New System.Drawing.Point(602, 50)
        Me.bt1000.Name = "bt1000"
        Me.bt1000.Size = New System.Drawing.Size(48, 46)
        Me.bt1000.TabIndex = 82
        Me.bt1000.Value = ""
        '
        'bt7
        '
        Me.bt7.BKColor = System.Drawing.Color.White
        Me.bt7.BorderColor = System.Drawing.Color.Gray
        Me.bt7.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt7.CaptionText = "7"
        Me.bt7.CaptionTextBottom = ""
        Me.bt7.HColor = System.Drawing.Color.DodgerBlue
        Me.bt7.Location = New System.Drawing.Point(52, 50)
        Me.bt7.Name = "bt7"
        Me.bt7.Size = New System.Drawing.Size(48, 46)
        Me.bt7.TabIndex = 83
        Me.bt7.Value = ""
        '
        'bt8
        '
        Me.bt8.BKColor = System.Drawing.Color.White
        Me.bt8.BorderColor = System.Drawing.Color.Gray
        Me.bt8.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt8.CaptionText = "8"
        Me.bt8.CaptionTextBottom = ""
        Me.bt8.HColor = System.Drawing.Color.DodgerBlue
        Me.bt8.Location = New System.Drawing.Point(102, 50)
        Me.bt8.Name = "bt8"
        Me.bt8.Size = New System.Drawing.Size(48, 46)
        Me.bt8.TabIndex = 84
        Me.bt8.Value = ""
        '
        'bt9
        '
        Me.bt9.BKColor = System.Drawing.Color.White
        Me.bt9.BorderColor = System.Drawing.Color.Gray
        Me.bt9.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt9.CaptionText = "9"
        Me.bt9.CaptionTextBottom = ""
        Me.bt9.HColor = System.Drawing.Color.DodgerBlue
        Me.bt9.Location = New System.Drawing.Point(152, 50)
        Me.bt9.Name = "bt9"
        Me.bt9.Size = New System.Drawing.Size(48, 46)
        Me.bt9.TabIndex = 85
        Me.bt9.Value = ""
        '
        'bt100
        '
        Me.bt100.BKColor = System.Drawing.Color.White
        Me.bt100.BorderColor = System.Drawing.Color.Gray
        Me.bt100.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt100.CaptionText = "00"
        Me.bt100.CaptionTextBottom = ""
        Me.bt100.HColor = System.Drawing.Color.DodgerBlue
        Me.bt100.Location = New System.Drawing.Point(552, 50)
        Me.bt100.Name = "bt100"
        Me.bt100.Size = New System.Drawing.Size(48, 46)
        Me.bt100.TabIndex = 86
        Me.bt100.Value = ""
        '
        'btnPayCash
        '
        Me.btnPayCash.BKColor = System.Drawing.Color.White
        Me.btnPayCash.BorderColor = System.Drawing.Color.Gray
        Me.btnPayCash.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btnPayCash.CaptionText = "현금"
        Me.btnPayCash.CaptionTextBottom = ""
        Me.btnPayCash.HColor = System.Drawing.Color.DodgerBlue
        Me.btnPayCash.Location = New System.Drawing.Point(902, 2)
        Me.btnPayCash.Name = "btnPayCash"
        Me.btnPayCash.Size = New System.Drawing.Size(48, 46)
        Me.btnPayCash.TabIndex = 87
        Me.btnPayCash.Value = ""
        '
        'UcPanelTitleV3
        '
        Me.UcPanelTitleV3.Controls.Add(Me.dgvJunpo)
        Me.UcPanelTitleV3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcPanelTitleV3.Name = "UcPanelTitleV3"
        Me.UcPanelTitleV3.Size = New System.Drawing.Size(640, 260)
        Me.UcPanelTitleV3.TabIndex = 88
        Me.UcPanelTitleV3.TitleText = "판매내역"
        '
        'PnButtons
        '
        Me.PnButtons.Controls.Add(Me.btnFindItem)
        Me.PnButtons.Controls.Add(Me.btnFindGurae)
        Me.PnButtons.Controls.Add(Me.btPanmeList)
        Me.PnButtons.Controls.Add(Me.btBanpum)
        Me.PnButtons.Controls.Add(Me.btDown)
        Me.PnButtons.Controls.Add(Me.btUp)
        Me.PnButtons.Controls.Add(Me.bt지움)
        Me.PnButtons.Controls.Add(Me.bt감소Ea)
        Me.PnButtons.Controls.Add(Me.bt증가Ea)
        Me.PnButtons.Controls.Add(Me.btPayCard)
        Me.PnButtons.Controls.Add(Me.btDrawer)
        Me.PnButtons.Controls.Add(Me.btPayEtc)
        Me.PnButtons.Controls.Add(Me.bt할인Per)
        Me.PnButtons.Controls.Add(Me.bt단가)
        Me.PnButtons.Controls.Add(Me.bt할인Gum)
        Me.PnButtons.Controls.Add(Me.btWait)
        Me.PnButtons.Controls.Add(Me.btCls)
        Me.PnButtons.Controls.Add(Me.btnFind)
        Me.PnButtons.Controls.Add(Me.btBS)
        Me.PnButtons.Controls.Add(Me.bt0)
        Me.PnButtons.Controls.Add(Me.bt1)
        Me.PnButtons.Controls.Add(Me.bt2)
        Me.PnButtons.Controls.Add(Me.bt3)
        Me.PnButtons.Controls.Add(Me.bt4)
        Me.PnButtons.Controls.Add(Me.bt5)
        Me.PnButtons.Controls.Add(Me.bt6)
        Me.PnButtons.Controls.Add(Me.bt1000)
        Me.PnButtons.Controls.Add(Me.bt7)
        Me.PnButtons.Controls.Add(Me.bt8)
        Me.PnButtons.Controls.Add(Me.bt9)
        Me.PnButtons.Controls.Add(Me.bt100)
        Me.PnButtons.Controls.Add(Me.btnPayCash)
        Me.PnButtons.Controls.Add(Me.btnEnter)
        Me.PnButtons.Controls.Add(Me.btRecentGurae)
        Me.PnButtons.Controls.Add(Me.btRecentItem)
        Me.PnButtons.Controls.Add(Me.bt메뉴)
        Me.PnButtons.Controls.Add(Me.bt사원변경)
        Me.PnButtons.Controls.Add(Me.btNewPanme)
        Me.PnButtons.Controls.Add(Me.bt부가세)
        Me.PnButtons.Location = New System.Drawing.Point(10, 665)
        Me.PnButtons.Name = "PnButtons"
        Me.PnButtons.Size = New System.Drawing.Size(1004, 100)
        Me.PnButtons.TabIndex = 89
        '
        'pnItemButtons
        '
        Me.pnItemButtons.Controls.Add(Me.UcPanelTitleH4)
        Me.pnItemButtons.Controls.Add(Me.UcPanelTitleV4)
        Me.pnItemButtons.Location = New System.Drawing.Point(660, 40)
        Me.pnItemButtons.Name = "pnItemButtons"
        Me.pnItemButtons.Size = New System.Drawing.Size(354, 560)
        Me.pnItemButtons.TabIndex = 90
        '
        'pnDgvList
        '
        Me.pnDgvList.Controls.Add(Me.UcPanelTitleV3)
        Me.pnDgvList.Location = New System.Drawing.Point(10, 40)
        Me.pnDgvList.Name = "pnDgvList"
        Me.pnDgvList.Size = New System.Drawing.Size(640, 260)
        Me.pnDgvList.TabIndex = 91
        '
        'pnumGuraeInfo
        '
        Me.pnumGuraeInfo.Controls.Add(Me.UcPanelTitleV1)
        Me.pnumGuraeInfo.Location = New System.Drawing.Point(10, 500)
        Me.pnumGuraeInfo.Name = "pnumGuraeInfo"
        Me.pnumGuraeInfo.Size = New System.Drawing.Size(280, 100)
        Me.pnumGuraeInfo.TabIndex = 92
        '
        'pnumPanmeInfo
        '
        Me.pnumPanmeInfo.Controls.Add(Me.UcPanelTitleH1)
        Me.pnumPanmeInfo.Location = New System.Drawing.Point(10, 360)
        Me.pnumPanmeInfo.Name = "pnumPanmeInfo"
        Me.pnumPanmeInfo.Size = New System.Drawing.Size(280, 135)
        Me.pnumPanmeInfo.TabIndex = 93
        '
        'lblSumEa
        '
        Me.lblSumEa.Location = New System.Drawing.Point(105, 98)
        Me.lblSumEa.Name = "lblSumEa"
        Me.lblSumEa.Size = New System.Drawing.Size(55, 24)
        Me.lblSumEa.TabIndex = 94
        Me.lblSumEa.Text = "0"
        Me.lblSumEa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumGum
        '
        Me.lblSumGum.Location = New System.Drawing.Point(165, 98)
        Me.lblSumGum.Name = "lblSumGum"
        Me.lblSumGum.Size = New System.Drawing.Size(110, 24)
        Me.lblSumGum.TabIndex = 95
        Me.lblSumGum.Text = "0"
        Me.lblSumGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb총계_제목
        '
        Me.lb총계_제목.Location = New System.Drawing.Point(45, 98)
        Me.lb총계_제목.Name = "lb총계_제목"
        Me.lb총계_제목.Size = New System.Drawing.Size(55, 24)
        Me.lb총계_제목.TabIndex = 96
        Me.lb총계_제목.Text = "총매출"
        Me.lb총계_제목.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEnter
        '
        Me.btnEnter.BKColor = System.Drawing.Color.White
        Me.btnEnter.BorderColor = System.Drawing.Color.Gray
        Me.btnEnter.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btnEnter.CaptionText = "Enter"
        Me.btnEnter.CaptionTextBottom = ""
        Me.btnEnter.HColor = System.Drawing.Color.DodgerBlue
        Me.btnEnter.Location = New System.Drawing.Point(802, 2)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.Size = New System.Drawing.Size(48, 46)
        Me.btnEnter.TabIndex = 97
        Me.btnEnter.Value = ""
        '
        'pnbtUmNum
        '
        Me.pnbtUmNum.Controls.Add(Me.btum5)
        Me.pnbtUmNum.Controls.Add(Me.btum9)
        Me.pnbtUmNum.Controls.Add(Me.btum8)
        Me.pnbtUmNum.Controls.Add(Me.btumDanga)
        Me.pnbtUmNum.Controls.Add(Me.btumDcGum)
        Me.pnbtUmNum.Controls.Add(Me.btumDcPer)
        Me.pnbtUmNum.Controls.Add(Me.btum7)
        Me.pnbtUmNum.Controls.Add(Me.btum6)
        Me.pnbtUmNum.Controls.Add(Me.btum4)
        Me.pnbtUmNum.Controls.Add(Me.btum3)
        Me.pnbtUmNum.Controls.Add(Me.btum2)
        Me.pnbtUmNum.Controls.Add(Me.btumIncEa)
        Me.pnbtUmNum.Controls.Add(Me.btum1)
        Me.pnbtUmNum.Controls.Add(Me.btumDecEa)
        Me.pnbtUmNum.Controls.Add(Me.btum0)
        Me.pnbtUmNum.Controls.Add(Me.btumBs)
        Me.pnbtUmNum.Controls.Add(Me.btumEnter)
        Me.pnbtUmNum.Controls.Add(Me.btumUp)
        Me.pnbtUmNum.Controls.Add(Me.btumCls)
        Me.pnbtUmNum.Controls.Add(Me.btumDown)
        Me.pnbtUmNum.Controls.Add(Me.btumDel)
        Me.pnbtUmNum.Location = New System.Drawing.Point(300, 405)
        Me.pnbtUmNum.Name = "pnbtUmNum"
        Me.pnbtUmNum.Size = New System.Drawing.Size(350, 195)
        Me.pnbtUmNum.TabIndex = 98
        '
        'btum5
        '
        Me.btum5.BKColor = System.Drawing.Color.White
        Me.btum5.BorderColor = System.Drawing.Color.Gray
        Me.btum5.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum5.CaptionText = "5"
        Me.btum5.CaptionTextBottom = ""
        Me.btum5.HColor = System.Drawing.Color.DodgerBlue
        Me.btum5.Location = New System.Drawing.Point(50, 66)
        Me.btum5.Name = "btum5"
        Me.btum5.Size = New System.Drawing.Size(47, 62)
        Me.btum5.TabIndex = 99
        Me.btum5.Value = ""
        '
        'btum9
        '
        Me.btum9.BKColor = System.Drawing.Color.White
        Me.btum9.BorderColor = System.Drawing.Color.Gray
        Me.btum9.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum9.CaptionText = "9"
        Me.btum9.CaptionTextBottom = ""
        Me.btum9.HColor = System.Drawing.Color.DodgerBlue
        Me.btum9.Location = New System.Drawing.Point(99, 2)
        Me.btum9.Name = "btum9"
        Me.btum9.Size = New System.Drawing.Size(47, 62)
        Me.btum9.TabIndex = 100
        Me.btum9.Value = ""
        '
        'btum8
        '
        Me.btum8.BKColor = System.Drawing.Color.White
        Me.btum8.BorderColor = System.Drawing.Color.Gray
        Me.btum8.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum8.CaptionText = "8"
        Me.btum8.CaptionTextBottom = ""
        Me.btum8.HColor = System.Drawing.Color.DodgerBlue
        Me.btum8.Location = New System.Drawing.Point(50, 2)
        Me.btum8.Name = "btum8"
        Me.btum8.Size = New System.Drawing.Size(47, 62)
        Me.btum8.TabIndex = 101
        Me.btum8.Value = ""
        '
        'btumDanga
        '
        Me.btumDanga.BKColor = System.Drawing.Color.White
        Me.btumDanga.BorderColor = System.Drawing.Color.Gray
        Me.btumDanga.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumDanga.CaptionText = "단가"
        Me.btumDanga.CaptionTextBottom = ""
        Me.btumDanga.HColor = System.Drawing.Color.DodgerBlue
        Me.btumDanga.Location = New System.Drawing.Point(295, 2)
        Me.btumDanga.Name = "btumDanga"
        Me.btumDanga.Size = New System.Drawing.Size(47, 62)
        Me.btumDanga.TabIndex = 102
        Me.btumDanga.Value = ""
        '
        'btumDcGum
        '
        Me.btumDcGum.BKColor = System.Drawing.Color.White
        Me.btumDcGum.BorderColor = System.Drawing.Color.Gray
        Me.btumDcGum.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumDcGum.CaptionText = "금액할인"
        Me.btumDcGum.CaptionTextBottom = ""
        Me.btumDcGum.HColor = System.Drawing.Color.DodgerBlue
        Me.btumDcGum.Location = New System.Drawing.Point(295, 66)
        Me.btumDcGum.Name = "btumDcGum"
        Me.btumDcGum.Size = New System.Drawing.Size(47, 62)
        Me.btumDcGum.TabIndex = 103
        Me.btumDcGum.Value = ""
        '
        'btumDcPer
        '
        Me.btumDcPer.BKColor = System.Drawing.Color.White
        Me.btumDcPer.BorderColor = System.Drawing.Color.Gray
        Me.btumDcPer.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumDcPer.CaptionText = "율할인"
        Me.btumDcPer.CaptionTextBottom = ""
        Me.btumDcPer.HColor = System.Drawing.Color.DodgerBlue
        Me.btumDcPer.Location = New System.Drawing.Point(295, 130)
        Me.btumDcPer.Name = "btumDcPer"
        Me.btumDcPer.Size = New System.Drawing.Size(47, 62)
        Me.btumDcPer.TabIndex = 104
        Me.btumDcPer.Value = ""
        '
        'btum7
        '
        Me.btum7.BKColor = System.Drawing.Color.White
        Me.btum7.BorderColor = System.Drawing.Color.Gray
        Me.btum7.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum7.CaptionText = "7"
        Me.btum7.CaptionTextBottom = ""
        Me.btum7.HColor = System.Drawing.Color.DodgerBlue
        Me.btum7.Location = New System.Drawing.Point(1, 2)
        Me.btum7.Name = "btum7"
        Me.btum7.Size = New System.Drawing.Size(47, 62)
        Me.btum7.TabIndex = 105
        Me.btum7.Value = ""
        '
        'btum6
        '
        Me.btum6.BKColor = System.Drawing.Color.White
        Me.btum6.BorderColor = System.Drawing.Color.Gray
        Me.btum6.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum6.CaptionText = "6"
        Me.btum6.CaptionTextBottom = ""
        Me.btum6.HColor = System.Drawing.Color.DodgerBlue
        Me.btum6.Location = New System.Drawing.Point(99, 66)
        Me.btum6.Name = "btum6"
        Me.btum6.Size = New System.Drawing.Size(47, 62)
        Me.btum6.TabIndex = 106
        Me.btum6.Value = ""
        '
        'btum4
        '
        Me.btum4.BKColor = System.Drawing.Color.White
        Me.btum4.BorderColor = System.Drawing.Color.Gray
        Me.btum4.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum4.CaptionText = "4"
        Me.btum4.CaptionTextBottom = ""
        Me.btum4.HColor = System.Drawing.Color.DodgerBlue
        Me.btum4.Location = New System.Drawing.Point(1, 66)
        Me.btum4.Name = "btum4"
        Me.btum4.Size = New System.Drawing.Size(47, 62)
        Me.btum4.TabIndex = 107
        Me.btum4.Value = ""
        '
        'btum3
        '
        Me.btum3.BKColor = System.Drawing.Color.White
        Me.btum3.BorderColor = System.Drawing.Color.Gray
        Me.btum3.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum3.CaptionText = "3"
        Me.btum3.CaptionTextBottom = ""
        Me.btum3.HColor = System.Drawing.Color.DodgerBlue
        Me.btum3.Location = New System.Drawing.Point(99, 130)
        Me.btum3.Name = "btum3"
        Me.btum3.Size = New System.Drawing.Size(47, 62)
        Me.btum3.TabIndex = 108
        Me.btum3.Value = ""
        '
        'btum2
        '
        Me.btum2.BKColor = System.Drawing.Color.White
        Me.btum2.BorderColor = System.Drawing.Color.Gray
        Me.btum2.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum2.CaptionText = "2"
        Me.btum2.CaptionTextBottom = ""
        Me.btum2.HColor = System.Drawing.Color.DodgerBlue
        Me.btum2.Location = New System.Drawing.Point(50, 130)
        Me.btum2.Name = "btum2"
        Me.btum2.Size = New System.Drawing.Size(47, 62)
        Me.btum2.TabIndex = 109
        Me.btum2.Value = ""
        '
        'btumIncEa
        '
        Me.btumIncEa.BKColor = System.Drawing.Color.White
        Me.btumIncEa.BorderColor = System.Drawing.Color.Gray
        Me.btumIncEa.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumIncEa.CaptionText = "수량+"
        Me.btumIncEa.CaptionTextBottom = ""
        Me.btumIncEa.HColor = System.Drawing.Color.DodgerBlue
        Me.btumIncEa.Location = New System.Drawing.Point(197, 66)
        Me.btumIncEa.Name = "btumIncEa"
        Me.btumIncEa.Size = New System.Drawing.Size(47, 62)
        Me.btumIncEa.TabIndex = 110
        Me.btumIncEa.Value = ""
        '
        'btum1
        '
        Me.btum1.BKColor = System.Drawing.Color.White
        Me.btum1.BorderColor = System.Drawing.Color.Gray
        Me.btum1.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum1.CaptionText = "1"
        Me.btum1.CaptionTextBottom = ""
        Me.btum1.HColor = System.Drawing.Color.DodgerBlue
        Me.btum1.Location = New System.Drawing.Point(1, 130)
        Me.btum1.Name = "btum1"
        Me.btum1.Size = New System.Drawing.Size(47, 62)
        Me.btum1.TabIndex = 111
        Me.btum1.Value = ""
        '
        'btumDecEa
        '
        Me.btumDecEa.BKColor = System.Drawing.Color.White
        Me.btumDecEa.BorderColor = System.Drawing.Color.Gray
        Me.btumDecEa.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumDecEa.CaptionText = "수량-"
        Me.btumDecEa.CaptionTextBottom = ""
        Me.btumDecEa.HColor = System.Drawing.Color.DodgerBlue
        Me.btumDecEa.Location = New System.Drawing.Point(197, 130)
        Me.btumDecEa.Name = "btumDecEa"
        Me.btumDecEa.Size = New System.Drawing.Size(47, 62)
        Me.btumDecEa.TabIndex = 112
        Me.btumDecEa.Value = ""
        '
        'btum0
        '
        Me.btum0.BKColor = System.Drawing.Color.White
        Me.btum0.BorderColor = System.Drawing.Color.Gray
        Me.btum0.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btum0.CaptionText = "0"
        Me.btum0.CaptionTextBottom = ""
        Me.btum0.HColor = System.Drawing.Color.DodgerBlue
        Me.btum0.Location = New System.Drawing.Point(148, 130)
        Me.btum0.Name = "btum0"
        Me.btum0.Size = New System.Drawing.Size(47, 62)
        Me.btum0.TabIndex = 113
        Me.btum0.Value = ""
        '
        'btumBs
        '
        Me.btumBs.BKColor = System.Drawing.Color.White
        Me.btumBs.BorderColor = System.Drawing.Color.Gray
        Me.btumBs.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumBs.CaptionText = "←"
        Me.btumBs.CaptionTextBottom = ""
        Me.btumBs.HColor = System.Drawing.Color.DodgerBlue
        Me.btumBs.Location = New System.Drawing.Point(148, 2)
        Me.btumBs.Name = "btumBs"
        Me.btumBs.Size = New System.Drawing.Size(47, 62)
        Me.btumBs.TabIndex = 114
        Me.btumBs.Value = ""
        '
        'btumEnter
        '
        Me.btumEnter.BKColor = System.Drawing.Color.White
        Me.btumEnter.BorderColor = System.Drawing.Color.Gray
        Me.btumEnter.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumEnter.CaptionText = "Enter"
        Me.btumEnter.CaptionTextBottom = ""
        Me.btumEnter.HColor = System.Drawing.Color.DodgerBlue
        Me.btumEnter.Location = New System.Drawing.Point(246, 130)
        Me.btumEnter.Name = "btumEnter"
        Me.btumEnter.Size = New System.Drawing.Size(47, 62)
        Me.btumEnter.TabIndex = 115
        Me.btumEnter.Value = ""
        '
        'btumUp
        '
        Me.btumUp.BKColor = System.Drawing.Color.White
        Me.btumUp.BorderColor = System.Drawing.Color.Gray
        Me.btumUp.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumUp.CaptionText = "▲"
        Me.btumUp.CaptionTextBottom = ""
        Me.btumUp.HColor = System.Drawing.Color.DodgerBlue
        Me.btumUp.Location = New System.Drawing.Point(246, 2)
        Me.btumUp.Name = "btumUp"
        Me.btumUp.Size = New System.Drawing.Size(47, 62)
        Me.btumUp.TabIndex = 116
        Me.btumUp.Value = ""
        '
        'btumCls
        '
        Me.btumCls.BKColor = System.Drawing.Color.White
        Me.btumCls.BorderColor = System.Drawing.Color.Gray
        Me.btumCls.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumCls.CaptionText = "C"
        Me.btumCls.CaptionTextBottom = ""
        Me.btumCls.HColor = System.Drawing.Color.DodgerBlue
        Me.btumCls.Location = New System.Drawing.Point(197, 2)
        Me.btumCls.Name = "btumCls"
        Me.btumCls.Size = New System.Drawing.Size(47, 62)
        Me.btumCls.TabIndex = 117
        Me.btumCls.Value = ""
        '
        'btumDown
        '
        Me.btumDown.BKColor = System.Drawing.Color.White
        Me.btumDown.BorderColor = System.Drawing.Color.Gray
        Me.btumDown.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumDown.CaptionText = "▼"
        Me.btumDown.CaptionTextBottom = ""
        Me.btumDown.HColor = System.Drawing.Color.DodgerBlue
        Me.btumDown.Location = New System.Drawing.Point(246, 66)
        Me.btumDown.Name = "btumDown"
        Me.btumDown.Size = New System.Drawing.Size(47, 62)
        Me.btumDown.TabIndex = 118
        Me.btumDown.Value = ""
        '
        'btumDel
        '
        Me.btumDel.BKColor = System.Drawing.Color.White
        Me.btumDel.BorderColor = System.Drawing.Color.Gray
        Me.btumDel.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumDel.CaptionText = "지움"
        Me.btumDel.CaptionTextBottom = ""
        Me.btumDel.HColor = System.Drawing.Color.DodgerBlue
        Me.btumDel.Location = New System.Drawing.Point(148, 66)
        Me.btumDel.Name = "btumDel"
        Me.btumDel.Size = New System.Drawing.Size(47, 62)
        Me.btumDel.TabIndex = 119
        Me.btumDel.Value = ""
        '
        'pnbtUmMenu
        '
        Me.pnbtUmMenu.Controls.Add(Me.btumRecentGurae)
        Me.pnbtUmMenu.Controls.Add(Me.btumrecentItem)
        Me.pnbtUmMenu.Controls.Add(Me.btumNewPanme)
        Me.pnbtUmMenu.Controls.Add(Me.btumWait)
        Me.pnbtUmMenu.Controls.Add(Me.btumPayEtc)
        Me.pnbtUmMenu.Controls.Add(Me.btumBanPum)
        Me.pnbtUmMenu.Controls.Add(Me.btumPanmeList)
        Me.pnbtUmMenu.Controls.Add(Me.btumFindGurae)
        Me.pnbtUmMenu.Controls.Add(Me.btumFindItem)
        Me.pnbtUmMenu.Controls.Add(Me.btumMenu)
        Me.pnbtUmMenu.Location = New System.Drawing.Point(10, 605)
        Me.pnbtUmMenu.Name = "pnbtUmMenu"
        Me.pnbtUmMenu.Size = New System.Drawing.Size(1004, 55)
        Me.pnbtUmMenu.TabIndex = 120
        '
        'btumRecentGurae
        '
        Me.btumRecentGurae.BKColor = System.Drawing.Color.White
        Me.btumRecentGurae.BorderColor = System.Drawing.Color.Gray
        Me.btumRecentGurae.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumRecentGurae.CaptionText = "최근거래"
        Me.btumRecentGurae.CaptionTextBottom = ""
        Me.btumRecentGurae.HColor = System.Drawing.Color.DodgerBlue
        Me.btumRecentGurae.Location = New System.Drawing.Point(902, 5)
        Me.btumRecentGurae.Name = "btumRecentGurae"
        Me.btumRecentGurae.Size = New System.Drawing.Size(96, 45)
        Me.btumRecentGurae.TabIndex = 121
        Me.btumRecentGurae.Value = ""
        '
        'btumrecentItem
        '
        Me.btumrecentItem.BKColor = System.Drawing.Color.White
        Me.btumrecentItem.BorderColor = System.Drawing.Color.Gray
        Me.btumrecentItem.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumrecentItem.CaptionText = "최근품목"
        Me.btumrecentItem.CaptionTextBottom = ""
        Me.btumrecentItem.HColor = System.Drawing.Color.DodgerBlue
        Me.btumrecentItem.Location = New System.Drawing.Point(802, 5)
        Me.btumrecentItem.Name = "btumrecentItem"
        Me.btumrecentItem.Size = New System.Drawing.Size(96, 45)
        Me.btumrecentItem.TabIndex = 122
        Me.btumrecentItem.Value = ""
        '
        'btumNewPanme
        '
        Me.btumNewPanme.BKColor = System.Drawing.Color.White
        Me.btumNewPanme.BorderColor = System.Drawing.Color.Gray
        Me.btumNewPanme.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumNewPanme.CaptionText = "신규판매"
        Me.btumNewPanme.CaptionTextBottom = ""
        Me.btumNewPanme.HColor = System.Drawing.Color.DodgerBlue
        Me.btumNewPanme.Location = New System.Drawing.Point(702, 5)
        Me.btumNewPanme.Name = "btumNewPanme"
        Me.btumNewPanme.Size = New System.Drawing.Size(96, 45)
        Me.btumNewPanme.TabIndex = 123
        Me.btumNewPanme.Value = ""
        '
        'btumWait
        '
        Me.btumWait.BKColor = System.Drawing.Color.White
        Me.btumWait.BorderColor = System.Drawing.Color.Gray
        Me.btumWait.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumWait.CaptionText = "보류"
        Me.btumWait.CaptionTextBottom = ""
        Me.btumWait.HColor = System.Drawing.Color.DodgerBlue
        Me.btumWait.Location = New System.Drawing.Point(602, 5)
        Me.btumWait.Name = "btumWait"
        Me.btumWait.Size = New System.Drawing.Size(96, 45)
        Me.btumWait.TabIndex = 124
        Me.btumWait.Value = ""
        '
        'btumPayEtc
        '
        Me.btumPayEtc.BKColor = System.Drawing.Color.White
        Me.btumPayEtc.BorderColor = System.Drawing.Color.Gray
        Me.btumPayEtc.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumPayEtc.CaptionText = "기타결재"
        Me.btumPayEtc.CaptionTextBottom = ""
        Me.btumPayEtc.HColor = System.Drawing.Color.DodgerBlue
        Me.btumPayEtc.Location = New System.Drawing.Point(502, 5)
        Me.btumPayEtc.Name = "btumPayEtc"
        Me.btumPayEtc.Size = New System.Drawing.Size(96, 45)
        Me.btumPayEtc.TabIndex = 125
        Me.btumPayEtc.Value = ""
        '
        'btumBanPum
        '
        Me.btumBanPum.BKColor = System.Drawing.Color.White
        Me.btumBanPum.BorderColor = System.Drawing.Color.Gray
        Me.btumBanPum.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumBanPum.CaptionText = "판매모드변경"
        Me.btumBanPum.CaptionTextBottom = ""
        Me.btumBanPum.HColor = System.Drawing.Color.DodgerBlue
        Me.btumBanPum.Location = New System.Drawing.Point(402, 5)
        Me.btumBanPum.Name = "btumBanPum"
        Me.btumBanPum.Size = New System.Drawing.Size(96, 45)
        Me.btumBanPum.TabIndex = 126
        Me.btumBanPum.Value = ""
        '
        'btumPanmeList
        '
        Me.btumPanmeList.BKColor = System.Drawing.Color.White
        Me.btumPanmeList.BorderColor = System.Drawing.Color.Gray
        Me.btumPanmeList.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumPanmeList.CaptionText = "판매내역"
        Me.btumPanmeList.CaptionTextBottom = ""
        Me.btumPanmeList.HColor = System.Drawing.Color.DodgerBlue
        Me.btumPanmeList.Location = New System.Drawing.Point(302, 5)
        Me.btumPanmeList.Name = "btumPanmeList"
        Me.btumPanmeList.Size = New System.Drawing.Size(96, 45)
        Me.btumPanmeList.TabIndex = 127
        Me.btumPanmeList.Value = ""
        '
        'btumFindGurae
        '
        Me.btumFindGurae.BKColor = System.Drawing.Color.White
        Me.btumFindGurae.BorderColor = System.Drawing.Color.Gray
        Me.btumFindGurae.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumFindGurae.CaptionText = "고객찾기"
        Me.btumFindGurae.CaptionTextBottom = ""
        Me.btumFindGurae.HColor = System.Drawing.Color.DodgerBlue
        Me.btumFindGurae.Location = New System.Drawing.Point(202, 5)
        Me.btumFindGurae.Name = "btumFindGurae"
        Me.btumFindGurae.Size = New System.Drawing.Size(96, 45)
        Me.btumFindGurae.TabIndex = 128
        Me.btumFindGurae.Value = ""
        '
        'btumFindItem
        '
        Me.btumFindItem.BKColor = System.Drawing.Color.White
        Me.btumFindItem.BorderColor = System.Drawing.Color.Gray
        Me.btumFindItem.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumFindItem.CaptionText = "품목찾기"
        Me.btumFindItem.CaptionTextBottom = ""
        Me.btumFindItem.HColor = System.Drawing.Color.DodgerBlue
        Me.btumFindItem.Location = New System.Drawing.Point(102, 5)
        Me.btumFindItem.Name = "btumFindItem"
        Me.btumFindItem.Size = New System.Drawing.Size(96, 45)
        Me.btumFindItem.TabIndex = 129
        Me.btumFindItem.Value = ""
        '
        'btumMenu
        '
        Me.btumMenu.BKColor = System.Drawing.Color.White
        Me.btumMenu.BorderColor = System.Drawing.Color.Gray
        Me.btumMenu.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btumMenu.CaptionText = "메뉴"
        Me.btumMenu.CaptionTextBottom = ""
        Me.btumMenu.HColor = System.Drawing.Color.DodgerBlue
        Me.btumMenu.Location = New System.Drawing.Point(2, 5)
        Me.btumMenu.Name = "btumMenu"
        Me.btumMenu.Size = New System.Drawing.Size(96, 45)
        Me.btumMenu.TabIndex = 130
        Me.btumMenu.Value = ""
        '
        'pnTotGum
        '
        Me.pnTotGum.Controls.Add(Me.UcPanelTitleV2)
        Me.pnTotGum.Location = New System.Drawing.Point(300, 305)
        Me.pnTotGum.Name = "pnTotGum"
        Me.pnTotGum.Size = New System.Drawing.Size(350, 65)
        Me.pnTotGum.TabIndex = 131
        '
        'pnumTextBox
        '
        Me.pnumTextBox.Controls.Add(Me.pnInput)
        Me.pnumTextBox.Controls.Add(Me.btMode)
        Me.pnumTextBox.Location = New System.Drawing.Point(10, 305)
        Me.pnumTextBox.Name = "pnumTextBox"
        Me.pnumTextBox.Size = New System.Drawing.Size(280, 50)
        Me.pnumTextBox.TabIndex = 132
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(300, 372)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(350, 30)
        Me.lblMsg.TabIndex = 133
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btRecentGurae
        '
        Me.btRecentGurae.BKColor = System.Drawing.Color.White
        Me.btRecentGurae.BorderColor = System.Drawing.Color.Gray
        Me.btRecentGurae.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btRecentGurae.CaptionText = "최근거래"
        Me.btRecentGurae.CaptionTextBottom = ""
        Me.btRecentGurae.HColor = System.Drawing.Color.DodgerBlue
        Me.btRecentGurae.Location = New System.Drawing.Point(652, 50)
        Me.btRecentGurae.Name = "btRecentGurae"
        Me.btRecentGurae.Size = New System.Drawing.Size(48, 46)
        Me.btRecentGurae.TabIndex = 134
        Me.btRecentGurae.Value = ""
        '
        'btRecentItem
        '
        Me.btRecentItem.BKColor = System.Drawing.Color.White
        Me.btRecentItem.BorderColor = System.Drawing.Color.Gray
        Me.btRecentItem.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btRecentItem.CaptionText = "최근품목"
        Me.btRecentItem.CaptionTextBottom = ""
        Me.btRecentItem.HColor = System.Drawing.Color.DodgerBlue
        Me.btRecentItem.Location = New System.Drawing.Point(702, 50)
        Me.btRecentItem.Name = "btRecentItem"
        Me.btRecentItem.Size = New System.Drawing.Size(48, 46)
        Me.btRecentItem.TabIndex = 135
        Me.btRecentItem.Value = ""
        '
        'bt메뉴
        '
        Me.bt메뉴.BKColor = System.Drawing.Color.White
        Me.bt메뉴.BorderColor = System.Drawing.Color.Gray
        Me.bt메뉴.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt메뉴.CaptionText = "메뉴"
        Me.bt메뉴.CaptionTextBottom = ""
        Me.bt메뉴.HColor = System.Drawing.Color.DodgerBlue
        Me.bt메뉴.Location = New System.Drawing.Point(752, 50)
        Me.bt메뉴.Name = "bt메뉴"
        Me.bt메뉴.Size = New System.Drawing.Size(48, 46)
        Me.bt메뉴.TabIndex = 136
        Me.bt메뉴.Value = ""
        '
        'bt사원변경
        '
        Me.bt사원변경.BKColor = System.Drawing.Color.White
        Me.bt사원변경.BorderColor = System.Drawing.Color.Gray
        Me.bt사원변경.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt사원변경.CaptionText = "사원변경"
        Me.bt사원변경.CaptionTextBottom = ""
        Me.bt사원변경.HColor = System.Drawing.Color.DodgerBlue
        Me.bt사원변경.Location = New System.Drawing.Point(802, 50)
        Me.bt사원변경.Name = "bt사원변경"
        Me.bt사원변경.Size = New System.Drawing.Size(48, 46)
        Me.bt사원변경.TabIndex = 137
        Me.bt사원변경.Value = ""
        '
        'btNewPanme
        '
        Me.btNewPanme.BKColor = System.Drawing.Color.White
        Me.btNewPanme.BorderColor = System.Drawing.Color.Gray
        Me.btNewPanme.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.btNewPanme.CaptionText = "신규판매"
        Me.btNewPanme.CaptionTextBottom = ""
        Me.btNewPanme.HColor = System.Drawing.Color.DodgerBlue
        Me.btNewPanme.Location = New System.Drawing.Point(852, 50)
        Me.btNewPanme.Name = "btNewPanme"
        Me.btNewPanme.Size = New System.Drawing.Size(48, 46)
        Me.btNewPanme.TabIndex = 138
        Me.btNewPanme.Value = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(682, 768)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 18)
        Me.Label1.TabIndex = 139
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt부가세
        '
        Me.bt부가세.BKColor = System.Drawing.Color.White
        Me.bt부가세.BorderColor = System.Drawing.Color.Gray
        Me.bt부가세.BottomGreadientColor = System.Drawing.Color.LightSlateGray
        Me.bt부가세.CaptionText = "부가세"
        Me.bt부가세.CaptionTextBottom = ""
        Me.bt부가세.HColor = System.Drawing.Color.DodgerBlue
        Me.bt부가세.Location = New System.Drawing.Point(902, 50)
        Me.bt부가세.Name = "bt부가세"
        Me.bt부가세.Size = New System.Drawing.Size(48, 46)
        Me.bt부가세.TabIndex = 140
        Me.bt부가세.Value = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(905, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.TabStop = False
        '
        'lblMode
        '
        Me.lblMode.Location = New System.Drawing.Point(529, 5)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(118, 30)
        Me.lblMode.TabIndex = 141
        Me.lblMode.Text = "판매모드"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnDialog
        '
        Me.pnDialog.Controls.Add(Me.lbldialog)
        Me.pnDialog.BackColor = System.Drawing.Color.LightYellow
        Me.pnDialog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnDialog.Location = New System.Drawing.Point(362, 300)
        Me.pnDialog.Name = "pnDialog"
        Me.pnDialog.Size = New System.Drawing.Size(300, 80)
        Me.pnDialog.TabIndex = 142
        Me.pnDialog.Visible = False
        '
        'lbldialog
        '
        Me.lbldialog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbldialog.Name = "lbldialog"
        Me.lbldialog.Size = New System.Drawing.Size(300, 80)
        Me.lbldialog.TabIndex = 143
        Me.lbldialog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(850, 768)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 18)
        Me.Label2.TabIndex = 144
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDangaMode
        '
        Me.lblDangaMode.Location = New System.Drawing.Point(10, 768)
        Me.lblDangaMode.Name = "lblDangaMode"
        Me.lblDangaMode.Size = New System.Drawing.Size(164, 18)
        Me.lblDangaMode.TabIndex = 145
        Me.lblDangaMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInsertItem
        '
        Me.lblInsertItem.Location = New System.Drawing.Point(178, 768)
        Me.lblInsertItem.Name = "lblInsertItem"
        Me.lblInsertItem.Size = New System.Drawing.Size(164, 18)
        Me.lblInsertItem.TabIndex = 146
        Me.lblInsertItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMiniPrt
        '
        Me.lblMiniPrt.Location = New System.Drawing.Point(346, 768)
        Me.lblMiniPrt.Name = "lblMiniPrt"
        Me.lblMiniPrt.Size = New System.Drawing.Size(164, 18)
        Me.lblMiniPrt.TabIndex = 147
        Me.lblMiniPrt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrawer
        '
        Me.lblDrawer.Location = New System.Drawing.Point(514, 768)
        Me.lblDrawer.Name = "lblDrawer"
        Me.lblDrawer.Size = New System.Drawing.Size(164, 18)
        Me.lblDrawer.TabIndex = 148
        Me.lblDrawer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb지점명
        '
        Me.lb지점명.Location = New System.Drawing.Point(195, 10)
        Me.lb지점명.Name = "lb지점명"
        Me.lb지점명.Size = New System.Drawing.Size(130, 20)
        Me.lb지점명.TabIndex = 149
        Me.lb지점명.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'fmDalteVelMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 790)
        Me.Controls.Add(Me.pnDialog)
        Me.Controls.Add(Me.lblNowDate)
        Me.Controls.Add(Me.lblPosName)
        Me.Controls.Add(Me.lblTitlePosName)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblNowTime)
        Me.Controls.Add(Me.btExit)
        Me.Controls.Add(Me.btMinimize)
        Me.Controls.Add(Me.PnButtons)
        Me.Controls.Add(Me.pnItemButtons)
        Me.Controls.Add(Me.pnDgvList)
        Me.Controls.Add(Me.pnumGuraeInfo)
        Me.Controls.Add(Me.pnumPanmeInfo)
        Me.Controls.Add(Me.pnbtUmNum)
        Me.Controls.Add(Me.pnbtUmMenu)
        Me.Controls.Add(Me.pnTotGum)
        Me.Controls.Add(Me.pnumTextBox)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDangaMode)
        Me.Controls.Add(Me.lblInsertItem)
        Me.Controls.Add(Me.lblMiniPrt)
        Me.Controls.Add(Me.lblDrawer)
        Me.Controls.Add(Me.lb지점명)
        Me.Name = "fmDalteVelMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmDalteVelMain"
        Me.UcPanelTitleV1.ResumeLayout(False)
        Me.UcPanelTitleV2.ResumeLayout(False)
        Me.pnInput.ResumeLayout(False)
        Me.UcPanelTitleH4.ResumeLayout(False)
        Me.UcPanelTitleV4.ResumeLayout(False)
        Me.UcPanelTitleH1.ResumeLayout(False)
        Me.UcPanelTitleV3.ResumeLayout(False)
        Me.PnButtons.ResumeLayout(False)
        Me.pnItemButtons.ResumeLayout(False)
        Me.pnDgvList.ResumeLayout(False)
        Me.pnumGuraeInfo.ResumeLayout(False)
        Me.pnumPanmeInfo.ResumeLayout(False)
        Me.pnbtUmNum.ResumeLayout(False)
        Me.pnbtUmMenu.ResumeLayout(False)
        Me.pnTotGum.ResumeLayout(False)
        Me.pnumTextBox.ResumeLayout(False)
        Me.pnDialog.ResumeLayout(False)
        Me.pnInput.PerformLayout()
        CType(Me.dgvJunpo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents UcPanelTitleV1 As VelnoLia.ucPanelTitleV
    Friend WithEvents UcPanelTitleV2 As VelnoLia.ucPanelTitleV
    Friend WithEvents pnInput As VelnoLia.ucPanelTitleH
    Friend WithEvents dgvJunpo As VelnoLia.ucDatagridviewL
    Friend WithEvents btItem15 As VelnoLia.crystalButton
    Friend WithEvents btItem12 As VelnoLia.crystalButton
    Friend WithEvents btItem09 As VelnoLia.crystalButton
    Friend WithEvents btItem14 As VelnoLia.crystalButton
    Friend WithEvents btItem11 As VelnoLia.crystalButton
    Friend WithEvents btItem08 As VelnoLia.crystalButton
    Friend WithEvents btItem13 As VelnoLia.crystalButton
    Friend WithEvents btItem10 As VelnoLia.crystalButton
    Friend WithEvents btItem07 As VelnoLia.crystalButton
    Friend WithEvents btItem06 As VelnoLia.crystalButton
    Friend WithEvents btItem05 As VelnoLia.crystalButton
    Friend WithEvents btItem04 As VelnoLia.crystalButton
    Friend WithEvents btItem03 As VelnoLia.crystalButton
    Friend WithEvents btItem02 As VelnoLia.crystalButton
    Friend WithEvents btItem01 As VelnoLia.crystalButton
    Friend WithEvents lblPart As System.Windows.Forms.Label
    Friend WithEvents lblItemPage As System.Windows.Forms.Label
    Friend WithEvents btItemPrev품목이전 As VelnoLia.crystalButton
    Friend WithEvents btItemNext품목다음 As VelnoLia.crystalButton
    Friend WithEvents btPart06 As VelnoLia.crystalButton
    Friend WithEvents btPart05 As VelnoLia.crystalButton
    Friend WithEvents btpart04 As VelnoLia.crystalButton
    Friend WithEvents btpart03 As VelnoLia.crystalButton
    Friend WithEvents btPart02 As VelnoLia.crystalButton
    Friend WithEvents btPart01 As VelnoLia.crystalButton
    Friend WithEvents lblPartPage As System.Windows.Forms.Label
    Friend WithEvents btPartNext대분류다음 As VelnoLia.crystalButton
    Friend WithEvents btPartPrev대분류이전 As VelnoLia.crystalButton
    Friend WithEvents UcPanelTitleH4 As VelnoLia.ucPanelTitleH
    Friend WithEvents UcPanelTitleV4 As VelnoLia.ucPanelTitleV
    Friend WithEvents lblNowDate As System.Windows.Forms.Label
    Friend WithEvents lblPosName As System.Windows.Forms.Label
    Friend WithEvents btMode As VelnoLia.crystalButton
    Friend WithEvents lb합계메인 As System.Windows.Forms.Label
    Friend WithEvents lblDcGum As System.Windows.Forms.Label
    Friend WithEvents lblBanpumGum As System.Windows.Forms.Label
    Friend WithEvents lblBanpumEa As System.Windows.Forms.Label
    Friend WithEvents lblPanmeGum As System.Windows.Forms.Label
    Friend WithEvents lblPanmeEa As System.Windows.Forms.Label
    Friend WithEvents lblTitlePosName As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblNowTime As System.Windows.Forms.Label
    Friend WithEvents tbItem As System.Windows.Forms.TextBox
    Friend WithEvents lblGJuso As System.Windows.Forms.Label
    Friend WithEvents lblGTel As System.Windows.Forms.Label
    Friend WithEvents lbl고객상호 As System.Windows.Forms.Label
    Friend WithEvents lb할인_제목 As System.Windows.Forms.Label
End Class
