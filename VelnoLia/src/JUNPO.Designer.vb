<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JUNPO
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents cb시작페이지 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb전표종류 As System.Windows.Forms.ComboBox
    Friend WithEvents ck전표No별 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전표종류별처리 As System.Windows.Forms.CheckBox
    Friend WithEvents ck끝페이지총계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck부가세한줄처리 As System.Windows.Forms.CheckBox
    Friend WithEvents bt미리보기 As System.Windows.Forms.Button
    Friend WithEvents bt여백환경 As System.Windows.Forms.Button
    Friend WithEvents ck품목외인쇄 As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim kfpStyleInfo As New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = _
            New System.ComponentModel.ComponentResourceManager(GetType(JUNPO))
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.cb시작페이지 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.cb전표종류 = New System.Windows.Forms.ComboBox
        Me.ck품목외인쇄 = New System.Windows.Forms.CheckBox
        Me.ck전표No별 = New System.Windows.Forms.CheckBox
        Me.ck전표종류별처리 = New System.Windows.Forms.CheckBox
        Me.ck끝페이지총계 = New System.Windows.Forms.CheckBox
        Me.ck부가세한줄처리 = New System.Windows.Forms.CheckBox
        Me.bt미리보기 = New System.Windows.Forms.Button
        Me.bt여백환경 = New System.Windows.Forms.Button
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(772, 146)
        Me.Fp.TabIndex = 84
        kfpStyleInfo.BackColor = System.Drawing.SystemColors.Info
        kfpStyleInfo.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359850), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        kfpStyleInfo.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = kfpStyleInfo
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359858)
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359874)), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(688, 154)
        Me.bt취소.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359898)
        Me.bt취소.Size = New System.Drawing.Size(84, 56)
        Me.bt취소.TabIndex = 85
        Me.bt취소.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359910)
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359932)), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(516, 154)
        Me.bt인쇄.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359956)
        Me.bt인쇄.Size = New System.Drawing.Size(84, 56)
        Me.bt인쇄.TabIndex = 86
        Me.bt인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359968)
        '
        'cb시작페이지
        '
        Me.cb시작페이지.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb시작페이지.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작페이지.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359990), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb시작페이지.Location = New System.Drawing.Point(120, 186)
        Me.cb시작페이지.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2359998)
        Me.cb시작페이지.Size = New System.Drawing.Size(40, 24)
        Me.cb시작페이지.TabIndex = 87
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 186)
        Me.Button1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360016)
        Me.Button1.Size = New System.Drawing.Size(104, 24)
        Me.Button1.TabIndex = 88
        Me.Button1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360034)
        '
        'cb전표종류
        '
        Me.cb전표종류.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb전표종류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb전표종류.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360054), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb전표종류.Items.AddRange(New Object() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360064), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360070), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360076)})
        Me.cb전표종류.Location = New System.Drawing.Point(8, 154)
        Me.cb전표종류.MaxDropDownItems = 10
        Me.cb전표종류.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360082)
        Me.cb전표종류.Size = New System.Drawing.Size(184, 24)
        Me.cb전표종류.TabIndex = 89
        '
        'ck품목외인쇄
        '
        Me.ck품목외인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck품목외인쇄.Location = New System.Drawing.Point(202, 150)
        Me.ck품목외인쇄.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360098)
        Me.ck품목외인쇄.Size = New System.Drawing.Size(112, 20)
        Me.ck품목외인쇄.TabIndex = 90
        Me.ck품목외인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360116)
        '
        'ck전표No별
        '
        Me.ck전표No별.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck전표No별.Location = New System.Drawing.Point(202, 170)
        Me.ck전표No별.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360136)
        Me.ck전표No별.Size = New System.Drawing.Size(112, 20)
        Me.ck전표No별.TabIndex = 91
        Me.ck전표No별.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360154)
        '
        'ck전표종류별처리
        '
        Me.ck전표종류별처리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck전표종류별처리.Location = New System.Drawing.Point(202, 190)
        Me.ck전표종류별처리.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360176)
        Me.ck전표종류별처리.Size = New System.Drawing.Size(112, 20)
        Me.ck전표종류별처리.TabIndex = 92
        Me.ck전표종류별처리.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360198)
        '
        'ck끝페이지총계
        '
        Me.ck끝페이지총계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck끝페이지총계.Location = New System.Drawing.Point(320, 150)
        Me.ck끝페이지총계.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360218)
        Me.ck끝페이지총계.Size = New System.Drawing.Size(112, 20)
        Me.ck끝페이지총계.TabIndex = 93
        Me.ck끝페이지총계.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360238)
        '
        'ck부가세한줄처리
        '
        Me.ck부가세한줄처리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck부가세한줄처리.Location = New System.Drawing.Point(320, 170)
        Me.ck부가세한줄처리.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360258)
        Me.ck부가세한줄처리.Size = New System.Drawing.Size(112, 20)
        Me.ck부가세한줄처리.TabIndex = 94
        Me.ck부가세한줄처리.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360280)
        '
        'bt미리보기
        '
        Me.bt미리보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt미리보기.BackColor = System.Drawing.Color.Transparent
        Me.bt미리보기.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360300)), System.Drawing.Image)
        Me.bt미리보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt미리보기.Location = New System.Drawing.Point(602, 154)
        Me.bt미리보기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360328)
        Me.bt미리보기.Size = New System.Drawing.Size(84, 56)
        Me.bt미리보기.TabIndex = 95
        Me.bt미리보기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360344)
        Me.bt미리보기.UseVisualStyleBackColor = False
        '
        'bt여백환경
        '
        Me.bt여백환경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt여백환경.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360364)), System.Drawing.Image)
        Me.bt여백환경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt여백환경.Location = New System.Drawing.Point(430, 154)
        Me.bt여백환경.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360392)
        Me.bt여백환경.Size = New System.Drawing.Size(84, 56)
        Me.bt여백환경.TabIndex = 171
        Me.bt여백환경.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360408)
        Me.bt여백환경.UseVisualStyleBackColor = True
        '
        'JUNPO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(772, 216)
        Me.Controls.Add(Me.bt여백환경)
        Me.Controls.Add(Me.bt미리보기)
        Me.Controls.Add(Me.ck부가세한줄처리)
        Me.Controls.Add(Me.ck끝페이지총계)
        Me.Controls.Add(Me.ck전표종류별처리)
        Me.Controls.Add(Me.ck전표No별)
        Me.Controls.Add(Me.ck품목외인쇄)
        Me.Controls.Add(Me.cb전표종류)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.cb시작페이지)
        Me.Controls.Add(Me.Fp)
        Me.MinimumSize = New System.Drawing.Size(723, 254)
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360426)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360440)
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
