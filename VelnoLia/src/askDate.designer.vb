<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class askDate
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not (components Is Nothing) Then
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
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt확인 = New System.Windows.Forms.Button
        Me.lb안내 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-MM-dd"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(83, 12)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 51
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt확인.Location = New System.Drawing.Point(104, 87)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(105, 38)
        Me.bt확인.TabIndex = 4
        Me.bt확인.Text = "확인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'lb안내
        '
        Me.lb안내.AutoSize = True
        Me.lb안내.Location = New System.Drawing.Point(18, 55)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(29, 12)
        Me.lb안내.TabIndex = 5
        Me.lb안내.Text = "lb안내"
        '
        'askDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 151)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.dt1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "askDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "날짜 선택"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents lb안내 As System.Windows.Forms.Label
End Class
