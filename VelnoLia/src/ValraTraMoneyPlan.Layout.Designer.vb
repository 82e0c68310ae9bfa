Partial Class ValraTraMoneyPlan
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        arrColName = New ArrayList : arrColPos = New ArrayList
        arrDBColName = New ArrayList : arrDBColPos = New ArrayList
        cv체인일반상의서 = New ValraTraCredit
        ' The settings key and default layout of the window are hidden texts.
        cfgSaveName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("cfgSaveName")
        cfg1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("cfg1")
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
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
        'bt저장
        '
        Me.bt저장.Location = New System.Drawing.Point(200, 8)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(90, 25)
        Me.bt저장.TabIndex = 2
        Me.bt저장.Text = "저장"
        '
        'fp
        '
        Me.fp.Location = New System.Drawing.Point(8, 41)
        Me.fp.Name = "fp"
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(976, 240)
        Me.fp.TabIndex = 3
        '
        'fpS
        '
        Me.fpS.SheetName = "fpS"
        '
        'ValraTraMoneyPlan
        '
        Me.ClientSize = New System.Drawing.Size(992, 297)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Name = "ValraTraMoneyPlan"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
