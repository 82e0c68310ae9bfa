<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmILMain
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
      Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmILMain))
      Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Me.GroupBox1 = New System.Windows.Forms.GroupBox
      Me.bt1dayAfter = New System.Windows.Forms.Button
      Me.bt1dayBefore = New System.Windows.Forms.Button
      Me.dtIL = New System.Windows.Forms.DateTimePicker
      Me.btSearch = New System.Windows.Forms.Button
      Me.btToday = New System.Windows.Forms.Button
      Me.btSelect = New System.Windows.Forms.Button
      Me.btPrtDelivery = New System.Windows.Forms.Button
      Me.ntIcon = New System.Windows.Forms.NotifyIcon(Me.components)
      Me.menuNoti = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.tsMenuOpen = New System.Windows.Forms.ToolStripMenuItem
      Me.tsMenuAbout = New System.Windows.Forms.ToolStripMenuItem
      Me.tsmenuExit = New System.Windows.Forms.ToolStripMenuItem
      Me.lblNow = New System.Windows.Forms.Label
      Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
      Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
      Me.Label1 = New System.Windows.Forms.Label
      Me.btCancel = New System.Windows.Forms.Button
      Me.btSetup = New System.Windows.Forms.Button
      Me.btPrintGurae = New System.Windows.Forms.Button
      Me.btCashCalc = New System.Windows.Forms.Button
      Me.rbMiniPrt = New System.Windows.Forms.RadioButton
      Me.rbA4Prt = New System.Windows.Forms.RadioButton
      Me.GroupBox2 = New System.Windows.Forms.GroupBox
      Me.cbShowKj = New System.Windows.Forms.CheckBox
      Me.GroupBox3 = New System.Windows.Forms.GroupBox
      Me.CheckBox1 = New System.Windows.Forms.CheckBox
      Me.DgvList = New VelnoLia.clsDataGridViewList
      Me.GroupBox1.SuspendLayout()
      Me.menuNoti.SuspendLayout()
      Me.GroupBox2.SuspendLayout()
      Me.GroupBox3.SuspendLayout()
      CType(Me.DgvList, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'GroupBox1
      '
      Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.GroupBox1.Controls.Add(Me.bt1dayAfter)
      Me.GroupBox1.Controls.Add(Me.bt1dayBefore)
      Me.GroupBox1.Controls.Add(Me.dtIL)
      Me.GroupBox1.Controls.Add(Me.btSearch)
      Me.GroupBox1.Controls.Add(Me.btToday)
      Me.GroupBox1.Location = New System.Drawing.Point(530, -3)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(352, 42)
      Me.GroupBox1.TabIndex = 12
      Me.GroupBox1.TabStop = False
      '
      'bt1dayAfter
      '
      Me.bt1dayAfter.Location = New System.Drawing.Point(107, 12)
      Me.bt1dayAfter.Name = "bt1dayAfter"
      Me.bt1dayAfter.Size = New System.Drawing.Size(38, 28)
      Me.bt1dayAfter.TabIndex = 9
      Me.bt1dayAfter.Text = ">"
      Me.bt1dayAfter.UseVisualStyleBackColor = True
      '
      'bt1dayBefore
      '
      Me.bt1dayBefore.Location = New System.Drawing.Point(8, 12)
      Me.bt1dayBefore.Name = "bt1dayBefore"
      Me.bt1dayBefore.Size = New System.Drawing.Size(38, 28)
      Me.bt1dayBefore.TabIndex = 8
      Me.bt1dayBefore.Text = "<"
      Me.bt1dayBefore.UseVisualStyleBackColor = True
      '
      'dtIL
      '
      Me.dtIL.CustomFormat = "yyyy-MM-dd"
      Me.dtIL.Font = New System.Drawing.Font("¸¼Àº °íµñ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.dtIL.Format = System.Windows.Forms.DateTimePickerFormat.Custom
      Me.dtIL.Location = New System.Drawing.Point(150, 16)
      Me.dtIL.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
      Me.dtIL.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
      Me.dtIL.Name = "dtIL"
      Me.dtIL.Size = New System.Drawing.Size(129, 21)
      Me.dtIL.TabIndex = 5
      Me.dtIL.TabStop = False
      '
      'btSearch
      '
      Me.btSearch.Location = New System.Drawing.Point(285, 12)
      Me.btSearch.Name = "btSearch"
      Me.btSearch.Size = New System.Drawing.Size(58, 28)
      Me.btSearch.TabIndex = 3
      Me.btSearch.Text = "°Ë»ö"
      Me.btSearch.UseVisualStyleBackColor = True
      '
      'btToday
      '
      Me.btToday.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btToday.Enabled = False
      Me.btToday.Font = New System.Drawing.Font("¸¼Àº °íµñ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.btToday.Location = New System.Drawing.Point(52, 12)
      Me.btToday.Name = "btToday"
      Me.btToday.Size = New System.Drawing.Size(52, 28)
      Me.btToday.TabIndex = 1
      Me.btToday.Text = "¿À´Ã"
      Me.btToday.UseVisualStyleBackColor = True
      '
      'btSelect
      '
      Me.btSelect.BackColor = System.Drawing.Color.SteelBlue
      Me.btSelect.ForeColor = System.Drawing.Color.White
      Me.btSelect.Location = New System.Drawing.Point(325, 465)
      Me.btSelect.Name = "btSelect"
      Me.btSelect.Size = New System.Drawing.Size(79, 46)
      Me.btSelect.TabIndex = 14
      Me.btSelect.Text = "Ã¥ Á¢¼ö"
      Me.btSelect.UseVisualStyleBackColor = False
      '
      'btPrtDelivery
      '
      Me.btPrtDelivery.BackColor = System.Drawing.Color.SteelBlue
      Me.btPrtDelivery.ForeColor = System.Drawing.Color.White
      Me.btPrtDelivery.Location = New System.Drawing.Point(404, 465)
      Me.btPrtDelivery.Name = "btPrtDelivery"
      Me.btPrtDelivery.Size = New System.Drawing.Size(79, 46)
      Me.btPrtDelivery.TabIndex = 17
      Me.btPrtDelivery.Text = "¹è¼ÛÁ¤º¸"
      Me.btPrtDelivery.UseVisualStyleBackColor = False
      '
      'ntIcon
      '
      Me.ntIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
      Me.ntIcon.ContextMenuStrip = Me.menuNoti
      Me.ntIcon.Icon = CType(resources.GetObject("ntIcon.Icon"), System.Drawing.Icon)
      Me.ntIcon.Text = "DM2K VER"
      '
      'menuNoti
      '
      Me.menuNoti.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMenuOpen, Me.tsMenuAbout, Me.tsmenuExit})
      Me.menuNoti.Name = "menuNoti"
      Me.menuNoti.Size = New System.Drawing.Size(99, 70)
      Me.menuNoti.Text = "menuNotis"
      '
      'tsMenuOpen
      '
      Me.tsMenuOpen.Name = "tsMenuOpen"
      Me.tsMenuOpen.Size = New System.Drawing.Size(98, 22)
      Me.tsMenuOpen.Text = "Finder"
      '
      'tsMenuAbout
      '
      Me.tsMenuAbout.Name = "tsMenuAbout"
      Me.tsMenuAbout.Size = New System.Drawing.Size(98, 22)
      Me.tsMenuAbout.Text = "About"
      '
      'tsmenuExit
      '
      Me.tsmenuExit.Name = "tsmenuExit"
      Me.tsmenuExit.Size = New System.Drawing.Size(98, 22)
      Me.tsmenuExit.Text = "Exit"
      '
      'lblNow
      '
      Me.lblNow.AutoSize = True
      Me.lblNow.Location = New System.Drawing.Point(11, 521)
      Me.lblNow.Name = "lblNow"
      Me.lblNow.Size = New System.Drawing.Size(141, 12)
      Me.lblNow.TabIndex = 18
      Me.lblNow.Text = "Label1«ÏÁö¸¶ ÇÔ°¡ ½Ç¼ö"
      '
      'Timer1
      '
      Me.Timer1.Enabled = True
      '
      'StatusStrip1
      '
      Me.StatusStrip1.Location = New System.Drawing.Point(0, 516)
      Me.StatusStrip1.Name = "StatusStrip1"
      Me.StatusStrip1.Size = New System.Drawing.Size(894, 22)
      Me.StatusStrip1.TabIndex = 19
      Me.StatusStrip1.Text = "StatusStrip1"
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Location = New System.Drawing.Point(624, 521)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(230, 12)
      Me.Label1.TabIndex = 20
      Me.Label1.Text = "Label1(BPL) Code by J.Doe"
      '
      'btCancel
      '
      Me.btCancel.BackColor = System.Drawing.Color.SteelBlue
      Me.btCancel.ForeColor = System.Drawing.Color.White
      Me.btCancel.Location = New System.Drawing.Point(483, 465)
      Me.btCancel.Name = "btCancel"
      Me.btCancel.Size = New System.Drawing.Size(79, 46)
      Me.btCancel.TabIndex = 15
      Me.btCancel.Text = "Ãë¼Ò"
      Me.btCancel.UseVisualStyleBackColor = False
      '
      'btSetup
      '
      Me.btSetup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btSetup.Location = New System.Drawing.Point(842, 466)
      Me.btSetup.Name = "btSetup"
      Me.btSetup.Size = New System.Drawing.Size(39, 44)
      Me.btSetup.TabIndex = 25
      Me.btSetup.Text = "¼³Á¤"
      Me.btSetup.UseVisualStyleBackColor = True
      '
      'btPrintGurae
      '
      Me.btPrintGurae.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btPrintGurae.Location = New System.Drawing.Point(787, 466)
      Me.btPrintGurae.Name = "btPrintGurae"
      Me.btPrintGurae.Size = New System.Drawing.Size(49, 44)
      Me.btPrintGurae.TabIndex = 27
      Me.btPrintGurae.Text = "±¸·¡¹ÐÀ¥"
      Me.btPrintGurae.UseVisualStyleBackColor = True
      Me.btPrintGurae.Visible = False
      '
      'btCashCalc
      '
      Me.btCashCalc.BackColor = System.Drawing.Color.DarkSeaGreen
      Me.btCashCalc.ForeColor = System.Drawing.Color.Yellow
      Me.btCashCalc.Location = New System.Drawing.Point(15, 4)
      Me.btCashCalc.Name = "btCashCalc"
      Me.btCashCalc.Size = New System.Drawing.Size(77, 35)
      Me.btCashCalc.TabIndex = 29
      Me.btCashCalc.Text = "îu¢c­±A¡Æ"
      Me.btCashCalc.UseVisualStyleBackColor = False
      '
      'rbMiniPrt
      '
      Me.rbMiniPrt.AutoSize = True
      Me.rbMiniPrt.Checked = True
      Me.rbMiniPrt.Location = New System.Drawing.Point(9, 14)
      Me.rbMiniPrt.Name = "rbMiniPrt"
      Me.rbMiniPrt.Size = New System.Drawing.Size(115, 16)
      Me.rbMiniPrt.TabIndex = 30
      Me.rbMiniPrt.TabStop = True
      Me.rbMiniPrt.Text = "±è°î ¿µ¼öÁõ V"
      Me.rbMiniPrt.UseVisualStyleBackColor = True
      '
      'rbA4Prt
      '
      Me.rbA4Prt.AutoSize = True
      Me.rbA4Prt.Location = New System.Drawing.Point(9, 31)
      Me.rbA4Prt.Name = "rbA4Prt"
      Me.rbA4Prt.Size = New System.Drawing.Size(115, 16)
      Me.rbA4Prt.TabIndex = 31
      Me.rbA4Prt.Text = "±è°î Àü¿¡¸é V"
      Me.rbA4Prt.UseVisualStyleBackColor = True
      '
      'GroupBox2
      '
      Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.GroupBox2.Controls.Add(Me.rbA4Prt)
      Me.GroupBox2.Controls.Add(Me.rbMiniPrt)
      Me.GroupBox2.Location = New System.Drawing.Point(14, 461)
      Me.GroupBox2.Name = "GroupBox2"
      Me.GroupBox2.Size = New System.Drawing.Size(134, 51)
      Me.GroupBox2.TabIndex = 13
      Me.GroupBox2.TabStop = False
      Me.GroupBox2.Text = "¿µ¼öÁõ Å¸ÀÔ"
      '
      'cbShowKj
      '
      Me.cbShowKj.AutoSize = True
      Me.cbShowKj.Location = New System.Drawing.Point(6, 32)
      Me.cbShowKj.Name = "cbShowKj"
      Me.cbShowKj.Size = New System.Drawing.Size(48, 16)
      Me.cbShowKj.TabIndex = 34
      Me.cbShowKj.Text = "°³Á¤"
      Me.cbShowKj.UseVisualStyleBackColor = True
      '
      'GroupBox3
      '
      Me.GroupBox3.Controls.Add(Me.CheckBox1)
      Me.GroupBox3.Controls.Add(Me.cbShowKj)
      Me.GroupBox3.Location = New System.Drawing.Point(151, 461)
      Me.GroupBox3.Name = "GroupBox3"
      Me.GroupBox3.Size = New System.Drawing.Size(92, 51)
      Me.GroupBox3.TabIndex = 35
      Me.GroupBox3.TabStop = False
      Me.GroupBox3.Text = "Ç¥½Ã ÇÒ°Í"
      '
      'CheckBox1
      '
      Me.CheckBox1.AutoSize = True
      Me.CheckBox1.Checked = True
      Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
      Me.CheckBox1.Enabled = False
      Me.CheckBox1.Location = New System.Drawing.Point(6, 14)
      Me.CheckBox1.Name = "CheckBox1"
      Me.CheckBox1.Size = New System.Drawing.Size(78, 16)
      Me.CheckBox1.TabIndex = 35
      Me.CheckBox1.Text = "Ã¥¹ðÈ£"
      Me.CheckBox1.UseVisualStyleBackColor = True
      '
      'DgvList
      '
      Me.DgvList.AllowUserToAddRows = False
      Me.DgvList.AllowUserToDeleteRows = False
      Me.DgvList.AllowUserToOrderColumns = True
      Me.DgvList.AllowUserToResizeColumns = False
      Me.DgvList.AllowUserToResizeRows = False
      DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
      Me.DgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
      Me.DgvList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.DgvList.BackgroundColor = System.Drawing.Color.White
      DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle2.Font = New System.Drawing.Font("¸¼Àº °íµñ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.DgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
      Me.DgvList.ColumnHeadersHeight = 30
      Me.DgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
      DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
      DataGridViewCellStyle3.Font = New System.Drawing.Font("¸¼Àº °íµñ", 9.0!)
      DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
      DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.RoyalBlue
      DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Yellow
      DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.DgvList.DefaultCellStyle = DataGridViewCellStyle3
      Me.DgvList.EnableHeadersVisualStyles = False
      Me.DgvList.GridColor = System.Drawing.Color.Gainsboro
      Me.DgvList.Location = New System.Drawing.Point(12, 42)
      Me.DgvList.MultiSelect = False
      Me.DgvList.Name = "DgvList"
      Me.DgvList.ReadOnly = True
      DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle4.Font = New System.Drawing.Font("¸¼Àº °íµñ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.LightSteelBlue
      DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.LightSteelBlue
      DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.DgvList.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
      Me.DgvList.RowHeadersVisible = False
      Me.DgvList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
      Me.DgvList.RowTemplate.Height = 35
      Me.DgvList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.DgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.DgvList.Size = New System.Drawing.Size(870, 418)
      Me.DgvList.TabIndex = 0
      '
      'fmILMain
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(894, 538)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.GroupBox3)
      Me.Controls.Add(Me.lblNow)
      Me.Controls.Add(Me.StatusStrip1)
      Me.Controls.Add(Me.DgvList)
      Me.Controls.Add(Me.GroupBox1)
      Me.Controls.Add(Me.btPrtDelivery)
      Me.Controls.Add(Me.btCashCalc)
      Me.Controls.Add(Me.GroupBox2)
      Me.Controls.Add(Me.btSetup)
      Me.Controls.Add(Me.btPrintGurae)
      Me.Controls.Add(Me.btCancel)
      Me.Controls.Add(Me.btSelect)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.Name = "fmILMain"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "BLUEPINE LAB(BPL)"
      Me.GroupBox1.ResumeLayout(False)
      Me.menuNoti.ResumeLayout(False)
      Me.GroupBox2.ResumeLayout(False)
      Me.GroupBox2.PerformLayout()
      Me.GroupBox3.ResumeLayout(False)
      Me.GroupBox3.PerformLayout()
      CType(Me.DgvList, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents bt1dayAfter As System.Windows.Forms.Button
  Friend WithEvents bt1dayBefore As System.Windows.Forms.Button
  Friend WithEvents dtIL As System.Windows.Forms.DateTimePicker
  Friend WithEvents btSearch As System.Windows.Forms.Button
  Friend WithEvents btToday As System.Windows.Forms.Button
  Friend WithEvents DgvList As clsDataGridViewList
  Friend WithEvents btSelect As System.Windows.Forms.Button
  Friend WithEvents btPrtDelivery As System.Windows.Forms.Button
  Friend WithEvents ntIcon As System.Windows.Forms.NotifyIcon
  Friend WithEvents menuNoti As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents tsMenuOpen As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tsMenuAbout As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tsmenuExit As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents lblNow As System.Windows.Forms.Label
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents btCancel As System.Windows.Forms.Button
  Friend WithEvents btSetup As System.Windows.Forms.Button
  Friend WithEvents btPrintGurae As System.Windows.Forms.Button
  Friend WithEvents btCashCalc As System.Windows.Forms.Button
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents rbMiniPrt As System.Windows.Forms.RadioButton
  Friend WithEvents rbA4Prt As System.Windows.Forms.RadioButton
  Friend WithEvents cbShowKj As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

End Class
