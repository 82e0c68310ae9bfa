<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GuraeBigo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeBigo))
        Me.tb기본사항비고 = New System.Windows.Forms.TextBox()
        Me.bt기본사항비고 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.bt기타사항비고 = New System.Windows.Forms.Button()
        Me.tb기타사항비고 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'tb기본사항비고
        '
        Me.tb기본사항비고.Location = New System.Drawing.Point(4, 41)
        Me.tb기본사항비고.Multiline = True
        Me.tb기본사항비고.Name = "tb기본사항비고"
        Me.tb기본사항비고.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb기본사항비고.Size = New System.Drawing.Size(428, 257)
        Me.tb기본사항비고.TabIndex = 132
        '
        'bt기본사항비고
        '
        Me.bt기본사항비고.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt기본사항비고.Location = New System.Drawing.Point(4, 7)
        Me.bt기본사항비고.Name = "bt기본사항비고"
        Me.bt기본사항비고.Size = New System.Drawing.Size(97, 23)
        Me.bt기본사항비고.TabIndex = 133
        Me.bt기본사항비고.Text = "기본사항비고"
        Me.bt기본사항비고.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.ForeColor = System.Drawing.Color.Black
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(762, 304)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 40)
        Me.bt취소.TabIndex = 135
        Me.bt취소.TabStop = False
        Me.bt취소.Text = "취     소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.ForeColor = System.Drawing.Color.Black
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(658, 304)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(96, 40)
        Me.bt저장.TabIndex = 134
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "저     장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt기타사항비고
        '
        Me.bt기타사항비고.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt기타사항비고.Location = New System.Drawing.Point(438, 7)
        Me.bt기타사항비고.Name = "bt기타사항비고"
        Me.bt기타사항비고.Size = New System.Drawing.Size(97, 23)
        Me.bt기타사항비고.TabIndex = 137
        Me.bt기타사항비고.Text = "기타사항비고"
        Me.bt기타사항비고.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb기타사항비고
        '
        Me.tb기타사항비고.Location = New System.Drawing.Point(438, 41)
        Me.tb기타사항비고.Multiline = True
        Me.tb기타사항비고.Name = "tb기타사항비고"
        Me.tb기타사항비고.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb기타사항비고.Size = New System.Drawing.Size(429, 257)
        Me.tb기타사항비고.TabIndex = 136
        '
        'GuraeBigo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 347)
        Me.Controls.Add(Me.tb기본사항비고)
        Me.Controls.Add(Me.bt기타사항비고)
        Me.Controls.Add(Me.tb기타사항비고)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt기본사항비고)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GuraeBigo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처비고"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb기본사항비고 As System.Windows.Forms.TextBox
    Friend WithEvents bt기본사항비고 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt기타사항비고 As System.Windows.Forms.Button
    Friend WithEvents tb기타사항비고 As System.Windows.Forms.TextBox
End Class
