Partial Class PARTEDIT
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt품목선택 As System.Windows.Forms.Button
    Friend WithEvents tb품목 As System.Windows.Forms.TextBox
    Friend WithEvents bt대분류명추가 As System.Windows.Forms.Button
    Friend WithEvents bt대분류해제 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bt대분류등록 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb대대분류명추가 As System.Windows.Forms.TextBox
    Friend WithEvents bt품목해제 As System.Windows.Forms.Button
    Friend WithEvents bt품목등록 As System.Windows.Forms.Button
    Friend WithEvents bt설정완료 As System.Windows.Forms.Button
    Friend WithEvents lstPart As System.Windows.Forms.ListView
    Friend WithEvents lstItem As System.Windows.Forms.ListView
    Friend WithEvents lst대대분류 As System.Windows.Forms.ListView
    Friend WithEvents lst대분류부분 As System.Windows.Forms.ListView
    Friend WithEvents lst품목부분 As System.Windows.Forms.ListView
    Friend WithEvents rd전체출력 As System.Windows.Forms.RadioButton
    Friend WithEvents rd임시선택 As System.Windows.Forms.RadioButton
    Friend WithEvents rd사용자정의 As System.Windows.Forms.RadioButton
    Friend WithEvents bt대분류명삭제 As System.Windows.Forms.Button
    Friend WithEvents lb대대분류 As System.Windows.Forms.Label
    Friend WithEvents lb대분류검색 As System.Windows.Forms.Label
    Friend WithEvents lb품목검색 As System.Windows.Forms.Label
    Friend WithEvents lb대분류부분 As System.Windows.Forms.Label
    Friend WithEvents lb품목부분 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt적용 As System.Windows.Forms.Button
    Friend WithEvents ck전체선택_대분류검색 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전체선택_출력할대분류 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전체선택_출력할개별품목 As System.Windows.Forms.CheckBox
    Friend WithEvents bt대대분류명변경 As System.Windows.Forms.Button
    Friend WithEvents ck제외대분류보기 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전체선택_품목검색 As System.Windows.Forms.CheckBox
    Friend WithEvents bt도움말 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PARTEDIT))
        Me.bt품목선택 = New System.Windows.Forms.Button
        Me.tb품목 = New System.Windows.Forms.TextBox
        Me.lb대대분류 = New System.Windows.Forms.Label
        Me.lb대분류검색 = New System.Windows.Forms.Label
        Me.lb품목검색 = New System.Windows.Forms.Label
        Me.lb대분류부분 = New System.Windows.Forms.Label
        Me.lb품목부분 = New System.Windows.Forms.Label
        Me.tb대대분류명추가 = New System.Windows.Forms.TextBox
        Me.bt대분류명추가 = New System.Windows.Forms.Button
        Me.bt대분류해제 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.bt대분류등록 = New System.Windows.Forms.Button
        Me.bt품목해제 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.bt품목등록 = New System.Windows.Forms.Button
        Me.bt설정완료 = New System.Windows.Forms.Button
        Me.lstPart = New System.Windows.Forms.ListView
        Me.lstItem = New System.Windows.Forms.ListView
        Me.lst대대분류 = New System.Windows.Forms.ListView
        Me.lst대분류부분 = New System.Windows.Forms.ListView
        Me.lst품목부분 = New System.Windows.Forms.ListView
        Me.rd전체출력 = New System.Windows.Forms.RadioButton
        Me.rd임시선택 = New System.Windows.Forms.RadioButton
        Me.rd사용자정의 = New System.Windows.Forms.RadioButton
        Me.bt대분류명삭제 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.bt적용 = New System.Windows.Forms.Button
        Me.ck전체선택_대분류검색 = New System.Windows.Forms.CheckBox
        Me.ck전체선택_출력할대분류 = New System.Windows.Forms.CheckBox
        Me.ck전체선택_출력할개별품목 = New System.Windows.Forms.CheckBox
        Me.bt대대분류명변경 = New System.Windows.Forms.Button
        Me.ck제외대분류보기 = New System.Windows.Forms.CheckBox
        Me.ck전체선택_품목검색 = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt품목선택
        '
        Me.bt품목선택.BackColor = System.Drawing.Color.Transparent
        Me.bt품목선택.Image = CType(resources.GetObject("bt품목선택.Image"), System.Drawing.Image)
        Me.bt품목선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목선택.Location = New System.Drawing.Point(312, 536)
        Me.bt품목선택.Name = "bt품목선택"
        Me.bt품목선택.Size = New System.Drawing.Size(104, 24)
        Me.bt품목선택.TabIndex = 30
        Me.bt품목선택.Text = "품목선택"
        Me.bt품목선택.UseVisualStyleBackColor = False
        '
        'tb품목
        '
        Me.tb품목.Location = New System.Drawing.Point(176, 536)
        Me.tb품목.Name = "tb품목"
        Me.tb품목.Size = New System.Drawing.Size(128, 21)
        Me.tb품목.TabIndex = 29
        '
        'lb대대분류
        '
        Me.lb대대분류.AutoSize = True
        Me.lb대대분류.Location = New System.Drawing.Point(9, 193)
        Me.lb대대분류.Name = "lb대대분류"
        Me.lb대대분류.Size = New System.Drawing.Size(53, 12)
        Me.lb대대분류.TabIndex = 31
        Me.lb대대분류.Text = "대대분류"
        '
        'lb대분류검색
        '
        Me.lb대분류검색.AutoSize = True
        Me.lb대분류검색.Location = New System.Drawing.Point(176, 8)
        Me.lb대분류검색.Name = "lb대분류검색"
        Me.lb대분류검색.Size = New System.Drawing.Size(65, 12)
        Me.lb대분류검색.TabIndex = 32
        Me.lb대분류검색.Text = "대분류검색"
        '
        'lb품목검색
        '
        Me.lb품목검색.AutoSize = True
        Me.lb품목검색.Location = New System.Drawing.Point(176, 296)
        Me.lb품목검색.Name = "lb품목검색"
        Me.lb품목검색.Size = New System.Drawing.Size(53, 12)
        Me.lb품목검색.TabIndex = 34
        Me.lb품목검색.Text = "품목검색"
        '
        'lb대분류부분
        '
        Me.lb대분류부분.AutoSize = True
        Me.lb대분류부분.ForeColor = System.Drawing.Color.Blue
        Me.lb대분류부분.Location = New System.Drawing.Point(472, 8)
        Me.lb대분류부분.Name = "lb대분류부분"
        Me.lb대분류부분.Size = New System.Drawing.Size(121, 12)
        Me.lb대분류부분.TabIndex = 35
        Me.lb대분류부분.Text = "대분류코드(여러개)"
        '
        'lb품목부분
        '
        Me.lb품목부분.AutoSize = True
        Me.lb품목부분.ForeColor = System.Drawing.Color.Blue
        Me.lb품목부분.Location = New System.Drawing.Point(472, 296)
        Me.lb품목부분.Name = "lb품목부분"
        Me.lb품목부분.Size = New System.Drawing.Size(109, 12)
        Me.lb품목부분.TabIndex = 36
        Me.lb품목부분.Text = "품목코드(여러개)"
        '
        'tb대대분류명추가
        '
        Me.tb대대분류명추가.Location = New System.Drawing.Point(8, 464)
        Me.tb대대분류명추가.Name = "tb대대분류명추가"
        Me.tb대대분류명추가.Size = New System.Drawing.Size(160, 21)
        Me.tb대대분류명추가.TabIndex = 61
        '
        'bt대분류명추가
        '
        Me.bt대분류명추가.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류명추가.Image = CType(resources.GetObject("bt대분류명추가.Image"), System.Drawing.Image)
        Me.bt대분류명추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대분류명추가.Location = New System.Drawing.Point(8, 496)
        Me.bt대분류명추가.Name = "bt대분류명추가"
        Me.bt대분류명추가.Size = New System.Drawing.Size(160, 32)
        Me.bt대분류명추가.TabIndex = 60
        Me.bt대분류명추가.Text = "추가"
        Me.bt대분류명추가.UseVisualStyleBackColor = False
        '
        'bt대분류해제
        '
        Me.bt대분류해제.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류해제.Location = New System.Drawing.Point(424, 176)
        Me.bt대분류해제.Name = "bt대분류해제"
        Me.bt대분류해제.Size = New System.Drawing.Size(40, 56)
        Me.bt대분류해제.TabIndex = 65
        Me.bt대분류해제.Text = "▶"
        Me.bt대분류해제.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(428, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "제외"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(428, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "포함"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bt대분류등록
        '
        Me.bt대분류등록.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류등록.Location = New System.Drawing.Point(424, 80)
        Me.bt대분류등록.Name = "bt대분류등록"
        Me.bt대분류등록.Size = New System.Drawing.Size(40, 56)
        Me.bt대분류등록.TabIndex = 63
        Me.bt대분류등록.Text = "◀"
        Me.bt대분류등록.UseVisualStyleBackColor = False
        '
        'bt품목해제
        '
        Me.bt품목해제.BackColor = System.Drawing.Color.Transparent
        Me.bt품목해제.Location = New System.Drawing.Point(424, 448)
        Me.bt품목해제.Name = "bt품목해제"
        Me.bt품목해제.Size = New System.Drawing.Size(40, 56)
        Me.bt품목해제.TabIndex = 69
        Me.bt품목해제.Text = "▶"
        Me.bt품목해제.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(428, 434)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "제외"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(428, 338)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "포함"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bt품목등록
        '
        Me.bt품목등록.BackColor = System.Drawing.Color.Transparent
        Me.bt품목등록.Location = New System.Drawing.Point(424, 352)
        Me.bt품목등록.Name = "bt품목등록"
        Me.bt품목등록.Size = New System.Drawing.Size(40, 56)
        Me.bt품목등록.TabIndex = 67
        Me.bt품목등록.Text = "◀"
        Me.bt품목등록.UseVisualStyleBackColor = False
        '
        'bt설정완료
        '
        Me.bt설정완료.BackColor = System.Drawing.Color.Transparent
        Me.bt설정완료.Image = CType(resources.GetObject("bt설정완료.Image"), System.Drawing.Image)
        Me.bt설정완료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt설정완료.Location = New System.Drawing.Point(8, 118)
        Me.bt설정완료.Name = "bt설정완료"
        Me.bt설정완료.Size = New System.Drawing.Size(80, 40)
        Me.bt설정완료.TabIndex = 71
        Me.bt설정완료.Text = "완료"
        Me.bt설정완료.UseVisualStyleBackColor = False
        '
        'lstPart
        '
        Me.lstPart.Location = New System.Drawing.Point(176, 24)
        Me.lstPart.Name = "lstPart"
        Me.lstPart.Size = New System.Drawing.Size(240, 264)
        Me.lstPart.TabIndex = 72
        Me.lstPart.UseCompatibleStateImageBehavior = False
        '
        'lstItem
        '
        Me.lstItem.Location = New System.Drawing.Point(176, 312)
        Me.lstItem.Name = "lstItem"
        Me.lstItem.Size = New System.Drawing.Size(240, 216)
        Me.lstItem.TabIndex = 73
        Me.lstItem.UseCompatibleStateImageBehavior = False
        '
        'lst대대분류
        '
        Me.lst대대분류.Location = New System.Drawing.Point(8, 208)
        Me.lst대대분류.Name = "lst대대분류"
        Me.lst대대분류.Size = New System.Drawing.Size(160, 248)
        Me.lst대대분류.TabIndex = 74
        Me.lst대대분류.UseCompatibleStateImageBehavior = False
        '
        'lst대분류부분
        '
        Me.lst대분류부분.BackColor = System.Drawing.SystemColors.Control
        Me.lst대분류부분.Location = New System.Drawing.Point(472, 24)
        Me.lst대분류부분.Name = "lst대분류부분"
        Me.lst대분류부분.Size = New System.Drawing.Size(264, 264)
        Me.lst대분류부분.TabIndex = 75
        Me.lst대분류부분.UseCompatibleStateImageBehavior = False
        '
        'lst품목부분
        '
        Me.lst품목부분.BackColor = System.Drawing.SystemColors.Control
        Me.lst품목부분.Location = New System.Drawing.Point(472, 312)
        Me.lst품목부분.Name = "lst품목부분"
        Me.lst품목부분.Size = New System.Drawing.Size(264, 248)
        Me.lst품목부분.TabIndex = 76
        Me.lst품목부분.UseCompatibleStateImageBehavior = False
        '
        'rd전체출력
        '
        Me.rd전체출력.ForeColor = System.Drawing.Color.Blue
        Me.rd전체출력.Location = New System.Drawing.Point(16, 16)
        Me.rd전체출력.Name = "rd전체출력"
        Me.rd전체출력.Size = New System.Drawing.Size(80, 24)
        Me.rd전체출력.TabIndex = 77
        Me.rd전체출력.Text = "전체출력"
        '
        'rd임시선택
        '
        Me.rd임시선택.Location = New System.Drawing.Point(16, 40)
        Me.rd임시선택.Name = "rd임시선택"
        Me.rd임시선택.Size = New System.Drawing.Size(80, 24)
        Me.rd임시선택.TabIndex = 78
        Me.rd임시선택.Text = "임시선택"
        '
        'rd사용자정의
        '
        Me.rd사용자정의.Location = New System.Drawing.Point(16, 64)
        Me.rd사용자정의.Name = "rd사용자정의"
        Me.rd사용자정의.Size = New System.Drawing.Size(80, 24)
        Me.rd사용자정의.TabIndex = 79
        Me.rd사용자정의.Text = "사용자정의"
        '
        'bt대분류명삭제
        '
        Me.bt대분류명삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류명삭제.Image = CType(resources.GetObject("bt대분류명삭제.Image"), System.Drawing.Image)
        Me.bt대분류명삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대분류명삭제.Location = New System.Drawing.Point(8, 528)
        Me.bt대분류명삭제.Name = "bt대분류명삭제"
        Me.bt대분류명삭제.Size = New System.Drawing.Size(118, 32)
        Me.bt대분류명삭제.TabIndex = 80
        Me.bt대분류명삭제.Text = "대분류삭제"
        Me.bt대분류명삭제.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt도움말)
        Me.GroupBox1.Controls.Add(Me.rd전체출력)
        Me.GroupBox1.Controls.Add(Me.rd사용자정의)
        Me.GroupBox1.Controls.Add(Me.rd임시선택)
        Me.GroupBox1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 96)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "출력선택"
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt도움말.Location = New System.Drawing.Point(102, 32)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(50, 45)
        Me.bt도움말.TabIndex = 154
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt적용
        '
        Me.bt적용.BackColor = System.Drawing.Color.Transparent
        Me.bt적용.Image = CType(resources.GetObject("bt적용.Image"), System.Drawing.Image)
        Me.bt적용.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt적용.Location = New System.Drawing.Point(88, 118)
        Me.bt적용.Name = "bt적용"
        Me.bt적용.Size = New System.Drawing.Size(80, 40)
        Me.bt적용.TabIndex = 83
        Me.bt적용.Text = "적용"
        Me.bt적용.UseVisualStyleBackColor = False
        '
        'ck전체선택_대분류검색
        '
        Me.ck전체선택_대분류검색.AutoSize = True
        Me.ck전체선택_대분류검색.Checked = True
        Me.ck전체선택_대분류검색.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck전체선택_대분류검색.Location = New System.Drawing.Point(370, 5)
        Me.ck전체선택_대분류검색.Name = "ck전체선택_대분류검색"
        Me.ck전체선택_대분류검색.Size = New System.Drawing.Size(48, 16)
        Me.ck전체선택_대분류검색.TabIndex = 84
        Me.ck전체선택_대분류검색.Text = "전체"
        '
        'ck전체선택_출력할대분류
        '
        Me.ck전체선택_출력할대분류.AutoSize = True
        Me.ck전체선택_출력할대분류.Checked = True
        Me.ck전체선택_출력할대분류.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck전체선택_출력할대분류.Location = New System.Drawing.Point(688, 5)
        Me.ck전체선택_출력할대분류.Name = "ck전체선택_출력할대분류"
        Me.ck전체선택_출력할대분류.Size = New System.Drawing.Size(48, 16)
        Me.ck전체선택_출력할대분류.TabIndex = 85
        Me.ck전체선택_출력할대분류.Text = "전체"
        '
        'ck전체선택_출력할개별품목
        '
        Me.ck전체선택_출력할개별품목.AutoSize = True
        Me.ck전체선택_출력할개별품목.Checked = True
        Me.ck전체선택_출력할개별품목.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck전체선택_출력할개별품목.Location = New System.Drawing.Point(688, 294)
        Me.ck전체선택_출력할개별품목.Name = "ck전체선택_출력할개별품목"
        Me.ck전체선택_출력할개별품목.Size = New System.Drawing.Size(48, 16)
        Me.ck전체선택_출력할개별품목.TabIndex = 86
        Me.ck전체선택_출력할개별품목.Text = "전체"
        '
        'bt대대분류명변경
        '
        Me.bt대대분류명변경.BackColor = System.Drawing.Color.Transparent
        Me.bt대대분류명변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대대분류명변경.Location = New System.Drawing.Point(125, 528)
        Me.bt대대분류명변경.Name = "bt대대분류명변경"
        Me.bt대대분류명변경.Size = New System.Drawing.Size(43, 32)
        Me.bt대대분류명변경.TabIndex = 87
        Me.bt대대분류명변경.Text = "소분류명변경"
        Me.bt대대분류명변경.UseVisualStyleBackColor = False
        '
        'ck제외대분류보기
        '
        Me.ck제외대분류보기.AutoSize = True
        Me.ck제외대분류보기.Location = New System.Drawing.Point(57, 169)
        Me.ck제외대분류보기.Name = "ck제외대분류보기"
        Me.ck제외대분류보기.Size = New System.Drawing.Size(112, 16)
        Me.ck제외대분류보기.TabIndex = 88
        Me.ck제외대분류보기.Text = "제외대분류보기"
        '
        'ck전체선택_품목검색
        '
        Me.ck전체선택_품목검색.AutoSize = True
        Me.ck전체선택_품목검색.Location = New System.Drawing.Point(368, 292)
        Me.ck전체선택_품목검색.Name = "ck전체선택_품목검색"
        Me.ck전체선택_품목검색.Size = New System.Drawing.Size(48, 16)
        Me.ck전체선택_품목검색.TabIndex = 89
        Me.ck전체선택_품목검색.Text = "전체"
        '
        'PARTEDIT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(744, 566)
        Me.Controls.Add(Me.ck전체선택_품목검색)
        Me.Controls.Add(Me.ck제외대분류보기)
        Me.Controls.Add(Me.bt대대분류명변경)
        Me.Controls.Add(Me.ck전체선택_출력할개별품목)
        Me.Controls.Add(Me.ck전체선택_출력할대분류)
        Me.Controls.Add(Me.bt적용)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt대분류명삭제)
        Me.Controls.Add(Me.lst품목부분)
        Me.Controls.Add(Me.lst대분류부분)
        Me.Controls.Add(Me.lstItem)
        Me.Controls.Add(Me.lstPart)
        Me.Controls.Add(Me.bt설정완료)
        Me.Controls.Add(Me.bt품목해제)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tb대대분류명추가)
        Me.Controls.Add(Me.lb품목부분)
        Me.Controls.Add(Me.lb대분류부분)
        Me.Controls.Add(Me.lb품목검색)
        Me.Controls.Add(Me.lb대분류검색)
        Me.Controls.Add(Me.lb대대분류)
        Me.Controls.Add(Me.tb품목)
        Me.Controls.Add(Me.bt품목등록)
        Me.Controls.Add(Me.bt대분류해제)
        Me.Controls.Add(Me.bt대분류등록)
        Me.Controls.Add(Me.bt대분류명추가)
        Me.Controls.Add(Me.bt품목선택)
        Me.Controls.Add(Me.lst대대분류)
        Me.Controls.Add(Me.ck전체선택_대분류검색)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PARTEDIT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "출력정보 설정"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
