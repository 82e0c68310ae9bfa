<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class test_Form1
    Inherits VelnoLia.ucMain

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

    'Windows Form 디자이너에 필요한 메서드입니다.
    '이 메서드는 코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UcPanelTitleV1 = New VelnoLia.ucPanelTitleV
        Me.UcPanelTitleH1 = New VelnoLia.ucPanelTitleH
        Me.CrystalButton1 = New VelnoLia.crystalButton
        Me.SuspendLayout()
        '
        'UcPanelTitleV1
        '
        Me.UcPanelTitleV1.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Main_Green
        Me.UcPanelTitleV1.Location = New System.Drawing.Point(40, 86)
        Me.UcPanelTitleV1.Name = "UcPanelTitleV1"
        Me.UcPanelTitleV1.Size = New System.Drawing.Size(193, 71)
        Me.UcPanelTitleV1.TabIndex = 0
        Me.UcPanelTitleV1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleV1.TitleFont = New System.Drawing.Font("Ta먼한체B", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleV1.TitleHeight = 30
        Me.UcPanelTitleV1.TitleText = "좌측 화면(V)"
        '
        'UcPanelTitleH1
        '
        Me.UcPanelTitleH1.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Main_Blue
        Me.UcPanelTitleH1.Location = New System.Drawing.Point(42, 174)
        Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
        Me.UcPanelTitleH1.Size = New System.Drawing.Size(191, 44)
        Me.UcPanelTitleH1.TabIndex = 1
        Me.UcPanelTitleH1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleH1.TitleCenter = False
        Me.UcPanelTitleH1.TitleFont = New System.Drawing.Font("Ta먼한체B", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH1.TitleText = "환자정보(H)"
        Me.UcPanelTitleH1.TitleWidth = 70
        '
        'CrystalButton1
        '
        Me.CrystalButton1.AlignCenter = True
        Me.CrystalButton1.BackColor = System.Drawing.Color.White
        Me.CrystalButton1.BKColor = System.Drawing.Color.White
        Me.CrystalButton1.BorderColor = System.Drawing.Color.DarkBlue
        Me.CrystalButton1.BottomGreadientColor = System.Drawing.Color.CornflowerBlue
        Me.CrystalButton1.CaptionText = ""
        Me.CrystalButton1.CaptionTextBottom = ""
        Me.CrystalButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalButton1.Font = New System.Drawing.Font("Ta먼한체B", 10.0!)
        Me.CrystalButton1.FontBottom = New System.Drawing.Font("Ta먼한체B", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.CrystalButton1.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.CrystalButton1.HColor = System.Drawing.Color.DodgerBlue
        Me.CrystalButton1.Location = New System.Drawing.Point(272, 95)
        Me.CrystalButton1.Name = "CrystalButton1"
        Me.CrystalButton1.PlaySound = False
        Me.CrystalButton1.RoundButton = True
        Me.CrystalButton1.Size = New System.Drawing.Size(91, 48)
        Me.CrystalButton1.SoundFile = "C:\WINDOWS\Media\Start.wav"
        Me.CrystalButton1.TabIndex = 2
        Me.CrystalButton1.TopGradientColor = System.Drawing.Color.White
        Me.CrystalButton1.Value = ""
        '
        'test_Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 304)
        Me.Controls.Add(Me.CrystalButton1)
        Me.Controls.Add(Me.UcPanelTitleH1)
        Me.Controls.Add(Me.UcPanelTitleV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Height_Footer = 30
        Me.Name = "test_Form1"
        Me.Text = "안녕??"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents UcPanelTitleV1 As VelnoLia.ucPanelTitleV
    Friend WithEvents UcPanelTitleH1 As VelnoLia.ucPanelTitleH
    Friend WithEvents CrystalButton1 As VelnoLia.crystalButton
End Class
