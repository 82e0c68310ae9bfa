<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkStat
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt읽기 As System.Windows.Forms.Button
    Friend WithEvents rd출근 As System.Windows.Forms.RadioButton
    Friend WithEvents rd퇴근 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WorkStat))
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.bt읽기 = New System.Windows.Forms.Button()
        Me.rd출근 = New System.Windows.Forms.RadioButton()
        Me.rd퇴근 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.fp.Location = New System.Drawing.Point(0, 0)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType(3, FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(976, 510)
        Me.fp.TabIndex = 50
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance4
        Me.fp.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(816, 518)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(74, 21)
        Me.dt1.TabIndex = 76
        '
        'bt읽기
        '
        Me.bt읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt읽기.Image = CType(resources.GetObject("bt읽기.Image"), System.Drawing.Image)
        Me.bt읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt읽기.Location = New System.Drawing.Point(896, 518)
        Me.bt읽기.Name = "bt읽기"
        Me.bt읽기.Size = New System.Drawing.Size(72, 32)
        Me.bt읽기.TabIndex = 79
        Me.bt읽기.Text = "읽기"
        Me.bt읽기.UseVisualStyleBackColor = False
        '
        'rd출근
        '
        Me.rd출근.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rd출근.Checked = True
        Me.rd출근.Location = New System.Drawing.Point(696, 518)
        Me.rd출근.Name = "rd출근"
        Me.rd출근.Size = New System.Drawing.Size(56, 24)
        Me.rd출근.TabIndex = 80
        Me.rd출근.TabStop = True
        Me.rd출근.Text = "출근"
        '
        'rd퇴근
        '
        Me.rd퇴근.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rd퇴근.Location = New System.Drawing.Point(760, 518)
        Me.rd퇴근.Name = "rd퇴근"
        Me.rd퇴근.Size = New System.Drawing.Size(56, 24)
        Me.rd퇴근.TabIndex = 81
        Me.rd퇴근.Text = "퇴근"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 526)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 12)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "Label1"
        '
        'WorkStat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(976, 556)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rd출근)
        Me.Controls.Add(Me.rd퇴근)
        Me.Controls.Add(Me.bt읽기)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.fp)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WorkStat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "관리자 / 직원현황"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
