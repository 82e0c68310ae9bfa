<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WEBID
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WEBID))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.btWEB접속상태 = New System.Windows.Forms.Button
        Me.bt패스워드초기화 = New System.Windows.Forms.Button
        Me.bt상호사업번호변경 = New System.Windows.Forms.Button
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '데이터 모델을 초기화합니다.
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 5
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(810, 443)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(80, 32)
        Me.bt삭제.TabIndex = 101
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(896, 443)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 32)
        Me.bt종료.TabIndex = 99
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fpSpread1, Sheet1, Row 0, Column 0, 01T1"
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 3)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(984, 432)
        Me.fp.TabIndex = 95
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance2
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.BackColor = System.Drawing.Color.Transparent
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.Location = New System.Drawing.Point(0, 441)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(32, 31)
        Me.bt새로고침.TabIndex = 165
        Me.bt새로고침.TabStop = False
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'btWEB접속상태
        '
        Me.btWEB접속상태.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btWEB접속상태.BackColor = System.Drawing.Color.Transparent
        Me.btWEB접속상태.Location = New System.Drawing.Point(38, 441)
        Me.btWEB접속상태.Name = "btWEB접속상태"
        Me.btWEB접속상태.Size = New System.Drawing.Size(91, 31)
        Me.btWEB접속상태.TabIndex = 166
        Me.btWEB접속상태.TabStop = False
        Me.btWEB접속상태.Text = "WEB 접속상태"
        Me.btWEB접속상태.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWEB접속상태.UseVisualStyleBackColor = False
        '
        'bt패스워드초기화
        '
        Me.bt패스워드초기화.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt패스워드초기화.BackColor = System.Drawing.Color.Transparent
        Me.bt패스워드초기화.Location = New System.Drawing.Point(135, 441)
        Me.bt패스워드초기화.Name = "bt패스워드초기화"
        Me.bt패스워드초기화.Size = New System.Drawing.Size(98, 31)
        Me.bt패스워드초기화.TabIndex = 167
        Me.bt패스워드초기화.Text = "pw초기화"
        Me.bt패스워드초기화.UseVisualStyleBackColor = False
        '
        'bt상호사업번호변경
        '
        Me.bt상호사업번호변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt상호사업번호변경.BackColor = System.Drawing.Color.Transparent
        Me.bt상호사업번호변경.Location = New System.Drawing.Point(239, 441)
        Me.bt상호사업번호변경.Name = "bt상호사업번호변경"
        Me.bt상호사업번호변경.Size = New System.Drawing.Size(115, 31)
        Me.bt상호사업번호변경.TabIndex = 168
        Me.bt상호사업번호변경.Text = "상호및사업번호"
        Me.bt상호사업번호변경.UseVisualStyleBackColor = False
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(484, 444)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(64, 25)
        Me.bt검색.TabIndex = 170
        Me.bt검색.Text = "검색"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.Location = New System.Drawing.Point(360, 447)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(118, 21)
        Me.tb검색.TabIndex = 169
        '
        'WEBID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 478)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.bt상호사업번호변경)
        Me.Controls.Add(Me.bt패스워드초기화)
        Me.Controls.Add(Me.btWEB접속상태)
        Me.Controls.Add(Me.bt새로고침)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.fp)
        Me.Name = "WEBID"
        Me.Text = "WEB사용자 관리"
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents btWEB접속상태 As System.Windows.Forms.Button
    Friend WithEvents bt패스워드초기화 As System.Windows.Forms.Button
    Friend WithEvents bt상호사업번호변경 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
End Class
