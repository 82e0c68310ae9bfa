Imports Sec = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frmGURSEL2
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents tb계정과목명 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb계정번호 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb계정코드 As System.Windows.Forms.TextBox
    Friend WithEvents bt반복 As System.Windows.Forms.Button
    Friend WithEvents ct최근검색처 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm최근검색1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색6 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색8 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색9 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색10 As System.Windows.Forms.MenuItem
    Friend WithEvents bt과거검색이력 As System.Windows.Forms.Button
    Friend WithEvents bt계정과목수정 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If Sec.e6EgGHlmH(7048) Then Exit Sub
        Me.components = New System.ComponentModel.Container
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.tb계정과목명 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb계정번호 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tb계정코드 = New System.Windows.Forms.TextBox
        Me.bt반복 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ct최근검색처 = New System.Windows.Forms.ContextMenu
        Me.ctm최근검색1 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색2 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색3 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색4 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색5 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색6 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색7 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색8 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색9 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색10 = New System.Windows.Forms.MenuItem
        Me.bt과거검색이력 = New System.Windows.Forms.Button
        Me.bt계정과목수정 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.Font = New System.Drawing.Font(Sec.eaFkVdCf4(1304444) _
          , 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ListView1.Location = New System.Drawing.Point(8, 8)
        Me.ListView1.Name = Sec.eaFkVdCf4(1304454)
        Me.ListView1.Size = New System.Drawing.Size(224, 344)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(265, 55)
        Me.bt취소.Name = Sec.eaFkVdCf4(1304476)
        Me.bt취소.Size = New System.Drawing.Size(87, 40)
        Me.bt취소.TabIndex = 5
        Me.bt취소.Text = Sec.eaFkVdCf4(1304488)
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt확인
        '
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Location = New System.Drawing.Point(265, 8)
        Me.bt확인.Name = Sec.eaFkVdCf4(1304504)
        Me.bt확인.Size = New System.Drawing.Size(87, 40)
        Me.bt확인.TabIndex = 4
        Me.bt확인.Text = Sec.eaFkVdCf4(1304516)
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'tb계정과목명
        '
        Me.tb계정과목명.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb계정과목명.Location = New System.Drawing.Point(240, 184)
        Me.tb계정과목명.Name = Sec.eaFkVdCf4(1304532)
        Me.tb계정과목명.Size = New System.Drawing.Size(112, 21)
        Me.tb계정과목명.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(240, 160)
        Me.Label1.Name = Sec.eaFkVdCf4(1304550)
        Me.Label1.Size = New System.Drawing.Size(112, 24)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = Sec.eaFkVdCf4(1304566)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 256)
        Me.Label2.Name = Sec.eaFkVdCf4(1304586)
        Me.Label2.Size = New System.Drawing.Size(112, 23)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = Sec.eaFkVdCf4(1304602)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb계정번호
        '
        Me.tb계정번호.Location = New System.Drawing.Point(240, 280)
        Me.tb계정번호.Name = Sec.eaFkVdCf4(1304620)
        Me.tb계정번호.Size = New System.Drawing.Size(112, 21)
        Me.tb계정번호.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(240, 304)
        Me.Label3.Name = Sec.eaFkVdCf4(1304636)
        Me.Label3.Size = New System.Drawing.Size(112, 23)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = Sec.eaFkVdCf4(1304652)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb계정코드
        '
        Me.tb계정코드.Location = New System.Drawing.Point(240, 328)
        Me.tb계정코드.Name = Sec.eaFkVdCf4(1304670)
        Me.tb계정코드.Size = New System.Drawing.Size(112, 21)
        Me.tb계정코드.TabIndex = 10
        '
        'bt반복
        '
        Me.bt반복.BackColor = System.Drawing.Color.Transparent
        Me.bt반복.Location = New System.Drawing.Point(272, 208)
        Me.bt반복.Name = Sec.eaFkVdCf4(1304686)
        Me.bt반복.Size = New System.Drawing.Size(80, 32)
        Me.bt반복.TabIndex = 12
        Me.bt반복.Text = Sec.eaFkVdCf4(1304698)
        Me.bt반복.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'ct최근검색처
        '
        Me.ct최근검색처.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10})
        '
        'ctm최근검색1
        '
        Me.ctm최근검색1.Checked = True
        Me.ctm최근검색1.Index = 0
        Me.ctm최근검색1.Text = Sec.eaFkVdCf4(1304714)
        '
        'ctm최근검색2
        '
        Me.ctm최근검색2.Index = 1
        Me.ctm최근검색2.Text = Sec.eaFkVdCf4(1304724)
        '
        'ctm최근검색3
        '
        Me.ctm최근검색3.Index = 2
        Me.ctm최근검색3.Text = Sec.eaFkVdCf4(1304734)
        '
        'ctm최근검색4
        '
        Me.ctm최근검색4.Index = 3
        Me.ctm최근검색4.Text = Sec.eaFkVdCf4(1304744)
        '
        'ctm최근검색5
        '
        Me.ctm최근검색5.Index = 4
        Me.ctm최근검색5.Text = Sec.eaFkVdCf4(1304754)
        '
        'ctm최근검색6
        '
        Me.ctm최근검색6.Index = 5
        Me.ctm최근검색6.Text = Sec.eaFkVdCf4(1304764)
        '
        'ctm최근검색7
        '
        Me.ctm최근검색7.Index = 6
        Me.ctm최근검색7.Text = Sec.eaFkVdCf4(1304774)
        '
        'ctm최근검색8
        '
        Me.ctm최근검색8.Index = 7
        Me.ctm최근검색8.Text = Sec.eaFkVdCf4(1304784)
        '
        'ctm최근검색9
        '
        Me.ctm최근검색9.Index = 8
        Me.ctm최근검색9.Text = Sec.eaFkVdCf4(1304794)
        '
        'ctm최근검색10
        '
        Me.ctm최근검색10.Index = 9
        Me.ctm최근검색10.Text = Sec.eaFkVdCf4(1304804)
        '
        'bt과거검색이력
        '
        Me.bt과거검색이력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt과거검색이력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt과거검색이력.Location = New System.Drawing.Point(238, 8)
        Me.bt과거검색이력.Name = Sec.eaFkVdCf4(1304816)
        Me.bt과거검색이력.Size = New System.Drawing.Size(20, 22)
        Me.bt과거검색이력.TabIndex = 170
        Me.bt과거검색이력.Text = Sec.eaFkVdCf4(1304836)
        '
        'bt계정과목수정
        '
        Me.bt계정과목수정.BackColor = System.Drawing.Color.Transparent
        Me.bt계정과목수정.Location = New System.Drawing.Point(265, 102)
        Me.bt계정과목수정.Name = Sec.eaFkVdCf4(1304842)
        Me.bt계정과목수정.Size = New System.Drawing.Size(87, 40)
        Me.bt계정과목수정.TabIndex = 171
        Me.bt계정과목수정.Text = Sec.eaFkVdCf4(1304862)
        Me.bt계정과목수정.UseVisualStyleBackColor = False
        '
        'frmGURSEL2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(360, 357)
        Me.Controls.Add(Me.bt계정과목수정)
        Me.Controls.Add(Me.bt과거검색이력)
        Me.Controls.Add(Me.bt반복)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tb계정코드)
        Me.Controls.Add(Me.tb계정번호)
        Me.Controls.Add(Me.tb계정과목명)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = Sec.eaFkVdCf4(1304878)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Sec.eaFkVdCf4(1304902)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
