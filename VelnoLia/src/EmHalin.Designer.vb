<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmHalin
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.FpS = New FarPoint.Win.Spread.SheetView()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.EditModePermanent = True
        Me.Fp.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp.Location = New System.Drawing.Point(16, 16)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(282, 180)
        Me.Fp.TabIndex = 0
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        '  데이타 모델 생성 
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 2
        Me.FpS.RowCount = 7
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.Cells.Get(0, 0).CellType = CellType1
        Me.FpS.Cells.Get(0, 1).CellType = CellType2
        Me.FpS.Cells.Get(1, 0).CellType = CellType3
        Me.FpS.Cells.Get(1, 1).CellType = CellType4
        Me.FpS.Cells.Get(2, 0).CellType = CellType5
        Me.FpS.Cells.Get(2, 1).CellType = CellType6
        Me.FpS.Cells.Get(3, 0).CellType = CellType7
        Me.FpS.Cells.Get(3, 1).CellType = CellType8
        Me.FpS.Cells.Get(4, 0).CellType = CellType9
        Me.FpS.Cells.Get(4, 1).CellType = CellType10
        Me.FpS.Cells.Get(5, 0).CellType = CellType11
        Me.FpS.Cells.Get(5, 1).CellType = CellType12
        Me.FpS.Cells.Get(6, 0).CellType = CellType13
        Me.FpS.Cells.Get(6, 1).CellType = CellType14
        Me.FpS.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpS.ColumnHeader.Cells.Get(0, 0).Value = "처방명"
        Me.FpS.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpS.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpS.ColumnHeader.Cells.Get(0, 1).Value = "금액"
        Me.FpS.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpS.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpS.Columns.Get(0).Label = "처방명"
        Me.FpS.Columns.Get(0).Width = 107.0!
        Me.FpS.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpS.Columns.Get(1).Label = "금액"
        Me.FpS.Columns.Get(1).Width = 111.0!
        Me.FpS.RowHeader.Columns.Default.Resizable = False
        Me.FpS.ZoomFactor = 1.1!
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(176, 216)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(100, 40)
        Me.bt취소.TabIndex = 88
        Me.bt취소.Text = "취 소 (ESC)"
        '
        'bt저장
        '
        Me.bt저장.Location = New System.Drawing.Point(52, 216)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(100, 40)
        Me.bt저장.TabIndex = 87
        Me.bt저장.Text = "저 장 (F5)"
        '
        'EmHalin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(328, 269)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.Fp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmHalin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "할린 등 환자별 금액조정"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
