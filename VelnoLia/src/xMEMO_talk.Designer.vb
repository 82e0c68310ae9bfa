Partial Class xMEMO_talk
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xMEMO_talk))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.tm1Sec창닫기 = New System.Windows.Forms.Timer(Me.components)
        Me.ctm종료 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글팝업메뉴 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctm덧글_본문게시자 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_본문게시자2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctm덧글_공개사용자표시 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_공개사용자표시2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctm직전덧글읽은사용자 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm직전덧글읽은사용자2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_직전덧글삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_직전덧글삭제2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctm본문공지글상단고정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_대화시각표시 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글글씨체 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm내덧글색상 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글바탕색상 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_알림음 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_기본음 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_조용히 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm덧글_소리파일지정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm알림창 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm응답시간 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm응답시간1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm응답시간2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.파일올리기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm다운로드폴더열기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.도움말ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tm최소화 = New System.Windows.Forms.Timer(Me.components)
        Me.bt전송 = New System.Windows.Forms.Button()
        Me.pn덧글 = New System.Windows.Forms.Panel()
        Me.lb긴급 = New System.Windows.Forms.Label()
        Me.pn팝업 = New System.Windows.Forms.Panel()
        Me.bt팝업닫기 = New System.Windows.Forms.Button()
        Me.lb팝업메시지 = New System.Windows.Forms.Label()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.tb발신문자 = New System.Windows.Forms.TextBox()
        Me.tm덧글갱신 = New System.Windows.Forms.Timer(Me.components)
        Me.tm100ms = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctm덧글팝업메뉴.SuspendLayout()
        Me.pn덧글.SuspendLayout()
        Me.pn팝업.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tm1Sec창닫기
        '
        Me.tm1Sec창닫기.Enabled = True
        Me.tm1Sec창닫기.Interval = 500
        '
        'ctm종료
        '
        Me.ctm종료.Image = CType(resources.GetObject("ctm종료.Image"), System.Drawing.Image)
        Me.ctm종료.Name = "ctm종료"
        Me.ctm종료.Size = New System.Drawing.Size(201, 22)
        Me.ctm종료.Text = "창 닫기   ESC"
        '
        'ctm덧글팝업메뉴
        '
        Me.ctm덧글팝업메뉴.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm덧글_본문게시자, Me.ctm덧글_본문게시자2, Me.ToolStripSeparator3, Me.ctm덧글_공개사용자표시, Me.ctm덧글_공개사용자표시2, Me.ToolStripSeparator4, Me.ctm직전덧글읽은사용자, Me.ctm직전덧글읽은사용자2, Me.ctm덧글_직전덧글삭제, Me.ctm덧글_직전덧글삭제2, Me.ToolStripSeparator2, Me.ctm본문공지글상단고정, Me.ctm덧글_대화시각표시, Me.ctm덧글글씨체, Me.ctm내덧글색상, Me.ctm덧글바탕색상, Me.ctm덧글_알림음, Me.ctm알림창, Me.ctm응답시간, Me.ToolStripSeparator1, Me.파일올리기ToolStripMenuItem, Me.ctm다운로드폴더열기, Me.ctm종료, Me.도움말ToolStripMenuItem})
        Me.ctm덧글팝업메뉴.Name = "ctm덧글팝업메뉴"
        Me.ctm덧글팝업메뉴.Size = New System.Drawing.Size(202, 468)
        '
        'ctm덧글_본문게시자
        '
        Me.ctm덧글_본문게시자.Image = CType(resources.GetObject("ctm덧글_본문게시자.Image"), System.Drawing.Image)
        Me.ctm덧글_본문게시자.Name = "ctm덧글_본문게시자"
        Me.ctm덧글_본문게시자.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_본문게시자.Text = "[본문게시자]     F3"
        '
        'ctm덧글_본문게시자2
        '
        Me.ctm덧글_본문게시자2.Name = "ctm덧글_본문게시자2"
        Me.ctm덧글_본문게시자2.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_본문게시자2.Text = "ㅁ 본문게시자"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(198, 6)
        '
        'ctm덧글_공개사용자표시
        '
        Me.ctm덧글_공개사용자표시.Name = "ctm덧글_공개사용자표시"
        Me.ctm덧글_공개사용자표시.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_공개사용자표시.Text = "[공개사용자표시]     F4"
        '
        'ctm덧글_공개사용자표시2
        '
        Me.ctm덧글_공개사용자표시2.Name = "ctm덧글_공개사용자표시2"
        Me.ctm덧글_공개사용자표시2.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_공개사용자표시2.Text = "ㅁ 공개사용자표시"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(198, 6)
        '
        'ctm직전덧글읽은사용자
        '
        Me.ctm직전덧글읽은사용자.Name = "ctm직전덧글읽은사용자"
        Me.ctm직전덧글읽은사용자.Size = New System.Drawing.Size(201, 22)
        Me.ctm직전덧글읽은사용자.Text = "[직전덧글확인사용자]"
        '
        'ctm직전덧글읽은사용자2
        '
        Me.ctm직전덧글읽은사용자2.Name = "ctm직전덧글읽은사용자2"
        Me.ctm직전덧글읽은사용자2.Size = New System.Drawing.Size(201, 22)
        Me.ctm직전덧글읽은사용자2.Text = "ㅁ 직전덧글확인사용자"
        '
        'ctm덧글_직전덧글삭제
        '
        Me.ctm덧글_직전덧글삭제.Image = CType(resources.GetObject("ctm덧글_직전덧글삭제.Image"), System.Drawing.Image)
        Me.ctm덧글_직전덧글삭제.Name = "ctm덧글_직전덧글삭제"
        Me.ctm덧글_직전덧글삭제.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_직전덧글삭제.Text = "[직전덧글삭제]"
        '
        'ctm덧글_직전덧글삭제2
        '
        Me.ctm덧글_직전덧글삭제2.Name = "ctm덧글_직전덧글삭제2"
        Me.ctm덧글_직전덧글삭제2.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_직전덧글삭제2.Text = "ㅁ 직전덧글삭제"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'ctm본문공지글상단고정
        '
        Me.ctm본문공지글상단고정.Name = "ctm본문공지글상단고정"
        Me.ctm본문공지글상단고정.Size = New System.Drawing.Size(201, 22)
        Me.ctm본문공지글상단고정.Text = "[본문공지글상단고정]"
        '
        'ctm덧글_대화시각표시
        '
        Me.ctm덧글_대화시각표시.Name = "ctm덧글_대화시각표시"
        Me.ctm덧글_대화시각표시.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_대화시각표시.Text = "[대화시각표시]"
        Me.ctm덧글_대화시각표시.Visible = False
        '
        'ctm덧글글씨체
        '
        Me.ctm덧글글씨체.Name = "ctm덧글글씨체"
        Me.ctm덧글글씨체.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글글씨체.Text = "[글씨체변경]"
        '
        'ctm내덧글색상
        '
        Me.ctm내덧글색상.Name = "ctm내덧글색상"
        Me.ctm내덧글색상.Size = New System.Drawing.Size(201, 22)
        Me.ctm내덧글색상.Text = "[글씨색변경]"
        '
        'ctm덧글바탕색상
        '
        Me.ctm덧글바탕색상.Name = "ctm덧글바탕색상"
        Me.ctm덧글바탕색상.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글바탕색상.Text = "[바탕색변경]"
        '
        'ctm덧글_알림음
        '
        Me.ctm덧글_알림음.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm덧글_기본음, Me.ctm덧글_조용히, Me.ctm덧글_소리파일지정})
        Me.ctm덧글_알림음.Name = "ctm덧글_알림음"
        Me.ctm덧글_알림음.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_알림음.Text = "[알림음설정]"
        '
        'ctm덧글_기본음
        '
        Me.ctm덧글_기본음.Name = "ctm덧글_기본음"
        Me.ctm덧글_기본음.Size = New System.Drawing.Size(146, 22)
        Me.ctm덧글_기본음.Text = "[기본알림음]"
        '
        'ctm덧글_조용히
        '
        Me.ctm덧글_조용히.Name = "ctm덧글_조용히"
        Me.ctm덧글_조용히.Size = New System.Drawing.Size(146, 22)
        Me.ctm덧글_조용히.Text = "[조용히읽기]"
        '
        'ctm덧글_소리파일지정
        '
        Me.ctm덧글_소리파일지정.Name = "ctm덧글_소리파일지정"
        Me.ctm덧글_소리파일지정.Size = New System.Drawing.Size(146, 22)
        Me.ctm덧글_소리파일지정.Text = "[소리파일지정]"
        '
        'ctm알림창
        '
        Me.ctm알림창.Name = "ctm알림창"
        Me.ctm알림창.Size = New System.Drawing.Size(201, 22)
        Me.ctm알림창.Text = "[기본알림창 종류설정]"
        '
        'ctm응답시간
        '
        Me.ctm응답시간.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm응답시간1, Me.ctm응답시간2})
        Me.ctm응답시간.Name = "ctm응답시간"
        Me.ctm응답시간.Size = New System.Drawing.Size(201, 22)
        Me.ctm응답시간.Text = "[응대null 30초초기화"
        '
        'ctm응답시간1
        '
        Me.ctm응답시간1.Name = "ctm응답시간1"
        Me.ctm응답시간1.Size = New System.Drawing.Size(110, 22)
        Me.ctm응답시간1.Text = "30초 설정"
        '
        'ctm응답시간2
        '
        Me.ctm응답시간2.Name = "ctm응답시간2"
        Me.ctm응답시간2.Size = New System.Drawing.Size(110, 22)
        Me.ctm응답시간2.Text = "60초 설정"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        '파일올리기ToolStripMenuItem
        '
        Me.파일올리기ToolStripMenuItem.Image = CType(resources.GetObject("파일올리기ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.파일올리기ToolStripMenuItem.Name = "파일올리기ToolStripMenuItem"
        Me.파일올리기ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.파일올리기ToolStripMenuItem.Text = "[사진 및 파일첨부]"
        '
        'ctm다운로드폴더열기
        '
        Me.ctm다운로드폴더열기.Image = CType(resources.GetObject("ctm다운로드폴더열기.Image"), System.Drawing.Image)
        Me.ctm다운로드폴더열기.Name = "ctm다운로드폴더열기"
        Me.ctm다운로드폴더열기.Size = New System.Drawing.Size(201, 22)
        Me.ctm다운로드폴더열기.Text = "[다운로드폴더열기]"
        '
        '도움말ToolStripMenuItem
        '
        Me.도움말ToolStripMenuItem.Image = CType(resources.GetObject("도움말ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.도움말ToolStripMenuItem.Name = "도움말ToolStripMenuItem"
        Me.도움말ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.도움말ToolStripMenuItem.Text = "[도움말]     F1"
        '
        'tm최소화
        '
        Me.tm최소화.Interval = 200
        '
        'bt전송
        '
        Me.bt전송.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전송.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전송.Location = New System.Drawing.Point(229, 359)
        Me.bt전송.Name = "bt전송"
        Me.bt전송.Size = New System.Drawing.Size(60, 56)
        Me.bt전송.TabIndex = 185
        Me.bt전송.Text = "전송"
        Me.bt전송.UseVisualStyleBackColor = True
        '
        'pn덧글
        '
        Me.pn덧글.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn덧글.BackColor = System.Drawing.Color.White
        Me.pn덧글.Controls.Add(Me.lb긴급)
        Me.pn덧글.Controls.Add(Me.pn팝업)
        Me.pn덧글.Controls.Add(Me.fp)
        Me.pn덧글.Controls.Add(Me.tb발신문자)
        Me.pn덧글.Controls.Add(Me.bt전송)
        Me.pn덧글.Location = New System.Drawing.Point(0, 0)
        Me.pn덧글.Margin = New System.Windows.Forms.Padding(0)
        Me.pn덧글.Name = "pn덧글"
        Me.pn덧글.Size = New System.Drawing.Size(308, 423)
        Me.pn덧글.TabIndex = 187
        '
        'lb긴급
        '
        Me.lb긴급.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb긴급.AutoSize = True
        Me.lb긴급.BackColor = System.Drawing.Color.Transparent
        Me.lb긴급.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb긴급.Location = New System.Drawing.Point(289, 361)
        Me.lb긴급.Name = "lb긴급"
        Me.lb긴급.Size = New System.Drawing.Size(17, 12)
        Me.lb긴급.TabIndex = 191
        Me.lb긴급.Text = "==="
        Me.ToolTip1.SetToolTip(Me.lb긴급, "발신문자입력창의 줄수를 늘렸다 줄였다합니다.")
        '
        'pn팝업
        '
        Me.pn팝업.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn팝업.BackColor = System.Drawing.SystemColors.Control
        Me.pn팝업.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn팝업.Controls.Add(Me.bt팝업닫기)
        Me.pn팝업.Controls.Add(Me.lb팝업메시지)
        Me.pn팝업.Location = New System.Drawing.Point(3, 390)
        Me.pn팝업.Name = "pn팝업"
        Me.pn팝업.Size = New System.Drawing.Size(302, 29)
        Me.pn팝업.TabIndex = 190
        Me.pn팝업.Visible = False
        '
        'bt팝업닫기
        '
        Me.bt팝업닫기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt팝업닫기.Image = CType(resources.GetObject("bt팝업닫기.Image"), System.Drawing.Image)
        Me.bt팝업닫기.Location = New System.Drawing.Point(276, 2)
        Me.bt팝업닫기.Name = "bt팝업닫기"
        Me.bt팝업닫기.Size = New System.Drawing.Size(23, 23)
        Me.bt팝업닫기.TabIndex = 1
        Me.bt팝업닫기.UseVisualStyleBackColor = True
        '
        'lb팝업메시지
        '
        Me.lb팝업메시지.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb팝업메시지.ForeColor = System.Drawing.Color.Blue
        Me.lb팝업메시지.Location = New System.Drawing.Point(3, 7)
        Me.lb팝업메시지.Name = "lb팝업메시지"
        Me.lb팝업메시지.Size = New System.Drawing.Size(267, 17)
        Me.lb팝업메시지.TabIndex = 0
        Me.lb팝업메시지.Text = "뭐일까"
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fp.ContextMenuStrip = Me.ctm덧글팝업메뉴
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(9, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(297, 345)
        Me.fp.TabIndex = 189
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '┌──────────────────────────────────────────────────┐
        '│: Formula compatibility setting. Do NOT remove.                                                     │
        '└──────────────────────────────────────────────────┘
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '┌──────────────────────────────────────────────────┐
        '│: Formula compatibility setting. Do NOT remove.                                                     │
        '└──────────────────────────────────────────────────┘
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb발신문자
        '
        Me.tb발신문자.AllowDrop = True
        Me.tb발신문자.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb발신문자.BackColor = System.Drawing.Color.White
        Me.tb발신문자.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb발신문자.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb발신문자.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb발신문자.Location = New System.Drawing.Point(9, 359)
        Me.tb발신문자.Multiline = True
        Me.tb발신문자.Name = "tb발신문자"
        Me.tb발신문자.Size = New System.Drawing.Size(221, 56)
        Me.tb발신문자.TabIndex = 183
        '
        'tm덧글갱신
        '
        Me.tm덧글갱신.Interval = 10000
        '
        'tm100ms
        '
        Me.tm100ms.Enabled = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'xMEMO_talk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 423)
        Me.Controls.Add(Me.pn덧글)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 999)
        Me.MinimumSize = New System.Drawing.Size(144, 137)
        Me.Name = "xMEMO_talk"
        Me.Text = "xMEMOmemo_main덧글"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ctm덧글팝업메뉴.ResumeLayout(False)
        Me.pn덧글.ResumeLayout(False)
        Me.pn덧글.PerformLayout()
        Me.pn팝업.ResumeLayout(False)
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
