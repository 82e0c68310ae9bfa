Partial Class frm복수공급자등록선택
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

    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt기본상호선택 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb기본상호 As System.Windows.Forms.TextBox
    Friend WithEvents bt도장등록 As System.Windows.Forms.Button
    Friend WithEvents pb도장 As System.Windows.Forms.PictureBox
    Friend WithEvents bt도장삭제 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctm캡쳐등록 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm파일등록 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bt거래처 As System.Windows.Forms.Button

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt확인 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt기본상호선택 = New System.Windows.Forms.Button
        Me.tb기본상호 = New System.Windows.Forms.TextBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.bt도장등록 = New System.Windows.Forms.Button
        Me.pb도장 = New System.Windows.Forms.PictureBox
        Me.bt도장삭제 = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctm캡쳐등록 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctm파일등록 = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb도장, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, {1}, 1, 0, 품목ID"
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(8, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(997, 499)
        Me.fp.TabIndex = 57
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance16
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 30
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("BlackAndWhite1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Blue
        Me.bt확인.ForeColor = System.Drawing.Color.White
        Me.bt확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt확인.Location = New System.Drawing.Point(925, 515)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(80, 40)
        Me.bt확인.TabIndex = 59
        Me.bt확인.Text = "확인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(8, 539)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 16)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "단축키 'Ctrl'+'S' ---> 공급자 정보 수정내용 저장툴바기능"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(8, 518)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(392, 16)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "단축키 'Ctrl'+'N' ---> 신규로인시 공급자 행 추가툴바기능"
        '
        'bt기본상호선택
        '
        Me.bt기본상호선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt기본상호선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기본상호선택.Location = New System.Drawing.Point(829, 515)
        Me.bt기본상호선택.Name = "bt기본상호선택"
        Me.bt기본상호선택.Size = New System.Drawing.Size(80, 40)
        Me.bt기본상호선택.TabIndex = 65
        Me.bt기본상호선택.Text = "기본상호" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "선택"
        Me.bt기본상호선택.Visible = False
        '
        'tb기본상호
        '
        Me.tb기본상호.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb기본상호.Location = New System.Drawing.Point(661, 523)
        Me.tb기본상호.Name = "tb기본상호"
        Me.tb기본상호.ReadOnly = True
        Me.tb기본상호.Size = New System.Drawing.Size(160, 21)
        Me.tb기본상호.TabIndex = 92
        Me.tb기본상호.Visible = False
        '
        'bt거래처
        '
        Me.bt거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Location = New System.Drawing.Point(581, 523)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(72, 23)
        Me.bt거래처.TabIndex = 91
        Me.bt거래처.Text = "외부 거래처"
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt거래처.Visible = False
        '
        'bt도장등록
        '
        Me.bt도장등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도장등록.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.bt도장등록.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt도장등록.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt도장등록.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt도장등록.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt도장등록.Location = New System.Drawing.Point(431, 523)
        Me.bt도장등록.Name = "bt도장등록"
        Me.bt도장등록.Size = New System.Drawing.Size(68, 23)
        Me.bt도장등록.TabIndex = 144
        Me.bt도장등록.Text = "도장등록"
        Me.bt도장등록.UseVisualStyleBackColor = False
        '
        'pb도장
        '
        Me.pb도장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb도장.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pb도장.Location = New System.Drawing.Point(364, 509)
        Me.pb도장.Name = "pb도장"
        Me.pb도장.Size = New System.Drawing.Size(61, 52)
        Me.pb도장.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb도장.TabIndex = 145
        Me.pb도장.TabStop = False
        '
        'bt도장삭제
        '
        Me.bt도장삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도장삭제.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.bt도장삭제.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt도장삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt도장삭제.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt도장삭제.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt도장삭제.Location = New System.Drawing.Point(505, 523)
        Me.bt도장삭제.Name = "bt도장삭제"
        Me.bt도장삭제.Size = New System.Drawing.Size(68, 23)
        Me.bt도장삭제.TabIndex = 146
        Me.bt도장삭제.Text = "도장삭제"
        Me.bt도장삭제.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm캡쳐등록, Me.ctm파일등록})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(123, 48)
        '
        'ctm캡쳐등록
        '
        Me.ctm캡쳐등록.Name = "ctm캡쳐등록"
        Me.ctm캡쳐등록.Size = New System.Drawing.Size(122, 22)
        Me.ctm캡쳐등록.Text = "도장캡쳐등록"
        '
        'ctm파일등록
        '
        Me.ctm파일등록.Name = "ctm파일등록"
        Me.ctm파일등록.Size = New System.Drawing.Size(122, 22)
        Me.ctm파일등록.Text = "도장파일등록"
        '
        'frm복수공급자등록선택
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1013, 561)
        Me.Controls.Add(Me.bt도장삭제)
        Me.Controls.Add(Me.pb도장)
        Me.Controls.Add(Me.bt도장등록)
        Me.Controls.Add(Me.tb기본상호)
        Me.Controls.Add(Me.bt거래처)
        Me.Controls.Add(Me.bt기본상호선택)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(776, 184)
        Me.Name = "frm복수공급자등록선택"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처 설정"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb도장, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
