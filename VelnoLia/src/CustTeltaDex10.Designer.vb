<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustTeltaDex10
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustTeltaDex10))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.tm자동검색 = New System.Windows.Forms.Timer(Me.components)
        Me.tm결과찾기 = New System.Windows.Forms.Timer(Me.components)
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cb은행코드 = New System.Windows.Forms.ComboBox
        Me.lb예금주 = New System.Windows.Forms.Label
        Me.bt예금주 = New System.Windows.Forms.Button
        Me.tb예금주계좌 = New System.Windows.Forms.TextBox
        Me.lb안내 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb이체금액 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tb받는통장메모 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb내통장메모 = New System.Windows.Forms.TextBox
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt이체등록완료 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.bt한줄지우기 = New System.Windows.Forms.Button
        Me.bt모두지우기 = New System.Windows.Forms.Button
        Me.pb시디 = New System.Windows.Forms.PictureBox
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "월계좌"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tm자동검색
        '
        Me.tm자동검색.Interval = 1000
        '
        'tm결과찾기
        '
        Me.tm결과찾기.Interval = 1000
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 129)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(671, 309)
        Me.fp.TabIndex = 99
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(146, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "은행"
        '
        'cb은행코드
        '
        Me.cb은행코드.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb은행코드.FormattingEnabled = True
        Me.cb은행코드.ItemHeight = 12
        Me.cb은행코드.Location = New System.Drawing.Point(12, 12)
        Me.cb은행코드.MaxDropDownItems = 50
        Me.cb은행코드.Name = "cb은행코드"
        Me.cb은행코드.Size = New System.Drawing.Size(126, 20)
        Me.cb은행코드.TabIndex = 103
        '
        'lb예금주
        '
        Me.lb예금주.AutoSize = True
        Me.lb예금주.Location = New System.Drawing.Point(399, 15)
        Me.lb예금주.Name = "lb예금주"
        Me.lb예금주.Size = New System.Drawing.Size(41, 12)
        Me.lb예금주.TabIndex = 102
        Me.lb예금주.Text = "예금주"
        '
        'bt예금주
        '
        Me.bt예금주.BackColor = System.Drawing.Color.Transparent
        Me.bt예금주.Image = CType(resources.GetObject("bt예금주.Image"), System.Drawing.Image)
        Me.bt예금주.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt예금주.Location = New System.Drawing.Point(303, 7)
        Me.bt예금주.Name = "bt예금주"
        Me.bt예금주.Size = New System.Drawing.Size(90, 27)
        Me.bt예금주.TabIndex = 101
        Me.bt예금주.Text = "예금주"
        Me.bt예금주.UseVisualStyleBackColor = False
        '
        'tb예금주계좌
        '
        Me.tb예금주계좌.BackColor = System.Drawing.SystemColors.Window
        Me.tb예금주계좌.Location = New System.Drawing.Point(179, 11)
        Me.tb예금주계좌.Name = "tb예금주계좌"
        Me.tb예금주계좌.Size = New System.Drawing.Size(118, 21)
        Me.tb예금주계좌.TabIndex = 100
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb안내.AutoSize = True
        Me.lb안내.Location = New System.Drawing.Point(5, 446)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(29, 12)
        Me.lb안내.TabIndex = 105
        Me.lb안내.Text = "Label"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(122, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "이체금액"
        '
        'tb이체금액
        '
        Me.tb이체금액.BackColor = System.Drawing.SystemColors.Window
        Me.tb이체금액.Location = New System.Drawing.Point(179, 38)
        Me.tb이체금액.Name = "tb이체금액"
        Me.tb이체금액.Size = New System.Drawing.Size(118, 21)
        Me.tb이체금액.TabIndex = 106
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(98, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "입금통장메모"
        '
        'tb받는통장메모
        '
        Me.tb받는통장메모.BackColor = System.Drawing.SystemColors.Window
        Me.tb받는통장메모.Location = New System.Drawing.Point(179, 65)
        Me.tb받는통장메모.Name = "tb받는통장메모"
        Me.tb받는통장메모.Size = New System.Drawing.Size(118, 21)
        Me.tb받는통장메모.TabIndex = 108
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(108, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "출금통장메모"
        '
        'tb내통장메모
        '
        Me.tb내통장메모.BackColor = System.Drawing.SystemColors.Window
        Me.tb내통장메모.Location = New System.Drawing.Point(179, 92)
        Me.tb내통장메모.Name = "tb내통장메모"
        Me.tb내통장메모.Size = New System.Drawing.Size(118, 21)
        Me.tb내통장메모.TabIndex = 110
        '
        'bt추가
        '
        Me.bt추가.BackColor = System.Drawing.Color.Transparent
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(303, 70)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(90, 43)
        Me.bt추가.TabIndex = 112
        Me.bt추가.Text = "추  가"
        Me.bt추가.UseVisualStyleBackColor = False
        '
        'bt이체등록완료
        '
        Me.bt이체등록완료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt이체등록완료.BackColor = System.Drawing.Color.Transparent
        Me.bt이체등록완료.Image = CType(resources.GetObject("bt이체등록완료.Image"), System.Drawing.Image)
        Me.bt이체등록완료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt이체등록완료.Location = New System.Drawing.Point(543, 43)
        Me.bt이체등록완료.Name = "bt이체등록완료"
        Me.bt이체등록완료.Size = New System.Drawing.Size(122, 43)
        Me.bt이체등록완료.TabIndex = 113
        Me.bt이체등록완료.Text = "이체등록완료"
        Me.bt이체등록완료.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(505, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 25)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "바로이체-건설은행과 광주은행"
        '
        'bt한줄지우기
        '
        Me.bt한줄지우기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt한줄지우기.Location = New System.Drawing.Point(607, 441)
        Me.bt한줄지우기.Name = "bt한줄지우기"
        Me.bt한줄지우기.Size = New System.Drawing.Size(30, 23)
        Me.bt한줄지우기.TabIndex = 115
        Me.bt한줄지우기.Text = "▼"
        Me.bt한줄지우기.UseVisualStyleBackColor = True
        '
        'bt모두지우기
        '
        Me.bt모두지우기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt모두지우기.Location = New System.Drawing.Point(640, 441)
        Me.bt모두지우기.Name = "bt모두지우기"
        Me.bt모두지우기.Size = New System.Drawing.Size(30, 23)
        Me.bt모두지우기.TabIndex = 116
        Me.bt모두지우기.Text = "☆"
        Me.bt모두지우기.UseVisualStyleBackColor = True
        '
        'pb시디
        '
        Me.pb시디.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject("pb시디.Image"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(645, 0)
        Me.pb시디.Name = "pb시디"
        Me.pb시디.Size = New System.Drawing.Size(25, 25)
        Me.pb시디.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb시디.TabIndex = 117
        Me.pb시디.TabStop = False
        '
        'CustTeltaDex10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 465)
        Me.Controls.Add(Me.pb시디)
        Me.Controls.Add(Me.bt모두지우기)
        Me.Controls.Add(Me.bt한줄지우기)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bt이체등록완료)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tb내통장메모)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tb받는통장메모)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb이체금액)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb은행코드)
        Me.Controls.Add(Me.lb예금주)
        Me.Controls.Add(Me.bt예금주)
        Me.Controls.Add(Me.tb예금주계좌)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(578, 290)
        Me.Name = "CustTeltaDex10"
        Me.Text = "바로이체"
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tm자동검색 As System.Windows.Forms.Timer
    Friend WithEvents tm결과찾기 As System.Windows.Forms.Timer
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cb은행코드 As System.Windows.Forms.ComboBox
    Friend WithEvents lb예금주 As System.Windows.Forms.Label
    Friend WithEvents bt예금주 As System.Windows.Forms.Button
    Friend WithEvents tb예금주계좌 As System.Windows.Forms.TextBox
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb이체금액 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb받는통장메모 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb내통장메모 As System.Windows.Forms.TextBox
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt이체등록완료 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt한줄지우기 As System.Windows.Forms.Button
    Friend WithEvents bt모두지우기 As System.Windows.Forms.Button
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
End Class
