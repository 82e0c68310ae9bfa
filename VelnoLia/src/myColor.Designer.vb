<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myColor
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myColor))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.fps = New FarPoint.Win.Spread.SheetView
        Me.cb항목 = New System.Windows.Forms.ComboBox
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt메뉴바탕색 = New System.Windows.Forms.Button
        Me.bt색상선택 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.bt디폴트 = New System.Windows.Forms.Button
        Me.ck버튼색을바탕색과일치 = New System.Windows.Forms.CheckBox
        Me.cb테마 = New System.Windows.Forms.ComboBox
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
        Me.Fp.AccessibleDescription = "fs,0,statusbar,16,1,0,0,"
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(12, 12)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(308, 155)
        Me.Fp.TabIndex = 174
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = "확장"
        '공식 사용 가능합니다.
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 2
        Me.fps.RowCount = 5
        Me.fps.AutoUpdateNotes = True
        Me.fps.Cells.Get(0, 0).Value = "메뉴 바탕색"
        Me.fps.Cells.Get(1, 0).Value = "창 바탕색"
        Me.fps.Cells.Get(2, 0).Value = "창조형(3D) 테두리 밝은부분"
        Me.fps.Cells.Get(3, 0).Value = "창조형(3D) 테두리 어두운부분"
        Me.fps.Cells.Get(4, 0).Value = "조선(2D) 테두리"
        Me.fps.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.fps.ColumnHeader.Cells.Get(0, 1).Value = "색깔"
        Me.fps.Columns.Get(0).Label = "항목"
        Me.fps.Columns.Get(0).Width = 54.0!
        Me.fps.Columns.Get(1).Label = "색깔"
        Me.fps.Columns.Get(1).Width = 205.0!
        Me.fps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps.DefaultStyle.Locked = True
        Me.fps.DefaultStyle.Parent = "fs,0,statusbar,16,1,0,0,"
        Me.fps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps.RowHeader.Columns.Default.Resizable = False
        '공식 사용 가능합니다.
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cb항목
        '
        Me.cb항목.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb항목.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb항목.ItemHeight = 12
        Me.cb항목.Location = New System.Drawing.Point(12, 183)
        Me.cb항목.MaxDropDownItems = 20
        Me.cb항목.Name = "cb항목"
        Me.cb항목.Size = New System.Drawing.Size(206, 20)
        Me.cb항목.TabIndex = 178
        Me.cb항목.TabStop = False
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(326, 12)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(112, 40)
        Me.bt저장.TabIndex = 179
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(326, 52)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(112, 40)
        Me.bt취소.TabIndex = 180
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt메뉴바탕색
        '
        Me.bt메뉴바탕색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메뉴바탕색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt메뉴바탕색.Location = New System.Drawing.Point(326, 173)
        Me.bt메뉴바탕색.Name = "bt메뉴바탕색"
        Me.bt메뉴바탕색.Size = New System.Drawing.Size(119, 79)
        Me.bt메뉴바탕색.TabIndex = 181
        Me.bt메뉴바탕색.Text = "미리보기"
        Me.bt메뉴바탕색.UseVisualStyleBackColor = True
        '
        'bt색상선택
        '
        Me.bt색상선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt색상선택.Image = CType(resources.GetObject("bt색상선택.Image"), System.Drawing.Image)
        Me.bt색상선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt색상선택.Location = New System.Drawing.Point(224, 180)
        Me.bt색상선택.Name = "bt색상선택"
        Me.bt색상선택.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt색상선택.Size = New System.Drawing.Size(100, 26)
        Me.bt색상선택.TabIndex = 182
        Me.bt색상선택.Text = "색상선택"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(326, 132)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(112, 40)
        Me.bt도움말.TabIndex = 183
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt디폴트
        '
        Me.bt디폴트.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt디폴트.Image = CType(resources.GetObject("bt디폴트.Image"), System.Drawing.Image)
        Me.bt디폴트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt디폴트.Location = New System.Drawing.Point(326, 92)
        Me.bt디폴트.Name = "bt디폴트"
        Me.bt디폴트.Size = New System.Drawing.Size(112, 40)
        Me.bt디폴트.TabIndex = 184
        Me.bt디폴트.Text = "디폴트"
        Me.bt디폴트.UseVisualStyleBackColor = False
        '
        'ck버튼색을바탕색과일치
        '
        Me.ck버튼색을바탕색과일치.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck버튼색을바탕색과일치.AutoSize = True
        Me.ck버튼색을바탕색과일치.Location = New System.Drawing.Point(12, 223)
        Me.ck버튼색을바탕색과일치.Name = "ck버튼색을바탕색과일치"
        Me.ck버튼색을바탕색과일치.Size = New System.Drawing.Size(152, 16)
        Me.ck버튼색을바탕색과일치.TabIndex = 185
        Me.ck버튼색을바탕색과일치.Text = "버튼색을 바탕색과 일치"
        Me.ck버튼색을바탕색과일치.UseVisualStyleBackColor = True
        '
        'cb테마
        '
        Me.cb테마.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb테마.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb테마.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb테마.ItemHeight = 12
        Me.cb테마.Location = New System.Drawing.Point(224, 221)
        Me.cb테마.MaxDropDownItems = 20
        Me.cb테마.Name = "cb테마"
        Me.cb테마.Size = New System.Drawing.Size(99, 20)
        Me.cb테마.TabIndex = 186
        Me.cb테마.TabStop = False
        '
        'myColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 251)
        Me.Controls.Add(Me.cb테마)
        Me.Controls.Add(Me.ck버튼색을바탕색과일치)
        Me.Controls.Add(Me.bt디폴트)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt색상선택)
        Me.Controls.Add(Me.bt메뉴바탕색)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.cb항목)
        Me.Controls.Add(Me.Fp)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(460, 287)
        Me.Name = "myColor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "사용자 색깔"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb항목 As System.Windows.Forms.ComboBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt메뉴바탕색 As System.Windows.Forms.Button
    Friend WithEvents bt색상선택 As System.Windows.Forms.Button
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt디폴트 As System.Windows.Forms.Button
    Friend WithEvents ck버튼색을바탕색과일치 As System.Windows.Forms.CheckBox
    Friend WithEvents cb테마 As System.Windows.Forms.ComboBox
End Class
