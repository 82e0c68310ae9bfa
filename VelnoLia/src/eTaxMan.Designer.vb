<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eTaxMan
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region "Windows Form 디자이너에서 생성한 코드 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eTaxMan))
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt불러오기 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt월별통계 = New System.Windows.Forms.Button
        Me.cb양식 = New System.Windows.Forms.ComboBox
        Me.cb기간필드 = New System.Windows.Forms.ComboBox
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.cb검색 = New System.Windows.Forms.ComboBox
        Me.bt품목내역 = New System.Windows.Forms.Button
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 5
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt불러오기
        '
        Me.bt불러오기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt불러오기.BackColor = System.Drawing.Color.Transparent
        Me.bt불러오기.Location = New System.Drawing.Point(892, 439)
        Me.bt불러오기.Name = "bt불러오기"
        Me.bt불러오기.Size = New System.Drawing.Size(80, 32)
        Me.bt불러오기.TabIndex = 77
        Me.bt불러오기.Text = "불러오기"
        Me.bt불러오기.UseVisualStyleBackColor = False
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
        Me.Label2.Font = New System.Drawing.Font("궁서체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(343, 448)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt월별통계
        '
        Me.bt월별통계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt월별통계.BackColor = System.Drawing.Color.Transparent
        Me.bt월별통계.Image = CType(resources.GetObject("bt월별통계.Image"), System.Drawing.Image)
        Me.bt월별통계.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt월별통계.Location = New System.Drawing.Point(903, 412)
        Me.bt월별통계.Name = "bt월별통계"
        Me.bt월별통계.Size = New System.Drawing.Size(81, 32)
        Me.bt월별통계.TabIndex = 82
        Me.bt월별통계.Text = "월별통계"
        Me.bt월별통계.UseVisualStyleBackColor = False
        Me.bt월별통계.Visible = False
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
        'cb기간필드
        '
        Me.cb기간필드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb기간필드.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb기간필드.FormattingEnabled = True
        Me.cb기간필드.Location = New System.Drawing.Point(121, 446)
        Me.cb기간필드.Name = "cb기간필드"
        Me.cb기간필드.Size = New System.Drawing.Size(94, 20)
        Me.cb기간필드.TabIndex = 96
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(599, 446)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(201, 21)
        Me.tb검색.TabIndex = 97
        '
        'cb검색
        '
        Me.cb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb검색.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색.FormattingEnabled = True
        Me.cb검색.Location = New System.Drawing.Point(483, 446)
        Me.cb검색.Name = "cb검색"
        Me.cb검색.Size = New System.Drawing.Size(110, 20)
        Me.cb검색.TabIndex = 99
        '
        'bt품목내역
        '
        Me.bt품목내역.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목내역.BackColor = System.Drawing.Color.Transparent
        Me.bt품목내역.Location = New System.Drawing.Point(806, 439)
        Me.bt품목내역.Name = "bt품목내역"
        Me.bt품목내역.Size = New System.Drawing.Size(80, 32)
        Me.bt품목내역.TabIndex = 100
        Me.bt품목내역.Text = "품목내역"
        Me.bt품목내역.UseVisualStyleBackColor = False
        '
        'eTaxMan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(984, 478)
        Me.Controls.Add(Me.bt품목내역)
        Me.Controls.Add(Me.cb검색)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.cb기간필드)
        Me.Controls.Add(Me.cb양식)
        Me.Controls.Add(Me.bt월별통계)
        Me.Controls.Add(Me.bt불러오기)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fp)
        Me.Name = "eTaxMan"
        Me.Text = "eTaxMan"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents cb기간필드 As System.Windows.Forms.ComboBox
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents cb검색 As System.Windows.Forms.ComboBox
    Friend WithEvents bt품목내역 As System.Windows.Forms.Button
    Friend WithEvents bt월별통계 As System.Windows.Forms.Button
#End Region

End Class
