<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class [POST]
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents tb나머지 As System.Windows.Forms.TextBox
    Friend WithEvents bt우편번호업데이트 As System.Windows.Forms.Button
    Friend WithEvents lb완성된주소 As System.Windows.Forms.TextBox
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(POST))
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb나머지 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt우편번호업데이트 = New System.Windows.Forms.Button
        Me.lb완성된주소 = New System.Windows.Forms.TextBox
        Me.lb안내 = New System.Windows.Forms.Label
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(-2, 59)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(848, 309)
        Me.Fp.TabIndex = 1
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Dotum", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "우편번호"
        '이 워크시트에 대한 필드 설정을 정의하려면 'FarPoint.Win.Spread.SheetView.Columns' 속성을 설정합니다.
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '이 워크시트에 대한 행 설정을 정의하려면 'FarPoint.Win.Spread.SheetView.Rows' 속성을 설정합니다.
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.Location = New System.Drawing.Point(682, 375)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(76, 40)
        Me.bt확인.TabIndex = 2
        Me.bt확인.Text = "확인<ENTER>"
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Location = New System.Drawing.Point(764, 374)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(76, 40)
        Me.bt취소.TabIndex = 3
        Me.bt취소.Text = "취소<ESC>"
        '
        'tb검색
        '
        Me.tb검색.Location = New System.Drawing.Point(7, 9)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(146, 21)
        Me.tb검색.TabIndex = 0
        '
        'bt검색
        '
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(159, 4)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(66, 28)
        Me.bt검색.TabIndex = 3
        Me.bt검색.TabStop = False
        Me.bt검색.Text = "검색"
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb나머지
        '
        Me.tb나머지.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb나머지.Location = New System.Drawing.Point(344, 9)
        Me.tb나머지.Name = "tb나머지"
        Me.tb나머지.Size = New System.Drawing.Size(350, 21)
        Me.tb나머지.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(254, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 28)
        Me.Button1.TabIndex = 6
        Me.Button1.TabStop = False
        Me.Button1.Text = "<Esc>종료"
        '
        'bt우편번호업데이트
        '
        Me.bt우편번호업데이트.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt우편번호업데이트.Image = CType(resources.GetObject("bt우편번호업데이트.Image"), System.Drawing.Image)
        Me.bt우편번호업데이트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt우편번호업데이트.Location = New System.Drawing.Point(708, 5)
        Me.bt우편번호업데이트.Name = "bt우편번호업데이트"
        Me.bt우편번호업데이트.Size = New System.Drawing.Size(125, 27)
        Me.bt우편번호업데이트.TabIndex = 19
        Me.bt우편번호업데이트.Text = "우편번호 업데이트"
        Me.bt우편번호업데이트.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb완성된주소
        '
        Me.lb완성된주소.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb완성된주소.Location = New System.Drawing.Point(7, 35)
        Me.lb완성된주소.Name = "lb완성된주소"
        Me.lb완성된주소.ReadOnly = True
        Me.lb완성된주소.Size = New System.Drawing.Size(826, 21)
        Me.lb완성된주소.TabIndex = 20
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb안내.AutoSize = True
        Me.lb안내.Location = New System.Drawing.Point(5, 403)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(29, 12)
        Me.lb안내.TabIndex = 94
        Me.lb안내.Text = "안내"
        '
        'POST
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(845, 421)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.lb완성된주소)
        Me.Controls.Add(Me.bt우편번호업데이트)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tb나머지)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.Fp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "POST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "우편번호검색"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
