Partial Class TempUse
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "

    'Form에서 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '멤버의 Windows 폼 디자이너에 필요합니다.
    Dim components As System.ComponentModel.IContainer

    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt상호 As System.Windows.Forms.Button
    Friend WithEvents bt승인 As System.Windows.Forms.Button
    Friend WithEvents bt승인취소 As System.Windows.Forms.Button
    Friend WithEvents bt특수업종 As System.Windows.Forms.Button
    Friend WithEvents ck유효기간 As System.Windows.Forms.CheckBox
    '주의: 다음 프로시저는 Windows 폼 디자이너에 필요합니다.
    '다음 프로시저는 Windows 폼 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt상호 = New System.Windows.Forms.Button
        Me.bt승인 = New System.Windows.Forms.Button
        Me.bt승인취소 = New System.Windows.Forms.Button
        Me.bt특수업종 = New System.Windows.Forms.Button
        Me.ck유효기간 = New System.Windows.Forms.CheckBox
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "F_TempUse_Dis, SHEET1, Row 0, Column 0, 사용자정보"
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(0, 56)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(792, 504)
        Me.Fp.TabIndex = 105
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "SHEET1"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("돋움체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(80, 15)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.ReadOnly = True
        Me.tb상호.Size = New System.Drawing.Size(176, 22)
        Me.tb상호.TabIndex = 101
        Me.tb상호.Text = ""
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(704, 8)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 40)
        Me.bt종료.TabIndex = 104
        Me.bt종료.Text = "닫기"
        '
        'bt상호
        '
        Me.bt상호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt상호.Location = New System.Drawing.Point(8, 15)
        Me.bt상호.Name = "bt상호"
        Me.bt상호.Size = New System.Drawing.Size(64, 24)
        Me.bt상호.TabIndex = 103
        Me.bt상호.Text = "상호검색"
        '
        'bt승인
        '
        Me.bt승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인.Location = New System.Drawing.Point(528, 8)
        Me.bt승인.Name = "bt승인"
        Me.bt승인.Size = New System.Drawing.Size(80, 40)
        Me.bt승인.TabIndex = 102
        Me.bt승인.Text = "사용승인"
        '
        'bt승인취소
        '
        Me.bt승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인취소.Location = New System.Drawing.Point(616, 8)
        Me.bt승인취소.Name = "bt승인취소"
        Me.bt승인취소.Size = New System.Drawing.Size(80, 40)
        Me.bt승인취소.TabIndex = 106
        Me.bt승인취소.Text = "승인취소"
        '
        'bt특수업종
        '
        Me.bt특수업종.Location = New System.Drawing.Point(272, 8)
        Me.bt특수업종.Name = "bt특수업종"
        Me.bt특수업종.Size = New System.Drawing.Size(88, 40)
        Me.bt특수업종.TabIndex = 107
        Me.bt특수업종.Text = "특수업종"
        Me.bt특수업종.Visible = False
        '
        'ck유효기간
        '
        Me.ck유효기간.Checked = True
        Me.ck유효기간.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck유효기간.Location = New System.Drawing.Point(376, 16)
        Me.ck유효기간.Name = "ck유효기간"
        Me.ck유효기간.Size = New System.Drawing.Size(88, 18)
        Me.ck유효기간.TabIndex = 163
        Me.ck유효기간.Text = "유효기간만"
        '
        'TempUse
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.ck유효기간)
        Me.Controls.Add(Me.bt특수업종)
        Me.Controls.Add(Me.bt승인취소)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt상호)
        Me.Controls.Add(Me.bt승인)
        Me.Controls.Add(Me.Fp)
        Me.Name = "TempUse"
        Me.Text = "가짜거래처 사용자정보"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
