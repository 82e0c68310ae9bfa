Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmChkPrtGurae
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
    '다른 속성 창의 속성을 만드는 중에 Windows Form 디자이너를 사용하여 수정할 수 있습니다.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmChkPrtGurae))
        Me.btPreview = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.btPrint = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cbGuraeFrom = New System.Windows.Forms.CheckBox
        Me.cbGuraeTo = New System.Windows.Forms.CheckBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btPreview
        '
        Me.btPreview.Location = New System.Drawing.Point(201, 41)
        Me.btPreview.Name = "btPreview"
        Me.btPreview.Size = New System.Drawing.Size(75, 36)
        Me.btPreview.TabIndex = 15
        Me.btPreview.Text = "미리보기"
        Me.btPreview.UseVisualStyleBackColor = True
        '
        'btCancel
        '
        Me.btCancel.Location = New System.Drawing.Point(201, 83)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 38)
        Me.btCancel.TabIndex = 10
        Me.btCancel.Text = "취소(ESC)"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'btPrint
        '
        Me.btPrint.Location = New System.Drawing.Point(120, 41)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(75, 80)
        Me.btPrint.TabIndex = 9
        Me.btPrint.Text = "표준퇴원확인서 계속출력(Enter)"
        Me.btPrint.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(121, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "연속출력 확인사항"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'cbGuraeFrom
        '
        Me.cbGuraeFrom.AutoSize = True
        Me.cbGuraeFrom.Location = New System.Drawing.Point(12, 88)
        Me.cbGuraeFrom.Name = "cbGuraeFrom"
        Me.cbGuraeFrom.Size = New System.Drawing.Size(96, 16)
        Me.cbGuraeFrom.TabIndex = 16
        Me.cbGuraeFrom.Text = "보건복지부장  직  인"
        Me.cbGuraeFrom.UseVisualStyleBackColor = True
        '
        'cbGuraeTo
        '
        Me.cbGuraeTo.AutoSize = True
        Me.cbGuraeTo.Location = New System.Drawing.Point(12, 105)
        Me.cbGuraeTo.Name = "cbGuraeTo"
        Me.cbGuraeTo.Size = New System.Drawing.Size(72, 16)
        Me.cbGuraeTo.TabIndex = 17
        Me.cbGuraeTo.Text = "의료기관직인"
        Me.cbGuraeTo.UseVisualStyleBackColor = True
        '
        'fmChkPrtGurae
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 133)
        Me.Controls.Add(Me.cbGuraeTo)
        Me.Controls.Add(Me.cbGuraeFrom)
        Me.Controls.Add(Me.btPreview)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btPrint)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fmChkPrtGurae"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "계속출력안내"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btPreview As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbGuraeFrom As System.Windows.Forms.CheckBox
    Friend WithEvents cbGuraeTo As System.Windows.Forms.CheckBox
End Class
