Imports System.Drawing.Printing
''' <summary>
''' Runs the main order window: it lists the orders for the date in the date picker, prints or
''' previews the selected order, and hides itself in the tray between uses. Load creates the shared
''' SetInfo settings and the database object, registers two global hotkeys and sizes the grid
''' columns. WndProc brings the window back or opens the cash drawer when a hotkey fires. Every
''' print or cancel action ends in Showtrayicon, and showing the window again re-runs the search
''' through Activated. TT records the mode of the selected row for btSelect. FormClosing releases
''' the hotkeys and atoms that Load created.
''' </summary>
Public Class fmILMain
  ''' <summary>
  ''' When False, the Shown handler sends the window straight to the tray after loading.
  ''' </summary>
  Public is수동실행 As Boolean
  ''' <summary>
  ''' Created in Load; supplies the day's header rows for the grid and the full data of one order
  ''' for the print dialogs.
  ''' </summary>
  Private dbIL As clsDbDrIL

  'Global Atom hook key
  Private HK_Return As Integer
  ''' <summary>
  ''' Both ids come from GlobalAddAtom in Load and serve as the ids passed to RegisterHotKey, and
  ''' WndProc matches them against the message's WParam.
  ''' </summary>
  Private HK_Space As Integer

  'Global Hotkey Modifier Constants
  Private Enum KeyModifier As Integer
    None = &H0
    Alt = &H1
    Control = &H2
    Shift = &H4
    Win = &H8
  End Enum

  ''' <summary>
  ''' Returns the atom for the given name, which Load uses as a hotkey id unique to these names.
  ''' </summary>
  Private Declare Function GlobalAddAtom Lib "kernel32" Alias "GlobalAddAtomA" (ByVal lpString As String) As Integer

  Private Declare Function GlobalDeleteAtom Lib "kernel32" (ByVal nAtom As Integer) As Integer
  Private Declare Function RegisterHotKey Lib "User32" (ByVal hwnd As IntPtr, ByVal id As Int32, ByVal fsModifiers As KeyModifier, ByVal vk As System.Windows.Forms.Keys) As Int32
  Private Declare Function UnregisterHotKey Lib "User32" (ByVal hwnd As IntPtr, ByVal id As Int32) As Int32

  ''' <summary>
  ''' &amp;H312 is the Win32 WM_HOTKEY message, whose WParam carries the id passed to
  ''' RegisterHotKey. Every message, hotkey or not, still goes on to the base WndProc.
  ''' </summary>
  Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
    If m.Msg = &H312 Then
      If m.WParam.ToInt32 = HK_Return Then
        ' Brings this process's window to the front before it is restored or the drawer is opened.
        AppActivate(Diagnostics.Process.GetCurrentProcess.Id)
        showDrNet()
      ElseIf m.WParam.ToInt32 = HK_Space Then
        AppActivate(Diagnostics.Process.GetCurrentProcess.Id)
        ' The drawer is opened only when the printer port setting is not "smprn" and the drawer
        ' option is on.
        If SetInfo.PrtPort <> "smprn" And SetInfo.UseDrawer Then
          ' The printer is opened, sent the drawer command, then closed, so it is held only for
          ' this one step.
          With New clsMiniPrinter
            .OpenPrt()
            .OpenDrawer()
            .PrtClose()
          End With
        End If
      End If
    End If
    MyBase.WndProc(m)
  End Sub

  '=========================================================
  Private Sub fmILMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Every handler that reads SetInfo, including WndProc, Shown and FormClosing, relies on this
    ' assignment.
    SetInfo = New clsSetInfo

    Me.dbIL = New clsDbDrIL

    ' Keeps the form invisible while it loads; Shown sets Opacity again.
    Me.Opacity = 0
    ' On a first run only the setup dialog is shown, and btSetup_Click closes this form after it,
    ' so no hotkeys are registered.
    If SetInfo.FirstRun Then
      btSetup.PerformClick()
      Exit Sub
    End If
    Me.Visible = False
    Me.Visible = True
    Me.cbShowKj.Checked = SetInfo.ShowKj
    HK_Return = GlobalAddAtom("HK_Return")
    HK_Space = GlobalAddAtom("HK_Space")
    Dim b As String
    Dim r As Int32
    Dim i As Int32
    Dim x As Date


    x = config.x가상시계

    ' If the company info cannot be read, loading stops here, before any hotkey is registered or
    ' the window is restored.
    If SetInfo.GetCompanyInfo = False Then
      MessageBox.Show("°³ÀÎÁ¤º¸¸¦ °¡Á®¿ÀÁö ³ª¿ÀÁö ÇÑ°ÍÀÚ ÇÏÁöÀÖÀ½")
      Exit Sub
    End If
    Me.Text = "BLUEPINE LAB - " + SetInfo.Company + " - (BPL) "

    ' The handler is attached only after both radio buttons are set, so setting them from the
    ' saved choice does not write back to SetInfo. For example, with isSelectedMiniPrt False,
    ' rbA4Prt becomes checked and rbMiniPrt clears, while the setting stays False.
    Me.rbMiniPrt.Checked = True
    rbA4Prt.Checked = Not SetInfo.isSelectedMiniPrt
    AddHandler rbMiniPrt.CheckedChanged, AddressOf rbMiniPrt_CheckedChanged
    ' Columns are looked up by name. A name that is not in the grid gives Nothing, and setting its
    ' Width then throws.
    With DgvList
      .Columns("»óÅÂ").Width = 40
      .Columns("ŒÕ°¢").Width = 55
      .Columns("°³ÀÎÁ¤º¸").Width = 150
      .Columns("º»¹®").Width = 472
      .Columns("³¯Â¥").Width = 80
      .Columns("¿ì¿ÏÁÖ¹®Ã¥").Width = 70


      .Columns("ŒÕ°¢").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

      .Columns("»óÅÂ").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
      .Columns("°³ÀÎÁ¤º¸").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
      .Columns("º»¹®").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


      .Columns("³¯Â¥").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      .Columns("¿ì¿ÏÁÖ¹®Ã¥").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End With
    ' A setting of "Enter" registers Ctrl+Space as the restore hotkey, and any other value
    ' registers Ctrl+Return. b is used only in the balloon text.
    Dim shortkey As String = SetInfo.ShortCutKey
    If shortkey = "Enter" Then
      r = RegisterHotKey(Me.Handle, HK_Return, KeyModifier.Control, System.Windows.Forms.Keys.Space)

      b = "SHIFT + CTRL + SPACE"
      Me.Icon = My.Resources.printer2_g
      ntIcon.Icon = My.Resources.printer2_g
    Else
      r = RegisterHotKey(Me.Handle, HK_Return, KeyModifier.Control, System.Windows.Forms.Keys.Return)
      b = "CTRL + RETURN"
    End If
    ' Print Drawer
    If SetInfo.UseDrawer Then
      ' The drawer hotkey is F3 with no modifier, and it is registered only when the drawer is in
      ' use. FormClosing checks the same setting before unregistering it.
      i = RegisterHotKey(Me.Handle, HK_Space, KeyModifier.None, System.Windows.Forms.Keys.F3)
    End If
    With Me.ntIcon
      .BalloonTipText = SetInfo.Company + vbNewLine + "Select Key     : " + b + vbNewLine + _
      " ±×¸®°í "


      Me.ntIcon.Text = "BLUEPINE LAB - " + SetInfo.Company + " - " + "(BPL) "

    End With
    showDrNet()
  End Sub
  ''' <summary>
  ''' Splits the executable path on backslashes and returns the last part, e.g. "C:\a\b.exe" gives
  ''' "b.exe".
  ''' </summary>
  Private Function GetExecutingFileName() As String
    Dim arr() As String = System.Windows.Forms.Application.ExecutablePath.Split("\")
    Return arr(arr.Length - 1)
  End Function


  Private Sub DoubleClickRun(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvList.DoubleClick
    btSelect.PerformClick()
  End Sub

  Private Sub btSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelect.Click

    ' TT is set by the selection handler, so the action taken depends on the last selected row.
    If Me.TT = "º»¹®" Then


      If DgvList.Rows.Count > 0 Then
        ' Takes the order key from the first selected row and loads that order's data for the
        ' dialog.
        Dim fm As New fmChkPrtGyunjuk(dbIL.ILSelectDT(DgvList.SelectedRows(0).Cells("«Ï  ÇÖÀê¼Àû").Value))
        fm.ShowDialog()
        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
          Showtrayicon()
        End If
      End If
    Else

      ' The printer choice comes from the radio buttons through rbMiniPrt_CheckedChanged.
      If SetInfo.isSelectedMiniPrt Then
        If DgvList.Rows.Count > 0 Then
          Dim fm As New fmChkPrtReciept()
          ' The printer object is built before the dialog opens, but it prints only if the dialog
          ' returns OK.
          Dim prt As New clsRecieptPrint(dbIL.ILSelectDT(DgvList.SelectedRows(0).Cells("«Ï  ÇÖÀê¼Àû").Value))

          fm.ShowDialog()
          If fm.DialogResult = Windows.Forms.DialogResult.OK Then
            prt.PrintReciept2MiniPrt()
            Showtrayicon()
          End If

        End If

      Else
        If DgvList.Rows.Count > 0 Then
          Dim fm As New fmChkPrtRecieptWin(dbIL.ILSelectDT(DgvList.SelectedRows(0).Cells("«Ï  ÇÖÀê¼Àû").Value))
          fm.ShowDialog()
          If fm.DialogResult = Windows.Forms.DialogResult.OK Then
            Showtrayicon()
          End If
        End If

      End If
    End If
  End Sub

  ''' <summary>
  ''' All three objects load the same selected order. OK prints the slip on the mini printer, Yes
  ''' opens the Windows slip dialog, and any other result does nothing.
  ''' </summary>
  Private Sub btPrtDelivery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrtDelivery.Click
    If DgvList.Rows.Count > 0 Then
      Dim fm As New frmDelivery(dbIL.ILSelectDT(DgvList.SelectedRows(0).Cells("«Ï  ÇÖÀê¼Àû").Value))
      Dim prt As New clsDeliveryPrt(dbIL.ILSelectDT(DgvList.SelectedRows(0).Cells("«Ï  ÇÖÀê¼Àû").Value))
      Dim fm2 As New fmChkPrtDeliveryWin(dbIL.ILSelectDT(DgvList.SelectedRows(0).Cells("«Ï  ÇÖÀê¼Àû").Value))

      fm.ShowDialog()
      If fm.DialogResult = Windows.Forms.DialogResult.OK Then
        prt.PrintDelivary2MiniPrt()
        Showtrayicon()
      ElseIf fm.DialogResult = Windows.Forms.DialogResult.Yes Then
        fm2.ShowDialog()
        Showtrayicon()
      End If

    End If
  End Sub

  Private Sub btSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearch.Click
    ' Rebinds the grid to a new table for the picked date, which resets the rows and the
    ' selection.
    DgvList.DataSource = dbIL.HeaderDt(dtIL.Value)
  End Sub

  Private Sub btToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToday.Click
    dtIL.Value = Today
    btSearch.PerformClick()
  End Sub

  Private Sub bt1dayBefore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt1dayBefore.Click
    ' .Date drops the time part before a day is added or taken off. Moving outside the picker's
    ' 2000-01-01 to 2100-12-31 range throws.
    dtIL.Value = dtIL.Value.Date.AddDays(-1)
    btSearch.PerformClick()
  End Sub

  Private Sub bt1dayAfter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt1dayAfter.Click
    dtIL.Value = dtIL.Value.Date.AddDays(1)
    btSearch.PerformClick()
  End Sub

  Private Sub fmILMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Undoes the RegisterHotKey and GlobalAddAtom calls made in Load.
    Dim r As Int32 = UnregisterHotKey(Me.Handle, HK_Return)
    GlobalDeleteAtom(HK_Return)
    If SetInfo.UseDrawer Then
      Dim i As Int32 = UnregisterHotKey(Me.Handle, HK_Space)
    End If
    GlobalDeleteAtom(HK_Space)
    ' Disposing the icon removes it from the tray when the form closes.
    ntIcon.Dispose()
  End Sub

  Private Sub ntIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntIcon.DoubleClick
    showDrNet()
  End Sub

  ''' <summary>
  ''' Shows the tray icon and a balloon, then minimizes. The Resize handler also calls this when the
  ''' window is minimized, so both routes end the same way.
  ''' </summary>
  Private Sub Showtrayicon()
    ntIcon.Visible = True
    ntIcon.ShowBalloonTip(2)
    WindowState = FormWindowState.Minimized
  End Sub

  Private Sub showDrNet()
    ' Restoring the window raises Activated, which refreshes the list.
    WindowState = FormWindowState.Normal
    ntIcon.Visible = False
  End Sub

  Private Sub DgvList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvList.Leave
    ' Keeps focus on the grid, so the keys handled in DgvList_KeyDown keep working.
    DgvList.Focus()
  End Sub

  Private Sub fmILMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    ' Reloads the list every time the window is activated, so a restored window shows current
    ' rows.
    btSearch.PerformClick()
    ntIcon.Visible = False
  End Sub

  Private Sub DgvList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvList.KeyDown
    ' Return, Space and Escape are marked handled so the grid ignores them. Left and Right change
    ' the day and are still passed on to the grid.
    If e.KeyCode = Keys.Return Then
      btSelect.PerformClick()
      e.Handled = True
    ElseIf e.KeyCode = Keys.Space Then
      btPrtDelivery.PerformClick()
      e.Handled = True
    ElseIf e.KeyCode = Keys.Escape Then
      btCancel.PerformClick()
      e.Handled = True
    ElseIf e.KeyCode = Keys.Left Then
      bt1dayBefore.PerformClick()
    ElseIf e.KeyCode = Keys.Right Then
      bt1dayAfter.PerformClick()
    End If
  End Sub

  Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    ' The designer does not set an Interval, so the Windows Forms timer ticks at its 100 ms
    ' default.
    lblNow.Text = config.x가상시계.ToString()
  End Sub

  Private Sub tsMenuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMenuOpen.Click
    showDrNet()
  End Sub

  Private Sub tsMenuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMenuAbout.Click
  End Sub

  Private Sub tsmenuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmenuExit.Click
    Close()
  End Sub

  Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
    Showtrayicon()
  End Sub

  Private Sub fmILMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    ' The window is made visible again in either case, and fmRunDrNet opens as a modal dialog only
    ' when RunDrNet is set.
    If Not is수동실행 Then
      Showtrayicon()
    End If
    Opacity = 100
    If SetInfo.RunDrNet Then
      Dim fm As New fmRunDrNet
      fm.ShowDialog()
    End If
  End Sub
  '=========================================================
  Private Sub dtIL_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtIL.ValueChanged
    ' The today button is enabled, in red, only while another date is shown.
    If dtIL.Value.Date <> Today.Date Then
      btToday.ForeColor = Color.Red
      btToday.Enabled = True
    Else
      btToday.ForeColor = Color.Black
      btToday.Enabled = False
    End If
  End Sub
  '=========================================================

  Private Sub btSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSetup.Click
    Dim fm As New fmSetUp
    ' Both results show a message, and the form then closes whichever way the dialog ended.
    fm.ShowDialog()
    If fm.DialogResult = Windows.Forms.DialogResult.OK Then
      MessageBox.Show("ÀÚµ¿ÆÄÀÏ¸¸µé±â, ³ÑÆÛ¼³Á¤À» Àû¿ë½ÃÅ°·Á¸é ÇÁ·Î±×·¥À» Àç½ÃÀÛÇØ¾ßÇÔ")

    Else
      MessageBox.Show("»ç¿ëÀÚÀÇ ÀÔ·Â¹æÇâ°ªÀÌ ¹Ù²ïÈÄ³Ê¸ÓÂ÷ÀÚÁÖ¸¸µé±â, ¼ú°ü¸®Àº ¹Ù·Î Àû¿ëµÊ")
    End If
    Me.Close()
  End Sub

  Private Sub btPrintGurae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrintGurae.Click

    If DgvList.Rows.Count > 0 Then
      ' This button is hidden in the designer. It prints from the first selected row, just as the
      ' other print buttons do.
      Dim fm As New fmChkPrtGurae(dbIL.ILSelectDT(DgvList.SelectedRows(0).Cells("«Ï  ÇÖÀê¼Àû").Value))
      fm.ShowDialog()
      If fm.DialogResult = Windows.Forms.DialogResult.OK Then
        Showtrayicon()
      End If
    End If
  End Sub
  Private Sub btCashCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCashCalc.Click
    Dim fm As New fmCalcCash()
    fm.ShowDialog()
  End Sub
  Private Sub rbMiniPrt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Stores the choice in SetInfo, where btSelect_Click reads it.
    If rbMiniPrt.Checked = True Then
      SetInfo.isSelectedMiniPrt = True
    Else
      SetInfo.isSelectedMiniPrt = False
    End If
  End Sub
  '=========================================================
  Private Sub DgvList_RowStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles DgvList.RowStateChanged
    With DgvList
      ' With more than 12 rows the text column narrows from 472 to 454, e.g. 13 rows give 454 and
      ' 12 give 472.
      If .Rows.Count > 12 Then
        .Columns("º»¹®").Width = 454
      Else
        .Columns("º»¹®").Width = 472
      End If
    End With
  End Sub
  ''' <summary>
  ''' Has no Handles clause. It opens the same dialog as the first branch of btSelect_Click.
  ''' </summary>
  Private Sub btChkPrtGyunjuk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If DgvList.Rows.Count > 0 Then
      Dim fm As New fmChkPrtGyunjuk(dbIL.ILSelectDT(DgvList.SelectedRows(0).Cells("«Ï  ÇÖÀê¼Àû").Value))
      fm.ShowDialog()
      If fm.DialogResult = Windows.Forms.DialogResult.OK Then
        Showtrayicon()
      End If
    End If
  End Sub

  Private Sub cbShowKj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowKj.CheckedChanged
    ' Saves the choice and reloads the list so it takes effect at once.
    SetInfo.ShowKj = cbShowKj.Checked
    btSearch.PerformClick()
  End Sub
  ''' <summary>
  ''' Holds the mode of the selected row. It starts in the default mode, so btSelect opens
  ''' fmChkPrtGyunjuk until a selection changes it.
  ''' </summary>
  Dim TT As String = "º»¹®"
  Private Sub DgvList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DgvList.SelectionChanged
    If DgvList.Rows.Count > 0 And DgvList.SelectedRows.Count > 0 Then

      ' A row whose cell is "4" switches to the "delivery" mode and hides btSelect. Any other
      ' value restores the default mode and shows the button.
      If DgvList.SelectedRows(0).Cells("ÀÚÀ¥¾È³»").Value = "4" Then
        TT = "delivery"
        btSelect.Text = "Ãë¼Ò"
        btSelect.ForeColor = Color.Yellow
        btSelect.Visible = False
      Else
        TT = "º»¹®"
        btSelect.Text = "Ã¥ Á¢¼ö"
        btSelect.ForeColor = Color.White
        btSelect.Visible = True
      End If
    End If

  End Sub
  'frmILMainresize
  Private Sub fmILMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    ' Minimizing the window from its title bar also sends it to the tray.
    If (Me.WindowState = FormWindowState.Minimized) Then
      Showtrayicon()
    End If
  End Sub
End Class
