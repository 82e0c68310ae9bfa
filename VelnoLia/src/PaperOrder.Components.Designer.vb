Partial Class PaperOrder
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt주문 = New System.Windows.Forms.Button()
        Me.bt사용회사 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bt계좌변경 = New System.Windows.Forms.Button()
        Me.tb은행 = New System.Windows.Forms.TextBox()
        Me.tb계좌 = New System.Windows.Forms.TextBox()
        Me.tb예금주 = New System.Windows.Forms.TextBox()
        Me.tb팩스 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bt클립보드 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.bt용지샘플확인 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FpS = New FarPoint.Win.Spread.SheetView()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(124, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(240, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = ""
        '
        'bt주문
        '
        Me.bt주문.Location = New System.Drawing.Point(356, 8)
        Me.bt주문.Name = "bt주문"
        Me.bt주문.Size = New System.Drawing.Size(90, 25)
        Me.bt주문.TabIndex = 3
        Me.bt주문.Text = "주문"
        '
        'bt사용회사
        '
        Me.bt사용회사.Location = New System.Drawing.Point(452, 8)
        Me.bt사용회사.Name = "bt사용회사"
        Me.bt사용회사.Size = New System.Drawing.Size(90, 25)
        Me.bt사용회사.TabIndex = 4
        Me.bt사용회사.Text = "사용회사"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(548, 8)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(90, 25)
        Me.bt취소.TabIndex = 5
        Me.bt취소.Text = "취소"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(644, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 21)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = ""
        '
        'bt계좌변경
        '
        Me.bt계좌변경.Location = New System.Drawing.Point(760, 8)
        Me.bt계좌변경.Name = "bt계좌변경"
        Me.bt계좌변경.Size = New System.Drawing.Size(90, 25)
        Me.bt계좌변경.TabIndex = 7
        Me.bt계좌변경.Text = "계좌변경"
        '
        'tb은행
        '
        Me.tb은행.Location = New System.Drawing.Point(856, 8)
        Me.tb은행.Name = "tb은행"
        Me.tb은행.Size = New System.Drawing.Size(120, 21)
        Me.tb은행.TabIndex = 8
        '
        'tb계좌
        '
        Me.tb계좌.Location = New System.Drawing.Point(8, 39)
        Me.tb계좌.Name = "tb계좌"
        Me.tb계좌.Size = New System.Drawing.Size(120, 21)
        Me.tb계좌.TabIndex = 9
        '
        'tb예금주
        '
        Me.tb예금주.Location = New System.Drawing.Point(134, 39)
        Me.tb예금주.Name = "tb예금주"
        Me.tb예금주.Size = New System.Drawing.Size(120, 21)
        Me.tb예금주.TabIndex = 10
        '
        'tb팩스
        '
        Me.tb팩스.Location = New System.Drawing.Point(260, 39)
        Me.tb팩스.Name = "tb팩스"
        Me.tb팩스.Size = New System.Drawing.Size(120, 21)
        Me.tb팩스.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(386, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 21)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = ""
        '
        'bt클립보드
        '
        Me.bt클립보드.Location = New System.Drawing.Point(502, 39)
        Me.bt클립보드.Name = "bt클립보드"
        Me.bt클립보드.Size = New System.Drawing.Size(90, 25)
        Me.bt클립보드.TabIndex = 13
        Me.bt클립보드.Text = "클립보드"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(598, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 21)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(714, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 25)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Button1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(810, 39)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 25)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Button2"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 21)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = ""
        '
        'bt인쇄
        '
        Me.bt인쇄.Location = New System.Drawing.Point(124, 70)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(90, 25)
        Me.bt인쇄.TabIndex = 18
        Me.bt인쇄.Text = "인쇄"
        '
        'bt용지샘플확인
        '
        Me.bt용지샘플확인.Location = New System.Drawing.Point(220, 70)
        Me.bt용지샘플확인.Name = "bt용지샘플확인"
        Me.bt용지샘플확인.Size = New System.Drawing.Size(90, 25)
        Me.bt용지샘플확인.TabIndex = 19
        Me.bt용지샘플확인.Text = "용지샘플확인"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(316, 70)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 80)
        Me.PictureBox1.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(442, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 21)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = ""
        '
        'Fp
        '
        Me.Fp.Location = New System.Drawing.Point(8, 158)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(976, 240)
        Me.Fp.TabIndex = 22
        '
        'FpS
        '
        Me.FpS.SheetName = "FpS"
        Me.FpS.RowCount = 28
        Me.FpS.ColumnCount = 8
        '
        'PaperOrder
        '
        Me.ClientSize = New System.Drawing.Size(992, 414)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt주문)
        Me.Controls.Add(Me.bt사용회사)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.bt계좌변경)
        Me.Controls.Add(Me.tb은행)
        Me.Controls.Add(Me.tb계좌)
        Me.Controls.Add(Me.tb예금주)
        Me.Controls.Add(Me.tb팩스)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bt클립보드)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt용지샘플확인)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label8)
        Me.Name = "PaperOrder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
