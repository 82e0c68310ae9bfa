<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SERIAL
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SERIAL))
        Me.bt삭제 = New System.Windows.Forms.Button()
        Me.bt수정 = New System.Windows.Forms.Button()
        Me.bt추가 = New System.Windows.Forms.Button()
        Me.gb검색 = New System.Windows.Forms.GroupBox()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.cb정렬 = New System.Windows.Forms.ComboBox()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.gb입력 = New System.Windows.Forms.GroupBox()
        Me.tb번호 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cb구분 = New System.Windows.Forms.ComboBox()
        Me.bt = New System.Windows.Forms.Button()
        Me.tb가격 = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.tb비고 = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
        Me.bt거래처 = New System.Windows.Forms.Button()
        Me.tb거래처2 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.tb품목 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.dt거래일자 = New System.Windows.Forms.DateTimePicker()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.gb검색.SuspendLayout()
        Me.gb입력.SuspendLayout()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.bt삭제.Location = New System.Drawing.Point(584, 568)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(80, 32)
        Me.bt삭제.TabIndex = 55
        Me.bt삭제.Text = ""
        Me.bt수정.Location = New System.Drawing.Point(584, 536)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(80, 32)
        Me.bt수정.TabIndex = 54
        Me.bt수정.Text = ""
        Me.bt추가.Location = New System.Drawing.Point(584, 504)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(80, 32)
        Me.bt추가.TabIndex = 53
        Me.bt추가.Text = ""
        Me.gb검색.Controls.Add(Me.bt검색)
        Me.gb검색.Controls.Add(Me.tb검색)
        Me.gb검색.Controls.Add(Me.cb정렬)
        Me.gb검색.Location = New System.Drawing.Point(688, 496)
        Me.gb검색.Name = "gb검색"
        Me.gb검색.Size = New System.Drawing.Size(320, 64)
        Me.gb검색.TabIndex = 50
        Me.gb검색.TabStop = False
        Me.gb검색.Text = ""
        Me.bt검색.Location = New System.Drawing.Point(232, 16)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(72, 40)
        Me.bt검색.TabIndex = 39
        Me.bt검색.Text = ""
        Me.tb검색.Location = New System.Drawing.Point(120, 24)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(104, 21)
        Me.tb검색.TabIndex = 38
        Me.tb검색.Text = ""
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Location = New System.Drawing.Point(16, 24)
        Me.cb정렬.Name = "cb정렬"
        Me.cb정렬.Size = New System.Drawing.Size(96, 20)
        Me.cb정렬.TabIndex = 37
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(584, 632)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 32)
        Me.bt종료.TabIndex = 51
        Me.bt종료.Text = ""
        Me.gb입력.Controls.Add(Me.tb번호)
        Me.gb입력.Controls.Add(Me.Button1)
        Me.gb입력.Controls.Add(Me.cb구분)
        Me.gb입력.Controls.Add(Me.bt)
        Me.gb입력.Controls.Add(Me.tb가격)
        Me.gb입력.Controls.Add(Me.Button11)
        Me.gb입력.Controls.Add(Me.tb비고)
        Me.gb입력.Controls.Add(Me.Button10)
        Me.gb입력.Controls.Add(Me.tb거래처)
        Me.gb입력.Controls.Add(Me.bt거래처)
        Me.gb입력.Controls.Add(Me.tb거래처2)
        Me.gb입력.Controls.Add(Me.Button6)
        Me.gb입력.Controls.Add(Me.tb품목)
        Me.gb입력.Controls.Add(Me.Button5)
        Me.gb입력.Controls.Add(Me.Button2)
        Me.gb입력.Controls.Add(Me.dt거래일자)
        Me.gb입력.Location = New System.Drawing.Point(8, 496)
        Me.gb입력.Name = "gb입력"
        Me.gb입력.Size = New System.Drawing.Size(560, 168)
        Me.gb입력.TabIndex = 52
        Me.gb입력.TabStop = False
        Me.gb입력.Text = ""
        Me.tb번호.Location = New System.Drawing.Point(112, 24)
        Me.tb번호.Name = "tb번호"
        Me.tb번호.Size = New System.Drawing.Size(160, 21)
        Me.tb번호.TabIndex = 80
        Me.tb번호.Text = ""
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(16, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 79
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cb구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb구분.Location = New System.Drawing.Point(112, 56)
        Me.cb구분.Name = "cb구분"
        Me.cb구분.Size = New System.Drawing.Size(120, 20)
        Me.cb구분.TabIndex = 78
        Me.bt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt.Location = New System.Drawing.Point(16, 56)
        Me.bt.Name = "bt"
        Me.bt.Size = New System.Drawing.Size(88, 23)
        Me.bt.TabIndex = 77
        Me.bt.Text = ""
        Me.bt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tb가격.Location = New System.Drawing.Point(112, 120)
        Me.tb가격.Name = "tb가격"
        Me.tb가격.Size = New System.Drawing.Size(160, 21)
        Me.tb가격.TabIndex = 76
        Me.tb가격.Text = ""
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(16, 120)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(88, 23)
        Me.Button11.TabIndex = 75
        Me.Button11.Text = ""
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tb비고.Location = New System.Drawing.Point(384, 120)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(160, 21)
        Me.tb비고.TabIndex = 74
        Me.tb비고.Text = ""
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(288, 120)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(88, 23)
        Me.Button10.TabIndex = 73
        Me.Button10.Text = ""
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tb거래처.Location = New System.Drawing.Point(384, 56)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(160, 21)
        Me.tb거래처.TabIndex = 65
        Me.tb거래처.Text = ""
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Location = New System.Drawing.Point(288, 56)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(88, 23)
        Me.bt거래처.TabIndex = 64
        Me.bt거래처.Text = ""
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tb거래처2.Location = New System.Drawing.Point(384, 88)
        Me.tb거래처2.Name = "tb거래처2"
        Me.tb거래처2.Size = New System.Drawing.Size(160, 21)
        Me.tb거래처2.TabIndex = 63
        Me.tb거래처2.Text = ""
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(288, 88)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(88, 23)
        Me.Button6.TabIndex = 62
        Me.Button6.Text = ""
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tb품목.Location = New System.Drawing.Point(112, 88)
        Me.tb품목.Name = "tb품목"
        Me.tb품목.Size = New System.Drawing.Size(160, 21)
        Me.tb품목.TabIndex = 61
        Me.tb품목.Text = ""
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(16, 88)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 23)
        Me.Button5.TabIndex = 60
        Me.Button5.Text = ""
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(288, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 23)
        Me.Button2.TabIndex = 55
        Me.Button2.Text = ""
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.dt거래일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래일자.Location = New System.Drawing.Point(384, 24)
        Me.dt거래일자.Name = "dt거래일자"
        Me.dt거래일자.Size = New System.Drawing.Size(160, 21)
        Me.dt거래일자.TabIndex = 54
        Me.dt거래일자.Value = New Date(2006, 2, 9, 23, 11, 1, 671)
        Me.fpS.Reset()
        Me.fpS.SheetName = ""
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 10
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(8, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(1000, 480)
        Me.fp.TabIndex = 49
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.bt저장.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(584, 600)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(80, 32)
        Me.bt저장.TabIndex = 56
        Me.bt저장.Text = ""
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.gb검색)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.gb입력)
        Me.Controls.Add(Me.fp)
        Me.Name = "SERIAL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb검색.ResumeLayout(False)
        Me.gb입력.ResumeLayout(False)
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents cb구분 As System.Windows.Forms.ComboBox
    Friend WithEvents bt As System.Windows.Forms.Button
    Friend WithEvents tb가격 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb품목 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents dt거래일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents tb거래처2 As System.Windows.Forms.TextBox
    Friend WithEvents tb번호 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents gb검색 As System.Windows.Forms.GroupBox
    Friend WithEvents gb입력 As System.Windows.Forms.GroupBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
End Class
