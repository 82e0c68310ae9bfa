Partial Class eTaxPrAsk
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eTaxPrAsk))
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.rd전자거래명세표포함 = New System.Windows.Forms.RadioButton
        Me.rd전자계산서only = New System.Windows.Forms.RadioButton
        Me.pb면세 = New System.Windows.Forms.PictureBox
        Me.pb과세 = New System.Windows.Forms.PictureBox
        Me.pb영세 = New System.Windows.Forms.PictureBox
        Me.bt도움말 = New System.Windows.Forms.Button
        CType(Me.pb면세, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb과세, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb영세, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(90, 271)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 44)
        Me.bt확인.TabIndex = 0
        Me.bt확인.Text = "확인"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(194, 271)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 44)
        Me.bt취소.TabIndex = 1
        Me.bt취소.Text = "취소"
        '
        'rd전자거래명세표포함
        '
        Me.rd전자거래명세표포함.Location = New System.Drawing.Point(90, 236)
        Me.rd전자거래명세표포함.Name = "rd전자거래명세표포함"
        Me.rd전자거래명세표포함.Size = New System.Drawing.Size(192, 32)
        Me.rd전자거래명세표포함.TabIndex = 3
        Me.rd전자거래명세표포함.Text = "전자계산서+거래명세표"
        '
        'rd전자계산서only
        '
        Me.rd전자계산서only.Checked = True
        Me.rd전자계산서only.Location = New System.Drawing.Point(90, 214)
        Me.rd전자계산서only.Name = "rd전자계산서only"
        Me.rd전자계산서only.Size = New System.Drawing.Size(152, 24)
        Me.rd전자계산서only.TabIndex = 2
        Me.rd전자계산서only.TabStop = True
        Me.rd전자계산서only.Text = "전자계산서 only"
        '
        'pb면세
        '
        Me.pb면세.Image = CType(resources.GetObject("pb면세.Image"), System.Drawing.Image)
        Me.pb면세.Location = New System.Drawing.Point(12, 12)
        Me.pb면세.Name = "pb면세"
        Me.pb면세.Size = New System.Drawing.Size(346, 188)
        Me.pb면세.TabIndex = 4
        Me.pb면세.TabStop = False
        '
        'pb과세
        '
        Me.pb과세.Image = CType(resources.GetObject("pb과세.Image"), System.Drawing.Image)
        Me.pb과세.Location = New System.Drawing.Point(12, 12)
        Me.pb과세.Name = "pb과세"
        Me.pb과세.Size = New System.Drawing.Size(346, 188)
        Me.pb과세.TabIndex = 5
        Me.pb과세.TabStop = False
        '
        'pb영세
        '
        Me.pb영세.Image = CType(resources.GetObject("pb영세.Image"), System.Drawing.Image)
        Me.pb영세.Location = New System.Drawing.Point(12, 12)
        Me.pb영세.Name = "pb영세"
        Me.pb영세.Size = New System.Drawing.Size(346, 188)
        Me.pb영세.TabIndex = 6
        Me.pb영세.TabStop = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(294, 287)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(64, 28)
        Me.bt도움말.TabIndex = 160
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'eTaxPrAsk
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(366, 327)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.rd전자거래명세표포함)
        Me.Controls.Add(Me.rd전자계산서only)
        Me.Controls.Add(Me.pb면세)
        Me.Controls.Add(Me.pb영세)
        Me.Controls.Add(Me.pb과세)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "eTaxPrAsk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "전자세금계산서(국세청)+거래명세서"
        CType(Me.pb면세, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb과세, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb영세, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents rd전자거래명세표포함 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전자계산서only As System.Windows.Forms.RadioButton
    Friend WithEvents pb면세 As System.Windows.Forms.PictureBox
    Friend WithEvents pb과세 As System.Windows.Forms.PictureBox
    Friend WithEvents pb영세 As System.Windows.Forms.PictureBox
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
End Class
