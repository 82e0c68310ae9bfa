Partial Class Recover
    Inherits System.Windows.Forms.Form

    '폼이 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '
    ' 컴포넌트 디자이너에 필요합니다.
    '

    Private components As System.ComponentModel.IContainer

    '주의: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt자료복구 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents lbXDB As System.Windows.Forms.Label
    Friend WithEvents lbXDBDIR As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents bt환경복구 As System.Windows.Forms.Button

#Region " Windows Form 디자이너에서 생성한 코드 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.bt자료복구 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.lbXDB = New System.Windows.Forms.Label
        Me.lbXDBDIR = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.bt환경복구 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(16, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(297, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1. PC가 Excpetion 오류등으로 비 정상 종료로 인하여 DB가 손상 됐을때"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(245, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "2. '파일없음' 으로 사진정보등 파일이 없을 때"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(360, 32)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "(색인파일이 손상되었을때 파일을 보호 합니다.)"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 248)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(360, 32)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "(DB를 초기화 합니다.)"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 365)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(360, 32)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "3. 외래, 입원 DB DATA 복구사용시  최근 3개월치 DATA로 복구 합니다"
        Me.Label5.Visible = False
        '
        'bt자료복구
        '
        Me.bt자료복구.BackColor = System.Drawing.Color.Red
        Me.bt자료복구.ForeColor = System.Drawing.Color.White
        Me.bt자료복구.Location = New System.Drawing.Point(64, 344)
        Me.bt자료복구.Name = "bt자료복구"
        Me.bt자료복구.Size = New System.Drawing.Size(112, 40)
        Me.bt자료복구.TabIndex = 5
        Me.bt자료복구.Text = "자료복구 Click"
        Me.bt자료복구.UseVisualStyleBackColor = False
        Me.bt자료복구.Visible = False
        '
        'bt종료
        '
        Me.bt종료.Location = New System.Drawing.Point(136, 283)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(112, 40)
        Me.bt종료.TabIndex = 6
        Me.bt종료.Text = "종  료"
        '
        'lbXDB
        '
        Me.lbXDB.AutoSize = True
        Me.lbXDB.Location = New System.Drawing.Point(16, 8)
        Me.lbXDB.Name = "lbXDB"
        Me.lbXDB.Size = New System.Drawing.Size(29, 12)
        Me.lbXDB.TabIndex = 7
        Me.lbXDB.Text = "XDB"
        '
        'lbXDBDIR
        '
        Me.lbXDBDIR.AutoSize = True
        Me.lbXDBDIR.Location = New System.Drawing.Point(16, 32)
        Me.lbXDBDIR.Name = "lbXDBDIR"
        Me.lbXDBDIR.Size = New System.Drawing.Size(48, 12)
        Me.lbXDBDIR.TabIndex = 8
        Me.lbXDBDIR.Text = "XDBDIR"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 8)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(360, 32)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "(DB를 환경파일 초기화 합니다.)"
        '
        'bt환경복구
        '
        Me.bt환경복구.BackColor = System.Drawing.Color.Red
        Me.bt환경복구.ForeColor = System.Drawing.Color.White
        Me.bt환경복구.Location = New System.Drawing.Point(136, 152)
        Me.bt환경복구.Name = "bt환경복구"
        Me.bt환경복구.Size = New System.Drawing.Size(112, 32)
        Me.bt환경복구.TabIndex = 11
        Me.bt환경복구.Text = "환경복구"
        Me.bt환경복구.UseVisualStyleBackColor = False
        '
        'Recover
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(384, 337)
        Me.Controls.Add(Me.bt환경복구)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbXDBDIR)
        Me.Controls.Add(Me.lbXDB)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt자료복구)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Recover"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DB 자료 및 환경설정 복구"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
