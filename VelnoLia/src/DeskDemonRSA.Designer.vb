<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskDemonRSA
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
    '수정하려면 Windows Form 디자이너를 사용하여 수정하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt읽기 = New System.Windows.Forms.Button
        Me.bt복호화 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.bt인증서리스트 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer_10sec = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_30sec = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Timer_500ms = New System.Windows.Forms.Timer(Me.components)
        Me.lb국세청전송상태 = New System.Windows.Forms.Label
        Me.tm_1min_국세청전송 = New System.Windows.Forms.Timer(Me.components)
        Me.tm_1min_국세청응답대기 = New System.Windows.Forms.Timer(Me.components)
        Me.lb국세청응답대기 = New System.Windows.Forms.Label
        Me.tm_1Hour = New System.Windows.Forms.Timer(Me.components)
        Me.lb홈피서버체크 = New System.Windows.Forms.Label
        Me.lb스마트앱서버체크 = New System.Windows.Forms.Label
        Me.lb스마트앱서버체크2 = New System.Windows.Forms.Label
        Me.lb스마트앱서버체크3 = New System.Windows.Forms.Label
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt읽기
        '
        Me.bt읽기.Location = New System.Drawing.Point(8, 388)
        Me.bt읽기.Name = "bt읽기"
        Me.bt읽기.Size = New System.Drawing.Size(75, 23)
        Me.bt읽기.TabIndex = 0
        Me.bt읽기.Text = "정보읽기"
        Me.bt읽기.UseVisualStyleBackColor = True
        '
        'bt복호화
        '
        Me.bt복호화.Location = New System.Drawing.Point(8, 446)
        Me.bt복호화.Name = "bt복호화"
        Me.bt복호화.Size = New System.Drawing.Size(75, 23)
        Me.bt복호화.TabIndex = 1
        Me.bt복호화.Text = "개인키복호화"
        Me.bt복호화.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(115, 410)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(617, 29)
        Me.TextBox1.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(115, 445)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(617, 24)
        Me.TextBox2.TabIndex = 3
        '
        'bt인증서리스트
        '
        Me.bt인증서리스트.Location = New System.Drawing.Point(8, 417)
        Me.bt인증서리스트.Name = "bt인증서리스트"
        Me.bt인증서리스트.Size = New System.Drawing.Size(90, 23)
        Me.bt인증서리스트.TabIndex = 4
        Me.bt인증서리스트.Text = "인증서리스트"
        Me.bt인증서리스트.UseVisualStyleBackColor = True
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(-2, 25)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(397, 162)
        Me.fp.TabIndex = 58
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "fpS"
        '
        'Formulas
        '
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Info
        '
        Me.fpS.ColumnCount = 2
        Me.fpS.RowCount = 10
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("BlackWhiteSkin", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.Columns.Get(0).Width = 109.0!
        Me.fpS.Columns.Get(1).Width = 120.0!
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "label1"
        '
        'Timer_10sec
        '
        Me.Timer_10sec.Interval = 10000
        '
        'Timer_30sec
        '
        Me.Timer_30sec.Interval = 3000
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(6, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "홈피"
        '
        'Timer_500ms
        '
        Me.Timer_500ms.Interval = 500
        '
        'lb국세청전송상태
        '
        Me.lb국세청전송상태.AutoSize = True
        Me.lb국세청전송상태.ForeColor = System.Drawing.Color.Blue
        Me.lb국세청전송상태.Location = New System.Drawing.Point(6, 223)
        Me.lb국세청전송상태.Name = "lb국세청전송상태"
        Me.lb국세청전송상태.Size = New System.Drawing.Size(89, 12)
        Me.lb국세청전송상태.TabIndex = 67
        Me.lb국세청전송상태.Text = "국세청전송상태"
        '
        'tm_1min_국세청전송
        '
        Me.tm_1min_국세청전송.Enabled = True
        Me.tm_1min_국세청전송.Interval = 60000
        '
        'tm_1min_국세청응답대기
        '
        Me.tm_1min_국세청응답대기.Enabled = True
        Me.tm_1min_국세청응답대기.Interval = 60000
        '
        'lb국세청응답대기
        '
        Me.lb국세청응답대기.AutoSize = True
        Me.lb국세청응답대기.ForeColor = System.Drawing.Color.Blue
        Me.lb국세청응답대기.Location = New System.Drawing.Point(6, 241)
        Me.lb국세청응답대기.Name = "lb국세청응답대기"
        Me.lb국세청응답대기.Size = New System.Drawing.Size(89, 12)
        Me.lb국세청응답대기.TabIndex = 68
        Me.lb국세청응답대기.Text = "국세청응답대기"
        '
        'tm_1Hour
        '
        Me.tm_1Hour.Interval = 3600000
        '
        'lb홈피서버체크
        '
        Me.lb홈피서버체크.AutoSize = True
        Me.lb홈피서버체크.ForeColor = System.Drawing.Color.Blue
        Me.lb홈피서버체크.Location = New System.Drawing.Point(6, 263)
        Me.lb홈피서버체크.Name = "lb홈피서버체크"
        Me.lb홈피서버체크.Size = New System.Drawing.Size(77, 12)
        Me.lb홈피서버체크.TabIndex = 69
        Me.lb홈피서버체크.Text = "홈피서버체크"
        Me.lb홈피서버체크.Visible = False
        '
        'lb스마트앱서버체크
        '
        Me.lb스마트앱서버체크.AutoSize = True
        Me.lb스마트앱서버체크.ForeColor = System.Drawing.Color.Blue
        Me.lb스마트앱서버체크.Location = New System.Drawing.Point(6, 281)
        Me.lb스마트앱서버체크.Name = "lb스마트앱서버체크"
        Me.lb스마트앱서버체크.Size = New System.Drawing.Size(77, 12)
        Me.lb스마트앱서버체크.TabIndex = 70
        Me.lb스마트앱서버체크.Text = "홈피서버체크"
        Me.lb스마트앱서버체크.Visible = False
        '
        'lb스마트앱서버체크2
        '
        Me.lb스마트앱서버체크2.AutoSize = True
        Me.lb스마트앱서버체크2.ForeColor = System.Drawing.Color.Blue
        Me.lb스마트앱서버체크2.Location = New System.Drawing.Point(6, 298)
        Me.lb스마트앱서버체크2.Name = "lb스마트앱서버체크2"
        Me.lb스마트앱서버체크2.Size = New System.Drawing.Size(77, 12)
        Me.lb스마트앱서버체크2.TabIndex = 71
        Me.lb스마트앱서버체크2.Text = "홈피서버체크"
        Me.lb스마트앱서버체크2.Visible = False
        '
        'lb스마트앱서버체크3
        '
        Me.lb스마트앱서버체크3.AutoSize = True
        Me.lb스마트앱서버체크3.ForeColor = System.Drawing.Color.Blue
        Me.lb스마트앱서버체크3.Location = New System.Drawing.Point(6, 316)
        Me.lb스마트앱서버체크3.Name = "lb스마트앱서버체크3"
        Me.lb스마트앱서버체크3.Size = New System.Drawing.Size(77, 12)
        Me.lb스마트앱서버체크3.TabIndex = 72
        Me.lb스마트앱서버체크3.Text = "홈피서버체크"
        Me.lb스마트앱서버체크3.Visible = False
        '
        'DeskDemonRSA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 262)
        Me.Controls.Add(Me.lb스마트앱서버체크3)
        Me.Controls.Add(Me.lb스마트앱서버체크2)
        Me.Controls.Add(Me.lb스마트앱서버체크)
        Me.Controls.Add(Me.lb홈피서버체크)
        Me.Controls.Add(Me.lb국세청응답대기)
        Me.Controls.Add(Me.lb국세청전송상태)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt인증서리스트)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.bt복호화)
        Me.Controls.Add(Me.bt읽기)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DeskDemonRSA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "전자계산서시간체크"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt읽기 As System.Windows.Forms.Button
    Friend WithEvents bt복호화 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents bt인증서리스트 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer_10sec As System.Windows.Forms.Timer
    Friend WithEvents Timer_30sec As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer_500ms As System.Windows.Forms.Timer
    Friend WithEvents lb국세청전송상태 As System.Windows.Forms.Label
    Friend WithEvents tm_1min_국세청전송 As System.Windows.Forms.Timer
    Friend WithEvents tm_1min_국세청응답대기 As System.Windows.Forms.Timer
    Friend WithEvents lb국세청응답대기 As System.Windows.Forms.Label
    Friend WithEvents tm_1Hour As System.Windows.Forms.Timer
    Friend WithEvents lb홈피서버체크 As System.Windows.Forms.Label
    Friend WithEvents lb스마트앱서버체크 As System.Windows.Forms.Label
    Friend WithEvents lb스마트앱서버체크2 As System.Windows.Forms.Label
    Friend WithEvents lb스마트앱서버체크3 As System.Windows.Forms.Label
End Class
