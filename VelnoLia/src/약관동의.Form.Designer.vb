<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 약관동의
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
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(약관동의))
            Me.bt입출금취소 = New System.Windows.Forms.Button
            Me.bt입출금입력 = New System.Windows.Forms.Button
            Me.tb비고 = New System.Windows.Forms.TextBox
            Me.SuspendLayout()
            '
            'bt입출금취소
            '
            Me.bt입출금취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt입출금취소.AutoSize = True
            Me.bt입출금취소.BackColor = System.Drawing.Color.Transparent
            Me.bt입출금취소.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt입출금취소.Image = CType(resources.GetObject("bt입출금취소.Image"), System.Drawing.Image)
            Me.bt입출금취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt입출금취소.Location = New System.Drawing.Point(387, 307)
            Me.bt입출금취소.Name = "bt입출금취소"
            Me.bt입출금취소.Size = New System.Drawing.Size(136, 35)
            Me.bt입출금취소.TabIndex = 73
            Me.bt입출금취소.Text = "  취소(&X)"
            Me.bt입출금취소.UseVisualStyleBackColor = False
            '
            'bt입출금입력
            '
            Me.bt입출금입력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt입출금입력.AutoSize = True
            Me.bt입출금입력.BackColor = System.Drawing.Color.Transparent
            Me.bt입출금입력.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt입출금입력.Image = CType(resources.GetObject("bt입출금입력.Image"), System.Drawing.Image)
            Me.bt입출금입력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt입출금입력.Location = New System.Drawing.Point(245, 307)
            Me.bt입출금입력.Name = "bt입출금입력"
            Me.bt입출금입력.Size = New System.Drawing.Size(136, 35)
            Me.bt입출금입력.TabIndex = 72
            Me.bt입출금입력.Text = "  입력(&B)"
            Me.bt입출금입력.UseVisualStyleBackColor = False
            '
            'tb비고
            '
            Me.tb비고.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.tb비고.Location = New System.Drawing.Point(12, 12)
            Me.tb비고.Multiline = True
            Me.tb비고.Name = "tb비고"
            Me.tb비고.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Me.tb비고.Size = New System.Drawing.Size(509, 287)
            Me.tb비고.TabIndex = 74
            '
            '약관동의
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(533, 352)
            Me.Controls.Add(Me.tb비고)
            Me.Controls.Add(Me.bt입출금취소)
            Me.Controls.Add(Me.bt입출금입력)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "약관동의"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "약관동의"
            Me.ResumeLayout(False)
            Me.PerformLayout()
    End Sub
    Friend WithEvents bt입출금취소 As System.Windows.Forms.Button
    Friend WithEvents bt입출금입력 As System.Windows.Forms.Button
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
End Class
