<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tbSearch = New System.Windows.Forms.TextBox
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.btQuickInsert = New crystalButton
        Me.btRecent = New crystalButton
        Me.btSearch = New crystalButton
        Me.dgvList = New ucDatagridviewL
        Me.btInsert = New crystalButton
        Me.btModify = New crystalButton
        Me.btView = New crystalButton
        Me.btClose = New crystalButton
        Me.btSelect = New crystalButton
        Me.btDown = New crystalButton
        Me.btUp = New crystalButton
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbSearch
        '
        Me.tbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSearch.Font = New System.Drawing.Font("Malgun Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSearch.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tbSearch.Location = New System.Drawing.Point(230, 429)
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(174, 26)
        Me.tbSearch.TabIndex = 1
        '
        'cboSearch
        '
        Me.cboSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSearch.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.Font = New System.Drawing.Font("Malgun Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(230, 460)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(174, 21)
        Me.cboSearch.TabIndex = 327
        Me.cboSearch.TabStop = False
        '
        'btQuickInsert
        '
        Me.btQuickInsert.AlignCenter = True
        Me.btQuickInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btQuickInsert.BackColor = System.Drawing.Color.White
        Me.btQuickInsert.BKColor = System.Drawing.Color.White
        Me.btQuickInsert.BorderColor = System.Drawing.Color.DarkBlue
        Me.btQuickInsert.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btQuickInsert.CaptionText = "빠른추가"
        Me.btQuickInsert.CaptionTextBottom = "BQI"
        Me.btQuickInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btQuickInsert.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btQuickInsert.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btQuickInsert.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.btQuickInsert.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btQuickInsert.HColor = System.Drawing.Color.DodgerBlue
        Me.btQuickInsert.Location = New System.Drawing.Point(579, 437)
        Me.btQuickInsert.Name = "btQuickInsert"
        Me.btQuickInsert.PlaySound = False
        Me.btQuickInsert.RoundButton = True
        Me.btQuickInsert.Size = New System.Drawing.Size(60, 47)
        Me.btQuickInsert.SoundFile = "Ding Of Replace 01.wav"
        Me.btQuickInsert.TabIndex = 331
        Me.btQuickInsert.TabStop = False
        Me.btQuickInsert.TopGradientColor = System.Drawing.Color.White
        Me.btQuickInsert.Value = ""
        '
        'btRecent
        '
        Me.btRecent.AlignCenter = True
        Me.btRecent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btRecent.BackColor = System.Drawing.Color.White
        Me.btRecent.BKColor = System.Drawing.Color.White
        Me.btRecent.BorderColor = System.Drawing.Color.DarkBlue
        Me.btRecent.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btRecent.CaptionText = "이전기록"
        Me.btRecent.CaptionTextBottom = "BNL"
        Me.btRecent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btRecent.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btRecent.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btRecent.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btRecent.HColor = System.Drawing.Color.DodgerBlue
        Me.btRecent.Location = New System.Drawing.Point(509, 437)
        Me.btRecent.Name = "btRecent"
        Me.btRecent.PlaySound = False
        Me.btRecent.RoundButton = True
        Me.btRecent.Size = New System.Drawing.Size(69, 47)
        Me.btRecent.SoundFile = "Ding Of Replace 01.wav"
        Me.btRecent.TabIndex = 330
        Me.btRecent.TabStop = False
        Me.btRecent.TopGradientColor = System.Drawing.Color.White
        Me.btRecent.Value = ""
        '
        'btSearch
        '
        Me.btSearch.AlignCenter = True
        Me.btSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSearch.BackColor = System.Drawing.Color.White
        Me.btSearch.BKColor = System.Drawing.Color.White
        Me.btSearch.BorderColor = System.Drawing.Color.DarkBlue
        Me.btSearch.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btSearch.CaptionText = "검색"
        Me.btSearch.CaptionTextBottom = "F5"
        Me.btSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSearch.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSearch.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSearch.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btSearch.HColor = System.Drawing.Color.DodgerBlue
        Me.btSearch.Location = New System.Drawing.Point(411, 426)
        Me.btSearch.Name = "btSearch"
        Me.btSearch.PlaySound = False
        Me.btSearch.RoundButton = True
        Me.btSearch.Size = New System.Drawing.Size(54, 58)
        Me.btSearch.SoundFile = "Ding Of Replace 01.wav"
        Me.btSearch.TabIndex = 329
        Me.btSearch.TabStop = False
        Me.btSearch.TopGradientColor = System.Drawing.Color.White
        Me.btSearch.Value = ""
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToResizeColumns = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvList.BackgroundColor = System.Drawing.Color.White
        Me.dgvList.CausesValidation = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.ColumnHeadersHeight = 28
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.EnableHeadersVisualStyles = False
        Me.dgvList.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvList.Location = New System.Drawing.Point(18, 16)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvList.RowTemplate.Height = 28
        Me.dgvList.SelBackColorOnEnter = System.Drawing.Color.RoyalBlue
        Me.dgvList.SelBackColorOnLeave = System.Drawing.Color.LightSkyBlue
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.SelForeColorOnEnter = System.Drawing.Color.Yellow
        Me.dgvList.SelForeColorOnLeave = System.Drawing.Color.Black
        Me.dgvList.Size = New System.Drawing.Size(939, 398)
        Me.dgvList.StandardTab = True
        Me.dgvList.TabIndex = 326
        '
        'btInsert
        '
        Me.btInsert.AlignCenter = True
        Me.btInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btInsert.BackColor = System.Drawing.Color.White
        Me.btInsert.BKColor = System.Drawing.Color.White
        Me.btInsert.BorderColor = System.Drawing.Color.DarkBlue
        Me.btInsert.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btInsert.CaptionText = "추가"
        Me.btInsert.CaptionTextBottom = "F2"
        Me.btInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btInsert.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btInsert.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btInsert.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btInsert.HColor = System.Drawing.Color.DodgerBlue
        Me.btInsert.Location = New System.Drawing.Point(640, 437)
        Me.btInsert.Name = "btInsert"
        Me.btInsert.PlaySound = False
        Me.btInsert.RoundButton = True
        Me.btInsert.Size = New System.Drawing.Size(60, 47)
        Me.btInsert.SoundFile = "Ding Of Replace 01.wav"
        Me.btInsert.TabIndex = 323
        Me.btInsert.TabStop = False
        Me.btInsert.TopGradientColor = System.Drawing.Color.White
        Me.btInsert.Value = ""
        '
        'btModify
        '
        Me.btModify.AlignCenter = True
        Me.btModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btModify.BackColor = System.Drawing.Color.White
        Me.btModify.BKColor = System.Drawing.Color.White
        Me.btModify.BorderColor = System.Drawing.Color.DarkBlue
        Me.btModify.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btModify.CaptionText = "수정"
        Me.btModify.CaptionTextBottom = "F3"
        Me.btModify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btModify.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btModify.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btModify.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btModify.HColor = System.Drawing.Color.DodgerBlue
        Me.btModify.Location = New System.Drawing.Point(701, 437)
        Me.btModify.Name = "btModify"
        Me.btModify.PlaySound = False
        Me.btModify.RoundButton = True
        Me.btModify.Size = New System.Drawing.Size(60, 47)
        Me.btModify.SoundFile = "Ding Of Replace 01.wav"
        Me.btModify.TabIndex = 321
        Me.btModify.TabStop = False
        Me.btModify.TopGradientColor = System.Drawing.Color.White
        Me.btModify.Value = ""
        '
        'btView
        '
        Me.btView.AlignCenter = True
        Me.btView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btView.BackColor = System.Drawing.Color.White
        Me.btView.BKColor = System.Drawing.Color.White
        Me.btView.BorderColor = System.Drawing.Color.DarkBlue
        Me.btView.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btView.CaptionText = "보기"
        Me.btView.CaptionTextBottom = "F4"
        Me.btView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btView.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btView.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btView.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btView.HColor = System.Drawing.Color.DodgerBlue
        Me.btView.Location = New System.Drawing.Point(762, 437)
        Me.btView.Name = "btView"
        Me.btView.PlaySound = False
        Me.btView.RoundButton = True
        Me.btView.Size = New System.Drawing.Size(60, 47)
        Me.btView.SoundFile = "Ding Of Replace 01.wav"
        Me.btView.TabIndex = 322
        Me.btView.TabStop = False
        Me.btView.TopGradientColor = System.Drawing.Color.White
        Me.btView.Value = ""
        '
        'btClose
        '
        Me.btClose.AlignCenter = True
        Me.btClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btClose.BackColor = System.Drawing.Color.White
        Me.btClose.BKColor = System.Drawing.Color.White
        Me.btClose.BorderColor = System.Drawing.Color.DarkBlue
        Me.btClose.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btClose.CaptionText = "취소"
        Me.btClose.CaptionTextBottom = "Esc"
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btClose.HColor = System.Drawing.Color.DodgerBlue
        Me.btClose.Location = New System.Drawing.Point(888, 426)
        Me.btClose.Name = "btClose"
        Me.btClose.PlaySound = False
        Me.btClose.RoundButton = True
        Me.btClose.Size = New System.Drawing.Size(64, 58)
        Me.btClose.SoundFile = "Ding Of Replace 01.wav"
        Me.btClose.TabIndex = 318
        Me.btClose.TabStop = False
        Me.btClose.TopGradientColor = System.Drawing.Color.White
        Me.btClose.Value = ""
        '
        'btSelect
        '
        Me.btSelect.AlignCenter = True
        Me.btSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSelect.BackColor = System.Drawing.Color.White
        Me.btSelect.BKColor = System.Drawing.Color.White
        Me.btSelect.BorderColor = System.Drawing.Color.DarkBlue
        Me.btSelect.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btSelect.CaptionText = "확인"
        Me.btSelect.CaptionTextBottom = "Enter"
        Me.btSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSelect.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSelect.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSelect.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btSelect.HColor = System.Drawing.Color.DodgerBlue
        Me.btSelect.Location = New System.Drawing.Point(823, 426)
        Me.btSelect.Name = "btSelect"
        Me.btSelect.PlaySound = False
        Me.btSelect.RoundButton = True
        Me.btSelect.Size = New System.Drawing.Size(64, 58)
        Me.btSelect.SoundFile = "Ding Of Replace 01.wav"
        Me.btSelect.TabIndex = 317
        Me.btSelect.TabStop = False
        Me.btSelect.TopGradientColor = System.Drawing.Color.White
        Me.btSelect.Value = ""
        '
        'btDown
        '
        Me.btDown.AlignCenter = True
        Me.btDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btDown.BackColor = System.Drawing.Color.White
        Me.btDown.BKColor = System.Drawing.Color.White
        Me.btDown.BorderColor = System.Drawing.Color.DarkBlue
        Me.btDown.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btDown.CaptionText = "▼"
        Me.btDown.CaptionTextBottom = "아래줄"
        Me.btDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDown.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDown.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDown.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btDown.HColor = System.Drawing.Color.DodgerBlue
        Me.btDown.Location = New System.Drawing.Point(79, 426)
        Me.btDown.Name = "btDown"
        Me.btDown.PlaySound = False
        Me.btDown.RoundButton = True
        Me.btDown.Size = New System.Drawing.Size(54, 58)
        Me.btDown.SoundFile = "Ding Of Replace 01.wav"
        Me.btDown.TabIndex = 315
        Me.btDown.TabStop = False
        Me.btDown.TopGradientColor = System.Drawing.Color.White
        Me.btDown.Value = ""
        '
        'btUp
        '
        Me.btUp.AlignCenter = True
        Me.btUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btUp.BackColor = System.Drawing.Color.White
        Me.btUp.BKColor = System.Drawing.Color.White
        Me.btUp.BorderColor = System.Drawing.Color.DarkBlue
        Me.btUp.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btUp.CaptionText = "▲"
        Me.btUp.CaptionTextBottom = "윗줄"
        Me.btUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btUp.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btUp.FontBottom = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btUp.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btUp.HColor = System.Drawing.Color.DodgerBlue
        Me.btUp.Location = New System.Drawing.Point(23, 426)
        Me.btUp.Name = "btUp"
        Me.btUp.PlaySound = False
        Me.btUp.RoundButton = True
        Me.btUp.Size = New System.Drawing.Size(54, 58)
        Me.btUp.SoundFile = "Ding Of Replace 01.wav"
        Me.btUp.TabIndex = 314
        Me.btUp.TabStop = False
        Me.btUp.TopGradientColor = System.Drawing.Color.White
        Me.btUp.Value = ""
        '
        'fmList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(974, 496)
        Me.Controls.Add(Me.btQuickInsert)
        Me.Controls.Add(Me.btRecent)
        Me.Controls.Add(Me.btSearch)
        Me.Controls.Add(Me.cboSearch)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.btInsert)
        Me.Controls.Add(Me.btModify)
        Me.Controls.Add(Me.btView)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btSelect)
        Me.Controls.Add(Me.tbSearch)
        Me.Controls.Add(Me.btDown)
        Me.Controls.Add(Me.btUp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btInsert As VelnoLia.crystalButton
    Friend WithEvents btModify As VelnoLia.crystalButton
    Friend WithEvents btView As VelnoLia.crystalButton
    Friend WithEvents btClose As VelnoLia.crystalButton
    Friend WithEvents btSelect As VelnoLia.crystalButton
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents btDown As VelnoLia.crystalButton
    Friend WithEvents btUp As VelnoLia.crystalButton
    Friend WithEvents dgvList As VelnoLia.ucDatagridviewL
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents btSearch As VelnoLia.crystalButton
    Friend WithEvents btRecent As VelnoLia.crystalButton
    Friend WithEvents btQuickInsert As crystalButton

End Class
