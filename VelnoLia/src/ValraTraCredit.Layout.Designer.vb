Partial Class ValraTraCredit
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        al함수식 = New ArrayList : xy함수식 = New ArrayList
        al일반항목 = New ArrayList : xy일반항목 = New ArrayList
        dict일반항목 = New ArrayList : dict일반항목값 = New ArrayList
        acwd = New ArrayList : acwe = New ArrayList
        ' The settings key and default layout of the window are hidden texts.
        cfgFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("cfgFile")
        DefaultCfg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("DefaultCfg")
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.cb마감기준 = New System.Windows.Forms.ComboBox()
        Me.cb입금예정 = New System.Windows.Forms.ComboBox()
        Me.cb입금예정일 = New System.Windows.Forms.ComboBox()
        Me.cb기간 = New System.Windows.Forms.ComboBox()
        Me.cb입금방식 = New System.Windows.Forms.ComboBox()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.SuspendLayout()
        '
        'cb마감기준
        '
        Me.cb마감기준.Location = New System.Drawing.Point(8, 8)
        Me.cb마감기준.Name = "cb마감기준"
        Me.cb마감기준.Size = New System.Drawing.Size(120, 21)
        Me.cb마감기준.TabIndex = 0
        '
        'cb입금예정
        '
        Me.cb입금예정.Location = New System.Drawing.Point(134, 8)
        Me.cb입금예정.Name = "cb입금예정"
        Me.cb입금예정.Size = New System.Drawing.Size(120, 21)
        Me.cb입금예정.TabIndex = 1
        '
        'cb입금예정일
        '
        Me.cb입금예정일.Location = New System.Drawing.Point(260, 8)
        Me.cb입금예정일.Name = "cb입금예정일"
        Me.cb입금예정일.Size = New System.Drawing.Size(120, 21)
        Me.cb입금예정일.TabIndex = 2
        '
        'cb기간
        '
        Me.cb기간.Location = New System.Drawing.Point(386, 8)
        Me.cb기간.Name = "cb기간"
        Me.cb기간.Size = New System.Drawing.Size(120, 21)
        Me.cb기간.TabIndex = 3
        '
        'cb입금방식
        '
        Me.cb입금방식.Location = New System.Drawing.Point(512, 8)
        Me.cb입금방식.Name = "cb입금방식"
        Me.cb입금방식.Size = New System.Drawing.Size(120, 21)
        Me.cb입금방식.TabIndex = 4
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(638, 8)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(90, 25)
        Me.bt취소.TabIndex = 5
        Me.bt취소.Text = "취소"
        '
        'bt저장
        '
        Me.bt저장.Location = New System.Drawing.Point(734, 8)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(90, 25)
        Me.bt저장.TabIndex = 6
        Me.bt저장.Text = "저장"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(830, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 21)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 21)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(124, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 21)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = ""
        '
        'bt인쇄
        '
        Me.bt인쇄.Location = New System.Drawing.Point(240, 39)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(90, 25)
        Me.bt인쇄.TabIndex = 10
        Me.bt인쇄.Text = "인쇄"
        '
        'fp
        '
        Me.fp.Location = New System.Drawing.Point(8, 72)
        Me.fp.Name = "fp"
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(976, 240)
        Me.fp.TabIndex = 11
        '
        'fpS
        '
        Me.fpS.SheetName = "fpS"
        '
        'ValraTraCredit
        '
        Me.ClientSize = New System.Drawing.Size(992, 328)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.cb마감기준)
        Me.Controls.Add(Me.cb입금예정)
        Me.Controls.Add(Me.cb입금예정일)
        Me.Controls.Add(Me.cb기간)
        Me.Controls.Add(Me.cb입금방식)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt인쇄)
        Me.Name = "ValraTraCredit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
