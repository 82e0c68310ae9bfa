Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 포인트관리
#Region "Windows 폼 디자이너에서 생성한 코드 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Windows 폼 디자이너에 필요합니다.
	Private components As System.ComponentModel.IContainer
	Friend WithEvents tb포인트추가 As System.Windows.Forms.TextBox
	Friend WithEvents tb현재포인트 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt재계산 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    '참고: 다음 프로시저는 Windows 폼 디자이너에 필요합니다.
    '수정하려면 Windows 폼 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.tb포인트추가 = New System.Windows.Forms.TextBox
        Me.tb현재포인트 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt재계산 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb포인트추가
        '
        Me.tb포인트추가.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb포인트추가.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb포인트추가.Location = New System.Drawing.Point(101, 41)
        Me.tb포인트추가.Name = "tb포인트추가"
        Me.tb포인트추가.Size = New System.Drawing.Size(136, 22)
        Me.tb포인트추가.TabIndex = 59
        '
        'tb현재포인트
        '
        Me.tb현재포인트.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb현재포인트.Location = New System.Drawing.Point(101, 9)
        Me.tb현재포인트.Name = "tb현재포인트"
        Me.tb현재포인트.ReadOnly = True
        Me.tb현재포인트.Size = New System.Drawing.Size(136, 26)
        Me.tb현재포인트.TabIndex = 58
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button4.Location = New System.Drawing.Point(11, 41)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(84, 23)
        Me.Button4.TabIndex = 61
        Me.Button4.TabStop = False
        Me.Button4.Text = "포 인 트 추 가"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.Location = New System.Drawing.Point(11, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 23)
        Me.Button2.TabIndex = 60
        Me.Button2.TabStop = False
        Me.Button2.Text = "현 재 포 인 트"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt추가
        '
        Me.bt추가.AutoSize = True
        Me.bt추가.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt추가.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt추가.Location = New System.Drawing.Point(243, 41)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(67, 23)
        Me.bt추가.TabIndex = 63
        Me.bt추가.TabStop = False
        Me.bt추가.Text = "포인트추가"
        Me.bt추가.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt재계산
        '
        Me.bt재계산.AutoSize = True
        Me.bt재계산.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt재계산.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt재계산.Location = New System.Drawing.Point(243, 9)
        Me.bt재계산.Name = "bt재계산"
        Me.bt재계산.Size = New System.Drawing.Size(67, 23)
        Me.bt재계산.TabIndex = 62
        Me.bt재계산.TabStop = False
        Me.bt재계산.Text = "F5 재계산"
        Me.bt재계산.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.SystemColors.Control
        Me.fp.Location = New System.Drawing.Point(-1, 73)
        Me.fp.Name = "fp"
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(323, 507)
        Me.fp.TabIndex = 99
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 4
        Me.fpS.RowCount = 0
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.Cells.Get(0, 0).Value = "거래일"
        Me.fpS.ColumnHeader.Cells.Get(0, 1).Value = "구분"
        Me.fpS.ColumnHeader.Cells.Get(0, 2).Value = "포인트"
        Me.fpS.ColumnHeader.Cells.Get(0, 3).Value = "결산금액"
        Me.fpS.Columns.Get(0).Label = "거래일"
        Me.fpS.Columns.Get(0).Width = 75.0!
        Me.fpS.Columns.Get(1).Label = "구분"
        Me.fpS.Columns.Get(1).Width = 39.0!
        Me.fpS.Columns.Get(2).Label = "포인트"
        Me.fpS.Columns.Get(2).Width = 37.0!
        Me.fpS.Columns.Get(3).Label = "결산금액"
        Me.fpS.Columns.Get(3).Width = 114.0!
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        '포인트관리
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 578)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.bt재계산)
        Me.Controls.Add(Me.tb포인트추가)
        Me.Controls.Add(Me.tb현재포인트)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Name = "포인트관리"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "포인트관리"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
