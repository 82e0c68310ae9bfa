<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EndDr
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EndDr))
        Me.ck다른컴퓨터종료 = New System.Windows.Forms.CheckBox
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt백업후종료 = New System.Windows.Forms.Button
        Me.lbDB용량 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ckMDB압축종료 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.web = New System.Windows.Forms.WebBrowser
        Me.SuspendLayout()
        '
        'ck다른컴퓨터종료
        '
        Me.ck다른컴퓨터종료.AutoSize = True
        Me.ck다른컴퓨터종료.BackColor = System.Drawing.Color.Transparent
        Me.ck다른컴퓨터종료.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck다른컴퓨터종료.ForeColor = System.Drawing.Color.Black
        Me.ck다른컴퓨터종료.Location = New System.Drawing.Point(16, 377)
        Me.ck다른컴퓨터종료.Name = "ck다른컴퓨터종료"
        Me.ck다른컴퓨터종료.Size = New System.Drawing.Size(146, 19)
        Me.ck다른컴퓨터종료.TabIndex = 3
        Me.ck다른컴퓨터종료.Text = "다른컴퓨터접속 종료"
        Me.ck다른컴퓨터종료.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt종료.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt종료.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt종료.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt종료.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt종료.ForeColor = System.Drawing.Color.Black
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(467, 374)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(122, 46)
        Me.bt종료.TabIndex = 1
        Me.bt종료.Text = "  종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt백업후종료
        '
        Me.bt백업후종료.BackColor = System.Drawing.Color.Transparent
        Me.bt백업후종료.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt백업후종료.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt백업후종료.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt백업후종료.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt백업후종료.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt백업후종료.ForeColor = System.Drawing.Color.Black
        Me.bt백업후종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt백업후종료.Location = New System.Drawing.Point(467, 330)
        Me.bt백업후종료.Name = "bt백업후종료"
        Me.bt백업후종료.Size = New System.Drawing.Size(122, 38)
        Me.bt백업후종료.TabIndex = 0
        Me.bt백업후종료.Text = "  백업후 종료"
        Me.bt백업후종료.UseVisualStyleBackColor = False
        '
        'lbDB용량
        '
        Me.lbDB용량.AutoSize = True
        Me.lbDB용량.BackColor = System.Drawing.Color.Transparent
        Me.lbDB용량.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbDB용량.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbDB용량.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbDB용량.ForeColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.lbDB용량.Location = New System.Drawing.Point(17, 402)
        Me.lbDB용량.Name = "lbDB용량"
        Me.lbDB용량.Size = New System.Drawing.Size(50, 17)
        Me.lbDB용량.TabIndex = 4
        Me.lbDB용량.Text = "용량"
        Me.lbDB용량.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbDB용량, "클릭하면 로그데이타 삭제.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 331)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(422, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "백업하는데 일정시간이 필요합니다. 작업시간에 지장이 없는경우 백업하시면 됩니다."
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 100
        '
        'ckMDB압축종료
        '
        Me.ckMDB압축종료.AutoSize = True
        Me.ckMDB압축종료.BackColor = System.Drawing.Color.Transparent
        Me.ckMDB압축종료.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ckMDB압축종료.ForeColor = System.Drawing.Color.Black
        Me.ckMDB압축종료.Location = New System.Drawing.Point(16, 352)
        Me.ckMDB압축종료.Name = "ckMDB압축종료"
        Me.ckMDB압축종료.Size = New System.Drawing.Size(157, 19)
        Me.ckMDB압축종료.TabIndex = 6
        Me.ckMDB압축종료.Text = "압축 &백업후 종료"
        Me.ckMDB압축종료.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(204, 401)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(231, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Copyright 2021 Cyneno Co. All rights reserved"
        Me.Label2.Visible = False
        '
        'web
        '
        Me.web.IsWebBrowserContextMenuEnabled = False
        Me.web.Location = New System.Drawing.Point(0, 0)
        Me.web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web.Name = "web"
        Me.web.ScrollBarsEnabled = False
        Me.web.Size = New System.Drawing.Size(600, 319)
        Me.web.TabIndex = 110
        '
        'EndDr
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(601, 430)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt백업후종료)
        Me.Controls.Add(Me.ck다른컴퓨터종료)
        Me.Controls.Add(Me.ckMDB압축종료)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbDB용량)
        Me.Controls.Add(Me.web)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EndDr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "종료하기"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ck다른컴퓨터종료 As System.Windows.Forms.CheckBox
    Friend WithEvents bt백업후종료 As System.Windows.Forms.Button
    Friend WithEvents lbDB용량 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents ckMDB압축종료 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents web As System.Windows.Forms.WebBrowser
End Class
