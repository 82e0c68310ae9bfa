<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogInPc
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents bt일괄취소 As System.Windows.Forms.Button
    Friend WithEvents bt일괄선택 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt일괄취소 = New System.Windows.Forms.Button
        Me.bt일괄선택 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt일괄삭제 = New System.Windows.Forms.Button
        Me.bt로그아웃 = New System.Windows.Forms.Button
        Me.bt개별삭제 = New System.Windows.Forms.Button
        Me.bt전체삭제 = New System.Windows.Forms.Button
        Me.FpItem = New FarPoint.Win.Spread.FpSpread
        Me.lstItem = New FarPoint.Win.Spread.SheetView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt일괄취소
        '
        Me.bt일괄취소.Location = New System.Drawing.Point(519, 149)
        Me.bt일괄취소.Name = "bt일괄취소"
        Me.bt일괄취소.Size = New System.Drawing.Size(112, 32)
        Me.bt일괄취소.TabIndex = 13
        Me.bt일괄취소.Text = "일괄취소(&C)"
        '
        'bt일괄선택
        '
        Me.bt일괄선택.Location = New System.Drawing.Point(519, 117)
        Me.bt일괄선택.Name = "bt일괄선택"
        Me.bt일괄선택.Size = New System.Drawing.Size(112, 32)
        Me.bt일괄선택.TabIndex = 12
        Me.bt일괄선택.Text = "일괄선택(&A)"
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(519, 12)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(112, 40)
        Me.bt확인.TabIndex = 67
        Me.bt확인.Text = "확인(&O)"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(519, 53)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(112, 40)
        Me.bt취소.TabIndex = 68
        Me.bt취소.Text = "취소(&X)"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(496, 402)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 32)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "당일외 로그기록은 삭제할 수 없습니다."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt일괄삭제
        '
        Me.bt일괄삭제.Location = New System.Drawing.Point(519, 189)
        Me.bt일괄삭제.Name = "bt일괄삭제"
        Me.bt일괄삭제.Size = New System.Drawing.Size(112, 32)
        Me.bt일괄삭제.TabIndex = 94
        Me.bt일괄삭제.Text = "일괄삭제(&O)"
        '
        'bt로그아웃
        '
        Me.bt로그아웃.Location = New System.Drawing.Point(519, 301)
        Me.bt로그아웃.Name = "bt로그아웃"
        Me.bt로그아웃.Size = New System.Drawing.Size(112, 32)
        Me.bt로그아웃.TabIndex = 95
        Me.bt로그아웃.Text = "로그아웃(&D)"
        '
        'bt개별삭제
        '
        Me.bt개별삭제.Location = New System.Drawing.Point(519, 253)
        Me.bt개별삭제.Name = "bt개별삭제"
        Me.bt개별삭제.Size = New System.Drawing.Size(112, 32)
        Me.bt개별삭제.TabIndex = 96
        Me.bt개별삭제.Text = "기록삭제(&D)"
        '
        'bt전체삭제
        '
        Me.bt전체삭제.Location = New System.Drawing.Point(519, 221)
        Me.bt전체삭제.Name = "bt전체삭제"
        Me.bt전체삭제.Size = New System.Drawing.Size(112, 32)
        Me.bt전체삭제.TabIndex = 97
        Me.bt전체삭제.Text = "전체삭제(&D)"
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = ""
        Me.FpItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FpItem.BackColor = System.Drawing.SystemColors.Control
        Me.FpItem.Location = New System.Drawing.Point(-2, -2)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(476, 505)
        Me.FpItem.TabIndex = 160
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance1
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = "Sheet1"
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 8
        Me.lstItem.RowCount = 10
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = "아이디"
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = "이름"
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = "상태"
        Me.lstItem.ColumnHeader.Cells.Get(0, 4).Value = "전화번호"
        Me.lstItem.ColumnHeader.Cells.Get(0, 5).Value = "선택"
        Me.lstItem.ColumnHeader.Cells.Get(0, 6).Value = "로그인시간"
        Me.lstItem.ColumnHeader.Cells.Get(0, 7).Value = "logdate"
        Me.lstItem.Columns.Get(0).Label = ""
        Me.lstItem.Columns.Get(0).Width = 49.0!
        Me.lstItem.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.lstItem.Columns.Get(1).Label = "아이디"
        Me.lstItem.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(1).Width = 116.0!
        Me.lstItem.Columns.Get(2).CellType = TextCellType1
        Me.lstItem.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.lstItem.Columns.Get(2).Label = "위치(이름)"
        Me.lstItem.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(2).Width = 124.0!
        Me.lstItem.Columns.Get(3).CellType = TextCellType2
        Me.lstItem.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstItem.Columns.Get(3).Label = "상태"
        Me.lstItem.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(3).Width = 50.0!
        Me.lstItem.Columns.Get(4).Label = "전화번호"
        Me.lstItem.Columns.Get(4).Width = 74.0!
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(496, 444)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 47)
        Me.Label2.TabIndex = 161
        Me.Label2.Text = "당일외에 나와 있는 사항은 전산내 사무실 직원 아이디만 나타나며 스스로 지워지지…" & _
            ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(496, 349)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 46)
        Me.Label3.TabIndex = 162
        Me.Label3.Text = "[개별삭제] 선택되는 사운드 종류에 따라 빨간 부저가 울릴 수 있느니 주의 바랍니다" & _
            "."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogIn
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(675, 500)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FpItem)
        Me.Controls.Add(Me.bt전체삭제)
        Me.Controls.Add(Me.bt개별삭제)
        Me.Controls.Add(Me.bt로그아웃)
        Me.Controls.Add(Me.bt일괄삭제)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.bt일괄취소)
        Me.Controls.Add(Me.bt일괄선택)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LogIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "로그인정보"
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt로그아웃 As System.Windows.Forms.Button
    Friend WithEvents bt전체삭제 As System.Windows.Forms.Button
    Friend WithEvents bt개별삭제 As System.Windows.Forms.Button
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt일괄삭제 As System.Windows.Forms.Button

End Class
