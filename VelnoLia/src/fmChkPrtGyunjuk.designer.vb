<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmChkPrtGyunjuk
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmChkPrtGyunjuk))
        Me.btPreview = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btCancel = New System.Windows.Forms.Button
        Me.btPrint = New System.Windows.Forms.Button
        Me.lnkMemo = New System.Windows.Forms.LinkLabel
        Me.cbPrtKjMemo = New System.Windows.Forms.CheckBox
        Me.tbKjMemo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbDangaKj = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btPreview
        '
        Me.btPreview.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.btPreview.ForeColor = System.Drawing.Color.White
        Me.btPreview.Location = New System.Drawing.Point(399, 187)
        Me.btPreview.Name = ""
        Me.btPreview.Size = New System.Drawing.Size(97, 36)
        Me.btPreview.TabIndex = 22
        Me.btPreview.Text = ""
        Me.btPreview.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(399, 11)
        Me.PictureBox1.Name = ""
        Me.PictureBox1.Size = New System.Drawing.Size(96, 84)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.btCancel.ForeColor = System.Drawing.Color.White
        Me.btCancel.Location = New System.Drawing.Point(399, 223)
        Me.btCancel.Name = ""
        Me.btCancel.Size = New System.Drawing.Size(97, 36)
        Me.btCancel.TabIndex = 20
        Me.btCancel.Text = ""
        Me.btCancel.UseVisualStyleBackColor = False
        '
        'btPrint
        '
        Me.btPrint.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.btPrint.ForeColor = System.Drawing.Color.White
        Me.btPrint.Location = New System.Drawing.Point(399, 151)
        Me.btPrint.Name = ""
        Me.btPrint.Size = New System.Drawing.Size(97, 36)
        Me.btPrint.TabIndex = 19
        Me.btPrint.Text = ""
        Me.btPrint.UseVisualStyleBackColor = False
        '
        'lnkMemo
        '
        Me.lnkMemo.AutoSize = True
        Me.lnkMemo.Location = New System.Drawing.Point(304, 9)
        Me.lnkMemo.Name = ""
        Me.lnkMemo.Size = New System.Drawing.Size(81, 12)
        Me.lnkMemo.TabIndex = 23
        Me.lnkMemo.TabStop = True
        Me.lnkMemo.Text = ""
        '
        'cbPrtKjMemo
        '
        Me.cbPrtKjMemo.AutoSize = True
        Me.cbPrtKjMemo.Checked = True
        Me.cbPrtKjMemo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrtKjMemo.Location = New System.Drawing.Point(193, 7)
        Me.cbPrtKjMemo.Name = ""
        Me.cbPrtKjMemo.Size = New System.Drawing.Size(104, 16)
        Me.cbPrtKjMemo.TabIndex = 24
        Me.cbPrtKjMemo.Text = ""
        Me.cbPrtKjMemo.UseVisualStyleBackColor = True
        '
        'tbKjMemo
        '
        Me.tbKjMemo.BackColor = System.Drawing.Color.LightYellow
        Me.tbKjMemo.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbKjMemo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tbKjMemo.Location = New System.Drawing.Point(12, 24)
        Me.tbKjMemo.Multiline = True
        Me.tbKjMemo.Name = ""
        Me.tbKjMemo.ReadOnly = True
        Me.tbKjMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbKjMemo.Size = New System.Drawing.Size(372, 232)
        Me.tbKjMemo.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(98, 12)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = ""
        '
        'cbDangaKj
        '
        Me.cbDangaKj.AutoSize = True
        Me.cbDangaKj.Location = New System.Drawing.Point(410, 100)
        Me.cbDangaKj.Name = ""
        Me.cbDangaKj.Size = New System.Drawing.Size(76, 16)
        Me.cbDangaKj.TabIndex = 30
        Me.cbDangaKj.Text = ""
        Me.cbDangaKj.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(436, 122)
        Me.Button1.Name = ""
        Me.Button1.Size = New System.Drawing.Size(22, 23)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = ""
        Me.Button1.UseVisualStyleBackColor = True
        '
        'fmChkPrtGyunjuk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(508, 268)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cbDangaKj)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbKjMemo)
        Me.Controls.Add(Me.cbPrtKjMemo)
        Me.Controls.Add(Me.lnkMemo)
        Me.Controls.Add(Me.btPreview)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btPreview As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents lnkMemo As System.Windows.Forms.LinkLabel
    Friend WithEvents cbPrtKjMemo As System.Windows.Forms.CheckBox
    Friend WithEvents tbKjMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbDangaKj As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
