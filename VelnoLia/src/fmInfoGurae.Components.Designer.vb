Partial Public Class fmInfoGurae
    Inherits fmInfo

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If Protection.StringDecoder.Check(5404) Then Return
        Me.tbName = New VelnoLia.ucTextBoxE
        Me.tbTel1 = New VelnoLia.ucTextBoxE
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbTel2 = New VelnoLia.ucTextBoxE
        Me.tbFax = New VelnoLia.ucTextBoxE
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboDm = New System.Windows.Forms.ComboBox
        Me.tbSaup = New VelnoLia.ucTextBoxE
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbMan = New VelnoLia.ucTextBoxE
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbUp = New VelnoLia.ucTextBoxE
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbJong = New VelnoLia.ucTextBoxE
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbCode2 = New VelnoLia.ucTextBoxE
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbBeep = New VelnoLia.ucTextBoxE
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbZip = New VelnoLia.ucTextBoxE
        Me.tbJuso = New VelnoLia.ucTextBoxE
        Me.tbJuso2 = New VelnoLia.ucTextBoxE
        Me.tbZip2 = New VelnoLia.ucTextBoxE
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.btGetZip1 = New VelnoLia.crystalButton
        Me.btGetZip2 = New VelnoLia.crystalButton
        Me.tbJiroDate = New VelnoLia.ucTextBoxE
        Me.tbBigo3 = New VelnoLia.ucTextBoxE
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbJumin = New VelnoLia.ucTextBoxE
        Me.Label17 = New System.Windows.Forms.Label
        Me.dtpDdate = New System.Windows.Forms.DateTimePicker
        Me.tbBank = New VelnoLia.ucTextBoxE
        Me.tbBankMan = New VelnoLia.ucTextBoxE
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbBankNo = New VelnoLia.ucTextBoxE
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboDmJuso = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboBalJu = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboVat = New System.Windows.Forms.ComboBox
        Me.tbSinHan2 = New VelnoLia.ucTextBoxE
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbSinHan = New VelnoLia.ucTextBoxE
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboKind = New System.Windows.Forms.ComboBox
        Me.tbBigo4 = New VelnoLia.ucTextBoxE
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboDanga = New System.Windows.Forms.ComboBox
        Me.cbSpPrice = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.nmIwolYear = New System.Windows.Forms.NumericUpDown
        Me.tbIwolgum = New VelnoLia.ucTextBoxE
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.tbBigo1 = New VelnoLia.ucTextBoxE
        Me.Label31 = New System.Windows.Forms.Label
        Me.tbBigo2 = New VelnoLia.ucTextBoxE
        Me.tbMan2 = New VelnoLia.ucTextBoxE
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.tbGong_per = New VelnoLia.ucTextBoxE
        Me.Label36 = New System.Windows.Forms.Label
        Me.UcTextBoxE1 = New VelnoLia.ucTextBoxE
        CType(Me.nmIwolYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbName
        '
        Me.tbName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbName.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbName.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057444), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbName.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbName.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057452), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbName.Location = New System.Drawing.Point(95, 16)
        Me.tbName.Name = Protection.StringDecoder.Decode(1057460)
        Me.tbName.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057476), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbName.NumericOnly = False
        Me.tbName.Size = New System.Drawing.Size(165, 21)
        Me.tbName.TabIndex = 1
        '
        'tbTel1
        '
        Me.tbTel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTel1.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbTel1.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057484), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbTel1.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbTel1.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057492), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbTel1.Location = New System.Drawing.Point(95, 39)
        Me.tbTel1.Name = Protection.StringDecoder.Decode(1057500)
        Me.tbTel1.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057516), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbTel1.NumericOnly = False
        Me.tbTel1.Size = New System.Drawing.Size(165, 21)
        Me.tbTel1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Lavender
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057524), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(23, 39)
        Me.Label2.Name = Protection.StringDecoder.Decode(1057532)
        Me.Label2.Size = New System.Drawing.Size(70, 21)
        Me.Label2.TabIndex = 317
        Me.Label2.Text = Protection.StringDecoder.Decode(1057548)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbTel2
        '
        Me.tbTel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTel2.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbTel2.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057556), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbTel2.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbTel2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057564), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbTel2.Location = New System.Drawing.Point(355, 39)
        Me.tbTel2.Name = Protection.StringDecoder.Decode(1057572)
        Me.tbTel2.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057588), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbTel2.NumericOnly = False
        Me.tbTel2.Size = New System.Drawing.Size(141, 21)
        Me.tbTel2.TabIndex = 4
        '
        'tbFax
        '
        Me.tbFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFax.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbFax.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057596), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbFax.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbFax.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057604), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbFax.Location = New System.Drawing.Point(587, 39)
        Me.tbFax.Name = Protection.StringDecoder.Decode(1057612)
        Me.tbFax.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbFax.NumericOnly = False
        Me.tbFax.Size = New System.Drawing.Size(132, 21)
        Me.tbFax.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Lavender
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057634), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(515, 39)
        Me.Label3.Name = Protection.StringDecoder.Decode(1057642)
        Me.Label3.Size = New System.Drawing.Size(70, 21)
        Me.Label3.TabIndex = 320
        Me.Label3.Text = Protection.StringDecoder.Decode(1057658)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Lavender
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label4.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057666), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(23, 220)
        Me.Label4.Name = Protection.StringDecoder.Decode(1057674)
        Me.Label4.Size = New System.Drawing.Size(70, 21)
        Me.Label4.TabIndex = 321
        Me.Label4.Text = Protection.StringDecoder.Decode(1057690)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboDm
        '
        Me.cboDm.BackColor = System.Drawing.Color.LemonChiffon
        Me.cboDm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDm.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057702), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboDm.FormattingEnabled = True
        Me.cboDm.Location = New System.Drawing.Point(95, 220)
        Me.cboDm.Name = Protection.StringDecoder.Decode(1057710)
        Me.cboDm.Size = New System.Drawing.Size(88, 20)
        Me.cboDm.TabIndex = 322
        Me.cboDm.TabStop = False
        '
        'tbSaup
        '
        Me.tbSaup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSaup.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbSaup.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057724), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSaup.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbSaup.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057732), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSaup.Location = New System.Drawing.Point(355, 62)
        Me.tbSaup.Name = Protection.StringDecoder.Decode(1057740)
        Me.tbSaup.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057756), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSaup.NumericOnly = False
        Me.tbSaup.Size = New System.Drawing.Size(141, 21)
        Me.tbSaup.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Lavender
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label5.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057764), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(283, 62)
        Me.Label5.Name = Protection.StringDecoder.Decode(1057772)
        Me.Label5.Size = New System.Drawing.Size(70, 21)
        Me.Label5.TabIndex = 324
        Me.Label5.Text = Protection.StringDecoder.Decode(1057788)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbMan
        '
        Me.tbMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMan.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbMan.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057800), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMan.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbMan.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057808), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMan.Location = New System.Drawing.Point(95, 62)
        Me.tbMan.Name = Protection.StringDecoder.Decode(1057816)
        Me.tbMan.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057830), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMan.NumericOnly = False
        Me.tbMan.Size = New System.Drawing.Size(165, 21)
        Me.tbMan.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Lavender
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label6.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057838), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(23, 62)
        Me.Label6.Name = Protection.StringDecoder.Decode(1057846)
        Me.Label6.Size = New System.Drawing.Size(70, 21)
        Me.Label6.TabIndex = 326
        Me.Label6.Text = Protection.StringDecoder.Decode(1057862)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbUp
        '
        Me.tbUp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUp.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbUp.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057872), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbUp.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbUp.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057880), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbUp.Location = New System.Drawing.Point(95, 85)
        Me.tbUp.Name = Protection.StringDecoder.Decode(1057888)
        Me.tbUp.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057900), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbUp.NumericOnly = False
        Me.tbUp.Size = New System.Drawing.Size(165, 21)
        Me.tbUp.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Lavender
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label7.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057908), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(23, 85)
        Me.Label7.Name = Protection.StringDecoder.Decode(1057916)
        Me.Label7.Size = New System.Drawing.Size(70, 21)
        Me.Label7.TabIndex = 326
        Me.Label7.Text = Protection.StringDecoder.Decode(1057932)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbJong
        '
        Me.tbJong.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbJong.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbJong.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057940), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJong.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbJong.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057948), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJong.Location = New System.Drawing.Point(355, 85)
        Me.tbJong.Name = Protection.StringDecoder.Decode(1057956)
        Me.tbJong.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1057972), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJong.NumericOnly = False
        Me.tbJong.Size = New System.Drawing.Size(141, 21)
        Me.tbJong.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Lavender
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label8.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1057980), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(283, 85)
        Me.Label8.Name = Protection.StringDecoder.Decode(1057988)
        Me.Label8.Size = New System.Drawing.Size(70, 21)
        Me.Label8.TabIndex = 326
        Me.Label8.Text = Protection.StringDecoder.Decode(1058004)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Lavender
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label9.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058012), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(283, 16)
        Me.Label9.Name = Protection.StringDecoder.Decode(1058020)
        Me.Label9.Size = New System.Drawing.Size(70, 21)
        Me.Label9.TabIndex = 315
        Me.Label9.Text = Protection.StringDecoder.Decode(1058036)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbCode2
        '
        Me.tbCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCode2.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbCode2.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058048), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbCode2.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCode2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058056), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbCode2.Location = New System.Drawing.Point(355, 16)
        Me.tbCode2.Name = Protection.StringDecoder.Decode(1058064)
        Me.tbCode2.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058082), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbCode2.NumericOnly = False
        Me.tbCode2.Size = New System.Drawing.Size(141, 21)
        Me.tbCode2.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Lavender
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label10.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058090), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(283, 39)
        Me.Label10.Name = Protection.StringDecoder.Decode(1058098)
        Me.Label10.Size = New System.Drawing.Size(70, 21)
        Me.Label10.TabIndex = 327
        Me.Label10.Text = Protection.StringDecoder.Decode(1058116)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Lavender
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label11.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058126), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(515, 62)
        Me.Label11.Name = Protection.StringDecoder.Decode(1058134)
        Me.Label11.Size = New System.Drawing.Size(70, 21)
        Me.Label11.TabIndex = 329
        Me.Label11.Text = Protection.StringDecoder.Decode(1058152)
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbBeep
        '
        Me.tbBeep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBeep.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbBeep.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058162), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBeep.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBeep.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058170), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBeep.Location = New System.Drawing.Point(587, 62)
        Me.tbBeep.Name = Protection.StringDecoder.Decode(1058178)
        Me.tbBeep.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058194), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBeep.NumericOnly = False
        Me.tbBeep.Size = New System.Drawing.Size(132, 21)
        Me.tbBeep.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Lavender
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label12.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058202), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(515, 86)
        Me.Label12.Name = Protection.StringDecoder.Decode(1058210)
        Me.Label12.Size = New System.Drawing.Size(70, 21)
        Me.Label12.TabIndex = 329
        Me.Label12.Text = Protection.StringDecoder.Decode(1058228)
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbZip
        '
        Me.tbZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbZip.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbZip.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058238), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbZip.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbZip.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058246), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbZip.Location = New System.Drawing.Point(95, 114)
        Me.tbZip.Name = Protection.StringDecoder.Decode(1058254)
        Me.tbZip.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058268), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbZip.NumericOnly = False
        Me.tbZip.Size = New System.Drawing.Size(80, 21)
        Me.tbZip.TabIndex = 330
        Me.tbZip.TabStop = False
        '
        'tbJuso
        '
        Me.tbJuso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbJuso.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbJuso.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058276), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJuso.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbJuso.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058284), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJuso.Location = New System.Drawing.Point(252, 114)
        Me.tbJuso.Name = Protection.StringDecoder.Decode(1058292)
        Me.tbJuso.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058308), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJuso.NumericOnly = False
        Me.tbJuso.Size = New System.Drawing.Size(377, 21)
        Me.tbJuso.TabIndex = 11
        '
        'tbJuso2
        '
        Me.tbJuso2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbJuso2.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbJuso2.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058316), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJuso2.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbJuso2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058324), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJuso2.Location = New System.Drawing.Point(252, 137)
        Me.tbJuso2.Name = Protection.StringDecoder.Decode(1058332)
        Me.tbJuso2.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058350), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJuso2.NumericOnly = False
        Me.tbJuso2.Size = New System.Drawing.Size(377, 21)
        Me.tbJuso2.TabIndex = 12
        '
        'tbZip2
        '
        Me.tbZip2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbZip2.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbZip2.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058358), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbZip2.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbZip2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058366), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbZip2.Location = New System.Drawing.Point(95, 137)
        Me.tbZip2.Name = Protection.StringDecoder.Decode(1058374)
        Me.tbZip2.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058390), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbZip2.NumericOnly = False
        Me.tbZip2.Size = New System.Drawing.Size(80, 21)
        Me.tbZip2.TabIndex = 332
        Me.tbZip2.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Lavender
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label13.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058398), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(23, 114)
        Me.Label13.Name = Protection.StringDecoder.Decode(1058406)
        Me.Label13.Size = New System.Drawing.Size(70, 21)
        Me.Label13.TabIndex = 326
        Me.Label13.Text = Protection.StringDecoder.Decode(1058424)
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Lavender
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label14.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058438), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(23, 137)
        Me.Label14.Name = Protection.StringDecoder.Decode(1058446)
        Me.Label14.Size = New System.Drawing.Size(70, 21)
        Me.Label14.TabIndex = 326
        Me.Label14.Text = Protection.StringDecoder.Decode(1058464)
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btGetZip1
        '
        Me.btGetZip1.AlignCenter = True
        Me.btGetZip1.BackColor = System.Drawing.Color.White
        Me.btGetZip1.BKColor = System.Drawing.Color.White
        Me.btGetZip1.BorderColor = System.Drawing.Color.DarkBlue
        Me.btGetZip1.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btGetZip1.CaptionText = Protection.StringDecoder.Decode(1058478)
        Me.btGetZip1.CaptionTextBottom = ""
        Me.btGetZip1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btGetZip1.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058486), 10.0!)
        Me.btGetZip1.FontBottom = New System.Drawing.Font(Protection.StringDecoder.Decode(1058494), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btGetZip1.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btGetZip1.HColor = System.Drawing.Color.DodgerBlue
        Me.btGetZip1.Location = New System.Drawing.Point(636, 114)
        Me.btGetZip1.Name = Protection.StringDecoder.Decode(1058502)
        Me.btGetZip1.PlaySound = False
        Me.btGetZip1.RoundButton = True
        Me.btGetZip1.Size = New System.Drawing.Size(84, 21)
        Me.btGetZip1.SoundFile = Protection.StringDecoder.Decode(1058524)
        Me.btGetZip1.TabIndex = 334
        Me.btGetZip1.TabStop = False
        Me.btGetZip1.TopGradientColor = System.Drawing.Color.White
        Me.btGetZip1.Value = ""
        '
        'btGetZip2
        '
        Me.btGetZip2.AlignCenter = True
        Me.btGetZip2.BackColor = System.Drawing.Color.White
        Me.btGetZip2.BKColor = System.Drawing.Color.White
        Me.btGetZip2.BorderColor = System.Drawing.Color.DarkBlue
        Me.btGetZip2.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.btGetZip2.CaptionText = Protection.StringDecoder.Decode(1058546)
        Me.btGetZip2.CaptionTextBottom = ""
        Me.btGetZip2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btGetZip2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058554), 10.0!)
        Me.btGetZip2.FontBottom = New System.Drawing.Font(Protection.StringDecoder.Decode(1058562), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btGetZip2.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btGetZip2.HColor = System.Drawing.Color.DodgerBlue
        Me.btGetZip2.Location = New System.Drawing.Point(636, 137)
        Me.btGetZip2.Name = Protection.StringDecoder.Decode(1058570)
        Me.btGetZip2.PlaySound = False
        Me.btGetZip2.RoundButton = True
        Me.btGetZip2.Size = New System.Drawing.Size(84, 21)
        Me.btGetZip2.SoundFile = Protection.StringDecoder.Decode(1058592)
        Me.btGetZip2.TabIndex = 334
        Me.btGetZip2.TabStop = False
        Me.btGetZip2.TopGradientColor = System.Drawing.Color.White
        Me.btGetZip2.Value = ""
        '
        'tbJiroDate
        '
        Me.tbJiroDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbJiroDate.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbJiroDate.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058614), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJiroDate.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbJiroDate.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058622), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJiroDate.Location = New System.Drawing.Point(509, 242)
        Me.tbJiroDate.Name = Protection.StringDecoder.Decode(1058630)
        Me.tbJiroDate.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058654), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJiroDate.NumericOnly = False
        Me.tbJiroDate.Size = New System.Drawing.Size(210, 21)
        Me.tbJiroDate.TabIndex = 21
        '
        'tbBigo3
        '
        Me.tbBigo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBigo3.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbBigo3.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058662), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo3.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBigo3.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058670), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo3.Location = New System.Drawing.Point(334, 166)
        Me.tbBigo3.Name = Protection.StringDecoder.Decode(1058678)
        Me.tbBigo3.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058696), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo3.NumericOnly = False
        Me.tbBigo3.Size = New System.Drawing.Size(143, 21)
        Me.tbBigo3.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Lavender
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label15.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058704), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(416, 242)
        Me.Label15.Name = Protection.StringDecoder.Decode(1058712)
        Me.Label15.Size = New System.Drawing.Size(90, 21)
        Me.Label15.TabIndex = 326
        Me.Label15.Text = Protection.StringDecoder.Decode(1058730)
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Lavender
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label16.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058748), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(262, 166)
        Me.Label16.Name = Protection.StringDecoder.Decode(1058756)
        Me.Label16.Size = New System.Drawing.Size(70, 21)
        Me.Label16.TabIndex = 326
        Me.Label16.Text = Protection.StringDecoder.Decode(1058774)
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbJumin
        '
        Me.tbJumin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbJumin.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbJumin.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058784), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJumin.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbJumin.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058792), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJumin.Location = New System.Drawing.Point(571, 166)
        Me.tbJumin.Name = Protection.StringDecoder.Decode(1058800)
        Me.tbJumin.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058818), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJumin.NumericOnly = False
        Me.tbJumin.Size = New System.Drawing.Size(148, 21)
        Me.tbJumin.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Lavender
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label17.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058826), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(499, 166)
        Me.Label17.Name = Protection.StringDecoder.Decode(1058834)
        Me.Label17.Size = New System.Drawing.Size(70, 21)
        Me.Label17.TabIndex = 329
        Me.Label17.Text = Protection.StringDecoder.Decode(1058852)
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpDdate
        '
        Me.dtpDdate.CalendarFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058864), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDdate.CustomFormat = Protection.StringDecoder.Decode(1058872)
        Me.dtpDdate.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058908), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dtpDdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDdate.Location = New System.Drawing.Point(587, 85)
        Me.dtpDdate.MaxDate = System.Windows.Forms.DateTimePicker.MaximumDateTime
        Me.dtpDdate.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpDdate.Name = Protection.StringDecoder.Decode(1058916)
        Me.dtpDdate.Size = New System.Drawing.Size(132, 22)
        Me.dtpDdate.TabIndex = 335
        Me.dtpDdate.TabStop = False
        '
        'tbBank
        '
        Me.tbBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBank.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbBank.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058936), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBank.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBank.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058944), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBank.Location = New System.Drawing.Point(95, 190)
        Me.tbBank.Name = Protection.StringDecoder.Decode(1058952)
        Me.tbBank.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058968), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBank.NumericOnly = False
        Me.tbBank.Size = New System.Drawing.Size(144, 21)
        Me.tbBank.TabIndex = 16
        '
        'tbBankMan
        '
        Me.tbBankMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBankMan.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbBankMan.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1058976), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBankMan.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBankMan.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1058984), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBankMan.Location = New System.Drawing.Point(334, 190)
        Me.tbBankMan.Name = Protection.StringDecoder.Decode(1058992)
        Me.tbBankMan.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059014), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBankMan.NumericOnly = False
        Me.tbBankMan.Size = New System.Drawing.Size(143, 21)
        Me.tbBankMan.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Lavender
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label18.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059022), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(23, 190)
        Me.Label18.Name = Protection.StringDecoder.Decode(1059030)
        Me.Label18.Size = New System.Drawing.Size(70, 21)
        Me.Label18.TabIndex = 326
        Me.Label18.Text = Protection.StringDecoder.Decode(1059048)
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Lavender
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label19.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059058), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(262, 190)
        Me.Label19.Name = Protection.StringDecoder.Decode(1059066)
        Me.Label19.Size = New System.Drawing.Size(70, 21)
        Me.Label19.TabIndex = 326
        Me.Label19.Text = Protection.StringDecoder.Decode(1059084)
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbBankNo
        '
        Me.tbBankNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBankNo.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbBankNo.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059094), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBankNo.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBankNo.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059102), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBankNo.Location = New System.Drawing.Point(571, 190)
        Me.tbBankNo.Name = Protection.StringDecoder.Decode(1059110)
        Me.tbBankNo.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059130), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBankNo.NumericOnly = False
        Me.tbBankNo.Size = New System.Drawing.Size(148, 21)
        Me.tbBankNo.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Lavender
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label20.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059138), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(499, 190)
        Me.Label20.Name = Protection.StringDecoder.Decode(1059146)
        Me.Label20.Size = New System.Drawing.Size(70, 21)
        Me.Label20.TabIndex = 329
        Me.Label20.Text = Protection.StringDecoder.Decode(1059164)
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Lavender
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label21.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059172), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(23, 243)
        Me.Label21.Name = Protection.StringDecoder.Decode(1059180)
        Me.Label21.Size = New System.Drawing.Size(70, 21)
        Me.Label21.TabIndex = 321
        Me.Label21.Text = Protection.StringDecoder.Decode(1059198)
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboDmJuso
        '
        Me.cboDmJuso.BackColor = System.Drawing.Color.LemonChiffon
        Me.cboDmJuso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmJuso.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059210), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboDmJuso.FormattingEnabled = True
        Me.cboDmJuso.Location = New System.Drawing.Point(95, 243)
        Me.cboDmJuso.Name = Protection.StringDecoder.Decode(1059218)
        Me.cboDmJuso.Size = New System.Drawing.Size(88, 20)
        Me.cboDmJuso.TabIndex = 322
        Me.cboDmJuso.TabStop = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Lavender
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label22.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059240), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(23, 266)
        Me.Label22.Name = Protection.StringDecoder.Decode(1059248)
        Me.Label22.Size = New System.Drawing.Size(70, 21)
        Me.Label22.TabIndex = 321
        Me.Label22.Text = Protection.StringDecoder.Decode(1059266)
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboBalJu
        '
        Me.cboBalJu.BackColor = System.Drawing.Color.LemonChiffon
        Me.cboBalJu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBalJu.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059278), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboBalJu.FormattingEnabled = True
        Me.cboBalJu.Location = New System.Drawing.Point(95, 266)
        Me.cboBalJu.Name = Protection.StringDecoder.Decode(1059286)
        Me.cboBalJu.Size = New System.Drawing.Size(88, 20)
        Me.cboBalJu.TabIndex = 322
        Me.cboBalJu.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Lavender
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label23.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059306), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(208, 266)
        Me.Label23.Name = Protection.StringDecoder.Decode(1059314)
        Me.Label23.Size = New System.Drawing.Size(70, 21)
        Me.Label23.TabIndex = 321
        Me.Label23.Text = Protection.StringDecoder.Decode(1059332)
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboVat
        '
        Me.cboVat.BackColor = System.Drawing.Color.LemonChiffon
        Me.cboVat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVat.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059346), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboVat.FormattingEnabled = True
        Me.cboVat.Location = New System.Drawing.Point(280, 266)
        Me.cboVat.Name = Protection.StringDecoder.Decode(1059354)
        Me.cboVat.Size = New System.Drawing.Size(113, 20)
        Me.cboVat.TabIndex = 322
        Me.cboVat.TabStop = False
        '
        'tbSinHan2
        '
        Me.tbSinHan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSinHan2.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbSinHan2.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059370), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSinHan2.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbSinHan2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059378), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSinHan2.Location = New System.Drawing.Point(280, 243)
        Me.tbSinHan2.Name = Protection.StringDecoder.Decode(1059386)
        Me.tbSinHan2.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059408), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSinHan2.NumericOnly = False
        Me.tbSinHan2.Size = New System.Drawing.Size(113, 21)
        Me.tbSinHan2.TabIndex = 20
        Me.tbSinHan2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Lavender
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label24.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059416), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(208, 243)
        Me.Label24.Name = Protection.StringDecoder.Decode(1059424)
        Me.Label24.Size = New System.Drawing.Size(70, 21)
        Me.Label24.TabIndex = 326
        Me.Label24.Text = Protection.StringDecoder.Decode(1059442)
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbSinHan
        '
        Me.tbSinHan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSinHan.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbSinHan.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059456), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSinHan.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbSinHan.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059464), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSinHan.Location = New System.Drawing.Point(280, 220)
        Me.tbSinHan.Name = Protection.StringDecoder.Decode(1059472)
        Me.tbSinHan.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059492), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbSinHan.NumericOnly = False
        Me.tbSinHan.Size = New System.Drawing.Size(113, 21)
        Me.tbSinHan.TabIndex = 19
        Me.tbSinHan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Lavender
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label25.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059500), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(208, 220)
        Me.Label25.Name = Protection.StringDecoder.Decode(1059508)
        Me.Label25.Size = New System.Drawing.Size(70, 21)
        Me.Label25.TabIndex = 326
        Me.Label25.Text = Protection.StringDecoder.Decode(1059526)
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Lavender
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label26.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059540), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(515, 17)
        Me.Label26.Name = Protection.StringDecoder.Decode(1059548)
        Me.Label26.Size = New System.Drawing.Size(70, 21)
        Me.Label26.TabIndex = 321
        Me.Label26.Text = Protection.StringDecoder.Decode(1059566)
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboKind
        '
        Me.cboKind.BackColor = System.Drawing.Color.LemonChiffon
        Me.cboKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKind.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059578), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboKind.FormattingEnabled = True
        Me.cboKind.Location = New System.Drawing.Point(587, 17)
        Me.cboKind.Name = Protection.StringDecoder.Decode(1059588)
        Me.cboKind.Size = New System.Drawing.Size(132, 20)
        Me.cboKind.TabIndex = 322
        Me.cboKind.TabStop = False
        '
        'tbBigo4
        '
        Me.tbBigo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBigo4.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbBigo4.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059606), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo4.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBigo4.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059614), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo4.Location = New System.Drawing.Point(44, 317)
        Me.tbBigo4.Multiline = True
        Me.tbBigo4.Name = Protection.StringDecoder.Decode(1059622)
        Me.tbBigo4.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059640), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo4.NumericOnly = False
        Me.tbBigo4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbBigo4.Size = New System.Drawing.Size(201, 58)
        Me.tbBigo4.TabIndex = 23
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Lavender
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label27.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059648), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(416, 219)
        Me.Label27.Name = Protection.StringDecoder.Decode(1059656)
        Me.Label27.Size = New System.Drawing.Size(90, 21)
        Me.Label27.TabIndex = 321
        Me.Label27.Text = Protection.StringDecoder.Decode(1059674)
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboDanga
        '
        Me.cboDanga.BackColor = System.Drawing.Color.LemonChiffon
        Me.cboDanga.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDanga.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059686), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboDanga.FormattingEnabled = True
        Me.cboDanga.Location = New System.Drawing.Point(510, 219)
        Me.cboDanga.Name = Protection.StringDecoder.Decode(1059694)
        Me.cboDanga.Size = New System.Drawing.Size(111, 20)
        Me.cboDanga.TabIndex = 322
        Me.cboDanga.TabStop = False
        '
        'cbSpPrice
        '
        Me.cbSpPrice.AutoSize = True
        Me.cbSpPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cbSpPrice.Location = New System.Drawing.Point(626, 224)
        Me.cbSpPrice.Name = Protection.StringDecoder.Decode(1059714)
        Me.cbSpPrice.Size = New System.Drawing.Size(96, 16)
        Me.cbSpPrice.TabIndex = 337
        Me.cbSpPrice.TabStop = False
        Me.cbSpPrice.Text = Protection.StringDecoder.Decode(1059736)
        Me.cbSpPrice.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Lavender
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label28.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059752), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(23, 317)
        Me.Label28.Name = Protection.StringDecoder.Decode(1059760)
        Me.Label28.Size = New System.Drawing.Size(22, 58)
        Me.Label28.TabIndex = 326
        Me.Label28.Text = Protection.StringDecoder.Decode(1059778)
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nmIwolYear
        '
        Me.nmIwolYear.BackColor = System.Drawing.Color.LemonChiffon
        Me.nmIwolYear.Enabled = False
        Me.nmIwolYear.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059786), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.nmIwolYear.Location = New System.Drawing.Point(510, 265)
        Me.nmIwolYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nmIwolYear.Minimum = New Decimal(New Integer() {2008, 0, 0, 0})
        Me.nmIwolYear.Name = Protection.StringDecoder.Decode(1059794)
        Me.nmIwolYear.Size = New System.Drawing.Size(58, 21)
        Me.nmIwolYear.TabIndex = 338
        Me.nmIwolYear.TabStop = False
        Me.nmIwolYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nmIwolYear.Value = New Decimal(New Integer() {2008, 0, 0, 0})
        '
        'tbIwolgum
        '
        Me.tbIwolgum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbIwolgum.Enabled = False
        Me.tbIwolgum.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbIwolgum.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059818), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbIwolgum.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbIwolgum.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059826), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbIwolgum.Location = New System.Drawing.Point(570, 265)
        Me.tbIwolgum.Name = Protection.StringDecoder.Decode(1059834)
        Me.tbIwolgum.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059856), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbIwolgum.NumericOnly = False
        Me.tbIwolgum.Size = New System.Drawing.Size(149, 21)
        Me.tbIwolgum.TabIndex = 22
        Me.tbIwolgum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Lavender
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label29.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059864), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(416, 265)
        Me.Label29.Name = Protection.StringDecoder.Decode(1059872)
        Me.Label29.Size = New System.Drawing.Size(90, 21)
        Me.Label29.TabIndex = 326
        Me.Label29.Text = Protection.StringDecoder.Decode(1059890)
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Lavender
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label30.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059906), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(258, 317)
        Me.Label30.Name = Protection.StringDecoder.Decode(1059914)
        Me.Label30.Size = New System.Drawing.Size(22, 58)
        Me.Label30.TabIndex = 326
        Me.Label30.Text = Protection.StringDecoder.Decode(1059932)
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbBigo1
        '
        Me.tbBigo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBigo1.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbBigo1.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059942), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo1.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBigo1.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059950), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo1.Location = New System.Drawing.Point(279, 317)
        Me.tbBigo1.Multiline = True
        Me.tbBigo1.Name = Protection.StringDecoder.Decode(1059958)
        Me.tbBigo1.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1059976), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo1.NumericOnly = False
        Me.tbBigo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbBigo1.Size = New System.Drawing.Size(202, 58)
        Me.tbBigo1.TabIndex = 24
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Lavender
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label31.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1059984), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(495, 317)
        Me.Label31.Name = Protection.StringDecoder.Decode(1059992)
        Me.Label31.Size = New System.Drawing.Size(22, 58)
        Me.Label31.TabIndex = 326
        Me.Label31.Text = Protection.StringDecoder.Decode(1060010)
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbBigo2
        '
        Me.tbBigo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBigo2.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbBigo2.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1060020), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo2.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBigo2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060028), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo2.Location = New System.Drawing.Point(516, 317)
        Me.tbBigo2.Multiline = True
        Me.tbBigo2.Name = Protection.StringDecoder.Decode(1060036)
        Me.tbBigo2.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1060054), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbBigo2.NumericOnly = False
        Me.tbBigo2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbBigo2.Size = New System.Drawing.Size(202, 58)
        Me.tbBigo2.TabIndex = 25
        '
        'tbMan2
        '
        Me.tbMan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMan2.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbMan2.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1060062), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMan2.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbMan2.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060070), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMan2.Location = New System.Drawing.Point(95, 166)
        Me.tbMan2.Name = Protection.StringDecoder.Decode(1060078)
        Me.tbMan2.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1060094), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMan2.NumericOnly = False
        Me.tbMan2.Size = New System.Drawing.Size(144, 21)
        Me.tbMan2.TabIndex = 13
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Lavender
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label32.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060102), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(23, 166)
        Me.Label32.Name = Protection.StringDecoder.Decode(1060110)
        Me.Label32.Size = New System.Drawing.Size(70, 21)
        Me.Label32.TabIndex = 326
        Me.Label32.Text = Protection.StringDecoder.Decode(1060128)
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Lavender
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060136), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(23, 16)
        Me.Label1.Name = Protection.StringDecoder.Decode(1060144)
        Me.Label1.Size = New System.Drawing.Size(70, 21)
        Me.Label1.TabIndex = 339
        Me.Label1.Text = Protection.StringDecoder.Decode(1060160)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Lavender
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label33.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060168), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(180, 137)
        Me.Label33.Name = Protection.StringDecoder.Decode(1060176)
        Me.Label33.Size = New System.Drawing.Size(70, 21)
        Me.Label33.TabIndex = 341
        Me.Label33.Text = Protection.StringDecoder.Decode(1060194)
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Lavender
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label34.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060204), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(180, 114)
        Me.Label34.Name = Protection.StringDecoder.Decode(1060212)
        Me.Label34.Size = New System.Drawing.Size(70, 21)
        Me.Label34.TabIndex = 340
        Me.Label34.Text = Protection.StringDecoder.Decode(1060230)
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Lavender
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label35.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060240), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(23, 292)
        Me.Label35.Name = Protection.StringDecoder.Decode(1060248)
        Me.Label35.Size = New System.Drawing.Size(70, 21)
        Me.Label35.TabIndex = 343
        Me.Label35.Text = Protection.StringDecoder.Decode(1060266)
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbGong_per
        '
        Me.tbGong_per.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGong_per.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbGong_per.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1060276), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbGong_per.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbGong_per.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060284), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbGong_per.Location = New System.Drawing.Point(95, 292)
        Me.tbGong_per.Name = Protection.StringDecoder.Decode(1060292)
        Me.tbGong_per.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1060316), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbGong_per.NumericOnly = False
        Me.tbGong_per.Size = New System.Drawing.Size(87, 21)
        Me.tbGong_per.TabIndex = 342
        Me.tbGong_per.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Lavender
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label36.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060324), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(207, 290)
        Me.Label36.Name = Protection.StringDecoder.Decode(1060332)
        Me.Label36.Size = New System.Drawing.Size(70, 21)
        Me.Label36.TabIndex = 345
        Me.Label36.Text = Protection.StringDecoder.Decode(1060350)
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UcTextBoxE1
        '
        Me.UcTextBoxE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcTextBoxE1.Enabled = False
        Me.UcTextBoxE1.FocusedBackColor = System.Drawing.Color.Khaki
        Me.UcTextBoxE1.FocusedFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1060360), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcTextBoxE1.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.UcTextBoxE1.Font = New System.Drawing.Font(Protection.StringDecoder.Decode(1060368), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcTextBoxE1.Location = New System.Drawing.Point(279, 290)
        Me.UcTextBoxE1.Name = Protection.StringDecoder.Decode(1060376)
        Me.UcTextBoxE1.NormalFont = New System.Drawing.Font(Protection.StringDecoder.Decode(1060402), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcTextBoxE1.NumericOnly = False
        Me.UcTextBoxE1.Size = New System.Drawing.Size(114, 21)
        Me.UcTextBoxE1.TabIndex = 344
        Me.UcTextBoxE1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fmInfoGurae
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(744, 436)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.UcTextBoxE1)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.tbGong_per)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpDdate)
        Me.Controls.Add(Me.btGetZip2)
        Me.Controls.Add(Me.btGetZip1)
        Me.Controls.Add(Me.tbJuso2)
        Me.Controls.Add(Me.tbZip2)
        Me.Controls.Add(Me.tbJuso)
        Me.Controls.Add(Me.tbZip)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tbBankNo)
        Me.Controls.Add(Me.tbBigo4)
        Me.Controls.Add(Me.tbJumin)
        Me.Controls.Add(Me.tbBeep)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.tbBigo1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tbBigo2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cbSpPrice)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbBankMan)
        Me.Controls.Add(Me.tbBigo3)
        Me.Controls.Add(Me.nmIwolYear)
        Me.Controls.Add(Me.tbSinHan)
        Me.Controls.Add(Me.tbSinHan2)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.tbBank)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbJong)
        Me.Controls.Add(Me.tbUp)
        Me.Controls.Add(Me.tbMan2)
        Me.Controls.Add(Me.tbMan)
        Me.Controls.Add(Me.tbSaup)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cboKind)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.cboVat)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cboBalJu)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cboDmJuso)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.cboDm)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbFax)
        Me.Controls.Add(Me.tbJiroDate)
        Me.Controls.Add(Me.tbTel2)
        Me.Controls.Add(Me.tbTel1)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.tbCode2)
        Me.Controls.Add(Me.tbIwolgum)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tbName)
        Me.Controls.Add(Me.cboDanga)
        Me.Name = Protection.StringDecoder.Decode(1060410)
        Me.Text = Protection.StringDecoder.Decode(1060436)
        Me.Controls.SetChildIndex(Me.cboDanga, 0)
        Me.Controls.SetChildIndex(Me.tbName, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.tbIwolgum, 0)
        Me.Controls.SetChildIndex(Me.tbCode2, 0)
        Me.Controls.SetChildIndex(Me.Label29, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label27, 0)
        Me.Controls.SetChildIndex(Me.tbTel1, 0)
        Me.Controls.SetChildIndex(Me.tbTel2, 0)
        Me.Controls.SetChildIndex(Me.tbJiroDate, 0)
        Me.Controls.SetChildIndex(Me.tbFax, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.cboDm, 0)
        Me.Controls.SetChildIndex(Me.Label21, 0)
        Me.Controls.SetChildIndex(Me.cboDmJuso, 0)
        Me.Controls.SetChildIndex(Me.Label22, 0)
        Me.Controls.SetChildIndex(Me.cboBalJu, 0)
        Me.Controls.SetChildIndex(Me.Label31, 0)
        Me.Controls.SetChildIndex(Me.Label23, 0)
        Me.Controls.SetChildIndex(Me.cboVat, 0)
        Me.Controls.SetChildIndex(Me.Label30, 0)
        Me.Controls.SetChildIndex(Me.Label26, 0)
        Me.Controls.SetChildIndex(Me.cboKind, 0)
        Me.Controls.SetChildIndex(Me.Label28, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.tbSaup, 0)
        Me.Controls.SetChildIndex(Me.tbMan, 0)
        Me.Controls.SetChildIndex(Me.tbMan2, 0)
        Me.Controls.SetChildIndex(Me.tbUp, 0)
        Me.Controls.SetChildIndex(Me.tbJong, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.tbBank, 0)
        Me.Controls.SetChildIndex(Me.Label32, 0)
        Me.Controls.SetChildIndex(Me.tbSinHan2, 0)
        Me.Controls.SetChildIndex(Me.tbSinHan, 0)
        Me.Controls.SetChildIndex(Me.nmIwolYear, 0)
        Me.Controls.SetChildIndex(Me.tbBigo3, 0)
        Me.Controls.SetChildIndex(Me.tbBankMan, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label13, 0)
        Me.Controls.SetChildIndex(Me.Label18, 0)
        Me.Controls.SetChildIndex(Me.Label24, 0)
        Me.Controls.SetChildIndex(Me.Label25, 0)
        Me.Controls.SetChildIndex(Me.cbSpPrice, 0)
        Me.Controls.SetChildIndex(Me.Label14, 0)
        Me.Controls.SetChildIndex(Me.tbBigo2, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.Label16, 0)
        Me.Controls.SetChildIndex(Me.Label19, 0)
        Me.Controls.SetChildIndex(Me.tbBigo1, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.tbBeep, 0)
        Me.Controls.SetChildIndex(Me.tbJumin, 0)
        Me.Controls.SetChildIndex(Me.tbBigo4, 0)
        Me.Controls.SetChildIndex(Me.tbBankNo, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.Label17, 0)
        Me.Controls.SetChildIndex(Me.Label20, 0)
        Me.Controls.SetChildIndex(Me.tbZip, 0)
        Me.Controls.SetChildIndex(Me.tbJuso, 0)
        Me.Controls.SetChildIndex(Me.tbZip2, 0)
        Me.Controls.SetChildIndex(Me.tbJuso2, 0)
        Me.Controls.SetChildIndex(Me.btGetZip1, 0)
        Me.Controls.SetChildIndex(Me.btGetZip2, 0)
        Me.Controls.SetChildIndex(Me.dtpDdate, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label34, 0)
        Me.Controls.SetChildIndex(Me.Label33, 0)
        Me.Controls.SetChildIndex(Me.tbGong_per, 0)
        Me.Controls.SetChildIndex(Me.Label35, 0)
        Me.Controls.SetChildIndex(Me.UcTextBoxE1, 0)
        Me.Controls.SetChildIndex(Me.Label36, 0)
        CType(Me.nmIwolYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
