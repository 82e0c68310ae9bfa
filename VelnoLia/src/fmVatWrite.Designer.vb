<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmVatWrite
    Inherits Form_Gray3D

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 폼 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows 폼 디자이너에 필요합니다.
    '수정하려면 Windows 폼 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.Panel1 = New System.Windows.Forms.Panel
Me.Label1 = New System.Windows.Forms.Label
Me.tbVatItemName = New ucTextBoxE
Me.btCancel = New VelnoLia.crystalButton
Me.btOk = New VelnoLia.crystalButton
Me.Panel2 = New System.Windows.Forms.Panel
Me.Label2 = New System.Windows.Forms.Label
Me.tbVatBigo = New ucTextBoxE
Me.Panel3 = New System.Windows.Forms.Panel
Me.Label4 = New System.Windows.Forms.Label
Me.rbBlank = New System.Windows.Forms.RadioButton
Me.rbYongsu = New System.Windows.Forms.RadioButton
Me.rbChunggu = New System.Windows.Forms.RadioButton
Me.Label3 = New System.Windows.Forms.Label
Me.Panel1.SuspendLayout()
Me.Panel2.SuspendLayout()
Me.Panel3.SuspendLayout()
Me.SuspendLayout()
'
'Panel1
'
Me.Panel1.BackColor = System.Drawing.Color.White
Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.Panel1.Controls.Add(Me.Label1)
Me.Panel1.Controls.Add(Me.tbVatItemName)
Me.Panel1.Location = New System.Drawing.Point(22, 23)
Me.Panel1.Name = "Panel1"
Me.Panel1.Size = New System.Drawing.Size(424, 46)
Me.Panel1.TabIndex = 0
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.Label1.Location = New System.Drawing.Point(9, 17)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(62, 12)
Me.Label1.TabIndex = 2
Me.Label1.Text = "품목 명 : "
'
'tbVatItemName
'
Me.tbVatItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.tbVatItemName.FocusedBackColor = System.Drawing.Color.GreenYellow
Me.tbVatItemName.FocusedFont = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.tbVatItemName.FocusedForeColor = System.Drawing.Color.Black
Me.tbVatItemName.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.tbVatItemName.ForeColor = System.Drawing.Color.DimGray
Me.tbVatItemName.ImeMode = System.Windows.Forms.ImeMode.Hangul
Me.tbVatItemName.Location = New System.Drawing.Point(80, 9)
Me.tbVatItemName.Name = "tbVatItemName"
Me.tbVatItemName.NormalFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.tbVatItemName.NumericOnly = False
Me.tbVatItemName.Size = New System.Drawing.Size(331, 26)
Me.tbVatItemName.TabIndex = 1
'
'btCancel
'
Me.btCancel.AlignCenter = True
Me.btCancel.BackColor = System.Drawing.Color.White
Me.btCancel.BKColor = System.Drawing.Color.White
Me.btCancel.BorderColor = System.Drawing.Color.DarkBlue
Me.btCancel.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
Me.btCancel.CaptionText = "취소"
Me.btCancel.CaptionTextBottom = "close"
Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
Me.btCancel.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.btCancel.FontBottom = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.btCancel.ForeColorBottom = System.Drawing.Color.DimGray
Me.btCancel.HColor = System.Drawing.Color.Lime
Me.btCancel.Location = New System.Drawing.Point(333, 132)
Me.btCancel.Name = "btCancel"
Me.btCancel.PlaySound = False
Me.btCancel.RoundButton = True
Me.btCancel.Size = New System.Drawing.Size(100, 47)
Me.btCancel.SoundFile = Nothing
Me.btCancel.TabIndex = 4
Me.btCancel.TopGradientColor = System.Drawing.Color.White
Me.btCancel.Value = ""
'
'btOk
'
Me.btOk.AlignCenter = True
Me.btOk.BackColor = System.Drawing.Color.White
Me.btOk.BKColor = System.Drawing.Color.White
Me.btOk.BorderColor = System.Drawing.Color.DarkBlue
Me.btOk.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
Me.btOk.CaptionText = "저장"
Me.btOk.CaptionTextBottom = "Save"
Me.btOk.Cursor = System.Windows.Forms.Cursors.Hand
Me.btOk.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.btOk.FontBottom = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.btOk.ForeColorBottom = System.Drawing.Color.DimGray
Me.btOk.HColor = System.Drawing.Color.Lime
Me.btOk.Location = New System.Drawing.Point(232, 132)
Me.btOk.Name = "btOk"
Me.btOk.PlaySound = False
Me.btOk.RoundButton = True
Me.btOk.Size = New System.Drawing.Size(100, 47)
Me.btOk.SoundFile = Nothing
Me.btOk.TabIndex = 3
Me.btOk.TopGradientColor = System.Drawing.Color.White
Me.btOk.Value = ""
'
'Panel2
'
Me.Panel2.BackColor = System.Drawing.Color.White
Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.Panel2.Controls.Add(Me.Label2)
Me.Panel2.Controls.Add(Me.tbVatBigo)
Me.Panel2.Location = New System.Drawing.Point(22, 75)
Me.Panel2.Name = "Panel2"
Me.Panel2.Size = New System.Drawing.Size(424, 46)
Me.Panel2.TabIndex = 3
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.Label2.Location = New System.Drawing.Point(9, 17)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(62, 12)
Me.Label2.TabIndex = 2
Me.Label2.Text = "적요 : "
'
'tbVatBigo
'
Me.tbVatBigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.tbVatBigo.FocusedBackColor = System.Drawing.Color.GreenYellow
Me.tbVatBigo.FocusedFont = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.tbVatBigo.FocusedForeColor = System.Drawing.Color.Black
Me.tbVatBigo.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.tbVatBigo.ForeColor = System.Drawing.Color.DimGray
Me.tbVatBigo.ImeMode = System.Windows.Forms.ImeMode.Hangul
Me.tbVatBigo.Location = New System.Drawing.Point(80, 9)
Me.tbVatBigo.Name = "tbVatBigo"
Me.tbVatBigo.NormalFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.tbVatBigo.NumericOnly = False
Me.tbVatBigo.Size = New System.Drawing.Size(331, 26)
Me.tbVatBigo.TabIndex = 2
'
'Panel3
'
Me.Panel3.BackColor = System.Drawing.Color.White
Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.Panel3.Controls.Add(Me.Label4)
Me.Panel3.Controls.Add(Me.rbBlank)
Me.Panel3.Controls.Add(Me.rbYongsu)
Me.Panel3.Controls.Add(Me.rbChunggu)
Me.Panel3.Controls.Add(Me.Label3)
Me.Panel3.Location = New System.Drawing.Point(22, 127)
Me.Panel3.Name = "Panel3"
Me.Panel3.Size = New System.Drawing.Size(194, 59)
Me.Panel3.TabIndex = 4
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.Location = New System.Drawing.Point(131, 24)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(54, 12)
Me.Label4.TabIndex = 6
Me.Label4.Text = "개 월)"
'
'rbBlank
'
Me.rbBlank.AutoSize = True
Me.rbBlank.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.rbBlank.ForeColor = System.Drawing.Color.MediumBlue
Me.rbBlank.Location = New System.Drawing.Point(78, 39)
Me.rbBlank.Name = "rbBlank"
Me.rbBlank.Size = New System.Drawing.Size(49, 16)
Me.rbBlank.TabIndex = 7
Me.rbBlank.Text = "공란"
Me.rbBlank.UseVisualStyleBackColor = True
'
'rbYongsu
'
Me.rbYongsu.AutoSize = True
Me.rbYongsu.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.rbYongsu.ForeColor = System.Drawing.Color.MediumBlue
Me.rbYongsu.Location = New System.Drawing.Point(78, 22)
Me.rbYongsu.Name = "rbYongsu"
Me.rbYongsu.Size = New System.Drawing.Size(49, 16)
Me.rbYongsu.TabIndex = 6
Me.rbYongsu.Text = "용수("
Me.rbYongsu.UseVisualStyleBackColor = True
'
'rbChunggu
'
Me.rbChunggu.AutoSize = True
Me.rbChunggu.Checked = True
Me.rbChunggu.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
Me.rbChunggu.ForeColor = System.Drawing.Color.MediumBlue
Me.rbChunggu.Location = New System.Drawing.Point(78, 5)
Me.rbChunggu.Name = "rbChunggu"
Me.rbChunggu.Size = New System.Drawing.Size(49, 16)
Me.rbChunggu.TabIndex = 5
Me.rbChunggu.TabStop = True
Me.rbChunggu.Text = "청구("
Me.rbChunggu.UseVisualStyleBackColor = True
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.Location = New System.Drawing.Point(10, 24)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(62, 12)
Me.Label3.TabIndex = 2
Me.Label3.Text = "·내 용 : "
'
'fmVatWrite
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
Me.BGColorGreen = False
Me.ClientSize = New System.Drawing.Size(465, 208)
Me.Controls.Add(Me.Panel3)
Me.Controls.Add(Me.Panel2)
Me.Controls.Add(Me.btCancel)
Me.Controls.Add(Me.btOk)
Me.Controls.Add(Me.Panel1)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
Me.Name = "fmVatWrite"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "부가세 적요 입력"
Me.Panel1.ResumeLayout(False)
Me.Panel1.PerformLayout()
Me.Panel2.ResumeLayout(False)
Me.Panel2.PerformLayout()
Me.Panel3.ResumeLayout(False)
Me.Panel3.PerformLayout()
Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btCancel As VelnoLia.crystalButton
    Friend WithEvents btOk As VelnoLia.crystalButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbVatItemName As ucTextBoxE
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbVatBigo As ucTextBoxE
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbBlank As System.Windows.Forms.RadioButton
    Friend WithEvents rbYongsu As System.Windows.Forms.RadioButton
    Friend WithEvents rbChunggu As System.Windows.Forms.RadioButton
End Class
