Partial Class 전체결제금액
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents txt결제액 As dnn.controls.EurKor
    Friend WithEvents bt닫기 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private Sub InitializeComponent()
    Me.txt결제액 = New dnn.controls.EurKor
    Me.bt닫기 = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.SuspendLayout()
    '
    'txt결제액
    '
    Me.txt결제액.Bold = True
    Me.txt결제액.EditMode = dnn.controls.EurKor.T.통화
    Me.txt결제액.Location = New System.Drawing.Point(78, 9)
    Me.txt결제액.Name = "txt결제액"
    Me.txt결제액.Size = New System.Drawing.Size(156, 27)
    Me.txt결제액.TabIndex = 0
    Me.txt결제액.Text = ""
    Me.txt결제액.TextHiAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.txt결제액.TextLoAlign = DevExpress.Utils.HorzAlignment.Far
    Me.txt결제액.Title = Nothing
    Me.txt결제액.Underline = False
    '
    'bt닫기
    '
    Me.bt닫기.BackColor = System.Drawing.Color.Gold
    Me.bt닫기.Location = New System.Drawing.Point(165, 49)
    Me.bt닫기.Name = "bt닫기"
    Me.bt닫기.Size = New System.Drawing.Size(69, 27)
    Me.bt닫기.TabIndex = 17
    Me.bt닫기.Text = "닫기"
    Me.bt닫기.UseVisualStyleBackColor = False
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(12, 12)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(60, 25)
    Me.Label1.TabIndex = 18
    Me.Label1.Text = "결제액"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    '전체결제금액
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
    Me.ClientSize = New System.Drawing.Size(240, 88)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.bt닫기)
    Me.Controls.Add(Me.txt결제액)
    Me.Name = "전체결제금액"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "전체결제금액"
    Me.ResumeLayout(False)

  End Sub
End Class
