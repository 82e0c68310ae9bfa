<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PicEdit
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.bturl입력 = New System.Windows.Forms.Button
        Me.tb위치 = New System.Windows.Forms.TextBox
        Me.bt사진삭제 = New System.Windows.Forms.Button
        Me.bt사진확대 = New System.Windows.Forms.Button
        Me.bt사진찾기 = New System.Windows.Forms.Button
        Me.pb품목사진 = New System.Windows.Forms.PictureBox
        CType(Me.pb품목사진, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bturl입력
        '
        Me.bturl입력.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bturl입력.BackColor = System.Drawing.Color.Transparent
        Me.bturl입력.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bturl입력.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.bturl입력.Location = New System.Drawing.Point(154, 29)
        Me.bturl입력.Name = StringVault.Table.GetText(2986192)
        Me.bturl입력.Size = New System.Drawing.Size(70, 23)
        Me.bturl입력.TabIndex = 165
        Me.bturl입력.TabStop = False
        Me.bturl입력.Text = StringVault.Table.GetText(2986210)
        Me.bturl입력.UseVisualStyleBackColor = False
        '
        'tb위치
        '
        Me.tb위치.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb위치.Font = New System.Drawing.Font(StringVault.Table.GetText(2986224), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb위치.Location = New System.Drawing.Point(-2, 174)
        Me.tb위치.Multiline = True
        Me.tb위치.Name = StringVault.Table.GetText(2986234)
        Me.tb위치.ReadOnly = True
        Me.tb위치.Size = New System.Drawing.Size(232, 33)
        Me.tb위치.TabIndex = 160
        Me.tb위치.Text = StringVault.Table.GetText(2986246)
        '
        'bt사진삭제
        '
        Me.bt사진삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt사진삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt사진삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt사진삭제.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.bt사진삭제.Location = New System.Drawing.Point(154, 88)
        Me.bt사진삭제.Name = StringVault.Table.GetText(2986266)
        Me.bt사진삭제.Size = New System.Drawing.Size(70, 23)
        Me.bt사진삭제.TabIndex = 164
        Me.bt사진삭제.TabStop = False
        Me.bt사진삭제.Text = StringVault.Table.GetText(2986282)
        Me.bt사진삭제.UseVisualStyleBackColor = False
        '
        'bt사진확대
        '
        Me.bt사진확대.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt사진확대.BackColor = System.Drawing.Color.Transparent
        Me.bt사진확대.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt사진확대.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.bt사진확대.Location = New System.Drawing.Point(154, 59)
        Me.bt사진확대.Name = StringVault.Table.GetText(2986294)
        Me.bt사진확대.Size = New System.Drawing.Size(70, 23)
        Me.bt사진확대.TabIndex = 161
        Me.bt사진확대.TabStop = False
        Me.bt사진확대.Text = StringVault.Table.GetText(2986310)
        Me.bt사진확대.UseVisualStyleBackColor = False
        '
        'bt사진찾기
        '
        Me.bt사진찾기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt사진찾기.BackColor = System.Drawing.Color.Transparent
        Me.bt사진찾기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt사진찾기.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.bt사진찾기.Location = New System.Drawing.Point(154, 1)
        Me.bt사진찾기.Name = StringVault.Table.GetText(2986322)
        Me.bt사진찾기.Size = New System.Drawing.Size(70, 23)
        Me.bt사진찾기.TabIndex = 162
        Me.bt사진찾기.TabStop = False
        Me.bt사진찾기.Text = StringVault.Table.GetText(2986338)
        Me.bt사진찾기.UseVisualStyleBackColor = False
        '
        'pb품목사진
        '
        Me.pb품목사진.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb품목사진.BackColor = System.Drawing.Color.Transparent
        Me.pb품목사진.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb품목사진.Location = New System.Drawing.Point(-2, 0)
        Me.pb품목사진.Name = StringVault.Table.GetText(2986350)
        Me.pb품목사진.Size = New System.Drawing.Size(148, 168)
        Me.pb품목사진.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb품목사진.TabIndex = 163
        Me.pb품목사진.TabStop = False
        '
        'PicEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 208)
        Me.Controls.Add(Me.bturl입력)
        Me.Controls.Add(Me.tb위치)
        Me.Controls.Add(Me.bt사진삭제)
        Me.Controls.Add(Me.bt사진확대)
        Me.Controls.Add(Me.bt사진찾기)
        Me.Controls.Add(Me.pb품목사진)
        Me.MinimizeBox = False
        Me.Name = StringVault.Table.GetText(2986366)
        Me.Text = StringVault.Table.GetText(2986384)
        CType(Me.pb품목사진, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bturl입력 As System.Windows.Forms.Button
    Friend WithEvents tb위치 As System.Windows.Forms.TextBox
    Friend WithEvents bt사진삭제 As System.Windows.Forms.Button
    Friend WithEvents bt사진확대 As System.Windows.Forms.Button
    Friend WithEvents bt사진찾기 As System.Windows.Forms.Button
    Friend WithEvents pb품목사진 As System.Windows.Forms.PictureBox
#End Region

End Class
