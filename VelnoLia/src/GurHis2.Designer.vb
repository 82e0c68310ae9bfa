<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GurHis2
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    Friend WithEvents ck발수주내역 As System.Windows.Forms.CheckBox
    Friend WithEvents ck견적내역 As System.Windows.Forms.CheckBox
    Friend WithEvents ck중복제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck입출금내역 As System.Windows.Forms.CheckBox
    Friend WithEvents ck품명규격순 As System.Windows.Forms.CheckBox
    Friend WithEvents ck같은계정만 As System.Windows.Forms.CheckBox
    Friend WithEvents ck대체거래처기준 As System.Windows.Forms.CheckBox
    Friend WithEvents ck건별합산처리 As System.Windows.Forms.CheckBox
    Friend WithEvents ck선택사원만 As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm폰트 As System.Windows.Forms.MenuItem
    Friend WithEvents ck최종일자만 As System.Windows.Forms.CheckBox
    'NOTE: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.FpItem = New FarPoint.Win.Spread.FpSpread()
        Me.lstItem = New FarPoint.Win.Spread.SheetView()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt더미 = New System.Windows.Forms.Button()
        Me.ck발수주내역 = New System.Windows.Forms.CheckBox()
        Me.ck견적내역 = New System.Windows.Forms.CheckBox()
        Me.ck중복제외 = New System.Windows.Forms.CheckBox()
        Me.ck입출금내역 = New System.Windows.Forms.CheckBox()
        Me.ck품명규격순 = New System.Windows.Forms.CheckBox()
        Me.ck같은계정만 = New System.Windows.Forms.CheckBox()
        Me.ck최종일자만 = New System.Windows.Forms.CheckBox()
        Me.ck대체거래처기준 = New System.Windows.Forms.CheckBox()
        Me.ck건별합산처리 = New System.Windows.Forms.CheckBox()
        Me.ck선택사원만 = New System.Windows.Forms.CheckBox()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm폰트 = New System.Windows.Forms.MenuItem()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = "FpItem, Sheet1, Row 0, Column 0, "
        Me.FpItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FpItem.Location = New System.Drawing.Point(0, 0)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(688, 488)
        Me.FpItem.TabIndex = 4
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance7
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = "합계"
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 7
        Me.lstItem.RowCount = 0
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = "사원"
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = "일시"
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = "구분"
        Me.lstItem.ColumnHeader.Cells.Get(0, 4).Value = "계정과목"
        Me.lstItem.ColumnHeader.Cells.Get(0, 5).Value = "내역"
        Me.lstItem.ColumnHeader.Cells.Get(0, 6).Value = "주소"
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Location = New System.Drawing.Point(480, 496)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(96, 40)
        Me.bt확인.TabIndex = 5
        Me.bt확인.Text = "확 인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(584, 496)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 40)
        Me.bt취소.TabIndex = 6
        Me.bt취소.Text = "닫기(ESC)"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'bt더미
        '
        Me.bt더미.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt더미.Location = New System.Drawing.Point(104, 200)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(75, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "N"
        '
        'ck발수주내역
        '
        Me.ck발수주내역.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck발수주내역.BackColor = System.Drawing.Color.Transparent
        Me.ck발수주내역.Location = New System.Drawing.Point(8, 512)
        Me.ck발수주내역.Name = "ck발수주내역"
        Me.ck발수주내역.Size = New System.Drawing.Size(112, 24)
        Me.ck발수주내역.TabIndex = 15
        Me.ck발수주내역.Text = "발주서 포함"
        Me.ck발수주내역.UseVisualStyleBackColor = False
        '
        'ck견적내역
        '
        Me.ck견적내역.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck견적내역.BackColor = System.Drawing.Color.Transparent
        Me.ck견적내역.Location = New System.Drawing.Point(8, 492)
        Me.ck견적내역.Name = "ck견적내역"
        Me.ck견적내역.Size = New System.Drawing.Size(112, 24)
        Me.ck견적내역.TabIndex = 14
        Me.ck견적내역.Text = "견적서 포함"
        Me.ck견적내역.UseVisualStyleBackColor = False
        '
        'ck중복제외
        '
        Me.ck중복제외.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck중복제외.BackColor = System.Drawing.Color.Transparent
        Me.ck중복제외.Location = New System.Drawing.Point(104, 512)
        Me.ck중복제외.Name = "ck중복제외"
        Me.ck중복제외.Size = New System.Drawing.Size(112, 24)
        Me.ck중복제외.TabIndex = 16
        Me.ck중복제외.Text = "주문중복제외"
        Me.ck중복제외.UseVisualStyleBackColor = False
        '
        'ck입출금내역
        '
        Me.ck입출금내역.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck입출금내역.BackColor = System.Drawing.Color.Transparent
        Me.ck입출금내역.Location = New System.Drawing.Point(436, 495)
        Me.ck입출금내역.Name = "ck입출금내역"
        Me.ck입출금내역.Size = New System.Drawing.Size(112, 18)
        Me.ck입출금내역.TabIndex = 17
        Me.ck입출금내역.Text = "입출금내역"
        Me.ck입출금내역.UseVisualStyleBackColor = False
        '
        'ck품명규격순
        '
        Me.ck품명규격순.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck품명규격순.BackColor = System.Drawing.Color.Transparent
        Me.ck품명규격순.Location = New System.Drawing.Point(200, 512)
        Me.ck품명규격순.Name = "ck품명규격순"
        Me.ck품명규격순.Size = New System.Drawing.Size(112, 24)
        Me.ck품명규격순.TabIndex = 18
        Me.ck품명규격순.Text = "품명규격별 순"
        Me.ck품명규격순.UseVisualStyleBackColor = False
        '
        'ck같은계정만
        '
        Me.ck같은계정만.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck같은계정만.BackColor = System.Drawing.Color.Transparent
        Me.ck같은계정만.Location = New System.Drawing.Point(104, 492)
        Me.ck같은계정만.Name = "ck같은계정만"
        Me.ck같은계정만.Size = New System.Drawing.Size(112, 24)
        Me.ck같은계정만.TabIndex = 19
        Me.ck같은계정만.Text = "같은계정만"
        Me.ck같은계정만.UseVisualStyleBackColor = False
        '
        'ck최종일자만
        '
        Me.ck최종일자만.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck최종일자만.BackColor = System.Drawing.Color.Transparent
        Me.ck최종일자만.Location = New System.Drawing.Point(200, 493)
        Me.ck최종일자만.Name = "ck최종일자만"
        Me.ck최종일자만.Size = New System.Drawing.Size(112, 24)
        Me.ck최종일자만.TabIndex = 20
        Me.ck최종일자만.Text = "최종일자만"
        Me.ck최종일자만.UseVisualStyleBackColor = False
        '
        'ck대체거래처기준
        '
        Me.ck대체거래처기준.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck대체거래처기준.BackColor = System.Drawing.Color.Transparent
        Me.ck대체거래처기준.Location = New System.Drawing.Point(318, 496)
        Me.ck대체거래처기준.Name = "ck대체거래처기준"
        Me.ck대체거래처기준.Size = New System.Drawing.Size(112, 18)
        Me.ck대체거래처기준.TabIndex = 21
        Me.ck대체거래처기준.Text = "메모거래처기준"
        Me.ck대체거래처기준.UseVisualStyleBackColor = False
        '
        'ck건별합산처리
        '
        Me.ck건별합산처리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck건별합산처리.BackColor = System.Drawing.Color.Transparent
        Me.ck건별합산처리.ForeColor = System.Drawing.Color.Blue
        Me.ck건별합산처리.Location = New System.Drawing.Point(318, 515)
        Me.ck건별합산처리.Name = "ck건별합산처리"
        Me.ck건별합산처리.Size = New System.Drawing.Size(112, 18)
        Me.ck건별합산처리.TabIndex = 22
        Me.ck건별합산처리.Text = "건 별 합 산"
        Me.ck건별합산처리.UseVisualStyleBackColor = False
        '
        'ck선택사원만
        '
        Me.ck선택사원만.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck선택사원만.BackColor = System.Drawing.Color.Transparent
        Me.ck선택사원만.Location = New System.Drawing.Point(436, 512)
        Me.ck선택사원만.Name = "ck선택사원만"
        Me.ck선택사원만.Size = New System.Drawing.Size(112, 24)
        Me.ck선택사원만.TabIndex = 23
        Me.ck선택사원만.Text = "선택사원만"
        Me.ck선택사원만.UseVisualStyleBackColor = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm폰트})
        '
        'ctm폰트
        '
        Me.ctm폰트.Index = 0
        Me.ctm폰트.Text = "글꼴설정"
        '
        'GurHis2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 542)
        Me.Controls.Add(Me.ck선택사원만)
        Me.Controls.Add(Me.ck건별합산처리)
        Me.Controls.Add(Me.ck대체거래처기준)
        Me.Controls.Add(Me.ck최종일자만)
        Me.Controls.Add(Me.ck같은계정만)
        Me.Controls.Add(Me.ck품명규격순)
        Me.Controls.Add(Me.ck입출금내역)
        Me.Controls.Add(Me.ck중복제외)
        Me.Controls.Add(Me.ck발수주내역)
        Me.Controls.Add(Me.ck견적내역)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.FpItem)
        Me.Name = "GurHis2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "검색 SEARCH "
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
