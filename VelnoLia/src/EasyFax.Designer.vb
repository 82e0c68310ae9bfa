<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyFax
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
        Me.tm_5sec = New System.Windows.Forms.Timer(Me.components)
        Me.lb이지팩스상태 = New System.Windows.Forms.Label
        Me.lb최근인쇄내역 = New System.Windows.Forms.Label
        Me.lb최근주문내역 = New System.Windows.Forms.Label
        Me.lb쇼핑몰상태 = New System.Windows.Forms.Label
        Me.lb홈피서버체크 = New System.Windows.Forms.Label
        Me.tm_1min_홈피서버체크 = New System.Windows.Forms.Timer(Me.components)
        Me.lb스마트앱서버체크 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'tm_5sec
        '
        Me.tm_5sec.Interval = 5000
        '
        'lb이지팩스상태
        '
        Me.lb이지팩스상태.AutoSize = True
        Me.lb이지팩스상태.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb이지팩스상태.Location = New System.Drawing.Point(12, 9)
        Me.lb이지팩스상태.Name = "lb이지팩스상태"
        Me.lb이지팩스상태.Size = New System.Drawing.Size(181, 12)
        Me.lb이지팩스상태.TabIndex = 0
        Me.lb이지팩스상태.Text = "[2007-06-28] 이지팩스 대기 중"
        '
        'lb최근인쇄내역
        '
        Me.lb최근인쇄내역.AutoSize = True
        Me.lb최근인쇄내역.Location = New System.Drawing.Point(12, 32)
        Me.lb최근인쇄내역.Name = "lb최근인쇄내역"
        Me.lb최근인쇄내역.Size = New System.Drawing.Size(141, 12)
        Me.lb최근인쇄내역.TabIndex = 1
        Me.lb최근인쇄내역.Text = "[07-06-28 19:05] 미 인쇄됨"
        '
        'lb최근주문내역
        '
        Me.lb최근주문내역.AutoSize = True
        Me.lb최근주문내역.Location = New System.Drawing.Point(12, 99)
        Me.lb최근주문내역.Name = "lb최근주문내역"
        Me.lb최근주문내역.Size = New System.Drawing.Size(141, 12)
        Me.lb최근주문내역.TabIndex = 3
        Me.lb최근주문내역.Text = "[07-06-28 19:05] 미 처리됨"
        '
        'lb쇼핑몰상태
        '
        Me.lb쇼핑몰상태.AutoSize = True
        Me.lb쇼핑몰상태.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb쇼핑몰상태.Location = New System.Drawing.Point(12, 76)
        Me.lb쇼핑몰상태.Name = "lb쇼핑몰상태"
        Me.lb쇼핑몰상태.Size = New System.Drawing.Size(168, 12)
        Me.lb쇼핑몰상태.TabIndex = 2
        Me.lb쇼핑몰상태.Text = "[2007-06-28] 쇼핑몰 대기 중"
        '
        'lb홈피서버체크
        '
        Me.lb홈피서버체크.AutoSize = True
        Me.lb홈피서버체크.ForeColor = System.Drawing.Color.Blue
        Me.lb홈피서버체크.Location = New System.Drawing.Point(12, 135)
        Me.lb홈피서버체크.Name = "lb홈피서버체크"
        Me.lb홈피서버체크.Size = New System.Drawing.Size(77, 12)
        Me.lb홈피서버체크.TabIndex = 70
        Me.lb홈피서버체크.Text = "Label_20070108"
        '
        'tm_1min_홈피서버체크
        '
        Me.tm_1min_홈피서버체크.Enabled = True
        Me.tm_1min_홈피서버체크.Interval = 60000
        '
        'lb스마트앱서버체크
        '
        Me.lb스마트앱서버체크.AutoSize = True
        Me.lb스마트앱서버체크.ForeColor = System.Drawing.Color.Blue
        Me.lb스마트앱서버체크.Location = New System.Drawing.Point(12, 159)
        Me.lb스마트앱서버체크.Name = "lb스마트앱서버체크"
        Me.lb스마트앱서버체크.Size = New System.Drawing.Size(101, 12)
        Me.lb스마트앱서버체크.TabIndex = 71
        Me.lb스마트앱서버체크.Text = "Label_20070109"
        '
        'EasyFax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(337, 180)
        Me.Controls.Add(Me.lb스마트앱서버체크)
        Me.Controls.Add(Me.lb홈피서버체크)
        Me.Controls.Add(Me.lb최근주문내역)
        Me.Controls.Add(Me.lb쇼핑몰상태)
        Me.Controls.Add(Me.lb최근인쇄내역)
        Me.Controls.Add(Me.lb이지팩스상태)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "EasyFax"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "[이지팩스 신규 6월 7일 추가]"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tm_5sec As System.Windows.Forms.Timer
    Friend WithEvents lb이지팩스상태 As System.Windows.Forms.Label
    Friend WithEvents lb최근인쇄내역 As System.Windows.Forms.Label
    Friend WithEvents lb최근주문내역 As System.Windows.Forms.Label
    Friend WithEvents lb쇼핑몰상태 As System.Windows.Forms.Label
    Friend WithEvents lb홈피서버체크 As System.Windows.Forms.Label
    Friend WithEvents tm_1min_홈피서버체크 As System.Windows.Forms.Timer
    Friend WithEvents lb스마트앱서버체크 As System.Windows.Forms.Label
End Class
