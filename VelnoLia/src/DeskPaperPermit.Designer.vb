Partial Public Class DeskPaperPermit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskPaperPermit))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt승인취소 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt승인 = New System.Windows.Forms.Button
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.cb박스 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.cb승인처조건 = New System.Windows.Forms.ComboBox
        Me.bt승인라벨 = New System.Windows.Forms.Button
        Me.bt구버전승인 = New System.Windows.Forms.Button
        Me.lb승인처 = New System.Windows.Forms.Label
        Me.bt주문 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.ck전체보기 = New System.Windows.Forms.CheckBox
        Me.bt인쇄해제 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.lb상호 = New System.Windows.Forms.Label
        Me.lb승인코드 = New System.Windows.Forms.Label
        Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
        Me.lb다운로드중 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ck승인일기준 = New System.Windows.Forms.CheckBox
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.bt택배엑셀 = New System.Windows.Forms.Button
        Me.bt소장님 = New System.Windows.Forms.Button
        Me.ck소장님only = New System.Windows.Forms.CheckBox
        Me.cb발송완료 = New System.Windows.Forms.ComboBox
        Me.Fp외부 = New FarPoint.Win.Spread.FpSpread
        Me.Fp외부S = New FarPoint.Win.Spread.SheetView
        Me.bt송장번호불러오기 = New System.Windows.Forms.Button
        Me.dt송장번호 = New System.Windows.Forms.DateTimePicker
        Me.bt송장조회 = New System.Windows.Forms.Button
        Me.bt송장전송 = New System.Windows.Forms.Button
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt승인취소
        '
        Me.bt승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인취소.Location = New System.Drawing.Point(905, 48)
        Me.bt승인취소.Name = "bt승인취소"
        Me.bt승인취소.Size = New System.Drawing.Size(80, 40)
        Me.bt승인취소.TabIndex = 66
        Me.bt승인취소.Text = "승인취소"
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(985, 8)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 40)
        Me.bt종료.TabIndex = 65
        Me.bt종료.Text = "종 료"
        '
        'bt승인
        '
        Me.bt승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인.Location = New System.Drawing.Point(825, 48)
        Me.bt승인.Name = "bt승인"
        Me.bt승인.Size = New System.Drawing.Size(80, 40)
        Me.bt승인.TabIndex = 1
        Me.bt승인.Text = "승 인"
        '
        'bt거래처
        '
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Location = New System.Drawing.Point(8, 23)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(64, 24)
        Me.bt거래처.TabIndex = 62
        Me.bt거래처.Text = "거래처등록"
        '
        'tb거래처
        '
        Me.tb거래처.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb거래처.Location = New System.Drawing.Point(80, 24)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(176, 22)
        Me.tb거래처.TabIndex = 0
        '
        'cb박스
        '
        Me.cb박스.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb박스.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb박스.Location = New System.Drawing.Point(264, 24)
        Me.cb박스.Name = "cb박스"
        Me.cb박스.Size = New System.Drawing.Size(82, 21)
        Me.cb박스.TabIndex = 71
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(264, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "박스금액"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Location = New System.Drawing.Point(785, 48)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(40, 40)
        Me.bt삭제.TabIndex = 73
        Me.bt삭제.Text = "삭제"
        '
        'cb승인처조건
        '
        Me.cb승인처조건.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb승인처조건.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb승인처조건.Location = New System.Drawing.Point(352, 24)
        Me.cb승인처조건.MaxDropDownItems = 20
        Me.cb승인처조건.Name = "cb승인처조건"
        Me.cb승인처조건.Size = New System.Drawing.Size(64, 21)
        Me.cb승인처조건.TabIndex = 74
        '
        'bt승인라벨
        '
        Me.bt승인라벨.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인라벨.Location = New System.Drawing.Point(985, 48)
        Me.bt승인라벨.Name = "bt승인라벨"
        Me.bt승인라벨.Size = New System.Drawing.Size(80, 40)
        Me.bt승인라벨.TabIndex = 89
        Me.bt승인라벨.Text = "승인라벨"
        '
        'bt구버전승인
        '
        Me.bt구버전승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt구버전승인.Location = New System.Drawing.Point(905, 8)
        Me.bt구버전승인.Name = "bt구버전승인"
        Me.bt구버전승인.Size = New System.Drawing.Size(80, 40)
        Me.bt구버전승인.TabIndex = 88
        Me.bt구버전승인.Text = "구버전승인"
        '
        'lb승인처
        '
        Me.lb승인처.Location = New System.Drawing.Point(360, 8)
        Me.lb승인처.Name = "lb승인처"
        Me.lb승인처.Size = New System.Drawing.Size(56, 16)
        Me.lb승인처.TabIndex = 90
        Me.lb승인처.Text = "승인처"
        Me.lb승인처.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt주문
        '
        Me.bt주문.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt주문.Location = New System.Drawing.Point(825, 8)
        Me.bt주문.Name = "bt주문"
        Me.bt주문.Size = New System.Drawing.Size(80, 40)
        Me.bt주문.TabIndex = 91
        Me.bt주문.Text = "주 문"
        '
        'bt새로고침
        '
        Me.bt새로고침.BackColor = System.Drawing.Color.Transparent
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.Location = New System.Drawing.Point(232, 58)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(33, 29)
        Me.bt새로고침.TabIndex = 164
        Me.bt새로고침.TabStop = False
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt새로고침, "다시불러오기")
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'ck전체보기
        '
        Me.ck전체보기.Location = New System.Drawing.Point(271, 59)
        Me.ck전체보기.Name = "ck전체보기"
        Me.ck전체보기.Size = New System.Drawing.Size(49, 32)
        Me.ck전체보기.TabIndex = 92
        Me.ck전체보기.Text = "전체 보기"
        '
        'bt인쇄해제
        '
        Me.bt인쇄해제.Location = New System.Drawing.Point(8, 64)
        Me.bt인쇄해제.Name = "bt인쇄해제"
        Me.bt인쇄해제.Size = New System.Drawing.Size(64, 24)
        Me.bt인쇄해제.TabIndex = 93
        Me.bt인쇄해제.Text = "인쇄해제"
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy-MM-dd"
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(432, 64)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(90, 21)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-MM-dd"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(324, 64)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(90, 21)
        Me.dt1.TabIndex = 51
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(414, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 18)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "~"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb상호
        '
        Me.lb상호.ForeColor = System.Drawing.Color.Blue
        Me.lb상호.Location = New System.Drawing.Point(451, 8)
        Me.lb상호.Name = "lb상호"
        Me.lb상호.Size = New System.Drawing.Size(184, 16)
        Me.lb상호.TabIndex = 95
        Me.lb상호.Text = "Label12"
        Me.lb상호.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb승인코드
        '
        Me.lb승인코드.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb승인코드.ForeColor = System.Drawing.Color.Red
        Me.lb승인코드.Location = New System.Drawing.Point(448, 25)
        Me.lb승인코드.Name = "lb승인코드"
        Me.lb승인코드.Size = New System.Drawing.Size(184, 24)
        Me.lb승인코드.TabIndex = 96
        Me.lb승인코드.Text = "거래처코드"
        Me.lb승인코드.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZ_UNZIP
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.CDUZ_OK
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
        Me.CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.CDUZ_SO_NONE
        Me.CdUnZipNET1.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.CDUZ_SO_NONE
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
        'lb다운로드중
        '
        Me.lb다운로드중.AutoSize = True
        Me.lb다운로드중.BackColor = System.Drawing.Color.Transparent
        Me.lb다운로드중.ForeColor = System.Drawing.Color.Red
        Me.lb다운로드중.Location = New System.Drawing.Point(8, 2)
        Me.lb다운로드중.Name = "lb다운로드중"
        Me.lb다운로드중.Size = New System.Drawing.Size(221, 12)
        Me.lb다운로드중.TabIndex = 98
        Me.lb다운로드중.Text = "업데이트 중입니다. 잠시만 기다려 주십시요!!"
        Me.lb다운로드중.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ck승인일기준
        '
        Me.ck승인일기준.Location = New System.Drawing.Point(530, 59)
        Me.ck승인일기준.Name = "ck승인일기준"
        Me.ck승인일기준.Size = New System.Drawing.Size(62, 32)
        Me.ck승인일기준.TabIndex = 99
        Me.ck승인일기준.Text = "승인일 기준"
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(0, 96)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(1073, 167)
        Me.Fp.TabIndex = 100
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt택배엑셀
        '
        Me.bt택배엑셀.BackColor = System.Drawing.Color.Red
        Me.bt택배엑셀.ForeColor = System.Drawing.Color.White
        Me.bt택배엑셀.Location = New System.Drawing.Point(80, 56)
        Me.bt택배엑셀.Name = "bt택배엑셀"
        Me.bt택배엑셀.Size = New System.Drawing.Size(70, 32)
        Me.bt택배엑셀.TabIndex = 101
        Me.bt택배엑셀.Text = "택배엑셀"
        Me.bt택배엑셀.UseVisualStyleBackColor = False
        '
        'bt소장님
        '
        Me.bt소장님.BackColor = System.Drawing.Color.Blue
        Me.bt소장님.ForeColor = System.Drawing.Color.White
        Me.bt소장님.Location = New System.Drawing.Point(156, 56)
        Me.bt소장님.Name = "bt소장님"
        Me.bt소장님.Size = New System.Drawing.Size(70, 32)
        Me.bt소장님.TabIndex = 103
        Me.bt소장님.Text = "소장님용"
        Me.bt소장님.UseVisualStyleBackColor = False
        '
        'ck소장님only
        '
        Me.ck소장님only.Location = New System.Drawing.Point(587, 58)
        Me.ck소장님only.Name = "ck소장님only"
        Me.ck소장님only.Size = New System.Drawing.Size(62, 32)
        Me.ck소장님only.TabIndex = 165
        Me.ck소장님only.Text = "소장님 Only"
        '
        'cb발송완료
        '
        Me.cb발송완료.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb발송완료.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb발송완료.Location = New System.Drawing.Point(646, 64)
        Me.cb발송완료.MaxDropDownItems = 20
        Me.cb발송완료.Name = "cb발송완료"
        Me.cb발송완료.Size = New System.Drawing.Size(82, 21)
        Me.cb발송완료.TabIndex = 166
        '
        'Fp외부
        '
        Me.Fp외부.AccessibleDescription = "Fp외부, Sheet0, Row 0, Column 0, "
        Me.Fp외부.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp외부.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp외부.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp외부.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Location = New System.Drawing.Point(530, 8)
        Me.Fp외부.Name = "Fp외부"
        Me.Fp외부.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp외부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp외부S})
        Me.Fp외부.Size = New System.Drawing.Size(38, 0)
        Me.Fp외부.TabIndex = 167
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp외부.TextTipAppearance = TipAppearance2
        Me.Fp외부.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Visible = False
        '
        'Fp외부S
        '
        Me.Fp외부S.Reset()
        Me.Fp외부S.SheetName = "Sheet0"
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp외부S.ColumnCount = 16
        Me.Fp외부S.AutoUpdateNotes = True
        Me.Fp외부S.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부S.DefaultStyle.Locked = False
        Me.Fp외부S.DefaultStyle.Parent = "한글"
        Me.Fp외부S.RowHeader.Columns.Default.Resizable = False
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt송장번호불러오기
        '
        Me.bt송장번호불러오기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt송장번호불러오기.Location = New System.Drawing.Point(745, 8)
        Me.bt송장번호불러오기.Name = "bt송장번호불러오기"
        Me.bt송장번호불러오기.Size = New System.Drawing.Size(40, 40)
        Me.bt송장번호불러오기.TabIndex = 168
        Me.bt송장번호불러오기.Text = "송장" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "번호" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "불러오기"
        '
        'dt송장번호
        '
        Me.dt송장번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt송장번호.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt송장번호.CustomFormat = "yyyy-MM-dd"
        Me.dt송장번호.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt송장번호.Location = New System.Drawing.Point(646, 10)
        Me.dt송장번호.Name = "dt송장번호"
        Me.dt송장번호.Size = New System.Drawing.Size(93, 21)
        Me.dt송장번호.TabIndex = 169
        '
        'bt송장조회
        '
        Me.bt송장조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt송장조회.Location = New System.Drawing.Point(785, 8)
        Me.bt송장조회.Name = "bt송장조회"
        Me.bt송장조회.Size = New System.Drawing.Size(40, 40)
        Me.bt송장조회.TabIndex = 170
        Me.bt송장조회.Text = "송장조회"
        '
        'bt송장전송
        '
        Me.bt송장전송.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt송장전송.Location = New System.Drawing.Point(745, 48)
        Me.bt송장전송.Name = "bt송장전송"
        Me.bt송장전송.Size = New System.Drawing.Size(40, 40)
        Me.bt송장전송.TabIndex = 171
        Me.bt송장전송.Text = "송장" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "전송"
        '
        'DeskPaperPermit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1073, 261)
        Me.Controls.Add(Me.bt송장전송)
        Me.Controls.Add(Me.bt송장조회)
        Me.Controls.Add(Me.dt송장번호)
        Me.Controls.Add(Me.bt송장번호불러오기)
        Me.Controls.Add(Me.Fp외부)
        Me.Controls.Add(Me.cb발송완료)
        Me.Controls.Add(Me.ck소장님only)
        Me.Controls.Add(Me.bt새로고침)
        Me.Controls.Add(Me.bt소장님)
        Me.Controls.Add(Me.bt택배엑셀)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.lb다운로드중)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.bt인쇄해제)
        Me.Controls.Add(Me.ck전체보기)
        Me.Controls.Add(Me.bt주문)
        Me.Controls.Add(Me.lb승인처)
        Me.Controls.Add(Me.bt승인라벨)
        Me.Controls.Add(Me.bt구버전승인)
        Me.Controls.Add(Me.cb승인처조건)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb박스)
        Me.Controls.Add(Me.bt승인취소)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt거래처)
        Me.Controls.Add(Me.bt승인)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.ck승인일기준)
        Me.Controls.Add(Me.lb승인코드)
        Me.Controls.Add(Me.lb상호)
        Me.Controls.Add(Me.dt2)
        Me.Name = "DeskPaperPermit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "탁상데스크 승인처리"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
