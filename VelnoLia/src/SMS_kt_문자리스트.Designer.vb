<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SMS_kt_문자리스트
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
        Me.groupBox4 = New System.Windows.Forms.GroupBox
        Me.btnAbsenceSmsList = New System.Windows.Forms.Button
        Me.btnGetSms = New System.Windows.Forms.Button
        Me.comboSmsType = New System.Windows.Forms.ComboBox
        Me.btnDelSms = New System.Windows.Forms.Button
        Me.btnGetSmsCount = New System.Windows.Forms.Button
        Me.label35 = New System.Windows.Forms.Label
        Me.btnGetSmsList = New System.Windows.Forms.Button
        Me.textSlSeqno = New System.Windows.Forms.TextBox
        Me.textSmsCount = New System.Windows.Forms.TextBox
        Me.textSmsIndex = New System.Windows.Forms.TextBox
        Me.label36 = New System.Windows.Forms.Label
        Me.label33 = New System.Windows.Forms.Label
        Me.label8 = New System.Windows.Forms.Label
        Me.label34 = New System.Windows.Forms.Label
        Me.dataGridGetSmsList = New System.Windows.Forms.DataGridView
        Me.dataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.groupBox4.SuspendLayout()
        CType(Me.dataGridGetSmsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupBox4
        '
        Me.groupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.groupBox4.Controls.Add(Me.btnAbsenceSmsList)
        Me.groupBox4.Controls.Add(Me.btnGetSms)
        Me.groupBox4.Controls.Add(Me.comboSmsType)
        Me.groupBox4.Controls.Add(Me.btnDelSms)
        Me.groupBox4.Controls.Add(Me.btnGetSmsCount)
        Me.groupBox4.Controls.Add(Me.label35)
        Me.groupBox4.Controls.Add(Me.btnGetSmsList)
        Me.groupBox4.Controls.Add(Me.textSlSeqno)
        Me.groupBox4.Controls.Add(Me.textSmsCount)
        Me.groupBox4.Controls.Add(Me.textSmsIndex)
        Me.groupBox4.Controls.Add(Me.label36)
        Me.groupBox4.Controls.Add(Me.label33)
        Me.groupBox4.Controls.Add(Me.label8)
        Me.groupBox4.Controls.Add(Me.label34)
        Me.groupBox4.Controls.Add(Me.dataGridGetSmsList)
        Me.groupBox4.Location = New System.Drawing.Point(12, 12)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(895, 533)
        Me.groupBox4.TabIndex = 9
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "문자관단"
        '
        'btnAbsenceSmsList
        '
        Me.btnAbsenceSmsList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbsenceSmsList.Location = New System.Drawing.Point(203, 489)
        Me.btnAbsenceSmsList.Name = "btnAbsenceSmsList"
        Me.btnAbsenceSmsList.Size = New System.Drawing.Size(112, 23)
        Me.btnAbsenceSmsList.TabIndex = 44
        Me.btnAbsenceSmsList.Text = "부재중문자 리스트"
        Me.btnAbsenceSmsList.UseVisualStyleBackColor = True
        '
        'btnGetSms
        '
        Me.btnGetSms.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGetSms.Location = New System.Drawing.Point(464, 489)
        Me.btnGetSms.Name = "btnGetSms"
        Me.btnGetSms.Size = New System.Drawing.Size(74, 23)
        Me.btnGetSms.TabIndex = 46
        Me.btnGetSms.Text = "문자 요청"
        Me.btnGetSms.UseVisualStyleBackColor = True
        '
        'comboSmsType
        '
        Me.comboSmsType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.comboSmsType.FormattingEnabled = True
        Me.comboSmsType.Location = New System.Drawing.Point(498, 465)
        Me.comboSmsType.Name = "comboSmsType"
        Me.comboSmsType.Size = New System.Drawing.Size(134, 20)
        Me.comboSmsType.TabIndex = 46
        '
        'btnDelSms
        '
        Me.btnDelSms.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelSms.Location = New System.Drawing.Point(539, 489)
        Me.btnDelSms.Name = "btnDelSms"
        Me.btnDelSms.Size = New System.Drawing.Size(93, 23)
        Me.btnDelSms.TabIndex = 45
        Me.btnDelSms.Text = "문자 삭제"
        Me.btnDelSms.UseVisualStyleBackColor = True
        '
        'btnGetSmsCount
        '
        Me.btnGetSmsCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGetSmsCount.Location = New System.Drawing.Point(404, 489)
        Me.btnGetSmsCount.Name = "btnGetSmsCount"
        Me.btnGetSmsCount.Size = New System.Drawing.Size(58, 23)
        Me.btnGetSmsCount.TabIndex = 43
        Me.btnGetSmsCount.Text = "문자 수"
        Me.btnGetSmsCount.UseVisualStyleBackColor = True
        '
        'label35
        '
        Me.label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label35.AutoSize = True
        Me.label35.Location = New System.Drawing.Point(435, 469)
        Me.label35.Name = "label35"
        Me.label35.Size = New System.Drawing.Size(57, 12)
        Me.label35.TabIndex = 45
        Me.label35.Text = "문자 종류"
        '
        'btnGetSmsList
        '
        Me.btnGetSmsList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGetSmsList.Location = New System.Drawing.Point(315, 489)
        Me.btnGetSmsList.Name = "btnGetSmsList"
        Me.btnGetSmsList.Size = New System.Drawing.Size(87, 23)
        Me.btnGetSmsList.TabIndex = 44
        Me.btnGetSmsList.Text = "문자 리스트"
        Me.btnGetSmsList.UseVisualStyleBackColor = True
        '
        'textSlSeqno
        '
        Me.textSlSeqno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.textSlSeqno.Location = New System.Drawing.Point(124, 489)
        Me.textSlSeqno.Name = "textSlSeqno"
        Me.textSlSeqno.Size = New System.Drawing.Size(73, 21)
        Me.textSlSeqno.TabIndex = 44
        '
        'textSmsCount
        '
        Me.textSmsCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.textSmsCount.Location = New System.Drawing.Point(300, 464)
        Me.textSmsCount.Name = "textSmsCount"
        Me.textSmsCount.Size = New System.Drawing.Size(95, 21)
        Me.textSmsCount.TabIndex = 44
        Me.textSmsCount.Text = "50"
        '
        'textSmsIndex
        '
        Me.textSmsIndex.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.textSmsIndex.Location = New System.Drawing.Point(124, 465)
        Me.textSmsIndex.Name = "textSmsIndex"
        Me.textSmsIndex.Size = New System.Drawing.Size(73, 21)
        Me.textSmsIndex.TabIndex = 43
        Me.textSmsIndex.Text = "0"
        '
        'label36
        '
        Me.label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label36.AutoSize = True
        Me.label36.Location = New System.Drawing.Point(235, 468)
        Me.label36.Name = "label36"
        Me.label36.Size = New System.Drawing.Size(45, 12)
        Me.label36.TabIndex = 43
        Me.label36.Text = "문자수"
        '
        'label33
        '
        Me.label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label33.AutoSize = True
        Me.label33.Location = New System.Drawing.Point(38, 495)
        Me.label33.Name = "label33"
        Me.label33.Size = New System.Drawing.Size(81, 12)
        Me.label33.TabIndex = 44
        Me.label33.Text = "시퀀스 넘버"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(22, 18)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(53, 12)
        Me.label8.TabIndex = 33
        Me.label8.Text = "문자정보"
        '
        'label34
        '
        Me.label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label34.AutoSize = True
        Me.label34.Location = New System.Drawing.Point(38, 468)
        Me.label34.Name = "label34"
        Me.label34.Size = New System.Drawing.Size(69, 12)
        Me.label34.TabIndex = 43
        Me.label34.Text = "문자 인덱스"
        '
        'dataGridGetSmsList
        '
        Me.dataGridGetSmsList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dataGridGetSmsList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridGetSmsList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridGetSmsList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn17, Me.dataGridViewTextBoxColumn18, Me.dataGridViewTextBoxColumn19, Me.dataGridViewTextBoxColumn20, Me.colDate, Me.Column2})
        Me.dataGridGetSmsList.Location = New System.Drawing.Point(15, 33)
        Me.dataGridGetSmsList.Name = "dataGridGetSmsList"
        Me.dataGridGetSmsList.RowTemplate.Height = 23
        Me.dataGridGetSmsList.Size = New System.Drawing.Size(861, 423)
        Me.dataGridGetSmsList.TabIndex = 32
        '
        'dataGridViewTextBoxColumn17
        '
        Me.dataGridViewTextBoxColumn17.HeaderText = "Caller"
        Me.dataGridViewTextBoxColumn17.MinimumWidth = 110
        Me.dataGridViewTextBoxColumn17.Name = "dataGridViewTextBoxColumn17"
        Me.dataGridViewTextBoxColumn17.Width = 110
        '
        'dataGridViewTextBoxColumn18
        '
        Me.dataGridViewTextBoxColumn18.HeaderText = "Callee"
        Me.dataGridViewTextBoxColumn18.MinimumWidth = 110
        Me.dataGridViewTextBoxColumn18.Name = "dataGridViewTextBoxColumn18"
        Me.dataGridViewTextBoxColumn18.Width = 110
        '
        'dataGridViewTextBoxColumn19
        '
        Me.dataGridViewTextBoxColumn19.HeaderText = "Message"
        Me.dataGridViewTextBoxColumn19.MinimumWidth = 130
        Me.dataGridViewTextBoxColumn19.Name = "dataGridViewTextBoxColumn19"
        Me.dataGridViewTextBoxColumn19.Width = 130
        '
        'dataGridViewTextBoxColumn20
        '
        Me.dataGridViewTextBoxColumn20.HeaderText = "Result"
        Me.dataGridViewTextBoxColumn20.MinimumWidth = 130
        Me.dataGridViewTextBoxColumn20.Name = "dataGridViewTextBoxColumn20"
        Me.dataGridViewTextBoxColumn20.Width = 130
        '
        'colDate
        '
        Me.colDate.HeaderText = "DATE"
        Me.colDate.MinimumWidth = 130
        Me.colDate.Name = "colDate"
        Me.colDate.Width = 130
        '
        'Column2
        '
        Me.Column2.HeaderText = "KIND"
        Me.Column2.MinimumWidth = 70
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 70
        '
        'SMS_kt_문자리스트
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 559)
        Me.Controls.Add(Me.groupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SMS_kt_문자리스트"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS_kt 문자 리스트"
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox4.PerformLayout()
        CType(Me.dataGridGetSmsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAbsenceSmsList As System.Windows.Forms.Button
    Friend WithEvents btnGetSms As System.Windows.Forms.Button
    Friend WithEvents comboSmsType As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelSms As System.Windows.Forms.Button
    Friend WithEvents btnGetSmsCount As System.Windows.Forms.Button
    Friend WithEvents label35 As System.Windows.Forms.Label
    Friend WithEvents btnGetSmsList As System.Windows.Forms.Button
    Friend WithEvents textSlSeqno As System.Windows.Forms.TextBox
    Friend WithEvents textSmsCount As System.Windows.Forms.TextBox
    Friend WithEvents textSmsIndex As System.Windows.Forms.TextBox
    Friend WithEvents label36 As System.Windows.Forms.Label
    Friend WithEvents label33 As System.Windows.Forms.Label
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents label34 As System.Windows.Forms.Label
    Friend WithEvents dataGridGetSmsList As System.Windows.Forms.DataGridView
    Friend WithEvents dataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
