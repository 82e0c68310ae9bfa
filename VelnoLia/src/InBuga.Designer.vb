Partial Class InBuga
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt부가세취소 As System.Windows.Forms.Button
    Friend WithEvents bt부가세입력 As System.Windows.Forms.Button
    Friend WithEvents tb부가세비고 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb부가세율 As System.Windows.Forms.TextBox
    Friend WithEvents tb부가세 As System.Windows.Forms.TextBox
    Friend WithEvents tb공급가액 As System.Windows.Forms.TextBox
    Friend WithEvents bt할인비고 As System.Windows.Forms.Button
    Friend WithEvents bt부가세 As System.Windows.Forms.Button
    Friend WithEvents bt공급가액 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        If FW.D(10356) Then Exit Sub
        Me.bt부가세취소 = New System.Windows.Forms.Button
        Me.bt부가세입력 = New System.Windows.Forms.Button
        Me.tb부가세비고 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb부가세율 = New System.Windows.Forms.TextBox
        Me.tb부가세 = New System.Windows.Forms.TextBox
        Me.tb공급가액 = New System.Windows.Forms.TextBox
        Me.bt할인비고 = New System.Windows.Forms.Button
        Me.bt부가세 = New System.Windows.Forms.Button
        Me.bt공급가액 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'bt부가세취소
        '
        Me.bt부가세취소.BackColor = System.Drawing.Color.Transparent
        Me.bt부가세취소.Font = New System.Drawing.Font(FW.S(1899532), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt부가세취소.Location = New System.Drawing.Point(127, 254)
        Me.bt부가세취소.Name = FW.S(1899540)
        Me.bt부가세취소.Size = New System.Drawing.Size(80, 32)
        Me.bt부가세취소.TabIndex = 93
        Me.bt부가세취소.Text = FW.S(1899558)
        Me.bt부가세취소.UseVisualStyleBackColor = False
        '
        'bt부가세입력
        '
        Me.bt부가세입력.BackColor = System.Drawing.Color.Transparent
        Me.bt부가세입력.Font = New System.Drawing.Font(FW.S(1899566), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt부가세입력.Location = New System.Drawing.Point(31, 254)
        Me.bt부가세입력.Name = FW.S(1899574)
        Me.bt부가세입력.Size = New System.Drawing.Size(72, 32)
        Me.bt부가세입력.TabIndex = 92
        Me.bt부가세입력.Text = FW.S(1899592)
        Me.bt부가세입력.UseVisualStyleBackColor = False
        '
        'tb부가세비고
        '
        Me.tb부가세비고.Font = New System.Drawing.Font(FW.S(1899600), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb부가세비고.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb부가세비고.Location = New System.Drawing.Point(103, 206)
        Me.tb부가세비고.Name = FW.S(1899608)
        Me.tb부가세비고.Size = New System.Drawing.Size(120, 22)
        Me.tb부가세비고.TabIndex = 91
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(199, 126)
        Me.Label1.Name = FW.S(1899626)
        Me.Label1.Size = New System.Drawing.Size(15, 12)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = FW.S(1899642)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb부가세율
        '
        Me.tb부가세율.Font = New System.Drawing.Font(FW.S(1899648), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb부가세율.Location = New System.Drawing.Point(103, 126)
        Me.tb부가세율.Name = FW.S(1899656)
        Me.tb부가세율.Size = New System.Drawing.Size(96, 22)
        Me.tb부가세율.TabIndex = 97
        '
        'tb부가세
        '
        Me.tb부가세.Font = New System.Drawing.Font(FW.S(1899672), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb부가세.Location = New System.Drawing.Point(103, 94)
        Me.tb부가세.Name = FW.S(1899680)
        Me.tb부가세.Size = New System.Drawing.Size(120, 25)
        Me.tb부가세.TabIndex = 90
        Me.tb부가세.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb공급가액
        '
        Me.tb공급가액.Font = New System.Drawing.Font(FW.S(1899694), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb공급가액.Location = New System.Drawing.Point(103, 14)
        Me.tb공급가액.Name = FW.S(1899702)
        Me.tb공급가액.Size = New System.Drawing.Size(120, 25)
        Me.tb공급가액.TabIndex = 95
        Me.tb공급가액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt할인비고
        '
        Me.bt할인비고.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt할인비고.Font = New System.Drawing.Font(FW.S(1899718), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt할인비고.Location = New System.Drawing.Point(7, 206)
        Me.bt할인비고.Name = FW.S(1899726)
        Me.bt할인비고.Size = New System.Drawing.Size(72, 23)
        Me.bt할인비고.TabIndex = 99
        Me.bt할인비고.TabStop = False
        Me.bt할인비고.Text = FW.S(1899742)
        Me.bt할인비고.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt부가세
        '
        Me.bt부가세.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt부가세.Font = New System.Drawing.Font(FW.S(1899750), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt부가세.Location = New System.Drawing.Point(7, 94)
        Me.bt부가세.Name = FW.S(1899758)
        Me.bt부가세.Size = New System.Drawing.Size(72, 23)
        Me.bt부가세.TabIndex = 96
        Me.bt부가세.TabStop = False
        Me.bt부가세.Text = FW.S(1899772)
        Me.bt부가세.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt공급가액
        '
        Me.bt공급가액.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt공급가액.Font = New System.Drawing.Font(FW.S(1899782), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt공급가액.Location = New System.Drawing.Point(7, 14)
        Me.bt공급가액.Name = FW.S(1899790)
        Me.bt공급가액.Size = New System.Drawing.Size(88, 23)
        Me.bt공급가액.TabIndex = 94
        Me.bt공급가액.TabStop = False
        Me.bt공급가액.Text = FW.S(1899806)
        Me.bt공급가액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'InBuga
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(230, 300)
        Me.Controls.Add(Me.bt부가세취소)
        Me.Controls.Add(Me.bt부가세입력)
        Me.Controls.Add(Me.tb부가세비고)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb부가세율)
        Me.Controls.Add(Me.tb부가세)
        Me.Controls.Add(Me.tb공급가액)
        Me.Controls.Add(Me.bt할인비고)
        Me.Controls.Add(Me.bt부가세)
        Me.Controls.Add(Me.bt공급가액)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = FW.S(1899818)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FW.S(1899834)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
