<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GANGIWOLold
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

    Friend WithEvents newYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbOldYear As System.Windows.Forms.TextBox
    Friend WithEvents lbAlert As System.Windows.Forms.Label
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.newYear = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.bt실행 = New System.Windows.Forms.Button
        Me.tbOldYear = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt확인 = New System.Windows.Forms.Button
        Me.lbAlert = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.newYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'newYear
        '
        Me.newYear.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.newYear.Location = New System.Drawing.Point(208, 72)
        Me.newYear.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.newYear.Name = "newYear"
        Me.newYear.Size = New System.Drawing.Size(64, 26)
        Me.newYear.TabIndex = 0
        Me.newYear.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt실행)
        Me.GroupBox1.Controls.Add(Me.tbOldYear)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.newYear)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 120)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "이월작업실행"
        '
        'bt실행
        '
        Me.bt실행.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt실행.ForeColor = System.Drawing.Color.Red
        Me.bt실행.Location = New System.Drawing.Point(106, 40)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(80, 63)
        Me.bt실행.TabIndex = 4
        Me.bt실행.Text = "이월작업" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "실행"
        '
        'tbOldYear
        '
        Me.tbOldYear.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbOldYear.Location = New System.Drawing.Point(32, 72)
        Me.tbOldYear.Name = "tbOldYear"
        Me.tbOldYear.ReadOnly = True
        Me.tbOldYear.Size = New System.Drawing.Size(50, 26)
        Me.tbOldYear.TabIndex = 3
        Me.tbOldYear.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 28)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "이전년호"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(208, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "당해년호"
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(328, 16)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(133, 44)
        Me.bt확인.TabIndex = 3
        Me.bt확인.Text = "닫 기"
        '
        'lbAlert
        '
        Me.lbAlert.ForeColor = System.Drawing.Color.Red
        Me.lbAlert.Location = New System.Drawing.Point(24, 138)
        Me.lbAlert.Name = "lbAlert"
        Me.lbAlert.Size = New System.Drawing.Size(422, 34)
        Me.lbAlert.TabIndex = 4
        Me.lbAlert.Text = "* 입력 년호가 현재 년호보다 같거나 작으면 이월작업은 생략됩니다.)"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(24, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(432, 34)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "* 영업일자 기준 당해년호는 자동계산됩니다.(클라이언트 달력이 당해년이 되면 프로" & _
        "그램을 실행하십시요.)"
        '
        'GANGIWOLold
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(470, 216)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbAlert)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GANGIWOLold"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "이월작업을 다시한번 체크하여 주십시요. - Shift 키+Enter키가 이월시작 키임"
        CType(Me.newYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
