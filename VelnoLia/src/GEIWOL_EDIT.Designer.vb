Partial Class GEIWOL_EDIT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents numUp As System.Windows.Forms.NumericUpDown
    Friend WithEvents btSUMIWOLDAE As System.Windows.Forms.Label
    Friend WithEvents btSUMIWOLCHA As System.Windows.Forms.Label
    Friend WithEvents btSUMDAE As System.Windows.Forms.Label
    Friend WithEvents btSUMCHA As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt반복 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb계정과목명 As System.Windows.Forms.TextBox
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt전기이월자동정산 As System.Windows.Forms.Button
    Friend WithEvents bt계정과목코드표 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GEIWOL_EDIT))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.bt반복 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tb계정과목명 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numUp = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btSUMIWOLDAE = New System.Windows.Forms.Label()
        Me.btSUMIWOLCHA = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btSUMDAE = New System.Windows.Forms.Label()
        Me.btSUMCHA = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.bt전기이월자동정산 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt계정과목코드표 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.numUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 512)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.bt반복)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.tb계정과목명)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.numUp)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.btSUMIWOLDAE)
        Me.TabPage1.Controls.Add(Me.btSUMIWOLCHA)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.btSUMDAE)
        Me.TabPage1.Controls.Add(Me.btSUMCHA)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.DataGrid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(768, 485)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "잡손익미결대체"
        '
        'bt반복
        '
        Me.bt반복.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt반복.BackColor = System.Drawing.Color.Transparent
        Me.bt반복.Location = New System.Drawing.Point(200, 451)
        Me.bt반복.Name = "bt반복"
        Me.bt반복.Size = New System.Drawing.Size(80, 24)
        Me.bt반복.TabIndex = 34
        Me.bt반복.Text = "일괄변경"
        Me.bt반복.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(57, 451)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 21)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "명칭"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb계정과목명
        '
        Me.tb계정과목명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb계정과목명.Location = New System.Drawing.Point(96, 451)
        Me.tb계정과목명.Name = "tb계정과목명"
        Me.tb계정과목명.Size = New System.Drawing.Size(96, 22)
        Me.tb계정과목명.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(96, 423)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 12)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "UP 키/DOWN 키로 상하이동"
        '
        'numUp
        '
        Me.numUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numUp.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.numUp.Location = New System.Drawing.Point(8, 415)
        Me.numUp.Maximum = New Decimal(New Integer() {1991, 0, 0, 0})
        Me.numUp.Minimum = New Decimal(New Integer() {1991, 0, 0, 0})
        Me.numUp.Name = "numUp"
        Me.numUp.Size = New System.Drawing.Size(64, 29)
        Me.numUp.TabIndex = 26
        Me.numUp.TabStop = False
        Me.numUp.Value = New Decimal(New Integer() {1991, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(648, 455)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "잔액합 (借-貸)"
        '
        'btSUMIWOLDAE
        '
        Me.btSUMIWOLDAE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btSUMIWOLDAE.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSUMIWOLDAE.ForeColor = System.Drawing.Color.Red
        Me.btSUMIWOLDAE.Location = New System.Drawing.Point(509, 455)
        Me.btSUMIWOLDAE.Name = "btSUMIWOLDAE"
        Me.btSUMIWOLDAE.Size = New System.Drawing.Size(115, 18)
        Me.btSUMIWOLDAE.TabIndex = 24
        Me.btSUMIWOLDAE.Text = "0,000,000,000"
        Me.btSUMIWOLDAE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btSUMIWOLCHA
        '
        Me.btSUMIWOLCHA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btSUMIWOLCHA.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSUMIWOLCHA.ForeColor = System.Drawing.Color.Blue
        Me.btSUMIWOLCHA.Location = New System.Drawing.Point(374, 455)
        Me.btSUMIWOLCHA.Name = "btSUMIWOLCHA"
        Me.btSUMIWOLCHA.Size = New System.Drawing.Size(136, 18)
        Me.btSUMIWOLCHA.TabIndex = 23
        Me.btSUMIWOLCHA.Text = "000,000,000,000"
        Me.btSUMIWOLCHA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(296, 455)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 12)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "월중합 (借-貸)"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(648, 423)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "연초+월중합 (借)"
        '
        'btSUMDAE
        '
        Me.btSUMDAE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btSUMDAE.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSUMDAE.ForeColor = System.Drawing.Color.Red
        Me.btSUMDAE.Location = New System.Drawing.Point(509, 423)
        Me.btSUMDAE.Name = "btSUMDAE"
        Me.btSUMDAE.Size = New System.Drawing.Size(115, 18)
        Me.btSUMDAE.TabIndex = 20
        Me.btSUMDAE.Text = "0,000,000,000"
        Me.btSUMDAE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btSUMCHA
        '
        Me.btSUMCHA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btSUMCHA.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSUMCHA.ForeColor = System.Drawing.Color.Blue
        Me.btSUMCHA.Location = New System.Drawing.Point(374, 423)
        Me.btSUMCHA.Name = "btSUMCHA"
        Me.btSUMCHA.Size = New System.Drawing.Size(136, 18)
        Me.btSUMCHA.TabIndex = 19
        Me.btSUMCHA.Text = "000,000,000,000"
        Me.btSUMCHA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(296, 423)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 12)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "연초+월중합 (貸)"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowSorting = False
        Me.DataGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 8)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(752, 399)
        Me.DataGrid1.TabIndex = 10
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.bt전기이월자동정산)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.bt계정과목코드표)
        Me.TabPage2.Controls.Add(Me.ListView1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(768, 485)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "자금보기"
        '
        'bt전기이월자동정산
        '
        Me.bt전기이월자동정산.BackColor = System.Drawing.Color.Transparent
        Me.bt전기이월자동정산.Location = New System.Drawing.Point(552, 96)
        Me.bt전기이월자동정산.Name = "bt전기이월자동정산"
        Me.bt전기이월자동정산.Size = New System.Drawing.Size(200, 40)
        Me.bt전기이월자동정산.TabIndex = 31
        Me.bt전기이월자동정산.Text = "전년도 이월금액 자동설정"
        Me.bt전기이월자동정산.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(32, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 19)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "번호/명칭"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt계정과목코드표
        '
        Me.bt계정과목코드표.BackColor = System.Drawing.Color.Transparent
        Me.bt계정과목코드표.Location = New System.Drawing.Point(552, 40)
        Me.bt계정과목코드표.Name = "bt계정과목코드표"
        Me.bt계정과목코드표.Size = New System.Drawing.Size(200, 40)
        Me.bt계정과목코드표.TabIndex = 29
        Me.bt계정과목코드표.Text = "계정과목코드표 인쇄"
        Me.bt계정과목코드표.UseVisualStyleBackColor = False
        '
        'ListView1
        '
        Me.ListView1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ListView1.Location = New System.Drawing.Point(32, 40)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(408, 416)
        Me.ListView1.TabIndex = 28
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Location = New System.Drawing.Point(336, 528)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(128, 32)
        Me.bt확인.TabIndex = 1
        Me.bt확인.Text = "확 인 (&O)"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'GEIWOL_EDIT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GEIWOL_EDIT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "잡손익당월미결제내역"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.numUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
