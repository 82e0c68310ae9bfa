Partial Public Class HelpInstall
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

    Friend WithEvents cb자주사용 As System.Windows.Forms.ComboBox
    Friend WithEvents bt세부내용보기 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.
    'Code Editor를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(HelpInstall))
        Me.cb자주사용 = New System.Windows.Forms.ComboBox
        Me.bt세부내용보기 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cb자주사용
        '
        Me.cb자주사용.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb자주사용.Location = New System.Drawing.Point(8, 51)
        Me.cb자주사용.MaxDropDownItems = 40
        Me.cb자주사용.Name = "cb자주사용"
        Me.cb자주사용.Size = New System.Drawing.Size(544, 20)
        Me.cb자주사용.TabIndex = 88
        '
        'bt세부내용보기
        '
        Me.bt세부내용보기.Image = CType(resources.GetObject("bt세부내용보기.Image"), System.Drawing.Image)
        Me.bt세부내용보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt세부내용보기.Location = New System.Drawing.Point(470, 78)
        Me.bt세부내용보기.Name = "bt세부내용보기"
        Me.bt세부내용보기.Size = New System.Drawing.Size(80, 32)
        Me.bt세부내용보기.TabIndex = 89
        Me.bt세부내용보기.Text = "확인"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(391, 17)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "기본 설치 시 필요한 파일이 다른 곳에 설치된 경우 환경설정에서 수정하면 됩니다."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(458, 17)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "아래의 자동 설치 가능 프로그램 리스트를 클릭하면 자세한 설명이 나옵니다."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(440, 17)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "위의 버튼을 클릭하면 해당 설치파일의 인터넷 주소로 이동하게 됩니다."
        '
        'HelpInstall
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(558, 114)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt세부내용보기)
        Me.Controls.Add(Me.cb자주사용)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpInstall"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "자동설치 프로그램"
        Me.ResumeLayout(False)

    End Sub

End Class
