Partial Class Desk특수업종
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk특수업종))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt승인취소 = New System.Windows.Forms.Button
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.bt종료 = New System.Windows.Forms.Button
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.bt상호 = New System.Windows.Forms.Button
        Me.bt승인 = New System.Windows.Forms.Button
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm전자계산서공급자신청 = New System.Windows.Forms.MenuItem
        Me.ctm전자계산서공급자신청2 = New System.Windows.Forms.MenuItem
        Me.ctm전자대행가입 = New System.Windows.Forms.MenuItem
        Me.ctm전자대행수정 = New System.Windows.Forms.MenuItem
        Me.ctm전자대행탈퇴 = New System.Windows.Forms.MenuItem
        Me.ctm국세청전송조회 = New System.Windows.Forms.MenuItem
        Me.ctm전자계산서전체재정산 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm거래처지정 = New System.Windows.Forms.MenuItem
        Me.tb사업번호 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.dt만기일 = New System.Windows.Forms.DateTimePicker
        Me.bt승인연장 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.cb특수업종 = New System.Windows.Forms.ComboBox
        Me.Fp세부 = New FarPoint.Win.Spread.FpSpread
        Me.FpS세부 = New FarPoint.Win.Spread.SheetView
        Me.Button2 = New System.Windows.Forms.Button
        Me.ck전체거래처 = New System.Windows.Forms.CheckBox
        Me.ck유효기간 = New System.Windows.Forms.CheckBox
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.bt상호검색 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btADB승인 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.btSMS충전 = New System.Windows.Forms.Button
        Me.bt전자충전 = New System.Windows.Forms.Button
        Me.bt전화번호 = New System.Windows.Forms.Button
        Me.tb전화번호 = New System.Windows.Forms.TextBox
        Me.bt1년연장 = New System.Windows.Forms.Button
        Me.bt전자계산서요금정산 = New System.Windows.Forms.Button
        Me.bt다시읽기 = New System.Windows.Forms.Button
        Me.ck업종 = New System.Windows.Forms.CheckBox
        Me.ck기간 = New System.Windows.Forms.CheckBox
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel2 = New System.Windows.Forms.Panel
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS세부, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt승인취소
        '
        Me.bt승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인취소.Location = New System.Drawing.Point(798, 45)
        Me.bt승인취소.Name = "bt승인취소"
        Me.bt승인취소.Size = New System.Drawing.Size(64, 40)
        Me.bt승인취소.TabIndex = 112
        Me.bt승인취소.Text = "승인" & Chr(13) & Chr(10) & "취소"
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(75, 7)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.ReadOnly = True
        Me.tb상호.Size = New System.Drawing.Size(170, 22)
        Me.tb상호.TabIndex = 107
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(932, 4)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(64, 40)
        Me.bt종료.TabIndex = 110
        Me.bt종료.Text = "종료"
        '
        'FpS
        '
        Me.FpS.Reset()
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS.SheetName = "Sheet1"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Tables and ranges must be loaded with A1 style references
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt상호
        '
        Me.bt상호.Location = New System.Drawing.Point(5, 6)
        Me.bt상호.Name = "bt상호"
        Me.bt상호.Size = New System.Drawing.Size(64, 24)
        Me.bt상호.TabIndex = 109
        Me.bt상호.Text = "거래처"
        '
        'bt승인
        '
        Me.bt승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인.Location = New System.Drawing.Point(798, 5)
        Me.bt승인.Name = "bt승인"
        Me.bt승인.Size = New System.Drawing.Size(64, 40)
        Me.bt승인.TabIndex = 108
        Me.bt승인.Text = "승인"
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "Fp, Sheet1, Row 0, Column 0, "
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.ContextMenu = Me.ContextMenu1
        Me.Fp.Location = New System.Drawing.Point(0, 91)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(1000, 206)
        Me.Fp.TabIndex = 111
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm전자계산서공급자신청, Me.ctm전자계산서공급자신청2, Me.ctm전자대행가입, Me.ctm전자대행수정, Me.ctm전자대행탈퇴, Me.ctm국세청전송조회, Me.ctm전자계산서전체재정산, Me.MenuItem1, Me.ctm거래처지정})
        '
        'ctm전자계산서공급자신청
        '
        Me.ctm전자계산서공급자신청.Index = 0
        Me.ctm전자계산서공급자신청.Text = "전자계산서 공급자 신청"
        Me.ctm전자계산서공급자신청.Visible = False
        '
        'ctm전자계산서공급자신청2
        '
        Me.ctm전자계산서공급자신청2.Index = 1
        Me.ctm전자계산서공급자신청2.Text = "전자계산서 공급자 신청(서면)"
        Me.ctm전자계산서공급자신청2.Visible = False
        '
        'ctm전자대행가입
        '
        Me.ctm전자대행가입.Index = 2
        Me.ctm전자대행가입.Text = "전자대행 가입"
        '
        'ctm전자대행수정
        '
        Me.ctm전자대행수정.Index = 3
        Me.ctm전자대행수정.Text = "전자대행 수정"
        '
        'ctm전자대행탈퇴
        '
        Me.ctm전자대행탈퇴.Index = 4
        Me.ctm전자대행탈퇴.Text = "전자대행 탈퇴"
        '
        'ctm국세청전송조회
        '
        Me.ctm국세청전송조회.Index = 5
        Me.ctm국세청전송조회.Text = "국세청 전송 조회"
        '
        'ctm전자계산서전체재정산
        '
        Me.ctm전자계산서전체재정산.Index = 6
        Me.ctm전자계산서전체재정산.Text = "전자계산서 전체 재정산"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 7
        Me.MenuItem1.Text = "전자계산서 요금 재정산"
        '
        'ctm거래처지정
        '
        Me.ctm거래처지정.Index = 8
        Me.ctm거래처지정.Text = "거래처지정"
        '
        'tb사업번호
        '
        Me.tb사업번호.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호.Location = New System.Drawing.Point(75, 34)
        Me.tb사업번호.Name = "tb사업번호"
        Me.tb사업번호.ReadOnly = True
        Me.tb사업번호.Size = New System.Drawing.Size(170, 22)
        Me.tb사업번호.TabIndex = 113
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 114
        Me.Button1.Text = "사업자번호"
        '
        'dt만기일
        '
        Me.dt만기일.CalendarFont = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt만기일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt만기일.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt만기일.Location = New System.Drawing.Point(325, 5)
        Me.dt만기일.Name = "dt만기일"
        Me.dt만기일.Size = New System.Drawing.Size(208, 26)
        Me.dt만기일.TabIndex = 115
        '
        'bt승인연장
        '
        Me.bt승인연장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인연장.Location = New System.Drawing.Point(865, 5)
        Me.bt승인연장.Name = "bt승인연장"
        Me.bt승인연장.Size = New System.Drawing.Size(64, 40)
        Me.bt승인연장.TabIndex = 116
        Me.bt승인연장.Text = "승인" & Chr(13) & Chr(10) & "연장"
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Location = New System.Drawing.Point(663, 61)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(64, 24)
        Me.bt삭제.TabIndex = 117
        Me.bt삭제.Text = "삭제"
        '
        'cb특수업종
        '
        Me.cb특수업종.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb특수업종.Location = New System.Drawing.Point(253, 37)
        Me.cb특수업종.MaxDropDownItems = 100
        Me.cb특수업종.Name = "cb특수업종"
        Me.cb특수업종.Size = New System.Drawing.Size(280, 20)
        Me.cb특수업종.TabIndex = 118
        '
        'Fp세부
        '
        Me.Fp세부.AccessibleDescription = "Fp세부, Sheet1, Row 0, Column 0, "
        Me.Fp세부.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp세부.BackColor = System.Drawing.SystemColors.Control
        Me.Fp세부.Location = New System.Drawing.Point(0, 0)
        Me.Fp세부.Name = "Fp세부"
        Me.Fp세부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS세부})
        Me.Fp세부.Size = New System.Drawing.Size(1000, 173)
        Me.Fp세부.TabIndex = 159
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp세부.TextTipAppearance = TipAppearance2
        '
        'FpS세부
        '
        Me.FpS세부.Reset()
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS세부.SheetName = "Sheet1"
        Me.FpS세부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS세부.ColumnCount = 1
        Me.FpS세부.RowCount = 5
        'Tables and ranges must be loaded with A1 style references
        Me.FpS세부.AutoUpdateNotes = True
        Me.FpS세부.ColumnHeader.Cells.Get(0, 0).Value = "수입구분"
        Me.FpS세부.Columns.Get(0).Label = "수입구분"
        Me.FpS세부.Columns.Get(0).Width = 79.0!
        CType(Me.FpS세부.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.FpS세부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(253, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 24)
        Me.Button2.TabIndex = 160
        Me.Button2.Text = "대표번호"
        '
        'ck전체거래처
        '
        Me.ck전체거래처.Location = New System.Drawing.Point(539, 9)
        Me.ck전체거래처.Name = "ck전체거래처"
        Me.ck전체거래처.Size = New System.Drawing.Size(52, 18)
        Me.ck전체거래처.TabIndex = 161
        Me.ck전체거래처.Text = "전체"
        '
        'ck유효기간
        '
        Me.ck유효기간.Location = New System.Drawing.Point(598, 9)
        Me.ck유효기간.Name = "ck유효기간"
        Me.ck유효기간.Size = New System.Drawing.Size(50, 18)
        Me.ck유효기간.TabIndex = 162
        Me.ck유효기간.Text = "유효"
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(598, 35)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(59, 21)
        Me.tb거래처.TabIndex = 163
        '
        'bt상호검색
        '
        Me.bt상호검색.Location = New System.Drawing.Point(663, 33)
        Me.bt상호검색.Name = "bt상호검색"
        Me.bt상호검색.Size = New System.Drawing.Size(64, 24)
        Me.bt상호검색.TabIndex = 164
        Me.bt상호검색.Text = "상호검색"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btADB승인)
        Me.Panel1.Controls.Add(Me.bt인쇄)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dt2)
        Me.Panel1.Controls.Add(Me.dt1)
        Me.Panel1.Controls.Add(Me.btSMS충전)
        Me.Panel1.Controls.Add(Me.bt전자충전)
        Me.Panel1.Controls.Add(Me.bt전화번호)
        Me.Panel1.Controls.Add(Me.tb전화번호)
        Me.Panel1.Controls.Add(Me.bt1년연장)
        Me.Panel1.Controls.Add(Me.bt전자계산서요금정산)
        Me.Panel1.Controls.Add(Me.bt다시읽기)
        Me.Panel1.Controls.Add(Me.ck업종)
        Me.Panel1.Controls.Add(Me.ck기간)
        Me.Panel1.Controls.Add(Me.bt상호)
        Me.Panel1.Controls.Add(Me.Fp)
        Me.Panel1.Controls.Add(Me.bt상호검색)
        Me.Panel1.Controls.Add(Me.bt승인취소)
        Me.Panel1.Controls.Add(Me.tb거래처)
        Me.Panel1.Controls.Add(Me.bt승인)
        Me.Panel1.Controls.Add(Me.ck유효기간)
        Me.Panel1.Controls.Add(Me.bt종료)
        Me.Panel1.Controls.Add(Me.ck전체거래처)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.tb상호)
        Me.Panel1.Controls.Add(Me.cb특수업종)
        Me.Panel1.Controls.Add(Me.tb사업번호)
        Me.Panel1.Controls.Add(Me.bt삭제)
        Me.Panel1.Controls.Add(Me.dt만기일)
        Me.Panel1.Controls.Add(Me.bt승인연장)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 300)
        Me.Panel1.TabIndex = 165
        '
        'btADB승인
        '
        Me.btADB승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btADB승인.Location = New System.Drawing.Point(932, 45)
        Me.btADB승인.Name = "btADB승인"
        Me.btADB승인.Size = New System.Drawing.Size(64, 40)
        Me.btADB승인.TabIndex = 211
        Me.btADB승인.Text = "ADB" & Chr(13) & Chr(10) & "승인"
        '
        'bt인쇄
        '
        Me.bt인쇄.Location = New System.Drawing.Point(597, 61)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(60, 24)
        Me.bt인쇄.TabIndex = 210
        Me.bt인쇄.Text = "인쇄설정"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(386, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 12)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "="
        '
        'dt2
        '
        Me.dt2.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt2.Location = New System.Drawing.Point(404, 64)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(129, 21)
        Me.dt2.TabIndex = 208
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(253, 64)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(129, 21)
        Me.dt1.TabIndex = 207
        '
        'btSMS충전
        '
        Me.btSMS충전.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSMS충전.Location = New System.Drawing.Point(731, 61)
        Me.btSMS충전.Name = "btSMS충전"
        Me.btSMS충전.Size = New System.Drawing.Size(64, 24)
        Me.btSMS충전.TabIndex = 206
        Me.btSMS충전.Text = "SMS충전"
        '
        'bt전자충전
        '
        Me.bt전자충전.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전자충전.ForeColor = System.Drawing.Color.Blue
        Me.bt전자충전.Location = New System.Drawing.Point(731, 33)
        Me.bt전자충전.Name = "bt전자충전"
        Me.bt전자충전.Size = New System.Drawing.Size(64, 24)
        Me.bt전자충전.TabIndex = 205
        Me.bt전자충전.Text = "전자충전"
        '
        'bt전화번호
        '
        Me.bt전화번호.Location = New System.Drawing.Point(5, 61)
        Me.bt전화번호.Name = "bt전화번호"
        Me.bt전화번호.Size = New System.Drawing.Size(64, 24)
        Me.bt전화번호.TabIndex = 204
        Me.bt전화번호.Text = "전화번호"
        '
        'tb전화번호
        '
        Me.tb전화번호.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb전화번호.Location = New System.Drawing.Point(75, 63)
        Me.tb전화번호.Name = "tb전화번호"
        Me.tb전화번호.ReadOnly = True
        Me.tb전화번호.Size = New System.Drawing.Size(170, 22)
        Me.tb전화번호.TabIndex = 203
        '
        'bt1년연장
        '
        Me.bt1년연장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt1년연장.Location = New System.Drawing.Point(865, 45)
        Me.bt1년연장.Name = "bt1년연장"
        Me.bt1년연장.Size = New System.Drawing.Size(64, 40)
        Me.bt1년연장.TabIndex = 202
        Me.bt1년연장.Text = "1년     " & Chr(13) & Chr(10) & "연장"
        '
        'bt전자계산서요금정산
        '
        Me.bt전자계산서요금정산.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전자계산서요금정산.Location = New System.Drawing.Point(731, 5)
        Me.bt전자계산서요금정산.Name = "bt전자계산서요금정산"
        Me.bt전자계산서요금정산.Size = New System.Drawing.Size(64, 24)
        Me.bt전자계산서요금정산.TabIndex = 201
        Me.bt전자계산서요금정산.Text = "전자계산서" & Chr(13) & Chr(10) & "요금정산"
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.Location = New System.Drawing.Point(663, 6)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(64, 24)
        Me.bt다시읽기.TabIndex = 198
        Me.bt다시읽기.Text = "다시읽기"
        '
        'ck업종
        '
        Me.ck업종.AutoSize = True
        Me.ck업종.ForeColor = System.Drawing.Color.Red
        Me.ck업종.Location = New System.Drawing.Point(539, 40)
        Me.ck업종.Name = "ck업종"
        Me.ck업종.Size = New System.Drawing.Size(48, 16)
        Me.ck업종.TabIndex = 200
        Me.ck업종.Text = "업종"
        '
        'ck기간
        '
        Me.ck기간.ForeColor = System.Drawing.Color.Red
        Me.ck기간.Location = New System.Drawing.Point(539, 65)
        Me.ck기간.Name = "ck기간"
        Me.ck기간.Size = New System.Drawing.Size(52, 18)
        Me.ck기간.TabIndex = 199
        Me.ck기간.Text = "기간"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Silver
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 300)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1000, 6)
        Me.Splitter1.TabIndex = 193
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Fp세부)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 306)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 176)
        Me.Panel2.TabIndex = 194
        '
        'Desk특수업종
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1000, 482)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Desk특수업종"
        Me.Text = "업종등록"
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS세부, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
