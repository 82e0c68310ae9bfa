<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eTaxCount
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eTaxCount))
        Me.cb양식 = New System.Windows.Forms.ComboBox
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt월별통계 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt불러오기 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.ck거래처검색 = New System.Windows.Forms.CheckBox
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cb양식
        '
        Me.cb양식.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.FormattingEnabled = True
        Me.cb양식.Location = New System.Drawing.Point(8, 450)
        Me.cb양식.Name = "cb양식"
        Me.cb양식.Size = New System.Drawing.Size(94, 20)
        Me.cb양식.TabIndex = 104
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "SheetView1"
        '데이터모델을 설정합니다._Set SpreadView's DataModel
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 5
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt월별통계
        '
        Me.bt월별통계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt월별통계.BackColor = System.Drawing.Color.Transparent
        Me.bt월별통계.Image = CType(resources.GetObject("bt월별통계.Image"), System.Drawing.Image)
        Me.bt월별통계.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt월별통계.Location = New System.Drawing.Point(632, 443)
        Me.bt월별통계.Name = "bt월별통계"
        Me.bt월별통계.Size = New System.Drawing.Size(80, 32)
        Me.bt월별통계.TabIndex = 103
        Me.bt월별통계.Text = "통계   "
        Me.bt월별통계.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(720, 443)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(80, 32)
        Me.bt인쇄.TabIndex = 102
        Me.bt인쇄.Text = "인쇄 "
        Me.bt인쇄.UseVisualStyleBackColor = False
        Me.bt인쇄.Visible = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(808, 443)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(80, 32)
        Me.bt삭제.TabIndex = 101
        Me.bt삭제.Text = "삭제   "
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt불러오기
        '
        Me.bt불러오기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt불러오기.BackColor = System.Drawing.Color.Transparent
        Me.bt불러오기.Location = New System.Drawing.Point(376, 443)
        Me.bt불러오기.Name = "bt불러오기"
        Me.bt불러오기.Size = New System.Drawing.Size(80, 32)
        Me.bt불러오기.TabIndex = 100
        Me.bt불러오기.Text = "불러오기"
        Me.bt불러오기.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(896, 443)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 32)
        Me.bt종료.TabIndex = 99
        Me.bt종료.Text = "종료  "
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'dt2
        '
        Me.dt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt2.Location = New System.Drawing.Point(248, 451)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(120, 21)
        Me.dt2.TabIndex = 97
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(112, 451)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(120, 21)
        Me.dt1.TabIndex = 96
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(232, 451)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = " ~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fpSpread1, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 3)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(984, 432)
        Me.fp.TabIndex = 95
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ck거래처검색
        '
        Me.ck거래처검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck거래처검색.AutoSize = True
        Me.ck거래처검색.Location = New System.Drawing.Point(462, 451)
        Me.ck거래처검색.Name = "ck거래처검색"
        Me.ck거래처검색.Size = New System.Drawing.Size(84, 16)
        Me.ck거래처검색.TabIndex = 105
        Me.ck거래처검색.Text = "거래처검색"
        Me.ck거래처검색.UseVisualStyleBackColor = True
        '
        'eTaxCount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 478)
        Me.Controls.Add(Me.ck거래처검색)
        Me.Controls.Add(Me.cb양식)
        Me.Controls.Add(Me.bt월별통계)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt불러오기)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fp)
        Me.Name = "eTaxCount"
        Me.Text = "세금계산서 월별통계"
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt월별통계 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ck거래처검색 As System.Windows.Forms.CheckBox
End Class
