' Lays out a form with a price grid in a top panel, a splitter, and a purchase grid with option
' controls below it. Closing is refused until a configured number of milliseconds has passed since
' rul. When a close goes ahead, the window size and position, panel height, every column width of
' both grids, the remark index and four checkbox flags are packed into one fixed-width string at
' the offsets F폼조정 decodes. That string and the row count are written back only when they differ
' from the values read earlier.
Partial Public Class frm최근거래가격표
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container created first in InitializeComponent; it owns Timer1.
    ''' </summary>
    Private rst As System.ComponentModel.IContainer
    Private s설정키 As String
    ''' <summary>
    ''' Layout string as read by F폼조정; closing compares the new string against it so an unchanged
    ''' layout is not written.
    ''' </summary>
    Private s화면설정 As String
    ''' <summary>
    ''' Millisecond baseline; closing measures elapsed time as ToMiliSECOND(Now) minus this value.
    ''' </summary>
    Private rul As Long

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rst = New System.ComponentModel.Container()
        Dim Appearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim Appearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.bt선택 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.rst)
        Me.bt더미 = New System.Windows.Forms.Button
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.cb매입내역조건 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.up표시건수 = New System.Windows.Forms.NumericUpDown
        Me.Fp매입 = New FarPoint.Win.Spread.FpSpread
        Me.FpS매입 = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ckAS상담표시 = New System.Windows.Forms.CheckBox
        Me.ck최근1년매출액 = New System.Windows.Forms.CheckBox
        Me.ck제조전표포함 = New System.Windows.Forms.CheckBox
        Me.bt아래로 = New System.Windows.Forms.Button
        Me.bt위로 = New System.Windows.Forms.Button
        Me.ck매입수량호출 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cb비고활용 = New System.Windows.Forms.ComboBox
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up표시건수, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp매입, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS매입, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt선택
        '
        Me.bt선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt선택.BackColor = System.Drawing.Color.Transparent
        Me.bt선택.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt선택.Location = New System.Drawing.Point(657, 63)
        Me.bt선택.Name = "bt선택"
        Me.bt선택.Size = New System.Drawing.Size(83, 40)
        Me.bt선택.TabIndex = 4
        Me.bt선택.Text = "선 택"
        Me.bt선택.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(0, 0)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(37, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "EX"
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "Fp"
        Me.Fp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(748, 128)
        Me.Fp.TabIndex = 0
        Appearance1.BackColor = System.Drawing.SystemColors.Info
        Appearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Appearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = Appearance1
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cb매입내역조건
        '
        Me.cb매입내역조건.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb매입내역조건.BackColor = System.Drawing.SystemColors.Window
        Me.cb매입내역조건.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb매입내역조건.Location = New System.Drawing.Point(8, 71)
        Me.cb매입내역조건.MaxDropDownItems = 20
        Me.cb매입내역조건.Name = "cb매입내역조건"
        Me.cb매입내역조건.Size = New System.Drawing.Size(160, 20)
        Me.cb매입내역조건.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(176, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "표시건수"
        '
        'up표시건수
        '
        Me.up표시건수.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.up표시건수.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up표시건수.Location = New System.Drawing.Point(232, 70)
        Me.up표시건수.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.up표시건수.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up표시건수.Name = "up표시건수"
        Me.up표시건수.Size = New System.Drawing.Size(56, 22)
        Me.up표시건수.TabIndex = 3
        Me.up표시건수.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Fp매입
        '
        Me.Fp매입.AccessibleDescription = "Fp매입"
        Me.Fp매입.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp매입.Location = New System.Drawing.Point(0, 0)
        Me.Fp매입.Name = "Fp매입"
        Me.Fp매입.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS매입})
        Me.Fp매입.Size = New System.Drawing.Size(748, 55)
        Me.Fp매입.TabIndex = 0
        Appearance2.BackColor = System.Drawing.SystemColors.Info
        Appearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Appearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp매입.TextTipAppearance = Appearance2
        '
        'FpS매입
        '
        Me.FpS매입.Reset()
        Me.FpS매입.SheetName = "Sheet2"
        Me.FpS매입.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS매입.AutoUpdateNotes = True
        Me.FpS매입.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Fp)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(748, 128)
        Me.Panel1.TabIndex = 5
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 128)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(748, 8)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ckAS상담표시)
        Me.Panel2.Controls.Add(Me.ck최근1년매출액)
        Me.Panel2.Controls.Add(Me.ck제조전표포함)
        Me.Panel2.Controls.Add(Me.bt아래로)
        Me.Panel2.Controls.Add(Me.bt위로)
        Me.Panel2.Controls.Add(Me.ck매입수량호출)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cb비고활용)
        Me.Panel2.Controls.Add(Me.Fp매입)
        Me.Panel2.Controls.Add(Me.bt선택)
        Me.Panel2.Controls.Add(Me.up표시건수)
        Me.Panel2.Controls.Add(Me.cb매입내역조건)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 136)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(748, 111)
        Me.Panel2.TabIndex = 7
        '
        'ckAS상담표시
        '
        Me.ckAS상담표시.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckAS상담표시.AutoSize = True
        Me.ckAS상담표시.Location = New System.Drawing.Point(559, 87)
        Me.ckAS상담표시.Name = "ckAS상담표시"
        Me.ckAS상담표시.Size = New System.Drawing.Size(88, 16)
        Me.ckAS상담표시.TabIndex = 169
        Me.ckAS상담표시.Text = "AS상담표시"
        Me.ckAS상담표시.UseVisualStyleBackColor = True
        '
        'ck최근1년매출액
        '
        Me.ck최근1년매출액.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck최근1년매출액.AutoSize = True
        Me.ck최근1년매출액.Location = New System.Drawing.Point(457, 87)
        Me.ck최근1년매출액.Name = "ck최근1년매출액"
        Me.ck최근1년매출액.Size = New System.Drawing.Size(102, 16)
        Me.ck최근1년매출액.TabIndex = 168
        Me.ck최근1년매출액.Text = "최근1년매출액"
        Me.ck최근1년매출액.UseVisualStyleBackColor = True
        '
        'ck제조전표포함
        '
        Me.ck제조전표포함.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck제조전표포함.AutoSize = True
        Me.ck제조전표포함.Location = New System.Drawing.Point(559, 64)
        Me.ck제조전표포함.Name = "ck제조전표포함"
        Me.ck제조전표포함.Size = New System.Drawing.Size(96, 16)
        Me.ck제조전표포함.TabIndex = 167
        Me.ck제조전표포함.Text = "견적제조포함"
        Me.ck제조전표포함.UseVisualStyleBackColor = True
        Me.ck제조전표포함.Visible = False
        '
        'bt아래로
        '
        Me.bt아래로.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt아래로.BackColor = System.Drawing.Color.Transparent
        Me.bt아래로.Font = New System.Drawing.Font("굴림", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt아래로.Location = New System.Drawing.Point(611, 63)
        Me.bt아래로.Name = "bt아래로"
        Me.bt아래로.Size = New System.Drawing.Size(40, 40)
        Me.bt아래로.TabIndex = 166
        Me.bt아래로.Text = "▼"
        Me.bt아래로.UseVisualStyleBackColor = False
        '
        'bt위로
        '
        Me.bt위로.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt위로.BackColor = System.Drawing.Color.Transparent
        Me.bt위로.Font = New System.Drawing.Font("굴림", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt위로.Location = New System.Drawing.Point(565, 63)
        Me.bt위로.Name = "bt위로"
        Me.bt위로.Size = New System.Drawing.Size(40, 40)
        Me.bt위로.TabIndex = 165
        Me.bt위로.Text = "▲"
        Me.bt위로.UseVisualStyleBackColor = False
        '
        'ck매입수량호출
        '
        Me.ck매입수량호출.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck매입수량호출.AutoSize = True
        Me.ck매입수량호출.Location = New System.Drawing.Point(457, 64)
        Me.ck매입수량호출.Name = "ck매입수량호출"
        Me.ck매입수량호출.Size = New System.Drawing.Size(96, 16)
        Me.ck매입수량호출.TabIndex = 7
        Me.ck매입수량호출.Text = "매입내역호출"
        Me.ck매입수량호출.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(294, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "비고활용"
        '
        'cb비고활용
        '
        Me.cb비고활용.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb비고활용.BackColor = System.Drawing.SystemColors.Window
        Me.cb비고활용.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb비고활용.Location = New System.Drawing.Point(350, 71)
        Me.cb비고활용.MaxDropDownItems = 20
        Me.cb비고활용.Name = "cb비고활용"
        Me.cb비고활용.Size = New System.Drawing.Size(90, 20)
        Me.cb비고활용.TabIndex = 5
        '
        'frm최근거래가격표
        ' 
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(748, 247)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(764, 286)
        Me.Name = "frm최근거래가격표"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "최근 거래 정보 조회"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up표시건수, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp매입, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS매입, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Private Sub frm최근거래가격표_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim i As Integer, min As Integer
        min = ToMiliSECOND(Now) - rul

        Dim buf As String
        Dim limit As Integer

        ' A configured Circle value of zero falls back to a 100 ms minimum.
        limit = Convert.ToInt32(cfg숫자("cfg", "Circle", ""))
        limit = IntIF(limit = 0, 100, limit)

        ' With limit 100 and 40 ms elapsed, the close is cancelled and nothing is saved.
        If min < limit Then
            e.Cancel = True
            Exit Sub
        End If

        ' Any close other than through the OK-result select button calls ruv first.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            ruv()
        End If


        ' The layout is height and width at 4 characters each, top and left at 5, then panel
        ' height at 3, making 21 characters before the grid column widths.
        buf = ""
        buf &= drSTR(Me.Height, 4)
        buf &= drSTR(Me.Width, 4)

        buf &= drSTR(Me.Top, 5)
        buf &= drSTR(Me.Left, 5)

        buf &= drSTR(Me.Panel1.Height, 3)


        ' Each column adds 3 characters, so 10 price columns and 6 purchase columns give 21+48
        ' characters before the option fields.
        For i = 0 To Me.FpS.Columns.Count - 1
            buf &= drSTR(Me.FpS.Columns(i).Width, 3)
        Next

        For i = 0 To Me.FpS매입.Columns.Count - 1
            buf &= drSTR(Me.FpS매입.Columns(i).Width, 3)
        Next

        ' After the widths come 1 character for the remark index and four Y/N flags, so reordering
        ' any field changes the stored format.
        buf &= drSTR(Me.cb비고활용.SelectedIndex, 1)
        buf &= StrIF(Me.ck매입수량호출.Checked, "Y", "N")
        buf &= StrIF(Me.ck제조전표포함.Checked, "Y", "N")

        buf &= StrIF(Me.ck최근1년매출액.Checked, "Y", "N")
        buf &= StrIF(Me.ckAS상담표시.Checked, "Y", "N")

        If Me.s화면설정 <> buf Then
            cfg(Me.s설정키, buf)
        End If

        ' The cached value is updated after saving so it stays equal to the stored setting.
        If (cfgFJUNINP16 <> Me.up표시건수.Value) Then
            cfg("FJUNINP16", Me.up표시건수.Value)
            cfgFJUNINP16 = Me.up표시건수.Value
        End If
    End Sub


End Class
