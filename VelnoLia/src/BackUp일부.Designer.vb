<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackUp일부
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
    '코드 편집기에는 절대로 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackUp일부))
        Me.ck거래처 = New System.Windows.Forms.CheckBox
        Me.ck품목 = New System.Windows.Forms.CheckBox
        Me.ck사원 = New System.Windows.Forms.CheckBox
        Me.ckID및권한설정 = New System.Windows.Forms.CheckBox
        Me.ck명함 = New System.Windows.Forms.CheckBox
        Me.bt선택 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.ck모두선택 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'ck거래처
        '
        Me.ck거래처.AutoSize = True
        Me.ck거래처.Location = New System.Drawing.Point(32, 29)
        Me.ck거래처.Name = "ck거래처"
        Me.ck거래처.Size = New System.Drawing.Size(60, 16)
        Me.ck거래처.TabIndex = 0
        Me.ck거래처.Text = "거래처"
        Me.ck거래처.UseVisualStyleBackColor = True
        '
        'ck품목
        '
        Me.ck품목.AutoSize = True
        Me.ck품목.Location = New System.Drawing.Point(170, 29)
        Me.ck품목.Name = "ck품목"
        Me.ck품목.Size = New System.Drawing.Size(48, 16)
        Me.ck품목.TabIndex = 1
        Me.ck품목.Text = "품목"
        Me.ck품목.UseVisualStyleBackColor = True
        '
        'ck사원
        '
        Me.ck사원.AutoSize = True
        Me.ck사원.Location = New System.Drawing.Point(301, 29)
        Me.ck사원.Name = "ck사원"
        Me.ck사원.Size = New System.Drawing.Size(48, 16)
        Me.ck사원.TabIndex = 2
        Me.ck사원.Text = "사원"
        Me.ck사원.UseVisualStyleBackColor = True
        '
        'ckID및권한설정
        '
        Me.ckID및권한설정.AutoSize = True
        Me.ckID및권한설정.Location = New System.Drawing.Point(170, 81)
        Me.ckID및권한설정.Name = "ckID및권한설정"
        Me.ckID및권한설정.Size = New System.Drawing.Size(99, 16)
        Me.ckID및권한설정.TabIndex = 4
        Me.ckID및권한설정.Text = "ID및권한설정"
        Me.ckID및권한설정.UseVisualStyleBackColor = True
        '
        'ck명함
        '
        Me.ck명함.AutoSize = True
        Me.ck명함.Location = New System.Drawing.Point(32, 81)
        Me.ck명함.Name = "ck명함"
        Me.ck명함.Size = New System.Drawing.Size(48, 16)
        Me.ck명함.TabIndex = 3
        Me.ck명함.Text = "명함"
        Me.ck명함.UseVisualStyleBackColor = True
        '
        'bt선택
        '
        Me.bt선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt선택.BackColor = System.Drawing.Color.Transparent
        Me.bt선택.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt선택.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt선택.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt선택.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt선택.FlatAppearance.BorderSize = 0
        Me.bt선택.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt선택.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt선택.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt선택.ForeColor = System.Drawing.Color.Black
        Me.bt선택.Image = CType(resources.GetObject("bt선택.Image"), System.Drawing.Image)
        Me.bt선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt선택.Location = New System.Drawing.Point(405, 8)
        Me.bt선택.Name = "bt선택"
        Me.bt선택.Size = New System.Drawing.Size(80, 45)
        Me.bt선택.TabIndex = 5
        Me.bt선택.Text = "선택"
        Me.bt선택.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt취소.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt취소.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt취소.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt취소.FlatAppearance.BorderSize = 0
        Me.bt취소.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt취소.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt취소.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.ForeColor = System.Drawing.Color.Black
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(405, 59)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(80, 45)
        Me.bt취소.TabIndex = 6
        Me.bt취소.Text = "닫기"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'ck모두선택
        '
        Me.ck모두선택.AutoSize = True
        Me.ck모두선택.Location = New System.Drawing.Point(409, 111)
        Me.ck모두선택.Name = "ck모두선택"
        Me.ck모두선택.Size = New System.Drawing.Size(72, 16)
        Me.ck모두선택.TabIndex = 7
        Me.ck모두선택.Text = "모두선택"
        Me.ck모두선택.UseVisualStyleBackColor = True
        '
        'BackUp일부
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 136)
        Me.Controls.Add(Me.ck모두선택)
        Me.Controls.Add(Me.bt선택)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.ckID및권한설정)
        Me.Controls.Add(Me.ck명함)
        Me.Controls.Add(Me.ck사원)
        Me.Controls.Add(Me.ck품목)
        Me.Controls.Add(Me.ck거래처)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackUp일부"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "백업"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ck거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents ck품목 As System.Windows.Forms.CheckBox
    Friend WithEvents ck사원 As System.Windows.Forms.CheckBox
    Friend WithEvents ckID및권한설정 As System.Windows.Forms.CheckBox
    Friend WithEvents ck명함 As System.Windows.Forms.CheckBox
    Public WithEvents bt선택 As System.Windows.Forms.Button
    Public WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents ck모두선택 As System.Windows.Forms.CheckBox
End Class
