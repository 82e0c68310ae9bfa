<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmListWait
    Inherits VelnoLia.Form_Gray3D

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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '다음 프로시저는 Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim CellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim CellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgvList = New VelnoLia.ucDatagridviewL
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.bt2DayAfter = New VelnoLia.crystalButton
        Me.dtTo = New System.Windows.Forms.DateTimePicker
        Me.bt1dayAfter = New VelnoLia.crystalButton
        Me.bt2DayBefore = New VelnoLia.crystalButton
        Me.dtFrom = New System.Windows.Forms.DateTimePicker
        Me.bt1dayBefore = New VelnoLia.crystalButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.btToday = New VelnoLia.crystalButton
        Me.btSearch = New VelnoLia.crystalButton
        Me.btDayAfter = New VelnoLia.crystalButton
        Me.btBeforeDate = New VelnoLia.crystalButton
        Me.btSelect = New VelnoLia.crystalButton
        Me.btClose = New VelnoLia.crystalButton
        Me.btDown = New VelnoLia.crystalButton
        Me.btUp = New VelnoLia.crystalButton
        Me.UcPanelTitleH1 = New VelnoLia.ucPanelTitleH
        Me.cbPrint = New VelnoLia.crystalButton
        Me.bt견적불러오기 = New VelnoLia.crystalButton
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToResizeColumns = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvList.BackgroundColor = System.Drawing.Color.White
        Me.dgvList.CausesValidation = False
        CellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        CellStyle1.BackColor = System.Drawing.SystemColors.Control
        CellStyle1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        CellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = CellStyle1
        Me.dgvList.ColumnHeadersHeight = 28
        CellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyle2.BackColor = System.Drawing.Color.White
        CellStyle2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        CellStyle2.ForeColor = System.Drawing.Color.Black
        CellStyle2.SelectionBackColor = System.Drawing.Color.RoyalBlue
        CellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        CellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = CellStyle2
        Me.dgvList.EnableHeadersVisualStyles = False
        Me.dgvList.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvList.Location = New System.Drawing.Point(19, 67)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        CellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyle3.BackColor = System.Drawing.SystemColors.Control
        CellStyle3.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        CellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle3.SelectionBackColor = System.Drawing.Color.LightSteelBlue
        CellStyle3.SelectionForeColor = System.Drawing.Color.LightSteelBlue
        CellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.RowHeadersDefaultCellStyle = CellStyle3
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvList.RowTemplate.Height = 28
        Me.dgvList.SelBackColorOnEnter = System.Drawing.Color.RoyalBlue
        Me.dgvList.SelBackColorOnLeave = System.Drawing.Color.LightSkyBlue
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.SelForeColorOnEnter = System.Drawing.Color.Yellow
        Me.dgvList.SelForeColorOnLeave = System.Drawing.Color.Black
        Me.dgvList.Size = New System.Drawing.Size(936, 366)
        Me.dgvList.StandardTab = True
        Me.dgvList.TabIndex = 327
        Me.dgvList.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.bt2DayAfter)
        Me.GroupBox1.Controls.Add(Me.dtTo)
        Me.GroupBox1.Controls.Add(Me.bt1dayAfter)
        Me.GroupBox1.Controls.Add(Me.bt2DayBefore)
        Me.GroupBox1.Controls.Add(Me.dtFrom)
        Me.GroupBox1.Controls.Add(Me.bt1dayBefore)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(318, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(559, 51)
        Me.GroupBox1.TabIndex = 328
        Me.GroupBox1.TabStop = False
        '
        'bt2DayAfter
        '
        Me.bt2DayAfter.AlignCenter = True
        Me.bt2DayAfter.BackColor = System.Drawing.Color.White
        Me.bt2DayAfter.BKColor = System.Drawing.Color.White
        Me.bt2DayAfter.BorderColor = System.Drawing.Color.LightGray
        Me.bt2DayAfter.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt2DayAfter.CaptionText = ":"
        Me.bt2DayAfter.CaptionTextBottom = ""
        Me.bt2DayAfter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt2DayAfter.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt2DayAfter.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt2DayAfter.ForeColor = System.Drawing.Color.Gray
        Me.bt2DayAfter.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.bt2DayAfter.HColor = System.Drawing.Color.DodgerBlue
        Me.bt2DayAfter.Location = New System.Drawing.Point(508, 15)
        Me.bt2DayAfter.Name = "bt2DayAfter"
        Me.bt2DayAfter.PlaySound = False
        Me.bt2DayAfter.RoundButton = True
        Me.bt2DayAfter.Size = New System.Drawing.Size(42, 29)
        Me.bt2DayAfter.SoundFile = ""
        Me.bt2DayAfter.TabIndex = 332
        Me.bt2DayAfter.TabStop = False
        Me.bt2DayAfter.TopGradientColor = System.Drawing.Color.White
        Me.bt2DayAfter.Value = ""
        '
        'dtTo
        '
        Me.dtTo.CustomFormat = "MM/dd(dddd)"
        Me.dtTo.Font = New System.Drawing.Font("돋움", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTo.Location = New System.Drawing.Point(351, 15)
        Me.dtTo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTo.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(152, 32)
        Me.dtTo.TabIndex = 5
        Me.dtTo.TabStop = False
        '
        'bt1dayAfter
        '
        Me.bt1dayAfter.AlignCenter = True
        Me.bt1dayAfter.BackColor = System.Drawing.Color.White
        Me.bt1dayAfter.BKColor = System.Drawing.Color.White
        Me.bt1dayAfter.BorderColor = System.Drawing.Color.LightGray
        Me.bt1dayAfter.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt1dayAfter.CaptionText = ">"
        Me.bt1dayAfter.CaptionTextBottom = ""
        Me.bt1dayAfter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1dayAfter.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt1dayAfter.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt1dayAfter.ForeColor = System.Drawing.Color.Gray
        Me.bt1dayAfter.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.bt1dayAfter.HColor = System.Drawing.Color.DodgerBlue
        Me.bt1dayAfter.Location = New System.Drawing.Point(225, 15)
        Me.bt1dayAfter.Name = "bt1dayAfter"
        Me.bt1dayAfter.PlaySound = False
        Me.bt1dayAfter.RoundButton = True
        Me.bt1dayAfter.Size = New System.Drawing.Size(42, 29)
        Me.bt1dayAfter.SoundFile = ""
        Me.bt1dayAfter.TabIndex = 332
        Me.bt1dayAfter.TabStop = False
        Me.bt1dayAfter.TopGradientColor = System.Drawing.Color.White
        Me.bt1dayAfter.Value = ""
        '
        'bt2DayBefore
        '
        Me.bt2DayBefore.AlignCenter = True
        Me.bt2DayBefore.BackColor = System.Drawing.Color.White
        Me.bt2DayBefore.BKColor = System.Drawing.Color.White
        Me.bt2DayBefore.BorderColor = System.Drawing.Color.LightGray
        Me.bt2DayBefore.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt2DayBefore.CaptionText = ":"
        Me.bt2DayBefore.CaptionTextBottom = ""
        Me.bt2DayBefore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt2DayBefore.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt2DayBefore.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt2DayBefore.ForeColor = System.Drawing.Color.Gray
        Me.bt2DayBefore.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.bt2DayBefore.HColor = System.Drawing.Color.DodgerBlue
        Me.bt2DayBefore.Location = New System.Drawing.Point(305, 15)
        Me.bt2DayBefore.Name = "bt2DayBefore"
        Me.bt2DayBefore.PlaySound = False
        Me.bt2DayBefore.RoundButton = True
        Me.bt2DayBefore.Size = New System.Drawing.Size(42, 29)
        Me.bt2DayBefore.SoundFile = ""
        Me.bt2DayBefore.TabIndex = 331
        Me.bt2DayBefore.TabStop = False
        Me.bt2DayBefore.TopGradientColor = System.Drawing.Color.White
        Me.bt2DayBefore.Value = ""
        '
        'dtFrom
        '
        Me.dtFrom.CustomFormat = "MM/dd(dddd)"
        Me.dtFrom.Font = New System.Drawing.Font("돋움", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFrom.Location = New System.Drawing.Point(70, 15)
        Me.dtFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtFrom.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(152, 32)
        Me.dtFrom.TabIndex = 5
        Me.dtFrom.TabStop = False
        '
        'bt1dayBefore
        '
        Me.bt1dayBefore.AlignCenter = True
        Me.bt1dayBefore.BackColor = System.Drawing.Color.White
        Me.bt1dayBefore.BKColor = System.Drawing.Color.White
        Me.bt1dayBefore.BorderColor = System.Drawing.Color.LightGray
        Me.bt1dayBefore.BottomGreadientColor = System.Drawing.Color.Silver
        Me.bt1dayBefore.CaptionText = "<"
        Me.bt1dayBefore.CaptionTextBottom = ""
        Me.bt1dayBefore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1dayBefore.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt1dayBefore.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt1dayBefore.ForeColor = System.Drawing.Color.Gray
        Me.bt1dayBefore.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.bt1dayBefore.HColor = System.Drawing.Color.DodgerBlue
        Me.bt1dayBefore.Location = New System.Drawing.Point(25, 15)
        Me.bt1dayBefore.Name = "bt1dayBefore"
        Me.bt1dayBefore.PlaySound = False
        Me.bt1dayBefore.RoundButton = True
        Me.bt1dayBefore.Size = New System.Drawing.Size(42, 29)
        Me.bt1dayBefore.SoundFile = ""
        Me.bt1dayBefore.TabIndex = 331
        Me.bt1dayBefore.TabStop = False
        Me.bt1dayBefore.TopGradientColor = System.Drawing.Color.White
        Me.bt1dayBefore.Value = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("돋움", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(270, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 27)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "~"
        '
        'btToday
        '
        Me.btToday.AlignCenter = True
        Me.btToday.BackColor = System.Drawing.Color.White
        Me.btToday.BKColor = System.Drawing.Color.White
        Me.btToday.BorderColor = System.Drawing.Color.DarkBlue
        Me.btToday.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btToday.CaptionText = "t"
        Me.btToday.CaptionTextBottom = "h"
        Me.btToday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btToday.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btToday.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btToday.ForeColor = System.Drawing.Color.Black
        Me.btToday.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btToday.HColor = System.Drawing.Color.DodgerBlue
        Me.btToday.Location = New System.Drawing.Point(75, 10)
        Me.btToday.Name = "btToday"
        Me.btToday.PlaySound = False
        Me.btToday.RoundButton = True
        Me.btToday.Size = New System.Drawing.Size(52, 40)
        Me.btToday.SoundFile = ""
        Me.btToday.TabIndex = 333
        Me.btToday.TabStop = False
        Me.btToday.TopGradientColor = System.Drawing.Color.White
        Me.btToday.Value = ""
        '
        'btSearch
        '
        Me.btSearch.AlignCenter = True
        Me.btSearch.BackColor = System.Drawing.Color.White
        Me.btSearch.BKColor = System.Drawing.Color.White
        Me.btSearch.BorderColor = System.Drawing.Color.DarkBlue
        Me.btSearch.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btSearch.CaptionText = "s"
        Me.btSearch.CaptionTextBottom = "r"
        Me.btSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSearch.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSearch.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSearch.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btSearch.HColor = System.Drawing.Color.DodgerBlue
        Me.btSearch.Location = New System.Drawing.Point(901, 10)
        Me.btSearch.Name = "btSearch"
        Me.btSearch.PlaySound = False
        Me.btSearch.RoundButton = True
        Me.btSearch.Size = New System.Drawing.Size(52, 40)
        Me.btSearch.SoundFile = ""
        Me.btSearch.TabIndex = 334
        Me.btSearch.TabStop = False
        Me.btSearch.TopGradientColor = System.Drawing.Color.White
        Me.btSearch.Value = ""
        '
        'btDayAfter
        '
        Me.btDayAfter.AlignCenter = True
        Me.btDayAfter.BackColor = System.Drawing.Color.White
        Me.btDayAfter.BKColor = System.Drawing.Color.White
        Me.btDayAfter.BorderColor = System.Drawing.Color.DarkBlue
        Me.btDayAfter.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btDayAfter.CaptionText = "t-1"
        Me.btDayAfter.CaptionTextBottom = "d"
        Me.btDayAfter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDayAfter.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDayAfter.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDayAfter.ForeColor = System.Drawing.Color.Black
        Me.btDayAfter.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btDayAfter.HColor = System.Drawing.Color.DodgerBlue
        Me.btDayAfter.Location = New System.Drawing.Point(130, 10)
        Me.btDayAfter.Name = "btDayAfter"
        Me.btDayAfter.PlaySound = False
        Me.btDayAfter.RoundButton = True
        Me.btDayAfter.Size = New System.Drawing.Size(52, 40)
        Me.btDayAfter.SoundFile = ""
        Me.btDayAfter.TabIndex = 335
        Me.btDayAfter.TabStop = False
        Me.btDayAfter.TopGradientColor = System.Drawing.Color.White
        Me.btDayAfter.Value = ""
        '
        'btBeforeDate
        '
        Me.btBeforeDate.AlignCenter = True
        Me.btBeforeDate.BackColor = System.Drawing.Color.White
        Me.btBeforeDate.BKColor = System.Drawing.Color.White
        Me.btBeforeDate.BorderColor = System.Drawing.Color.DarkBlue
        Me.btBeforeDate.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btBeforeDate.CaptionText = "t+1"
        Me.btBeforeDate.CaptionTextBottom = "d"
        Me.btBeforeDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btBeforeDate.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btBeforeDate.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btBeforeDate.ForeColor = System.Drawing.Color.Black
        Me.btBeforeDate.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btBeforeDate.HColor = System.Drawing.Color.DodgerBlue
        Me.btBeforeDate.Location = New System.Drawing.Point(19, 10)
        Me.btBeforeDate.Name = "btBeforeDate"
        Me.btBeforeDate.PlaySound = False
        Me.btBeforeDate.RoundButton = True
        Me.btBeforeDate.Size = New System.Drawing.Size(52, 40)
        Me.btBeforeDate.SoundFile = ""
        Me.btBeforeDate.TabIndex = 336
        Me.btBeforeDate.TabStop = False
        Me.btBeforeDate.TopGradientColor = System.Drawing.Color.White
        Me.btBeforeDate.Value = ""
        '
        'btSelect
        '
        Me.btSelect.AlignCenter = True
        Me.btSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSelect.BackColor = System.Drawing.Color.White
        Me.btSelect.BKColor = System.Drawing.Color.White
        Me.btSelect.BorderColor = System.Drawing.Color.DarkBlue
        Me.btSelect.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btSelect.CaptionText = "s"
        Me.btSelect.CaptionTextBottom = "e"
        Me.btSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSelect.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSelect.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSelect.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btSelect.HColor = System.Drawing.Color.DodgerBlue
        Me.btSelect.Location = New System.Drawing.Point(711, 445)
        Me.btSelect.Name = "btSelect"
        Me.btSelect.PlaySound = False
        Me.btSelect.RoundButton = True
        Me.btSelect.Size = New System.Drawing.Size(122, 40)
        Me.btSelect.SoundFile = ""
        Me.btSelect.TabIndex = 337
        Me.btSelect.TabStop = False
        Me.btSelect.TopGradientColor = System.Drawing.Color.White
        Me.btSelect.Value = ""
        '
        'btClose
        '
        Me.btClose.AlignCenter = True
        Me.btClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btClose.BackColor = System.Drawing.Color.White
        Me.btClose.BKColor = System.Drawing.Color.White
        Me.btClose.BorderColor = System.Drawing.Color.DarkBlue
        Me.btClose.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btClose.CaptionText = "c"
        Me.btClose.CaptionTextBottom = "l"
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btClose.HColor = System.Drawing.Color.DodgerBlue
        Me.btClose.Location = New System.Drawing.Point(834, 445)
        Me.btClose.Name = "btClose"
        Me.btClose.PlaySound = False
        Me.btClose.RoundButton = True
        Me.btClose.Size = New System.Drawing.Size(122, 40)
        Me.btClose.SoundFile = ""
        Me.btClose.TabIndex = 338
        Me.btClose.TabStop = False
        Me.btClose.TopGradientColor = System.Drawing.Color.White
        Me.btClose.Value = ""
        '
        'btDown
        '
        Me.btDown.AlignCenter = True
        Me.btDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDown.BackColor = System.Drawing.Color.White
        Me.btDown.BKColor = System.Drawing.Color.White
        Me.btDown.BorderColor = System.Drawing.Color.DarkBlue
        Me.btDown.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btDown.CaptionText = "◁"
        Me.btDown.CaptionTextBottom = "▷"
        Me.btDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDown.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDown.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDown.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btDown.HColor = System.Drawing.Color.DodgerBlue
        Me.btDown.Location = New System.Drawing.Point(76, 445)
        Me.btDown.Name = "btDown"
        Me.btDown.PlaySound = False
        Me.btDown.RoundButton = True
        Me.btDown.Size = New System.Drawing.Size(52, 40)
        Me.btDown.SoundFile = ""
        Me.btDown.TabIndex = 340
        Me.btDown.TabStop = False
        Me.btDown.TopGradientColor = System.Drawing.Color.White
        Me.btDown.Value = ""
        '
        'btUp
        '
        Me.btUp.AlignCenter = True
        Me.btUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btUp.BackColor = System.Drawing.Color.White
        Me.btUp.BKColor = System.Drawing.Color.White
        Me.btUp.BorderColor = System.Drawing.Color.DarkBlue
        Me.btUp.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btUp.CaptionText = "▲"
        Me.btUp.CaptionTextBottom = "▽"
        Me.btUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btUp.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btUp.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btUp.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btUp.HColor = System.Drawing.Color.DodgerBlue
        Me.btUp.Location = New System.Drawing.Point(16, 445)
        Me.btUp.Name = "btUp"
        Me.btUp.PlaySound = False
        Me.btUp.RoundButton = True
        Me.btUp.Size = New System.Drawing.Size(52, 40)
        Me.btUp.SoundFile = ""
        Me.btUp.TabIndex = 339
        Me.btUp.TabStop = False
        Me.btUp.TopGradientColor = System.Drawing.Color.White
        Me.btUp.Value = ""
        '
        'UcPanelTitleH1
        '
        Me.UcPanelTitleH1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcPanelTitleH1.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Sub_WHite
        Me.UcPanelTitleH1.Location = New System.Drawing.Point(9, 55)
        Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
        Me.UcPanelTitleH1.Size = New System.Drawing.Size(957, 389)
        Me.UcPanelTitleH1.TabIndex = 359
        Me.UcPanelTitleH1.TabStop = False
        Me.UcPanelTitleH1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleH1.TitleCenter = False
        Me.UcPanelTitleH1.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH1.TitleText = "처방입력대기"
        Me.UcPanelTitleH1.TitleWidth = 100
        '
        'cbPrint
        '
        Me.cbPrint.AlignCenter = True
        Me.cbPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPrint.BackColor = System.Drawing.Color.White
        Me.cbPrint.BKColor = System.Drawing.Color.White
        Me.cbPrint.BorderColor = System.Drawing.Color.DarkBlue
        Me.cbPrint.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.cbPrint.CaptionText = "m(&p)"
        Me.cbPrint.CaptionTextBottom = "e(&R)"
        Me.cbPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbPrint.Enabled = False
        Me.cbPrint.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cbPrint.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cbPrint.ForeColorBottom = System.Drawing.Color.DimGray
        Me.cbPrint.HColor = System.Drawing.Color.DodgerBlue
        Me.cbPrint.Location = New System.Drawing.Point(588, 445)
        Me.cbPrint.Name = "cbPrint"
        Me.cbPrint.PlaySound = False
        Me.cbPrint.RoundButton = True
        Me.cbPrint.Size = New System.Drawing.Size(122, 40)
        Me.cbPrint.SoundFile = ""
        Me.cbPrint.TabIndex = 360
        Me.cbPrint.TabStop = False
        Me.cbPrint.TopGradientColor = System.Drawing.Color.White
        Me.cbPrint.Value = ""
        '
        'bt견적불러오기
        '
        Me.bt견적불러오기.AlignCenter = True
        Me.bt견적불러오기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt견적불러오기.BackColor = System.Drawing.Color.White
        Me.bt견적불러오기.BKColor = System.Drawing.Color.White
        Me.bt견적불러오기.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt견적불러오기.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt견적불러오기.CaptionText = "v&e"
        Me.bt견적불러오기.CaptionTextBottom = "&Edit"
        Me.bt견적불러오기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt견적불러오기.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt견적불러오기.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt견적불러오기.ForeColorBottom = System.Drawing.Color.DimGray
        Me.bt견적불러오기.HColor = System.Drawing.Color.DodgerBlue
        Me.bt견적불러오기.Location = New System.Drawing.Point(134, 445)
        Me.bt견적불러오기.Name = "bt견적불러오기"
        Me.bt견적불러오기.PlaySound = False
        Me.bt견적불러오기.RoundButton = True
        Me.bt견적불러오기.Size = New System.Drawing.Size(122, 40)
        Me.bt견적불러오기.SoundFile = ""
        Me.bt견적불러오기.TabIndex = 361
        Me.bt견적불러오기.TabStop = False
        Me.bt견적불러오기.TopGradientColor = System.Drawing.Color.White
        Me.bt견적불러오기.Value = ""
        Me.bt견적불러오기.Visible = False
        '
        'fmListWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.BGColorGreen = False
        Me.ClientSize = New System.Drawing.Size(974, 496)
        Me.ControlBox = False
        Me.Controls.Add(Me.bt견적불러오기)
        Me.Controls.Add(Me.cbPrint)
        Me.Controls.Add(Me.btDown)
        Me.Controls.Add(Me.btUp)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btSelect)
        Me.Controls.Add(Me.btBeforeDate)
        Me.Controls.Add(Me.btDayAfter)
        Me.Controls.Add(Me.btToday)
        Me.Controls.Add(Me.btSearch)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.UcPanelTitleH1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmListWait"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "처방입력대기"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As ucDatagridviewL
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt1dayBefore As VelnoLia.crystalButton
    Friend WithEvents btToday As VelnoLia.crystalButton
    Friend WithEvents btSearch As VelnoLia.crystalButton
    Friend WithEvents bt1dayAfter As VelnoLia.crystalButton
    Friend WithEvents bt2DayAfter As VelnoLia.crystalButton
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt2DayBefore As VelnoLia.crystalButton
    Friend WithEvents btDayAfter As VelnoLia.crystalButton
    Friend WithEvents btBeforeDate As VelnoLia.crystalButton
    Friend WithEvents btSelect As VelnoLia.crystalButton
    Friend WithEvents btClose As VelnoLia.crystalButton
    Friend WithEvents btDown As VelnoLia.crystalButton
    Friend WithEvents btUp As VelnoLia.crystalButton
    Friend WithEvents UcPanelTitleH1 As VelnoLia.ucPanelTitleH
    Friend WithEvents cbPrint As VelnoLia.crystalButton
    Friend WithEvents bt견적불러오기 As VelnoLia.crystalButton
End Class
