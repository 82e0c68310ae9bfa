Imports StringProtection

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Jun_History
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
        If ProtectedStrings.IsSet(13180) Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Jun_History))
            Me.bt취소 = New System.Windows.Forms.Button
            Me.bt인쇄 = New System.Windows.Forms.Button
            Me.gb포함조건 = New System.Windows.Forms.GroupBox
            Me.ck전표삭제 = New System.Windows.Forms.CheckBox
            Me.Label7 = New System.Windows.Forms.Label
            Me.tb검색문자열 = New System.Windows.Forms.TextBox
            Me.ck기타 = New System.Windows.Forms.CheckBox
            Me.ck거래표및일반출력물 = New System.Windows.Forms.CheckBox
            Me.ck기타자료수정삭제 = New System.Windows.Forms.CheckBox
            Me.ck환경변경 = New System.Windows.Forms.CheckBox
            Me.ck거래처추가수정삭제 = New System.Windows.Forms.CheckBox
            Me.ck품목추가삭제 = New System.Windows.Forms.CheckBox
            Me.ck전표수정 = New System.Windows.Forms.CheckBox
            Me.ck전체출력 = New System.Windows.Forms.CheckBox
            Me.tb아이디 = New System.Windows.Forms.TextBox
            Me.GroupBox1 = New System.Windows.Forms.GroupBox
            Me.gb출력기간 = New System.Windows.Forms.GroupBox
            Me.bt전일 = New System.Windows.Forms.Button
            Me.bt전주 = New System.Windows.Forms.Button
            Me.ck오늘 = New System.Windows.Forms.CheckBox
            Me.bt전년 = New System.Windows.Forms.Button
            Me.bt금년 = New System.Windows.Forms.Button
            Me.bt금주 = New System.Windows.Forms.Button
            Me.bt전월 = New System.Windows.Forms.Button
            Me.bt금월 = New System.Windows.Forms.Button
            Me.bt오늘 = New System.Windows.Forms.Button
            Me.dt2 = New System.Windows.Forms.DateTimePicker
            Me.dt1 = New System.Windows.Forms.DateTimePicker
            Me.Label2 = New System.Windows.Forms.Label
            Me.gb포함조건.SuspendLayout()
            Me.GroupBox1.SuspendLayout()
            Me.gb출력기간.SuspendLayout()
            Me.SuspendLayout()
            '
            'bt취소
            '
            Me.bt취소.BackColor = System.Drawing.Color.Transparent
            Me.bt취소.Image = CType(resources.GetObject(ProtectedStrings.Decode(2352492)), System.Drawing.Image)
            Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt취소.Location = New System.Drawing.Point(305, 174)
            Me.bt취소.Name = ProtectedStrings.Decode(2352516)
            Me.bt취소.Size = New System.Drawing.Size(110, 54)
            Me.bt취소.TabIndex = 90
            Me.bt취소.Text = ProtectedStrings.Decode(2352528)
            Me.bt취소.UseVisualStyleBackColor = False
            '
            'bt인쇄
            '
            Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
            Me.bt인쇄.Image = CType(resources.GetObject(ProtectedStrings.Decode(2352550)), System.Drawing.Image)
            Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt인쇄.Location = New System.Drawing.Point(305, 113)
            Me.bt인쇄.Name = ProtectedStrings.Decode(2352574)
            Me.bt인쇄.Size = New System.Drawing.Size(110, 54)
            Me.bt인쇄.TabIndex = 89
            Me.bt인쇄.Text = ProtectedStrings.Decode(2352586)
            Me.bt인쇄.UseVisualStyleBackColor = False
            '
            'gb포함조건
            '
            Me.gb포함조건.BackColor = System.Drawing.Color.Transparent
            Me.gb포함조건.Controls.Add(Me.ck전표삭제)
            Me.gb포함조건.Controls.Add(Me.Label7)
            Me.gb포함조건.Controls.Add(Me.tb검색문자열)
            Me.gb포함조건.Controls.Add(Me.ck기타)
            Me.gb포함조건.Controls.Add(Me.ck거래표및일반출력물)
            Me.gb포함조건.Controls.Add(Me.ck기타자료수정삭제)
            Me.gb포함조건.Controls.Add(Me.ck환경변경)
            Me.gb포함조건.Controls.Add(Me.ck거래처추가수정삭제)
            Me.gb포함조건.Controls.Add(Me.ck품목추가삭제)
            Me.gb포함조건.Controls.Add(Me.ck전표수정)
            Me.gb포함조건.Controls.Add(Me.ck전체출력)
            Me.gb포함조건.Location = New System.Drawing.Point(25, 113)
            Me.gb포함조건.Name = ProtectedStrings.Decode(2352614)
            Me.gb포함조건.Size = New System.Drawing.Size(199, 267)
            Me.gb포함조건.TabIndex = 88
            Me.gb포함조건.TabStop = False
            Me.gb포함조건.Text = ProtectedStrings.Decode(2352630)
            '
            'ck전표삭제
            '
            Me.ck전표삭제.Location = New System.Drawing.Point(10, 77)
            Me.ck전표삭제.Name = ProtectedStrings.Decode(2352648)
            Me.ck전표삭제.Size = New System.Drawing.Size(168, 18)
            Me.ck전표삭제.TabIndex = 99
            Me.ck전표삭제.Text = ProtectedStrings.Decode(2352664)
            '
            'Label7
            '
            Me.Label7.AutoSize = True
            Me.Label7.Location = New System.Drawing.Point(19, 236)
            Me.Label7.Name = ProtectedStrings.Decode(2352680)
            Me.Label7.Size = New System.Drawing.Size(65, 12)
            Me.Label7.TabIndex = 97
            Me.Label7.Text = ProtectedStrings.Decode(2352696)
            Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'tb검색문자열
            '
            Me.tb검색문자열.Location = New System.Drawing.Point(90, 232)
            Me.tb검색문자열.Name = ProtectedStrings.Decode(2352710)
            Me.tb검색문자열.Size = New System.Drawing.Size(87, 21)
            Me.tb검색문자열.TabIndex = 98
            '
            'ck기타
            '
            Me.ck기타.Location = New System.Drawing.Point(10, 203)
            Me.ck기타.Name = ProtectedStrings.Decode(2352728)
            Me.ck기타.Size = New System.Drawing.Size(168, 18)
            Me.ck기타.TabIndex = 7
            Me.ck기타.Text = ProtectedStrings.Decode(2352740)
            '
            'ck거래표및일반출력물
            '
            Me.ck거래표및일반출력물.Location = New System.Drawing.Point(10, 182)
            Me.ck거래표및일반출력물.Name = ProtectedStrings.Decode(2352748)
            Me.ck거래표및일반출력물.Size = New System.Drawing.Size(168, 18)
            Me.ck거래표및일반출력물.TabIndex = 6
            Me.ck거래표및일반출력물.Text = ProtectedStrings.Decode(2352774)
            '
            'ck기타자료수정삭제
            '
            Me.ck기타자료수정삭제.Location = New System.Drawing.Point(10, 98)
            Me.ck기타자료수정삭제.Name = ProtectedStrings.Decode(2352800)
            Me.ck기타자료수정삭제.Size = New System.Drawing.Size(168, 18)
            Me.ck기타자료수정삭제.TabIndex = 5
            Me.ck기타자료수정삭제.Text = ProtectedStrings.Decode(2352824)
            '
            'ck환경변경
            '
            Me.ck환경변경.Location = New System.Drawing.Point(10, 161)
            Me.ck환경변경.Name = ProtectedStrings.Decode(2352848)
            Me.ck환경변경.Size = New System.Drawing.Size(168, 18)
            Me.ck환경변경.TabIndex = 4
            Me.ck환경변경.Text = ProtectedStrings.Decode(2352864)
            '
            'ck거래처추가수정삭제
            '
            Me.ck거래처추가수정삭제.Location = New System.Drawing.Point(10, 119)
            Me.ck거래처추가수정삭제.Name = ProtectedStrings.Decode(2352876)
            Me.ck거래처추가수정삭제.Size = New System.Drawing.Size(168, 18)
            Me.ck거래처추가수정삭제.TabIndex = 3
            Me.ck거래처추가수정삭제.Text = ProtectedStrings.Decode(2352902)
            '
            'ck품목추가삭제
            '
            Me.ck품목추가삭제.Location = New System.Drawing.Point(10, 140)
            Me.ck품목추가삭제.Name = ProtectedStrings.Decode(2352930)
            Me.ck품목추가삭제.Size = New System.Drawing.Size(168, 18)
            Me.ck품목추가삭제.TabIndex = 2
            Me.ck품목추가삭제.Text = ProtectedStrings.Decode(2352950)
            '
            'ck전표수정
            '
            Me.ck전표수정.Location = New System.Drawing.Point(10, 55)
            Me.ck전표수정.Name = ProtectedStrings.Decode(2352970)
            Me.ck전표수정.Size = New System.Drawing.Size(168, 18)
            Me.ck전표수정.TabIndex = 1
            Me.ck전표수정.Text = ProtectedStrings.Decode(2352986)
            '
            'ck전체출력
            '
            Me.ck전체출력.Checked = True
            Me.ck전체출력.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck전체출력.Location = New System.Drawing.Point(10, 18)
            Me.ck전체출력.Name = ProtectedStrings.Decode(2353000)
            Me.ck전체출력.Size = New System.Drawing.Size(104, 18)
            Me.ck전체출력.TabIndex = 0
            Me.ck전체출력.Text = ProtectedStrings.Decode(2353016)
            '
            'tb아이디
            '
            Me.tb아이디.Location = New System.Drawing.Point(11, 21)
            Me.tb아이디.Name = ProtectedStrings.Decode(2353028)
            Me.tb아이디.Size = New System.Drawing.Size(87, 21)
            Me.tb아이디.TabIndex = 100
            '
            'GroupBox1
            '
            Me.GroupBox1.Controls.Add(Me.tb아이디)
            Me.GroupBox1.Location = New System.Drawing.Point(241, 325)
            Me.GroupBox1.Name = ProtectedStrings.Decode(2353042)
            Me.GroupBox1.Size = New System.Drawing.Size(110, 55)
            Me.GroupBox1.TabIndex = 101
            Me.GroupBox1.TabStop = False
            Me.GroupBox1.Text = ProtectedStrings.Decode(2353064)
            '
            'gb출력기간
            '
            Me.gb출력기간.Controls.Add(Me.bt전일)
            Me.gb출력기간.Controls.Add(Me.bt전주)
            Me.gb출력기간.Controls.Add(Me.ck오늘)
            Me.gb출력기간.Controls.Add(Me.bt전년)
            Me.gb출력기간.Controls.Add(Me.bt금년)
            Me.gb출력기간.Controls.Add(Me.bt금주)
            Me.gb출력기간.Controls.Add(Me.bt전월)
            Me.gb출력기간.Controls.Add(Me.bt금월)
            Me.gb출력기간.Controls.Add(Me.bt오늘)
            Me.gb출력기간.Controls.Add(Me.dt2)
            Me.gb출력기간.Controls.Add(Me.dt1)
            Me.gb출력기간.Controls.Add(Me.Label2)
            Me.gb출력기간.Location = New System.Drawing.Point(12, 12)
            Me.gb출력기간.Name = ProtectedStrings.Decode(2353080)
            Me.gb출력기간.Size = New System.Drawing.Size(403, 84)
            Me.gb출력기간.TabIndex = 102
            Me.gb출력기간.TabStop = False
            Me.gb출력기간.Text = ProtectedStrings.Decode(2353096)
            '
            'bt전일
            '
            Me.bt전일.Location = New System.Drawing.Point(153, 50)
            Me.bt전일.Name = ProtectedStrings.Decode(2353112)
            Me.bt전일.Size = New System.Drawing.Size(45, 23)
            Me.bt전일.TabIndex = 68
            Me.bt전일.Text = ProtectedStrings.Decode(2353124)
            Me.bt전일.UseVisualStyleBackColor = True
            '
            'bt전주
            '
            Me.bt전주.Location = New System.Drawing.Point(105, 50)
            Me.bt전주.Name = ProtectedStrings.Decode(2353132)
            Me.bt전주.Size = New System.Drawing.Size(45, 23)
            Me.bt전주.TabIndex = 67
            Me.bt전주.Text = ProtectedStrings.Decode(2353144)
            Me.bt전주.UseVisualStyleBackColor = True
            '
            'ck오늘
            '
            Me.ck오늘.AutoSize = True
            Me.ck오늘.Location = New System.Drawing.Point(348, 24)
            Me.ck오늘.Name = ProtectedStrings.Decode(2353152)
            Me.ck오늘.Size = New System.Drawing.Size(48, 16)
            Me.ck오늘.TabIndex = 66
            Me.ck오늘.Text = ProtectedStrings.Decode(2353164)
            Me.ck오늘.UseVisualStyleBackColor = True
            Me.ck오늘.Visible = False
            '
            'bt전년
            '
            Me.bt전년.Location = New System.Drawing.Point(8, 50)
            Me.bt전년.Name = ProtectedStrings.Decode(2353172)
            Me.bt전년.Size = New System.Drawing.Size(45, 23)
            Me.bt전년.TabIndex = 65
            Me.bt전년.Text = ProtectedStrings.Decode(2353184)
            Me.bt전년.UseVisualStyleBackColor = True
            '
            'bt금년
            '
            Me.bt금년.Location = New System.Drawing.Point(352, 50)
            Me.bt금년.Name = ProtectedStrings.Decode(2353192)
            Me.bt금년.Size = New System.Drawing.Size(45, 23)
            Me.bt금년.TabIndex = 64
            Me.bt금년.Text = ProtectedStrings.Decode(2353204)
            Me.bt금년.UseVisualStyleBackColor = True
            '
            'bt금주
            '
            Me.bt금주.Location = New System.Drawing.Point(254, 50)
            Me.bt금주.Name = ProtectedStrings.Decode(2353212)
            Me.bt금주.Size = New System.Drawing.Size(45, 23)
            Me.bt금주.TabIndex = 63
            Me.bt금주.Text = ProtectedStrings.Decode(2353224)
            Me.bt금주.UseVisualStyleBackColor = True
            '
            'bt전월
            '
            Me.bt전월.Location = New System.Drawing.Point(56, 50)
            Me.bt전월.Name = ProtectedStrings.Decode(2353232)
            Me.bt전월.Size = New System.Drawing.Size(45, 23)
            Me.bt전월.TabIndex = 62
            Me.bt전월.Text = ProtectedStrings.Decode(2353244)
            Me.bt전월.UseVisualStyleBackColor = True
            '
            'bt금월
            '
            Me.bt금월.Location = New System.Drawing.Point(303, 50)
            Me.bt금월.Name = ProtectedStrings.Decode(2353252)
            Me.bt금월.Size = New System.Drawing.Size(45, 23)
            Me.bt금월.TabIndex = 61
            Me.bt금월.Text = ProtectedStrings.Decode(2353264)
            Me.bt금월.UseVisualStyleBackColor = True
            '
            'bt오늘
            '
            Me.bt오늘.ForeColor = System.Drawing.Color.Blue
            Me.bt오늘.Location = New System.Drawing.Point(204, 50)
            Me.bt오늘.Name = ProtectedStrings.Decode(2353272)
            Me.bt오늘.Size = New System.Drawing.Size(45, 23)
            Me.bt오늘.TabIndex = 60
            Me.bt오늘.Text = ProtectedStrings.Decode(2353284)
            Me.bt오늘.UseVisualStyleBackColor = True
            '
            'dt2
            '
            Me.dt2.CustomFormat = ProtectedStrings.Decode(2353292)
            Me.dt2.Font = New System.Drawing.Font(ProtectedStrings.Decode(2353326), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dt2.Location = New System.Drawing.Point(187, 18)
            Me.dt2.Name = ProtectedStrings.Decode(2353336)
            Me.dt2.Size = New System.Drawing.Size(154, 26)
            Me.dt2.TabIndex = 5
            '
            'dt1
            '
            Me.dt1.CustomFormat = ProtectedStrings.Decode(2353346)
            Me.dt1.Font = New System.Drawing.Font(ProtectedStrings.Decode(2353380), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dt1.Location = New System.Drawing.Point(8, 18)
            Me.dt1.Name = ProtectedStrings.Decode(2353390)
            Me.dt1.Size = New System.Drawing.Size(154, 26)
            Me.dt1.TabIndex = 4
            '
            'Label2
            '
            Me.Label2.BackColor = System.Drawing.Color.Transparent
            Me.Label2.Font = New System.Drawing.Font(ProtectedStrings.Decode(2353400), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.Label2.Location = New System.Drawing.Point(164, 23)
            Me.Label2.Name = ProtectedStrings.Decode(2353410)
            Me.Label2.Size = New System.Drawing.Size(17, 13)
            Me.Label2.TabIndex = 18
            Me.Label2.Text = ProtectedStrings.Decode(2353426)
            Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'Jun_History
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(429, 393)
            Me.Controls.Add(Me.gb출력기간)
            Me.Controls.Add(Me.GroupBox1)
            Me.Controls.Add(Me.bt취소)
            Me.Controls.Add(Me.bt인쇄)
            Me.Controls.Add(Me.gb포함조건)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = ProtectedStrings.Decode(2353432)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = ProtectedStrings.Decode(2353458)
            Me.gb포함조건.ResumeLayout(False)
            Me.gb포함조건.PerformLayout()
            Me.GroupBox1.ResumeLayout(False)
            Me.GroupBox1.PerformLayout()
            Me.gb출력기간.ResumeLayout(False)
            Me.gb출력기간.PerformLayout()
            Me.ResumeLayout(False)
        End If
    End Sub
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents gb포함조건 As System.Windows.Forms.GroupBox
    Friend WithEvents ck기타 As System.Windows.Forms.CheckBox
    Friend WithEvents ck거래표및일반출력물 As System.Windows.Forms.CheckBox
    Friend WithEvents ck기타자료수정삭제 As System.Windows.Forms.CheckBox
    Friend WithEvents ck환경변경 As System.Windows.Forms.CheckBox
    Friend WithEvents ck거래처추가수정삭제 As System.Windows.Forms.CheckBox
    Friend WithEvents ck품목추가삭제 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전표수정 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전체출력 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb검색문자열 As System.Windows.Forms.TextBox
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ck전표삭제 As System.Windows.Forms.CheckBox
End Class
