Partial Class KTOpenAPIVBSample
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KTOpenAPIVBSample))
        Me.dataGridRecvPhoneList = New System.Windows.Forms.DataGridView
        Me.colRecvPhone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnLogin = New System.Windows.Forms.Button
        Me.label1 = New System.Windows.Forms.Label
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.btnLineJoin = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnFindPasswd = New System.Windows.Forms.Button
        Me.btnUserJoin = New System.Windows.Forms.Button
        Me.btnSetMyInfo = New System.Windows.Forms.Button
        Me.btnLoginKickOut = New System.Windows.Forms.Button
        Me.btnLogout = New System.Windows.Forms.Button
        Me.textUserPW = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.textConnectState = New System.Windows.Forms.TextBox
        Me.textUserID = New System.Windows.Forms.TextBox
        Me.textServerType = New System.Windows.Forms.TextBox
        Me.textAuthKey = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.dataGridPhoneList = New System.Windows.Forms.DataGridView
        Me.colTelNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCtc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colInterCall = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTollLine = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLocalCall = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMobile = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSmsSend = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSmsRecv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMainNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLineState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRecvTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.BtnGetMPhoneList = New System.Windows.Forms.Button
        Me.btnPhoneList = New System.Windows.Forms.Button
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.btnGetRecvPhone = New System.Windows.Forms.Button
        Me.btnRecvPhoneAllDelete = New System.Windows.Forms.Button
        Me.btnRecvPhoneDel = New System.Windows.Forms.Button
        Me.label6 = New System.Windows.Forms.Label
        Me.textRecvPhoneNum = New System.Windows.Forms.TextBox
        Me.btnRecvPhoneAdd = New System.Windows.Forms.Button
        Me.dataGridCTCList = New System.Windows.Forms.DataGridView
        Me.colCaller = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCallee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colResult = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMiSeqno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.전화걸기 = New System.Windows.Forms.GroupBox
        Me.btnAbsenceCallList = New System.Windows.Forms.Button
        Me.comboCallType = New System.Windows.Forms.ComboBox
        Me.label32 = New System.Windows.Forms.Label
        Me.btnGetCall = New System.Windows.Forms.Button
        Me.btnDelCallList = New System.Windows.Forms.Button
        Me.textClSeqno = New System.Windows.Forms.TextBox
        Me.label31 = New System.Windows.Forms.Label
        Me.btnCallCount = New System.Windows.Forms.Button
        Me.label28 = New System.Windows.Forms.Label
        Me.btnCallList = New System.Windows.Forms.Button
        Me.textCallCount = New System.Windows.Forms.TextBox
        Me.dataGridCallList = New System.Windows.Forms.DataGridView
        Me.dataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.textCallIndex = New System.Windows.Forms.TextBox
        Me.dataGridCIDList = New System.Windows.Forms.DataGridView
        Me.dataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colClSeqno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCIDMiSeqno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.label29 = New System.Windows.Forms.Label
        Me.label13 = New System.Windows.Forms.Label
        Me.label30 = New System.Windows.Forms.Label
        Me.textCONDBID = New System.Windows.Forms.TextBox
        Me.label12 = New System.Windows.Forms.Label
        Me.dataGridCONList = New System.Windows.Forms.DataGridView
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnSendCONDelUser = New System.Windows.Forms.Button
        Me.btnSendCONAddUser = New System.Windows.Forms.Button
        Me.label11 = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.comboSendCallNum = New System.Windows.Forms.ComboBox
        Me.label9 = New System.Windows.Forms.Label
        Me.btnSendCTC = New System.Windows.Forms.Button
        Me.label7 = New System.Windows.Forms.Label
        Me.textCalleeNumber = New System.Windows.Forms.TextBox
        Me.btnSendCON = New System.Windows.Forms.Button
        Me.groupBox4 = New System.Windows.Forms.GroupBox
        Me.btnAbsenceSmsList = New System.Windows.Forms.Button
        Me.btnGetSms = New System.Windows.Forms.Button
        Me.comboSmsType = New System.Windows.Forms.ComboBox
        Me.btnDelSms = New System.Windows.Forms.Button
        Me.btnGetSmsCount = New System.Windows.Forms.Button
        Me.label35 = New System.Windows.Forms.Label
        Me.btnGetSmsList = New System.Windows.Forms.Button
        Me.textSlSeqno = New System.Windows.Forms.TextBox
        Me.textSmsCount = New System.Windows.Forms.TextBox
        Me.textSmsIndex = New System.Windows.Forms.TextBox
        Me.label36 = New System.Windows.Forms.Label
        Me.label33 = New System.Windows.Forms.Label
        Me.label8 = New System.Windows.Forms.Label
        Me.label34 = New System.Windows.Forms.Label
        Me.dataGridGetSmsList = New System.Windows.Forms.DataGridView
        Me.dataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.textReserveTime = New System.Windows.Forms.TextBox
        Me.textDisplayNum = New System.Windows.Forms.TextBox
        Me.label19 = New System.Windows.Forms.Label
        Me.btnCancelReserveSMS = New System.Windows.Forms.Button
        Me.btnEditReserveSMS = New System.Windows.Forms.Button
        Me.btnSendReserveSMS = New System.Windows.Forms.Button
        Me.btnSendSMS = New System.Windows.Forms.Button
        Me.textReserveSMSSeqno = New System.Windows.Forms.TextBox
        Me.label18 = New System.Windows.Forms.Label
        Me.comboSMSCallNum = New System.Windows.Forms.ComboBox
        Me.textSMSMsg = New System.Windows.Forms.TextBox
        Me.label16 = New System.Windows.Forms.Label
        Me.label17 = New System.Windows.Forms.Label
        Me.label15 = New System.Windows.Forms.Label
        Me.label14 = New System.Windows.Forms.Label
        Me.dataGridSMSList = New System.Windows.Forms.DataGridView
        Me.dataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.groupBox5 = New System.Windows.Forms.GroupBox
        Me.textCmSeqno = New System.Windows.Forms.TextBox
        Me.label27 = New System.Windows.Forms.Label
        Me.comboMemoType = New System.Windows.Forms.ComboBox
        Me.label26 = New System.Windows.Forms.Label
        Me.btnGetCallMemoCount = New System.Windows.Forms.Button
        Me.btnGetCallMemoList = New System.Windows.Forms.Button
        Me.btnGetCallMemo = New System.Windows.Forms.Button
        Me.btnDelCallMemo = New System.Windows.Forms.Button
        Me.btnEditCallMemo = New System.Windows.Forms.Button
        Me.textMemoCount = New System.Windows.Forms.TextBox
        Me.textCmIndex = New System.Windows.Forms.TextBox
        Me.btnNewMemo = New System.Windows.Forms.Button
        Me.label25 = New System.Windows.Forms.Label
        Me.인덱스 = New System.Windows.Forms.Label
        Me.textMemo = New System.Windows.Forms.TextBox
        Me.textProgGroup = New System.Windows.Forms.TextBox
        Me.textCallGroup = New System.Windows.Forms.TextBox
        Me.textCallName = New System.Windows.Forms.TextBox
        Me.textClDBID = New System.Windows.Forms.TextBox
        Me.label24 = New System.Windows.Forms.Label
        Me.label23 = New System.Windows.Forms.Label
        Me.label22 = New System.Windows.Forms.Label
        Me.label21 = New System.Windows.Forms.Label
        Me.label20 = New System.Windows.Forms.Label
        Me.dataGridCallMemo = New System.Windows.Forms.DataGridView
        Me.colCLDBID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCmSeqno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCmCaller = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCallName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCmCallee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCallGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProgGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCmMemo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCmDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.groupBox6 = New System.Windows.Forms.GroupBox
        Me.textNgName = New System.Windows.Forms.TextBox
        Me.label64 = New System.Windows.Forms.Label
        Me.btnGetAddressDataList = New System.Windows.Forms.Button
        Me.btnGetAddressData = New System.Windows.Forms.Button
        Me.btnDelAddressData = New System.Windows.Forms.Button
        Me.btnEditAddressData = New System.Windows.Forms.Button
        Me.btnNewAddressData = New System.Windows.Forms.Button
        Me.textAdPosition = New System.Windows.Forms.TextBox
        Me.label62 = New System.Windows.Forms.Label
        Me.textAdFNum = New System.Windows.Forms.TextBox
        Me.label58 = New System.Windows.Forms.Label
        Me.textAdFavorite = New System.Windows.Forms.TextBox
        Me.label54 = New System.Windows.Forms.Label
        Me.textAdBusiness = New System.Windows.Forms.TextBox
        Me.label50 = New System.Windows.Forms.Label
        Me.comboAdBirthdaytype = New System.Windows.Forms.ComboBox
        Me.label49 = New System.Windows.Forms.Label
        Me.label47 = New System.Windows.Forms.Label
        Me.textAdSeqno = New System.Windows.Forms.TextBox
        Me.textAdMetchance = New System.Windows.Forms.TextBox
        Me.label61 = New System.Windows.Forms.Label
        Me.textAdONum = New System.Windows.Forms.TextBox
        Me.label57 = New System.Windows.Forms.Label
        Me.textAdEmail = New System.Windows.Forms.TextBox
        Me.label53 = New System.Windows.Forms.Label
        Me.textAdName = New System.Windows.Forms.TextBox
        Me.label46 = New System.Windows.Forms.Label
        Me.comboAdType = New System.Windows.Forms.ComboBox
        Me.label45 = New System.Windows.Forms.Label
        Me.label43 = New System.Windows.Forms.Label
        Me.label42 = New System.Windows.Forms.Label
        Me.dataGridAddressData = New System.Windows.Forms.DataGridView
        Me.colAdType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdSeqno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdBirthday = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdBirthType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdBusiness = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdCompanyName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdDepartment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdFavorite = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdFaxNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdHomeNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdKeyman = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdMemo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdMetChance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdMobileNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdOfficeNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdPosition = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdZipCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnGetAddressGroup = New System.Windows.Forms.Button
        Me.btnGetGroupList = New System.Windows.Forms.Button
        Me.btnDelGroup = New System.Windows.Forms.Button
        Me.btnEditGroup = New System.Windows.Forms.Button
        Me.btnNewGroup = New System.Windows.Forms.Button
        Me.textAgName = New System.Windows.Forms.TextBox
        Me.label41 = New System.Windows.Forms.Label
        Me.comboGrouptype = New System.Windows.Forms.ComboBox
        Me.label40 = New System.Windows.Forms.Label
        Me.textAdMemo = New System.Windows.Forms.TextBox
        Me.textAdHNum = New System.Windows.Forms.TextBox
        Me.textAdDepartment = New System.Windows.Forms.TextBox
        Me.textAdBirthday = New System.Windows.Forms.TextBox
        Me.textAdzipcode = New System.Windows.Forms.TextBox
        Me.textAdKeyman = New System.Windows.Forms.TextBox
        Me.textAdMNum = New System.Windows.Forms.TextBox
        Me.textAdCompany = New System.Windows.Forms.TextBox
        Me.label60 = New System.Windows.Forms.Label
        Me.textAddress = New System.Windows.Forms.TextBox
        Me.label56 = New System.Windows.Forms.Label
        Me.textAgSeqno = New System.Windows.Forms.TextBox
        Me.label63 = New System.Windows.Forms.Label
        Me.label52 = New System.Windows.Forms.Label
        Me.label59 = New System.Windows.Forms.Label
        Me.textAdPSeqno = New System.Windows.Forms.TextBox
        Me.label55 = New System.Windows.Forms.Label
        Me.label48 = New System.Windows.Forms.Label
        Me.label51 = New System.Windows.Forms.Label
        Me.textPAgSeqno = New System.Windows.Forms.TextBox
        Me.label44 = New System.Windows.Forms.Label
        Me.label39 = New System.Windows.Forms.Label
        Me.dataGridGroupList = New System.Windows.Forms.DataGridView
        Me.colGroupType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colParentAgSeqno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAgSeqNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGroupName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.label38 = New System.Windows.Forms.Label
        Me.label37 = New System.Windows.Forms.Label
        Me.AxKTPCBizX1 = New AxKTPCBizLib.AxKTPCBizX
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.BtnLineState = New System.Windows.Forms.Button
        Me.cbState = New System.Windows.Forms.ComboBox
        Me.txtRecvNumber = New System.Windows.Forms.TextBox
        Me.txtSettingLine = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        CType(Me.dataGridRecvPhoneList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox1.SuspendLayout()
        CType(Me.dataGridPhoneList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox2.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        CType(Me.dataGridCTCList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.전화걸기.SuspendLayout()
        CType(Me.dataGridCallList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridCIDList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridCONList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox4.SuspendLayout()
        CType(Me.dataGridGetSmsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridSMSList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox5.SuspendLayout()
        CType(Me.dataGridCallMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox6.SuspendLayout()
        CType(Me.dataGridAddressData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridGroupList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxKTPCBizX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'dataGridRecvPhoneList
        '
        Me.dataGridRecvPhoneList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridRecvPhoneList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRecvPhone})
        Me.dataGridRecvPhoneList.Location = New System.Drawing.Point(15, 22)
        Me.dataGridRecvPhoneList.Name = "dataGridRecvPhoneList"
        Me.dataGridRecvPhoneList.RowTemplate.Height = 23
        Me.dataGridRecvPhoneList.Size = New System.Drawing.Size(287, 56)
        Me.dataGridRecvPhoneList.TabIndex = 1
        '
        'colRecvPhone
        '
        Me.colRecvPhone.HeaderText = "수신번호"
        Me.colRecvPhone.Name = "colRecvPhone"
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(434, 71)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(84, 20)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "로그인"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(23, 26)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(41, 12)
        Me.label1.TabIndex = 3
        Me.label1.Text = "인증키"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.btnLineJoin)
        Me.groupBox1.Controls.Add(Me.btnHelp)
        Me.groupBox1.Controls.Add(Me.btnFindPasswd)
        Me.groupBox1.Controls.Add(Me.btnUserJoin)
        Me.groupBox1.Controls.Add(Me.btnSetMyInfo)
        Me.groupBox1.Controls.Add(Me.btnLoginKickOut)
        Me.groupBox1.Controls.Add(Me.btnLogout)
        Me.groupBox1.Controls.Add(Me.btnLogin)
        Me.groupBox1.Controls.Add(Me.textUserPW)
        Me.groupBox1.Controls.Add(Me.label5)
        Me.groupBox1.Controls.Add(Me.label4)
        Me.groupBox1.Controls.Add(Me.textConnectState)
        Me.groupBox1.Controls.Add(Me.textUserID)
        Me.groupBox1.Controls.Add(Me.textServerType)
        Me.groupBox1.Controls.Add(Me.textAuthKey)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Controls.Add(Me.label2)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Location = New System.Drawing.Point(12, 3)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(738, 98)
        Me.groupBox1.TabIndex = 4
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "로그인"
        '
        'btnLineJoin
        '
        Me.btnLineJoin.Location = New System.Drawing.Point(653, 18)
        Me.btnLineJoin.Name = "btnLineJoin"
        Me.btnLineJoin.Size = New System.Drawing.Size(70, 23)
        Me.btnLineJoin.TabIndex = 13
        Me.btnLineJoin.Text = "라인추가"
        Me.btnLineJoin.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(593, 18)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(58, 23)
        Me.btnHelp.TabIndex = 12
        Me.btnHelp.Text = "도움말"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnFindPasswd
        '
        Me.btnFindPasswd.Location = New System.Drawing.Point(503, 18)
        Me.btnFindPasswd.Name = "btnFindPasswd"
        Me.btnFindPasswd.Size = New System.Drawing.Size(85, 23)
        Me.btnFindPasswd.TabIndex = 11
        Me.btnFindPasswd.Text = "비밀번호찾기"
        Me.btnFindPasswd.UseVisualStyleBackColor = True
        '
        'btnUserJoin
        '
        Me.btnUserJoin.Location = New System.Drawing.Point(426, 18)
        Me.btnUserJoin.Name = "btnUserJoin"
        Me.btnUserJoin.Size = New System.Drawing.Size(74, 23)
        Me.btnUserJoin.TabIndex = 10
        Me.btnUserJoin.Text = "유저가입"
        Me.btnUserJoin.UseVisualStyleBackColor = True
        '
        'btnSetMyInfo
        '
        Me.btnSetMyInfo.Location = New System.Drawing.Point(353, 71)
        Me.btnSetMyInfo.Name = "btnSetMyInfo"
        Me.btnSetMyInfo.Size = New System.Drawing.Size(75, 20)
        Me.btnSetMyInfo.TabIndex = 9
        Me.btnSetMyInfo.Text = "내정보설정"
        Me.btnSetMyInfo.UseVisualStyleBackColor = True
        '
        'btnLoginKickOut
        '
        Me.btnLoginKickOut.Location = New System.Drawing.Point(524, 71)
        Me.btnLoginKickOut.Name = "btnLoginKickOut"
        Me.btnLoginKickOut.Size = New System.Drawing.Size(109, 20)
        Me.btnLoginKickOut.TabIndex = 2
        Me.btnLoginKickOut.Text = "기존로그인 접속해제"
        Me.btnLoginKickOut.UseVisualStyleBackColor = True
        '
        'btnLogout
        '
        Me.btnLogout.Location = New System.Drawing.Point(639, 71)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(84, 20)
        Me.btnLogout.TabIndex = 2
        Me.btnLogout.Text = "로그아웃"
        Me.btnLogout.UseVisualStyleBackColor = True
        '
        'textUserPW
        '
        Me.textUserPW.Location = New System.Drawing.Point(79, 70)
        Me.textUserPW.Name = "textUserPW"
        Me.textUserPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.textUserPW.Size = New System.Drawing.Size(164, 21)
        Me.textUserPW.TabIndex = 4
        Me.textUserPW.Text = "pw"
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(290, 26)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(57, 12)
        Me.label5.TabIndex = 3
        Me.label5.Text = "상태표시"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(290, 48)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(57, 12)
        Me.label4.TabIndex = 3
        Me.label4.Text = "상태표시"
        '
        'textConnectState
        '
        Me.textConnectState.Location = New System.Drawing.Point(361, 45)
        Me.textConnectState.Name = "textConnectState"
        Me.textConnectState.Size = New System.Drawing.Size(361, 21)
        Me.textConnectState.TabIndex = 4
        '
        'textUserID
        '
        Me.textUserID.Location = New System.Drawing.Point(79, 45)
        Me.textUserID.Name = "textUserID"
        Me.textUserID.Size = New System.Drawing.Size(164, 21)
        Me.textUserID.TabIndex = 4
        Me.textUserID.Text = "id"
        '
        'textServerType
        '
        Me.textServerType.Location = New System.Drawing.Point(361, 20)
        Me.textServerType.MaxLength = 1
        Me.textServerType.Name = "textServerType"
        Me.textServerType.Size = New System.Drawing.Size(62, 21)
        Me.textServerType.TabIndex = 4
        Me.textServerType.Text = "1"
        '
        'textAuthKey
        '
        Me.textAuthKey.Location = New System.Drawing.Point(79, 20)
        Me.textAuthKey.MaxLength = 40
        Me.textAuthKey.Name = "textAuthKey"
        Me.textAuthKey.Size = New System.Drawing.Size(203, 21)
        Me.textAuthKey.TabIndex = 4
        Me.textAuthKey.Text = "40자리 인증키 입력"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(23, 73)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(53, 12)
        Me.label3.TabIndex = 3
        Me.label3.Text = "PASSWD"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(23, 48)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(41, 12)
        Me.label2.TabIndex = 3
        Me.label2.Text = "USERID"
        '
        'dataGridPhoneList
        '
        Me.dataGridPhoneList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridPhoneList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridPhoneList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridPhoneList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTelNum, Me.colCtc, Me.colInterCall, Me.colTollLine, Me.colLocalCall, Me.colMobile, Me.colCid, Me.colSmsSend, Me.colSmsRecv, Me.colMainNum, Me.colLineState, Me.colRecvTel})
        Me.dataGridPhoneList.Location = New System.Drawing.Point(15, 20)
        Me.dataGridPhoneList.Name = "dataGridPhoneList"
        Me.dataGridPhoneList.RowTemplate.Height = 23
        Me.dataGridPhoneList.Size = New System.Drawing.Size(708, 78)
        Me.dataGridPhoneList.TabIndex = 1
        '
        'colTelNum
        '
        Me.colTelNum.HeaderText = "전화번호"
        Me.colTelNum.Name = "colTelNum"
        Me.colTelNum.Width = 61
        '
        'colCtc
        '
        Me.colCtc.HeaderText = "착신전환번호"
        Me.colCtc.Name = "colCtc"
        Me.colCtc.Width = 79
        '
        'colInterCall
        '
        Me.colInterCall.HeaderText = "내선상태"
        Me.colInterCall.Name = "colInterCall"
        Me.colInterCall.Width = 87
        '
        'colTollLine
        '
        Me.colTollLine.HeaderText = "시외통화상태"
        Me.colTollLine.Name = "colTollLine"
        Me.colTollLine.Width = 87
        '
        'colLocalCall
        '
        Me.colLocalCall.HeaderText = "시내통화상태"
        Me.colLocalCall.Name = "colLocalCall"
        Me.colLocalCall.Width = 87
        '
        'colMobile
        '
        Me.colMobile.HeaderText = "셀룰러통화상태"
        Me.colMobile.Name = "colMobile"
        Me.colMobile.Width = 87
        '
        'colCid
        '
        Me.colCid.HeaderText = "발신자번호표시상태"
        Me.colCid.Name = "colCid"
        Me.colCid.Width = 101
        '
        'colSmsSend
        '
        Me.colSmsSend.HeaderText = "SMS송신상태"
        Me.colSmsSend.Name = "colSmsSend"
        Me.colSmsSend.Width = 93
        '
        'colSmsRecv
        '
        Me.colSmsRecv.HeaderText = "SMS수신상태"
        Me.colSmsRecv.Name = "colSmsRecv"
        Me.colSmsRecv.Width = 93
        '
        'colMainNum
        '
        Me.colMainNum.HeaderText = "대표번호"
        Me.colMainNum.Name = "colMainNum"
        Me.colMainNum.Width = 76
        '
        'colLineState
        '
        Me.colLineState.HeaderText = "전화라인상태"
        Me.colLineState.Name = "colLineState"
        Me.colLineState.Width = 61
        '
        'colRecvTel
        '
        Me.colRecvTel.HeaderText = "지정수신번호"
        Me.colRecvTel.Name = "colRecvTel"
        Me.colRecvTel.Width = 76
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.BtnGetMPhoneList)
        Me.groupBox2.Controls.Add(Me.btnPhoneList)
        Me.groupBox2.Controls.Add(Me.dataGridPhoneList)
        Me.groupBox2.Location = New System.Drawing.Point(12, 103)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(738, 129)
        Me.groupBox2.TabIndex = 5
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "라인리스트"
        '
        'BtnGetMPhoneList
        '
        Me.BtnGetMPhoneList.Location = New System.Drawing.Point(361, 102)
        Me.BtnGetMPhoneList.Name = "BtnGetMPhoneList"
        Me.BtnGetMPhoneList.Size = New System.Drawing.Size(116, 23)
        Me.BtnGetMPhoneList.TabIndex = 3
        Me.BtnGetMPhoneList.Text = "멀티번호조회"
        Me.BtnGetMPhoneList.UseVisualStyleBackColor = True
        '
        'btnPhoneList
        '
        Me.btnPhoneList.Location = New System.Drawing.Point(274, 102)
        Me.btnPhoneList.Name = "btnPhoneList"
        Me.btnPhoneList.Size = New System.Drawing.Size(84, 23)
        Me.btnPhoneList.TabIndex = 2
        Me.btnPhoneList.Text = "싱글번호조회"
        Me.btnPhoneList.UseVisualStyleBackColor = True
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.btnGetRecvPhone)
        Me.groupBox3.Controls.Add(Me.btnRecvPhoneAllDelete)
        Me.groupBox3.Controls.Add(Me.btnRecvPhoneDel)
        Me.groupBox3.Controls.Add(Me.label6)
        Me.groupBox3.Controls.Add(Me.textRecvPhoneNum)
        Me.groupBox3.Controls.Add(Me.btnRecvPhoneAdd)
        Me.groupBox3.Controls.Add(Me.dataGridRecvPhoneList)
        Me.groupBox3.Location = New System.Drawing.Point(769, 12)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(651, 91)
        Me.groupBox3.TabIndex = 6
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "지정수신번호"
        '
        'btnGetRecvPhone
        '
        Me.btnGetRecvPhone.Location = New System.Drawing.Point(551, 55)
        Me.btnGetRecvPhone.Name = "btnGetRecvPhone"
        Me.btnGetRecvPhone.Size = New System.Drawing.Size(75, 23)
        Me.btnGetRecvPhone.TabIndex = 7
        Me.btnGetRecvPhone.Text = "위탁해제"
        Me.btnGetRecvPhone.UseVisualStyleBackColor = True
        '
        'btnRecvPhoneAllDelete
        '
        Me.btnRecvPhoneAllDelete.Location = New System.Drawing.Point(470, 55)
        Me.btnRecvPhoneAllDelete.Name = "btnRecvPhoneAllDelete"
        Me.btnRecvPhoneAllDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnRecvPhoneAllDelete.TabIndex = 6
        Me.btnRecvPhoneAllDelete.Text = "모두삭제"
        Me.btnRecvPhoneAllDelete.UseVisualStyleBackColor = True
        '
        'btnRecvPhoneDel
        '
        Me.btnRecvPhoneDel.Location = New System.Drawing.Point(389, 55)
        Me.btnRecvPhoneDel.Name = "btnRecvPhoneDel"
        Me.btnRecvPhoneDel.Size = New System.Drawing.Size(75, 23)
        Me.btnRecvPhoneDel.TabIndex = 6
        Me.btnRecvPhoneDel.Text = "삭제"
        Me.btnRecvPhoneDel.UseVisualStyleBackColor = True
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(311, 26)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(53, 12)
        Me.label6.TabIndex = 5
        Me.label6.Text = "전화번호"
        '
        'textRecvPhoneNum
        '
        Me.textRecvPhoneNum.Location = New System.Drawing.Point(367, 20)
        Me.textRecvPhoneNum.Name = "textRecvPhoneNum"
        Me.textRecvPhoneNum.Size = New System.Drawing.Size(164, 21)
        Me.textRecvPhoneNum.TabIndex = 5
        '
        'btnRecvPhoneAdd
        '
        Me.btnRecvPhoneAdd.Location = New System.Drawing.Point(308, 55)
        Me.btnRecvPhoneAdd.Name = "btnRecvPhoneAdd"
        Me.btnRecvPhoneAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnRecvPhoneAdd.TabIndex = 2
        Me.btnRecvPhoneAdd.Text = "추가"
        Me.btnRecvPhoneAdd.UseVisualStyleBackColor = True
        '
        'dataGridCTCList
        '
        Me.dataGridCTCList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridCTCList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridCTCList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridCTCList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCaller, Me.colCallee, Me.colResult, Me.colMiSeqno})
        Me.dataGridCTCList.Location = New System.Drawing.Point(17, 38)
        Me.dataGridCTCList.Name = "dataGridCTCList"
        Me.dataGridCTCList.RowTemplate.Height = 23
        Me.dataGridCTCList.Size = New System.Drawing.Size(617, 56)
        Me.dataGridCTCList.TabIndex = 3
        '
        'colCaller
        '
        Me.colCaller.HeaderText = "발신번호"
        Me.colCaller.Name = "colCaller"
        Me.colCaller.Width = 61
        '
        'colCallee
        '
        Me.colCallee.HeaderText = "수신번호"
        Me.colCallee.Name = "colCallee"
        Me.colCallee.Width = 61
        '
        'colResult
        '
        Me.colResult.HeaderText = "결과구분"
        Me.colResult.Name = "colResult"
        Me.colResult.Width = 61
        '
        'colMiSeqno
        '
        Me.colMiSeqno.HeaderText = "멀티라인일련번호"
        Me.colMiSeqno.Name = "colMiSeqno"
        Me.colMiSeqno.Width = 83
        '
        '전화걸기
        '
        Me.전화걸기.Controls.Add(Me.btnAbsenceCallList)
        Me.전화걸기.Controls.Add(Me.comboCallType)
        Me.전화걸기.Controls.Add(Me.label32)
        Me.전화걸기.Controls.Add(Me.btnGetCall)
        Me.전화걸기.Controls.Add(Me.btnDelCallList)
        Me.전화걸기.Controls.Add(Me.textClSeqno)
        Me.전화걸기.Controls.Add(Me.label31)
        Me.전화걸기.Controls.Add(Me.btnCallCount)
        Me.전화걸기.Controls.Add(Me.label28)
        Me.전화걸기.Controls.Add(Me.btnCallList)
        Me.전화걸기.Controls.Add(Me.textCallCount)
        Me.전화걸기.Controls.Add(Me.dataGridCallList)
        Me.전화걸기.Controls.Add(Me.textCallIndex)
        Me.전화걸기.Controls.Add(Me.dataGridCIDList)
        Me.전화걸기.Controls.Add(Me.label29)
        Me.전화걸기.Controls.Add(Me.label13)
        Me.전화걸기.Controls.Add(Me.label30)
        Me.전화걸기.Controls.Add(Me.textCONDBID)
        Me.전화걸기.Controls.Add(Me.label12)
        Me.전화걸기.Controls.Add(Me.dataGridCONList)
        Me.전화걸기.Controls.Add(Me.btnSendCONDelUser)
        Me.전화걸기.Controls.Add(Me.btnSendCONAddUser)
        Me.전화걸기.Controls.Add(Me.label11)
        Me.전화걸기.Controls.Add(Me.label10)
        Me.전화걸기.Controls.Add(Me.comboSendCallNum)
        Me.전화걸기.Controls.Add(Me.dataGridCTCList)
        Me.전화걸기.Controls.Add(Me.label9)
        Me.전화걸기.Controls.Add(Me.btnSendCTC)
        Me.전화걸기.Controls.Add(Me.label7)
        Me.전화걸기.Controls.Add(Me.textCalleeNumber)
        Me.전화걸기.Controls.Add(Me.btnSendCON)
        Me.전화걸기.Location = New System.Drawing.Point(769, 109)
        Me.전화걸기.Name = "전화걸기"
        Me.전화걸기.Size = New System.Drawing.Size(651, 448)
        Me.전화걸기.TabIndex = 7
        Me.전화걸기.TabStop = False
        Me.전화걸기.Text = "전화걸기"
        '
        'btnAbsenceCallList
        '
        Me.btnAbsenceCallList.Location = New System.Drawing.Point(205, 415)
        Me.btnAbsenceCallList.Name = "btnAbsenceCallList"
        Me.btnAbsenceCallList.Size = New System.Drawing.Size(112, 23)
        Me.btnAbsenceCallList.TabIndex = 43
        Me.btnAbsenceCallList.Text = "리스트통화 중지"
        Me.btnAbsenceCallList.UseVisualStyleBackColor = True
        '
        'comboCallType
        '
        Me.comboCallType.FormattingEnabled = True
        Me.comboCallType.Location = New System.Drawing.Point(500, 393)
        Me.comboCallType.Name = "comboCallType"
        Me.comboCallType.Size = New System.Drawing.Size(134, 20)
        Me.comboCallType.TabIndex = 42
        '
        'label32
        '
        Me.label32.AutoSize = True
        Me.label32.Location = New System.Drawing.Point(437, 397)
        Me.label32.Name = "label32"
        Me.label32.Size = New System.Drawing.Size(57, 12)
        Me.label32.TabIndex = 41
        Me.label32.Text = "콜구분명"
        '
        'btnGetCall
        '
        Me.btnGetCall.Location = New System.Drawing.Point(466, 415)
        Me.btnGetCall.Name = "btnGetCall"
        Me.btnGetCall.Size = New System.Drawing.Size(74, 23)
        Me.btnGetCall.TabIndex = 40
        Me.btnGetCall.Text = "콜획득"
        Me.btnGetCall.UseVisualStyleBackColor = True
        '
        'btnDelCallList
        '
        Me.btnDelCallList.Location = New System.Drawing.Point(541, 415)
        Me.btnDelCallList.Name = "btnDelCallList"
        Me.btnDelCallList.Size = New System.Drawing.Size(93, 23)
        Me.btnDelCallList.TabIndex = 39
        Me.btnDelCallList.Text = "콜리스트삭제"
        Me.btnDelCallList.UseVisualStyleBackColor = True
        '
        'textClSeqno
        '
        Me.textClSeqno.Location = New System.Drawing.Point(126, 415)
        Me.textClSeqno.Name = "textClSeqno"
        Me.textClSeqno.Size = New System.Drawing.Size(73, 21)
        Me.textClSeqno.TabIndex = 38
        '
        'label31
        '
        Me.label31.AutoSize = True
        Me.label31.Location = New System.Drawing.Point(40, 421)
        Me.label31.Name = "label31"
        Me.label31.Size = New System.Drawing.Size(81, 12)
        Me.label31.TabIndex = 37
        Me.label31.Text = "콜리스트일련번호"
        '
        'btnCallCount
        '
        Me.btnCallCount.Location = New System.Drawing.Point(406, 415)
        Me.btnCallCount.Name = "btnCallCount"
        Me.btnCallCount.Size = New System.Drawing.Size(58, 23)
        Me.btnCallCount.TabIndex = 35
        Me.btnCallCount.Text = "콜카운트"
        Me.btnCallCount.UseVisualStyleBackColor = True
        '
        'label28
        '
        Me.label28.AutoSize = True
        Me.label28.Location = New System.Drawing.Point(20, 311)
        Me.label28.Name = "label28"
        Me.label28.Size = New System.Drawing.Size(53, 12)
        Me.label28.TabIndex = 22
        Me.label28.Text = "콜리스트"
        '
        'btnCallList
        '
        Me.btnCallList.Location = New System.Drawing.Point(317, 415)
        Me.btnCallList.Name = "btnCallList"
        Me.btnCallList.Size = New System.Drawing.Size(87, 23)
        Me.btnCallList.TabIndex = 36
        Me.btnCallList.Text = "콜리스트조회"
        Me.btnCallList.UseVisualStyleBackColor = True
        '
        'textCallCount
        '
        Me.textCallCount.Location = New System.Drawing.Point(282, 392)
        Me.textCallCount.Name = "textCallCount"
        Me.textCallCount.Size = New System.Drawing.Size(95, 21)
        Me.textCallCount.TabIndex = 34
        '
        'dataGridCallList
        '
        Me.dataGridCallList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridCallList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridCallList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridCallList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn12, Me.dataGridViewTextBoxColumn13, Me.dataGridViewTextBoxColumn14, Me.dataGridViewTextBoxColumn15, Me.dataGridViewTextBoxColumn16, Me.Column1})
        Me.dataGridCallList.Location = New System.Drawing.Point(17, 328)
        Me.dataGridCallList.Name = "dataGridCallList"
        Me.dataGridCallList.RowTemplate.Height = 23
        Me.dataGridCallList.Size = New System.Drawing.Size(617, 59)
        Me.dataGridCallList.TabIndex = 21
        '
        'dataGridViewTextBoxColumn12
        '
        Me.dataGridViewTextBoxColumn12.HeaderText = "콜리스트일련번호"
        Me.dataGridViewTextBoxColumn12.Name = "dataGridViewTextBoxColumn12"
        Me.dataGridViewTextBoxColumn12.Width = 61
        '
        'dataGridViewTextBoxColumn13
        '
        Me.dataGridViewTextBoxColumn13.HeaderText = "색인"
        Me.dataGridViewTextBoxColumn13.Name = "dataGridViewTextBoxColumn13"
        Me.dataGridViewTextBoxColumn13.Width = 61
        '
        'dataGridViewTextBoxColumn14
        '
        Me.dataGridViewTextBoxColumn14.HeaderText = "건전체수"
        Me.dataGridViewTextBoxColumn14.Name = "dataGridViewTextBoxColumn14"
        Me.dataGridViewTextBoxColumn14.Width = 61
        '
        'dataGridViewTextBoxColumn15
        '
        Me.dataGridViewTextBoxColumn15.HeaderText = "예약시간"
        Me.dataGridViewTextBoxColumn15.Name = "dataGridViewTextBoxColumn15"
        Me.dataGridViewTextBoxColumn15.Width = 87
        '
        'dataGridViewTextBoxColumn16
        '
        Me.dataGridViewTextBoxColumn16.HeaderText = "콜양식명"
        Me.dataGridViewTextBoxColumn16.Name = "dataGridViewTextBoxColumn16"
        Me.dataGridViewTextBoxColumn16.Width = 51
        '
        'Column1
        '
        Me.Column1.HeaderText = "메모유무"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 51
        '
        'textCallIndex
        '
        Me.textCallIndex.Location = New System.Drawing.Point(126, 391)
        Me.textCallIndex.Name = "textCallIndex"
        Me.textCallIndex.Size = New System.Drawing.Size(73, 21)
        Me.textCallIndex.TabIndex = 33
        '
        'dataGridCIDList
        '
        Me.dataGridCIDList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridCIDList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridCIDList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridCIDList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn5, Me.dataGridViewTextBoxColumn6, Me.dataGridViewTextBoxColumn7, Me.colClSeqno, Me.colCIDMiSeqno})
        Me.dataGridCIDList.Location = New System.Drawing.Point(19, 199)
        Me.dataGridCIDList.Name = "dataGridCIDList"
        Me.dataGridCIDList.RowTemplate.Height = 23
        Me.dataGridCIDList.Size = New System.Drawing.Size(615, 57)
        Me.dataGridCIDList.TabIndex = 20
        '
        'dataGridViewTextBoxColumn5
        '
        Me.dataGridViewTextBoxColumn5.HeaderText = "번호"
        Me.dataGridViewTextBoxColumn5.Name = "dataGridViewTextBoxColumn5"
        Me.dataGridViewTextBoxColumn5.Width = 61
        '
        'dataGridViewTextBoxColumn6
        '
        Me.dataGridViewTextBoxColumn6.HeaderText = "표시이름"
        Me.dataGridViewTextBoxColumn6.Name = "dataGridViewTextBoxColumn6"
        Me.dataGridViewTextBoxColumn6.Width = 61
        '
        'dataGridViewTextBoxColumn7
        '
        Me.dataGridViewTextBoxColumn7.HeaderText = "변환번호"
        Me.dataGridViewTextBoxColumn7.Name = "dataGridViewTextBoxColumn7"
        Me.dataGridViewTextBoxColumn7.Width = 61
        '
        'colClSeqno
        '
        Me.colClSeqno.HeaderText = "콜리스트일련번호"
        Me.colClSeqno.Name = "colClSeqno"
        Me.colClSeqno.Width = 87
        '
        'colCIDMiSeqno
        '
        Me.colCIDMiSeqno.HeaderText = "멀티라인일련번호"
        Me.colCIDMiSeqno.Name = "colCIDMiSeqno"
        Me.colCIDMiSeqno.Width = 101
        '
        'label29
        '
        Me.label29.AutoSize = True
        Me.label29.Location = New System.Drawing.Point(221, 397)
        Me.label29.Name = "label29"
        Me.label29.Size = New System.Drawing.Size(45, 12)
        Me.label29.TabIndex = 31
        Me.label29.Text = "콜색인"
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(20, 181)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(97, 12)
        Me.label13.TabIndex = 19
        Me.label13.Text = "발신번호표시리스트"
        '
        'label30
        '
        Me.label30.AutoSize = True
        Me.label30.Location = New System.Drawing.Point(40, 394)
        Me.label30.Name = "label30"
        Me.label30.Size = New System.Drawing.Size(69, 12)
        Me.label30.TabIndex = 32
        Me.label30.Text = "콜리스트키"
        '
        'textCONDBID
        '
        Me.textCONDBID.Location = New System.Drawing.Point(406, 260)
        Me.textCONDBID.Name = "textCONDBID"
        Me.textCONDBID.Size = New System.Drawing.Size(228, 21)
        Me.textCONDBID.TabIndex = 18
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(296, 265)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(89, 12)
        Me.label12.TabIndex = 17
        Me.label12.Text = "콘퍼런스설정키"
        '
        'dataGridCONList
        '
        Me.dataGridCONList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridCONList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridCONList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridCONList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn2, Me.dataGridViewTextBoxColumn3, Me.dataGridViewTextBoxColumn4})
        Me.dataGridCONList.Location = New System.Drawing.Point(17, 114)
        Me.dataGridCONList.Name = "dataGridCONList"
        Me.dataGridCONList.RowTemplate.Height = 23
        Me.dataGridCONList.Size = New System.Drawing.Size(617, 64)
        Me.dataGridCONList.TabIndex = 16
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.HeaderText = "번호"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.Width = 61
        '
        'dataGridViewTextBoxColumn2
        '
        Me.dataGridViewTextBoxColumn2.HeaderText = "표시이름"
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn2.Width = 61
        '
        'dataGridViewTextBoxColumn3
        '
        Me.dataGridViewTextBoxColumn3.HeaderText = "변환번호"
        Me.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3"
        Me.dataGridViewTextBoxColumn3.Width = 61
        '
        'dataGridViewTextBoxColumn4
        '
        Me.dataGridViewTextBoxColumn4.HeaderText = "외부인지여부호"
        Me.dataGridViewTextBoxColumn4.Name = "dataGridViewTextBoxColumn4"
        Me.dataGridViewTextBoxColumn4.Width = 94
        '
        'btnSendCONDelUser
        '
        Me.btnSendCONDelUser.Location = New System.Drawing.Point(541, 285)
        Me.btnSendCONDelUser.Name = "btnSendCONDelUser"
        Me.btnSendCONDelUser.Size = New System.Drawing.Size(93, 23)
        Me.btnSendCONDelUser.TabIndex = 15
        Me.btnSendCONDelUser.Text = "수신자 제외"
        Me.btnSendCONDelUser.UseVisualStyleBackColor = True
        '
        'btnSendCONAddUser
        '
        Me.btnSendCONAddUser.Location = New System.Drawing.Point(443, 285)
        Me.btnSendCONAddUser.Name = "btnSendCONAddUser"
        Me.btnSendCONAddUser.Size = New System.Drawing.Size(92, 23)
        Me.btnSendCONAddUser.TabIndex = 12
        Me.btnSendCONAddUser.Text = "콘퍼런스추가"
        Me.btnSendCONAddUser.UseVisualStyleBackColor = True
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(20, 97)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(93, 12)
        Me.label11.TabIndex = 14
        Me.label11.Text = "콘퍼런스리스트"
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(17, 18)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(93, 12)
        Me.label10.TabIndex = 13
        Me.label10.Text = "발신자전화번호"
        '
        'comboSendCallNum
        '
        Me.comboSendCallNum.FormattingEnabled = True
        Me.comboSendCallNum.Location = New System.Drawing.Point(118, 262)
        Me.comboSendCallNum.Name = "comboSendCallNum"
        Me.comboSendCallNum.Size = New System.Drawing.Size(164, 20)
        Me.comboSendCallNum.TabIndex = 10
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(36, 265)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(77, 12)
        Me.label9.TabIndex = 9
        Me.label9.Text = "원본전화번호"
        '
        'btnSendCTC
        '
        Me.btnSendCTC.Location = New System.Drawing.Point(298, 285)
        Me.btnSendCTC.Name = "btnSendCTC"
        Me.btnSendCTC.Size = New System.Drawing.Size(63, 23)
        Me.btnSendCTC.TabIndex = 0
        Me.btnSendCTC.Text = "전화걸기"
        Me.btnSendCTC.UseVisualStyleBackColor = True
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(36, 289)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(53, 12)
        Me.label7.TabIndex = 9
        Me.label7.Text = "수신번호"
        '
        'textCalleeNumber
        '
        Me.textCalleeNumber.Location = New System.Drawing.Point(118, 286)
        Me.textCalleeNumber.Name = "textCalleeNumber"
        Me.textCalleeNumber.Size = New System.Drawing.Size(164, 21)
        Me.textCalleeNumber.TabIndex = 8
        '
        'btnSendCON
        '
        Me.btnSendCON.Location = New System.Drawing.Point(367, 285)
        Me.btnSendCON.Name = "btnSendCON"
        Me.btnSendCON.Size = New System.Drawing.Size(71, 23)
        Me.btnSendCON.TabIndex = 1
        Me.btnSendCON.Text = "Multi전화"
        Me.btnSendCON.UseVisualStyleBackColor = True
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.btnAbsenceSmsList)
        Me.groupBox4.Controls.Add(Me.btnGetSms)
        Me.groupBox4.Controls.Add(Me.comboSmsType)
        Me.groupBox4.Controls.Add(Me.btnDelSms)
        Me.groupBox4.Controls.Add(Me.btnGetSmsCount)
        Me.groupBox4.Controls.Add(Me.label35)
        Me.groupBox4.Controls.Add(Me.btnGetSmsList)
        Me.groupBox4.Controls.Add(Me.textSlSeqno)
        Me.groupBox4.Controls.Add(Me.textSmsCount)
        Me.groupBox4.Controls.Add(Me.textSmsIndex)
        Me.groupBox4.Controls.Add(Me.label36)
        Me.groupBox4.Controls.Add(Me.label33)
        Me.groupBox4.Controls.Add(Me.label8)
        Me.groupBox4.Controls.Add(Me.label34)
        Me.groupBox4.Controls.Add(Me.dataGridGetSmsList)
        Me.groupBox4.Controls.Add(Me.textReserveTime)
        Me.groupBox4.Controls.Add(Me.textDisplayNum)
        Me.groupBox4.Controls.Add(Me.label19)
        Me.groupBox4.Controls.Add(Me.btnCancelReserveSMS)
        Me.groupBox4.Controls.Add(Me.btnEditReserveSMS)
        Me.groupBox4.Controls.Add(Me.btnSendReserveSMS)
        Me.groupBox4.Controls.Add(Me.btnSendSMS)
        Me.groupBox4.Controls.Add(Me.textReserveSMSSeqno)
        Me.groupBox4.Controls.Add(Me.label18)
        Me.groupBox4.Controls.Add(Me.comboSMSCallNum)
        Me.groupBox4.Controls.Add(Me.textSMSMsg)
        Me.groupBox4.Controls.Add(Me.label16)
        Me.groupBox4.Controls.Add(Me.label17)
        Me.groupBox4.Controls.Add(Me.label15)
        Me.groupBox4.Controls.Add(Me.label14)
        Me.groupBox4.Controls.Add(Me.dataGridSMSList)
        Me.groupBox4.Location = New System.Drawing.Point(769, 563)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(651, 338)
        Me.groupBox4.TabIndex = 8
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "SMS전송"
        '
        'btnAbsenceSmsList
        '
        Me.btnAbsenceSmsList.Location = New System.Drawing.Point(205, 304)
        Me.btnAbsenceSmsList.Name = "btnAbsenceSmsList"
        Me.btnAbsenceSmsList.Size = New System.Drawing.Size(112, 23)
        Me.btnAbsenceSmsList.TabIndex = 44
        Me.btnAbsenceSmsList.Text = "리스트통화 중지"
        Me.btnAbsenceSmsList.UseVisualStyleBackColor = True
        '
        'btnGetSms
        '
        Me.btnGetSms.Location = New System.Drawing.Point(466, 304)
        Me.btnGetSms.Name = "btnGetSms"
        Me.btnGetSms.Size = New System.Drawing.Size(74, 23)
        Me.btnGetSms.TabIndex = 46
        Me.btnGetSms.Text = "문자열획득"
        Me.btnGetSms.UseVisualStyleBackColor = True
        '
        'comboSmsType
        '
        Me.comboSmsType.FormattingEnabled = True
        Me.comboSmsType.Location = New System.Drawing.Point(500, 280)
        Me.comboSmsType.Name = "comboSmsType"
        Me.comboSmsType.Size = New System.Drawing.Size(134, 20)
        Me.comboSmsType.TabIndex = 46
        '
        'btnDelSms
        '
        Me.btnDelSms.Location = New System.Drawing.Point(541, 304)
        Me.btnDelSms.Name = "btnDelSms"
        Me.btnDelSms.Size = New System.Drawing.Size(93, 23)
        Me.btnDelSms.TabIndex = 45
        Me.btnDelSms.Text = "SMS리스트삭제"
        Me.btnDelSms.UseVisualStyleBackColor = True
        '
        'btnGetSmsCount
        '
        Me.btnGetSmsCount.Location = New System.Drawing.Point(406, 304)
        Me.btnGetSmsCount.Name = "btnGetSmsCount"
        Me.btnGetSmsCount.Size = New System.Drawing.Size(58, 23)
        Me.btnGetSmsCount.TabIndex = 43
        Me.btnGetSmsCount.Text = "문자열수"
        Me.btnGetSmsCount.UseVisualStyleBackColor = True
        '
        'label35
        '
        Me.label35.AutoSize = True
        Me.label35.Location = New System.Drawing.Point(437, 284)
        Me.label35.Name = "label35"
        Me.label35.Size = New System.Drawing.Size(57, 12)
        Me.label35.TabIndex = 45
        Me.label35.Text = "문자열구분"
        '
        'btnGetSmsList
        '
        Me.btnGetSmsList.Location = New System.Drawing.Point(317, 304)
        Me.btnGetSmsList.Name = "btnGetSmsList"
        Me.btnGetSmsList.Size = New System.Drawing.Size(87, 23)
        Me.btnGetSmsList.TabIndex = 44
        Me.btnGetSmsList.Text = "문자열목록조회"
        Me.btnGetSmsList.UseVisualStyleBackColor = True
        '
        'textSlSeqno
        '
        Me.textSlSeqno.Location = New System.Drawing.Point(126, 304)
        Me.textSlSeqno.Name = "textSlSeqno"
        Me.textSlSeqno.Size = New System.Drawing.Size(73, 21)
        Me.textSlSeqno.TabIndex = 44
        '
        'textSmsCount
        '
        Me.textSmsCount.Location = New System.Drawing.Point(302, 279)
        Me.textSmsCount.Name = "textSmsCount"
        Me.textSmsCount.Size = New System.Drawing.Size(95, 21)
        Me.textSmsCount.TabIndex = 44
        '
        'textSmsIndex
        '
        Me.textSmsIndex.Location = New System.Drawing.Point(126, 280)
        Me.textSmsIndex.Name = "textSmsIndex"
        Me.textSmsIndex.Size = New System.Drawing.Size(73, 21)
        Me.textSmsIndex.TabIndex = 43
        '
        'label36
        '
        Me.label36.AutoSize = True
        Me.label36.Location = New System.Drawing.Point(237, 283)
        Me.label36.Name = "label36"
        Me.label36.Size = New System.Drawing.Size(45, 12)
        Me.label36.TabIndex = 43
        Me.label36.Text = "문자색인"
        '
        'label33
        '
        Me.label33.AutoSize = True
        Me.label33.Location = New System.Drawing.Point(40, 310)
        Me.label33.Name = "label33"
        Me.label33.Size = New System.Drawing.Size(81, 12)
        Me.label33.TabIndex = 44
        Me.label33.Text = "SMS리스트키"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(24, 189)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(53, 12)
        Me.label8.TabIndex = 33
        Me.label8.Text = "SMS목록"
        '
        'label34
        '
        Me.label34.AutoSize = True
        Me.label34.Location = New System.Drawing.Point(40, 283)
        Me.label34.Name = "label34"
        Me.label34.Size = New System.Drawing.Size(69, 12)
        Me.label34.TabIndex = 43
        Me.label34.Text = "문자색인"
        '
        'dataGridGetSmsList
        '
        Me.dataGridGetSmsList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridGetSmsList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridGetSmsList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridGetSmsList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn17, Me.dataGridViewTextBoxColumn18, Me.dataGridViewTextBoxColumn19, Me.dataGridViewTextBoxColumn20, Me.colDate, Me.Column2})
        Me.dataGridGetSmsList.Location = New System.Drawing.Point(17, 204)
        Me.dataGridGetSmsList.Name = "dataGridGetSmsList"
        Me.dataGridGetSmsList.RowTemplate.Height = 23
        Me.dataGridGetSmsList.Size = New System.Drawing.Size(617, 67)
        Me.dataGridGetSmsList.TabIndex = 32
        '
        'dataGridViewTextBoxColumn17
        '
        Me.dataGridViewTextBoxColumn17.HeaderText = "발송번호"
        Me.dataGridViewTextBoxColumn17.Name = "dataGridViewTextBoxColumn17"
        Me.dataGridViewTextBoxColumn17.Width = 61
        '
        'dataGridViewTextBoxColumn18
        '
        Me.dataGridViewTextBoxColumn18.HeaderText = "수신번호"
        Me.dataGridViewTextBoxColumn18.Name = "dataGridViewTextBoxColumn18"
        Me.dataGridViewTextBoxColumn18.Width = 61
        '
        'dataGridViewTextBoxColumn19
        '
        Me.dataGridViewTextBoxColumn19.HeaderText = "결과구분(송신결과)"
        Me.dataGridViewTextBoxColumn19.Name = "dataGridViewTextBoxColumn19"
        Me.dataGridViewTextBoxColumn19.Width = 76
        '
        'dataGridViewTextBoxColumn20
        '
        Me.dataGridViewTextBoxColumn20.HeaderText = "멀티라인일련번호"
        Me.dataGridViewTextBoxColumn20.Name = "dataGridViewTextBoxColumn20"
        Me.dataGridViewTextBoxColumn20.Width = 72
        '
        'colDate
        '
        Me.colDate.HeaderText = "날짜"
        Me.colDate.Name = "colDate"
        Me.colDate.Width = 51
        '
        'Column2
        '
        Me.Column2.HeaderText = "발송내용"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 51
        '
        'textReserveTime
        '
        Me.textReserveTime.Location = New System.Drawing.Point(118, 157)
        Me.textReserveTime.Name = "textReserveTime"
        Me.textReserveTime.Size = New System.Drawing.Size(164, 21)
        Me.textReserveTime.TabIndex = 31
        Me.textReserveTime.Text = "20070910010000"
        '
        'textDisplayNum
        '
        Me.textDisplayNum.Location = New System.Drawing.Point(118, 132)
        Me.textDisplayNum.Name = "textDisplayNum"
        Me.textDisplayNum.Size = New System.Drawing.Size(164, 21)
        Me.textDisplayNum.TabIndex = 30
        '
        'label19
        '
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(36, 135)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(77, 12)
        Me.label19.TabIndex = 29
        Me.label19.Text = "SMS발신번호"
        '
        'btnCancelReserveSMS
        '
        Me.btnCancelReserveSMS.Location = New System.Drawing.Point(555, 155)
        Me.btnCancelReserveSMS.Name = "btnCancelReserveSMS"
        Me.btnCancelReserveSMS.Size = New System.Drawing.Size(90, 23)
        Me.btnCancelReserveSMS.TabIndex = 28
        Me.btnCancelReserveSMS.Text = "예약취소"
        Me.btnCancelReserveSMS.UseVisualStyleBackColor = True
        '
        'btnEditReserveSMS
        '
        Me.btnEditReserveSMS.Location = New System.Drawing.Point(466, 155)
        Me.btnEditReserveSMS.Name = "btnEditReserveSMS"
        Me.btnEditReserveSMS.Size = New System.Drawing.Size(87, 23)
        Me.btnEditReserveSMS.TabIndex = 27
        Me.btnEditReserveSMS.Text = "예약수정"
        Me.btnEditReserveSMS.UseVisualStyleBackColor = True
        '
        'btnSendReserveSMS
        '
        Me.btnSendReserveSMS.Location = New System.Drawing.Point(376, 155)
        Me.btnSendReserveSMS.Name = "btnSendReserveSMS"
        Me.btnSendReserveSMS.Size = New System.Drawing.Size(88, 23)
        Me.btnSendReserveSMS.TabIndex = 27
        Me.btnSendReserveSMS.Text = "SMS예약전송"
        Me.btnSendReserveSMS.UseVisualStyleBackColor = True
        '
        'btnSendSMS
        '
        Me.btnSendSMS.Location = New System.Drawing.Point(287, 155)
        Me.btnSendSMS.Name = "btnSendSMS"
        Me.btnSendSMS.Size = New System.Drawing.Size(87, 23)
        Me.btnSendSMS.TabIndex = 26
        Me.btnSendSMS.Text = "SMS전송"
        Me.btnSendSMS.UseVisualStyleBackColor = True
        '
        'textReserveSMSSeqno
        '
        Me.textReserveSMSSeqno.Location = New System.Drawing.Point(403, 132)
        Me.textReserveSMSSeqno.Name = "textReserveSMSSeqno"
        Me.textReserveSMSSeqno.Size = New System.Drawing.Size(109, 21)
        Me.textReserveSMSSeqno.TabIndex = 25
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Location = New System.Drawing.Point(296, 135)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(81, 12)
        Me.label18.TabIndex = 24
        Me.label18.Text = "SMS예약번호"
        '
        'comboSMSCallNum
        '
        Me.comboSMSCallNum.FormattingEnabled = True
        Me.comboSMSCallNum.Location = New System.Drawing.Point(118, 109)
        Me.comboSMSCallNum.Name = "comboSMSCallNum"
        Me.comboSMSCallNum.Size = New System.Drawing.Size(164, 20)
        Me.comboSMSCallNum.TabIndex = 22
        '
        'textSMSMsg
        '
        Me.textSMSMsg.Location = New System.Drawing.Point(403, 108)
        Me.textSMSMsg.Name = "textSMSMsg"
        Me.textSMSMsg.Size = New System.Drawing.Size(231, 21)
        Me.textSMSMsg.TabIndex = 18
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(36, 160)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(81, 12)
        Me.label16.TabIndex = 21
        Me.label16.Text = "예약전화번호"
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(296, 112)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(57, 12)
        Me.label17.TabIndex = 21
        Me.label17.Text = "文句内容"
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(36, 112)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(77, 12)
        Me.label15.TabIndex = 21
        Me.label15.Text = "SMS전화번호"
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(17, 25)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(97, 12)
        Me.label14.TabIndex = 22
        Me.label14.Text = "SMS수신번호상태"
        '
        'dataGridSMSList
        '
        Me.dataGridSMSList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridSMSList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridSMSList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridSMSList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn8, Me.dataGridViewTextBoxColumn9, Me.dataGridViewTextBoxColumn10, Me.dataGridViewTextBoxColumn11})
        Me.dataGridSMSList.Location = New System.Drawing.Point(17, 42)
        Me.dataGridSMSList.Name = "dataGridSMSList"
        Me.dataGridSMSList.RowTemplate.Height = 23
        Me.dataGridSMSList.Size = New System.Drawing.Size(617, 61)
        Me.dataGridSMSList.TabIndex = 21
        '
        'dataGridViewTextBoxColumn8
        '
        Me.dataGridViewTextBoxColumn8.HeaderText = "발송번호"
        Me.dataGridViewTextBoxColumn8.Name = "dataGridViewTextBoxColumn8"
        Me.dataGridViewTextBoxColumn8.Width = 61
        '
        'dataGridViewTextBoxColumn9
        '
        Me.dataGridViewTextBoxColumn9.HeaderText = "수신번호"
        Me.dataGridViewTextBoxColumn9.Name = "dataGridViewTextBoxColumn9"
        Me.dataGridViewTextBoxColumn9.Width = 61
        '
        'dataGridViewTextBoxColumn10
        '
        Me.dataGridViewTextBoxColumn10.HeaderText = "결과구분(송신결과)"
        Me.dataGridViewTextBoxColumn10.Name = "dataGridViewTextBoxColumn10"
        Me.dataGridViewTextBoxColumn10.Width = 76
        '
        'dataGridViewTextBoxColumn11
        '
        Me.dataGridViewTextBoxColumn11.HeaderText = "멀티라인일련번호"
        Me.dataGridViewTextBoxColumn11.Name = "dataGridViewTextBoxColumn11"
        Me.dataGridViewTextBoxColumn11.Width = 72
        '
        'groupBox5
        '
        Me.groupBox5.Controls.Add(Me.textCmSeqno)
        Me.groupBox5.Controls.Add(Me.label27)
        Me.groupBox5.Controls.Add(Me.comboMemoType)
        Me.groupBox5.Controls.Add(Me.label26)
        Me.groupBox5.Controls.Add(Me.btnGetCallMemoCount)
        Me.groupBox5.Controls.Add(Me.btnGetCallMemoList)
        Me.groupBox5.Controls.Add(Me.btnGetCallMemo)
        Me.groupBox5.Controls.Add(Me.btnDelCallMemo)
        Me.groupBox5.Controls.Add(Me.btnEditCallMemo)
        Me.groupBox5.Controls.Add(Me.textMemoCount)
        Me.groupBox5.Controls.Add(Me.textCmIndex)
        Me.groupBox5.Controls.Add(Me.btnNewMemo)
        Me.groupBox5.Controls.Add(Me.label25)
        Me.groupBox5.Controls.Add(Me.인덱스)
        Me.groupBox5.Controls.Add(Me.textMemo)
        Me.groupBox5.Controls.Add(Me.textProgGroup)
        Me.groupBox5.Controls.Add(Me.textCallGroup)
        Me.groupBox5.Controls.Add(Me.textCallName)
        Me.groupBox5.Controls.Add(Me.textClDBID)
        Me.groupBox5.Controls.Add(Me.label24)
        Me.groupBox5.Controls.Add(Me.label23)
        Me.groupBox5.Controls.Add(Me.label22)
        Me.groupBox5.Controls.Add(Me.label21)
        Me.groupBox5.Controls.Add(Me.label20)
        Me.groupBox5.Controls.Add(Me.dataGridCallMemo)
        Me.groupBox5.Location = New System.Drawing.Point(12, 280)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(738, 199)
        Me.groupBox5.TabIndex = 9
        Me.groupBox5.TabStop = False
        Me.groupBox5.Text = "통화메모"
        '
        'textCmSeqno
        '
        Me.textCmSeqno.Location = New System.Drawing.Point(434, 99)
        Me.textCmSeqno.Name = "textCmSeqno"
        Me.textCmSeqno.Size = New System.Drawing.Size(84, 21)
        Me.textCmSeqno.TabIndex = 30
        '
        'label27
        '
        Me.label27.AutoSize = True
        Me.label27.Location = New System.Drawing.Point(349, 105)
        Me.label27.Name = "label27"
        Me.label27.Size = New System.Drawing.Size(81, 12)
        Me.label27.TabIndex = 29
        Me.label27.Text = "통화메모일련번호"
        '
        'comboMemoType
        '
        Me.comboMemoType.FormattingEnabled = True
        Me.comboMemoType.Location = New System.Drawing.Point(608, 124)
        Me.comboMemoType.Name = "comboMemoType"
        Me.comboMemoType.Size = New System.Drawing.Size(115, 20)
        Me.comboMemoType.TabIndex = 28
        '
        'label26
        '
        Me.label26.AutoSize = True
        Me.label26.Location = New System.Drawing.Point(522, 129)
        Me.label26.Name = "label26"
        Me.label26.Size = New System.Drawing.Size(57, 12)
        Me.label26.TabIndex = 27
        Me.label26.Text = "메모구분"
        '
        'btnGetCallMemoCount
        '
        Me.btnGetCallMemoCount.Location = New System.Drawing.Point(594, 174)
        Me.btnGetCallMemoCount.Name = "btnGetCallMemoCount"
        Me.btnGetCallMemoCount.Size = New System.Drawing.Size(93, 23)
        Me.btnGetCallMemoCount.TabIndex = 26
        Me.btnGetCallMemoCount.Text = "통화메모수 "
        Me.btnGetCallMemoCount.UseVisualStyleBackColor = True
        '
        'btnGetCallMemoList
        '
        Me.btnGetCallMemoList.Location = New System.Drawing.Point(478, 174)
        Me.btnGetCallMemoList.Name = "btnGetCallMemoList"
        Me.btnGetCallMemoList.Size = New System.Drawing.Size(110, 23)
        Me.btnGetCallMemoList.TabIndex = 26
        Me.btnGetCallMemoList.Text = "통화메모목록조회"
        Me.btnGetCallMemoList.UseVisualStyleBackColor = True
        '
        'btnGetCallMemo
        '
        Me.btnGetCallMemo.Location = New System.Drawing.Point(362, 174)
        Me.btnGetCallMemo.Name = "btnGetCallMemo"
        Me.btnGetCallMemo.Size = New System.Drawing.Size(110, 23)
        Me.btnGetCallMemo.TabIndex = 26
        Me.btnGetCallMemo.Text = "통화메모수조회"
        Me.btnGetCallMemo.UseVisualStyleBackColor = True
        '
        'btnDelCallMemo
        '
        Me.btnDelCallMemo.Location = New System.Drawing.Point(260, 174)
        Me.btnDelCallMemo.Name = "btnDelCallMemo"
        Me.btnDelCallMemo.Size = New System.Drawing.Size(93, 23)
        Me.btnDelCallMemo.TabIndex = 25
        Me.btnDelCallMemo.Text = "통화메모삭제"
        Me.btnDelCallMemo.UseVisualStyleBackColor = True
        '
        'btnEditCallMemo
        '
        Me.btnEditCallMemo.Location = New System.Drawing.Point(161, 174)
        Me.btnEditCallMemo.Name = "btnEditCallMemo"
        Me.btnEditCallMemo.Size = New System.Drawing.Size(93, 23)
        Me.btnEditCallMemo.TabIndex = 25
        Me.btnEditCallMemo.Text = "통화메모수정"
        Me.btnEditCallMemo.UseVisualStyleBackColor = True
        '
        'textMemoCount
        '
        Me.textMemoCount.Location = New System.Drawing.Point(260, 147)
        Me.textMemoCount.Name = "textMemoCount"
        Me.textMemoCount.Size = New System.Drawing.Size(81, 21)
        Me.textMemoCount.TabIndex = 24
        '
        'textCmIndex
        '
        Me.textCmIndex.Location = New System.Drawing.Point(109, 148)
        Me.textCmIndex.Name = "textCmIndex"
        Me.textCmIndex.Size = New System.Drawing.Size(72, 21)
        Me.textCmIndex.TabIndex = 23
        '
        'btnNewMemo
        '
        Me.btnNewMemo.Location = New System.Drawing.Point(62, 174)
        Me.btnNewMemo.Name = "btnNewMemo"
        Me.btnNewMemo.Size = New System.Drawing.Size(93, 23)
        Me.btnNewMemo.TabIndex = 8
        Me.btnNewMemo.Text = "통화메모저장"
        Me.btnNewMemo.UseVisualStyleBackColor = True
        '
        'label25
        '
        Me.label25.AutoSize = True
        Me.label25.Location = New System.Drawing.Point(198, 152)
        Me.label25.Name = "label25"
        Me.label25.Size = New System.Drawing.Size(45, 12)
        Me.label25.TabIndex = 22
        Me.label25.Text = "메모개수"
        '
        '인덱스
        '
        Me.인덱스.AutoSize = True
        Me.인덱스.Location = New System.Drawing.Point(23, 151)
        Me.인덱스.Name = "인덱스"
        Me.인덱스.Size = New System.Drawing.Size(69, 12)
        Me.인덱스.TabIndex = 22
        Me.인덱스.Text = "통화메모색인"
        '
        'textMemo
        '
        Me.textMemo.Location = New System.Drawing.Point(260, 123)
        Me.textMemo.Name = "textMemo"
        Me.textMemo.Size = New System.Drawing.Size(258, 21)
        Me.textMemo.TabIndex = 8
        '
        'textProgGroup
        '
        Me.textProgGroup.Location = New System.Drawing.Point(260, 99)
        Me.textProgGroup.Name = "textProgGroup"
        Me.textProgGroup.Size = New System.Drawing.Size(81, 21)
        Me.textProgGroup.TabIndex = 8
        '
        'textCallGroup
        '
        Me.textCallGroup.Location = New System.Drawing.Point(109, 123)
        Me.textCallGroup.Name = "textCallGroup"
        Me.textCallGroup.Size = New System.Drawing.Size(72, 21)
        Me.textCallGroup.TabIndex = 8
        '
        'textCallName
        '
        Me.textCallName.Location = New System.Drawing.Point(608, 99)
        Me.textCallName.Name = "textCallName"
        Me.textCallName.Size = New System.Drawing.Size(115, 21)
        Me.textCallName.TabIndex = 8
        '
        'textClDBID
        '
        Me.textClDBID.Location = New System.Drawing.Point(109, 99)
        Me.textClDBID.Name = "textClDBID"
        Me.textClDBID.Size = New System.Drawing.Size(72, 21)
        Me.textClDBID.TabIndex = 8
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(195, 126)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(29, 12)
        Me.label24.TabIndex = 8
        Me.label24.Text = "메모"
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(195, 105)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(57, 12)
        Me.label23.TabIndex = 8
        Me.label23.Text = "진행그룹"
        '
        'label22
        '
        Me.label22.AutoSize = True
        Me.label22.Location = New System.Drawing.Point(23, 127)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(57, 12)
        Me.label22.TabIndex = 8
        Me.label22.Text = "콜그룹일자"
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(522, 103)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(69, 12)
        Me.label21.TabIndex = 8
        Me.label21.Text = "콜양식이름"
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(23, 105)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(81, 12)
        Me.label20.TabIndex = 8
        Me.label20.Text = "콜리스트일자"
        '
        'dataGridCallMemo
        '
        Me.dataGridCallMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridCallMemo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridCallMemo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridCallMemo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCLDBID, Me.colCmSeqno, Me.colCmCaller, Me.colCallName, Me.colCmCallee, Me.colCallGroup, Me.colProgGroup, Me.colCmMemo, Me.colCmDate, Me.colUDate})
        Me.dataGridCallMemo.Location = New System.Drawing.Point(15, 13)
        Me.dataGridCallMemo.Name = "dataGridCallMemo"
        Me.dataGridCallMemo.RowTemplate.Height = 23
        Me.dataGridCallMemo.Size = New System.Drawing.Size(708, 66)
        Me.dataGridCallMemo.TabIndex = 21
        '
        'colCLDBID
        '
        Me.colCLDBID.HeaderText = "콜리스트고유번호"
        Me.colCLDBID.Name = "colCLDBID"
        Me.colCLDBID.Width = 90
        '
        'colCmSeqno
        '
        Me.colCmSeqno.HeaderText = "통화메모일련번호"
        Me.colCmSeqno.Name = "colCmSeqno"
        Me.colCmSeqno.Width = 90
        '
        'colCmCaller
        '
        Me.colCmCaller.HeaderText = "발신번호"
        Me.colCmCaller.Name = "colCmCaller"
        Me.colCmCaller.Width = 76
        '
        'colCallName
        '
        Me.colCallName.HeaderText = "콜이름'"
        Me.colCallName.Name = "colCallName"
        Me.colCallName.Width = 76
        '
        'colCmCallee
        '
        Me.colCmCallee.HeaderText = "수신번호"
        Me.colCmCallee.Name = "colCmCallee"
        Me.colCmCallee.Width = 72
        '
        'colCallGroup
        '
        Me.colCallGroup.HeaderText = "콜그룹일자"
        Me.colCallGroup.Name = "colCallGroup"
        Me.colCallGroup.Width = 90
        '
        'colProgGroup
        '
        Me.colProgGroup.HeaderText = "진행그룹"
        Me.colProgGroup.Name = "colProgGroup"
        Me.colProgGroup.Width = 90
        '
        'colCmMemo
        '
        Me.colCmMemo.HeaderText = "메모"
        Me.colCmMemo.Name = "colCmMemo"
        Me.colCmMemo.Width = 51
        '
        'colCmDate
        '
        Me.colCmDate.HeaderText = "등록일자"
        Me.colCmDate.Name = "colCmDate"
        Me.colCmDate.Width = 61
        '
        'colUDate
        '
        Me.colUDate.HeaderText = "수정일자"
        Me.colUDate.Name = "colUDate"
        Me.colUDate.Width = 76
        '
        'groupBox6
        '
        Me.groupBox6.Controls.Add(Me.textNgName)
        Me.groupBox6.Controls.Add(Me.label64)
        Me.groupBox6.Controls.Add(Me.btnGetAddressDataList)
        Me.groupBox6.Controls.Add(Me.btnGetAddressData)
        Me.groupBox6.Controls.Add(Me.btnDelAddressData)
        Me.groupBox6.Controls.Add(Me.btnEditAddressData)
        Me.groupBox6.Controls.Add(Me.btnNewAddressData)
        Me.groupBox6.Controls.Add(Me.textAdPosition)
        Me.groupBox6.Controls.Add(Me.label62)
        Me.groupBox6.Controls.Add(Me.textAdFNum)
        Me.groupBox6.Controls.Add(Me.label58)
        Me.groupBox6.Controls.Add(Me.textAdFavorite)
        Me.groupBox6.Controls.Add(Me.label54)
        Me.groupBox6.Controls.Add(Me.textAdBusiness)
        Me.groupBox6.Controls.Add(Me.label50)
        Me.groupBox6.Controls.Add(Me.comboAdBirthdaytype)
        Me.groupBox6.Controls.Add(Me.label49)
        Me.groupBox6.Controls.Add(Me.label47)
        Me.groupBox6.Controls.Add(Me.textAdSeqno)
        Me.groupBox6.Controls.Add(Me.textAdMetchance)
        Me.groupBox6.Controls.Add(Me.label61)
        Me.groupBox6.Controls.Add(Me.textAdONum)
        Me.groupBox6.Controls.Add(Me.label57)
        Me.groupBox6.Controls.Add(Me.textAdEmail)
        Me.groupBox6.Controls.Add(Me.label53)
        Me.groupBox6.Controls.Add(Me.textAdName)
        Me.groupBox6.Controls.Add(Me.label46)
        Me.groupBox6.Controls.Add(Me.comboAdType)
        Me.groupBox6.Controls.Add(Me.label45)
        Me.groupBox6.Controls.Add(Me.label43)
        Me.groupBox6.Controls.Add(Me.label42)
        Me.groupBox6.Controls.Add(Me.dataGridAddressData)
        Me.groupBox6.Controls.Add(Me.btnGetAddressGroup)
        Me.groupBox6.Controls.Add(Me.btnGetGroupList)
        Me.groupBox6.Controls.Add(Me.btnDelGroup)
        Me.groupBox6.Controls.Add(Me.btnEditGroup)
        Me.groupBox6.Controls.Add(Me.btnNewGroup)
        Me.groupBox6.Controls.Add(Me.textAgName)
        Me.groupBox6.Controls.Add(Me.label41)
        Me.groupBox6.Controls.Add(Me.comboGrouptype)
        Me.groupBox6.Controls.Add(Me.label40)
        Me.groupBox6.Controls.Add(Me.textAdMemo)
        Me.groupBox6.Controls.Add(Me.textAdHNum)
        Me.groupBox6.Controls.Add(Me.textAdDepartment)
        Me.groupBox6.Controls.Add(Me.textAdBirthday)
        Me.groupBox6.Controls.Add(Me.textAdzipcode)
        Me.groupBox6.Controls.Add(Me.textAdKeyman)
        Me.groupBox6.Controls.Add(Me.textAdMNum)
        Me.groupBox6.Controls.Add(Me.textAdCompany)
        Me.groupBox6.Controls.Add(Me.label60)
        Me.groupBox6.Controls.Add(Me.textAddress)
        Me.groupBox6.Controls.Add(Me.label56)
        Me.groupBox6.Controls.Add(Me.textAgSeqno)
        Me.groupBox6.Controls.Add(Me.label63)
        Me.groupBox6.Controls.Add(Me.label52)
        Me.groupBox6.Controls.Add(Me.label59)
        Me.groupBox6.Controls.Add(Me.textAdPSeqno)
        Me.groupBox6.Controls.Add(Me.label55)
        Me.groupBox6.Controls.Add(Me.label48)
        Me.groupBox6.Controls.Add(Me.label51)
        Me.groupBox6.Controls.Add(Me.textPAgSeqno)
        Me.groupBox6.Controls.Add(Me.label44)
        Me.groupBox6.Controls.Add(Me.label39)
        Me.groupBox6.Controls.Add(Me.dataGridGroupList)
        Me.groupBox6.Controls.Add(Me.label38)
        Me.groupBox6.Controls.Add(Me.label37)
        Me.groupBox6.Location = New System.Drawing.Point(12, 481)
        Me.groupBox6.Name = "groupBox6"
        Me.groupBox6.Size = New System.Drawing.Size(738, 430)
        Me.groupBox6.TabIndex = 10
        Me.groupBox6.TabStop = False
        Me.groupBox6.Text = "주소록"
        '
        'textNgName
        '
        Me.textNgName.Location = New System.Drawing.Point(304, 372)
        Me.textNgName.Name = "textNgName"
        Me.textNgName.Size = New System.Drawing.Size(87, 21)
        Me.textNgName.TabIndex = 55
        '
        'label64
        '
        Me.label64.AutoSize = True
        Me.label64.Location = New System.Drawing.Point(222, 375)
        Me.label64.Name = "label64"
        Me.label64.Size = New System.Drawing.Size(53, 12)
        Me.label64.TabIndex = 54
        Me.label64.Text = "그룹이름"
        '
        'btnGetAddressDataList
        '
        Me.btnGetAddressDataList.Location = New System.Drawing.Point(510, 402)
        Me.btnGetAddressDataList.Name = "btnGetAddressDataList"
        Me.btnGetAddressDataList.Size = New System.Drawing.Size(108, 23)
        Me.btnGetAddressDataList.TabIndex = 53
        Me.btnGetAddressDataList.Text = "주소록리스트조회"
        Me.btnGetAddressDataList.UseVisualStyleBackColor = True
        '
        'btnGetAddressData
        '
        Me.btnGetAddressData.Location = New System.Drawing.Point(392, 402)
        Me.btnGetAddressData.Name = "btnGetAddressData"
        Me.btnGetAddressData.Size = New System.Drawing.Size(108, 23)
        Me.btnGetAddressData.TabIndex = 52
        Me.btnGetAddressData.Text = "주소록한건조회"
        Me.btnGetAddressData.UseVisualStyleBackColor = True
        '
        'btnDelAddressData
        '
        Me.btnDelAddressData.Location = New System.Drawing.Point(294, 402)
        Me.btnDelAddressData.Name = "btnDelAddressData"
        Me.btnDelAddressData.Size = New System.Drawing.Size(85, 23)
        Me.btnDelAddressData.TabIndex = 51
        Me.btnDelAddressData.Text = "주소록삭제"
        Me.btnDelAddressData.UseVisualStyleBackColor = True
        '
        'btnEditAddressData
        '
        Me.btnEditAddressData.Location = New System.Drawing.Point(197, 402)
        Me.btnEditAddressData.Name = "btnEditAddressData"
        Me.btnEditAddressData.Size = New System.Drawing.Size(85, 23)
        Me.btnEditAddressData.TabIndex = 50
        Me.btnEditAddressData.Text = "주소록수정"
        Me.btnEditAddressData.UseVisualStyleBackColor = True
        '
        'btnNewAddressData
        '
        Me.btnNewAddressData.Location = New System.Drawing.Point(96, 402)
        Me.btnNewAddressData.Name = "btnNewAddressData"
        Me.btnNewAddressData.Size = New System.Drawing.Size(85, 23)
        Me.btnNewAddressData.TabIndex = 49
        Me.btnNewAddressData.Text = "주소록저장"
        Me.btnNewAddressData.UseVisualStyleBackColor = True
        '
        'textAdPosition
        '
        Me.textAdPosition.Location = New System.Drawing.Point(621, 347)
        Me.textAdPosition.Name = "textAdPosition"
        Me.textAdPosition.Size = New System.Drawing.Size(102, 21)
        Me.textAdPosition.TabIndex = 48
        '
        'label62
        '
        Me.label62.AutoSize = True
        Me.label62.Location = New System.Drawing.Point(565, 350)
        Me.label62.Name = "label62"
        Me.label62.Size = New System.Drawing.Size(29, 12)
        Me.label62.TabIndex = 47
        Me.label62.Text = "지위"
        '
        'textAdFNum
        '
        Me.textAdFNum.Location = New System.Drawing.Point(621, 323)
        Me.textAdFNum.Name = "textAdFNum"
        Me.textAdFNum.Size = New System.Drawing.Size(102, 21)
        Me.textAdFNum.TabIndex = 48
        '
        'label58
        '
        Me.label58.AutoSize = True
        Me.label58.Location = New System.Drawing.Point(565, 326)
        Me.label58.Name = "label58"
        Me.label58.Size = New System.Drawing.Size(53, 12)
        Me.label58.TabIndex = 47
        Me.label58.Text = "팩스번호"
        '
        'textAdFavorite
        '
        Me.textAdFavorite.Location = New System.Drawing.Point(621, 299)
        Me.textAdFavorite.Name = "textAdFavorite"
        Me.textAdFavorite.Size = New System.Drawing.Size(102, 21)
        Me.textAdFavorite.TabIndex = 48
        '
        'label54
        '
        Me.label54.AutoSize = True
        Me.label54.Location = New System.Drawing.Point(565, 302)
        Me.label54.Name = "label54"
        Me.label54.Size = New System.Drawing.Size(41, 12)
        Me.label54.TabIndex = 47
        Me.label54.Text = "별명명"
        '
        'textAdBusiness
        '
        Me.textAdBusiness.Location = New System.Drawing.Point(621, 275)
        Me.textAdBusiness.Name = "textAdBusiness"
        Me.textAdBusiness.Size = New System.Drawing.Size(102, 21)
        Me.textAdBusiness.TabIndex = 48
        '
        'label50
        '
        Me.label50.AutoSize = True
        Me.label50.Location = New System.Drawing.Point(565, 278)
        Me.label50.Name = "label50"
        Me.label50.Size = New System.Drawing.Size(29, 12)
        Me.label50.TabIndex = 47
        Me.label50.Text = "업무"
        '
        'comboAdBirthdaytype
        '
        Me.comboAdBirthdaytype.FormattingEnabled = True
        Me.comboAdBirthdaytype.Location = New System.Drawing.Point(469, 275)
        Me.comboAdBirthdaytype.Name = "comboAdBirthdaytype"
        Me.comboAdBirthdaytype.Size = New System.Drawing.Size(89, 20)
        Me.comboAdBirthdaytype.TabIndex = 46
        '
        'label49
        '
        Me.label49.AutoSize = True
        Me.label49.Location = New System.Drawing.Point(391, 278)
        Me.label49.Name = "label49"
        Me.label49.Size = New System.Drawing.Size(77, 12)
        Me.label49.TabIndex = 45
        Me.label49.Text = "생일기념일형"
        '
        'label47
        '
        Me.label47.AutoSize = True
        Me.label47.Location = New System.Drawing.Point(220, 254)
        Me.label47.Name = "label47"
        Me.label47.Size = New System.Drawing.Size(93, 12)
        Me.label47.TabIndex = 44
        Me.label47.Text = "일련번호자식필드"
        '
        'textAdSeqno
        '
        Me.textAdSeqno.Location = New System.Drawing.Point(319, 249)
        Me.textAdSeqno.Name = "textAdSeqno"
        Me.textAdSeqno.Size = New System.Drawing.Size(72, 21)
        Me.textAdSeqno.TabIndex = 43
        '
        'textAdMetchance
        '
        Me.textAdMetchance.Location = New System.Drawing.Point(469, 347)
        Me.textAdMetchance.Name = "textAdMetchance"
        Me.textAdMetchance.Size = New System.Drawing.Size(89, 21)
        Me.textAdMetchance.TabIndex = 42
        '
        'label61
        '
        Me.label61.AutoSize = True
        Me.label61.Location = New System.Drawing.Point(401, 352)
        Me.label61.Name = "label61"
        Me.label61.Size = New System.Drawing.Size(53, 12)
        Me.label61.TabIndex = 41
        Me.label61.Text = "영업번호"
        '
        'textAdONum
        '
        Me.textAdONum.Location = New System.Drawing.Point(469, 323)
        Me.textAdONum.Name = "textAdONum"
        Me.textAdONum.Size = New System.Drawing.Size(89, 21)
        Me.textAdONum.TabIndex = 42
        '
        'label57
        '
        Me.label57.AutoSize = True
        Me.label57.Location = New System.Drawing.Point(401, 328)
        Me.label57.Name = "label57"
        Me.label57.Size = New System.Drawing.Size(53, 12)
        Me.label57.TabIndex = 41
        Me.label57.Text = "회사번호"
        '
        'textAdEmail
        '
        Me.textAdEmail.Location = New System.Drawing.Point(469, 299)
        Me.textAdEmail.Name = "textAdEmail"
        Me.textAdEmail.Size = New System.Drawing.Size(89, 21)
        Me.textAdEmail.TabIndex = 42
        '
        'label53
        '
        Me.label53.AutoSize = True
        Me.label53.Location = New System.Drawing.Point(401, 304)
        Me.label53.Name = "label53"
        Me.label53.Size = New System.Drawing.Size(65, 12)
        Me.label53.TabIndex = 41
        Me.label53.Text = "이메일주소"
        '
        'textAdName
        '
        Me.textAdName.Location = New System.Drawing.Point(469, 248)
        Me.textAdName.Name = "textAdName"
        Me.textAdName.Size = New System.Drawing.Size(89, 21)
        Me.textAdName.TabIndex = 42
        '
        'label46
        '
        Me.label46.AutoSize = True
        Me.label46.Location = New System.Drawing.Point(401, 255)
        Me.label46.Name = "label46"
        Me.label46.Size = New System.Drawing.Size(29, 12)
        Me.label46.TabIndex = 41
        Me.label46.Text = "이름"
        '
        'comboAdType
        '
        Me.comboAdType.FormattingEnabled = True
        Me.comboAdType.Location = New System.Drawing.Point(639, 248)
        Me.comboAdType.Name = "comboAdType"
        Me.comboAdType.Size = New System.Drawing.Size(84, 20)
        Me.comboAdType.TabIndex = 40
        '
        'label45
        '
        Me.label45.AutoSize = True
        Me.label45.Location = New System.Drawing.Point(564, 252)
        Me.label45.Name = "label45"
        Me.label45.Size = New System.Drawing.Size(69, 12)
        Me.label45.TabIndex = 39
        Me.label45.Text = "일련번호형"
        '
        'label43
        '
        Me.label43.AutoSize = True
        Me.label43.Location = New System.Drawing.Point(23, 255)
        Me.label43.Name = "label43"
        Me.label43.Size = New System.Drawing.Size(109, 12)
        Me.label43.TabIndex = 38
        Me.label43.Text = "주소록일련설정형"
        '
        'label42
        '
        Me.label42.AutoSize = True
        Me.label42.Location = New System.Drawing.Point(23, 152)
        Me.label42.Name = "label42"
        Me.label42.Size = New System.Drawing.Size(81, 12)
        Me.label42.TabIndex = 37
        Me.label42.Text = "주소록리스트"
        '
        'dataGridAddressData
        '
        Me.dataGridAddressData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridAddressData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridAddressData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridAddressData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAdType, Me.colAdSeqno, Me.colAdName, Me.colAddress, Me.colAdBirthday, Me.colAdBirthType, Me.colAdBusiness, Me.colAdCompanyName, Me.colAdDepartment, Me.colAdEmail, Me.colAdFavorite, Me.colAdFaxNum, Me.colAdHomeNum, Me.colAdKeyman, Me.colAdMemo, Me.colAdMetChance, Me.colAdMobileNum, Me.colAdOfficeNum, Me.colAdPosition, Me.colAdZipCode})
        Me.dataGridAddressData.Location = New System.Drawing.Point(15, 167)
        Me.dataGridAddressData.Name = "dataGridAddressData"
        Me.dataGridAddressData.RowTemplate.Height = 23
        Me.dataGridAddressData.Size = New System.Drawing.Size(708, 76)
        Me.dataGridAddressData.TabIndex = 36
        '
        'colAdType
        '
        Me.colAdType.HeaderText = "주소구분"
        Me.colAdType.Name = "colAdType"
        Me.colAdType.Width = 76
        '
        'colAdSeqno
        '
        Me.colAdSeqno.HeaderText = "주소록일련번호"
        Me.colAdSeqno.Name = "colAdSeqno"
        Me.colAdSeqno.Width = 87
        '
        'colAdName
        '
        Me.colAdName.HeaderText = "이름"
        Me.colAdName.Name = "colAdName"
        Me.colAdName.Width = 51
        '
        'colAddress
        '
        Me.colAddress.HeaderText = "주소"
        Me.colAddress.Name = "colAddress"
        Me.colAddress.Width = 54
        '
        'colAdBirthday
        '
        Me.colAdBirthday.HeaderText = "생일기념일"
        Me.colAdBirthday.Name = "colAdBirthday"
        Me.colAdBirthday.Width = 61
        '
        'colAdBirthType
        '
        Me.colAdBirthType.HeaderText = "기념일구분"
        Me.colAdBirthType.Name = "colAdBirthType"
        Me.colAdBirthType.Width = 76
        '
        'colAdBusiness
        '
        Me.colAdBusiness.HeaderText = "업무"
        Me.colAdBusiness.Name = "colAdBusiness"
        Me.colAdBusiness.Width = 51
        '
        'colAdCompanyName
        '
        Me.colAdCompanyName.HeaderText = "회사명"
        Me.colAdCompanyName.Name = "colAdCompanyName"
        Me.colAdCompanyName.Width = 61
        '
        'colAdDepartment
        '
        Me.colAdDepartment.HeaderText = "부서명"
        Me.colAdDepartment.Name = "colAdDepartment"
        Me.colAdDepartment.Width = 61
        '
        'colAdEmail
        '
        Me.colAdEmail.HeaderText = "이메일주소"
        Me.colAdEmail.Name = "colAdEmail"
        Me.colAdEmail.Width = 61
        '
        'colAdFavorite
        '
        Me.colAdFavorite.HeaderText = "별명"
        Me.colAdFavorite.Name = "colAdFavorite"
        Me.colAdFavorite.Width = 61
        '
        'colAdFaxNum
        '
        Me.colAdFaxNum.HeaderText = "팩스번호"
        Me.colAdFaxNum.Name = "colAdFaxNum"
        Me.colAdFaxNum.Width = 61
        '
        'colAdHomeNum
        '
        Me.colAdHomeNum.HeaderText = "집전화번호"
        Me.colAdHomeNum.Name = "colAdHomeNum"
        Me.colAdHomeNum.Width = 72
        '
        'colAdKeyman
        '
        Me.colAdKeyman.HeaderText = "결재권자"
        Me.colAdKeyman.Name = "colAdKeyman"
        Me.colAdKeyman.Width = 61
        '
        'colAdMemo
        '
        Me.colAdMemo.HeaderText = "메모"
        Me.colAdMemo.Name = "colAdMemo"
        Me.colAdMemo.Width = 61
        '
        'colAdMetChance
        '
        Me.colAdMetChance.HeaderText = "영업번호"
        Me.colAdMetChance.Name = "colAdMetChance"
        Me.colAdMetChance.Width = 61
        '
        'colAdMobileNum
        '
        Me.colAdMobileNum.HeaderText = "휴대폰번호"
        Me.colAdMobileNum.Name = "colAdMobileNum"
        Me.colAdMobileNum.Width = 72
        '
        'colAdOfficeNum
        '
        Me.colAdOfficeNum.HeaderText = "회사전화번호"
        Me.colAdOfficeNum.Name = "colAdOfficeNum"
        Me.colAdOfficeNum.Width = 72
        '
        'colAdPosition
        '
        Me.colAdPosition.HeaderText = "지위"
        Me.colAdPosition.Name = "colAdPosition"
        Me.colAdPosition.Width = 51
        '
        'colAdZipCode
        '
        Me.colAdZipCode.HeaderText = "우편번호"
        Me.colAdZipCode.Name = "colAdZipCode"
        Me.colAdZipCode.Width = 61
        '
        'btnGetAddressGroup
        '
        Me.btnGetAddressGroup.Location = New System.Drawing.Point(396, 124)
        Me.btnGetAddressGroup.Name = "btnGetAddressGroup"
        Me.btnGetAddressGroup.Size = New System.Drawing.Size(93, 23)
        Me.btnGetAddressGroup.TabIndex = 31
        Me.btnGetAddressGroup.Text = "그룹조회건별"
        Me.btnGetAddressGroup.UseVisualStyleBackColor = True
        '
        'btnGetGroupList
        '
        Me.btnGetGroupList.Location = New System.Drawing.Point(495, 124)
        Me.btnGetGroupList.Name = "btnGetGroupList"
        Me.btnGetGroupList.Size = New System.Drawing.Size(93, 23)
        Me.btnGetGroupList.TabIndex = 35
        Me.btnGetGroupList.Text = "그룹리스트조회"
        Me.btnGetGroupList.UseVisualStyleBackColor = True
        '
        'btnDelGroup
        '
        Me.btnDelGroup.Location = New System.Drawing.Point(294, 124)
        Me.btnDelGroup.Name = "btnDelGroup"
        Me.btnDelGroup.Size = New System.Drawing.Size(93, 23)
        Me.btnDelGroup.TabIndex = 35
        Me.btnDelGroup.Text = "그룹추가"
        Me.btnDelGroup.UseVisualStyleBackColor = True
        '
        'btnEditGroup
        '
        Me.btnEditGroup.Location = New System.Drawing.Point(195, 124)
        Me.btnEditGroup.Name = "btnEditGroup"
        Me.btnEditGroup.Size = New System.Drawing.Size(93, 23)
        Me.btnEditGroup.TabIndex = 31
        Me.btnEditGroup.Text = "그룹수정"
        Me.btnEditGroup.UseVisualStyleBackColor = True
        '
        'btnNewGroup
        '
        Me.btnNewGroup.Location = New System.Drawing.Point(96, 124)
        Me.btnNewGroup.Name = "btnNewGroup"
        Me.btnNewGroup.Size = New System.Drawing.Size(93, 23)
        Me.btnNewGroup.TabIndex = 31
        Me.btnNewGroup.Text = "그룹추가"
        Me.btnNewGroup.UseVisualStyleBackColor = True
        '
        'textAgName
        '
        Me.textAgName.Location = New System.Drawing.Point(445, 99)
        Me.textAgName.Name = "textAgName"
        Me.textAgName.Size = New System.Drawing.Size(92, 21)
        Me.textAgName.TabIndex = 34
        '
        'label41
        '
        Me.label41.AutoSize = True
        Me.label41.Location = New System.Drawing.Point(382, 104)
        Me.label41.Name = "label41"
        Me.label41.Size = New System.Drawing.Size(57, 12)
        Me.label41.TabIndex = 33
        Me.label41.Text = "그룹이름"
        '
        'comboGrouptype
        '
        Me.comboGrouptype.FormattingEnabled = True
        Me.comboGrouptype.Location = New System.Drawing.Point(608, 101)
        Me.comboGrouptype.Name = "comboGrouptype"
        Me.comboGrouptype.Size = New System.Drawing.Size(115, 20)
        Me.comboGrouptype.TabIndex = 32
        '
        'label40
        '
        Me.label40.AutoSize = True
        Me.label40.Location = New System.Drawing.Point(545, 104)
        Me.label40.Name = "label40"
        Me.label40.Size = New System.Drawing.Size(57, 12)
        Me.label40.TabIndex = 31
        Me.label40.Text = "그룹형태"
        '
        'textAdMemo
        '
        Me.textAdMemo.Location = New System.Drawing.Point(304, 347)
        Me.textAdMemo.Name = "textAdMemo"
        Me.textAdMemo.Size = New System.Drawing.Size(87, 21)
        Me.textAdMemo.TabIndex = 32
        '
        'textAdHNum
        '
        Me.textAdHNum.Location = New System.Drawing.Point(304, 323)
        Me.textAdHNum.Name = "textAdHNum"
        Me.textAdHNum.Size = New System.Drawing.Size(87, 21)
        Me.textAdHNum.TabIndex = 32
        '
        'textAdDepartment
        '
        Me.textAdDepartment.Location = New System.Drawing.Point(304, 299)
        Me.textAdDepartment.Name = "textAdDepartment"
        Me.textAdDepartment.Size = New System.Drawing.Size(87, 21)
        Me.textAdDepartment.TabIndex = 32
        '
        'textAdBirthday
        '
        Me.textAdBirthday.Location = New System.Drawing.Point(304, 275)
        Me.textAdBirthday.Name = "textAdBirthday"
        Me.textAdBirthday.Size = New System.Drawing.Size(87, 21)
        Me.textAdBirthday.TabIndex = 32
        '
        'textAdzipcode
        '
        Me.textAdzipcode.Location = New System.Drawing.Point(79, 372)
        Me.textAdzipcode.Name = "textAdzipcode"
        Me.textAdzipcode.Size = New System.Drawing.Size(131, 21)
        Me.textAdzipcode.TabIndex = 32
        '
        'textAdKeyman
        '
        Me.textAdKeyman.Location = New System.Drawing.Point(79, 347)
        Me.textAdKeyman.Name = "textAdKeyman"
        Me.textAdKeyman.Size = New System.Drawing.Size(131, 21)
        Me.textAdKeyman.TabIndex = 32
        '
        'textAdMNum
        '
        Me.textAdMNum.Location = New System.Drawing.Point(79, 323)
        Me.textAdMNum.Name = "textAdMNum"
        Me.textAdMNum.Size = New System.Drawing.Size(131, 21)
        Me.textAdMNum.TabIndex = 32
        '
        'textAdCompany
        '
        Me.textAdCompany.Location = New System.Drawing.Point(79, 299)
        Me.textAdCompany.Name = "textAdCompany"
        Me.textAdCompany.Size = New System.Drawing.Size(131, 21)
        Me.textAdCompany.TabIndex = 32
        '
        'label60
        '
        Me.label60.AutoSize = True
        Me.label60.Location = New System.Drawing.Point(221, 350)
        Me.label60.Name = "label60"
        Me.label60.Size = New System.Drawing.Size(53, 12)
        Me.label60.TabIndex = 31
        Me.label60.Text = "결재권자"
        '
        'textAddress
        '
        Me.textAddress.Location = New System.Drawing.Point(79, 275)
        Me.textAddress.Name = "textAddress"
        Me.textAddress.Size = New System.Drawing.Size(131, 21)
        Me.textAddress.TabIndex = 32
        '
        'label56
        '
        Me.label56.AutoSize = True
        Me.label56.Location = New System.Drawing.Point(221, 326)
        Me.label56.Name = "label56"
        Me.label56.Size = New System.Drawing.Size(41, 12)
        Me.label56.TabIndex = 31
        Me.label56.Text = "집번호"
        '
        'textAgSeqno
        '
        Me.textAgSeqno.Location = New System.Drawing.Point(304, 98)
        Me.textAgSeqno.Name = "textAgSeqno"
        Me.textAgSeqno.Size = New System.Drawing.Size(72, 21)
        Me.textAgSeqno.TabIndex = 32
        '
        'label63
        '
        Me.label63.AutoSize = True
        Me.label63.Location = New System.Drawing.Point(25, 375)
        Me.label63.Name = "label63"
        Me.label63.Size = New System.Drawing.Size(53, 12)
        Me.label63.TabIndex = 31
        Me.label63.Text = "우편번호"
        '
        'label52
        '
        Me.label52.AutoSize = True
        Me.label52.Location = New System.Drawing.Point(221, 302)
        Me.label52.Name = "label52"
        Me.label52.Size = New System.Drawing.Size(41, 12)
        Me.label52.TabIndex = 31
        Me.label52.Text = "부서명"
        '
        'label59
        '
        Me.label59.AutoSize = True
        Me.label59.Location = New System.Drawing.Point(25, 350)
        Me.label59.Name = "label59"
        Me.label59.Size = New System.Drawing.Size(41, 12)
        Me.label59.TabIndex = 31
        Me.label59.Text = "휴대폰"
        '
        'textAdPSeqno
        '
        Me.textAdPSeqno.Location = New System.Drawing.Point(138, 250)
        Me.textAdPSeqno.Name = "textAdPSeqno"
        Me.textAdPSeqno.Size = New System.Drawing.Size(72, 21)
        Me.textAdPSeqno.TabIndex = 32
        '
        'label55
        '
        Me.label55.AutoSize = True
        Me.label55.Location = New System.Drawing.Point(25, 326)
        Me.label55.Name = "label55"
        Me.label55.Size = New System.Drawing.Size(41, 12)
        Me.label55.TabIndex = 31
        Me.label55.Text = "팩스번호"
        '
        'label48
        '
        Me.label48.AutoSize = True
        Me.label48.Location = New System.Drawing.Point(221, 278)
        Me.label48.Name = "label48"
        Me.label48.Size = New System.Drawing.Size(53, 12)
        Me.label48.TabIndex = 31
        Me.label48.Text = "기념일구분"
        '
        'label51
        '
        Me.label51.AutoSize = True
        Me.label51.Location = New System.Drawing.Point(25, 302)
        Me.label51.Name = "label51"
        Me.label51.Size = New System.Drawing.Size(41, 12)
        Me.label51.TabIndex = 31
        Me.label51.Text = "회사명"
        '
        'textPAgSeqno
        '
        Me.textPAgSeqno.Location = New System.Drawing.Point(138, 98)
        Me.textPAgSeqno.Name = "textPAgSeqno"
        Me.textPAgSeqno.Size = New System.Drawing.Size(72, 21)
        Me.textPAgSeqno.TabIndex = 32
        '
        'label44
        '
        Me.label44.AutoSize = True
        Me.label44.Location = New System.Drawing.Point(25, 278)
        Me.label44.Name = "label44"
        Me.label44.Size = New System.Drawing.Size(41, 12)
        Me.label44.TabIndex = 31
        Me.label44.Text = "주소록"
        '
        'label39
        '
        Me.label39.AutoSize = True
        Me.label39.Location = New System.Drawing.Point(217, 104)
        Me.label39.Name = "label39"
        Me.label39.Size = New System.Drawing.Size(81, 12)
        Me.label39.TabIndex = 31
        Me.label39.Text = "일런번호설정"
        '
        'dataGridGroupList
        '
        Me.dataGridGroupList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGridGroupList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridGroupList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridGroupList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGroupType, Me.colParentAgSeqno, Me.colAgSeqNo, Me.colGroupName})
        Me.dataGridGroupList.Location = New System.Drawing.Point(15, 33)
        Me.dataGridGroupList.Name = "dataGridGroupList"
        Me.dataGridGroupList.RowTemplate.Height = 23
        Me.dataGridGroupList.Size = New System.Drawing.Size(708, 61)
        Me.dataGridGroupList.TabIndex = 31
        '
        'colGroupType
        '
        Me.colGroupType.HeaderText = "그룹형태"
        Me.colGroupType.Name = "colGroupType"
        Me.colGroupType.Width = 54
        '
        'colParentAgSeqno
        '
        Me.colParentAgSeqno.HeaderText = "부모주소록번호"
        Me.colParentAgSeqno.Name = "colParentAgSeqno"
        Me.colParentAgSeqno.Width = 90
        '
        'colAgSeqNo
        '
        Me.colAgSeqNo.HeaderText = "주소록일련번호"
        Me.colAgSeqNo.Name = "colAgSeqNo"
        Me.colAgSeqNo.Width = 76
        '
        'colGroupName
        '
        Me.colGroupName.HeaderText = "그룹이름"
        Me.colGroupName.Name = "colGroupName"
        Me.colGroupName.Width = 54
        '
        'label38
        '
        Me.label38.AutoSize = True
        Me.label38.Location = New System.Drawing.Point(23, 103)
        Me.label38.Name = "label38"
        Me.label38.Size = New System.Drawing.Size(109, 12)
        Me.label38.TabIndex = 31
        Me.label38.Text = "주소록일련설정형"
        '
        'label37
        '
        Me.label37.AutoSize = True
        Me.label37.Location = New System.Drawing.Point(23, 17)
        Me.label37.Name = "label37"
        Me.label37.Size = New System.Drawing.Size(69, 12)
        Me.label37.TabIndex = 22
        Me.label37.Text = "주소록목록"
        '
        'AxKTPCBizX1
        '
        Me.AxKTPCBizX1.Enabled = True
        Me.AxKTPCBizX1.Location = New System.Drawing.Point(1238, 97)
        Me.AxKTPCBizX1.Name = "AxKTPCBizX1"
        Me.AxKTPCBizX1.OcxState = CType(resources.GetObject("AxKTPCBizX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxKTPCBizX1.Size = New System.Drawing.Size(192, 192)
        Me.AxKTPCBizX1.TabIndex = 11
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.BtnLineState)
        Me.GroupBox7.Controls.Add(Me.cbState)
        Me.GroupBox7.Controls.Add(Me.txtRecvNumber)
        Me.GroupBox7.Controls.Add(Me.txtSettingLine)
        Me.GroupBox7.Controls.Add(Me.Label66)
        Me.GroupBox7.Controls.Add(Me.Label65)
        Me.GroupBox7.Location = New System.Drawing.Point(15, 234)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(735, 43)
        Me.GroupBox7.TabIndex = 12
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "전화라인상태변경"
        '
        'BtnLineState
        '
        Me.BtnLineState.Location = New System.Drawing.Point(611, 15)
        Me.BtnLineState.Name = "BtnLineState"
        Me.BtnLineState.Size = New System.Drawing.Size(83, 20)
        Me.BtnLineState.TabIndex = 5
        Me.BtnLineState.Text = "변경"
        Me.BtnLineState.UseVisualStyleBackColor = True
        '
        'cbState
        '
        Me.cbState.FormattingEnabled = True
        Me.cbState.Items.AddRange(New Object() {"1.사용", "2.절전 중지", "3.사용정지"})
        Me.cbState.Location = New System.Drawing.Point(468, 16)
        Me.cbState.Name = "cbState"
        Me.cbState.Size = New System.Drawing.Size(121, 20)
        Me.cbState.TabIndex = 4
        '
        'txtRecvNumber
        '
        Me.txtRecvNumber.Location = New System.Drawing.Point(308, 16)
        Me.txtRecvNumber.Name = "txtRecvNumber"
        Me.txtRecvNumber.Size = New System.Drawing.Size(130, 21)
        Me.txtRecvNumber.TabIndex = 3
        '
        'txtSettingLine
        '
        Me.txtSettingLine.Location = New System.Drawing.Point(96, 16)
        Me.txtSettingLine.Name = "txtSettingLine"
        Me.txtSettingLine.Size = New System.Drawing.Size(130, 21)
        Me.txtSettingLine.TabIndex = 2
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(251, 19)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(53, 12)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "전화번호"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(22, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(69, 12)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "설정라인번호"
        '
        'KTOpenAPIVBSample
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1435, 912)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.AxKTPCBizX1)
        Me.Controls.Add(Me.groupBox6)
        Me.Controls.Add(Me.groupBox5)
        Me.Controls.Add(Me.groupBox4)
        Me.Controls.Add(Me.groupBox3)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.전화걸기)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KTOpenAPIVBSample"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "KTOpenAPISample"
        CType(Me.dataGridRecvPhoneList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.dataGridPhoneList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox3.PerformLayout()
        CType(Me.dataGridCTCList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.전화걸기.ResumeLayout(False)
        Me.전화걸기.PerformLayout()
        CType(Me.dataGridCallList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridCIDList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridCONList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox4.PerformLayout()
        CType(Me.dataGridGetSmsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridSMSList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox5.ResumeLayout(False)
        Me.groupBox5.PerformLayout()
        CType(Me.dataGridCallMemo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox6.ResumeLayout(False)
        Me.groupBox6.PerformLayout()
        CType(Me.dataGridAddressData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridGroupList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxKTPCBizX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
