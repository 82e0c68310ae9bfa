<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FirstData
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FirstData))
        Me.timer응답전문 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt승인금액 = New System.Windows.Forms.Button
        Me.tb승인금액 = New System.Windows.Forms.TextBox
        Me.tb요청전문 = New System.Windows.Forms.TextBox
        Me.btConnect = New System.Windows.Forms.Button
        Me.btReqCmd = New System.Windows.Forms.Button
        Me.lb안내 = New System.Windows.Forms.Label
        Me.tb응답전문 = New System.Windows.Forms.TextBox
        Me.bt다시읽기 = New System.Windows.Forms.Button
        Me.tm강제창닫기 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'timer응답전문
        '
        Me.timer응답전문.Interval = 500
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "카드 결제 또는 취소 입력"
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.RoyalBlue
        Me.bt취소.Font = New System.Drawing.Font("돋움체", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.ForeColor = System.Drawing.Color.White
        Me.bt취소.Location = New System.Drawing.Point(64, 120)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(161, 59)
        Me.bt취소.TabIndex = 1
        Me.bt취소.Text = "중단"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt승인금액
        '
        Me.bt승인금액.BackColor = System.Drawing.Color.Blue
        Me.bt승인금액.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인금액.Font = New System.Drawing.Font("돋움체", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt승인금액.ForeColor = System.Drawing.Color.White
        Me.bt승인금액.Location = New System.Drawing.Point(12, 48)
        Me.bt승인금액.Name = "bt승인금액"
        Me.bt승인금액.Size = New System.Drawing.Size(90, 26)
        Me.bt승인금액.TabIndex = 64
        Me.bt승인금액.TabStop = False
        Me.bt승인금액.Text = "승인금액"
        Me.bt승인금액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt승인금액.UseVisualStyleBackColor = False
        '
        'tb승인금액
        '
        Me.tb승인금액.Font = New System.Drawing.Font("돋움체", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb승인금액.Location = New System.Drawing.Point(108, 48)
        Me.tb승인금액.Name = "tb승인금액"
        Me.tb승인금액.ReadOnly = True
        Me.tb승인금액.Size = New System.Drawing.Size(160, 28)
        Me.tb승인금액.TabIndex = 63
        Me.tb승인금액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb요청전문
        '
        Me.tb요청전문.Location = New System.Drawing.Point(12, 80)
        Me.tb요청전문.Multiline = True
        Me.tb요청전문.Name = "tb요청전문"
        Me.tb요청전문.ReadOnly = True
        Me.tb요청전문.Size = New System.Drawing.Size(256, 23)
        Me.tb요청전문.TabIndex = 67
        Me.tb요청전문.Text = "Ready"
        Me.tb요청전문.Visible = False
        '
        'btConnect
        '
        Me.btConnect.Location = New System.Drawing.Point(13, 241)
        Me.btConnect.Name = "btConnect"
        Me.btConnect.Size = New System.Drawing.Size(89, 20)
        Me.btConnect.TabIndex = 69
        Me.btConnect.Text = "Q조회.승인"
        Me.btConnect.UseVisualStyleBackColor = True
        '
        'btReqCmd
        '
        Me.btReqCmd.Location = New System.Drawing.Point(193, 238)
        Me.btReqCmd.Name = "btReqCmd"
        Me.btReqCmd.Size = New System.Drawing.Size(75, 23)
        Me.btReqCmd.TabIndex = 70
        Me.btReqCmd.Text = "S승인거절"
        Me.btReqCmd.UseVisualStyleBackColor = True
        '
        'lb안내
        '
        Me.lb안내.AutoSize = True
        Me.lb안내.Location = New System.Drawing.Point(12, 273)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(29, 12)
        Me.lb안내.TabIndex = 71
        Me.lb안내.Text = "Ready"
        '
        'tb응답전문
        '
        Me.tb응답전문.Location = New System.Drawing.Point(12, 109)
        Me.tb응답전문.Multiline = True
        Me.tb응답전문.Name = "tb응답전문"
        Me.tb응답전문.ReadOnly = True
        Me.tb응답전문.Size = New System.Drawing.Size(256, 20)
        Me.tb응답전문.TabIndex = 68
        Me.tb응답전문.Text = "Ready"
        Me.tb응답전문.Visible = False
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.Image = CType(resources.GetObject("bt다시읽기.Image"), System.Drawing.Image)
        Me.bt다시읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다시읽기.Location = New System.Drawing.Point(225, 4)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(54, 32)
        Me.bt다시읽기.TabIndex = 113
        Me.bt다시읽기.Text = "닫기"
        Me.bt다시읽기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt다시읽기.Visible = False
        '
        'tm강제창닫기
        '
        Me.tm강제창닫기.Enabled = True
        Me.tm강제창닫기.Interval = 500
        '
        'FirstData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 205)
        Me.Controls.Add(Me.bt다시읽기)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.btReqCmd)
        Me.Controls.Add(Me.btConnect)
        Me.Controls.Add(Me.tb응답전문)
        Me.Controls.Add(Me.tb요청전문)
        Me.Controls.Add(Me.bt승인금액)
        Me.Controls.Add(Me.tb승인금액)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FirstData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "카드결제"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents timer응답전문 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt승인금액 As System.Windows.Forms.Button
    Friend WithEvents tb승인금액 As System.Windows.Forms.TextBox
    Friend WithEvents tb요청전문 As System.Windows.Forms.TextBox
    Private WithEvents btConnect As System.Windows.Forms.Button
    Private WithEvents btReqCmd As System.Windows.Forms.Button
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents tb응답전문 As System.Windows.Forms.TextBox
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents tm강제창닫기 As System.Windows.Forms.Timer
End Class
