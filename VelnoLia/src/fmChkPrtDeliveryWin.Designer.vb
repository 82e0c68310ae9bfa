<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmChkPrtDeliveryWin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmChkPrtDeliveryWin))
        Me.btPreview = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btCancel = New System.Windows.Forms.Button
        Me.btPrint = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbIncReciept = New System.Windows.Forms.CheckBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btPreview
        '
        Me.btPreview.Location = New System.Drawing.Point(225, 48)
        Me.btPreview.Name = "btPreview"
        Me.btPreview.Size = New System.Drawing.Size(75, 23)
        Me.btPreview.TabIndex = 30
        Me.btPreview.Text = "미리보기(&P)"
        Me.btPreview.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(17, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(112, 104)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 29
        Me.PictureBox1.TabStop = False
        '
        'btCancel
        '
        Me.btCancel.Location = New System.Drawing.Point(225, 77)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 35)
        Me.btCancel.TabIndex = 28
        Me.btCancel.Text = "취소(&C)"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'btPrint
        '
        Me.btPrint.Location = New System.Drawing.Point(144, 77)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(75, 35)
        Me.btPrint.TabIndex = 27
        Me.btPrint.Text = "출력(&P)"
        Me.btPrint.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(153, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 12)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "명세서를 출력하시겠습니까?"
        '
        'cbIncReciept
        '
        Me.cbIncReciept.AutoSize = True
        Me.cbIncReciept.Location = New System.Drawing.Point(212, 27)
        Me.cbIncReciept.Name = "cbIncReciept"
        Me.cbIncReciept.Size = New System.Drawing.Size(88, 16)
        Me.cbIncReciept.TabIndex = 31
        Me.cbIncReciept.Text = "영수증 인자"
        Me.cbIncReciept.UseVisualStyleBackColor = True
        '
        'fmChkPrtDeliveryWin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 129)
        Me.Controls.Add(Me.cbIncReciept)
        Me.Controls.Add(Me.btPreview)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btPrint)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fmChkPrtDeliveryWin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "출력확인"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btPreview As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbIncReciept As System.Windows.Forms.CheckBox
End Class
