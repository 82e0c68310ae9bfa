<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskDemoDown
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents ck수집버전only As System.Windows.Forms.CheckBox
    Friend WithEvents ck인식오류only As System.Windows.Forms.CheckBox
    Friend WithEvents bt수집정보초기화 As System.Windows.Forms.Button
    Friend WithEvents bt상호명삭제 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskDemoDown))
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.ck수집버전only = New System.Windows.Forms.CheckBox
        Me.ck인식오류only = New System.Windows.Forms.CheckBox
        Me.bt수집정보초기화 = New System.Windows.Forms.Button
        Me.bt상호명삭제 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "누가수정했는지 알려주는 이력남기기영역 : 여러단어"
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.Font = New System.Drawing.Font("돋음", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp.Location = New System.Drawing.Point(8, 8)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(904, 480)
        Me.Fp.TabIndex = 1
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("돋음", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance8
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "컬럼"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.RowHeader.Columns.Default.Resizable = False
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Location = New System.Drawing.Point(736, 504)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(88, 40)
        Me.bt삭제.TabIndex = 113
        Me.bt삭제.Text = "삭제"
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(824, 504)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(88, 40)
        Me.bt종료.TabIndex = 112
        Me.bt종료.Text = "종료"
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb안내.AutoSize = True
        Me.lb안내.Location = New System.Drawing.Point(12, 532)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(42, 12)
        Me.lb안내.TabIndex = 155
        Me.lb안내.Text = "자료수"
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(8, 494)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(78, 24)
        Me.bt새로고침.TabIndex = 199
        Me.bt새로고침.Text = "조회"
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ck수집버전only
        '
        Me.ck수집버전only.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck수집버전only.AutoSize = True
        Me.ck수집버전only.Checked = True
        Me.ck수집버전only.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck수집버전only.Location = New System.Drawing.Point(436, 499)
        Me.ck수집버전only.Name = "ck수집버전only"
        Me.ck수집버전only.Size = New System.Drawing.Size(96, 16)
        Me.ck수집버전only.TabIndex = 200
        Me.ck수집버전only.Text = "수집버전only"
        Me.ck수집버전only.UseVisualStyleBackColor = True
        Me.ck수집버전only.Visible = False
        '
        'ck인식오류only
        '
        Me.ck인식오류only.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck인식오류only.AutoSize = True
        Me.ck인식오류only.Checked = True
        Me.ck인식오류only.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck인식오류only.Location = New System.Drawing.Point(230, 499)
        Me.ck인식오류only.Name = "ck인식오류only"
        Me.ck인식오류only.Size = New System.Drawing.Size(96, 16)
        Me.ck인식오류only.TabIndex = 201
        Me.ck인식오류only.Text = "인식오류only"
        Me.ck인식오류only.UseVisualStyleBackColor = True
        '
        'bt수집정보초기화
        '
        Me.bt수집정보초기화.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt수집정보초기화.Location = New System.Drawing.Point(332, 494)
        Me.bt수집정보초기화.Name = "bt수집정보초기화"
        Me.bt수집정보초기화.Size = New System.Drawing.Size(98, 24)
        Me.bt수집정보초기화.TabIndex = 202
        Me.bt수집정보초기화.Text = "수집정보초기화"
        '
        'bt상호명삭제
        '
        Me.bt상호명삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt상호명삭제.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bt상호명삭제.Location = New System.Drawing.Point(198, 494)
        Me.bt상호명삭제.Name = "bt상호명삭제"
        Me.bt상호명삭제.Size = New System.Drawing.Size(24, 24)
        Me.bt상호명삭제.TabIndex = 211
        Me.bt상호명삭제.Text = "×"
        '
        'tb거래처
        '
        Me.tb거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb거래처.Font = New System.Drawing.Font("돋음", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(92, 494)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(100, 22)
        Me.tb거래처.TabIndex = 210
        '
        'DeskDemoDown
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(920, 558)
        Me.Controls.Add(Me.bt상호명삭제)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.bt수집정보초기화)
        Me.Controls.Add(Me.ck인식오류only)
        Me.Controls.Add(Me.ck수집버전only)
        Me.Controls.Add(Me.bt새로고침)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.Fp)
        Me.MinimizeBox = False
        Me.Name = "DeskDemoDown"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "도메인 재설정"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
