<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAskPrtVat
    Inherits VelnoLia.fmAskPrt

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
        Me.cbprtBlank = New System.Windows.Forms.CheckBox
        Me.btEmail = New VelnoLia.crystalButton
        Me.pnWait = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNoti = New System.Windows.Forms.Label
        Me.pnWait.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbprtBlank
        '
        Me.cbprtBlank.AutoSize = True
        Me.cbprtBlank.BackColor = System.Drawing.Color.White
        Me.cbprtBlank.Location = New System.Drawing.Point(153, 94)
        Me.cbprtBlank.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042148)
        Me.cbprtBlank.Size = New System.Drawing.Size(72, 16)
        Me.cbprtBlank.TabIndex = 37
        Me.cbprtBlank.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042172)
        Me.cbprtBlank.UseVisualStyleBackColor = False
        Me.cbprtBlank.Visible = False
        '
        'btEmail
        '
        Me.btEmail.AlignCenter = True
        Me.btEmail.BackColor = System.Drawing.Color.White
        Me.btEmail.BKColor = System.Drawing.Color.White
        Me.btEmail.BorderColor = System.Drawing.Color.DarkBlue
        Me.btEmail.BottomGreadientColor = System.Drawing.Color.Gainsboro
        Me.btEmail.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042184)
        Me.btEmail.CaptionTextBottom = ""
        Me.btEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btEmail.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042196), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btEmail.FontBottom = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042204), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btEmail.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btEmail.HColor = System.Drawing.Color.DodgerBlue
        Me.btEmail.Location = New System.Drawing.Point(234, 65)
        Me.btEmail.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042212)
        Me.btEmail.PlaySound = False
        Me.btEmail.RoundButton = True
        Me.btEmail.Size = New System.Drawing.Size(81, 25)
        Me.btEmail.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042230)
        Me.btEmail.TabIndex = 38
        Me.btEmail.TopGradientColor = System.Drawing.Color.White
        Me.btEmail.Value = ""
        '
        'pnWait
        '
        Me.pnWait.BackColor = System.Drawing.Color.Gold
        Me.pnWait.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnWait.Controls.Add(Me.Label2)
        Me.pnWait.Controls.Add(Me.lblNoti)
        Me.pnWait.Location = New System.Drawing.Point(7, 66)
        Me.pnWait.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042252)
        Me.pnWait.Size = New System.Drawing.Size(331, 43)
        Me.pnWait.TabIndex = 39
        Me.pnWait.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042268), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(1, 23)
        Me.Label2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042276)
        Me.Label2.Size = New System.Drawing.Size(324, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042292)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNoti
        '
        Me.lblNoti.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042316), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblNoti.ForeColor = System.Drawing.Color.Blue
        Me.lblNoti.Location = New System.Drawing.Point(1, 7)
        Me.lblNoti.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042324)
        Me.lblNoti.Size = New System.Drawing.Size(324, 13)
        Me.lblNoti.TabIndex = 0
        Me.lblNoti.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042342)
        Me.lblNoti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fmAskPrtVat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.btPreviewVisible = True
        Me.ClientSize = New System.Drawing.Size(339, 177)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnWait)
        Me.Controls.Add(Me.btEmail)
        Me.Controls.Add(Me.cbprtBlank)
        Me.FormText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042396)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042410)
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042436)
        Me.Controls.SetChildIndex(Me.cbprtBlank, 0)
        Me.Controls.SetChildIndex(Me.btEmail, 0)
        Me.Controls.SetChildIndex(Me.pnWait, 0)
        Me.pnWait.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbprtBlank As System.Windows.Forms.CheckBox
    Friend WithEvents btEmail As VelnoLia.crystalButton
    Friend WithEvents pnWait As System.Windows.Forms.Panel
    Friend WithEvents lblNoti As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
