<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ASreport
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents rd전화상담 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전체 As System.Windows.Forms.RadioButton
    Friend WithEvents rd메신저 As System.Windows.Forms.RadioButton
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ck자동갱신 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rd파이 As System.Windows.Forms.RadioButton
    Friend WithEvents rd일별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd주별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd월별 As System.Windows.Forms.RadioButton
    Friend WithEvents ck토요일제외 As System.Windows.Forms.CheckBox
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button1 As System.Windows.Forms.Button

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.rd전화상담 = New System.Windows.Forms.RadioButton
        Me.rd전체 = New System.Windows.Forms.RadioButton
        Me.rd메신저 = New System.Windows.Forms.RadioButton
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ck자동갱신 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ck토요일제외 = New System.Windows.Forms.CheckBox
        Me.rd파이 = New System.Windows.Forms.RadioButton
        Me.rd일별 = New System.Windows.Forms.RadioButton
        Me.rd주별 = New System.Windows.Forms.RadioButton
        Me.rd월별 = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(483, 324)
        Me.Fp.TabIndex = 144
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = ""
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 6
        Me.FpS.RowCount = 11
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.Columns.Get(0).Width = 55.0!
        Me.FpS.Columns.Get(1).Width = 72.0!
        Me.FpS.Columns.Get(2).Width = 72.0!
        Me.FpS.Columns.Get(3).Width = 72.0!
        Me.FpS.Columns.Get(4).Width = 72.0!
        Me.FpS.Columns.Get(5).Width = 72.0!
        Me.FpS.RowHeader.Columns.Default.Resizable = False
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'rd전화상담
        '
        Me.rd전화상담.Location = New System.Drawing.Point(16, 40)
        Me.rd전화상담.Name = "rd전화상담"
        Me.rd전화상담.Size = New System.Drawing.Size(72, 24)
        Me.rd전화상담.TabIndex = 145
        Me.rd전화상담.Text = ""
        '
        'rd전체
        '
        Me.rd전체.Location = New System.Drawing.Point(16, 16)
        Me.rd전체.Name = "rd전체"
        Me.rd전체.Size = New System.Drawing.Size(72, 24)
        Me.rd전체.TabIndex = 146
        Me.rd전체.Text = ""
        '
        'rd메신저
        '
        Me.rd메신저.Location = New System.Drawing.Point(16, 64)
        Me.rd메신저.Name = "rd메신저"
        Me.rd메신저.Size = New System.Drawing.Size(72, 24)
        Me.rd메신저.TabIndex = 147
        Me.rd메신저.Text = ""
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 344)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(288, 64)
        Me.gb출력기간.TabIndex = 148
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = ""
        '
        'dt2
        '
        Me.dt2.Location = New System.Drawing.Point(152, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(120, 21)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(120, 21)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(128, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt새로고침
        '
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(96, 64)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(88, 24)
        Me.bt새로고침.TabIndex = 149
        Me.bt새로고침.Text = ""
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 30000
        '
        'ck자동갱신
        '
        Me.ck자동갱신.Checked = True
        Me.ck자동갱신.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck자동갱신.Location = New System.Drawing.Point(96, 16)
        Me.ck자동갱신.Name = "ck자동갱신"
        Me.ck자동갱신.Size = New System.Drawing.Size(80, 24)
        Me.ck자동갱신.TabIndex = 150
        Me.ck자동갱신.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ck토요일제외)
        Me.GroupBox1.Controls.Add(Me.rd메신저)
        Me.GroupBox1.Controls.Add(Me.ck자동갱신)
        Me.GroupBox1.Controls.Add(Me.rd전체)
        Me.GroupBox1.Controls.Add(Me.rd전화상담)
        Me.GroupBox1.Controls.Add(Me.bt새로고침)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 408)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(192, 96)
        Me.GroupBox1.TabIndex = 151
        Me.GroupBox1.TabStop = False
        '
        'ck토요일제외
        '
        Me.ck토요일제외.Location = New System.Drawing.Point(96, 36)
        Me.ck토요일제외.Name = "ck토요일제외"
        Me.ck토요일제외.Size = New System.Drawing.Size(88, 24)
        Me.ck토요일제외.TabIndex = 151
        Me.ck토요일제외.Text = ""
        '
        'rd파이
        '
        Me.rd파이.Location = New System.Drawing.Point(216, 416)
        Me.rd파이.Name = "rd파이"
        Me.rd파이.Size = New System.Drawing.Size(88, 24)
        Me.rd파이.TabIndex = 151
        Me.rd파이.Text = ""
        '
        'rd일별
        '
        Me.rd일별.Location = New System.Drawing.Point(216, 437)
        Me.rd일별.Name = "rd일별"
        Me.rd일별.Size = New System.Drawing.Size(88, 24)
        Me.rd일별.TabIndex = 152
        Me.rd일별.Text = ""
        '
        'rd주별
        '
        Me.rd주별.Location = New System.Drawing.Point(216, 459)
        Me.rd주별.Name = "rd주별"
        Me.rd주별.Size = New System.Drawing.Size(88, 24)
        Me.rd주별.TabIndex = 153
        Me.rd주별.Text = ""
        '
        'rd월별
        '
        Me.rd월별.Location = New System.Drawing.Point(216, 480)
        Me.rd월별.Name = "rd월별"
        Me.rd월별.Size = New System.Drawing.Size(88, 24)
        Me.rd월별.TabIndex = 154
        Me.rd월별.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(224, 528)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 155
        Me.Button1.Text = ""
        Me.Button1.Visible = False
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.Location = New System.Drawing.Point(503, 0)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.FpSpread1.Size = New System.Drawing.Size(137, 264)
        Me.FpSpread1.TabIndex = 156
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread1.TextTipAppearance = TipAppearance2
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = ""
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 2
        Me.SheetView1.RowCount = 0
        Me.SheetView1.AutoUpdateNotes = True
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.SheetView1.Columns.Get(0).Label = ""
        Me.SheetView1.Columns.Get(0).Width = 127.0!
        Me.SheetView1.Columns.Get(1).Label = ""
        Me.SheetView1.Columns.Get(1).Width = 73.0!
        Me.SheetView1.RowHeader.Columns.Default.Resizable = False
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ASreport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(668, 570)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.rd월별)
        Me.Controls.Add(Me.rd주별)
        Me.Controls.Add(Me.rd일별)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.rd파이)
        Me.Controls.Add(Me.Fp)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ASreport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = ""
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
