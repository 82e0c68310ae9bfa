<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class POS영수증스캔
    Inherits System.Windows.Forms.Form

    'Form이 컴포넌트 목록을 정리하도록 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents bt입력 As crystalButton
    Friend WithEvents tb영수증스캔 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tb영수증스캔 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt입력 = New crystalButton
        Me.SuspendLayout()
        '
        'tb영수증스캔
        '
        Me.tb영수증스캔.BackColor = System.Drawing.Color.White
        Me.tb영수증스캔.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb영수증스캔.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb영수증스캔.Location = New System.Drawing.Point(26, 23)
        Me.tb영수증스캔.Name = "tb영수증스캔"
        Me.tb영수증스캔.Size = New System.Drawing.Size(149, 25)
        Me.tb영수증스캔.TabIndex = 0
        Me.tb영수증스캔.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'bt입력
        '
        Me.bt입력.AlignCenter = True
        Me.bt입력.BackColor = System.Drawing.Color.White
        Me.bt입력.BKColor = System.Drawing.Color.White
        Me.bt입력.BorderColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.bt입력.BottomGreadientColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.bt입력.CaptionText = "입력"
        Me.bt입력.CaptionTextBottom = ""
        Me.bt입력.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt입력.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt입력.FontBottom = Nothing
        Me.bt입력.ForeColor = System.Drawing.Color.Black
        Me.bt입력.ForeColorBottom = System.Drawing.Color.DimGray
        Me.bt입력.HColor = System.Drawing.Color.Chartreuse
        Me.bt입력.Location = New System.Drawing.Point(181, 19)
        Me.bt입력.Name = "bt입력"
        Me.bt입력.PlaySound = False
        Me.bt입력.RoundButton = True
        Me.bt입력.Size = New System.Drawing.Size(41, 32)
        Me.bt입력.SoundFile = "aaa.wav"
        Me.bt입력.TabIndex = 1
        Me.bt입력.TopGradientColor = System.Drawing.Color.White
        Me.bt입력.Value = ""
        '
        'POS영수증스캔
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 74)
        Me.Controls.Add(Me.bt입력)
        Me.Controls.Add(Me.tb영수증스캔)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "POS영수증스캔"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "POS영수증스캔"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
