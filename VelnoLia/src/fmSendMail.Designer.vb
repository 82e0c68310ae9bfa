<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSendMail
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
        Me.btCancel = New System.Windows.Forms.Button
        Me.btSend = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNameTo = New System.Windows.Forms.Label
        Me.PnSending = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbSubject = New VelnoLia.ucTextBoxE
        Me.tbBody = New VelnoLia.ucTextBoxE
        Me.tbAddrFrom = New VelnoLia.ucTextBoxE
        Me.tbAddrTo = New VelnoLia.ucTextBoxE
        Me.tbNameFrom = New VelnoLia.ucTextBoxE
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbSave = New System.Windows.Forms.RadioButton
        Me.rbPrint = New System.Windows.Forms.RadioButton
        Me.PnSending.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.Color.CadetBlue
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.ForeColor = System.Drawing.Color.Cornsilk
        Me.btCancel.Location = New System.Drawing.Point(446, 346)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(97, 42)
        Me.btCancel.TabIndex = 7
        Me.btCancel.Text = "메일 보내지않음"
        Me.btCancel.UseVisualStyleBackColor = False
        '
        'btSend
        '
        Me.btSend.BackColor = System.Drawing.Color.CadetBlue
        Me.btSend.ForeColor = System.Drawing.Color.Cornsilk
        Me.btSend.Location = New System.Drawing.Point(349, 346)
        Me.btSend.Name = "btSend"
        Me.btSend.Size = New System.Drawing.Size(97, 42)
        Me.btSend.TabIndex = 6
        Me.btSend.Text = "메일 보내기"
        Me.btSend.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(277, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 51)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "보내는 사람"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 51)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "받는 사람"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNameTo
        '
        Me.lblNameTo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblNameTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNameTo.Font = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblNameTo.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblNameTo.Location = New System.Drawing.Point(58, 103)
        Me.lblNameTo.Name = "lblNameTo"
        Me.lblNameTo.Size = New System.Drawing.Size(220, 26)
        Me.lblNameTo.TabIndex = 29
        Me.lblNameTo.Text = "고객이름"
        Me.lblNameTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnSending
        '
        Me.PnSending.BackColor = System.Drawing.Color.LawnGreen
        Me.PnSending.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnSending.Controls.Add(Me.Label4)
        Me.PnSending.Controls.Add(Me.Label3)
        Me.PnSending.Location = New System.Drawing.Point(48, 182)
        Me.PnSending.Name = "PnSending"
        Me.PnSending.Size = New System.Drawing.Size(482, 72)
        Me.PnSending.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(63, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(353, 26)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "메일발송 중입니다."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(64, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(353, 26)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "잠시만 기다려 주십시오~!"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(12, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 154)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "내용"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(26, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(517, 12)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "병원에서 검사결과를 이메일로 발송하였습니다."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(12, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(531, 51)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "공문서가 아닌 일부 문서 또는 파일의 보안은 이메일 수신자 및 발신자에게 달려 있습니다. 문서의 보안에 유의하여 주세요." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "정상적으로 열리지 않" & _
            "으면 병원에서 발송한 소프트웨어가(DrNet.exe) PC에 설치되어 있는지 확인하여 주십시오."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Purple
        Me.Label9.Location = New System.Drawing.Point(12, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(531, 18)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "(자동검사관련 메모: )"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 26)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "제목"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbSubject
        '
        Me.tbSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSubject.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tbSubject.FocusedFont = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSubject.FocusedForeColor = System.Drawing.Color.Black
        Me.tbSubject.Font = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSubject.ForeColor = System.Drawing.Color.DimGray
        Me.tbSubject.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbSubject.Location = New System.Drawing.Point(58, 153)
        Me.tbSubject.Name = "tbSubject"
        Me.tbSubject.NormalFont = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSubject.NumericOnly = False
        Me.tbSubject.Size = New System.Drawing.Size(485, 26)
        Me.tbSubject.TabIndex = 4
        '
        'tbBody
        '
        Me.tbBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBody.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tbBody.FocusedFont = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBody.FocusedForeColor = System.Drawing.Color.Black
        Me.tbBody.Font = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBody.ForeColor = System.Drawing.Color.DimGray
        Me.tbBody.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbBody.Location = New System.Drawing.Point(58, 178)
        Me.tbBody.Multiline = True
        Me.tbBody.Name = "tbBody"
        Me.tbBody.NormalFont = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBody.NumericOnly = False
        Me.tbBody.Size = New System.Drawing.Size(485, 154)
        Me.tbBody.TabIndex = 5
        '
        'tbAddrFrom
        '
        Me.tbAddrFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddrFrom.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tbAddrFrom.FocusedFont = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbAddrFrom.FocusedForeColor = System.Drawing.Color.Black
        Me.tbAddrFrom.Font = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbAddrFrom.ForeColor = System.Drawing.Color.DimGray
        Me.tbAddrFrom.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.tbAddrFrom.Location = New System.Drawing.Point(323, 128)
        Me.tbAddrFrom.Name = "tbAddrFrom"
        Me.tbAddrFrom.NormalFont = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbAddrFrom.NumericOnly = False
        Me.tbAddrFrom.Size = New System.Drawing.Size(220, 26)
        Me.tbAddrFrom.TabIndex = 3
        '
        'tbAddrTo
        '
        Me.tbAddrTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddrTo.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tbAddrTo.FocusedFont = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbAddrTo.FocusedForeColor = System.Drawing.Color.Black
        Me.tbAddrTo.Font = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbAddrTo.ForeColor = System.Drawing.Color.DimGray
        Me.tbAddrTo.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.tbAddrTo.Location = New System.Drawing.Point(58, 128)
        Me.tbAddrTo.Name = "tbAddrTo"
        Me.tbAddrTo.NormalFont = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbAddrTo.NumericOnly = False
        Me.tbAddrTo.Size = New System.Drawing.Size(220, 26)
        Me.tbAddrTo.TabIndex = 1
        '
        'tbNameFrom
        '
        Me.tbNameFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNameFrom.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tbNameFrom.FocusedFont = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbNameFrom.FocusedForeColor = System.Drawing.Color.Black
        Me.tbNameFrom.Font = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbNameFrom.ForeColor = System.Drawing.Color.DimGray
        Me.tbNameFrom.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbNameFrom.Location = New System.Drawing.Point(323, 103)
        Me.tbNameFrom.Name = "tbNameFrom"
        Me.tbNameFrom.NormalFont = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbNameFrom.NumericOnly = False
        Me.tbNameFrom.Size = New System.Drawing.Size(220, 26)
        Me.tbNameFrom.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbSave)
        Me.GroupBox1.Controls.Add(Me.rbPrint)
        Me.GroupBox1.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 346)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(318, 40)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "기존문서 처리방법"
        '
        'rbSave
        '
        Me.rbSave.AutoSize = True
        Me.rbSave.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rbSave.Location = New System.Drawing.Point(161, 17)
        Me.rbSave.Name = "rbSave"
        Me.rbSave.Size = New System.Drawing.Size(134, 16)
        Me.rbSave.TabIndex = 7
        Me.rbSave.Text = "저장 및 기존문서 덮어씀"
        Me.rbSave.UseVisualStyleBackColor = True
        '
        'rbPrint
        '
        Me.rbPrint.AutoSize = True
        Me.rbPrint.Checked = True
        Me.rbPrint.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rbPrint.Location = New System.Drawing.Point(32, 17)
        Me.rbPrint.Name = "rbPrint"
        Me.rbPrint.Size = New System.Drawing.Size(123, 16)
        Me.rbPrint.TabIndex = 6
        Me.rbPrint.TabStop = True
        Me.rbPrint.Text = "인쇄 및 바로 전송"
        Me.rbPrint.UseVisualStyleBackColor = True
        '
        'fmSendMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ClientSize = New System.Drawing.Size(554, 397)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tbNameFrom)
        Me.Controls.Add(Me.tbSubject)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PnSending)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbBody)
        Me.Controls.Add(Me.tbAddrFrom)
        Me.Controls.Add(Me.tbAddrTo)
        Me.Controls.Add(Me.lblNameTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btSend)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fmSendMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dr.Net@ 메일서비스"
        Me.PnSending.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btSend As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNameTo As System.Windows.Forms.Label
    Friend WithEvents PnSending As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbAddrTo As VelnoLia.ucTextBoxE
    Friend WithEvents tbAddrFrom As VelnoLia.ucTextBoxE
    Friend WithEvents tbBody As VelnoLia.ucTextBoxE
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbSubject As VelnoLia.ucTextBoxE
    Friend WithEvents tbNameFrom As VelnoLia.ucTextBoxE
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSave As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrint As System.Windows.Forms.RadioButton
End Class
