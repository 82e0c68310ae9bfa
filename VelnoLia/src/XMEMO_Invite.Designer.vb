<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XMEMO_Invite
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
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XMEMO_Invite))
        Me.Fp접속자 = New FarPoint.Win.Spread.FpSpread
        Me.Fp접속자S = New FarPoint.Win.Spread.SheetView
        Me.Button3 = New System.Windows.Forms.Button
        Me.tb그룹명칭 = New System.Windows.Forms.TextBox
        Me.Fp그룹 = New FarPoint.Win.Spread.FpSpread
        Me.Fp그룹S = New FarPoint.Win.Spread.SheetView
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt초대 = New System.Windows.Forms.Button
        Me.bt전체초대 = New System.Windows.Forms.Button
        CType(Me.Fp접속자, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp접속자S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp그룹, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp그룹S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp접속자
        '
        Me.Fp접속자.AccessibleDescription = "Fp접속자, Sheet1, Row 0, Column 0, "
        Me.Fp접속자.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp접속자.BackColor = System.Drawing.SystemColors.Control
        Me.Fp접속자.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp접속자.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp접속자.Location = New System.Drawing.Point(136, 0)
        Me.Fp접속자.Name = "Fp접속자"
        Me.Fp접속자.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp접속자S})
        Me.Fp접속자.Size = New System.Drawing.Size(159, 415)
        Me.Fp접속자.TabIndex = 161
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp접속자.TextTipAppearance = TipAppearance1
        Me.Fp접속자.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fp접속자S
        '
        Me.Fp접속자S.Reset()
        Me.Fp접속자S.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp접속자S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp접속자S.ColumnCount = 3
        Me.Fp접속자S.RowCount = 1
        Me.Fp접속자S.AutoUpdateNotes = True
        Me.Fp접속자S.ColumnHeader.Cells.Get(0, 0).Value = "선택"
        Me.Fp접속자S.ColumnHeader.Cells.Get(0, 1).Value = "사용자ID"
        Me.Fp접속자S.ColumnHeader.Cells.Get(0, 2).Value = "성명"
        Me.Fp접속자S.Columns.Get(0).CellType = CheckBoxCellType1
        Me.Fp접속자S.Columns.Get(0).Label = "선택"
        Me.Fp접속자S.Columns.Get(0).Width = 20.0!
        Me.Fp접속자S.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp접속자S.Columns.Get(1).Label = "사용자ID"
        Me.Fp접속자S.Columns.Get(1).Locked = True
        Me.Fp접속자S.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp접속자S.Columns.Get(1).Width = 135.0!
        Me.Fp접속자S.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp접속자S.Columns.Get(2).Label = "성명"
        Me.Fp접속자S.Columns.Get(2).Locked = True
        Me.Fp접속자S.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp접속자S.Columns.Get(2).Width = 234.0!
        Me.Fp접속자S.RowHeader.Columns.Default.Resizable = False
        Me.Fp접속자S.RowHeader.Visible = False
        Me.Fp접속자S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(303, 7)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 24)
        Me.Button3.TabIndex = 164
        Me.Button3.TabStop = False
        Me.Button3.Text = "그룹명칭"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'tb그룹명칭
        '
        Me.tb그룹명칭.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb그룹명칭.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb그룹명칭.Location = New System.Drawing.Point(375, 8)
        Me.tb그룹명칭.Name = "tb그룹명칭"
        Me.tb그룹명칭.Size = New System.Drawing.Size(126, 21)
        Me.tb그룹명칭.TabIndex = 163
        '
        'Fp그룹
        '
        Me.Fp그룹.AccessibleDescription = "Fp출발항구, Sheet1, Row 0, Column 0, "
        Me.Fp그룹.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp그룹.BackColor = System.Drawing.SystemColors.Control
        Me.Fp그룹.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp그룹.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp그룹.Location = New System.Drawing.Point(-2, 0)
        Me.Fp그룹.Name = "Fp그룹"
        Me.Fp그룹.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp그룹S})
        Me.Fp그룹.Size = New System.Drawing.Size(138, 415)
        Me.Fp그룹.TabIndex = 169
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp그룹.TextTipAppearance = TipAppearance2
        Me.Fp그룹.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fp그룹S
        '
        Me.Fp그룹S.Reset()
        Me.Fp그룹S.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp그룹S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp그룹S.ColumnCount = 1
        Me.Fp그룹S.RowCount = 1
        Me.Fp그룹S.AutoUpdateNotes = True
        Me.Fp그룹S.ColumnHeader.Cells.Get(0, 0).Value = "그룹명칭"
        Me.Fp그룹S.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp그룹S.Columns.Get(0).Label = "그룹명칭"
        Me.Fp그룹S.Columns.Get(0).Locked = True
        Me.Fp그룹S.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp그룹S.Columns.Get(0).Width = 135.0!
        Me.Fp그룹S.RowHeader.Columns.Default.Resizable = False
        Me.Fp그룹S.RowHeader.Visible = False
        Me.Fp그룹S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(421, 171)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(80, 41)
        Me.bt저장.TabIndex = 173
        Me.bt저장.Text = " 저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(421, 115)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(80, 32)
        Me.bt삭제.TabIndex = 172
        Me.bt삭제.Text = " 삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정.BackColor = System.Drawing.Color.Transparent
        Me.bt수정.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(421, 75)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(80, 32)
        Me.bt수정.TabIndex = 171
        Me.bt수정.Text = " 수정"
        Me.bt수정.UseVisualStyleBackColor = False
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt추가.BackColor = System.Drawing.Color.Transparent
        Me.bt추가.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(421, 35)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(80, 32)
        Me.bt추가.TabIndex = 170
        Me.bt추가.Text = " 추가"
        Me.bt추가.UseVisualStyleBackColor = False
        '
        'bt초대
        '
        Me.bt초대.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt초대.BackColor = System.Drawing.Color.Transparent
        Me.bt초대.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt초대.Image = CType(resources.GetObject("bt초대.Image"), System.Drawing.Image)
        Me.bt초대.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt초대.Location = New System.Drawing.Point(421, 218)
        Me.bt초대.Name = "bt초대"
        Me.bt초대.Size = New System.Drawing.Size(80, 40)
        Me.bt초대.TabIndex = 174
        Me.bt초대.Text = " 초대"
        Me.bt초대.UseVisualStyleBackColor = False
        '
        'bt전체초대
        '
        Me.bt전체초대.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전체초대.BackColor = System.Drawing.Color.Transparent
        Me.bt전체초대.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전체초대.Image = CType(resources.GetObject("bt전체초대.Image"), System.Drawing.Image)
        Me.bt전체초대.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전체초대.Location = New System.Drawing.Point(421, 364)
        Me.bt전체초대.Name = "bt전체초대"
        Me.bt전체초대.Size = New System.Drawing.Size(80, 40)
        Me.bt전체초대.TabIndex = 175
        Me.bt전체초대.Text = " 전체초대"
        Me.bt전체초대.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt전체초대.UseVisualStyleBackColor = False
        '
        'XMEMO_Invite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 416)
        Me.Controls.Add(Me.bt전체초대)
        Me.Controls.Add(Me.bt초대)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.Fp그룹)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.tb그룹명칭)
        Me.Controls.Add(Me.Fp접속자)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XMEMO_Invite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "회원그룹관리"
        Me.TopMost = True
        CType(Me.Fp접속자, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp접속자S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp그룹, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp그룹S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Fp접속자 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp접속자S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tb그룹명칭 As System.Windows.Forms.TextBox
    Friend WithEvents Fp그룹 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp그룹S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt초대 As System.Windows.Forms.Button
    Friend WithEvents bt전체초대 As System.Windows.Forms.Button
End Class
