<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMSman
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt문자보내기 As System.Windows.Forms.Button
    Friend WithEvents ck완료로그 As System.Windows.Forms.CheckBox
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents bt월별통계 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMSman))
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt불러오기 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt문자보내기 = New System.Windows.Forms.Button
        Me.ck완료로그 = New System.Windows.Forms.CheckBox
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt월별통계 = New System.Windows.Forms.Button
        Me.cb양식 = New System.Windows.Forms.ComboBox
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
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 0)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(984, 432)
        Me.fp.TabIndex = 37
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 5
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt불러오기
        '
        Me.bt불러오기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt불러오기.BackColor = System.Drawing.Color.Transparent
        Me.bt불러오기.Location = New System.Drawing.Point(493, 442)
        Me.bt불러오기.Name = "bt불러오기"
        Me.bt불러오기.Size = New System.Drawing.Size(80, 32)
        Me.bt불러오기.TabIndex = 77
        Me.bt불러오기.Text = "재조회"
        Me.bt불러오기.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(896, 441)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(81, 32)
        Me.bt종료.TabIndex = 76
        Me.bt종료.Text = "EXIT"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'dt2
        '
        Me.dt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt2.Location = New System.Drawing.Point(366, 447)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(111, 21)
        Me.dt2.TabIndex = 74
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(230, 447)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(111, 21)
        Me.dt1.TabIndex = 73
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(343, 448)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = " ~ "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(815, 441)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(81, 32)
        Me.bt삭제.TabIndex = 78
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt문자보내기
        '
        Me.bt문자보내기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt문자보내기.BackColor = System.Drawing.Color.Transparent
        Me.bt문자보내기.Location = New System.Drawing.Point(573, 442)
        Me.bt문자보내기.Name = "bt문자보내기"
        Me.bt문자보내기.Size = New System.Drawing.Size(80, 32)
        Me.bt문자보내기.TabIndex = 79
        Me.bt문자보내기.Text = "문자보내기"
        Me.bt문자보내기.UseVisualStyleBackColor = False
        '
        'ck완료로그
        '
        Me.ck완료로그.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck완료로그.Location = New System.Drawing.Point(128, 444)
        Me.ck완료로그.Name = "ck완료로그"
        Me.ck완료로그.Size = New System.Drawing.Size(96, 24)
        Me.ck완료로그.TabIndex = 80
        Me.ck완료로그.Text = "완료로그 조회"
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(734, 441)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(81, 32)
        Me.bt인쇄.TabIndex = 81
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        Me.bt인쇄.Visible = False
        '
        'bt월별통계
        '
        Me.bt월별통계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt월별통계.BackColor = System.Drawing.Color.Transparent
        Me.bt월별통계.Image = CType(resources.GetObject("bt월별통계.Image"), System.Drawing.Image)
        Me.bt월별통계.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt월별통계.Location = New System.Drawing.Point(653, 441)
        Me.bt월별통계.Name = "bt월별통계"
        Me.bt월별통계.Size = New System.Drawing.Size(81, 32)
        Me.bt월별통계.TabIndex = 82
        Me.bt월별통계.Text = "월별통계"
        Me.bt월별통계.UseVisualStyleBackColor = False
        '
        'cb양식
        '
        Me.cb양식.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.FormattingEnabled = True
        Me.cb양식.Location = New System.Drawing.Point(7, 444)
        Me.cb양식.Name = "cb양식"
        Me.cb양식.Size = New System.Drawing.Size(94, 20)
        Me.cb양식.TabIndex = 95
        '
        'SMSman
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(984, 478)
        Me.Controls.Add(Me.cb양식)
        Me.Controls.Add(Me.bt월별통계)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.ck완료로그)
        Me.Controls.Add(Me.bt문자보내기)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt불러오기)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fp)
        Me.Name = "SMSman"
        Me.Text = "SMS 전송내역조회"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
