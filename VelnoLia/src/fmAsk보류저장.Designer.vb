<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAsk보류저장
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
        If Not acVBHelper.enOkNhWuVuCNOPbMVj.e6EgGHlmH(5284) Then : Exit Sub : End If
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTotEa = New System.Windows.Forms.Label
        Me.lblTotGum = New System.Windows.Forms.Label
        Me.lblCust = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTitleSujuEa = New System.Windows.Forms.Label
        Me.lblTitleSujuGum = New System.Windows.Forms.Label
        Me.ck내역인쇄 = New System.Windows.Forms.CheckBox
        Me.ck인쇄보관용 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(324, 166)
        Me.Label4.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043906)
        Me.Label4.Size = New System.Drawing.Size(19, 12)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043922)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(324, 135)
        Me.Label3.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043930)
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043946)
        '
        'lblTotEa
        '
        Me.lblTotEa.BackColor = System.Drawing.Color.White
        Me.lblTotEa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotEa.Font = New System.Drawing.Font(acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043952), 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotEa.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTotEa.Location = New System.Drawing.Point(274, 152)
        Me.lblTotEa.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043966)
        Me.lblTotEa.Size = New System.Drawing.Size(53, 31)
        Me.lblTotEa.TabIndex = 19
        Me.lblTotEa.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043986)
        Me.lblTotEa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotGum
        '
        Me.lblTotGum.BackColor = System.Drawing.Color.White
        Me.lblTotGum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotGum.Font = New System.Drawing.Font(acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043994), 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotGum.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTotGum.Location = New System.Drawing.Point(218, 121)
        Me.lblTotGum.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044008)
        Me.lblTotGum.Size = New System.Drawing.Size(109, 31)
        Me.lblTotGum.TabIndex = 18
        Me.lblTotGum.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044030)
        Me.lblTotGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCust
        '
        Me.lblCust.BackColor = System.Drawing.Color.White
        Me.lblCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCust.Font = New System.Drawing.Font(acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044048), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblCust.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCust.Location = New System.Drawing.Point(116, 64)
        Me.lblCust.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044056)
        Me.lblCust.Size = New System.Drawing.Size(231, 63)
        Me.lblCust.TabIndex = 17
        Me.lblCust.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044074)
        Me.lblCust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font(acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044084), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 80)
        Me.Label2.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044092)
        Me.Label2.Size = New System.Drawing.Size(90, 31)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044108)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleSujuEa
        '
        Me.lblTitleSujuEa.BackColor = System.Drawing.Color.White
        Me.lblTitleSujuEa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitleSujuEa.Font = New System.Drawing.Font(acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044118), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitleSujuEa.Location = New System.Drawing.Point(126, 152)
        Me.lblTitleSujuEa.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044126)
        Me.lblTitleSujuEa.Size = New System.Drawing.Size(90, 31)
        Me.lblTitleSujuEa.TabIndex = 15
        Me.lblTitleSujuEa.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044158)
        Me.lblTitleSujuEa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleSujuGum
        '
        Me.lblTitleSujuGum.BackColor = System.Drawing.Color.White
        Me.lblTitleSujuGum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitleSujuGum.Font = New System.Drawing.Font(acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044170), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitleSujuGum.Location = New System.Drawing.Point(126, 121)
        Me.lblTitleSujuGum.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044178)
        Me.lblTitleSujuGum.Size = New System.Drawing.Size(90, 31)
        Me.lblTitleSujuGum.TabIndex = 14
        Me.lblTitleSujuGum.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044212)
        Me.lblTitleSujuGum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ck내역인쇄
        '
        Me.ck내역인쇄.AutoSize = True
        Me.ck내역인쇄.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ck내역인쇄.Font = New System.Drawing.Font(acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044224), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck내역인쇄.Location = New System.Drawing.Point(375, 21)
        Me.ck내역인쇄.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044232)
        Me.ck내역인쇄.Size = New System.Drawing.Size(81, 16)
        Me.ck내역인쇄.TabIndex = 22
        Me.ck내역인쇄.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044248)
        Me.ck내역인쇄.UseVisualStyleBackColor = False
        '
        'ck인쇄보관용
        '
        Me.ck인쇄보관용.AutoSize = True
        Me.ck인쇄보관용.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ck인쇄보관용.Location = New System.Drawing.Point(395, 39)
        Me.ck인쇄보관용.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044262)
        Me.ck인쇄보관용.Size = New System.Drawing.Size(60, 16)
        Me.ck인쇄보관용.TabIndex = 23
        Me.ck인쇄보관용.Text = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044280)
        Me.ck인쇄보관용.UseVisualStyleBackColor = False
        Me.ck인쇄보관용.Visible = False
        '
        'fmAsk보류저장
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(474, 202)
        Me.Controls.Add(Me.ck인쇄보관용)
        Me.Controls.Add(Me.ck내역인쇄)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTotEa)
        Me.Controls.Add(Me.lblTotGum)
        Me.Controls.Add(Me.lblCust)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTitleSujuEa)
        Me.Controls.Add(Me.lblTitleSujuGum)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044290)
        Me.Controls.SetChildIndex(Me.lblTitleSujuGum, 0)
        Me.Controls.SetChildIndex(Me.lblTitleSujuEa, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.lblCust, 0)
        Me.Controls.SetChildIndex(Me.lblTotGum, 0)
        Me.Controls.SetChildIndex(Me.lblTotEa, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.ck내역인쇄, 0)
        Me.Controls.SetChildIndex(Me.ck인쇄보관용, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotEa As System.Windows.Forms.Label
    Friend WithEvents lblTotGum As System.Windows.Forms.Label
    Friend WithEvents lblCust As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTitleSujuEa As System.Windows.Forms.Label
    Friend WithEvents lblTitleSujuGum As System.Windows.Forms.Label
    Friend WithEvents ck내역인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck인쇄보관용 As System.Windows.Forms.CheckBox

End Class
