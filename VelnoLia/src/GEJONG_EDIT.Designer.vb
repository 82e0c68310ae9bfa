Imports VelnoLia.MainUt
Partial Class GEJONG_EDIT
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
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt반복 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb계정과목명 As System.Windows.Forms.TextBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GEJONG_EDIT))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.FpItem = New FarPoint.Win.Spread.FpSpread
        Me.lstItem = New FarPoint.Win.Spread.SheetView
        Me.bt반복 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb계정과목명 = New System.Windows.Forms.TextBox
        Me.TabControl1.SuspendLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(16, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(456, 24)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(448, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "자산"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(448, 0)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "부채/자본"
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(448, 0)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "수익"
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(448, 0)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "비용"
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Location = New System.Drawing.Point(480, 16)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(120, 48)
        Me.bt저장.TabIndex = 2
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(480, 64)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 48)
        Me.bt취소.TabIndex = 3
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = ""
        Me.FpItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpItem.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpItem.Location = New System.Drawing.Point(16, 32)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(448, 528)
        Me.FpItem.TabIndex = 6
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance1
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = "전표"
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 7
        Me.lstItem.RowCount = 0
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = "번호"
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = "계정"
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = "구분"
        Me.lstItem.ColumnHeader.Cells.Get(0, 4).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 5).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 6).Value = ""
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt반복
        '
        Me.bt반복.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt반복.BackColor = System.Drawing.Color.Transparent
        Me.bt반복.Location = New System.Drawing.Point(520, 248)
        Me.bt반복.Name = "bt반복"
        Me.bt반복.Size = New System.Drawing.Size(80, 32)
        Me.bt반복.TabIndex = 15
        Me.bt반복.Text = "반복(TAB) "
        Me.bt반복.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(488, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 23)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "계정과목명  [^]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb계정과목명
        '
        Me.tb계정과목명.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb계정과목명.Location = New System.Drawing.Point(488, 224)
        Me.tb계정과목명.Name = "tb계정과목명"
        Me.tb계정과목명.Size = New System.Drawing.Size(112, 21)
        Me.tb계정과목명.TabIndex = 13
        '
        'GEJONG_EDIT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(616, 574)
        Me.Controls.Add(Me.bt반복)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb계정과목명)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.FpItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GEJONG_EDIT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "계정 편집..."
        Me.TabControl1.ResumeLayout(False)
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
