Partial Class DOT
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너 코드 "

    'Form은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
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

    'Windows Form 디자이너를 사용하여 수정합니다.
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DOT))
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(216, 13)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(112, 48)
        Me.bt인쇄.TabIndex = 71
        Me.bt인쇄.Text = "인쇄"
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(216, 69)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(112, 48)
        Me.bt종료.TabIndex = 70
        Me.bt종료.Text = "종료"
        '
        'DOT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(336, 134)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt종료)
        Me.Name = "DOT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래명세표"
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
