<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAskSaveVat
    Inherits VelnoLia.fmAsk

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        If acVBHelper.enOkNhWuVuCNOPbMVj.e6EgGHlmH(5280) Then : Exit Sub : End If
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font(acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043844), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 66)
        Me.Label1.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043852)
        Me.Label1.Size = New System.Drawing.Size(316, 113)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043868)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fmAsk저장
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(474, 202)
        Me.Controls.Add(Me.Label1)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043878)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
