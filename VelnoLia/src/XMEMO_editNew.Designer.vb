Partial Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XMEMO_editNew))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.ctm본문팝업메뉴 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctm본문_본문게시자 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_본문게시자2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm본문_공개사용자표시 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_공개사용자표시2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm본문_공개사용자지정선택 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_대화 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm대화창보기 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm대화창으로열기 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm본문글씨체 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_글씨색 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_바탕색 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_선택글씨체 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_선택글씨색 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_선택글씨바탕색 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm간단한화면 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm화면고정 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm스크롤바 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_알림음 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_기본음 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_조용히 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_소리파일지정 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm초대인사말 = New System.Windows.Forms.ToolStripMenuItem
        Me.본문사진올리기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.저장ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm창최소화 = New System.Windows.Forms.ToolStripMenuItem
        Me.종료XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문_도움말 = New System.Windows.Forms.ToolStripMenuItem
        Me.tm1Sec창닫기 = New System.Windows.Forms.Timer(Me.components)
        Me.tm덧글갱신 = New System.Windows.Forms.Timer(Me.components)
        Me.pn덧글 = New System.Windows.Forms.Panel
        Me.lb긴급 = New System.Windows.Forms.Label
        Me.lb덧글_종료 = New System.Windows.Forms.Label
        Me.pn팝업 = New System.Windows.Forms.Panel
        Me.bt팝업닫기 = New System.Windows.Forms.Button
        Me.lb팝업메시지 = New System.Windows.Forms.Label
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.ctm덧글팝업메뉴 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctm덧글_본문게시자 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_본문게시자2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm본문보기 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm덧글_공개사용자표시 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_공개사용자표시2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm덧글_공개사용자지정선택 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_대화 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm직전덧글읽은사용자 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm직전덧글읽은사용자2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_직전덧글삭제 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_직전덧글삭제2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ctm본문공지글상단고정 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_대화시각표시 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm내덧글색상 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글글씨체 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글바탕색상 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_알림음 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_기본음 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_조용히 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm덧글_소리파일지정 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm알림창 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm응답시간 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm응답시간1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm응답시간2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.파일올리기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm다운로드폴더열기 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm파일내려받기 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down00 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down01 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down02 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down03 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down04 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down05 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down06 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down07 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down08 = New System.Windows.Forms.ToolStripMenuItem
        Me.Down09 = New System.Windows.Forms.ToolStripMenuItem
        Me.종료_덧글상태ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.도움말ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt전송 = New System.Windows.Forms.Button
        Me.tb발신문자 = New System.Windows.Forms.TextBox
        Me.pn본문 = New System.Windows.Forms.Panel
        Me.pn콘트롤바틈 = New System.Windows.Forms.Panel
        Me.lb선택글씨바탕색 = New System.Windows.Forms.Label
        Me.lb선택글씨색 = New System.Windows.Forms.Label
        Me.lb선택글씨체 = New System.Windows.Forms.Label
        Me.pb사진보기 = New System.Windows.Forms.PictureBox
        Me.bt덧글보기 = New System.Windows.Forms.Button
        Me.pn본문입력부 = New System.Windows.Forms.Panel
        Me.lb본문_종료 = New System.Windows.Forms.Label
        Me.tb본문 = New System.Windows.Forms.RichTextBox
        Me.pn콘트롤탑 = New System.Windows.Forms.Panel
        Me.bt대화 = New System.Windows.Forms.Button
        Me.bt본문추가 = New System.Windows.Forms.Button
        Me.bt본문삭제 = New System.Windows.Forms.Button
        Me.bt본문사진올리기 = New System.Windows.Forms.Button
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.ck팝업 = New System.Windows.Forms.CheckBox
        Me.bt본문저장 = New System.Windows.Forms.Button
        Me.ck공개 = New System.Windows.Forms.CheckBox
        Me.tm100ms = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctm본문팝업메뉴.SuspendLayout()
        Me.pn덧글.SuspendLayout()
        Me.pn팝업.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctm덧글팝업메뉴.SuspendLayout()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn본문.SuspendLayout()
        Me.pn콘트롤바틈.SuspendLayout()
        CType(Me.pb사진보기, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn본문입력부.SuspendLayout()
        Me.pn콘트롤탑.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctm본문팝업메뉴
        '
        Me.ctm본문팝업메뉴.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm본문_본문게시자, Me.ctm본문_본문게시자2, Me.ToolStripSeparator9, Me.ctm본문_공개사용자표시, Me.ctm본문_공개사용자표시2, Me.ToolStripSeparator10, Me.ctm본문_공개사용자지정선택, Me.ctm본문_대화, Me.ctm대화창보기, Me.ctm대화창으로열기, Me.ToolStripSeparator2, Me.ctm본문글씨체, Me.ctm본문_글씨색, Me.ctm본문_바탕색, Me.ctm본문_선택글씨체, Me.ctm본문_선택글씨색, Me.ctm본문_선택글씨바탕색, Me.ToolStripSeparator3, Me.ctm간단한화면, Me.ctm화면고정, Me.ctm스크롤바, Me.ctm본문_알림음, Me.ToolStripSeparator1, Me.ctm초대인사말, Me.본문사진올리기ToolStripMenuItem, Me.저장ToolStripMenuItem, Me.ctm창최소화, Me.종료XToolStripMenuItem, Me.ctm본문_도움말})
        Me.ctm본문팝업메뉴.Name = "contextMenuStrip1"
        Me.ctm본문팝업메뉴.Size = New System.Drawing.Size(195, 562)
        '
        'ctm본문_본문게시자
        '
        Me.ctm본문_본문게시자.Image = CType(resources.GetObject("ctm본문_본문게시자.Image"), System.Drawing.Image)
        Me.ctm본문_본문게시자.Name = "ctm본문_본문게시자"
        Me.ctm본문_본문게시자.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_본문게시자.Text = "대화상태 켜놓지 않기"
        '
        'ctm본문_본문게시자2
        '
        Me.ctm본문_본문게시자2.Name = "ctm본문_본문게시자2"
        Me.ctm본문_본문게시자2.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_본문게시자2.Text = "Red        Color"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(191, 6)
        '
        'ctm본문_공개사용자표시
        '
        Me.ctm본문_공개사용자표시.Name = "ctm본문_공개사용자표시"
        Me.ctm본문_공개사용자표시.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_공개사용자표시.Text = "공개사용자표시"
        '
        'ctm본문_공개사용자표시2
        '
        Me.ctm본문_공개사용자표시2.Name = "ctm본문_공개사용자표시2"
        Me.ctm본문_공개사용자표시2.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_공개사용자표시2.Text = "지정사용자 메시지 읽기"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(191, 6)
        '
        'ctm본문_공개사용자지정선택
        '
        Me.ctm본문_공개사용자지정선택.Name = "ctm본문_공개사용자지정선택"
        Me.ctm본문_공개사용자지정선택.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_공개사용자지정선택.Text = "사용자지정 보내기"
        Me.ctm본문_공개사용자지정선택.Visible = False
        '
        'ctm본문_대화
        '
        Me.ctm본문_대화.Name = "ctm본문_대화"
        Me.ctm본문_대화.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_대화.Text = "대화 창으로 열기"
        '
        'ctm대화창보기
        '
        Me.ctm대화창보기.Name = "ctm대화창보기"
        Me.ctm대화창보기.Size = New System.Drawing.Size(194, 22)
        Me.ctm대화창보기.Text = "대화 창으로 보기"
        '
        'ctm대화창으로열기
        '
        Me.ctm대화창으로열기.Name = "ctm대화창으로열기"
        Me.ctm대화창으로열기.Size = New System.Drawing.Size(194, 22)
        Me.ctm대화창으로열기.Text = "종료후 대화창 열기"
        Me.ctm대화창으로열기.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(191, 6)
        '
        'ctm본문글씨체
        '
        Me.ctm본문글씨체.Name = "ctm본문글씨체"
        Me.ctm본문글씨체.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문글씨체.Text = "글씨체변경"
        '
        'ctm본문_글씨색
        '
        Me.ctm본문_글씨색.Name = "ctm본문_글씨색"
        Me.ctm본문_글씨색.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_글씨색.Text = "글씨색변경"
        '
        'ctm본문_바탕색
        '
        Me.ctm본문_바탕색.Name = "ctm본문_바탕색"
        Me.ctm본문_바탕색.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_바탕색.Text = "바탕색변경"
        '
        'ctm본문_선택글씨체
        '
        Me.ctm본문_선택글씨체.Name = "ctm본문_선택글씨체"
        Me.ctm본문_선택글씨체.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_선택글씨체.Text = "선택글씨체 변경"
        Me.ctm본문_선택글씨체.Visible = False
        '
        'ctm본문_선택글씨색
        '
        Me.ctm본문_선택글씨색.Name = "ctm본문_선택글씨색"
        Me.ctm본문_선택글씨색.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_선택글씨색.Text = "선택글씨색 변경"
        Me.ctm본문_선택글씨색.Visible = False
        '
        'ctm본문_선택글씨바탕색
        '
        Me.ctm본문_선택글씨바탕색.Name = "ctm본문_선택글씨바탕색"
        Me.ctm본문_선택글씨바탕색.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_선택글씨바탕색.Text = "선택글씨바탕색 변경"
        Me.ctm본문_선택글씨바탕색.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(191, 6)
        '
        'ctm간단한화면
        '
        Me.ctm간단한화면.Name = "ctm간단한화면"
        Me.ctm간단한화면.Size = New System.Drawing.Size(194, 22)
        Me.ctm간단한화면.Text = "대화보이도록 조절"
        '
        'ctm화면고정
        '
        Me.ctm화면고정.Name = "ctm화면고정"
        Me.ctm화면고정.Size = New System.Drawing.Size(194, 22)
        Me.ctm화면고정.Text = "화면고정"
        '
        'ctm스크롤바
        '
        Me.ctm스크롤바.Name = "ctm스크롤바"
        Me.ctm스크롤바.Size = New System.Drawing.Size(194, 22)
        Me.ctm스크롤바.Text = "스크롤바 삭제"
        '
        'ctm본문_알림음
        '
        Me.ctm본문_알림음.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm본문_기본음, Me.ctm본문_조용히, Me.ctm본문_소리파일지정})
        Me.ctm본문_알림음.Name = "ctm본문_알림음"
        Me.ctm본문_알림음.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_알림음.Text = "알림음"
        '
        'ctm본문_기본음
        '
        Me.ctm본문_기본음.Name = "ctm본문_기본음"
        Me.ctm본문_기본음.Size = New System.Drawing.Size(146, 22)
        Me.ctm본문_기본음.Text = "기본음"
        '
        'ctm본문_조용히
        '
        Me.ctm본문_조용히.Name = "ctm본문_조용히"
        Me.ctm본문_조용히.Size = New System.Drawing.Size(146, 22)
        Me.ctm본문_조용히.Text = "조용히"
        '
        'ctm본문_소리파일지정
        '
        Me.ctm본문_소리파일지정.Name = "ctm본문_소리파일지정"
        Me.ctm본문_소리파일지정.Size = New System.Drawing.Size(146, 22)
        Me.ctm본문_소리파일지정.Text = "소리파일지정..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(191, 6)
        '
        'ctm초대인사말
        '
        Me.ctm초대인사말.Name = "ctm초대인사말"
        Me.ctm초대인사말.Size = New System.Drawing.Size(194, 22)
        Me.ctm초대인사말.Text = "초대인사말"
        '
        '본문사진올리기ToolStripMenuItem
        '
        Me.본문사진올리기ToolStripMenuItem.Image = CType(resources.GetObject("본문사진올리기ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.본문사진올리기ToolStripMenuItem.Name = "본문사진올리기ToolStripMenuItem"
        Me.본문사진올리기ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.본문사진올리기ToolStripMenuItem.Text = "보일러피"
        '
        '저장ToolStripMenuItem
        '
        Me.저장ToolStripMenuItem.Image = CType(resources.GetObject("저장ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.저장ToolStripMenuItem.Name = "저장ToolStripMenuItem"
        Me.저장ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.저장ToolStripMenuItem.Text = "저장"
        '
        'ctm창최소화
        '
        Me.ctm창최소화.Name = "ctm창최소화"
        Me.ctm창최소화.Size = New System.Drawing.Size(194, 22)
        Me.ctm창최소화.Text = "창최소화"
        '
        '종료XToolStripMenuItem
        '
        Me.종료XToolStripMenuItem.Image = CType(resources.GetObject("종료XToolStripMenuItem.Image"), System.Drawing.Image)
        Me.종료XToolStripMenuItem.Name = "종료XToolStripMenuItem"
        Me.종료XToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.종료XToolStripMenuItem.Text = "종료"
        '
        'ctm본문_도움말
        '
        Me.ctm본문_도움말.Image = CType(resources.GetObject("ctm본문_도움말.Image"), System.Drawing.Image)
        Me.ctm본문_도움말.Name = "ctm본문_도움말"
        Me.ctm본문_도움말.Size = New System.Drawing.Size(194, 22)
        Me.ctm본문_도움말.Text = "도움말"
        '
        'tm1Sec창닫기
        '
        Me.tm1Sec창닫기.Enabled = True
        Me.tm1Sec창닫기.Interval = 500
        '
        'tm덧글갱신
        '
        Me.tm덧글갱신.Interval = 10000
        '
        'pn덧글
        '
        Me.pn덧글.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn덧글.BackColor = System.Drawing.Color.White
        Me.pn덧글.Controls.Add(Me.lb긴급)
        Me.pn덧글.Controls.Add(Me.lb덧글_종료)
        Me.pn덧글.Controls.Add(Me.pn팝업)
        Me.pn덧글.Controls.Add(Me.fp)
        Me.pn덧글.Controls.Add(Me.bt전송)
        Me.pn덧글.Controls.Add(Me.tb발신문자)
        Me.pn덧글.Location = New System.Drawing.Point(0, 0)
        Me.pn덧글.Margin = New System.Windows.Forms.Padding(0)
        Me.pn덧글.Name = "pn덧글"
        Me.pn덧글.Size = New System.Drawing.Size(308, 423)
        Me.pn덧글.TabIndex = 181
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
        Me.lb긴급.TabIndex = 192
        Me.lb긴급.Text = "!!!"
        Me.ToolTip1.SetToolTip(Me.lb긴급, "전송누락이 발생된 메시지입니다, 마우스를 위치시키시면 상세사항 보실수 있으며 다" & _
                "른 모든사용자는 이용 불가합니다")
        '
        'lb덧글_종료
        '
        Me.lb덧글_종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb덧글_종료.AutoSize = True
        Me.lb덧글_종료.BackColor = System.Drawing.Color.Blue
        Me.lb덧글_종료.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb덧글_종료.Location = New System.Drawing.Point(297, 0)
        Me.lb덧글_종료.Name = "lb덧글_종료"
        Me.lb덧글_종료.Size = New System.Drawing.Size(12, 12)
        Me.lb덧글_종료.TabIndex = 187
        Me.lb덧글_종료.Text = "x"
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
        Me.pn팝업.TabIndex = 189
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
        Me.lb팝업메시지.Text = "메시지입니다"
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fp.ContextMenuStrip = Me.ctm덧글팝업메뉴
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp.Location = New System.Drawing.Point(9, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(297, 345)
        Me.fp.TabIndex = 188
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        '
        'ctm덧글팝업메뉴
        '
        Me.ctm덧글팝업메뉴.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm덧글_본문게시자, Me.ctm덧글_본문게시자2, Me.ctm본문보기, Me.ToolStripSeparator6, Me.ctm덧글_공개사용자표시, Me.ctm덧글_공개사용자표시2, Me.ToolStripSeparator7, Me.ctm덧글_공개사용자지정선택, Me.ctm덧글_대화, Me.ToolStripSeparator8, Me.ctm직전덧글읽은사용자, Me.ctm직전덧글읽은사용자2, Me.ctm덧글_직전덧글삭제, Me.ctm덧글_직전덧글삭제2, Me.ToolStripSeparator4, Me.ctm본문공지글상단고정, Me.ctm덧글_대화시각표시, Me.ctm내덧글색상, Me.ctm덧글글씨체, Me.ctm덧글바탕색상, Me.ctm덧글_알림음, Me.ctm알림창, Me.ctm응답시간, Me.ToolStripSeparator5, Me.파일올리기ToolStripMenuItem, Me.ctm다운로드폴더열기, Me.ctm파일내려받기, Me.종료_덧글상태ToolStripMenuItem, Me.도움말ToolStripMenuItem})
        Me.ctm덧글팝업메뉴.Name = "contextMenuStrip1"
        Me.ctm덧글팝업메뉴.Size = New System.Drawing.Size(202, 562)
        '
        'ctm덧글_본문게시자
        '
        Me.ctm덧글_본문게시자.Image = CType(resources.GetObject("ctm덧글_본문게시자.Image"), System.Drawing.Image)
        Me.ctm덧글_본문게시자.Name = "ctm덧글_본문게시자"
        Me.ctm덧글_본문게시자.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_본문게시자.Text = "대화상태 켜놓지 않기"
        '
        'ctm덧글_본문게시자2
        '
        Me.ctm덧글_본문게시자2.Name = "ctm덧글_본문게시자2"
        Me.ctm덧글_본문게시자2.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_본문게시자2.Text = "Red        Color"
        '
        'ctm본문보기
        '
        Me.ctm본문보기.Name = "ctm본문보기"
        Me.ctm본문보기.Size = New System.Drawing.Size(201, 22)
        Me.ctm본문보기.Text = "본문 보기 ※"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(198, 6)
        '
        'ctm덧글_공개사용자표시
        '
        Me.ctm덧글_공개사용자표시.Name = "ctm덧글_공개사용자표시"
        Me.ctm덧글_공개사용자표시.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_공개사용자표시.Text = "공개사용자표시"
        '
        'ctm덧글_공개사용자표시2
        '
        Me.ctm덧글_공개사용자표시2.Name = "ctm덧글_공개사용자표시2"
        Me.ctm덧글_공개사용자표시2.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_공개사용자표시2.Text = "지정사용자 메시지 읽기"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(198, 6)
        '
        'ctm덧글_공개사용자지정선택
        '
        Me.ctm덧글_공개사용자지정선택.Name = "ctm덧글_공개사용자지정선택"
        Me.ctm덧글_공개사용자지정선택.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_공개사용자지정선택.Text = "사용자지정 보내기"
        Me.ctm덧글_공개사용자지정선택.Visible = False
        '
        'ctm덧글_대화
        '
        Me.ctm덧글_대화.Name = "ctm덧글_대화"
        Me.ctm덧글_대화.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_대화.Text = "대화 창으로 열기"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(198, 6)
        '
        'ctm직전덧글읽은사용자
        '
        Me.ctm직전덧글읽은사용자.Name = "ctm직전덧글읽은사용자"
        Me.ctm직전덧글읽은사용자.Size = New System.Drawing.Size(201, 22)
        Me.ctm직전덧글읽은사용자.Text = "직전덧글 읽은사용자..!"
        '
        'ctm직전덧글읽은사용자2
        '
        Me.ctm직전덧글읽은사용자2.Name = "ctm직전덧글읽은사용자2"
        Me.ctm직전덧글읽은사용자2.Size = New System.Drawing.Size(201, 22)
        Me.ctm직전덧글읽은사용자2.Text = "직전덧글 읽은사용자2..!"
        '
        'ctm덧글_직전덧글삭제
        '
        Me.ctm덧글_직전덧글삭제.Image = CType(resources.GetObject("ctm덧글_직전덧글삭제.Image"), System.Drawing.Image)
        Me.ctm덧글_직전덧글삭제.Name = "ctm덧글_직전덧글삭제"
        Me.ctm덧글_직전덧글삭제.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_직전덧글삭제.Text = "직전 덧글 삭제"
        '
        'ctm덧글_직전덧글삭제2
        '
        Me.ctm덧글_직전덧글삭제2.Name = "ctm덧글_직전덧글삭제2"
        Me.ctm덧글_직전덧글삭제2.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_직전덧글삭제2.Text = "지정한 사용자 덧글 삭제"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(198, 6)
        '
        'ctm본문공지글상단고정
        '
        Me.ctm본문공지글상단고정.Name = "ctm본문공지글상단고정"
        Me.ctm본문공지글상단고정.Size = New System.Drawing.Size(201, 22)
        Me.ctm본문공지글상단고정.Text = "본문공지글 상단고정"
        '
        'ctm덧글_대화시각표시
        '
        Me.ctm덧글_대화시각표시.Name = "ctm덧글_대화시각표시"
        Me.ctm덧글_대화시각표시.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_대화시각표시.Text = "대화시각 표시 안함"
        Me.ctm덧글_대화시각표시.Visible = False
        '
        'ctm내덧글색상
        '
        Me.ctm내덧글색상.Name = "ctm내덧글색상"
        Me.ctm내덧글색상.Size = New System.Drawing.Size(201, 22)
        Me.ctm내덧글색상.Text = "내 덧글 색상"
        '
        'ctm덧글글씨체
        '
        Me.ctm덧글글씨체.Name = "ctm덧글글씨체"
        Me.ctm덧글글씨체.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글글씨체.Text = "글씨체변경"
        '
        'ctm덧글바탕색상
        '
        Me.ctm덧글바탕색상.Name = "ctm덧글바탕색상"
        Me.ctm덧글바탕색상.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글바탕색상.Text = "바탕색상변경"
        '
        'ctm덧글_알림음
        '
        Me.ctm덧글_알림음.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm덧글_기본음, Me.ctm덧글_조용히, Me.ctm덧글_소리파일지정})
        Me.ctm덧글_알림음.Name = "ctm덧글_알림음"
        Me.ctm덧글_알림음.Size = New System.Drawing.Size(201, 22)
        Me.ctm덧글_알림음.Text = "알림음"
        '
        'ctm덧글_기본음
        '
        Me.ctm덧글_기본음.Name = "ctm덧글_기본음"
        Me.ctm덧글_기본음.Size = New System.Drawing.Size(146, 22)
        Me.ctm덧글_기본음.Text = "기본음"
        '
        'ctm덧글_조용히
        '
        Me.ctm덧글_조용히.Name = "ctm덧글_조용히"
        Me.ctm덧글_조용히.Size = New System.Drawing.Size(146, 22)
        Me.ctm덧글_조용히.Text = "조용히"
        '
        'ctm덧글_소리파일지정
        '
        Me.ctm덧글_소리파일지정.Name = "ctm덧글_소리파일지정"
        Me.ctm덧글_소리파일지정.Size = New System.Drawing.Size(146, 22)
        Me.ctm덧글_소리파일지정.Text = "소리파일지정..."
        '
        'ctm알림창
        '
        Me.ctm알림창.Name = "ctm알림창"
        Me.ctm알림창.Size = New System.Drawing.Size(201, 22)
        Me.ctm알림창.Text = "알림창"
        '
        'ctm응답시간
        '
        Me.ctm응답시간.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm응답시간1, Me.ctm응답시간2})
        Me.ctm응답시간.Name = "ctm응답시간"
        Me.ctm응답시간.Size = New System.Drawing.Size(201, 22)
        Me.ctm응답시간.Text = "응답시간"
        '
        'ctm응답시간1
        '
        Me.ctm응답시간1.Name = "ctm응답시간1"
        Me.ctm응답시간1.Size = New System.Drawing.Size(110, 22)
        Me.ctm응답시간1.Text = "응답시간"
        '
        'ctm응답시간2
        '
        Me.ctm응답시간2.Name = "ctm응답시간2"
        Me.ctm응답시간2.Size = New System.Drawing.Size(110, 22)
        Me.ctm응답시간2.Text = "응답체크"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(198, 6)
        '
        '파일올리기ToolStripMenuItem
        '
        Me.파일올리기ToolStripMenuItem.Image = CType(resources.GetObject("파일올리기ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.파일올리기ToolStripMenuItem.Name = "파일올리기ToolStripMenuItem"
        Me.파일올리기ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.파일올리기ToolStripMenuItem.Text = "파일올리기.."
        '
        'ctm다운로드폴더열기
        '
        Me.ctm다운로드폴더열기.Image = CType(resources.GetObject("ctm다운로드폴더열기.Image"), System.Drawing.Image)
        Me.ctm다운로드폴더열기.Name = "ctm다운로드폴더열기"
        Me.ctm다운로드폴더열기.Size = New System.Drawing.Size(201, 22)
        Me.ctm다운로드폴더열기.Text = "다운로드 폴더 열기"
        '
        'ctm파일내려받기
        '
        Me.ctm파일내려받기.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Down00, Me.Down01, Me.Down02, Me.Down03, Me.Down04, Me.Down05, Me.Down06, Me.Down07, Me.Down08, Me.Down09})
        Me.ctm파일내려받기.Name = "ctm파일내려받기"
        Me.ctm파일내려받기.Size = New System.Drawing.Size(201, 22)
        Me.ctm파일내려받기.Text = "파일내려받기"
        '
        'Down00
        '
        Me.Down00.Name = "Down00"
        Me.Down00.Size = New System.Drawing.Size(118, 22)
        Me.Down00.Text = "Down00"
        '
        'Down01
        '
        Me.Down01.Name = "Down01"
        Me.Down01.Size = New System.Drawing.Size(118, 22)
        Me.Down01.Text = "Down01"
        '
        'Down02
        '
        Me.Down02.Name = "Down02"
        Me.Down02.Size = New System.Drawing.Size(118, 22)
        Me.Down02.Text = "Down02"
        '
        'Down03
        '
        Me.Down03.Name = "Down03"
        Me.Down03.Size = New System.Drawing.Size(118, 22)
        Me.Down03.Text = "Down03"
        '
        'Down04
        '
        Me.Down04.Name = "Down04"
        Me.Down04.Size = New System.Drawing.Size(118, 22)
        Me.Down04.Text = "Down04"
        '
        'Down05
        '
        Me.Down05.Name = "Down05"
        Me.Down05.Size = New System.Drawing.Size(118, 22)
        Me.Down05.Text = "Down05"
        '
        'Down06
        '
        Me.Down06.Name = "Down06"
        Me.Down06.Size = New System.Drawing.Size(118, 22)
        Me.Down06.Text = "Down06"
        '
        'Down07
        '
        Me.Down07.Name = "Down07"
        Me.Down07.Size = New System.Drawing.Size(118, 22)
        Me.Down07.Text = "Down07"
        '
        'Down08
        '
        Me.Down08.Name = "Down08"
        Me.Down08.Size = New System.Drawing.Size(118, 22)
        Me.Down08.Text = "Down08"
        '
        'Down09
        '
        Me.Down09.Name = "Down09"
        Me.Down09.Size = New System.Drawing.Size(118, 22)
        Me.Down09.Text = "Down09"
        '
        '종료_덧글상태ToolStripMenuItem
        '
        Me.종료_덧글상태ToolStripMenuItem.Image = CType(resources.GetObject("종료_덧글상태ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.종료_덧글상태ToolStripMenuItem.Name = "종료_덧글상태ToolStripMenuItem"
        Me.종료_덧글상태ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.종료_덧글상태ToolStripMenuItem.Text = "종료 ( 지우는개 )"
        '
        '도움말ToolStripMenuItem
        '
        Me.도움말ToolStripMenuItem.Image = CType(resources.GetObject("도움말ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.도움말ToolStripMenuItem.Name = "도움말ToolStripMenuItem"
        Me.도움말ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.도움말ToolStripMenuItem.Text = "도움말 및 사용설명"
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt전송
        '
        Me.bt전송.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전송.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전송.Location = New System.Drawing.Point(228, 359)
        Me.bt전송.Name = "bt전송"
        Me.bt전송.Size = New System.Drawing.Size(60, 56)
        Me.bt전송.TabIndex = 186
        Me.bt전송.Text = "전송"
        Me.bt전송.UseVisualStyleBackColor = True
        '
        'tb발신문자
        '
        Me.tb발신문자.AllowDrop = True
        Me.tb발신문자.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb발신문자.BackColor = System.Drawing.Color.White
        Me.tb발신문자.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb발신문자.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb발신문자.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb발신문자.Location = New System.Drawing.Point(8, 359)
        Me.tb발신문자.Multiline = True
        Me.tb발신문자.Name = "tb발신문자"
        Me.tb발신문자.Size = New System.Drawing.Size(221, 56)
        Me.tb발신문자.TabIndex = 184
        '
        'pn본문
        '
        Me.pn본문.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn본문.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pn본문.Controls.Add(Me.pn콘트롤바틈)
        Me.pn본문.Controls.Add(Me.pn본문입력부)
        Me.pn본문.Controls.Add(Me.pn콘트롤탑)
        Me.pn본문.Location = New System.Drawing.Point(0, 0)
        Me.pn본문.Margin = New System.Windows.Forms.Padding(0)
        Me.pn본문.Name = "pn본문"
        Me.pn본문.Size = New System.Drawing.Size(308, 423)
        Me.pn본문.TabIndex = 188
        '
        'pn콘트롤바틈
        '
        Me.pn콘트롤바틈.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pn콘트롤바틈.Controls.Add(Me.lb선택글씨바탕색)
        Me.pn콘트롤바틈.Controls.Add(Me.lb선택글씨색)
        Me.pn콘트롤바틈.Controls.Add(Me.lb선택글씨체)
        Me.pn콘트롤바틈.Controls.Add(Me.pb사진보기)
        Me.pn콘트롤바틈.Controls.Add(Me.bt덧글보기)
        Me.pn콘트롤바틈.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pn콘트롤바틈.Location = New System.Drawing.Point(0, 386)
        Me.pn콘트롤바틈.Name = "pn콘트롤바틈"
        Me.pn콘트롤바틈.Size = New System.Drawing.Size(308, 37)
        Me.pn콘트롤바틈.TabIndex = 188
        '
        'lb선택글씨바탕색
        '
        Me.lb선택글씨바탕색.AutoSize = True
        Me.lb선택글씨바탕색.BackColor = System.Drawing.Color.Purple
        Me.lb선택글씨바탕색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb선택글씨바탕색.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb선택글씨바탕색.ForeColor = System.Drawing.Color.White
        Me.lb선택글씨바탕색.Location = New System.Drawing.Point(111, 12)
        Me.lb선택글씨바탕색.Name = "lb선택글씨바탕색"
        Me.lb선택글씨바탕색.Size = New System.Drawing.Size(23, 15)
        Me.lb선택글씨바탕색.TabIndex = 182
        Me.lb선택글씨바탕색.Text = "ㄱ"
        '
        'lb선택글씨색
        '
        Me.lb선택글씨색.AutoSize = True
        Me.lb선택글씨색.BackColor = System.Drawing.Color.Transparent
        Me.lb선택글씨색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb선택글씨색.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb선택글씨색.ForeColor = System.Drawing.Color.Blue
        Me.lb선택글씨색.Location = New System.Drawing.Point(90, 12)
        Me.lb선택글씨색.Name = "lb선택글씨색"
        Me.lb선택글씨색.Size = New System.Drawing.Size(23, 15)
        Me.lb선택글씨색.TabIndex = 181
        Me.lb선택글씨색.Text = "ㄱ"
        '
        'lb선택글씨체
        '
        Me.lb선택글씨체.AutoSize = True
        Me.lb선택글씨체.BackColor = System.Drawing.Color.Transparent
        Me.lb선택글씨체.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb선택글씨체.Font = New System.Drawing.Font("굴림", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb선택글씨체.Location = New System.Drawing.Point(71, 12)
        Me.lb선택글씨체.Name = "lb선택글씨체"
        Me.lb선택글씨체.Size = New System.Drawing.Size(23, 15)
        Me.lb선택글씨체.TabIndex = 180
        Me.lb선택글씨체.Text = "ㄱ"
        '
        'pb사진보기
        '
        Me.pb사진보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb사진보기.BackColor = System.Drawing.Color.White
        Me.pb사진보기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pb사진보기.Location = New System.Drawing.Point(240, 1)
        Me.pb사진보기.Name = "pb사진보기"
        Me.pb사진보기.Size = New System.Drawing.Size(68, 36)
        Me.pb사진보기.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb사진보기.TabIndex = 176
        Me.pb사진보기.TabStop = False
        '
        'bt덧글보기
        '
        Me.bt덧글보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt덧글보기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt덧글보기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt덧글보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt덧글보기.Location = New System.Drawing.Point(0, 1)
        Me.bt덧글보기.Name = "bt덧글보기"
        Me.bt덧글보기.Size = New System.Drawing.Size(65, 36)
        Me.bt덧글보기.TabIndex = 179
        Me.bt덧글보기.Text = "덧글<<"
        Me.bt덧글보기.UseVisualStyleBackColor = True
        '
        'pn본문입력부
        '
        Me.pn본문입력부.Controls.Add(Me.lb본문_종료)
        Me.pn본문입력부.Controls.Add(Me.tb본문)
        Me.pn본문입력부.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn본문입력부.Location = New System.Drawing.Point(0, 47)
        Me.pn본문입력부.Name = "pn본문입력부"
        Me.pn본문입력부.Size = New System.Drawing.Size(308, 376)
        Me.pn본문입력부.TabIndex = 189
        '
        'lb본문_종료
        '
        Me.lb본문_종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb본문_종료.AutoSize = True
        Me.lb본문_종료.BackColor = System.Drawing.Color.Red
        Me.lb본문_종료.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb본문_종료.Location = New System.Drawing.Point(295, 1)
        Me.lb본문_종료.Name = "lb본문_종료"
        Me.lb본문_종료.Size = New System.Drawing.Size(12, 12)
        Me.lb본문_종료.TabIndex = 2
        Me.lb본문_종료.Text = "x"
        '
        'tb본문
        '
        Me.tb본문.AllowDrop = True
        Me.tb본문.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb본문.AutoWordSelection = True
        Me.tb본문.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb본문.ContextMenuStrip = Me.ctm본문팝업메뉴
        Me.tb본문.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb본문.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb본문.Location = New System.Drawing.Point(12, 11)
        Me.tb본문.Name = "tb본문"
        Me.tb본문.Size = New System.Drawing.Size(285, 317)
        Me.tb본문.TabIndex = 1
        Me.tb본문.Text = ""
        '
        'pn콘트롤탑
        '
        Me.pn콘트롤탑.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pn콘트롤탑.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn콘트롤탑.Controls.Add(Me.bt대화)
        Me.pn콘트롤탑.Controls.Add(Me.bt본문추가)
        Me.pn콘트롤탑.Controls.Add(Me.bt본문삭제)
        Me.pn콘트롤탑.Controls.Add(Me.bt본문사진올리기)
        Me.pn콘트롤탑.Controls.Add(Me.TrackBar1)
        Me.pn콘트롤탑.Controls.Add(Me.ck팝업)
        Me.pn콘트롤탑.Controls.Add(Me.bt본문저장)
        Me.pn콘트롤탑.Controls.Add(Me.ck공개)
        Me.pn콘트롤탑.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn콘트롤탑.Location = New System.Drawing.Point(0, 0)
        Me.pn콘트롤탑.Margin = New System.Windows.Forms.Padding(0)
        Me.pn콘트롤탑.Name = "pn콘트롤탑"
        Me.pn콘트롤탑.Size = New System.Drawing.Size(308, 47)
        Me.pn콘트롤탑.TabIndex = 187
        '
        'bt대화
        '
        Me.bt대화.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt대화.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt대화.Image = CType(resources.GetObject("bt대화.Image"), System.Drawing.Image)
        Me.bt대화.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대화.Location = New System.Drawing.Point(201, 22)
        Me.bt대화.Name = "bt대화"
        Me.bt대화.Size = New System.Drawing.Size(53, 23)
        Me.bt대화.TabIndex = 176
        Me.bt대화.Text = "대화"
        Me.bt대화.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt대화.UseVisualStyleBackColor = True
        '
        'bt본문추가
        '
        Me.bt본문추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt본문추가.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt본문추가.Image = CType(resources.GetObject("bt본문추가.Image"), System.Drawing.Image)
        Me.bt본문추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt본문추가.Location = New System.Drawing.Point(201, 0)
        Me.bt본문추가.Name = "bt본문추가"
        Me.bt본문추가.Size = New System.Drawing.Size(53, 23)
        Me.bt본문추가.TabIndex = 168
        Me.bt본문추가.Text = "추가"
        Me.bt본문추가.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt본문추가.UseVisualStyleBackColor = True
        '
        'bt본문삭제
        '
        Me.bt본문삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt본문삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt본문삭제.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt본문삭제.Image = CType(resources.GetObject("bt본문삭제.Image"), System.Drawing.Image)
        Me.bt본문삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt본문삭제.Location = New System.Drawing.Point(254, 22)
        Me.bt본문삭제.Name = "bt본문삭제"
        Me.bt본문삭제.Size = New System.Drawing.Size(53, 23)
        Me.bt본문삭제.TabIndex = 174
        Me.bt본문삭제.Text = "삭 제"
        Me.bt본문삭제.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt본문삭제.UseVisualStyleBackColor = False
        '
        'bt본문사진올리기
        '
        Me.bt본문사진올리기.BackColor = System.Drawing.Color.Transparent
        Me.bt본문사진올리기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt본문사진올리기.Image = CType(resources.GetObject("bt본문사진올리기.Image"), System.Drawing.Image)
        Me.bt본문사진올리기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt본문사진올리기.Location = New System.Drawing.Point(0, 0)
        Me.bt본문사진올리기.Name = "bt본문사진올리기"
        Me.bt본문사진올리기.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt본문사진올리기.Size = New System.Drawing.Size(65, 45)
        Me.bt본문사진올리기.TabIndex = 170
        Me.bt본문사진올리기.Text = " 사진올리기"
        Me.bt본문사진올리기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt본문사진올리기.UseVisualStyleBackColor = False
        '
        'TrackBar1
        '
        Me.TrackBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(66, 3)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Minimum = 10
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(134, 20)
        Me.TrackBar1.TabIndex = 173
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar1.Value = 100
        '
        'ck팝업
        '
        Me.ck팝업.AutoSize = True
        Me.ck팝업.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck팝업.ForeColor = System.Drawing.Color.Black
        Me.ck팝업.Location = New System.Drawing.Point(113, 25)
        Me.ck팝업.Name = "ck팝업"
        Me.ck팝업.Size = New System.Drawing.Size(48, 16)
        Me.ck팝업.TabIndex = 172
        Me.ck팝업.Text = "팝업"
        Me.ck팝업.UseVisualStyleBackColor = True
        '
        'bt본문저장
        '
        Me.bt본문저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt본문저장.BackColor = System.Drawing.Color.Transparent
        Me.bt본문저장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt본문저장.ForeColor = System.Drawing.Color.Black
        Me.bt본문저장.Image = CType(resources.GetObject("bt본문저장.Image"), System.Drawing.Image)
        Me.bt본문저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt본문저장.Location = New System.Drawing.Point(254, 0)
        Me.bt본문저장.Name = "bt본문저장"
        Me.bt본문저장.Size = New System.Drawing.Size(53, 23)
        Me.bt본문저장.TabIndex = 175
        Me.bt본문저장.TabStop = False
        Me.bt본문저장.Text = "저장"
        Me.bt본문저장.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt본문저장.UseVisualStyleBackColor = False
        '
        'ck공개
        '
        Me.ck공개.AutoSize = True
        Me.ck공개.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck공개.ForeColor = System.Drawing.Color.Black
        Me.ck공개.Location = New System.Drawing.Point(68, 25)
        Me.ck공개.Name = "ck공개"
        Me.ck공개.Size = New System.Drawing.Size(48, 16)
        Me.ck공개.TabIndex = 167
        Me.ck공개.Text = "공개"
        Me.ck공개.UseVisualStyleBackColor = True
        '
        'tm100ms
        '
        Me.tm100ms.Enabled = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'XMEMO_editNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 423)
        Me.Controls.Add(Me.pn덧글)
        Me.Controls.Add(Me.pn본문)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(700, 900)
        Me.MinimumSize = New System.Drawing.Size(144, 137)
        Me.Name = "XMEMO_editNew"
        Me.Text = "Xmemo"
        Me.ctm본문팝업메뉴.ResumeLayout(False)
        Me.pn덧글.ResumeLayout(False)
        Me.pn덧글.PerformLayout()
        Me.pn팝업.ResumeLayout(False)
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctm덧글팝업메뉴.ResumeLayout(False)
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn본문.ResumeLayout(False)
        Me.pn콘트롤바틈.ResumeLayout(False)
        Me.pn콘트롤바틈.PerformLayout()
        CType(Me.pb사진보기, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn본문입력부.ResumeLayout(False)
        Me.pn본문입력부.PerformLayout()
        Me.pn콘트롤탑.ResumeLayout(False)
        Me.pn콘트롤탑.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
