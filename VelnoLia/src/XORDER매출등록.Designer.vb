Partial Class XORDER매출등록
	Inherits System.Windows.Forms.Form

    'Form은 상속을 재정의하여 구성 요소 목록을 정리합니다.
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

    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents lb메시지 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb날짜제목 As System.Windows.Forms.Label
    Friend WithEvents ck옵션 As System.Windows.Forms.CheckBox
    Friend WithEvents cb본지이동 As System.Windows.Forms.ComboBox
    Friend WithEvents ck검수자동완료 As System.Windows.Forms.CheckBox
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '다음 프로시저는 Windows Form 디자이너를 사용하여 수정합니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.lb메시지 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt더미 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.lb날짜제목 = New System.Windows.Forms.Label
        Me.ck옵션 = New System.Windows.Forms.CheckBox
        Me.cb본지이동 = New System.Windows.Forms.ComboBox
        Me.ck검수자동완료 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(116, 123)
        Me.bt취소.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE0DC)
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 14
        Me.bt취소.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE0E8)
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(28, 123)
        Me.bt확인.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE0F8)
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 13
        Me.bt확인.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE104)
        '
        'lb메시지
        '
        Me.lb메시지.ForeColor = System.Drawing.Color.Blue
        Me.lb메시지.Location = New System.Drawing.Point(8, 88)
        Me.lb메시지.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE114)
        Me.lb메시지.Size = New System.Drawing.Size(216, 32)
        Me.lb메시지.TabIndex = 16
        Me.lb메시지.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE122)
        Me.lb메시지.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(172, 66)
        Me.bt더미.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE130)
        Me.bt더미.Size = New System.Drawing.Size(48, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE13C)
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE144)
        Me.dt1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE166), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(87, 8)
        Me.dt1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE16E)
        Me.dt1.Size = New System.Drawing.Size(114, 22)
        Me.dt1.TabIndex = 134
        '
        'lb날짜제목
        '
        Me.lb날짜제목.AutoSize = True
        Me.lb날짜제목.Location = New System.Drawing.Point(28, 12)
        Me.lb날짜제목.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE178)
        Me.lb날짜제목.Size = New System.Drawing.Size(53, 12)
        Me.lb날짜제목.TabIndex = 136
        Me.lb날짜제목.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE188)
        '
        'ck옵션
        '
        Me.ck옵션.AutoSize = True
        Me.ck옵션.ForeColor = System.Drawing.Color.Black
        Me.ck옵션.Location = New System.Drawing.Point(28, 42)
        Me.ck옵션.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE194)
        Me.ck옵션.Size = New System.Drawing.Size(48, 16)
        Me.ck옵션.TabIndex = 137
        Me.ck옵션.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE1A0)
        Me.ck옵션.UseVisualStyleBackColor = True
        '
        'cb본지이동
        '
        Me.cb본지이동.BackColor = System.Drawing.SystemColors.Window
        Me.cb본지이동.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb본지이동.Items.AddRange(New Object() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE1A8), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE1B4)})
        Me.cb본지이동.Location = New System.Drawing.Point(134, 40)
        Me.cb본지이동.MaxDropDownItems = 20
        Me.cb본지이동.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE1C0)
        Me.cb본지이동.Size = New System.Drawing.Size(90, 20)
        Me.cb본지이동.TabIndex = 138
        '
        'ck검수자동완료
        '
        Me.ck검수자동완료.AutoSize = True
        Me.ck검수자동완료.ForeColor = System.Drawing.Color.Black
        Me.ck검수자동완료.Location = New System.Drawing.Point(28, 64)
        Me.ck검수자동완료.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE1D0)
        Me.ck검수자동완료.Size = New System.Drawing.Size(96, 16)
        Me.ck검수자동완료.TabIndex = 139
        Me.ck검수자동완료.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE1E4)
        Me.ck검수자동완료.UseVisualStyleBackColor = True
        '
        'XORDER매출등록
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(232, 178)
        Me.Controls.Add(Me.ck검수자동완료)
        Me.Controls.Add(Me.cb본지이동)
        Me.Controls.Add(Me.ck옵션)
        Me.Controls.Add(Me.lb날짜제목)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.lb메시지)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE1F4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE20C)
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
