<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmListPanme이전거래
    Inherits Form_Gray3D

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Me.components IsNot Nothing Then
            Me.components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If VBdb.IsNetFrame35 Then
            Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
            Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
            Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
            Me.bt2DayAfter = New crystalButton
            Me.dgvList = New ucDatagridviewL
            Me.bt이전내역으로매출 = New crystalButton
            Me.dtTo = New System.Windows.Forms.DateTimePicker
            Me.btClose = New crystalButton
            Me.bt1dayAfter = New crystalButton
            Me.bt2DayBefore = New crystalButton
            Me.btDown = New crystalButton
            Me.bt1dayBefore = New crystalButton
            Me.btBeforeDate = New crystalButton
            Me.dtFrom = New System.Windows.Forms.DateTimePicker
            Me.btDayAfter = New crystalButton
            Me.btSearch = New crystalButton
            Me.GroupBox1 = New System.Windows.Forms.GroupBox
            Me.Label1 = New System.Windows.Forms.Label
            Me.btUp = New crystalButton
            Me.btToday = New crystalButton
            Me.bt전체반품 = New crystalButton
            Me.btPrintGurae = New crystalButton
            Me.bt영수증스캔 = New crystalButton
            Me.btReciept = New crystalButton
            Me.UcPanelTitleH1 = New ucPanelTitleH
            Me.bt일부반품 = New crystalButton
            Me.bt신용승인취소 = New crystalButton
            Me.ck전체사원 = New System.Windows.Forms.CheckBox
            Me.bt입력시각 = New crystalButton
            CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GroupBox1.SuspendLayout()
            Me.SuspendLayout()
            '
            'bt2DayAfter
            '
            Me.bt2DayAfter.AlignCenter = True
            Me.bt2DayAfter.BackColor = System.Drawing.Color.White
            Me.bt2DayAfter.BKColor = System.Drawing.Color.White
            Me.bt2DayAfter.BorderColor = System.Drawing.Color.LightGray
            Me.bt2DayAfter.BottomGreadientColor = System.Drawing.Color.Silver
            Me.bt2DayAfter.CaptionText = "◀희망일자"
            Me.bt2DayAfter.CaptionTextBottom = ""
            Me.bt2DayAfter.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt2DayAfter.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
            Me.bt2DayAfter.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt2DayAfter.ForeColor = System.Drawing.Color.Gray
            Me.bt2DayAfter.ForeColorBottom = System.Drawing.SystemColors.ControlText
            Me.bt2DayAfter.HColor = System.Drawing.Color.DodgerBlue
            Me.bt2DayAfter.Location = New System.Drawing.Point(505, 12)
            Me.bt2DayAfter.Name = "bt2DayAfter"
            Me.bt2DayAfter.PlaySound = False
            Me.bt2DayAfter.RoundButton = True
            Me.bt2DayAfter.Size = New System.Drawing.Size(46, 29)
            Me.bt2DayAfter.SoundFile = "apps\lormelia\audio\btnclick5.mp3"
            Me.bt2DayAfter.TabIndex = 332
            Me.bt2DayAfter.TabStop = False
            Me.bt2DayAfter.TopGradientColor = System.Drawing.Color.White
            Me.bt2DayAfter.Value = ""
            '
            'dgvList
            '
            Me.dgvList.AllowUserToAddRows = False
            Me.dgvList.AllowUserToResizeColumns = False
            Me.dgvList.AllowUserToResizeRows = False
            Me.dgvList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.dgvList.BackgroundColor = System.Drawing.Color.White
            Me.dgvList.CausesValidation = False
            DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
            DataGridViewCellStyle1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
            DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
            DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
            DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
            Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
            Me.dgvList.ColumnHeadersHeight = 28
            DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
            DataGridViewCellStyle2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
            DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.RoyalBlue
            DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
            DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
            Me.dgvList.DefaultCellStyle = DataGridViewCellStyle2
            Me.dgvList.EnableHeadersVisualStyles = False
            Me.dgvList.GridColor = System.Drawing.Color.Gainsboro
            Me.dgvList.Location = New System.Drawing.Point(18, 61)
            Me.dgvList.MultiSelect = False
            Me.dgvList.Name = "dgvList"
            Me.dgvList.ReadOnly = True
            DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
            DataGridViewCellStyle3.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
            Me.dgvList.Size = New System.Drawing.Size(937, 367)
            Me.dgvList.TabIndex = 0
            '
            'bt이전내역으로매출
            '
            Me.bt이전내역으로매출.AlignCenter = True
            Me.bt이전내역으로매출.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt이전내역으로매출.BackColor = System.Drawing.Color.White
            Me.bt이전내역으로매출.BKColor = System.Drawing.Color.White
            Me.bt이전내역으로매출.BorderColor = System.Drawing.Color.DarkBlue
            Me.bt이전내역으로매출.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt이전내역으로매출.CaptionText = "매출전환"
            Me.bt이전내역으로매출.CaptionTextBottom = "F3"
            Me.bt이전내역으로매출.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt이전내역으로매출.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt이전내역으로매출.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt이전내역으로매출.ForeColorBottom = System.Drawing.Color.DimGray
            Me.bt이전내역으로매출.HColor = System.Drawing.Color.DodgerBlue
            Me.bt이전내역으로매출.Location = New System.Drawing.Point(325, 442)
            Me.bt이전내역으로매출.Name = "bt이전내역으로매출"
            Me.bt이전내역으로매출.PlaySound = False
            Me.bt이전내역으로매출.RoundButton = True
            Me.bt이전내역으로매출.Size = New System.Drawing.Size(116, 42)
            Me.bt이전내역으로매출.SoundFile = "apps\lormelia\audio\btnclick13.mp3"
            Me.bt이전내역으로매출.TabIndex = 347
            Me.bt이전내역으로매출.TabStop = False
            Me.bt이전내역으로매출.TopGradientColor = System.Drawing.Color.White
            Me.bt이전내역으로매출.Value = ""
            '
            'dtTo
            '
            Me.dtTo.CustomFormat = "yyyy-MM-dd"
            Me.dtTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtTo.Location = New System.Drawing.Point(348, 12)
            Me.dtTo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
            Me.dtTo.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
            Me.dtTo.Name = "dtTo"
            Me.dtTo.Size = New System.Drawing.Size(152, 29)
            Me.dtTo.TabIndex = 5
            Me.dtTo.TabStop = False
            '
            'btClose
            '
            Me.btClose.AlignCenter = True
            Me.btClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btClose.BackColor = System.Drawing.Color.White
            Me.btClose.BKColor = System.Drawing.Color.White
            Me.btClose.BorderColor = System.Drawing.Color.DarkBlue
            Me.btClose.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btClose.CaptionText = "나가기"
            Me.btClose.CaptionTextBottom = "Esc"
            Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btClose.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btClose.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btClose.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btClose.HColor = System.Drawing.Color.DodgerBlue
            Me.btClose.Location = New System.Drawing.Point(864, 442)
            Me.btClose.Name = "btClose"
            Me.btClose.PlaySound = False
            Me.btClose.RoundButton = True
            Me.btClose.Size = New System.Drawing.Size(90, 42)
            Me.btClose.SoundFile = "apps\lormelia\audio\btnclick11.mp3"
            Me.btClose.TabIndex = 348
            Me.btClose.TabStop = False
            Me.btClose.TopGradientColor = System.Drawing.Color.White
            Me.btClose.Value = ""
            '
            'bt1dayAfter
            '
            Me.bt1dayAfter.AlignCenter = True
            Me.bt1dayAfter.BackColor = System.Drawing.Color.White
            Me.bt1dayAfter.BKColor = System.Drawing.Color.White
            Me.bt1dayAfter.BorderColor = System.Drawing.Color.LightGray
            Me.bt1dayAfter.BottomGreadientColor = System.Drawing.Color.Silver
            Me.bt1dayAfter.CaptionText = "D◀"
            Me.bt1dayAfter.CaptionTextBottom = ""
            Me.bt1dayAfter.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt1dayAfter.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
            Me.bt1dayAfter.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt1dayAfter.ForeColor = System.Drawing.Color.Gray
            Me.bt1dayAfter.ForeColorBottom = System.Drawing.SystemColors.ControlText
            Me.bt1dayAfter.HColor = System.Drawing.Color.DodgerBlue
            Me.bt1dayAfter.Location = New System.Drawing.Point(217, 12)
            Me.bt1dayAfter.Name = "bt1dayAfter"
            Me.bt1dayAfter.PlaySound = False
            Me.bt1dayAfter.RoundButton = True
            Me.bt1dayAfter.Size = New System.Drawing.Size(46, 29)
            Me.bt1dayAfter.SoundFile = "apps\lormelia\audio\btnclick5.mp3"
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
            Me.bt2DayBefore.CaptionText = "▶희망일자"
            Me.bt2DayBefore.CaptionTextBottom = ""
            Me.bt2DayBefore.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt2DayBefore.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
            Me.bt2DayBefore.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt2DayBefore.ForeColor = System.Drawing.Color.Gray
            Me.bt2DayBefore.ForeColorBottom = System.Drawing.SystemColors.ControlText
            Me.bt2DayBefore.HColor = System.Drawing.Color.DodgerBlue
            Me.bt2DayBefore.Location = New System.Drawing.Point(297, 12)
            Me.bt2DayBefore.Name = "bt2DayBefore"
            Me.bt2DayBefore.PlaySound = False
            Me.bt2DayBefore.RoundButton = True
            Me.bt2DayBefore.Size = New System.Drawing.Size(46, 29)
            Me.bt2DayBefore.SoundFile = "apps\lormelia\audio\btnclick5.mp3"
            Me.bt2DayBefore.TabIndex = 331
            Me.bt2DayBefore.TabStop = False
            Me.bt2DayBefore.TopGradientColor = System.Drawing.Color.White
            Me.bt2DayBefore.Value = ""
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
            Me.btDown.CaptionTextBottom = "Down"
            Me.btDown.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btDown.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btDown.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btDown.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btDown.HColor = System.Drawing.Color.DodgerBlue
            Me.btDown.Location = New System.Drawing.Point(77, 441)
            Me.btDown.Name = "btDown"
            Me.btDown.PlaySound = False
            Me.btDown.RoundButton = True
            Me.btDown.Size = New System.Drawing.Size(51, 42)
            Me.btDown.SoundFile = "apps\lormelia\audio\btnclick1.mp3"
            Me.btDown.TabIndex = 350
            Me.btDown.TabStop = False
            Me.btDown.TopGradientColor = System.Drawing.Color.White
            Me.btDown.Value = ""
            '
            'bt1dayBefore
            '
            Me.bt1dayBefore.AlignCenter = True
            Me.bt1dayBefore.BackColor = System.Drawing.Color.White
            Me.bt1dayBefore.BKColor = System.Drawing.Color.White
            Me.bt1dayBefore.BorderColor = System.Drawing.Color.LightGray
            Me.bt1dayBefore.BottomGreadientColor = System.Drawing.Color.Silver
            Me.bt1dayBefore.CaptionText = "D▶"
            Me.bt1dayBefore.CaptionTextBottom = ""
            Me.bt1dayBefore.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt1dayBefore.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
            Me.bt1dayBefore.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt1dayBefore.ForeColor = System.Drawing.Color.Gray
            Me.bt1dayBefore.ForeColorBottom = System.Drawing.SystemColors.ControlText
            Me.bt1dayBefore.HColor = System.Drawing.Color.DodgerBlue
            Me.bt1dayBefore.Location = New System.Drawing.Point(9, 12)
            Me.bt1dayBefore.Name = "bt1dayBefore"
            Me.bt1dayBefore.PlaySound = False
            Me.bt1dayBefore.RoundButton = True
            Me.bt1dayBefore.Size = New System.Drawing.Size(46, 29)
            Me.bt1dayBefore.SoundFile = "apps\lormelia\audio\btnclick5.mp3"
            Me.bt1dayBefore.TabIndex = 331
            Me.bt1dayBefore.TabStop = False
            Me.bt1dayBefore.TopGradientColor = System.Drawing.Color.White
            Me.bt1dayBefore.Value = ""
            '
            'btBeforeDate
            '
            Me.btBeforeDate.AlignCenter = True
            Me.btBeforeDate.BackColor = System.Drawing.Color.White
            Me.btBeforeDate.BKColor = System.Drawing.Color.White
            Me.btBeforeDate.BorderColor = System.Drawing.Color.DarkBlue
            Me.btBeforeDate.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btBeforeDate.CaptionText = "전일자"
            Me.btBeforeDate.CaptionTextBottom = "Up"
            Me.btBeforeDate.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btBeforeDate.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btBeforeDate.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btBeforeDate.ForeColor = System.Drawing.Color.Black
            Me.btBeforeDate.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btBeforeDate.HColor = System.Drawing.Color.DodgerBlue
            Me.btBeforeDate.Location = New System.Drawing.Point(23, 6)
            Me.btBeforeDate.Name = "btBeforeDate"
            Me.btBeforeDate.PlaySound = False
            Me.btBeforeDate.RoundButton = True
            Me.btBeforeDate.Size = New System.Drawing.Size(51, 40)
            Me.btBeforeDate.SoundFile = "apps\lormelia\audio\btnclick7.mp3"
            Me.btBeforeDate.TabIndex = 346
            Me.btBeforeDate.TabStop = False
            Me.btBeforeDate.TopGradientColor = System.Drawing.Color.White
            Me.btBeforeDate.Value = ""
            '
            'dtFrom
            '
            Me.dtFrom.CustomFormat = "yyyy-MM-dd"
            Me.dtFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtFrom.Location = New System.Drawing.Point(59, 12)
            Me.dtFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
            Me.dtFrom.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
            Me.dtFrom.Name = "dtFrom"
            Me.dtFrom.Size = New System.Drawing.Size(152, 29)
            Me.dtFrom.TabIndex = 5
            Me.dtFrom.TabStop = False
            '
            'btDayAfter
            '
            Me.btDayAfter.AlignCenter = True
            Me.btDayAfter.BackColor = System.Drawing.Color.White
            Me.btDayAfter.BKColor = System.Drawing.Color.White
            Me.btDayAfter.BorderColor = System.Drawing.Color.DarkBlue
            Me.btDayAfter.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btDayAfter.CaptionText = "익일자"
            Me.btDayAfter.CaptionTextBottom = "Down"
            Me.btDayAfter.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btDayAfter.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btDayAfter.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btDayAfter.ForeColor = System.Drawing.Color.Black
            Me.btDayAfter.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btDayAfter.HColor = System.Drawing.Color.DodgerBlue
            Me.btDayAfter.Location = New System.Drawing.Point(134, 6)
            Me.btDayAfter.Name = "btDayAfter"
            Me.btDayAfter.PlaySound = False
            Me.btDayAfter.RoundButton = True
            Me.btDayAfter.Size = New System.Drawing.Size(51, 40)
            Me.btDayAfter.SoundFile = "apps\lormelia\audio\btnclick7.mp3"
            Me.btDayAfter.TabIndex = 345
            Me.btDayAfter.TabStop = False
            Me.btDayAfter.TopGradientColor = System.Drawing.Color.White
            Me.btDayAfter.Value = ""
            '
            'btSearch
            '
            Me.btSearch.AlignCenter = True
            Me.btSearch.BackColor = System.Drawing.Color.White
            Me.btSearch.BKColor = System.Drawing.Color.White
            Me.btSearch.BorderColor = System.Drawing.Color.DarkBlue
            Me.btSearch.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btSearch.CaptionText = "검색"
            Me.btSearch.CaptionTextBottom = "F5"
            Me.btSearch.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btSearch.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btSearch.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btSearch.ForeColor = System.Drawing.Color.Black
            Me.btSearch.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btSearch.HColor = System.Drawing.Color.DodgerBlue
            Me.btSearch.Location = New System.Drawing.Point(907, 6)
            Me.btSearch.Name = "btSearch"
            Me.btSearch.PlaySound = False
            Me.btSearch.RoundButton = True
            Me.btSearch.Size = New System.Drawing.Size(51, 40)
            Me.btSearch.SoundFile = "apps\lormelia\audio\btnclick2.mp3"
            Me.btSearch.TabIndex = 344
            Me.btSearch.TabStop = False
            Me.btSearch.TopGradientColor = System.Drawing.Color.White
            Me.btSearch.Value = ""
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
            Me.GroupBox1.Location = New System.Drawing.Point(343, 1)
            Me.GroupBox1.Name = "GroupBox1"
            Me.GroupBox1.Size = New System.Drawing.Size(559, 46)
            Me.GroupBox1.TabIndex = 342
            Me.GroupBox1.TabStop = False
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.Label1.Location = New System.Drawing.Point(266, 13)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(33, 27)
            Me.Label1.TabIndex = 7
            Me.Label1.Text = "~"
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
            Me.btUp.CaptionTextBottom = "Up"
            Me.btUp.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btUp.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btUp.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btUp.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btUp.HColor = System.Drawing.Color.DodgerBlue
            Me.btUp.Location = New System.Drawing.Point(16, 441)
            Me.btUp.Name = "btUp"
            Me.btUp.PlaySound = False
            Me.btUp.RoundButton = True
            Me.btUp.Size = New System.Drawing.Size(51, 42)
            Me.btUp.SoundFile = "apps\lormelia\audio\btnclick1.mp3"
            Me.btUp.TabIndex = 349
            Me.btUp.TabStop = False
            Me.btUp.TopGradientColor = System.Drawing.Color.White
            Me.btUp.Value = ""
            '
            'btToday
            '
            Me.btToday.AlignCenter = True
            Me.btToday.BackColor = System.Drawing.Color.White
            Me.btToday.BKColor = System.Drawing.Color.White
            Me.btToday.BorderColor = System.Drawing.Color.DarkBlue
            Me.btToday.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btToday.CaptionText = "당일"
            Me.btToday.CaptionTextBottom = "F4"
            Me.btToday.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btToday.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btToday.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btToday.ForeColor = System.Drawing.Color.Black
            Me.btToday.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btToday.HColor = System.Drawing.Color.DodgerBlue
            Me.btToday.Location = New System.Drawing.Point(79, 6)
            Me.btToday.Name = "btToday"
            Me.btToday.PlaySound = False
            Me.btToday.RoundButton = True
            Me.btToday.Size = New System.Drawing.Size(51, 40)
            Me.btToday.SoundFile = "apps\lormelia\audio\btnclick3.mp3"
            Me.btToday.TabIndex = 343
            Me.btToday.TabStop = False
            Me.btToday.TopGradientColor = System.Drawing.Color.White
            Me.btToday.Value = ""
            '
            'bt전체반품
            '
            Me.bt전체반품.AlignCenter = True
            Me.bt전체반품.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt전체반품.BackColor = System.Drawing.Color.White
            Me.bt전체반품.BKColor = System.Drawing.Color.White
            Me.bt전체반품.BorderColor = System.Drawing.Color.DarkBlue
            Me.bt전체반품.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt전체반품.CaptionText = "전체반품"
            Me.bt전체반품.CaptionTextBottom = "F1"
            Me.bt전체반품.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt전체반품.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt전체반품.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt전체반품.ForeColorBottom = System.Drawing.Color.DimGray
            Me.bt전체반품.HColor = System.Drawing.Color.DodgerBlue
            Me.bt전체반품.Location = New System.Drawing.Point(145, 442)
            Me.bt전체반품.Name = "bt전체반품"
            Me.bt전체반품.PlaySound = False
            Me.bt전체반품.RoundButton = True
            Me.bt전체반품.Size = New System.Drawing.Size(89, 42)
            Me.bt전체반품.SoundFile = "apps\lormelia\audio\btnclick12.mp3"
            Me.bt전체반품.TabIndex = 356
            Me.bt전체반품.TabStop = False
            Me.bt전체반품.TopGradientColor = System.Drawing.Color.White
            Me.bt전체반품.Value = ""
            '
            'btPrintGurae
            '
            Me.btPrintGurae.AlignCenter = True
            Me.btPrintGurae.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btPrintGurae.BackColor = System.Drawing.Color.White
            Me.btPrintGurae.BKColor = System.Drawing.Color.White
            Me.btPrintGurae.BorderColor = System.Drawing.Color.DarkBlue
            Me.btPrintGurae.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btPrintGurae.CaptionText = "구래포맷"
            Me.btPrintGurae.CaptionTextBottom = "F7"
            Me.btPrintGurae.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btPrintGurae.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btPrintGurae.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btPrintGurae.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btPrintGurae.HColor = System.Drawing.Color.DodgerBlue
            Me.btPrintGurae.Location = New System.Drawing.Point(680, 442)
            Me.btPrintGurae.Name = "btPrintGurae"
            Me.btPrintGurae.PlaySound = False
            Me.btPrintGurae.RoundButton = True
            Me.btPrintGurae.Size = New System.Drawing.Size(90, 42)
            Me.btPrintGurae.SoundFile = "apps\lormelia\audio\btnclick14.mp3"
            Me.btPrintGurae.TabIndex = 358
            Me.btPrintGurae.TabStop = False
            Me.btPrintGurae.TopGradientColor = System.Drawing.Color.White
            Me.btPrintGurae.Value = ""
            '
            'bt영수증스캔
            '
            Me.bt영수증스캔.AlignCenter = True
            Me.bt영수증스캔.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt영수증스캔.BackColor = System.Drawing.Color.White
            Me.bt영수증스캔.BKColor = System.Drawing.Color.White
            Me.bt영수증스캔.BorderColor = System.Drawing.Color.DarkBlue
            Me.bt영수증스캔.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.bt영수증스캔.CaptionText = "영수증스캔"
            Me.bt영수증스캔.CaptionTextBottom = "F8"
            Me.bt영수증스캔.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt영수증스캔.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt영수증스캔.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt영수증스캔.ForeColorBottom = System.Drawing.Color.DimGray
            Me.bt영수증스캔.HColor = System.Drawing.Color.DodgerBlue
            Me.bt영수증스캔.Location = New System.Drawing.Point(772, 442)
            Me.bt영수증스캔.Name = "bt영수증스캔"
            Me.bt영수증스캔.PlaySound = False
            Me.bt영수증스캔.RoundButton = True
            Me.bt영수증스캔.Size = New System.Drawing.Size(90, 42)
            Me.bt영수증스캔.SoundFile = "apps\lormelia\audio\btnclick14.mp3"
            Me.bt영수증스캔.TabIndex = 357
            Me.bt영수증스캔.TabStop = False
            Me.bt영수증스캔.TopGradientColor = System.Drawing.Color.White
            Me.bt영수증스캔.Value = ""
            '
            'btReciept
            '
            Me.btReciept.AlignCenter = True
            Me.btReciept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btReciept.BackColor = System.Drawing.Color.White
            Me.btReciept.BKColor = System.Drawing.Color.White
            Me.btReciept.BorderColor = System.Drawing.Color.DarkBlue
            Me.btReciept.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btReciept.CaptionText = "영수증출력"
            Me.btReciept.CaptionTextBottom = "F6"
            Me.btReciept.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btReciept.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btReciept.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btReciept.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btReciept.HColor = System.Drawing.Color.DodgerBlue
            Me.btReciept.Location = New System.Drawing.Point(588, 442)
            Me.btReciept.Name = "btReciept"
            Me.btReciept.PlaySound = False
            Me.btReciept.RoundButton = True
            Me.btReciept.Size = New System.Drawing.Size(90, 42)
            Me.btReciept.SoundFile = "apps\lormelia\audio\btnclick14.mp3"
            Me.btReciept.TabIndex = 359
            Me.btReciept.TabStop = False
            Me.btReciept.TopGradientColor = System.Drawing.Color.White
            Me.btReciept.Value = ""
            '
            'UcPanelTitleH1
            '
            Me.UcPanelTitleH1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.UcPanelTitleH1.BkColor = ucPanelTitleH.eBkColor.Sub_WHite
            Me.UcPanelTitleH1.Location = New System.Drawing.Point(8, 50)
            Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
            Me.UcPanelTitleH1.Size = New System.Drawing.Size(959, 390)
            Me.UcPanelTitleH1.TabIndex = 363
            Me.UcPanelTitleH1.TabStop = False
            Me.UcPanelTitleH1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.UcPanelTitleH1.TitleCenter = False
            Me.UcPanelTitleH1.TitleFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.UcPanelTitleH1.TitleText = "이전거래 리스트"
            Me.UcPanelTitleH1.TitleWidth = 100
            '
            'bt일부반품
            '
            Me.bt일부반품.AlignCenter = True
            Me.bt일부반품.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt일부반품.BackColor = System.Drawing.Color.White
            Me.bt일부반품.BKColor = System.Drawing.Color.White
            Me.bt일부반품.BorderColor = System.Drawing.Color.DarkBlue
            Me.bt일부반품.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt일부반품.CaptionText = "일부반품"
            Me.bt일부반품.CaptionTextBottom = "F2"
            Me.bt일부반품.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt일부반품.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt일부반품.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt일부반품.ForeColorBottom = System.Drawing.Color.DimGray
            Me.bt일부반품.HColor = System.Drawing.Color.DodgerBlue
            Me.bt일부반품.Location = New System.Drawing.Point(235, 442)
            Me.bt일부반품.Name = "bt일부반품"
            Me.bt일부반품.PlaySound = False
            Me.bt일부반품.RoundButton = True
            Me.bt일부반품.Size = New System.Drawing.Size(89, 42)
            Me.bt일부반품.SoundFile = "apps\lormelia\audio\btnclick10.mp3"
            Me.bt일부반품.TabIndex = 364
            Me.bt일부반품.TabStop = False
            Me.bt일부반품.TopGradientColor = System.Drawing.Color.White
            Me.bt일부반품.Value = ""
            '
            'bt신용승인취소
            '
            Me.bt신용승인취소.AlignCenter = True
            Me.bt신용승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt신용승인취소.BackColor = System.Drawing.Color.White
            Me.bt신용승인취소.BKColor = System.Drawing.Color.White
            Me.bt신용승인취소.BorderColor = System.Drawing.Color.DarkBlue
            Me.bt신용승인취소.BottomGreadientColor = System.Drawing.Color.DodgerBlue
            Me.bt신용승인취소.CaptionText = "신용승인취소"
            Me.bt신용승인취소.CaptionTextBottom = "F9"
            Me.bt신용승인취소.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt신용승인취소.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt신용승인취소.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt신용승인취소.ForeColorBottom = System.Drawing.Color.DimGray
            Me.bt신용승인취소.HColor = System.Drawing.Color.DodgerBlue
            Me.bt신용승인취소.Location = New System.Drawing.Point(457, 442)
            Me.bt신용승인취소.Name = "bt신용승인취소"
            Me.bt신용승인취소.PlaySound = False
            Me.bt신용승인취소.RoundButton = True
            Me.bt신용승인취소.Size = New System.Drawing.Size(111, 42)
            Me.bt신용승인취소.SoundFile = "apps\lormelia\audio\btnclick16.mp3"
            Me.bt신용승인취소.TabIndex = 365
            Me.bt신용승인취소.TabStop = False
            Me.bt신용승인취소.TopGradientColor = System.Drawing.Color.White
            Me.bt신용승인취소.Value = ""
            '
            'ck전체사원
            '
            Me.ck전체사원.AutoSize = True
            Me.ck전체사원.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(237, Byte), Integer))
            Me.ck전체사원.Location = New System.Drawing.Point(200, 21)
            Me.ck전체사원.Name = "ck전체사원"
            Me.ck전체사원.Size = New System.Drawing.Size(72, 16)
            Me.ck전체사원.TabIndex = 366
            Me.ck전체사원.TabStop = False
            Me.ck전체사원.Text = "전체사원"
            Me.ck전체사원.UseVisualStyleBackColor = False
            '
            'bt입력시각
            '
            Me.bt입력시각.AlignCenter = True
            Me.bt입력시각.BackColor = System.Drawing.Color.White
            Me.bt입력시각.BKColor = System.Drawing.Color.White
            Me.bt입력시각.BorderColor = System.Drawing.Color.DarkBlue
            Me.bt입력시각.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.bt입력시각.CaptionText = "입력시각"
            Me.bt입력시각.CaptionTextBottom = "우클릭"
            Me.bt입력시각.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt입력시각.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt입력시각.FontBottom = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt입력시각.ForeColor = System.Drawing.Color.Black
            Me.bt입력시각.ForeColorBottom = System.Drawing.Color.DimGray
            Me.bt입력시각.HColor = System.Drawing.Color.DodgerBlue
            Me.bt입력시각.Location = New System.Drawing.Point(278, 6)
            Me.bt입력시각.Name = "bt입력시각"
            Me.bt입력시각.PlaySound = False
            Me.bt입력시각.RoundButton = True
            Me.bt입력시각.Size = New System.Drawing.Size(51, 40)
            Me.bt입력시각.SoundFile = "apps\lormelia\audio\btnclick9.mp3"
            Me.bt입력시각.TabIndex = 367
            Me.bt입력시각.TabStop = False
            Me.bt입력시각.TopGradientColor = System.Drawing.Color.White
            Me.bt입력시각.Value = ""
            '
            'fmListPanme이전거래
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
            Me.BGColorGreen = False
            Me.ClientSize = New System.Drawing.Size(974, 496)
            Me.ControlBox = False
            Me.Controls.Add(Me.bt입력시각)
            Me.Controls.Add(Me.ck전체사원)
            Me.Controls.Add(Me.bt신용승인취소)
            Me.Controls.Add(Me.bt일부반품)
            Me.Controls.Add(Me.btReciept)
            Me.Controls.Add(Me.btPrintGurae)
            Me.Controls.Add(Me.bt영수증스캔)
            Me.Controls.Add(Me.bt전체반품)
            Me.Controls.Add(Me.dgvList)
            Me.Controls.Add(Me.bt이전내역으로매출)
            Me.Controls.Add(Me.btClose)
            Me.Controls.Add(Me.btDown)
            Me.Controls.Add(Me.btBeforeDate)
            Me.Controls.Add(Me.btDayAfter)
            Me.Controls.Add(Me.btSearch)
            Me.Controls.Add(Me.GroupBox1)
            Me.Controls.Add(Me.btUp)
            Me.Controls.Add(Me.btToday)
            Me.Controls.Add(Me.UcPanelTitleH1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
            Me.KeyPreview = True
            Me.Name = "fmListPanme이전거래"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "PANME_LIST이전거래"
            CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
            Me.GroupBox1.ResumeLayout(False)
            Me.GroupBox1.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End If
    End Sub
    Friend WithEvents bt2DayAfter As crystalButton
    Friend WithEvents dgvList As ucDatagridviewL
    Friend WithEvents bt이전내역으로매출 As crystalButton
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents btClose As crystalButton
    Friend WithEvents bt1dayAfter As crystalButton
    Friend WithEvents bt2DayBefore As crystalButton
    Friend WithEvents btDown As crystalButton
    Friend WithEvents bt1dayBefore As crystalButton
    Friend WithEvents btBeforeDate As crystalButton
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btDayAfter As crystalButton
    Friend WithEvents btSearch As crystalButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btUp As crystalButton
    Friend WithEvents btToday As crystalButton
    Friend WithEvents bt전체반품 As crystalButton
    Friend WithEvents btPrintGurae As crystalButton
    Friend WithEvents bt영수증스캔 As crystalButton
    Friend WithEvents btReciept As crystalButton
    Friend WithEvents UcPanelTitleH1 As ucPanelTitleH
    Friend WithEvents bt일부반품 As crystalButton
    Friend WithEvents bt신용승인취소 As crystalButton
    Friend WithEvents ck전체사원 As System.Windows.Forms.CheckBox
    Friend WithEvents bt입력시각 As crystalButton
End Class
