<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmQuickRegItem

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnBarCode = New VelnoLia.ucPanelTitleH
        Me.tbBarCode = New VelnoLia.ucTextBoxE
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cbPartName = New System.Windows.Forms.ComboBox
        Me.pnPartName = New VelnoLia.ucPanelTitleH
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.tbItemname = New VelnoLia.ucTextBoxE
        Me.pnItemName = New VelnoLia.ucPanelTitleH
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.tbGyu = New VelnoLia.ucTextBoxE
        Me.pnGyu = New VelnoLia.ucPanelTitleH
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.tbOutPr = New VelnoLia.ucTextBoxE
        Me.pnOutPr = New VelnoLia.ucPanelTitleH
        Me.btSave = New VelnoLia.crystalButton
        Me.btSaveNnew = New VelnoLia.crystalButton
        Me.btCancel = New VelnoLia.crystalButton
        Me.btInsertPart = New System.Windows.Forms.Button
        Me.CrystalButton1 = New VelnoLia.crystalButton
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnBarCode
        '
        Me.pnBarCode.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_Blue
        Me.pnBarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnBarCode.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnBarCode.Location = New System.Drawing.Point(0, 0)
        Me.pnBarCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnBarCode.Name = "pnBarCode"
        Me.pnBarCode.Size = New System.Drawing.Size(404, 57)
        Me.pnBarCode.TabIndex = 0
        Me.pnBarCode.TabStop = False
        Me.pnBarCode.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnBarCode.TitleCenter = False
        Me.pnBarCode.TitleFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnBarCode.TitleText = "Bar Code"
        Me.pnBarCode.TitleWidth = 100
        '
        'tbBarCode
        '
        Me.tbBarCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBarCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBarCode.FocusedBackColor = System.Drawing.Color.White
        Me.tbBarCode.FocusedFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBarCode.FocusedForeColor = System.Drawing.Color.Blue
        Me.tbBarCode.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBarCode.Location = New System.Drawing.Point(107, 15)
        Me.tbBarCode.Name = "tbBarCode"
        Me.tbBarCode.NormalFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBarCode.NumericOnly = False
        Me.tbBarCode.Size = New System.Drawing.Size(225, 28)
        Me.tbBarCode.TabIndex = 1
        Me.tbBarCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tbBarCode)
        Me.Panel1.Controls.Add(Me.pnBarCode)
        Me.Panel1.Location = New System.Drawing.Point(21, 115)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(404, 57)
        Me.Panel1.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cbPartName)
        Me.Panel2.Controls.Add(Me.pnPartName)
        Me.Panel2.Location = New System.Drawing.Point(21, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(403, 57)
        Me.Panel2.TabIndex = 4
        '
        'cbPartName
        '
        Me.cbPartName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPartName.BackColor = System.Drawing.Color.LemonChiffon
        Me.cbPartName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPartName.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cbPartName.FormattingEnabled = True
        Me.cbPartName.Location = New System.Drawing.Point(107, 15)
        Me.cbPartName.Name = "cbPartName"
        Me.cbPartName.Size = New System.Drawing.Size(279, 29)
        Me.cbPartName.TabIndex = 999
        Me.cbPartName.TabStop = False
        '
        'pnPartName
        '
        Me.pnPartName.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_Blue
        Me.pnPartName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnPartName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnPartName.Location = New System.Drawing.Point(0, 0)
        Me.pnPartName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnPartName.Name = "pnPartName"
        Me.pnPartName.Size = New System.Drawing.Size(403, 57)
        Me.pnPartName.TabIndex = 0
        Me.pnPartName.TabStop = False
        Me.pnPartName.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnPartName.TitleCenter = False
        Me.pnPartName.TitleFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnPartName.TitleText = "부위명"
        Me.pnPartName.TitleWidth = 100
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.tbItemname)
        Me.Panel3.Controls.Add(Me.pnItemName)
        Me.Panel3.Location = New System.Drawing.Point(21, 176)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(406, 57)
        Me.Panel3.TabIndex = 4
        '
        'tbItemname
        '
        Me.tbItemname.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbItemname.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbItemname.FocusedBackColor = System.Drawing.Color.White
        Me.tbItemname.FocusedFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbItemname.FocusedForeColor = System.Drawing.Color.Blue
        Me.tbItemname.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbItemname.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbItemname.Location = New System.Drawing.Point(107, 15)
        Me.tbItemname.Name = "tbItemname"
        Me.tbItemname.NormalFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbItemname.NumericOnly = False
        Me.tbItemname.Size = New System.Drawing.Size(282, 28)
        Me.tbItemname.TabIndex = 2
        Me.tbItemname.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnItemName
        '
        Me.pnItemName.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_Blue
        Me.pnItemName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnItemName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnItemName.Location = New System.Drawing.Point(0, 0)
        Me.pnItemName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnItemName.Name = "pnItemName"
        Me.pnItemName.Size = New System.Drawing.Size(406, 57)
        Me.pnItemName.TabIndex = 0
        Me.pnItemName.TabStop = False
        Me.pnItemName.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnItemName.TitleCenter = False
        Me.pnItemName.TitleFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnItemName.TitleText = "품명"
        Me.pnItemName.TitleWidth = 100
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.tbGyu)
        Me.Panel4.Controls.Add(Me.pnGyu)
        Me.Panel4.Location = New System.Drawing.Point(21, 239)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(405, 57)
        Me.Panel4.TabIndex = 5
        '
        'tbGyu
        '
        Me.tbGyu.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbGyu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbGyu.FocusedBackColor = System.Drawing.Color.White
        Me.tbGyu.FocusedFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbGyu.FocusedForeColor = System.Drawing.Color.Blue
        Me.tbGyu.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbGyu.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbGyu.Location = New System.Drawing.Point(107, 15)
        Me.tbGyu.Name = "tbGyu"
        Me.tbGyu.NormalFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbGyu.NumericOnly = False
        Me.tbGyu.Size = New System.Drawing.Size(281, 28)
        Me.tbGyu.TabIndex = 3
        Me.tbGyu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnGyu
        '
        Me.pnGyu.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_Blue
        Me.pnGyu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnGyu.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnGyu.Location = New System.Drawing.Point(0, 0)
        Me.pnGyu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnGyu.Name = "pnGyu"
        Me.pnGyu.Size = New System.Drawing.Size(405, 57)
        Me.pnGyu.TabIndex = 0
        Me.pnGyu.TabStop = False
        Me.pnGyu.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnGyu.TitleCenter = False
        Me.pnGyu.TitleFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnGyu.TitleText = "규격"
        Me.pnGyu.TitleWidth = 100
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.tbOutPr)
        Me.Panel5.Controls.Add(Me.pnOutPr)
        Me.Panel5.Location = New System.Drawing.Point(92, 300)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(334, 57)
        Me.Panel5.TabIndex = 6
        '
        'tbOutPr
        '
        Me.tbOutPr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOutPr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbOutPr.FocusedBackColor = System.Drawing.Color.White
        Me.tbOutPr.FocusedFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOutPr.FocusedForeColor = System.Drawing.Color.Blue
        Me.tbOutPr.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOutPr.Location = New System.Drawing.Point(107, 15)
        Me.tbOutPr.Name = "tbOutPr"
        Me.tbOutPr.NormalFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOutPr.NumericOnly = False
        Me.tbOutPr.Size = New System.Drawing.Size(210, 28)
        Me.tbOutPr.TabIndex = 4
        Me.tbOutPr.Text = "0"
        Me.tbOutPr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnOutPr
        '
        Me.pnOutPr.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_Blue
        Me.pnOutPr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnOutPr.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnOutPr.Location = New System.Drawing.Point(0, 0)
        Me.pnOutPr.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnOutPr.Name = "pnOutPr"
        Me.pnOutPr.Size = New System.Drawing.Size(334, 57)
        Me.pnOutPr.TabIndex = 0
        Me.pnOutPr.TabStop = False
        Me.pnOutPr.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnOutPr.TitleCenter = False
        Me.pnOutPr.TitleFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnOutPr.TitleText = "판매가"
        Me.pnOutPr.TitleWidth = 100
        '
        'btSave
        '
        Me.btSave.AlignCenter = True
        Me.btSave.BackColor = System.Drawing.Color.White
        Me.btSave.BKColor = System.Drawing.Color.White
        Me.btSave.BorderColor = System.Drawing.Color.DarkBlue
        Me.btSave.BottomGreadientColor = System.Drawing.Color.Silver
        Me.btSave.CaptionText = "저장(F2)"
        Me.btSave.CaptionTextBottom = "ENTER"
        Me.btSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSave.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSave.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btSave.HColor = System.Drawing.Color.DodgerBlue
        Me.btSave.Location = New System.Drawing.Point(75, 373)
        Me.btSave.Name = "btSave"
        Me.btSave.PlaySound = False
        Me.btSave.RoundButton = True
        Me.btSave.Size = New System.Drawing.Size(93, 48)
        Me.btSave.SoundFile = Nothing
        Me.btSave.TabIndex = 5
        Me.btSave.TabStop = False
        Me.btSave.TopGradientColor = System.Drawing.Color.White
        Me.btSave.Value = ""
        '
        'btSaveNnew
        '
        Me.btSaveNnew.AlignCenter = True
        Me.btSaveNnew.BackColor = System.Drawing.Color.White
        Me.btSaveNnew.BKColor = System.Drawing.Color.White
        Me.btSaveNnew.BorderColor = System.Drawing.Color.DarkBlue
        Me.btSaveNnew.BottomGreadientColor = System.Drawing.Color.Silver
        Me.btSaveNnew.CaptionText = "저장후신규(F3)"
        Me.btSaveNnew.CaptionTextBottom = "+ENTER"
        Me.btSaveNnew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSaveNnew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSaveNnew.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSaveNnew.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btSaveNnew.HColor = System.Drawing.Color.DodgerBlue
        Me.btSaveNnew.Location = New System.Drawing.Point(169, 373)
        Me.btSaveNnew.Name = "btSaveNnew"
        Me.btSaveNnew.PlaySound = False
        Me.btSaveNnew.RoundButton = True
        Me.btSaveNnew.Size = New System.Drawing.Size(93, 48)
        Me.btSaveNnew.SoundFile = Nothing
        Me.btSaveNnew.TabIndex = 8
        Me.btSaveNnew.TabStop = False
        Me.btSaveNnew.TopGradientColor = System.Drawing.Color.White
        Me.btSaveNnew.Value = ""
        '
        'btCancel
        '
        Me.btCancel.AlignCenter = True
        Me.btCancel.BackColor = System.Drawing.Color.White
        Me.btCancel.BKColor = System.Drawing.Color.White
        Me.btCancel.BorderColor = System.Drawing.Color.DarkBlue
        Me.btCancel.BottomGreadientColor = System.Drawing.Color.Silver
        Me.btCancel.CaptionText = "종료(F4)/ESC"
        Me.btCancel.CaptionTextBottom = "+ESC"
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancel.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancel.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btCancel.HColor = System.Drawing.Color.DodgerBlue
        Me.btCancel.Location = New System.Drawing.Point(263, 373)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.PlaySound = False
        Me.btCancel.RoundButton = True
        Me.btCancel.Size = New System.Drawing.Size(93, 48)
        Me.btCancel.SoundFile = Nothing
        Me.btCancel.TabIndex = 9
        Me.btCancel.TabStop = False
        Me.btCancel.TopGradientColor = System.Drawing.Color.White
        Me.btCancel.Value = ""
        '
        'btInsertPart
        '
        Me.btInsertPart.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btInsertPart.FlatAppearance.BorderSize = 0
        Me.btInsertPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btInsertPart.ForeColor = System.Drawing.Color.Blue
        Me.btInsertPart.Location = New System.Drawing.Point(276, 8)
        Me.btInsertPart.Name = "btInsertPart"
        Me.btInsertPart.Size = New System.Drawing.Size(137, 20)
        Me.btInsertPart.TabIndex = 10
        Me.btInsertPart.TabStop = False
        Me.btInsertPart.Text = "품목코드정보입력"
        Me.btInsertPart.UseVisualStyleBackColor = False
        '
        'CrystalButton1
        '
        Me.CrystalButton1.AlignCenter = True
        Me.CrystalButton1.BackColor = System.Drawing.Color.White
        Me.CrystalButton1.BKColor = System.Drawing.Color.White
        Me.CrystalButton1.BorderColor = System.Drawing.Color.DarkBlue
        Me.CrystalButton1.BottomGreadientColor = System.Drawing.Color.Silver
        Me.CrystalButton1.CaptionText = "바코드"
        Me.CrystalButton1.CaptionTextBottom = "리더기"
        Me.CrystalButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalButton1.Enabled = False
        Me.CrystalButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.CrystalButton1.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.CrystalButton1.ForeColorBottom = System.Drawing.Color.DimGray
        Me.CrystalButton1.HColor = System.Drawing.Color.DodgerBlue
        Me.CrystalButton1.Location = New System.Drawing.Point(358, 127)
        Me.CrystalButton1.Name = "CrystalButton1"
        Me.CrystalButton1.PlaySound = False
        Me.CrystalButton1.RoundButton = True
        Me.CrystalButton1.Size = New System.Drawing.Size(54, 34)
        Me.CrystalButton1.SoundFile = Nothing
        Me.CrystalButton1.TabIndex = 11
        Me.CrystalButton1.TabStop = False
        Me.CrystalButton1.TopGradientColor = System.Drawing.Color.White
        Me.CrystalButton1.Value = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(174, 92)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(249, 20)
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Text = "포장단위를 관리대상 품목으로 등록"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'fmQuickRegItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.BGColorGreen = False
        Me.ClientSize = New System.Drawing.Size(443, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CrystalButton1)
        Me.Controls.Add(Me.btInsertPart)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btSaveNnew)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmQuickRegItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "신속등록"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnBarCode As VelnoLia.ucPanelTitleH
    Friend WithEvents tbBarCode As VelnoLia.ucTextBoxE
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbPartName As System.Windows.Forms.ComboBox
    Friend WithEvents pnPartName As VelnoLia.ucPanelTitleH
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tbItemname As VelnoLia.ucTextBoxE
    Friend WithEvents pnItemName As VelnoLia.ucPanelTitleH
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents tbGyu As VelnoLia.ucTextBoxE
    Friend WithEvents pnGyu As VelnoLia.ucPanelTitleH
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents tbOutPr As VelnoLia.ucTextBoxE
    Friend WithEvents pnOutPr As VelnoLia.ucPanelTitleH
    Friend WithEvents btSave As VelnoLia.crystalButton
    Friend WithEvents btSaveNnew As VelnoLia.crystalButton
    Friend WithEvents btCancel As VelnoLia.crystalButton
    Friend WithEvents btInsertPart As System.Windows.Forms.Button
    Friend WithEvents CrystalButton1 As VelnoLia.crystalButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
