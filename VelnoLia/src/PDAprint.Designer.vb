<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PDAprint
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb상태 = New System.Windows.Forms.Label
        Me.lb최근인쇄내역 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'lb상태
        '
        Me.lb상태.AutoSize = True
        Me.lb상태.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb상태.Location = New System.Drawing.Point(12, 9)
        Me.lb상태.Name = "lb상태"
        Me.lb상태.Size = New System.Drawing.Size(252, 12)
        Me.lb상태.TabIndex = 0
        Me.lb상태.Text = "< 대기중 >"
        '
        'lb최근인쇄내역
        '
        Me.lb최근인쇄내역.AutoSize = True
        Me.lb최근인쇄내역.Location = New System.Drawing.Point(12, 32)
        Me.lb최근인쇄내역.Name = "lb최근인쇄내역"
        Me.lb최근인쇄내역.Size = New System.Drawing.Size(141, 12)
        Me.lb최근인쇄내역.TabIndex = 1
        Me.lb최근인쇄내역.Text = "최근인쇄내역은 다음과 같습니다.."
        '
        'PDAprint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(276, 53)
        Me.Controls.Add(Me.lb최근인쇄내역)
        Me.Controls.Add(Me.lb상태)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "PDAprint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PDA인쇄하기"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb상태 As System.Windows.Forms.Label
    Friend WithEvents lb최근인쇄내역 As System.Windows.Forms.Label
End Class
