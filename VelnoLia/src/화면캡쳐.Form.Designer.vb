<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 화면캡쳐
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
        Me.캡쳐영역 = New System.Windows.Forms.PictureBox
        Me.bt캡쳐화면저장 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.픽셀 = New System.Windows.Forms.Label
        CType(Me.캡쳐영역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '캡쳐영역
        '
        Me.캡쳐영역.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.캡쳐영역.BackColor = System.Drawing.Color.Red
        Me.캡쳐영역.Location = New System.Drawing.Point(12, 23)
        Me.캡쳐영역.Name = "캡쳐영역"
        Me.캡쳐영역.Size = New System.Drawing.Size(191, 191)
        Me.캡쳐영역.TabIndex = 0
        Me.캡쳐영역.TabStop = False
        '
        'bt캡쳐화면저장
        '
        Me.bt캡쳐화면저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt캡쳐화면저장.Location = New System.Drawing.Point(149, 217)
        Me.bt캡쳐화면저장.Name = "bt캡쳐화면저장"
        Me.bt캡쳐화면저장.Size = New System.Drawing.Size(54, 27)
        Me.bt캡쳐화면저장.TabIndex = 1
        Me.bt캡쳐화면저장.Text = "확인"
        Me.bt캡쳐화면저장.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "네부분을 늘리면 화장됩니다."
        '
        '픽셀
        '
        Me.픽셀.AutoSize = True
        Me.픽셀.Location = New System.Drawing.Point(14, 7)
        Me.픽셀.Name = "픽셀"
        Me.픽셀.Size = New System.Drawing.Size(32, 12)
        Me.픽셀.TabIndex = 3
        Me.픽셀.Text = "200픽스"
        '
        '화면캡쳐
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Highlight
        Me.ClientSize = New System.Drawing.Size(215, 248)
        Me.Controls.Add(Me.픽셀)
        Me.Controls.Add(Me.bt캡쳐화면저장)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.캡쳐영역)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(412, 330)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(144, 121)
        Me.Name = "화면캡쳐"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "정사각형 영역을 지정해주세요."
        CType(Me.캡쳐영역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 캡쳐영역 As System.Windows.Forms.PictureBox
    Friend WithEvents bt캡쳐화면저장 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 픽셀 As System.Windows.Forms.Label
End Class
