Partial Class ValraTraDAM
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        arr필드명 = New ArrayList : arr셀주소 = New ArrayList
        arrDB필드명 = New ArrayList : arrDB셀주소 = New ArrayList
        ' The settings key and default layout of the window are hidden texts.
        cfgName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("cfgName")
        cfgData = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("cfgData")
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt항목추가 = New System.Windows.Forms.Button()
        Me.bt수정 = New System.Windows.Forms.Button()
        Me.bt삭제 = New System.Windows.Forms.Button()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.SuspendLayout()
        '
        'bt인쇄
        '
        Me.bt인쇄.Location = New System.Drawing.Point(8, 8)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(90, 25)
        Me.bt인쇄.TabIndex = 0
        Me.bt인쇄.Text = "인쇄"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(104, 8)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(90, 25)
        Me.bt취소.TabIndex = 1
        Me.bt취소.Text = "취소"
        '
        'bt항목추가
        '
        Me.bt항목추가.Location = New System.Drawing.Point(200, 8)
        Me.bt항목추가.Name = "bt항목추가"
        Me.bt항목추가.Size = New System.Drawing.Size(90, 25)
        Me.bt항목추가.TabIndex = 2
        Me.bt항목추가.Text = "항목추가"
        '
        'bt수정
        '
        Me.bt수정.Location = New System.Drawing.Point(296, 8)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(90, 25)
        Me.bt수정.TabIndex = 3
        Me.bt수정.Text = "수정"
        '
        'bt삭제
        '
        Me.bt삭제.Location = New System.Drawing.Point(392, 8)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(90, 25)
        Me.bt삭제.TabIndex = 4
        Me.bt삭제.Text = "삭제"
        '
        'fp
        '
        Me.fp.Location = New System.Drawing.Point(8, 41)
        Me.fp.Name = "fp"
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(976, 240)
        Me.fp.TabIndex = 5
        '
        'fpS
        '
        Me.fpS.SheetName = "fpS"
        Me.fpS.RowCount = 59
        Me.fpS.ColumnCount = 39
        '
        'ValraTraDAM
        '
        Me.ClientSize = New System.Drawing.Size(992, 297)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt항목추가)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt삭제)
        Me.Name = "ValraTraDAM"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
