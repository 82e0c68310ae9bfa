<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Test_form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17676) = True Then
            Me.tbItem = New System.Windows.Forms.TextBox
            Me.bt5 = New VelnoLia.crystalButton
            Me.bt100 = New VelnoLia.crystalButton
            Me.bt9 = New VelnoLia.crystalButton
            Me.bt8 = New VelnoLia.crystalButton
            Me.bt7 = New VelnoLia.crystalButton
            Me.bt1000 = New VelnoLia.crystalButton
            Me.bt6 = New VelnoLia.crystalButton
            Me.bt4 = New VelnoLia.crystalButton
            Me.bt3 = New VelnoLia.crystalButton
            Me.bt2 = New VelnoLia.crystalButton
            Me.btIncEa = New VelnoLia.crystalButton
            Me.bt1 = New VelnoLia.crystalButton
            Me.btDecEa = New VelnoLia.crystalButton
            Me.bt0 = New VelnoLia.crystalButton
            Me.btBS = New VelnoLia.crystalButton
            Me.btnFind = New VelnoLia.crystalButton
            Me.btUp = New VelnoLia.crystalButton
            Me.btCls = New VelnoLia.crystalButton
            Me.btDown = New VelnoLia.crystalButton
            Me.pnInput = New VelnoLia.ucPanelTitleH
            Me.SuspendLayout()
            '
            'tbItem
            '
            Me.tbItem.BackColor = System.Drawing.Color.White
            Me.tbItem.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.tbItem.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317610), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbItem.Location = New System.Drawing.Point(135, 287)
            Me.tbItem.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317624)
            Me.tbItem.Size = New System.Drawing.Size(149, 25)
            Me.tbItem.TabIndex = 403
            Me.tbItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'bt5
            '
            Me.bt5.AlignCenter = True
            Me.bt5.BackColor = System.Drawing.Color.White
            Me.bt5.BKColor = System.Drawing.Color.White
            Me.bt5.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt5.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt5.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317640)
            Me.bt5.CaptionTextBottom = ""
            Me.bt5.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt5.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317646), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt5.FontBottom = Nothing
            Me.bt5.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt5.HColor = System.Drawing.Color.Gold
            Me.bt5.Location = New System.Drawing.Point(423, 58)
            Me.bt5.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317660)
            Me.bt5.PlaySound = False
            Me.bt5.RoundButton = False
            Me.bt5.Size = New System.Drawing.Size(52, 44)
            Me.bt5.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317670)
            Me.bt5.TabIndex = 390
            Me.bt5.TopGradientColor = System.Drawing.Color.White
            Me.bt5.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317692)
            '
            'bt100
            '
            Me.bt100.AlignCenter = True
            Me.bt100.BackColor = System.Drawing.Color.White
            Me.bt100.BKColor = System.Drawing.Color.White
            Me.bt100.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt100.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt100.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317698)
            Me.bt100.CaptionTextBottom = ""
            Me.bt100.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt100.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317706), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt100.FontBottom = Nothing
            Me.bt100.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt100.HColor = System.Drawing.Color.Gold
            Me.bt100.Location = New System.Drawing.Point(370, 150)
            Me.bt100.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317720)
            Me.bt100.PlaySound = False
            Me.bt100.RoundButton = False
            Me.bt100.Size = New System.Drawing.Size(52, 44)
            Me.bt100.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317734)
            Me.bt100.TabIndex = 384
            Me.bt100.TopGradientColor = System.Drawing.Color.White
            Me.bt100.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317756)
            '
            'bt9
            '
            Me.bt9.AlignCenter = True
            Me.bt9.BackColor = System.Drawing.Color.White
            Me.bt9.BKColor = System.Drawing.Color.White
            Me.bt9.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt9.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt9.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317766)
            Me.bt9.CaptionTextBottom = ""
            Me.bt9.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt9.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317772), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt9.FontBottom = Nothing
            Me.bt9.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt9.HColor = System.Drawing.Color.Gold
            Me.bt9.Location = New System.Drawing.Point(476, 12)
            Me.bt9.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317786)
            Me.bt9.PlaySound = False
            Me.bt9.RoundButton = False
            Me.bt9.Size = New System.Drawing.Size(52, 44)
            Me.bt9.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317796)
            Me.bt9.TabIndex = 385
            Me.bt9.TopGradientColor = System.Drawing.Color.White
            Me.bt9.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317818)
            '
            'bt8
            '
            Me.bt8.AlignCenter = True
            Me.bt8.BackColor = System.Drawing.Color.White
            Me.bt8.BKColor = System.Drawing.Color.White
            Me.bt8.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt8.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt8.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317824)
            Me.bt8.CaptionTextBottom = ""
            Me.bt8.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt8.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317830), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt8.FontBottom = Nothing
            Me.bt8.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt8.HColor = System.Drawing.Color.Gold
            Me.bt8.Location = New System.Drawing.Point(423, 12)
            Me.bt8.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317844)
            Me.bt8.PlaySound = False
            Me.bt8.RoundButton = False
            Me.bt8.Size = New System.Drawing.Size(52, 44)
            Me.bt8.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317854)
            Me.bt8.TabIndex = 386
            Me.bt8.TopGradientColor = System.Drawing.Color.White
            Me.bt8.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317876)
            '
            'bt7
            '
            Me.bt7.AlignCenter = True
            Me.bt7.BackColor = System.Drawing.Color.White
            Me.bt7.BKColor = System.Drawing.Color.White
            Me.bt7.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt7.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt7.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317882)
            Me.bt7.CaptionTextBottom = ""
            Me.bt7.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt7.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317888), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt7.FontBottom = Nothing
            Me.bt7.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt7.HColor = System.Drawing.Color.Gold
            Me.bt7.Location = New System.Drawing.Point(370, 12)
            Me.bt7.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317902)
            Me.bt7.PlaySound = False
            Me.bt7.RoundButton = False
            Me.bt7.Size = New System.Drawing.Size(52, 44)
            Me.bt7.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317912)
            Me.bt7.TabIndex = 387
            Me.bt7.TopGradientColor = System.Drawing.Color.White
            Me.bt7.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317934)
            '
            'bt1000
            '
            Me.bt1000.AlignCenter = True
            Me.bt1000.BackColor = System.Drawing.Color.White
            Me.bt1000.BKColor = System.Drawing.Color.White
            Me.bt1000.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt1000.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt1000.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317940)
            Me.bt1000.CaptionTextBottom = ""
            Me.bt1000.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt1000.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317950), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt1000.FontBottom = Nothing
            Me.bt1000.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt1000.HColor = System.Drawing.Color.Gold
            Me.bt1000.Location = New System.Drawing.Point(476, 150)
            Me.bt1000.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317964)
            Me.bt1000.PlaySound = False
            Me.bt1000.RoundButton = False
            Me.bt1000.Size = New System.Drawing.Size(52, 44)
            Me.bt1000.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3317980)
            Me.bt1000.TabIndex = 388
            Me.bt1000.TopGradientColor = System.Drawing.Color.White
            Me.bt1000.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318002)
            '
            'bt6
            '
            Me.bt6.AlignCenter = True
            Me.bt6.BackColor = System.Drawing.Color.White
            Me.bt6.BKColor = System.Drawing.Color.White
            Me.bt6.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt6.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt6.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318014)
            Me.bt6.CaptionTextBottom = ""
            Me.bt6.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt6.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318020), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt6.FontBottom = Nothing
            Me.bt6.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt6.HColor = System.Drawing.Color.Gold
            Me.bt6.Location = New System.Drawing.Point(476, 58)
            Me.bt6.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318034)
            Me.bt6.PlaySound = False
            Me.bt6.RoundButton = False
            Me.bt6.Size = New System.Drawing.Size(52, 44)
            Me.bt6.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318044)
            Me.bt6.TabIndex = 389
            Me.bt6.Tag = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318066)
            Me.bt6.TopGradientColor = System.Drawing.Color.White
            Me.bt6.Value = ""
            '
            'bt4
            '
            Me.bt4.AlignCenter = True
            Me.bt4.BackColor = System.Drawing.Color.White
            Me.bt4.BKColor = System.Drawing.Color.White
            Me.bt4.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt4.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt4.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318072)
            Me.bt4.CaptionTextBottom = ""
            Me.bt4.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt4.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318078), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt4.FontBottom = Nothing
            Me.bt4.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt4.HColor = System.Drawing.Color.Gold
            Me.bt4.Location = New System.Drawing.Point(370, 58)
            Me.bt4.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318092)
            Me.bt4.PlaySound = False
            Me.bt4.RoundButton = False
            Me.bt4.Size = New System.Drawing.Size(52, 44)
            Me.bt4.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318102)
            Me.bt4.TabIndex = 391
            Me.bt4.TopGradientColor = System.Drawing.Color.White
            Me.bt4.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318124)
            '
            'bt3
            '
            Me.bt3.AlignCenter = True
            Me.bt3.BackColor = System.Drawing.Color.White
            Me.bt3.BKColor = System.Drawing.Color.White
            Me.bt3.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt3.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt3.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318130)
            Me.bt3.CaptionTextBottom = ""
            Me.bt3.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt3.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318136), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt3.FontBottom = Nothing
            Me.bt3.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt3.HColor = System.Drawing.Color.Gold
            Me.bt3.Location = New System.Drawing.Point(476, 104)
            Me.bt3.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318150)
            Me.bt3.PlaySound = False
            Me.bt3.RoundButton = False
            Me.bt3.Size = New System.Drawing.Size(52, 44)
            Me.bt3.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318160)
            Me.bt3.TabIndex = 392
            Me.bt3.TopGradientColor = System.Drawing.Color.White
            Me.bt3.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318182)
            '
            'bt2
            '
            Me.bt2.AlignCenter = True
            Me.bt2.BackColor = System.Drawing.Color.White
            Me.bt2.BKColor = System.Drawing.Color.White
            Me.bt2.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt2.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt2.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318188)
            Me.bt2.CaptionTextBottom = ""
            Me.bt2.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt2.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318194), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt2.FontBottom = Nothing
            Me.bt2.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt2.HColor = System.Drawing.Color.Gold
            Me.bt2.Location = New System.Drawing.Point(423, 104)
            Me.bt2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318208)
            Me.bt2.PlaySound = False
            Me.bt2.RoundButton = False
            Me.bt2.Size = New System.Drawing.Size(52, 44)
            Me.bt2.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318218)
            Me.bt2.TabIndex = 393
            Me.bt2.TopGradientColor = System.Drawing.Color.White
            Me.bt2.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318240)
            '
            'btIncEa
            '
            Me.btIncEa.AlignCenter = True
            Me.btIncEa.BackColor = System.Drawing.Color.White
            Me.btIncEa.BKColor = System.Drawing.Color.White
            Me.btIncEa.BorderColor = System.Drawing.Color.SteelBlue
            Me.btIncEa.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
            Me.btIncEa.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318246)
            Me.btIncEa.CaptionTextBottom = ""
            Me.btIncEa.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btIncEa.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318258), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btIncEa.FontBottom = Nothing
            Me.btIncEa.ForeColor = System.Drawing.Color.Black
            Me.btIncEa.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btIncEa.HColor = System.Drawing.Color.DodgerBlue
            Me.btIncEa.Location = New System.Drawing.Point(316, 104)
            Me.btIncEa.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318266)
            Me.btIncEa.PlaySound = False
            Me.btIncEa.RoundButton = False
            Me.btIncEa.Size = New System.Drawing.Size(52, 44)
            Me.btIncEa.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318284)
            Me.btIncEa.TabIndex = 399
            Me.btIncEa.TopGradientColor = System.Drawing.Color.White
            Me.btIncEa.Value = ""
            '
            'bt1
            '
            Me.bt1.AlignCenter = True
            Me.bt1.BackColor = System.Drawing.Color.White
            Me.bt1.BKColor = System.Drawing.Color.White
            Me.bt1.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt1.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt1.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318306)
            Me.bt1.CaptionTextBottom = ""
            Me.bt1.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318312), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt1.FontBottom = Nothing
            Me.bt1.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt1.HColor = System.Drawing.Color.Gold
            Me.bt1.Location = New System.Drawing.Point(370, 104)
            Me.bt1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318326)
            Me.bt1.PlaySound = False
            Me.bt1.RoundButton = False
            Me.bt1.Size = New System.Drawing.Size(52, 44)
            Me.bt1.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318336)
            Me.bt1.TabIndex = 394
            Me.bt1.TopGradientColor = System.Drawing.Color.White
            Me.bt1.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318358)
            '
            'btDecEa
            '
            Me.btDecEa.AlignCenter = True
            Me.btDecEa.BackColor = System.Drawing.Color.White
            Me.btDecEa.BKColor = System.Drawing.Color.White
            Me.btDecEa.BorderColor = System.Drawing.Color.SteelBlue
            Me.btDecEa.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
            Me.btDecEa.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318364)
            Me.btDecEa.CaptionTextBottom = ""
            Me.btDecEa.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btDecEa.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318376), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btDecEa.FontBottom = Nothing
            Me.btDecEa.ForeColor = System.Drawing.Color.Black
            Me.btDecEa.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btDecEa.HColor = System.Drawing.Color.DodgerBlue
            Me.btDecEa.Location = New System.Drawing.Point(316, 150)
            Me.btDecEa.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318384)
            Me.btDecEa.PlaySound = False
            Me.btDecEa.RoundButton = False
            Me.btDecEa.Size = New System.Drawing.Size(52, 44)
            Me.btDecEa.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318402)
            Me.btDecEa.TabIndex = 400
            Me.btDecEa.TopGradientColor = System.Drawing.Color.White
            Me.btDecEa.Value = ""
            '
            'bt0
            '
            Me.bt0.AlignCenter = True
            Me.bt0.BackColor = System.Drawing.Color.White
            Me.bt0.BKColor = System.Drawing.Color.White
            Me.bt0.BorderColor = System.Drawing.Color.SteelBlue
            Me.bt0.BottomGreadientColor = System.Drawing.Color.DarkKhaki
            Me.bt0.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318424)
            Me.bt0.CaptionTextBottom = ""
            Me.bt0.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt0.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318430), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bt0.FontBottom = Nothing
            Me.bt0.ForeColorBottom = System.Drawing.Color.Empty
            Me.bt0.HColor = System.Drawing.Color.Gold
            Me.bt0.Location = New System.Drawing.Point(423, 150)
            Me.bt0.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318444)
            Me.bt0.PlaySound = False
            Me.bt0.RoundButton = False
            Me.bt0.Size = New System.Drawing.Size(52, 44)
            Me.bt0.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318454)
            Me.bt0.TabIndex = 395
            Me.bt0.TopGradientColor = System.Drawing.Color.White
            Me.bt0.Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318476)
            '
            'btBS
            '
            Me.btBS.AlignCenter = True
            Me.btBS.BackColor = System.Drawing.Color.White
            Me.btBS.BKColor = System.Drawing.Color.White
            Me.btBS.BorderColor = System.Drawing.Color.SteelBlue
            Me.btBS.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btBS.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318482)
            Me.btBS.CaptionTextBottom = ""
            Me.btBS.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btBS.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318488), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btBS.FontBottom = Nothing
            Me.btBS.ForeColorBottom = System.Drawing.Color.Empty
            Me.btBS.HColor = System.Drawing.Color.DodgerBlue
            Me.btBS.Location = New System.Drawing.Point(529, 12)
            Me.btBS.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318496)
            Me.btBS.PlaySound = False
            Me.btBS.RoundButton = False
            Me.btBS.Size = New System.Drawing.Size(52, 44)
            Me.btBS.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318508)
            Me.btBS.TabIndex = 396
            Me.btBS.TopGradientColor = System.Drawing.Color.White
            Me.btBS.Value = ""
            '
            'btnFind
            '
            Me.btnFind.AlignCenter = True
            Me.btnFind.BackColor = System.Drawing.Color.White
            Me.btnFind.BKColor = System.Drawing.Color.White
            Me.btnFind.BorderColor = System.Drawing.Color.SteelBlue
            Me.btnFind.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btnFind.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318530)
            Me.btnFind.CaptionTextBottom = ""
            Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btnFind.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318544), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.btnFind.FontBottom = Nothing
            Me.btnFind.ForeColor = System.Drawing.Color.Black
            Me.btnFind.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btnFind.HColor = System.Drawing.Color.Chartreuse
            Me.btnFind.Location = New System.Drawing.Point(529, 104)
            Me.btnFind.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318558)
            Me.btnFind.PlaySound = False
            Me.btnFind.RoundButton = False
            Me.btnFind.Size = New System.Drawing.Size(52, 90)
            Me.btnFind.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318576)
            Me.btnFind.TabIndex = 397
            Me.btnFind.TopGradientColor = System.Drawing.Color.White
            Me.btnFind.Value = ""
            '
            'btUp
            '
            Me.btUp.AlignCenter = True
            Me.btUp.BackColor = System.Drawing.Color.White
            Me.btUp.BKColor = System.Drawing.Color.White
            Me.btUp.BorderColor = System.Drawing.Color.SteelBlue
            Me.btUp.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
            Me.btUp.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318598)
            Me.btUp.CaptionTextBottom = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318604)
            Me.btUp.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btUp.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318612), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btUp.FontBottom = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318620), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btUp.ForeColor = System.Drawing.Color.Black
            Me.btUp.ForeColorBottom = System.Drawing.Color.DimGray
            Me.btUp.HColor = System.Drawing.Color.DodgerBlue
            Me.btUp.Location = New System.Drawing.Point(316, 12)
            Me.btUp.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318628)
            Me.btUp.PlaySound = False
            Me.btUp.RoundButton = False
            Me.btUp.Size = New System.Drawing.Size(52, 44)
            Me.btUp.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318640)
            Me.btUp.TabIndex = 401
            Me.btUp.TopGradientColor = System.Drawing.Color.White
            Me.btUp.Value = ""
            '
            'btCls
            '
            Me.btCls.AlignCenter = True
            Me.btCls.BackColor = System.Drawing.Color.White
            Me.btCls.BKColor = System.Drawing.Color.White
            Me.btCls.BorderColor = System.Drawing.Color.SteelBlue
            Me.btCls.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
            Me.btCls.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318662)
            Me.btCls.CaptionTextBottom = ""
            Me.btCls.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btCls.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318672), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.btCls.FontBottom = Nothing
            Me.btCls.ForeColorBottom = System.Drawing.Color.Empty
            Me.btCls.HColor = System.Drawing.Color.DodgerBlue
            Me.btCls.Location = New System.Drawing.Point(529, 58)
            Me.btCls.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318686)
            Me.btCls.PlaySound = False
            Me.btCls.RoundButton = False
            Me.btCls.Size = New System.Drawing.Size(52, 44)
            Me.btCls.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318700)
            Me.btCls.TabIndex = 398
            Me.btCls.TopGradientColor = System.Drawing.Color.White
            Me.btCls.Value = ""
            '
            'btDown
            '
            Me.btDown.AlignCenter = True
            Me.btDown.BackColor = System.Drawing.Color.White
            Me.btDown.BKColor = System.Drawing.Color.White
            Me.btDown.BorderColor = System.Drawing.Color.SteelBlue
            Me.btDown.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
            Me.btDown.CaptionText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318722)
            Me.btDown.CaptionTextBottom = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318732)
            Me.btDown.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btDown.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318738), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btDown.FontBottom = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318746), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.btDown.ForeColor = System.Drawing.Color.DimGray
            Me.btDown.ForeColorBottom = System.Drawing.Color.Black
            Me.btDown.HColor = System.Drawing.Color.DodgerBlue
            Me.btDown.Location = New System.Drawing.Point(316, 58)
            Me.btDown.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318754)
            Me.btDown.PlaySound = False
            Me.btDown.RoundButton = False
            Me.btDown.Size = New System.Drawing.Size(52, 44)
            Me.btDown.SoundFile = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318770)
            Me.btDown.TabIndex = 402
            Me.btDown.TopGradientColor = System.Drawing.Color.White
            Me.btDown.Value = ""
            '
            'pnInput
            '
            Me.pnInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.pnInput.BkColor = VelnoLia.ucPanelTitleH.eBkColor.Main_White
            Me.pnInput.ForeColor = System.Drawing.Color.DarkGoldenrod
            Me.pnInput.Location = New System.Drawing.Point(12, 23)
            Me.pnInput.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318792)
            Me.pnInput.Size = New System.Drawing.Size(226, 44)
            Me.pnInput.TabIndex = 404
            Me.pnInput.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
            Me.pnInput.TitleCenter = False
            Me.pnInput.TitleFont = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318810), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.pnInput.TitleText = ""
            Me.pnInput.TitleWidth = 55
            '
            'Test_form
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(734, 427)
            Me.Controls.Add(Me.pnInput)
            Me.Controls.Add(Me.tbItem)
            Me.Controls.Add(Me.bt5)
            Me.Controls.Add(Me.bt100)
            Me.Controls.Add(Me.bt9)
            Me.Controls.Add(Me.bt8)
            Me.Controls.Add(Me.bt7)
            Me.Controls.Add(Me.bt1000)
            Me.Controls.Add(Me.bt6)
            Me.Controls.Add(Me.bt4)
            Me.Controls.Add(Me.bt3)
            Me.Controls.Add(Me.bt2)
            Me.Controls.Add(Me.btIncEa)
            Me.Controls.Add(Me.bt1)
            Me.Controls.Add(Me.btDecEa)
            Me.Controls.Add(Me.bt0)
            Me.Controls.Add(Me.btBS)
            Me.Controls.Add(Me.btnFind)
            Me.Controls.Add(Me.btUp)
            Me.Controls.Add(Me.btCls)
            Me.Controls.Add(Me.btDown)
            Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318818)
            Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318834)
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End If
    End Sub
    Friend WithEvents bt5 As VelnoLia.crystalButton
    Friend WithEvents bt100 As VelnoLia.crystalButton
    Friend WithEvents bt9 As VelnoLia.crystalButton
    Friend WithEvents bt8 As VelnoLia.crystalButton
    Friend WithEvents bt7 As VelnoLia.crystalButton
    Friend WithEvents bt1000 As VelnoLia.crystalButton
    Friend WithEvents bt6 As VelnoLia.crystalButton
    Friend WithEvents bt4 As VelnoLia.crystalButton
    Friend WithEvents bt3 As VelnoLia.crystalButton
    Friend WithEvents bt2 As VelnoLia.crystalButton
    Friend WithEvents btIncEa As VelnoLia.crystalButton
    Friend WithEvents bt1 As VelnoLia.crystalButton
    Friend WithEvents btDecEa As VelnoLia.crystalButton
    Friend WithEvents bt0 As VelnoLia.crystalButton
    Friend WithEvents btBS As VelnoLia.crystalButton
    Friend WithEvents btnFind As VelnoLia.crystalButton
    Friend WithEvents btUp As VelnoLia.crystalButton
    Friend WithEvents btCls As VelnoLia.crystalButton
    Friend WithEvents btDown As VelnoLia.crystalButton
    Friend WithEvents tbItem As System.Windows.Forms.TextBox
    Friend WithEvents pnInput As VelnoLia.ucPanelTitleH
End Class
