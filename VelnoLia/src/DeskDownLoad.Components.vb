' Lays out a two-tab window: the first tab holds the main grid Fp above the detail grid Fp세부 with
' name search controls, and the second holds only cb그래프. On closing, the window bounds and the Fp
' column widths are packed into one string. That string is written with util.cfg only when it
' differs from CurPrint, and nothing is saved when SkaywalerMj032 starts with "Q".
Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents ctm기간설정 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskDownLoad))
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm새로고침 = New System.Windows.Forms.MenuItem
        Me.ctm상호제외 = New System.Windows.Forms.MenuItem
        Me.ctm상호강제등록 = New System.Windows.Forms.MenuItem
        Me.ctm세부조회 = New System.Windows.Forms.MenuItem
        Me.ctm백업HomePage = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm최초등록일 = New System.Windows.Forms.MenuItem
        Me.ctm삭제 = New System.Windows.Forms.MenuItem
        Me.ctm자동갱신 = New System.Windows.Forms.MenuItem
        Me.ctm멀티라인 = New System.Windows.Forms.MenuItem
        Me.ctm직접입력수정 = New System.Windows.Forms.MenuItem
        Me.ctm최근거래현황 = New System.Windows.Forms.MenuItem
        Me.ctm최근맥검색 = New System.Windows.Forms.MenuItem
        Me.ctm동맥검색 = New System.Windows.Forms.MenuItem
        Me.ctm상호VIP = New System.Windows.Forms.MenuItem
        Me.ctm주의ON = New System.Windows.Forms.MenuItem
        Me.ctm새서버머지 = New System.Windows.Forms.MenuItem
        Me.ctm맥머지 = New System.Windows.Forms.MenuItem
        Me.ctm서비스등록으로검색 = New System.Windows.Forms.MenuItem
        Me.ctm제품등록첫제품복구 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.bt상호 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cb거래처 = New System.Windows.Forms.ComboBox
        Me.bt상호검색 = New System.Windows.Forms.Button
        Me.bt상호일치 = New System.Windows.Forms.Button
        Me.bt상호등록 = New System.Windows.Forms.Button
        Me.cb그래프 = New System.Windows.Forms.ComboBox
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Fp세부 = New FarPoint.Win.Spread.FpSpread
        Me.FpS세부 = New FarPoint.Win.Spread.SheetView
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.ck앞자검색 = New System.Windows.Forms.CheckBox
        Me.cb작업 = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.lb안내 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS세부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "Fp, Sheet1, Row 0, Column 14, "
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(0, 53)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(983, 443)
        Me.Fp.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpS.DefaultStyle.Locked = False
        Me.FpS.DefaultStyle.Parent = "DataAreaDefault"
        Me.FpS.RowHeader.Columns.Default.Resizable = False
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm새로고침, Me.ctm상호제외, Me.ctm상호강제등록, Me.ctm세부조회, Me.ctm백업HomePage, Me.MenuItem1, Me.ctm최초등록일, Me.ctm삭제, Me.ctm자동갱신, Me.ctm멀티라인, Me.ctm직접입력수정, Me.ctm최근거래현황, Me.ctm최근맥검색, Me.ctm동맥검색, Me.ctm상호VIP, Me.ctm주의ON, Me.ctm새서버머지, Me.ctm맥머지, Me.ctm서비스등록으로검색, Me.ctm제품등록첫제품복구, Me.MenuItem2})
        '
        'ctm새로고침
        '
        Me.ctm새로고침.Index = 0
        Me.ctm새로고침.Text = "새로고침(F5)"
        '
        'ctm상호제외
        '
        Me.ctm상호제외.Index = 1
        Me.ctm상호제외.Text = "상호제외/취소(F8)"
        '
        'ctm상호강제등록
        '
        Me.ctm상호강제등록.Index = 2
        Me.ctm상호강제등록.Text = "상호강제등록(F9)"
        '
        'ctm세부조회
        '
        Me.ctm세부조회.Index = 3
        Me.ctm세부조회.Text = "세부조회(F10)------------------------------"
        '
        'ctm백업HomePage
        '
        Me.ctm백업HomePage.Index = 4
        Me.ctm백업HomePage.Text = "백업HomePage"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "------------------------------ 동일상호설정 -------------------"
        '
        'ctm최초등록일
        '
        Me.ctm최초등록일.Index = 6
        Me.ctm최초등록일.Text = "최초등록일"
        '
        'ctm삭제
        '
        Me.ctm삭제.Index = 7
        Me.ctm삭제.Text = "삭제(Del)"
        '
        'ctm자동갱신
        '
        Me.ctm자동갱신.Index = 8
        Me.ctm자동갱신.Text = "자동갱신"
        '
        'ctm멀티라인
        '
        Me.ctm멀티라인.Index = 9
        Me.ctm멀티라인.Text = "다중라인보기"
        '
        'ctm직접입력수정
        '
        Me.ctm직접입력수정.Index = 10
        Me.ctm직접입력수정.Text = "직접입력수정"
        '
        'ctm최근거래현황
        '
        Me.ctm최근거래현황.Index = 11
        Me.ctm최근거래현황.Text = "최근거래현황-----------------------------------------"
        '
        'ctm최근맥검색
        '
        Me.ctm최근맥검색.Index = 12
        Me.ctm최근맥검색.Text = "     최근맥 검색(F11)"
        '
        'ctm동맥검색
        '
        Me.ctm동맥검색.Index = 13
        Me.ctm동맥검색.Text = "     동맥 검색"
        '
        'ctm상호VIP
        '
        Me.ctm상호VIP.Index = 14
        Me.ctm상호VIP.Text = "상호 VIP"
        '
        'ctm주의ON
        '
        Me.ctm주의ON.Index = 15
        Me.ctm주의ON.Text = "주의ON/OFF"
        '
        'ctm새서버머지
        '
        Me.ctm새서버머지.Index = 16
        Me.ctm새서버머지.Text = "기존서버--머지-->신규서버(Ctrl+F11)"
        '
        'ctm맥머지
        '
        Me.ctm맥머지.Index = 17
        Me.ctm맥머지.Text = "동일맥으로 머지" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ctm서비스등록으로검색
        '
        Me.ctm서비스등록으로검색.Index = 18
        Me.ctm서비스등록으로검색.Text = "서비스등록으로 상호검색(F12)"
        '
        'ctm제품등록첫제품복구
        '
        Me.ctm제품등록첫제품복구.Index = 19
        Me.ctm제품등록첫제품복구.Text = "제품등록첫제품복구"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 20
        Me.MenuItem2.Text = "------------------------------------------------------------"
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb상호.Location = New System.Drawing.Point(72, 5)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(101, 22)
        Me.tb상호.TabIndex = 1
        '
        'bt상호
        '
        Me.bt상호.Location = New System.Drawing.Point(5, 5)
        Me.bt상호.Name = "bt상호"
        Me.bt상호.Size = New System.Drawing.Size(64, 24)
        Me.bt상호.TabIndex = 106
        Me.bt상호.Text = "상호"
        '
        'Timer1
        '
        Me.Timer1.Interval = 180000
        '
        'cb거래처
        '
        Me.cb거래처.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb거래처.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb거래처.Location = New System.Drawing.Point(180, 5)
        Me.cb거래처.MaxDropDownItems = 50
        Me.cb거래처.Name = "cb거래처"
        Me.cb거래처.Size = New System.Drawing.Size(797, 20)
        Me.cb거래처.TabIndex = 128
        '
        'bt상호검색
        '
        Me.bt상호검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상호검색.Location = New System.Drawing.Point(759, 27)
        Me.bt상호검색.Name = "bt상호검색"
        Me.bt상호검색.Size = New System.Drawing.Size(64, 24)
        Me.bt상호검색.TabIndex = 129
        Me.bt상호검색.Text = "검색"
        '
        'bt상호일치
        '
        Me.bt상호일치.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상호일치.Location = New System.Drawing.Point(628, 27)
        Me.bt상호일치.Name = "bt상호일치"
        Me.bt상호일치.Size = New System.Drawing.Size(64, 24)
        Me.bt상호일치.TabIndex = 130
        Me.bt상호일치.Text = "일치"
        '
        'bt상호등록
        '
        Me.bt상호등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상호등록.Location = New System.Drawing.Point(693, 27)
        Me.bt상호등록.Name = "bt상호등록"
        Me.bt상호등록.Size = New System.Drawing.Size(64, 24)
        Me.bt상호등록.TabIndex = 131
        Me.bt상호등록.Text = "상호등록"
        '
        'cb그래프
        '
        Me.cb그래프.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb그래프.Items.AddRange(New Object() {"직원A", "직원B", "직원C", "시스템 관리자"})
        Me.cb그래프.Location = New System.Drawing.Point(462, 318)
        Me.cb그래프.MaxDropDownItems = 20
        Me.cb그래프.Name = "cb그래프"
        Me.cb그래프.Size = New System.Drawing.Size(80, 20)
        Me.cb그래프.TabIndex = 139
        '
        'Fp세부
        '
        Me.Fp세부.AccessibleDescription = "Fp, Sheet1, Row 0, Column 14, "
        Me.Fp세부.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp세부.Location = New System.Drawing.Point(0, 498)
        Me.Fp세부.Name = "Fp세부"
        Me.Fp세부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS세부})
        Me.Fp세부.Size = New System.Drawing.Size(983, 141)
        Me.Fp세부.TabIndex = 149
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp세부.TextTipAppearance = TipAppearance2
        '
        'FpS세부
        '
        Me.FpS세부.Reset()
        Me.FpS세부.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS세부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS세부.AutoUpdateNotes = True
        Me.FpS세부.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpS세부.DefaultStyle.Locked = False
        Me.FpS세부.DefaultStyle.Parent = "DataAreaDefault"
        Me.FpS세부.RowHeader.Columns.Default.Resizable = False
        Me.FpS세부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pb시디
        '
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject("pb시디.Image"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(14, 26)
        Me.pb시디.Name = "pb시디"
        Me.pb시디.Size = New System.Drawing.Size(24, 21)
        Me.pb시디.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb시디.TabIndex = 151
        Me.pb시디.TabStop = False
        Me.pb시디.Visible = False
        '
        'ck앞자검색
        '
        Me.ck앞자검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck앞자검색.Checked = True
        Me.ck앞자검색.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck앞자검색.Location = New System.Drawing.Point(545, 29)
        Me.ck앞자검색.Name = "ck앞자검색"
        Me.ck앞자검색.Size = New System.Drawing.Size(80, 24)
        Me.ck앞자검색.TabIndex = 152
        Me.ck앞자검색.Text = "앞자검색"
        '
        'cb작업
        '
        Me.cb작업.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb작업.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb작업.Items.AddRange(New Object() {"서비스등록검색", "상호제외시킨 자료", "상호등록된자료", "상호강제 등록시킨 자료"})
        Me.cb작업.Location = New System.Drawing.Point(825, 29)
        Me.cb작업.MaxDropDownItems = 20
        Me.cb작업.Name = "cb작업"
        Me.cb작업.Size = New System.Drawing.Size(152, 20)
        Me.cb작업.TabIndex = 153
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(991, 664)
        Me.TabControl1.TabIndex = 154
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.bt새로고침)
        Me.TabPage1.Controls.Add(Me.lb안내)
        Me.TabPage1.Controls.Add(Me.Fp)
        Me.TabPage1.Controls.Add(Me.cb작업)
        Me.TabPage1.Controls.Add(Me.Fp세부)
        Me.TabPage1.Controls.Add(Me.ck앞자검색)
        Me.TabPage1.Controls.Add(Me.bt상호검색)
        Me.TabPage1.Controls.Add(Me.pb시디)
        Me.TabPage1.Controls.Add(Me.bt상호일치)
        Me.TabPage1.Controls.Add(Me.bt상호)
        Me.TabPage1.Controls.Add(Me.bt상호등록)
        Me.TabPage1.Controls.Add(Me.tb상호)
        Me.TabPage1.Controls.Add(Me.cb거래처)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(983, 638)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "중복상호정리"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(450, 27)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(78, 24)
        Me.bt새로고침.TabIndex = 198
        Me.bt새로고침.Text = "새로고침"
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb안내
        '
        Me.lb안내.AutoSize = True
        Me.lb안내.Location = New System.Drawing.Point(178, 34)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(42, 12)
        Me.lb안내.TabIndex = 154
        Me.lb안내.Text = "Label5"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cb그래프)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(983, 638)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "주석 모니터링"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DeskDownLoad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(989, 662)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "DeskDownLoad"
        Me.Text = "서비스-등록"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS세부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    ''' <summary>
    ''' Returns without saving when SkaywalerMj032 starts with "Q".
    ''' </summary>
    Private Sub DeskDownLoad_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '그리드 칼럼 폭 정보 저장 
        If Strings.Left(SkaywalerMj032, 1) = "Q" Then Exit Sub
        Me.WindowState = FormWindowState.Normal ''최대화되어 잇는 경우 컨피그 파일에 최대화 수치를 적으면 망가짐 
        Dim NewPrint As String
        Dim LoopCount As Integer
        '설정 수정 

        NewPrint = ""
        ' Fields are joined with no separator, so the order height, width, top, left, then columns
        ' is the layout the settings string keeps.
        NewPrint = NewPrint & util.drSTR(Me.Height, 4) '0-->1200/
        NewPrint = NewPrint & util.drSTR(Me.Width, 4) '0-->1200/
        NewPrint = NewPrint & util.drSTR(Me.Top, 5) '0-->1200/
        NewPrint = NewPrint & util.drSTR(Me.Left, 5) '0-->1200/
        ' With zero columns, only the four window values are written.
        For LoopCount = 0 To FpS.Columns.Count - 1
            ' The window fields take 4+4+5+5 = 18 characters, so column 0's width starts at
            ' character 19, and each following column takes the next 3 characters.
            NewPrint = NewPrint & util.drSTR(FpS.Columns(LoopCount).Width, 3) '컬럼 넓이
        Next LoopCount
        ' An unchanged layout leaves the file untouched.
        If CurPrint <> NewPrint Then util.cfg(CfgFile5Ext2, NewPrint)
    End Sub
End Class
