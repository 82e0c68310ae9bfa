<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ver
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ver))
		Me.bt업데이트 = New System.Windows.Forms.Button
        Me.bt나중에 = New System.Windows.Forms.Button
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.lb다운로드중 = New System.Windows.Forms.Label
        Me.bt현재설치 = New System.Windows.Forms.Button
        Me.bt갱신내용 = New System.Windows.Forms.Button
        Me.cb업데이트 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb버전업내용 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.bt긴급 = New System.Windows.Forms.Button
        Me.CdUnZipNET1 = New VelnoLia.CDUnZipNET(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lb현재버전 = New System.Windows.Forms.Label
        Me.lb새버전 = New System.Windows.Forms.Label
        Me.tb새버전입력 = New System.Windows.Forms.TextBox
        Me.btDB업데이트 = New System.Windows.Forms.Button
        Me.bt직전버전되돌리기 = New System.Windows.Forms.Button
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt업데이트
        '
        Me.bt업데이트.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.bt업데이트.FlatAppearance.BorderSize = 0
        Me.bt업데이트.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt업데이트.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt업데이트.ForeColor = System.Drawing.Color.White
		Me.bt업데이트.Image = CType(resources.GetObject("bt업데이트.Image"), System.Drawing.Image)
        Me.bt업데이트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt업데이트.Location = New System.Drawing.Point(212, 344)
		Me.bt업데이트.Name = "bt업데이트"
        Me.bt업데이트.Size = New System.Drawing.Size(140, 40)
        Me.bt업데이트.TabIndex = 0
		Me.bt업데이트.Text = "업데이트 실행"
		Me.bt업데이트.UseVisualStyleBackColor = False
		'
		'bt나중에
		'
		Me.bt나중에.BackColor = System.Drawing.Color.White
		Me.bt나중에.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(219, Byte), Integer))
		Me.bt나중에.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt나중에.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt나중에.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(219, Byte), Integer))
		Me.bt나중에.Location = New System.Drawing.Point(60, 344)
		Me.bt나중에.Name = "bt나중에"
		Me.bt나중에.Size = New System.Drawing.Size(140, 40)
		Me.bt나중에.TabIndex = 1
		Me.bt나중에.Text = "나중에 하기"
		Me.bt나중에.UseVisualStyleBackColor = False
		'
		'pb시디
		'
		Me.pb시디.BackColor = System.Drawing.Color.Transparent
		Me.pb시디.BackgroundImage = CType(resources.GetObject("pb시디.BackgroundImage"), System.Drawing.Image)
		Me.pb시디.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pb시디.Location = New System.Drawing.Point(301, 98)
		Me.pb시디.Name = "pb시디"
		Me.pb시디.Size = New System.Drawing.Size(31, 32)
		Me.pb시디.TabIndex = 6
		Me.pb시디.TabStop = False
		'
		'lb다운로드중
		'
		Me.lb다운로드중.AutoSize = True
		Me.lb다운로드중.BackColor = System.Drawing.Color.Transparent
		Me.lb다운로드중.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.lb다운로드중.ForeColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(103, Byte), Integer))
		Me.lb다운로드중.Location = New System.Drawing.Point(74, 106)
		Me.lb다운로드중.Name = "lb다운로드중"
		Me.lb다운로드중.Size = New System.Drawing.Size(221, 15)
		Me.lb다운로드중.TabIndex = 7
		Me.lb다운로드중.Text = "최신 버전 다운로드 중 ..."
		Me.lb다운로드중.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'bt현재설치
		'
		Me.bt현재설치.BackColor = System.Drawing.Color.Transparent
		Me.bt현재설치.Dock = System.Windows.Forms.DockStyle.Fill
		Me.bt현재설치.FlatAppearance.BorderSize = 0
		Me.bt현재설치.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt현재설치.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt현재설치.ForeColor = System.Drawing.Color.Black
		Me.bt현재설치.Location = New System.Drawing.Point(2, 2)
		Me.bt현재설치.Margin = New System.Windows.Forms.Padding(2)
		Me.bt현재설치.Name = "bt현재설치"
		Me.bt현재설치.Size = New System.Drawing.Size(153, 23)
		Me.bt현재설치.TabIndex = 8
		Me.bt현재설치.Text = "   ■  현재 버전"
		Me.bt현재설치.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt현재설치.UseVisualStyleBackColor = False
		'
		'bt갱신내용
		'
		Me.bt갱신내용.BackColor = System.Drawing.Color.Transparent
		Me.bt갱신내용.Dock = System.Windows.Forms.DockStyle.Fill
		Me.bt갱신내용.FlatAppearance.BorderSize = 0
		Me.bt갱신내용.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt갱신내용.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt갱신내용.ForeColor = System.Drawing.Color.Black
		Me.bt갱신내용.Location = New System.Drawing.Point(2, 29)
		Me.bt갱신내용.Margin = New System.Windows.Forms.Padding(2)
		Me.bt갱신내용.Name = "bt갱신내용"
		Me.bt갱신내용.Size = New System.Drawing.Size(153, 23)
		Me.bt갱신내용.TabIndex = 9
		Me.bt갱신내용.Text = "   ■  새로운 버전"
		Me.bt갱신내용.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt갱신내용.UseVisualStyleBackColor = False
		'
		'cb업데이트
		'
		Me.cb업데이트.BackColor = System.Drawing.Color.White
		Me.cb업데이트.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.cb업데이트.Location = New System.Drawing.Point(192, 425)
		Me.cb업데이트.Name = "cb업데이트"
		Me.cb업데이트.Size = New System.Drawing.Size(129, 23)
		Me.cb업데이트.TabIndex = 10
		Me.cb업데이트.Visible = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(65, 428)
		Me.Label1.Margin = New System.Windows.Forms.Padding(2)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(122, 15)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "인터넷 다운로드"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Label1.Visible = False
		'
		'tb버전업내용
		'
		Me.tb버전업내용.BackColor = System.Drawing.Color.WhiteSmoke
		Me.tb버전업내용.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TableLayoutPanel1.SetColumnSpan(Me.tb버전업내용, 2)
		Me.tb버전업내용.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tb버전업내용.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb버전업내용.Location = New System.Drawing.Point(8, 111)
		Me.tb버전업내용.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
		Me.tb버전업내용.Multiline = True
		Me.tb버전업내용.Name = "tb버전업내용"
		Me.tb버전업내용.Size = New System.Drawing.Size(281, 62)
		Me.tb버전업내용.TabIndex = 12
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(2, 83)
		Me.Label2.Margin = New System.Windows.Forms.Padding(2)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(153, 23)
		Me.Label2.TabIndex = 13
		Me.Label2.Text = "   ■  변경사항"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'LinkLabel1
		'
		Me.LinkLabel1.AutoSize = True
		Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
		Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.LinkLabel1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.LinkLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.LinkLabel1.Location = New System.Drawing.Point(12, 13)
		Me.LinkLabel1.Name = "LinkLabel1"
		Me.LinkLabel1.Size = New System.Drawing.Size(232, 15)
		Me.LinkLabel1.TabIndex = 0
		Me.LinkLabel1.TabStop = True
		Me.LinkLabel1.Text = "milelix 신규 버전 업데이터를 이용해주세요"
		'
		'bt긴급
		'
		Me.bt긴급.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt긴급.BackColor = System.Drawing.Color.Transparent
		Me.bt긴급.FlatAppearance.BorderSize = 0
		Me.bt긴급.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt긴급.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt긴급.ForeColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.bt긴급.Location = New System.Drawing.Point(286, 8)
		Me.bt긴급.Name = "bt긴급"
		Me.bt긴급.Size = New System.Drawing.Size(120, 23)
		Me.bt긴급.TabIndex = 17
		Me.bt긴급.Text = "긴급 업데이트(구글)"
		Me.bt긴급.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.bt긴급.UseVisualStyleBackColor = False
		'
		'CdUnZipNET1
		'
		Me.CdUnZipNET1.ActionDZ = VelnoLia.CDUnZipNET.DUZACTION.duzNoAction
		Me.CdUnZipNET1.AllQuiet = False
		Me.CdUnZipNET1.BackgroundProcessFlag = False
		Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
		Me.CdUnZipNET1.DecryptCode = ""
		Me.CdUnZipNET1.DecryptFlag = False
		Me.CdUnZipNET1.Destination = ""
		Me.CdUnZipNET1.DiagnosticFlag = False
		Me.CdUnZipNET1.ErrorCode = VelnoLia.CDUnZipNET.UNZIPRESPONSE.unzipNoError
		Me.CdUnZipNET1.ExtProgTitle = ""
		Me.CdUnZipNET1.Filespec = ""
		Me.CdUnZipNET1.FreshenFlag = False
		Me.CdUnZipNET1.MajorStatusFlag = False
		Me.CdUnZipNET1.MemoryBlock = Nothing
		Me.CdUnZipNET1.MemoryBlockSize = 0
		Me.CdUnZipNET1.MemoryBlockSizeH = 0
		Me.CdUnZipNET1.MessageCallbackFlag = False
		Me.CdUnZipNET1.MinorStatusFlag = False
		Me.CdUnZipNET1.NoDirectoryItemsFlag = False
		Me.CdUnZipNET1.NoDirectoryNamesFlag = False
		Me.CdUnZipNET1.OverwriteFlag = False
		Me.CdUnZipNET1.QuietFlag = False
		Me.CdUnZipNET1.RecurseFlag = False
		Me.CdUnZipNET1.RenameCallbackFlag = False
		Me.CdUnZipNET1.ReturnCount = 0
		Me.CdUnZipNET1.ReturnString = ""
		Me.CdUnZipNET1.StartingOffset = 0
		Me.CdUnZipNET1.StartingOffsetH = 0
		Me.CdUnZipNET1.TestFlag = False
		Me.CdUnZipNET1.UnZIPIndex = -1
		Me.CdUnZipNET1.UnZIPString = ""
		Me.CdUnZipNET1.UnZIPStringOffset = 0
		Me.CdUnZipNET1.UnZIPStringOffsetH = 0
		Me.CdUnZipNET1.UnZIPStringSize = 0
		Me.CdUnZipNET1.UnZIPStringSizeH = 0
		Me.CdUnZipNET1.UnzipSubOptions = VelnoLia.CDUnZipNET.UNZIPSUBOPTION.unzipsuboptNone
		Me.CdUnZipNET1.UnzipSubOptions2 = VelnoLia.CDUnZipNET.UNZIPSUBOPTION2.unzipsub2optNone
		Me.CdUnZipNET1.UpdateFlag = False
		Me.CdUnZipNET1.UseEncodedBinary = False
		Me.CdUnZipNET1.WaitSeconds = 0
		Me.CdUnZipNET1.zi_attr = 0
		Me.CdUnZipNET1.zi_cMethod = CType(0, Short)
		Me.CdUnZipNET1.zi_cOption = CType(0, Short)
		Me.CdUnZipNET1.zi_cPathType = CType(0, Short)
		Me.CdUnZipNET1.zi_crc_32 = 0
		Me.CdUnZipNET1.zi_cSize = 0
		Me.CdUnZipNET1.zi_cSizeHighPart = 0
		Me.CdUnZipNET1.zi_DateTime = ""
		Me.CdUnZipNET1.zi_DateTimeEx = ""
		Me.CdUnZipNET1.zi_ExtVersion = 0
		Me.CdUnZipNET1.zi_FileName = ""
		Me.CdUnZipNET1.zi_Index = 0
		Me.CdUnZipNET1.zi_oSize = 0
		Me.CdUnZipNET1.zi_oSizeHighPart = 0
		Me.CdUnZipNET1.zi_resv1 = 0
		Me.CdUnZipNET1.ZIPFile = ""
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
		Me.Panel2.Controls.Add(Me.bt긴급)
		Me.Panel2.Controls.Add(Me.LinkLabel1)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel2.Location = New System.Drawing.Point(0, 397)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(409, 40)
		Me.Panel2.TabIndex = 19
		'
		'PictureBox1
		'
		Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
		Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PictureBox1.Location = New System.Drawing.Point(77, 26)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(255, 72)
		Me.PictureBox1.TabIndex = 21
		Me.PictureBox1.TabStop = False
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.ColumnCount = 2
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.10959!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.89041!))
		Me.TableLayoutPanel1.Controls.Add(Me.bt현재설치, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.lb현재버전, 1, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.bt갱신내용, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.lb새버전, 1, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.tb버전업내용, 0, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.tb새버전입력, 1, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 3)
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(60, 130)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 5
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(292, 176)
		Me.TableLayoutPanel1.TabIndex = 22
		'
		'lb현재버전
		'
		Me.lb현재버전.AutoSize = True
		Me.lb현재버전.BackColor = System.Drawing.Color.Transparent
		Me.lb현재버전.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lb현재버전.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.lb현재버전.ForeColor = System.Drawing.Color.Black
		Me.lb현재버전.Location = New System.Drawing.Point(160, 3)
		Me.lb현재버전.Margin = New System.Windows.Forms.Padding(3, 3, 3, 4)
		Me.lb현재버전.Name = "lb현재버전"
		Me.lb현재버전.Size = New System.Drawing.Size(129, 20)
		Me.lb현재버전.TabIndex = 3
		Me.lb현재버전.Text = "2008.09.28(260)"
		Me.lb현재버전.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lb새버전
		'
		Me.lb새버전.AutoSize = True
		Me.lb새버전.BackColor = System.Drawing.Color.Transparent
		Me.lb새버전.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lb새버전.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.lb새버전.ForeColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.lb새버전.Location = New System.Drawing.Point(160, 31)
		Me.lb새버전.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
		Me.lb새버전.Name = "lb새버전"
		Me.lb새버전.Size = New System.Drawing.Size(129, 20)
		Me.lb새버전.TabIndex = 16
		Me.lb새버전.Text = "2008.09.30(281)"
		Me.lb새버전.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb새버전입력
		'
		Me.tb새버전입력.BackColor = System.Drawing.Color.White
		Me.tb새버전입력.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tb새버전입력.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb새버전입력.ForeColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.tb새버전입력.Location = New System.Drawing.Point(160, 57)
		Me.tb새버전입력.Name = "tb새버전입력"
		Me.tb새버전입력.Size = New System.Drawing.Size(129, 23)
		Me.tb새버전입력.TabIndex = 14
		Me.tb새버전입력.Text = "2008.09.30(281)"
		'
		'btDB업데이트
		'
		Me.btDB업데이트.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(219, Byte), Integer))
		Me.btDB업데이트.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btDB업데이트.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btDB업데이트.Location = New System.Drawing.Point(60, 309)
		Me.btDB업데이트.Name = "btDB업데이트"
		Me.btDB업데이트.Size = New System.Drawing.Size(140, 29)
		Me.btDB업데이트.TabIndex = 23
		Me.btDB업데이트.Text = "DB업데이트"
		Me.btDB업데이트.UseVisualStyleBackColor = False
		'
		'bt직전버전되돌리기
		'
		Me.bt직전버전되돌리기.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(219, Byte), Integer))
		Me.bt직전버전되돌리기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt직전버전되돌리기.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt직전버전되돌리기.Location = New System.Drawing.Point(212, 309)
		Me.bt직전버전되돌리기.Name = "bt직전버전되돌리기"
		Me.bt직전버전되돌리기.Size = New System.Drawing.Size(140, 29)
		Me.bt직전버전되돌리기.TabIndex = 24
		Me.bt직전버전되돌리기.Text = "직전버전되돌리기"
		Me.bt직전버전되돌리기.UseVisualStyleBackColor = False
		'
		'Ver
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(409, 437)
		Me.Controls.Add(Me.bt직전버전되돌리기)
		Me.Controls.Add(Me.btDB업데이트)
		Me.Controls.Add(Me.bt나중에)
		Me.Controls.Add(Me.pb시디)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.lb다운로드중)
		Me.Controls.Add(Me.bt업데이트)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cb업데이트)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Ver"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "버전 확인"
		CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.TableLayoutPanel1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

End Sub
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
    Friend WithEvents lb다운로드중 As System.Windows.Forms.Label
    Friend WithEvents bt업데이트 As System.Windows.Forms.Button
    Friend WithEvents cb업데이트 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents tb버전업내용 As System.Windows.Forms.TextBox
    Friend WithEvents bt갱신내용 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents bt나중에 As System.Windows.Forms.Button
    Friend WithEvents bt현재설치 As System.Windows.Forms.Button
    Friend WithEvents CdUnZipNET1 As VelnoLia.CDUnZipNET
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents lb현재버전 As System.Windows.Forms.Label
	Friend WithEvents lb새버전 As System.Windows.Forms.Label
	Friend WithEvents tb새버전입력 As System.Windows.Forms.TextBox
    Friend WithEvents btDB업데이트 As System.Windows.Forms.Button
    Friend WithEvents bt직전버전되돌리기 As System.Windows.Forms.Button
    Friend WithEvents bt긴급 As System.Windows.Forms.Button
End Class
