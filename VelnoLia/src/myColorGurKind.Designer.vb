<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myColorGurKind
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
    '코드 편집기에서는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myColorGurKind))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.fps = New FarPoint.Win.Spread.SheetView
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt색상선택 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.bt디폴트 = New System.Windows.Forms.Button
        Me.ck모든PC = New System.Windows.Forms.CheckBox
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ",Sheet1"
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(12, 12)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(293, 235)
        Me.Fp.TabIndex = 174
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = "Sheet1"
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 1
        Me.fps.RowCount = 1
        Me.fps.AutoUpdateNotes = True
        Me.fps.Cells.Get(0, 0).Value = "1"
        Me.fps.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.fps.Columns.Get(0).Label = "항목"
        Me.fps.Columns.Get(0).Width = 255.0!
        Me.fps.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps.DefaultStyle.Locked = True
        Me.fps.DefaultStyle.Parent = "labelNoneBorder"
        Me.fps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CType(Me.fps.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(320, 89)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(112, 40)
        Me.bt저장.TabIndex = 179
        Me.bt저장.Text = "   저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(320, 129)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(112, 40)
        Me.bt취소.TabIndex = 180
        Me.bt취소.Text = "  취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt색상선택
        '
        Me.bt색상선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt색상선택.ForeColor = System.Drawing.Color.Red
        Me.bt색상선택.Image = CType(resources.GetObject("bt색상선택.Image"), System.Drawing.Image)
        Me.bt색상선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt색상선택.Location = New System.Drawing.Point(320, 12)
        Me.bt색상선택.Name = "bt색상선택"
        Me.bt색상선택.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt색상선택.Size = New System.Drawing.Size(112, 40)
        Me.bt색상선택.TabIndex = 182
        Me.bt색상선택.Text = " 색상선택"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(320, 209)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(112, 40)
        Me.bt도움말.TabIndex = 183
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "  도움말"
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt디폴트
        '
        Me.bt디폴트.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt디폴트.Image = CType(resources.GetObject("bt디폴트.Image"), System.Drawing.Image)
        Me.bt디폴트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt디폴트.Location = New System.Drawing.Point(320, 169)
        Me.bt디폴트.Name = "bt디폴트"
        Me.bt디폴트.Size = New System.Drawing.Size(112, 40)
        Me.bt디폴트.TabIndex = 184
        Me.bt디폴트.Text = " 디폴트"
        Me.bt디폴트.UseVisualStyleBackColor = False
        '
        'ck모든PC
        '
        Me.ck모든PC.Location = New System.Drawing.Point(320, 62)
        Me.ck모든PC.Name = "ck모든PC"
        Me.ck모든PC.Size = New System.Drawing.Size(112, 16)
        Me.ck모든PC.TabIndex = 185
        Me.ck모든PC.Text = "모든PC에 적용"
        '
        'myColorGurKind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 259)
        Me.Controls.Add(Me.ck모든PC)
        Me.Controls.Add(Me.bt디폴트)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt색상선택)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.Fp)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(460, 287)
        Me.Name = "myColorGurKind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "화면색상분리"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt색상선택 As System.Windows.Forms.Button
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt디폴트 As System.Windows.Forms.Button
    Friend WithEvents ck모든PC As System.Windows.Forms.CheckBox
End Class
