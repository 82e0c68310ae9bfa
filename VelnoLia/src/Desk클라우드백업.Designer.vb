<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Desk클라우드백업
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
        If dr실행가능(코드네임) Then
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk클라우드백업))
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.bt다운로드 = New System.Windows.Forms.Button()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.bt검색 = New System.Windows.Forms.Button()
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
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(653, 431)
        Me.fp.TabIndex = 38
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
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
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = "DataAreaCellType"
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt다운로드
        '
        Me.bt다운로드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다운로드.BackColor = System.Drawing.Color.Transparent
        Me.bt다운로드.Location = New System.Drawing.Point(573, 437)
        Me.bt다운로드.Name = "bt다운로드"
        Me.bt다운로드.Size = New System.Drawing.Size(80, 32)
        Me.bt다운로드.TabIndex = 78
        Me.bt다운로드.Text = "다운로드"
        Me.bt다운로드.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb검색.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(11, 448)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(117, 16)
        Me.tb검색.TabIndex = 90
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Silver
        Me.bt검색.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt검색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt검색.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt검색.FlatAppearance.BorderSize = 0
        Me.bt검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt검색.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(132, 443)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(28, 26)
        Me.bt검색.TabIndex = 91
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'Desk클라우드백업
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 474)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.bt다운로드)
        Me.Controls.Add(Me.fp)
        Me.Name = "Desk클라우드백업"
        Me.Text = "클라우드 백업"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

        End If
    End Sub
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt다운로드 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
End Class
