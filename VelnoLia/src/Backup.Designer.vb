<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backup
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Backup))
        Me.lb백업폴더 = New System.Windows.Forms.Label()
        Me.bt백업 = New System.Windows.Forms.Button()
        Me.pbarSUB = New System.Windows.Forms.ProgressBar()
        Me.lb퍼센트 = New System.Windows.Forms.Label()
        Me.CdUnZipNET1 = New VelnoLia.CDUnZipNET(Me.components)
        Me.CdZipNET1 = New VelnoLia.CDZipNET(Me.components)
        Me.tb암호 = New System.Windows.Forms.TextBox()
        Me.bt백업폴더 = New System.Windows.Forms.Button()
        Me.dlg백업폴더 = New System.Windows.Forms.FolderBrowserDialog()
        Me.bt원본폴더 = New System.Windows.Forms.Button()
        Me.lb원본폴더 = New System.Windows.Forms.Label()
        Me.bt복구 = New System.Windows.Forms.Button()
        Me.tb암호확인 = New System.Windows.Forms.TextBox()
        Me.dlg원본폴더 = New System.Windows.Forms.FolderBrowserDialog()
        Me.cb드라이브 = New System.Windows.Forms.ComboBox()
        Me.ck백업후컴퓨터끄기 = New System.Windows.Forms.CheckBox()
        Me.ckDB오류검사 = New System.Windows.Forms.CheckBox()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.bt손상복구 = New System.Windows.Forms.Button()
        Me.tmBar = New System.Windows.Forms.Timer(Me.components)
        Me.lb테이블 = New System.Windows.Forms.Label()
        Me.pb공지 = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ck백업후저장폴더열기 = New System.Windows.Forms.CheckBox()
        Me.ck전자계산서복구포함 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck클라우드백업 = New System.Windows.Forms.CheckBox()
        Me.bt클라우드안전백업 = New System.Windows.Forms.Button()
        Me.ck압축패스워드입력 = New System.Windows.Forms.CheckBox()
        Me.lb클라우드백업일시 = New System.Windows.Forms.Label()
        Me.pnMDB = New System.Windows.Forms.Panel()
        Me.pn압축패스워드 = New System.Windows.Forms.Panel()
        CType(Me.pb공지, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMDB.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb백업폴더
        '
        Me.lb백업폴더.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(101, Byte), Integer))
        Me.lb백업폴더.Location = New System.Drawing.Point(415, 136)
        Me.lb백업폴더.Name = "lb백업폴더"
        Me.lb백업폴더.Padding = New System.Windows.Forms.Padding(3)
        Me.lb백업폴더.Size = New System.Drawing.Size(187, 48)
        Me.lb백업폴더.TabIndex = 1
        Me.lb백업폴더.Text = ""
        '
        'bt백업
        '
        Me.bt백업.BackColor = System.Drawing.Color.Transparent
        Me.bt백업.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt백업.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt백업.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt백업.FlatAppearance.BorderSize = 0
        Me.bt백업.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt백업.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt백업.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt백업.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt백업.ForeColor = System.Drawing.Color.White
        Me.bt백업.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt백업.Location = New System.Drawing.Point(289, 80)
        Me.bt백업.Name = "bt백업"
        Me.bt백업.Size = New System.Drawing.Size(81, 56)
        Me.bt백업.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.bt백업, "")
        Me.bt백업.UseVisualStyleBackColor = False
        '
        'pbarSUB
        '
        Me.pbarSUB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbarSUB.Location = New System.Drawing.Point(18, 340)
        Me.pbarSUB.Name = "pbarSUB"
        Me.pbarSUB.Size = New System.Drawing.Size(624, 17)
        Me.pbarSUB.TabIndex = 9
        '
        'lb퍼센트
        '
        Me.lb퍼센트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb퍼센트.ForeColor = System.Drawing.Color.Blue
        Me.lb퍼센트.Location = New System.Drawing.Point(599, 317)
        Me.lb퍼센트.Name = "lb퍼센트"
        Me.lb퍼센트.Size = New System.Drawing.Size(43, 17)
        Me.lb퍼센트.TabIndex = 10
        Me.lb퍼센트.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = VelnoLia.CDUnZipNET.DUZACTION.duz_ShowCurrentVersion
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = VelnoLia.CDUnZipNET.UNZIPRESPONSE.uzr_ok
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
        Me.CdUnZipNET1.UnzipSubOptions = CType(0, VelnoLia.CDUnZipNET.UNZIPSUBOPTION)
        Me.CdUnZipNET1.UnzipSubOptions2 = VelnoLia.CDUnZipNET.UNZIPSUBOPTION2.unz_SetSFArchive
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
        'CdZipNET1
        '
        Me.CdZipNET1.ActionDZ = VelnoLia.CDZipNET.DZACTION.dza_ShowCurrentVersion
        Me.CdZipNET1.AddCommentFlag = False
        Me.CdZipNET1.AfterDateFlag = False
        Me.CdZipNET1.AllQuiet = False
        Me.CdZipNET1.BackgroundProcessFlag = True
        Me.CdZipNET1.Comment = ""
        Me.CdZipNET1.CompressionFactor = 5
        Me.CdZipNET1.ConvertLFToCRLFFlag = False
        Me.CdZipNET1.Date = ""
        Me.CdZipNET1.DeleteOriginalFlag = False
        Me.CdZipNET1.DiagnosticFlag = False
        Me.CdZipNET1.DontCompressTheseSuffixesFlag = False
        Me.CdZipNET1.DosifyFlag = False
        Me.CdZipNET1.EncryptCode = ""
        Me.CdZipNET1.EncryptFlag = False
        Me.CdZipNET1.ErrorCode = VelnoLia.CDZipNET.ZIPRESPONSE.zr_ok
        Me.CdZipNET1.ExcludeFollowing = ""
        Me.CdZipNET1.ExcludeFollowingFlag = False
        Me.CdZipNET1.ExtProgTitle = ""
        Me.CdZipNET1.FileSizeArray = Nothing
        Me.CdZipNET1.FixFlag = False
        Me.CdZipNET1.FixHarderFlag = False
        Me.CdZipNET1.GrowExistingFlag = False
        Me.CdZipNET1.IncludeFollowing = ""
        Me.CdZipNET1.IncludeOnlyFollowingFlag = False
        Me.CdZipNET1.IncludeSysandHiddenFlag = False
        Me.CdZipNET1.IncludeVolumeFlag = False
        Me.CdZipNET1.ItemList = ""
        Me.CdZipNET1.LargeZIPFilesFlag = False
        Me.CdZipNET1.MajorStatusFlag = False
        Me.CdZipNET1.MemoryBlock = Nothing
        Me.CdZipNET1.MemoryBlockSize = 0
        Me.CdZipNET1.MemoryBlockSizeH = 0
        Me.CdZipNET1.MessageCallbackFlag = False
        Me.CdZipNET1.MinorStatusFlag = False
        Me.CdZipNET1.MultiVolumeControl = VelnoLia.CDZipNET.MULTIVOLCONTROL.mvc_NoAction
        Me.CdZipNET1.NoDirectoryEntriesFlag = False
        Me.CdZipNET1.NoDirectoryNamesFlag = False
        Me.CdZipNET1.OldAsLatestFlag = False
        Me.CdZipNET1.PathForTempFlag = False
        Me.CdZipNET1.QuietFlag = False
        Me.CdZipNET1.RecurseFlag = False
        Me.CdZipNET1.RenameCallbackFlag = False
        Me.CdZipNET1.StoreSuffixes = ""
        Me.CdZipNET1.TempPath = ""
        Me.CdZipNET1.UseEncodedBinary = False
        Me.CdZipNET1.WaitSeconds = 0
        Me.CdZipNET1.ZIPFile = ""
        Me.CdZipNET1.ZIPString = ""
        Me.CdZipNET1.ZipSubOptions = CType(0, VelnoLia.CDZipNET.ZIPSUBOPTION)
        Me.CdZipNET1.ZipSubOptions2 = VelnoLia.CDZipNET.ZIPSUBOPTION2.znb_SFCreate
        '
        'tb암호
        '
        Me.tb암호.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.tb암호.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb암호.Location = New System.Drawing.Point(505, 229)
        Me.tb암호.Name = "tb암호"
        Me.tb암호.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb암호.Size = New System.Drawing.Size(89, 14)
        Me.tb암호.TabIndex = 0
        Me.tb암호.Visible = False
        '
        'bt백업폴더
        '
        Me.bt백업폴더.BackColor = System.Drawing.Color.Transparent
        Me.bt백업폴더.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt백업폴더.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt백업폴더.FlatAppearance.BorderSize = 0
        Me.bt백업폴더.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt백업폴더.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt백업폴더.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt백업폴더.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt백업폴더.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt백업폴더.Location = New System.Drawing.Point(409, 80)
        Me.bt백업폴더.Name = "bt백업폴더"
        Me.bt백업폴더.Size = New System.Drawing.Size(78, 29)
        Me.bt백업폴더.TabIndex = 14
        Me.bt백업폴더.UseVisualStyleBackColor = False
        '
        'bt원본폴더
        '
        Me.bt원본폴더.BackColor = System.Drawing.Color.Transparent
        Me.bt원본폴더.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt원본폴더.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt원본폴더.FlatAppearance.BorderSize = 0
        Me.bt원본폴더.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt원본폴더.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt원본폴더.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt원본폴더.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt원본폴더.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt원본폴더.Location = New System.Drawing.Point(47, 81)
        Me.bt원본폴더.Name = "bt원본폴더"
        Me.bt원본폴더.Size = New System.Drawing.Size(108, 29)
        Me.bt원본폴더.TabIndex = 17
        Me.bt원본폴더.UseVisualStyleBackColor = False
        '
        'lb원본폴더
        '
        Me.lb원본폴더.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(101, Byte), Integer))
        Me.lb원본폴더.Location = New System.Drawing.Point(54, 136)
        Me.lb원본폴더.Name = "lb원본폴더"
        Me.lb원본폴더.Padding = New System.Windows.Forms.Padding(3)
        Me.lb원본폴더.Size = New System.Drawing.Size(187, 63)
        Me.lb원본폴더.TabIndex = 16
        Me.lb원본폴더.Text = ""
        '
        'bt복구
        '
        Me.bt복구.BackColor = System.Drawing.Color.Transparent
        Me.bt복구.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt복구.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt복구.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt복구.FlatAppearance.BorderSize = 0
        Me.bt복구.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt복구.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt복구.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt복구.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt복구.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt복구.Location = New System.Drawing.Point(290, 110)
        Me.bt복구.Name = "bt복구"
        Me.bt복구.Size = New System.Drawing.Size(80, 80)
        Me.bt복구.TabIndex = 18
        Me.bt복구.UseVisualStyleBackColor = False
        '
        'tb암호확인
        '
        Me.tb암호확인.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.tb암호확인.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb암호확인.Location = New System.Drawing.Point(504, 255)
        Me.tb암호확인.Name = "tb암호확인"
        Me.tb암호확인.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb암호확인.Size = New System.Drawing.Size(89, 14)
        Me.tb암호확인.TabIndex = 1
        Me.tb암호확인.Visible = False
        '
        'cb드라이브
        '
        Me.cb드라이브.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb드라이브.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb드라이브.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(101, Byte), Integer))
        Me.cb드라이브.Location = New System.Drawing.Point(497, 82)
        Me.cb드라이브.Name = "cb드라이브"
        Me.cb드라이브.Size = New System.Drawing.Size(114, 25)
        Me.cb드라이브.TabIndex = 21
        Me.cb드라이브.Text = ""
        '
        'ck백업후컴퓨터끄기
        '
        Me.ck백업후컴퓨터끄기.AutoSize = True
        Me.ck백업후컴퓨터끄기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck백업후컴퓨터끄기.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck백업후컴퓨터끄기.Location = New System.Drawing.Point(352, 298)
        Me.ck백업후컴퓨터끄기.Name = "ck백업후컴퓨터끄기"
        Me.ck백업후컴퓨터끄기.Size = New System.Drawing.Size(134, 19)
        Me.ck백업후컴퓨터끄기.TabIndex = 22
        Me.ck백업후컴퓨터끄기.Text = ""
        '
        'ckDB오류검사
        '
        Me.ckDB오류검사.AutoSize = True
        Me.ckDB오류검사.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ckDB오류검사.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ckDB오류검사.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ckDB오류검사.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ckDB오류검사.Location = New System.Drawing.Point(200, 252)
        Me.ckDB오류검사.Name = "ckDB오류검사"
        Me.ckDB오류검사.Size = New System.Drawing.Size(90, 19)
        Me.ckDB오류검사.TabIndex = 23
        Me.ckDB오류검사.Text = ""
        Me.ckDB오류검사.UseVisualStyleBackColor = False
        Me.ckDB오류검사.Visible = False
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt도움말.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt도움말.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt도움말.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt도움말.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(611, 21)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(24, 25)
        Me.bt도움말.TabIndex = 100
        Me.bt도움말.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt도움말, "")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt손상복구
        '
        Me.bt손상복구.BackColor = System.Drawing.Color.Transparent
        Me.bt손상복구.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt손상복구.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt손상복구.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt손상복구.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt손상복구.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt손상복구.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt손상복구.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt손상복구.Location = New System.Drawing.Point(161, 80)
        Me.bt손상복구.Name = "bt손상복구"
        Me.bt손상복구.Size = New System.Drawing.Size(87, 29)
        Me.bt손상복구.TabIndex = 102
        Me.bt손상복구.Text = ""
        Me.bt손상복구.UseVisualStyleBackColor = False
        Me.bt손상복구.Visible = False
        '
        'tmBar
        '
        Me.tmBar.Interval = 500
        '
        'lb테이블
        '
        Me.lb테이블.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb테이블.ForeColor = System.Drawing.Color.Blue
        Me.lb테이블.Location = New System.Drawing.Point(18, 317)
        Me.lb테이블.Name = "lb테이블"
        Me.lb테이블.Size = New System.Drawing.Size(168, 17)
        Me.lb테이블.TabIndex = 103
        Me.lb테이블.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pb공지
        '
        Me.pb공지.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb공지.BackColor = System.Drawing.Color.Gray
        Me.pb공지.Image = CType(resources.GetObject("pb공지.Image"), System.Drawing.Image)
        Me.pb공지.Location = New System.Drawing.Point(0, 365)
        Me.pb공지.Name = "pb공지"
        Me.pb공지.Size = New System.Drawing.Size(658, 208)
        Me.pb공지.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb공지.TabIndex = 108
        Me.pb공지.TabStop = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(566, 538)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 29)
        Me.Button2.TabIndex = 109
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ck백업후저장폴더열기
        '
        Me.ck백업후저장폴더열기.AutoSize = True
        Me.ck백업후저장폴더열기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck백업후저장폴더열기.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck백업후저장폴더열기.Location = New System.Drawing.Point(492, 298)
        Me.ck백업후저장폴더열기.Name = "ck백업후저장폴더열기"
        Me.ck백업후저장폴더열기.Size = New System.Drawing.Size(142, 19)
        Me.ck백업후저장폴더열기.TabIndex = 110
        Me.ck백업후저장폴더열기.Text = ""
        '
        'ck전자계산서복구포함
        '
        Me.ck전자계산서복구포함.AutoSize = True
        Me.ck전자계산서복구포함.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ck전자계산서복구포함.Checked = True
        Me.ck전자계산서복구포함.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck전자계산서복구포함.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck전자계산서복구포함.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck전자계산서복구포함.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ck전자계산서복구포함.Location = New System.Drawing.Point(47, 227)
        Me.ck전자계산서복구포함.Name = "ck전자계산서복구포함"
        Me.ck전자계산서복구포함.Size = New System.Drawing.Size(134, 19)
        Me.ck전자계산서복구포함.TabIndex = 114
        Me.ck전자계산서복구포함.Text = ""
        Me.ck전자계산서복구포함.UseVisualStyleBackColor = False
        '
        'ck클라우드백업
        '
        Me.ck클라우드백업.AutoSize = True
        Me.ck클라우드백업.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ck클라우드백업.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck클라우드백업.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck클라우드백업.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ck클라우드백업.Location = New System.Drawing.Point(200, 227)
        Me.ck클라우드백업.Name = "ck클라우드백업"
        Me.ck클라우드백업.Size = New System.Drawing.Size(126, 19)
        Me.ck클라우드백업.TabIndex = 177
        Me.ck클라우드백업.Text = ""
        Me.ToolTip1.SetToolTip(Me.ck클라우드백업, "")
        Me.ck클라우드백업.UseVisualStyleBackColor = False
        Me.ck클라우드백업.Visible = False
        '
        'bt클라우드안전백업
        '
        Me.bt클라우드안전백업.BackColor = System.Drawing.Color.Transparent
        Me.bt클라우드안전백업.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt클라우드안전백업.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt클라우드안전백업.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt클라우드안전백업.FlatAppearance.BorderSize = 0
        Me.bt클라우드안전백업.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt클라우드안전백업.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt클라우드안전백업.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt클라우드안전백업.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt클라우드안전백업.ForeColor = System.Drawing.Color.White
        Me.bt클라우드안전백업.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt클라우드안전백업.Location = New System.Drawing.Point(289, 151)
        Me.bt클라우드안전백업.Name = "bt클라우드안전백업"
        Me.bt클라우드안전백업.Size = New System.Drawing.Size(81, 54)
        Me.bt클라우드안전백업.TabIndex = 180
        Me.ToolTip1.SetToolTip(Me.bt클라우드안전백업, "")
        Me.bt클라우드안전백업.UseVisualStyleBackColor = False
        '
        'ck압축패스워드입력
        '
        Me.ck압축패스워드입력.AutoSize = True
        Me.ck압축패스워드입력.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ck압축패스워드입력.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck압축패스워드입력.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck압축패스워드입력.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ck압축패스워드입력.Location = New System.Drawing.Point(47, 252)
        Me.ck압축패스워드입력.Name = "ck압축패스워드입력"
        Me.ck압축패스워드입력.Size = New System.Drawing.Size(130, 19)
        Me.ck압축패스워드입력.TabIndex = 172
        Me.ck압축패스워드입력.Text = ""
        Me.ck압축패스워드입력.UseVisualStyleBackColor = False
        '
        'lb클라우드백업일시
        '
        Me.lb클라우드백업일시.AutoSize = True
        Me.lb클라우드백업일시.BackColor = System.Drawing.Color.Transparent
        Me.lb클라우드백업일시.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb클라우드백업일시.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.lb클라우드백업일시.Location = New System.Drawing.Point(409, 188)
        Me.lb클라우드백업일시.Name = "lb클라우드백업일시"
        Me.lb클라우드백업일시.Size = New System.Drawing.Size(101, 13)
        Me.lb클라우드백업일시.TabIndex = 181
        Me.lb클라우드백업일시.Text = ""
        '
        'pnMDB
        '
        Me.pnMDB.BackgroundImage = CType(resources.GetObject("pnMDB.BackgroundImage"), System.Drawing.Image)
        Me.pnMDB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnMDB.Controls.Add(Me.bt손상복구)
        Me.pnMDB.Controls.Add(Me.bt복구)
        Me.pnMDB.Controls.Add(Me.lb클라우드백업일시)
        Me.pnMDB.Controls.Add(Me.bt클라우드안전백업)
        Me.pnMDB.Controls.Add(Me.lb백업폴더)
        Me.pnMDB.Controls.Add(Me.bt백업)
        Me.pnMDB.Controls.Add(Me.bt도움말)
        Me.pnMDB.Controls.Add(Me.bt백업폴더)
        Me.pnMDB.Controls.Add(Me.ck클라우드백업)
        Me.pnMDB.Controls.Add(Me.lb원본폴더)
        Me.pnMDB.Controls.Add(Me.bt원본폴더)
        Me.pnMDB.Controls.Add(Me.tb암호)
        Me.pnMDB.Controls.Add(Me.tb암호확인)
        Me.pnMDB.Controls.Add(Me.ck압축패스워드입력)
        Me.pnMDB.Controls.Add(Me.cb드라이브)
        Me.pnMDB.Controls.Add(Me.ck전자계산서복구포함)
        Me.pnMDB.Controls.Add(Me.ckDB오류검사)
        Me.pnMDB.Controls.Add(Me.pn압축패스워드)
        Me.pnMDB.Location = New System.Drawing.Point(-1, -4)
        Me.pnMDB.Name = "pnMDB"
        Me.pnMDB.Size = New System.Drawing.Size(660, 295)
        Me.pnMDB.TabIndex = 182
        '
        'pn압축패스워드
        '
        Me.pn압축패스워드.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pn압축패스워드.BackgroundImage = CType(resources.GetObject("pn압축패스워드.BackgroundImage"), System.Drawing.Image)
        Me.pn압축패스워드.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pn압축패스워드.Location = New System.Drawing.Point(402, 213)
        Me.pn압축패스워드.Name = "pn압축패스워드"
        Me.pn압축패스워드.Size = New System.Drawing.Size(216, 71)
        Me.pn압축패스워드.TabIndex = 183
        Me.pn압축패스워드.Visible = False
        '
        'Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(659, 571)
        Me.Controls.Add(Me.pnMDB)
        Me.Controls.Add(Me.ck백업후저장폴더열기)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.pb공지)
        Me.Controls.Add(Me.lb테이블)
        Me.Controls.Add(Me.lb퍼센트)
        Me.Controls.Add(Me.ck백업후컴퓨터끄기)
        Me.Controls.Add(Me.pbarSUB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Backup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.pb공지, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMDB.ResumeLayout(False)
        Me.pnMDB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CdZipNET1 As VelnoLia.CDZipNET
    Friend WithEvents CdUnZipNET1 As VelnoLia.CDUnZipNET
    Friend WithEvents pbarSUB As System.Windows.Forms.ProgressBar
    Friend WithEvents lb퍼센트 As System.Windows.Forms.Label
    Friend WithEvents tb암호 As System.Windows.Forms.TextBox
    Friend WithEvents bt백업 As System.Windows.Forms.Button
    Friend WithEvents bt복구 As System.Windows.Forms.Button
    Friend WithEvents lb백업폴더 As System.Windows.Forms.Label
    Friend WithEvents bt백업폴더 As System.Windows.Forms.Button
    Friend WithEvents bt원본폴더 As System.Windows.Forms.Button
    Friend WithEvents lb원본폴더 As System.Windows.Forms.Label
    Friend WithEvents tb암호확인 As System.Windows.Forms.TextBox
    Friend WithEvents dlg백업폴더 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents dlg원본폴더 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cb드라이브 As System.Windows.Forms.ComboBox
    Friend WithEvents ck백업후컴퓨터끄기 As System.Windows.Forms.CheckBox
    Friend WithEvents ckDB오류검사 As System.Windows.Forms.CheckBox
    Friend WithEvents bt손상복구 As System.Windows.Forms.Button
    Friend WithEvents tmBar As System.Windows.Forms.Timer
    Friend WithEvents lb테이블 As System.Windows.Forms.Label
    Friend WithEvents pb공지 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ck백업후저장폴더열기 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전자계산서복구포함 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ck압축패스워드입력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck클라우드백업 As System.Windows.Forms.CheckBox
    Friend WithEvents bt클라우드안전백업 As System.Windows.Forms.Button
    Friend WithEvents lb클라우드백업일시 As System.Windows.Forms.Label
    Friend WithEvents pnMDB As System.Windows.Forms.Panel
    Friend WithEvents pn압축패스워드 As System.Windows.Forms.Panel
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
End Class
