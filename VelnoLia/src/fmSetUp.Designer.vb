<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSetUp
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
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmSetUp))
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.pnConfigMdb = New System.Windows.Forms.Panel
        Me.btChoose = New System.Windows.Forms.Button
        Me.lblXdbDir = New System.Windows.Forms.Label
        Me.label19 = New System.Windows.Forms.Label
        Me.rbMDB = New System.Windows.Forms.RadioButton
        Me.rbMSSQL = New System.Windows.Forms.RadioButton
        Me.pnConfigSQL = New System.Windows.Forms.Panel
        Me.tbPass = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbUser = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbDb = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbHost = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.btCheckConnect = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.btSave = New System.Windows.Forms.Button
        Me.btCancle = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tbmmYskip = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbmmLeft = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbmmTop = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.tbprtTopMargin = New System.Windows.Forms.TextBox
        Me.tbprtLeftMargin = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.btSelectPrt = New System.Windows.Forms.Button
        Me.tbPrtName = New System.Windows.Forms.TextBox
        Me.rbPrtNoDirect = New System.Windows.Forms.RadioButton
        Me.rbPrtDirect = New System.Windows.Forms.RadioButton
        Me.cbPrtPort = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.rbUseDrawer = New System.Windows.Forms.RadioButton
        Me.rbNoUseDrawer = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.tbVatRatio = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkPrtVat = New System.Windows.Forms.CheckBox
        Me.chkDoVat = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbRound = New System.Windows.Forms.RadioButton
        Me.rbCut = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbSomaeCode = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.tbParam = New System.Windows.Forms.TextBox
        Me.lblParam = New System.Windows.Forms.Label
        Me.cbRunDrNet = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BtChooseDrNet = New System.Windows.Forms.Button
        Me.LblDrNetDir = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.OfdSelectDrNet = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cbIpgumList = New System.Windows.Forms.CheckBox
        Me.cbPrtJan = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbRTitle = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbFcode = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rbA4Prt = New System.Windows.Forms.RadioButton
        Me.rbMiniPrt = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.rbKeyCtlSpace = New System.Windows.Forms.RadioButton
        Me.rbKeyCtlEnter = New System.Windows.Forms.RadioButton
        Me.GroupBox11.SuspendLayout()
        Me.pnConfigMdb.SuspendLayout()
        Me.pnConfigSQL.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.pnConfigMdb)
        Me.GroupBox11.Controls.Add(Me.rbMDB)
        Me.GroupBox11.Controls.Add(Me.rbMSSQL)
        Me.GroupBox11.Controls.Add(Me.pnConfigSQL)
        Me.GroupBox11.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(220, 219)
        Me.GroupBox11.TabIndex = 17
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "운영 DB"
        Me.GroupBox11.Visible = False
        '
        'pnConfigMdb
        '
        Me.pnConfigMdb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnConfigMdb.Controls.Add(Me.btChoose)
        Me.pnConfigMdb.Controls.Add(Me.lblXdbDir)
        Me.pnConfigMdb.Controls.Add(Me.label19)
        Me.pnConfigMdb.Location = New System.Drawing.Point(8, 42)
        Me.pnConfigMdb.Name = "pnConfigMdb"
        Me.pnConfigMdb.Size = New System.Drawing.Size(200, 153)
        Me.pnConfigMdb.TabIndex = 2
        '
        'btChoose
        '
        Me.btChoose.Location = New System.Drawing.Point(62, 113)
        Me.btChoose.Name = "btChoose"
        Me.btChoose.Size = New System.Drawing.Size(75, 33)
        Me.btChoose.TabIndex = 2
        Me.btChoose.Text = "선택"
        Me.btChoose.UseVisualStyleBackColor = True
        '
        'lblXdbDir
        '
        Me.lblXdbDir.ForeColor = System.Drawing.Color.DarkRed
        Me.lblXdbDir.Location = New System.Drawing.Point(4, 24)
        Me.lblXdbDir.Name = "lblXdbDir"
        Me.lblXdbDir.Size = New System.Drawing.Size(187, 85)
        Me.lblXdbDir.TabIndex = 1
        Me.lblXdbDir.Text = "디렉토리를 선택하신후 꼭 선택버튼을 ~~~~~~~~~~~~~~."
        Me.lblXdbDir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label19
        '
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(4, 6)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(60, 12)
        Me.label19.TabIndex = 0
        Me.label19.Text = "운영 폴더"
        '
        'rbMDB
        '
        Me.rbMDB.AutoSize = True
        Me.rbMDB.Location = New System.Drawing.Point(44, 20)
        Me.rbMDB.Name = "rbMDB"
        Me.rbMDB.Size = New System.Drawing.Size(50, 16)
        Me.rbMDB.TabIndex = 1
        Me.rbMDB.Text = "MDB"
        Me.rbMDB.UseVisualStyleBackColor = True
        '
        'rbMSSQL
        '
        Me.rbMSSQL.AutoSize = True
        Me.rbMSSQL.Location = New System.Drawing.Point(110, 20)
        Me.rbMSSQL.Name = "rbMSSQL"
        Me.rbMSSQL.Size = New System.Drawing.Size(72, 16)
        Me.rbMSSQL.TabIndex = 0
        Me.rbMSSQL.Text = "MS-SQL"
        Me.rbMSSQL.UseVisualStyleBackColor = True
        '
        'pnConfigSQL
        '
        Me.pnConfigSQL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnConfigSQL.Controls.Add(Me.tbPass)
        Me.pnConfigSQL.Controls.Add(Me.Label24)
        Me.pnConfigSQL.Controls.Add(Me.tbUser)
        Me.pnConfigSQL.Controls.Add(Me.Label23)
        Me.pnConfigSQL.Controls.Add(Me.tbDb)
        Me.pnConfigSQL.Controls.Add(Me.Label22)
        Me.pnConfigSQL.Controls.Add(Me.tbHost)
        Me.pnConfigSQL.Controls.Add(Me.Label20)
        Me.pnConfigSQL.Controls.Add(Me.btCheckConnect)
        Me.pnConfigSQL.Controls.Add(Me.Label21)
        Me.pnConfigSQL.Location = New System.Drawing.Point(10, 42)
        Me.pnConfigSQL.Name = "pnConfigSQL"
        Me.pnConfigSQL.Size = New System.Drawing.Size(200, 153)
        Me.pnConfigSQL.TabIndex = 4
        '
        'tbPass
        '
        Me.tbPass.Location = New System.Drawing.Point(44, 107)
        Me.tbPass.Name = "tbPass"
        Me.tbPass.Size = New System.Drawing.Size(93, 21)
        Me.tbPass.TabIndex = 10
        Me.tbPass.UseSystemPasswordChar = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 12)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "암호 :"
        '
        'tbUser
        '
        Me.tbUser.Location = New System.Drawing.Point(44, 83)
        Me.tbUser.Name = "tbUser"
        Me.tbUser.Size = New System.Drawing.Size(93, 21)
        Me.tbUser.TabIndex = 8
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 12)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "사용자:"
        '
        'tbDb
        '
        Me.tbDb.Location = New System.Drawing.Point(44, 58)
        Me.tbDb.Name = "tbDb"
        Me.tbDb.Size = New System.Drawing.Size(147, 21)
        Me.tbDb.TabIndex = 6
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(25, 12)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "DB:"
        '
        'tbHost
        '
        Me.tbHost.Location = New System.Drawing.Point(44, 34)
        Me.tbHost.Name = "tbHost"
        Me.tbHost.Size = New System.Drawing.Size(147, 21)
        Me.tbHost.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 12)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Host :"
        '
        'btCheckConnect
        '
        Me.btCheckConnect.Location = New System.Drawing.Point(143, 83)
        Me.btCheckConnect.Name = "btCheckConnect"
        Me.btCheckConnect.Size = New System.Drawing.Size(48, 45)
        Me.btCheckConnect.TabIndex = 2
        Me.btCheckConnect.Text = "연결확인"
        Me.btCheckConnect.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 12)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "SQL 서버 환경설정"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "Data\drnet.mdb"
        Me.OpenFileDialog.Filter = "운영 MDB(*.mdb)|*.mdb|MS-SQL 설정파일(*.txt)|*.txt"
        Me.OpenFileDialog.InitialDirectory = System.Windows.Forms.Application.StartupPath
        Me.OpenFileDialog.RestoreDirectory = True
        Me.OpenFileDialog.Title = "운영 DB 설정"
        '
        'btSave
        '
        Me.btSave.Location = New System.Drawing.Point(272, 447)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(75, 44)
        Me.btSave.TabIndex = 18
        Me.btSave.Text = "확인"
        Me.btSave.UseVisualStyleBackColor = True
        '
        'btCancle
        '
        Me.btCancle.Location = New System.Drawing.Point(353, 447)
        Me.btCancle.Name = "btCancle"
        Me.btCancle.Size = New System.Drawing.Size(75, 44)
        Me.btCancle.TabIndex = 19
        Me.btCancle.Text = "취소"
        Me.btCancle.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbmmYskip)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.tbmmLeft)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.tbmmTop)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(6, 60)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(296, 55)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "보고서 출력 위치"
        Me.GroupBox2.Visible = False
        '
        'tbmmYskip
        '
        Me.tbmmYskip.Location = New System.Drawing.Point(230, 20)
        Me.tbmmYskip.Name = "tbmmYskip"
        Me.tbmmYskip.Size = New System.Drawing.Size(47, 21)
        Me.tbmmYskip.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(196, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 12)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "줄간격"
        '
        'tbmmLeft
        '
        Me.tbmmLeft.Location = New System.Drawing.Point(135, 20)
        Me.tbmmLeft.Name = "tbmmLeft"
        Me.tbmmLeft.Size = New System.Drawing.Size(47, 21)
        Me.tbmmLeft.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(101, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "좌여백"
        '
        'tbmmTop
        '
        Me.tbmmTop.Location = New System.Drawing.Point(50, 20)
        Me.tbmmTop.Name = "tbmmTop"
        Me.tbmmTop.Size = New System.Drawing.Size(41, 21)
        Me.tbmmTop.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 12)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "상여백"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.tbprtTopMargin)
        Me.GroupBox9.Controls.Add(Me.tbprtLeftMargin)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.btSelectPrt)
        Me.GroupBox9.Controls.Add(Me.tbPrtName)
        Me.GroupBox9.Controls.Add(Me.rbPrtNoDirect)
        Me.GroupBox9.Controls.Add(Me.rbPrtDirect)
        Me.GroupBox9.Controls.Add(Me.cbPrtPort)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Location = New System.Drawing.Point(457, 62)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(223, 163)
        Me.GroupBox9.TabIndex = 20
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "영수증 출력"
        '
        'tbprtTopMargin
        '
        Me.tbprtTopMargin.Enabled = False
        Me.tbprtTopMargin.Location = New System.Drawing.Point(132, 131)
        Me.tbprtTopMargin.Name = "tbprtTopMargin"
        Me.tbprtTopMargin.Size = New System.Drawing.Size(42, 21)
        Me.tbprtTopMargin.TabIndex = 32
        '
        'tbprtLeftMargin
        '
        Me.tbprtLeftMargin.Enabled = False
        Me.tbprtLeftMargin.Location = New System.Drawing.Point(133, 109)
        Me.tbprtLeftMargin.Name = "tbprtLeftMargin"
        Me.tbprtLeftMargin.Size = New System.Drawing.Size(41, 21)
        Me.tbprtLeftMargin.TabIndex = 31
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(69, 137)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 12)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "상단여백"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(70, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 12)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "좌측여백"
        '
        'btSelectPrt
        '
        Me.btSelectPrt.Enabled = False
        Me.btSelectPrt.Location = New System.Drawing.Point(180, 85)
        Me.btSelectPrt.Name = "btSelectPrt"
        Me.btSelectPrt.Size = New System.Drawing.Size(25, 21)
        Me.btSelectPrt.TabIndex = 25
        Me.btSelectPrt.Text = "..."
        Me.btSelectPrt.UseVisualStyleBackColor = True
        '
        'tbPrtName
        '
        Me.tbPrtName.Enabled = False
        Me.tbPrtName.Location = New System.Drawing.Point(39, 85)
        Me.tbPrtName.Name = "tbPrtName"
        Me.tbPrtName.Size = New System.Drawing.Size(135, 21)
        Me.tbPrtName.TabIndex = 20
        '
        'rbPrtNoDirect
        '
        Me.rbPrtNoDirect.AutoSize = True
        Me.rbPrtNoDirect.Enabled = False
        Me.rbPrtNoDirect.Location = New System.Drawing.Point(18, 66)
        Me.rbPrtNoDirect.Name = "rbPrtNoDirect"
        Me.rbPrtNoDirect.Size = New System.Drawing.Size(131, 16)
        Me.rbPrtNoDirect.TabIndex = 26
        Me.rbPrtNoDirect.TabStop = True
        Me.rbPrtNoDirect.Text = "윈도우 프린트 사용"
        Me.rbPrtNoDirect.UseVisualStyleBackColor = True
        '
        'rbPrtDirect
        '
        Me.rbPrtDirect.AutoSize = True
        Me.rbPrtDirect.Location = New System.Drawing.Point(18, 20)
        Me.rbPrtDirect.Name = "rbPrtDirect"
        Me.rbPrtDirect.Size = New System.Drawing.Size(95, 16)
        Me.rbPrtDirect.TabIndex = 25
        Me.rbPrtDirect.TabStop = True
        Me.rbPrtDirect.Text = "프린터 포트"
        Me.rbPrtDirect.UseVisualStyleBackColor = True
        '
        'cbPrtPort
        '
        Me.cbPrtPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrtPort.FormattingEnabled = True
        Me.cbPrtPort.Location = New System.Drawing.Point(100, 40)
        Me.cbPrtPort.Name = "cbPrtPort"
        Me.cbPrtPort.Size = New System.Drawing.Size(74, 20)
        Me.cbPrtPort.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(37, 43)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 12)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "통신 포트"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.rbUseDrawer)
        Me.GroupBox12.Controls.Add(Me.rbNoUseDrawer)
        Me.GroupBox12.Location = New System.Drawing.Point(457, 353)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(225, 40)
        Me.GroupBox12.TabIndex = 21
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "주변기기"
        '
        'rbUseDrawer
        '
        Me.rbUseDrawer.AutoSize = True
        Me.rbUseDrawer.Location = New System.Drawing.Point(35, 18)
        Me.rbUseDrawer.Name = "rbUseDrawer"
        Me.rbUseDrawer.Size = New System.Drawing.Size(47, 16)
        Me.rbUseDrawer.TabIndex = 3
        Me.rbUseDrawer.Text = "사용"
        Me.rbUseDrawer.UseVisualStyleBackColor = True
        '
        'rbNoUseDrawer
        '
        Me.rbNoUseDrawer.AutoSize = True
        Me.rbNoUseDrawer.Location = New System.Drawing.Point(99, 18)
        Me.rbNoUseDrawer.Name = "rbNoUseDrawer"
        Me.rbNoUseDrawer.Size = New System.Drawing.Size(71, 16)
        Me.rbNoUseDrawer.TabIndex = 2
        Me.rbNoUseDrawer.TabStop = True
        Me.rbNoUseDrawer.Text = "사용안함"
        Me.rbNoUseDrawer.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.tbVatRatio)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.chkPrtVat)
        Me.GroupBox4.Controls.Add(Me.chkDoVat)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 237)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(220, 81)
        Me.GroupBox4.TabIndex = 22
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "부가세"
        Me.GroupBox4.Visible = False
        '
        'tbVatRatio
        '
        Me.tbVatRatio.Location = New System.Drawing.Point(112, 55)
        Me.tbVatRatio.Name = "tbVatRatio"
        Me.tbVatRatio.Size = New System.Drawing.Size(75, 21)
        Me.tbVatRatio.TabIndex = 7
        Me.tbVatRatio.Text = "10"
        Me.tbVatRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(53, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "부가세율"
        '
        'chkPrtVat
        '
        Me.chkPrtVat.AutoSize = True
        Me.chkPrtVat.Location = New System.Drawing.Point(30, 19)
        Me.chkPrtVat.Name = "chkPrtVat"
        Me.chkPrtVat.Size = New System.Drawing.Size(164, 16)
        Me.chkPrtVat.TabIndex = 8
        Me.chkPrtVat.Text = "영수증/부가세 합산출력"
        Me.chkPrtVat.UseVisualStyleBackColor = True
        '
        'chkDoVat
        '
        Me.chkDoVat.AutoSize = True
        Me.chkDoVat.Location = New System.Drawing.Point(30, 37)
        Me.chkDoVat.Name = "chkDoVat"
        Me.chkDoVat.Size = New System.Drawing.Size(156, 16)
        Me.chkDoVat.TabIndex = 6
        Me.chkDoVat.Text = "부가세 별도 계산하기"
        Me.chkDoVat.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbRound)
        Me.GroupBox5.Controls.Add(Me.rbCut)
        Me.GroupBox5.Location = New System.Drawing.Point(14, 324)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(220, 40)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "반올림/절사"
        '
        'rbRound
        '
        Me.rbRound.AutoSize = True
        Me.rbRound.Location = New System.Drawing.Point(38, 18)
        Me.rbRound.Name = "rbRound"
        Me.rbRound.Size = New System.Drawing.Size(59, 16)
        Me.rbRound.TabIndex = 3
        Me.rbRound.Text = "반올림"
        Me.rbRound.UseVisualStyleBackColor = True
        '
        'rbCut
        '
        Me.rbCut.AutoSize = True
        Me.rbCut.Location = New System.Drawing.Point(135, 18)
        Me.rbCut.Name = "rbCut"
        Me.rbCut.Size = New System.Drawing.Size(47, 16)
        Me.rbCut.TabIndex = 2
        Me.rbCut.TabStop = True
        Me.rbCut.Text = "절사"
        Me.rbCut.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.tbSomaeCode)
        Me.GroupBox3.Location = New System.Drawing.Point(247, 237)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(203, 76)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "소매고객(일반고객)"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(21, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(161, 18)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "* 초기 고객코드 설정"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 12)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "코드:"
        '
        'tbSomaeCode
        '
        Me.tbSomaeCode.Location = New System.Drawing.Point(45, 20)
        Me.tbSomaeCode.Name = "tbSomaeCode"
        Me.tbSomaeCode.Size = New System.Drawing.Size(127, 21)
        Me.tbSomaeCode.TabIndex = 17
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.tbParam)
        Me.GroupBox7.Controls.Add(Me.lblParam)
        Me.GroupBox7.Controls.Add(Me.cbRunDrNet)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Location = New System.Drawing.Point(247, 12)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(203, 219)
        Me.GroupBox7.TabIndex = 18
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Dr.Server연동"
        Me.GroupBox7.Visible = False
        '
        'tbParam
        '
        Me.tbParam.Location = New System.Drawing.Point(104, 192)
        Me.tbParam.Name = "tbParam"
        Me.tbParam.Size = New System.Drawing.Size(85, 21)
        Me.tbParam.TabIndex = 20
        '
        'lblParam
        '
        Me.lblParam.AutoSize = True
        Me.lblParam.Location = New System.Drawing.Point(13, 196)
        Me.lblParam.Name = "lblParam"
        Me.lblParam.Size = New System.Drawing.Size(85, 12)
        Me.lblParam.TabIndex = 3
        Me.lblParam.Text = "실행옵션(param)"
        '
        'cbRunDrNet
        '
        Me.cbRunDrNet.AutoSize = True
        Me.cbRunDrNet.Location = New System.Drawing.Point(35, 21)
        Me.cbRunDrNet.Name = "cbRunDrNet"
        Me.cbRunDrNet.Size = New System.Drawing.Size(149, 16)
        Me.cbRunDrNet.TabIndex = 5
        Me.cbRunDrNet.Text = "서버연동 프로그램 실행"
        Me.cbRunDrNet.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.BtChooseDrNet)
        Me.Panel1.Controls.Add(Me.LblDrNetDir)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Location = New System.Drawing.Point(15, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(174, 144)
        Me.Panel1.TabIndex = 2
        '
        'BtChooseDrNet
        '
        Me.BtChooseDrNet.Enabled = False
        Me.BtChooseDrNet.Location = New System.Drawing.Point(42, 103)
        Me.BtChooseDrNet.Name = "BtChooseDrNet"
        Me.BtChooseDrNet.Size = New System.Drawing.Size(75, 33)
        Me.BtChooseDrNet.TabIndex = 2
        Me.BtChooseDrNet.Text = "선택"
        Me.BtChooseDrNet.UseVisualStyleBackColor = True
        '
        'LblDrNetDir
        '
        Me.LblDrNetDir.Enabled = False
        Me.LblDrNetDir.ForeColor = System.Drawing.Color.DarkRed
        Me.LblDrNetDir.Location = New System.Drawing.Point(4, 24)
        Me.LblDrNetDir.Name = "LblDrNetDir"
        Me.LblDrNetDir.Size = New System.Drawing.Size(168, 76)
        Me.LblDrNetDir.TabIndex = 1
        Me.LblDrNetDir.Text = "서버연동프로그램이 있는 디렉토리를 선택하신후 꼭 선택버튼을 클릭하셔야 합니다."
        Me.LblDrNetDir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(113, 12)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "서버연동 폴더선택"
        '
        'OfdSelectDrNet
        '
        Me.OfdSelectDrNet.Filter = "드럭서버프로그램(*.bat,*,EXE)|*.bat;*.exe"
        Me.OfdSelectDrNet.InitialDirectory = "C:/Program Files/DrServer/"
        Me.OfdSelectDrNet.Title = "드럭서버 프로그램 경로"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cbIpgumList)
        Me.GroupBox6.Controls.Add(Me.cbPrtJan)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.tbRTitle)
        Me.GroupBox6.Location = New System.Drawing.Point(457, 237)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(223, 97)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "영수증/잔니"
        '
        'cbIpgumList
        '
        Me.cbIpgumList.AutoSize = True
        Me.cbIpgumList.Location = New System.Drawing.Point(6, 56)
        Me.cbIpgumList.Name = "cbIpgumList"
        Me.cbIpgumList.Size = New System.Drawing.Size(128, 16)
        Me.cbIpgumList.TabIndex = 20
        Me.cbIpgumList.Text = "입금거래처 목록출력"
        Me.cbIpgumList.UseVisualStyleBackColor = True
        '
        'cbPrtJan
        '
        Me.cbPrtJan.AutoSize = True
        Me.cbPrtJan.Location = New System.Drawing.Point(6, 75)
        Me.cbPrtJan.Name = "cbPrtJan"
        Me.cbPrtJan.Size = New System.Drawing.Size(208, 16)
        Me.cbPrtJan.TabIndex = 19
        Me.cbPrtJan.Text = "영수증에 오늘까지 미입금금액 출력"
        Me.cbPrtJan.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 12)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "제목:"
        '
        'tbRTitle
        '
        Me.tbRTitle.Location = New System.Drawing.Point(45, 20)
        Me.tbRTitle.Name = "tbRTitle"
        Me.tbRTitle.Size = New System.Drawing.Size(151, 21)
        Me.tbRTitle.TabIndex = 17
        Me.tbRTitle.Text = "입금증"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.tbFcode)
        Me.GroupBox8.Location = New System.Drawing.Point(249, 317)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(201, 76)
        Me.GroupBox8.TabIndex = 25
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "자유입출금거래처"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 18)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "* 초기 자유거래처 코드 설정"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 12)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "코드:"
        '
        'tbFcode
        '
        Me.tbFcode.Location = New System.Drawing.Point(45, 20)
        Me.tbFcode.Name = "tbFcode"
        Me.tbFcode.Size = New System.Drawing.Size(127, 21)
        Me.tbFcode.TabIndex = 17
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(699, 429)
        Me.TabControl1.TabIndex = 26
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox12)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(691, 403)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "DR.NET기본설정"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.rbA4Prt)
        Me.GroupBox10.Controls.Add(Me.rbMiniPrt)
        Me.GroupBox10.Location = New System.Drawing.Point(459, 15)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(221, 41)
        Me.GroupBox10.TabIndex = 14
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "프린터환경"
        '
        'rbA4Prt
        '
        Me.rbA4Prt.AutoSize = True
        Me.rbA4Prt.Location = New System.Drawing.Point(111, 16)
        Me.rbA4Prt.Name = "rbA4Prt"
        Me.rbA4Prt.Size = New System.Drawing.Size(87, 16)
        Me.rbA4Prt.TabIndex = 31
        Me.rbA4Prt.Text = "A4+A5(신형)"
        Me.rbA4Prt.UseVisualStyleBackColor = True
        '
        'rbMiniPrt
        '
        Me.rbMiniPrt.AutoSize = True
        Me.rbMiniPrt.Checked = True
        Me.rbMiniPrt.Location = New System.Drawing.Point(7, 16)
        Me.rbMiniPrt.Name = "rbMiniPrt"
        Me.rbMiniPrt.Size = New System.Drawing.Size(87, 16)
        Me.rbMiniPrt.TabIndex = 30
        Me.rbMiniPrt.TabStop = True
        Me.rbMiniPrt.Text = "미니프린터"
        Me.rbMiniPrt.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox14)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(691, 403)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "일반설정"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.rbKeyCtlSpace)
        Me.GroupBox14.Controls.Add(Me.rbKeyCtlEnter)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(296, 48)
        Me.GroupBox14.TabIndex = 21
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "단축키"
        '
        'rbKeyCtlSpace
        '
        Me.rbKeyCtlSpace.AutoSize = True
        Me.rbKeyCtlSpace.Location = New System.Drawing.Point(146, 20)
        Me.rbKeyCtlSpace.Name = "rbKeyCtlSpace"
        Me.rbKeyCtlSpace.Size = New System.Drawing.Size(137, 16)
        Me.rbKeyCtlSpace.TabIndex = 1
        Me.rbKeyCtlSpace.TabStop = True
        Me.rbKeyCtlSpace.Text = "Ctrl + Space(스페이스)"
        Me.rbKeyCtlSpace.UseVisualStyleBackColor = True
        '
        'rbKeyCtlEnter
        '
        Me.rbKeyCtlEnter.AutoSize = True
        Me.rbKeyCtlEnter.Location = New System.Drawing.Point(8, 20)
        Me.rbKeyCtlEnter.Name = "rbKeyCtlEnter"
        Me.rbKeyCtlEnter.Size = New System.Drawing.Size(130, 16)
        Me.rbKeyCtlEnter.TabIndex = 0
        Me.rbKeyCtlEnter.TabStop = True
        Me.rbKeyCtlEnter.Text = "Ctrl + Enter(엔터)"
        Me.rbKeyCtlEnter.UseVisualStyleBackColor = True
        '
        'fmSetUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 503)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btCancle)
        Me.Controls.Add(Me.btSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmSetUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "통합환경설정"
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.pnConfigMdb.ResumeLayout(False)
        Me.pnConfigMdb.PerformLayout()
        Me.pnConfigSQL.ResumeLayout(False)
        Me.pnConfigSQL.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents pnConfigSQL As System.Windows.Forms.Panel
    Friend WithEvents tbPass As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbUser As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbDb As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbHost As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btCheckConnect As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents pnConfigMdb As System.Windows.Forms.Panel
    Friend WithEvents btChoose As System.Windows.Forms.Button
    Friend WithEvents lblXdbDir As System.Windows.Forms.Label
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents rbMDB As System.Windows.Forms.RadioButton
    Friend WithEvents rbMSSQL As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents btCancle As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tbmmYskip As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbmmLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbmmTop As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cbPrtPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents rbUseDrawer As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoUseDrawer As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPrtVat As System.Windows.Forms.CheckBox
    Friend WithEvents tbVatRatio As System.Windows.Forms.TextBox
    Friend WithEvents chkDoVat As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbRound As System.Windows.Forms.RadioButton
    Friend WithEvents rbCut As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbSomaeCode As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents rbPrtDirect As System.Windows.Forms.RadioButton
    Friend WithEvents btSelectPrt As System.Windows.Forms.Button
    Friend WithEvents tbPrtName As System.Windows.Forms.TextBox
    Friend WithEvents rbPrtNoDirect As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbprtTopMargin As System.Windows.Forms.TextBox
    Friend WithEvents tbprtLeftMargin As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtChooseDrNet As System.Windows.Forms.Button
    Friend WithEvents LblDrNetDir As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbRunDrNet As System.Windows.Forms.CheckBox
    Friend WithEvents OfdSelectDrNet As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tbParam As System.Windows.Forms.TextBox
    Friend WithEvents lblParam As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbRTitle As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbFcode As System.Windows.Forms.TextBox
    Friend WithEvents cbPrtJan As System.Windows.Forms.CheckBox
    Friend WithEvents cbIpgumList As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents rbA4Prt As System.Windows.Forms.RadioButton
    Friend WithEvents rbMiniPrt As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents rbKeyCtlSpace As System.Windows.Forms.RadioButton
    Friend WithEvents rbKeyCtlEnter As System.Windows.Forms.RadioButton
End Class
