Partial Class Desk용지택배승인
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk용지택배승인))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.bt인쇄해제 = New System.Windows.Forms.Button
        Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.bt택배엑셀 = New System.Windows.Forms.Button
        Me.cb발송완료 = New System.Windows.Forms.ComboBox
        Me.Fp외부 = New FarPoint.Win.Spread.FpSpread
        Me.Fp외부S = New FarPoint.Win.Spread.SheetView
        Me.bt송장번호불러오기 = New System.Windows.Forms.Button
        Me.dt송장번호 = New System.Windows.Forms.DateTimePicker
        Me.bt송장조회 = New System.Windows.Forms.Button
        Me.bt송장전송 = New System.Windows.Forms.Button
        Me.bt승인취소 = New System.Windows.Forms.Button
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.lb다운로드중 = New System.Windows.Forms.Label
        Me.ck전체보기 = New System.Windows.Forms.CheckBox
        Me.ck주문발송 = New System.Windows.Forms.CheckBox
        Me.bt문자발송 = New System.Windows.Forms.Button
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt거래처
        '
        Me.bt거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt거래처.Image = CType(resources.GetObject("bt거래처.Image"), System.Drawing.Image)
        Me.bt거래처.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래처.Location = New System.Drawing.Point(557, 14)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(68, 30)
        Me.bt거래처.TabIndex = 62
        Me.bt거래처.Text = "판매처"
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb거래처
        '
        Me.tb거래처.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb거래처.Location = New System.Drawing.Point(422, 15)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(124, 22)
        Me.tb거래처.TabIndex = 0
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Location = New System.Drawing.Point(743, 50)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(40, 40)
        Me.bt삭제.TabIndex = 73
        Me.bt삭제.Text = "삭제"
        '
        'bt새로고침
        '
        Me.bt새로고침.BackColor = System.Drawing.Color.Transparent
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.Location = New System.Drawing.Point(359, 14)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(44, 26)
        Me.bt새로고침.TabIndex = 164
        Me.bt새로고침.TabStop = False
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt새로고침, "새로고침")
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'bt인쇄해제
        '
        Me.bt인쇄해제.Location = New System.Drawing.Point(5, 79)
        Me.bt인쇄해제.Name = "bt인쇄해제"
        Me.bt인쇄해제.Size = New System.Drawing.Size(64, 24)
        Me.bt인쇄해제.TabIndex = 93
        Me.bt인쇄해제.Text = "인쇄해제"
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZ_None
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.NO_ERROR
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
        Me.CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.UNZIPSO_None
        Me.CdUnZipNET1.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.UNZIPSO2_None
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
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(0, 106)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(881, 157)
        Me.Fp.TabIndex = 100
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "INVOICE"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt택배엑셀
        '
        Me.bt택배엑셀.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt택배엑셀.BackColor = System.Drawing.Color.Red
        Me.bt택배엑셀.ForeColor = System.Drawing.Color.White
        Me.bt택배엑셀.Location = New System.Drawing.Point(789, 9)
        Me.bt택배엑셀.Name = "bt택배엑셀"
        Me.bt택배엑셀.Size = New System.Drawing.Size(80, 42)
        Me.bt택배엑셀.TabIndex = 101
        Me.bt택배엑셀.Text = "택배엑셀"
        Me.bt택배엑셀.UseVisualStyleBackColor = False
        '
        'cb발송완료
        '
        Me.cb발송완료.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb발송완료.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb발송완료.Location = New System.Drawing.Point(334, 81)
        Me.cb발송완료.MaxDropDownItems = 20
        Me.cb발송완료.Name = "cb발송완료"
        Me.cb발송완료.Size = New System.Drawing.Size(82, 21)
        Me.cb발송완료.TabIndex = 166
        '
        'Fp외부
        '
        Me.Fp외부.AccessibleDescription = "Fp외부, Sheet1, Row 2, Column 4, "
        Me.Fp외부.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp외부.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp외부.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp외부.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Location = New System.Drawing.Point(530, 8)
        Me.Fp외부.Name = "Fp외부"
        Me.Fp외부.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp외부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp외부S})
        Me.Fp외부.Size = New System.Drawing.Size(46, 0)
        Me.Fp외부.TabIndex = 167
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp외부.TextTipAppearance = TipAppearance2
        Me.Fp외부.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Visible = False
        '
        'Fp외부S
        '
        Me.Fp외부S.Reset()
        Me.Fp외부S.SheetName = "Sheet1"
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp외부S.ColumnCount = 16
        Me.Fp외부S.AutoUpdateNotes = True
        Me.Fp외부S.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부S.DefaultStyle.Locked = False
        Me.Fp외부S.DefaultStyle.Parent = "DataAreaDefault"
        Me.Fp외부S.RowHeader.Columns.Default.Resizable = False
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt송장번호불러오기
        '
        Me.bt송장번호불러오기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt송장번호불러오기.Location = New System.Drawing.Point(604, 50)
        Me.bt송장번호불러오기.Name = "bt송장번호불러오기"
        Me.bt송장번호불러오기.Size = New System.Drawing.Size(40, 40)
        Me.bt송장번호불러오기.TabIndex = 168
        Me.bt송장번호불러오기.Text = "번호"
        '
        'dt송장번호
        '
        Me.dt송장번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt송장번호.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt송장번호.CustomFormat = "yy년MM월dd일"
        Me.dt송장번호.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt송장번호.Location = New System.Drawing.Point(690, 19)
        Me.dt송장번호.Name = "dt송장번호"
        Me.dt송장번호.Size = New System.Drawing.Size(93, 21)
        Me.dt송장번호.TabIndex = 169
        '
        'bt송장조회
        '
        Me.bt송장조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt송장조회.Location = New System.Drawing.Point(697, 50)
        Me.bt송장조회.Name = "bt송장조회"
        Me.bt송장조회.Size = New System.Drawing.Size(40, 40)
        Me.bt송장조회.TabIndex = 170
        Me.bt송장조회.Text = "일자"
        '
        'bt송장전송
        '
        Me.bt송장전송.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt송장전송.Location = New System.Drawing.Point(650, 50)
        Me.bt송장전송.Name = "bt송장전송"
        Me.bt송장전송.Size = New System.Drawing.Size(40, 40)
        Me.bt송장전송.TabIndex = 171
        Me.bt송장전송.Text = "전송"
        '
        'bt승인취소
        '
        Me.bt승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인취소.Location = New System.Drawing.Point(789, 51)
        Me.bt승인취소.Name = "bt승인취소"
        Me.bt승인취소.Size = New System.Drawing.Size(80, 40)
        Me.bt승인취소.TabIndex = 66
        Me.bt승인취소.Text = "승인취소"
        '
        'gb출력기간
        '
        Me.gb출력기간.BackColor = System.Drawing.Color.Transparent
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.bt새로고침)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label10)
        Me.gb출력기간.Location = New System.Drawing.Point(5, 4)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(411, 71)
        Me.gb출력기간.TabIndex = 172
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(161, 43)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 165
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(12, 43)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 77
        Me.bt전년.Text = "지난해"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(112, 43)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 164
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(358, 43)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 76
        Me.bt금년.Text = "올해"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(260, 43)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 75
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(63, 43)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 74
        Me.bt전월.Text = "지난달"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(308, 43)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 73
        Me.bt금월.Text = "이번달"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(210, 43)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 72
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy-MM-dd_ddd"
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(201, 14)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-MM-dd_ddd"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(13, 14)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 51
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(176, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "~"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb다운로드중
        '
        Me.lb다운로드중.AutoSize = True
        Me.lb다운로드중.BackColor = System.Drawing.Color.Transparent
        Me.lb다운로드중.ForeColor = System.Drawing.Color.Red
        Me.lb다운로드중.Location = New System.Drawing.Point(89, 85)
        Me.lb다운로드중.Name = "lb다운로드중"
        Me.lb다운로드중.Size = New System.Drawing.Size(221, 12)
        Me.lb다운로드중.TabIndex = 173
        Me.lb다운로드중.Text = "라벨다운로드중 곧 사라집니다.. 기다려 주십시오."
        Me.lb다운로드중.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ck전체보기
        '
        Me.ck전체보기.AutoSize = True
        Me.ck전체보기.Location = New System.Drawing.Point(422, 41)
        Me.ck전체보기.Name = "ck전체보기"
        Me.ck전체보기.Size = New System.Drawing.Size(104, 16)
        Me.ck전체보기.TabIndex = 174
        Me.ck전체보기.Text = "배송완료 누적"
        Me.ck전체보기.Visible = False
        '
        'ck주문발송
        '
        Me.ck주문발송.AutoSize = True
        Me.ck주문발송.ForeColor = System.Drawing.Color.Blue
        Me.ck주문발송.Location = New System.Drawing.Point(422, 64)
        Me.ck주문발송.Name = "ck주문발송"
        Me.ck주문발송.Size = New System.Drawing.Size(72, 16)
        Me.ck주문발송.TabIndex = 175
        Me.ck주문발송.Text = "주문발송"
        '
        'bt문자발송
        '
        Me.bt문자발송.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt문자발송.Location = New System.Drawing.Point(557, 50)
        Me.bt문자발송.Name = "bt문자발송"
        Me.bt문자발송.Size = New System.Drawing.Size(40, 40)
        Me.bt문자발송.TabIndex = 176
        Me.bt문자발송.Text = "문자"
        '
        'Desk용지택배승인
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(881, 261)
        Me.Controls.Add(Me.bt문자발송)
        Me.Controls.Add(Me.ck주문발송)
        Me.Controls.Add(Me.ck전체보기)
        Me.Controls.Add(Me.lb다운로드중)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.bt송장전송)
        Me.Controls.Add(Me.bt송장조회)
        Me.Controls.Add(Me.dt송장번호)
        Me.Controls.Add(Me.bt송장번호불러오기)
        Me.Controls.Add(Me.Fp외부)
        Me.Controls.Add(Me.cb발송완료)
        Me.Controls.Add(Me.bt택배엑셀)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.bt인쇄해제)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt승인취소)
        Me.Controls.Add(Me.bt거래처)
        Me.MinimumSize = New System.Drawing.Size(851, 300)
        Me.Name = "Desk용지택배승인"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "용지 택배/배송 승인"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
