<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMS발송내역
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMS발송내역))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.FpCust = New FarPoint.Win.Spread.FpSpread
        Me.FpCust_S = New FarPoint.Win.Spread.SheetView
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt전체 = New System.Windows.Forms.Button
        Me.ck유효건만보기 = New System.Windows.Forms.CheckBox
        Me.bt설정기간발송내역 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.ck예약건만보기 = New System.Windows.Forms.CheckBox
        Me.bt예약취소 = New System.Windows.Forms.Button
        CType(Me.FpCust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpCust_S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpCust
        '
        Me.FpCust.AccessibleDescription = "{3204270}"
        Me.FpCust.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.FpCust.BackColor = System.Drawing.Color.AntiqueWhite
        Me.FpCust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpCust.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpCust.Location = New System.Drawing.Point(0, 0)
        Me.FpCust.Name = "{3204278}"
        Me.FpCust.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.FpCust.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpCust_S})
        Me.FpCust.Size = New System.Drawing.Size(799, 358)
        Me.FpCust.TabIndex = 123
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("{3204294}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpCust.TextTipAppearance = TipAppearance2
        Me.FpCust.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpCust_S
        '
        Me.FpCust_S.Reset()
        Me.FpCust_S.SheetName = "{3204302}"
        Me.FpCust_S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpCust_S.ColumnCount = 5
        Me.FpCust_S.RowCount = 0
        Me.FpCust_S.AutoUpdateNotes = True
        Me.FpCust_S.DefaultStyle.Font = New System.Drawing.Font("{3204318}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpCust_S.DefaultStyle.Locked = False
        Me.FpCust_S.DefaultStyle.Parent = "{3204328}"
        Me.FpCust_S.RowHeader.Columns.Default.Resizable = False
        Me.FpCust_S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("{3204362}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(306, 406)
        Me.Label3.Name = "{3204376}"
        Me.Label3.Size = New System.Drawing.Size(258, 15)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "{3204392}"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("{3204446}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(305, 390)
        Me.Label1.Name = "{3204460}"
        Me.Label1.Size = New System.Drawing.Size(227, 15)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "{3204476}"
        '
        'bt전체
        '
        Me.bt전체.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전체.AutoSize = True
        Me.bt전체.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.bt전체.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt전체.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전체.Font = New System.Drawing.Font("{3204526}", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전체.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전체.Location = New System.Drawing.Point(159, 393)
        Me.bt전체.Name = "{3204540}"
        Me.bt전체.Size = New System.Drawing.Size(136, 28)
        Me.bt전체.TabIndex = 179
        Me.bt전체.Text = "{3204552}"
        Me.bt전체.UseVisualStyleBackColor = False
        '
        'ck유효건만보기
        '
        Me.ck유효건만보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck유효건만보기.AutoSize = True
        Me.ck유효건만보기.Font = New System.Drawing.Font("{3204574}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck유효건만보기.Location = New System.Drawing.Point(307, 369)
        Me.ck유효건만보기.Name = "{3204588}"
        Me.ck유효건만보기.Size = New System.Drawing.Size(102, 19)
        Me.ck유효건만보기.TabIndex = 178
        Me.ck유효건만보기.Text = "{3204608}"
        '
        'bt설정기간발송내역
        '
        Me.bt설정기간발송내역.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt설정기간발송내역.AutoSize = True
        Me.bt설정기간발송내역.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.bt설정기간발송내역.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt설정기간발송내역.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt설정기간발송내역.Font = New System.Drawing.Font("{3204626}", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt설정기간발송내역.ForeColor = System.Drawing.Color.Black
        Me.bt설정기간발송내역.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt설정기간발송내역.Location = New System.Drawing.Point(10, 393)
        Me.bt설정기간발송내역.Name = "{3204640}"
        Me.bt설정기간발송내역.Size = New System.Drawing.Size(136, 28)
        Me.bt설정기간발송내역.TabIndex = 177
        Me.bt설정기간발송내역.Text = "{3204664}"
        Me.bt설정기간발송내역.UseVisualStyleBackColor = False
        '
        'dt2
        '
        Me.dt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt2.CalendarFont = New System.Drawing.Font("{3204686}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Font = New System.Drawing.Font("{3204700}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(159, 367)
        Me.dt2.Name = "{3204714}"
        Me.dt2.Size = New System.Drawing.Size(136, 23)
        Me.dt2.TabIndex = 176
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarFont = New System.Drawing.Font("{3204724}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("{3204738}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(10, 367)
        Me.dt1.Name = "{3204752}"
        Me.dt1.Size = New System.Drawing.Size(136, 23)
        Me.dt1.TabIndex = 175
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.AutoSize = True
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt인쇄.Font = New System.Drawing.Font("{3204762}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인쇄.ForeColor = System.Drawing.Color.Black
        Me.bt인쇄.Image = CType(resources.GetObject("{3204776}"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(583, 379)
        Me.bt인쇄.Name = "{3204800}"
        Me.bt인쇄.Size = New System.Drawing.Size(101, 42)
        Me.bt인쇄.TabIndex = 182
        Me.bt인쇄.Text = "{3204812}"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.AutoSize = True
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.FlatAppearance.BorderSize = 0
        Me.bt종료.Font = New System.Drawing.Font("{3204828}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt종료.ForeColor = System.Drawing.Color.Black
        Me.bt종료.Image = CType(resources.GetObject("{3204842}"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(690, 379)
        Me.bt종료.Name = "{3204866}"
        Me.bt종료.Size = New System.Drawing.Size(101, 42)
        Me.bt종료.TabIndex = 183
        Me.bt종료.Text = "{3204878}"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'ck예약건만보기
        '
        Me.ck예약건만보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck예약건만보기.AutoSize = True
        Me.ck예약건만보기.Font = New System.Drawing.Font("{3204902}", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck예약건만보기.Location = New System.Drawing.Point(408, 369)
        Me.ck예약건만보기.Name = "{3204916}"
        Me.ck예약건만보기.Size = New System.Drawing.Size(102, 19)
        Me.ck예약건만보기.TabIndex = 184
        Me.ck예약건만보기.Text = "{3204936}"
        '
        'bt예약취소
        '
        Me.bt예약취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt예약취소.AutoSize = True
        Me.bt예약취소.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.bt예약취소.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt예약취소.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt예약취소.Font = New System.Drawing.Font("{3204954}", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt예약취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt예약취소.Location = New System.Drawing.Point(510, 364)
        Me.bt예약취소.Name = "{3204968}"
        Me.bt예약취소.Size = New System.Drawing.Size(67, 27)
        Me.bt예약취소.TabIndex = 185
        Me.bt예약취소.Text = "{3204984}"
        Me.bt예약취소.UseVisualStyleBackColor = False
        '
        'SMS발송내역
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 430)
        Me.Controls.Add(Me.bt예약취소)
        Me.Controls.Add(Me.ck예약건만보기)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt전체)
        Me.Controls.Add(Me.ck유효건만보기)
        Me.Controls.Add(Me.bt설정기간발송내역)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.FpCust)
        Me.MinimumSize = New System.Drawing.Size(815, 469)
        Me.Name = "{3204996}"
        Me.Text = "{3205014}"
        CType(Me.FpCust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpCust_S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FpCust As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpCust_S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt전체 As System.Windows.Forms.Button
    Friend WithEvents ck유효건만보기 As System.Windows.Forms.CheckBox
    Friend WithEvents bt설정기간발송내역 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents ck예약건만보기 As System.Windows.Forms.CheckBox
    Friend WithEvents bt예약취소 As System.Windows.Forms.Button
End Class
