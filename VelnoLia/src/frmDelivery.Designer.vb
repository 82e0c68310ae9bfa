<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDelivery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDelivery))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbToTel = New System.Windows.Forms.TextBox
        Me.tbToJuso2 = New System.Windows.Forms.TextBox
        Me.tbToJuso = New System.Windows.Forms.TextBox
        Me.tbToCompany = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tbTelD = New System.Windows.Forms.TextBox
        Me.tbJusoD = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbCompanyD = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tbDvCost = New System.Windows.Forms.TextBox
        Me.tbDvTel = New System.Windows.Forms.TextBox
        Me.tbDvComp = New System.Windows.Forms.TextBox
        Me.rbDvKind2 = New System.Windows.Forms.RadioButton
        Me.rbDvKind1 = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cbDvPrtKeep = New System.Windows.Forms.CheckBox
        Me.cbDvPrtList = New System.Windows.Forms.CheckBox
        Me.cbDvPrtGum = New System.Windows.Forms.CheckBox
        Me.cbDvPrtDetail = New System.Windows.Forms.CheckBox
        Me.btPrint = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.tbDvPrtMemo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbToTel)
        Me.GroupBox1.Controls.Add(Me.tbToJuso2)
        Me.GroupBox1.Controls.Add(Me.tbToJuso)
        Me.GroupBox1.Controls.Add(Me.tbToCompany)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(379, 117)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "받는 사람"
        '
        'tbToTel
        '
        Me.tbToTel.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbToTel.Location = New System.Drawing.Point(82, 84)
        Me.tbToTel.Name = "tbToTel"
        Me.tbToTel.Size = New System.Drawing.Size(284, 21)
        Me.tbToTel.TabIndex = 4
        '
        'tbToJuso2
        '
        Me.tbToJuso2.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbToJuso2.Location = New System.Drawing.Point(82, 62)
        Me.tbToJuso2.Name = "tbToJuso2"
        Me.tbToJuso2.Size = New System.Drawing.Size(284, 21)
        Me.tbToJuso2.TabIndex = 3
        '
        'tbToJuso
        '
        Me.tbToJuso.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbToJuso.Location = New System.Drawing.Point(82, 40)
        Me.tbToJuso.Name = "tbToJuso"
        Me.tbToJuso.Size = New System.Drawing.Size(284, 21)
        Me.tbToJuso.TabIndex = 2
        '
        'tbToCompany
        '
        Me.tbToCompany.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbToCompany.Location = New System.Drawing.Point(82, 18)
        Me.tbToCompany.Name = "tbToCompany"
        Me.tbToCompany.Size = New System.Drawing.Size(284, 21)
        Me.tbToCompany.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 12)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "전화번호"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "주소"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "주소"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 12)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "업체명(상호)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbTelD)
        Me.GroupBox2.Controls.Add(Me.tbJusoD)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.tbCompanyD)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 142)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(379, 103)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "보내는 사람"
        '
        'tbTelD
        '
        Me.tbTelD.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbTelD.Location = New System.Drawing.Point(82, 66)
        Me.tbTelD.Name = "tbTelD"
        Me.tbTelD.Size = New System.Drawing.Size(282, 21)
        Me.tbTelD.TabIndex = 7
        '
        'tbJusoD
        '
        Me.tbJusoD.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJusoD.Location = New System.Drawing.Point(82, 44)
        Me.tbJusoD.Name = "tbJusoD"
        Me.tbJusoD.Size = New System.Drawing.Size(282, 21)
        Me.tbJusoD.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 12)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "전화번호"
        '
        'tbCompanyD
        '
        Me.tbCompanyD.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbCompanyD.Location = New System.Drawing.Point(82, 21)
        Me.tbCompanyD.Name = "tbCompanyD"
        Me.tbCompanyD.Size = New System.Drawing.Size(282, 21)
        Me.tbCompanyD.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "주소"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 12)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "업체명(상호)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tbDvCost)
        Me.GroupBox3.Controls.Add(Me.tbDvTel)
        Me.GroupBox3.Controls.Add(Me.tbDvComp)
        Me.GroupBox3.Controls.Add(Me.rbDvKind2)
        Me.GroupBox3.Controls.Add(Me.rbDvKind1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(400, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(234, 91)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "배송요청 사항"
        '
        'tbDvCost
        '
        Me.tbDvCost.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbDvCost.Location = New System.Drawing.Point(65, 63)
        Me.tbDvCost.Name = "tbDvCost"
        Me.tbDvCost.Size = New System.Drawing.Size(53, 21)
        Me.tbDvCost.TabIndex = 10
        '
        'tbDvTel
        '
        Me.tbDvTel.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbDvTel.Location = New System.Drawing.Point(65, 41)
        Me.tbDvTel.Name = "tbDvTel"
        Me.tbDvTel.Size = New System.Drawing.Size(159, 21)
        Me.tbDvTel.TabIndex = 9
        '
        'tbDvComp
        '
        Me.tbDvComp.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbDvComp.Location = New System.Drawing.Point(65, 19)
        Me.tbDvComp.Name = "tbDvComp"
        Me.tbDvComp.Size = New System.Drawing.Size(159, 21)
        Me.tbDvComp.TabIndex = 8
        '
        'rbDvKind2
        '
        Me.rbDvKind2.AutoSize = True
        Me.rbDvKind2.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rbDvKind2.Location = New System.Drawing.Point(178, 66)
        Me.rbDvKind2.Name = "rbDvKind2"
        Me.rbDvKind2.Size = New System.Drawing.Size(47, 16)
        Me.rbDvKind2.TabIndex = 13
        Me.rbDvKind2.Text = "현착"
        Me.rbDvKind2.UseVisualStyleBackColor = True
        '
        'rbDvKind1
        '
        Me.rbDvKind1.AutoSize = True
        Me.rbDvKind1.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rbDvKind1.Location = New System.Drawing.Point(131, 66)
        Me.rbDvKind1.Name = "rbDvKind1"
        Me.rbDvKind1.Size = New System.Drawing.Size(47, 16)
        Me.rbDvKind1.TabIndex = 12
        Me.rbDvKind1.Text = "후착"
        Me.rbDvKind1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "종류"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 12)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "전화번호"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "요청업체"
        '
        'cbDvPrtKeep
        '
        Me.cbDvPrtKeep.AutoSize = True
        Me.cbDvPrtKeep.Location = New System.Drawing.Point(410, 194)
        Me.cbDvPrtKeep.Name = "cbDvPrtKeep"
        Me.cbDvPrtKeep.Size = New System.Drawing.Size(88, 16)
        Me.cbDvPrtKeep.TabIndex = 14
        Me.cbDvPrtKeep.TabStop = False
        Me.cbDvPrtKeep.Text = "미니프린터"
        Me.cbDvPrtKeep.UseVisualStyleBackColor = True
        '
        'cbDvPrtList
        '
        Me.cbDvPrtList.AutoSize = True
        Me.cbDvPrtList.Location = New System.Drawing.Point(410, 211)
        Me.cbDvPrtList.Name = "cbDvPrtList"
        Me.cbDvPrtList.Size = New System.Drawing.Size(178, 16)
        Me.cbDvPrtList.TabIndex = 15
        Me.cbDvPrtList.TabStop = False
        Me.cbDvPrtList.Text = "배송업무 인쇄(신청서)"
        Me.cbDvPrtList.UseVisualStyleBackColor = True
        '
        'cbDvPrtGum
        '
        Me.cbDvPrtGum.AutoSize = True
        Me.cbDvPrtGum.Location = New System.Drawing.Point(534, 194)
        Me.cbDvPrtGum.Name = "cbDvPrtGum"
        Me.cbDvPrtGum.Size = New System.Drawing.Size(96, 16)
        Me.cbDvPrtGum.TabIndex = 16
        Me.cbDvPrtGum.TabStop = False
        Me.cbDvPrtGum.Text = "일반프린터"
        Me.cbDvPrtGum.UseVisualStyleBackColor = True
        '
        'cbDvPrtDetail
        '
        Me.cbDvPrtDetail.AutoSize = True
        Me.cbDvPrtDetail.Location = New System.Drawing.Point(410, 226)
        Me.cbDvPrtDetail.Name = "cbDvPrtDetail"
        Me.cbDvPrtDetail.Size = New System.Drawing.Size(178, 16)
        Me.cbDvPrtDetail.TabIndex = 17
        Me.cbDvPrtDetail.TabStop = False
        Me.cbDvPrtDetail.Text = "배송업무 인쇄(작은용지)"
        Me.cbDvPrtDetail.UseVisualStyleBackColor = True
        '
        'btPrint
        '
        Me.btPrint.BackColor = System.Drawing.Color.Gray
        Me.btPrint.ForeColor = System.Drawing.Color.White
        Me.btPrint.Location = New System.Drawing.Point(470, 13)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(75, 49)
        Me.btPrint.TabIndex = 18
        Me.btPrint.Text = "인쇄"
        Me.btPrint.UseVisualStyleBackColor = False
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.Color.Gray
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.ForeColor = System.Drawing.Color.White
        Me.btCancel.Location = New System.Drawing.Point(551, 13)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 49)
        Me.btCancel.TabIndex = 19
        Me.btCancel.Text = "취소"
        Me.btCancel.UseVisualStyleBackColor = False
        '
        'tbDvPrtMemo
        '
        Me.tbDvPrtMemo.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbDvPrtMemo.Location = New System.Drawing.Point(403, 130)
        Me.tbDvPrtMemo.Multiline = True
        Me.tbDvPrtMemo.Name = "tbDvPrtMemo"
        Me.tbDvPrtMemo.Size = New System.Drawing.Size(230, 62)
        Me.tbDvPrtMemo.TabIndex = 11
        Me.tbDvPrtMemo.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label6.Location = New System.Drawing.Point(403, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 12)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "특별요청"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(13, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(426, 28)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "(※)알림 : 배송업무 바코드클릭 후 해당업무의 바코드를 인식해도 인쇄지시되어 인쇄됩니다."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(13, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(426, 28)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "프린터용지는 감지기에 자동으로 인식되어 해당프린터 체크사항과 정보를 인쇄합니다."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.btCancel)
        Me.Panel2.Controls.Add(Me.btPrint)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 271)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(647, 75)
        Me.Panel2.TabIndex = 21
        '
        'frmDelivery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btCancel
        Me.ClientSize = New System.Drawing.Size(647, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbDvPrtMemo)
        Me.Controls.Add(Me.cbDvPrtDetail)
        Me.Controls.Add(Me.cbDvPrtGum)
        Me.Controls.Add(Me.cbDvPrtList)
        Me.Controls.Add(Me.cbDvPrtKeep)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDelivery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " 배송관리 정보입력"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbDvTel As System.Windows.Forms.TextBox
    Friend WithEvents tbDvComp As System.Windows.Forms.TextBox
    Friend WithEvents rbDvKind2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDvKind1 As System.Windows.Forms.RadioButton
    Friend WithEvents tbDvPrtMemo As System.Windows.Forms.TextBox
    Friend WithEvents cbDvPrtDetail As System.Windows.Forms.CheckBox
    Friend WithEvents cbDvPrtGum As System.Windows.Forms.CheckBox
    Friend WithEvents cbDvPrtList As System.Windows.Forms.CheckBox
    Friend WithEvents cbDvPrtKeep As System.Windows.Forms.CheckBox
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents tbToTel As System.Windows.Forms.TextBox
    Friend WithEvents tbToJuso2 As System.Windows.Forms.TextBox
    Friend WithEvents tbToJuso As System.Windows.Forms.TextBox
    Friend WithEvents tbTelD As System.Windows.Forms.TextBox
    Friend WithEvents tbJusoD As System.Windows.Forms.TextBox
    Friend WithEvents tbCompanyD As System.Windows.Forms.TextBox
    Friend WithEvents tbDvCost As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tbToCompany As System.Windows.Forms.TextBox
End Class
