Imports System.Data.OleDb

Partial Public Class ILMAIN
  Inherits System.Windows.Forms.Form

  Private wlf As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4("ILMAIN.wlf"), wlg As String 'fp 크기 설정 저장용
  Private m로드완료 As Boolean
  Private m선택전표읽기 As Boolean
  Private m전표초기화됨 As Boolean
  Private m값설정중 As Boolean

  ''' <summary>
  ''' Moves the cursor to the next stop in a fixed list of 11 (row kind, column) entries. Kind 0 is
  ''' the slip's L1 row and kind 1 its L2 row. The current stop is the last entry whose kind matches
  ''' the active row's parity and whose column matches the active column. Locked stops are skipped.
  ''' Values read from the L1 row before the move are written back into the L1 and L2 rows
  ''' afterwards.
  ''' </summary>
  Private Sub F다음칸이동()
    Dim eA(,) As Integer = New Integer(10, 1) {}
    ' Entries 0 and 1 are the same stop, and so are 8 and 10. Because the match loop keeps the
    ' last hit, 전표번호 resolves to index 1 and MO1 resolves to index 10, the final entry.
    eA(0, 0) = 0 : eA(0, 1) = f.pos("전표번호", True, True)
    eA(1, 0) = 0 : eA(1, 1) = f.pos("전표번호", True, True)
    eA(2, 0) = 1 : eA(2, 1) = f2.pos("현금", True, True)
    eA(3, 0) = 1 : eA(3, 1) = f2.pos("카드", True, True)
    eA(4, 0) = 1 : eA(4, 1) = f2.pos("수표", True, True)
    eA(5, 0) = 1 : eA(5, 1) = f2.pos("어음", True, True)
    eA(6, 0) = 1 : eA(6, 1) = f2.pos("외상", True, True)
    eA(7, 0) = 1 : eA(7, 1) = f2.pos("적립", True, True)

    eA(8, 0) = 0 : eA(8, 1) = f.pos("MO1", True, True)
    eA(9, 0) = 0 : eA(9, 1) = f.pos("거래처코드1", True, True)
    eA(10, 0) = 0 : eA(10, 1) = f.pos("MO1", True, True)

    Dim xA = eA
    Dim xUBno As Integer = xA.GetUpperBound(0)
    Dim xCOL As Integer = fpS.ActiveColumnIndex
    Dim xROW As Integer = fpS.ActiveRowIndex
    ' An even active row gives kind 0 and an odd one gives kind 1. For example, active row 4 in
    ' the 현금 column matches no kind-0 entry, while active row 5 in the 현금 column matches entry 2.
    Dim xLR As Integer = IIf(drMOD(xROW, 2) = 0, 0, 1)
    Dim xLR1 As Integer = F줄번호(xROW)
    Dim xcolCODE As String = fpS.Cells(L1(xLR1), f.pos("거래처코드", True, True)).Text
    Dim xMIRYAK As Integer = fpS.Cells(L1(xLR1), f.pos("M/Y", True, True)).Value
    Dim xGOJUNG As Integer = fpS.Cells(L1(xLR1), f.pos("M/U", True, True)).Value
    Dim xPERCENT As Integer = fpS.Cells(L1(xLR1), f.pos("M/G", True, True)).Value
    Dim xPICEA As Decimal = fpS.Cells(L1(xLR1), f.pos("단가(공급가)", True, True)).Value
    Dim xPICPR As Decimal = fpS.Cells(L1(xLR1), f.pos("단가(제품단가)", True, True)).Value
    Dim xPICGU As Decimal = fpS.Cells(L1(xLR1), f.pos("부가세", True, True)).Value
    Dim xPICGU2 As Decimal = fpS.Cells(L1(xLR1), f.pos("", True, True)).Value
    Dim xQ3 As Integer = 0
    Dim xQ4 As Integer = 0
    Dim xx As Integer = -1
    Dim xEXIT As Boolean = False
    Dim xLOCK As Boolean
    Dim xI, xK As Integer
    For xI = 0 To xUBno
      If xLR = eA(xI, 0) And xCOL = eA(xI, 1) Then xx = xI
    Next xI
    ' When the current stop is the final entry, including MO1, there is nowhere further to go, so
    ' control passes to F다음줄이동(False, False).
    If xx = xUBno Then F다음줄이동(False, False) : Exit Sub
    xEXIT = False
    For xI = xx + 1 To xUBno
      xQ3 = eA(xI, 0) : xQ4 = eA(xI, 1)
      If xQ3 = 0 Then xLOCK = fpS.Cells(L1(xLR1), xQ4).Locked Else xLOCK = fpS.Cells(L2(xLR1), xQ4).Locked
      ' The slip-number stop is reached only when no entry matched (xx = -1). In that case, with
      ' VIP유료 and cfgFJUNINP12 = 3, the number cell is first filled with the leftmost five
      ' characters of TIME(False, True).
      If xQ3 = 0 AndAlso xQ4 = f.pos("전표번호", True, True) AndAlso VIP유료(False) AndAlso (cfgFJUNINP12 = 3) Then
        fpS.Cells(L1(xLR1), f.pos("전표번호", True, True)).Text = drLEFT(TIME(False, True), 5)
        F행계산(xLR1, True)
      End If
      If xLOCK = False Then xx = xI : xEXIT = True : Exit For
    Next xI
    ' Every remaining stop is locked, so the move ends the same way as leaving the last stop.
    If xEXIT = False Then F다음줄이동(False, False) : Exit Sub
    F현재줄표시(True)
    ' The VAT default applies only when the chosen stop's column equals the 이동 column position in
    ' f2. It is then written as text into the L2 row's 입고일자 column.
    If xQ4 = f2.pos("이동", True, True) Then
      If ASCAN(New Integer() {1, 2, 3, 4, 7, 8, 13, 14, 21, 22, 23}, xMIRYAK) > -1 Then
        ' M/Y 7 or 8 takes 0 when cfgBI_VAT is 0 and svFBUGA otherwise. For example, M/Y = 7 with
        ' cfgBI_VAT = 0 writes "0".
        If xMIRYAK = 7 Or xMIRYAK = 8 Then
          If cfgBI_VAT = 0 Then
            xPICGU2 = 0
          Else
            xPICGU2 = svFBUGA
          End If
        Else
          xK = fpS.Cells(L1(xLR1), f.pos("M/U", True, True)).Value
          ' Both inner branches assign svFBUGA, so the effect is that any positive svFBUGA
          ' replaces the value, provided cfgFJUN_GUM is not 4 or 5 and M/U is not 2 or 3.
          If cfgFJUN_GUM <> 4 AndAlso cfgFJUN_GUM <> 5 AndAlso xK <> 2 AndAlso xK <> 3 Then
            If xPICGU2 <> 0 And svFBUGA > 0 Then
              xPICGU2 = svFBUGA
            ElseIf xPICGU2 = 0 And svFBUGA > 0 Then
              xPICGU2 = svFBUGA
            End If
          End If
        End If
      End If
      fpS.Cells(L2(xLR1), f2.pos("입고일자", True, True)).Text = CStr(xPICGU2)
    End If
    If xQ3 = 0 Then
      fpS.SetActiveCell(L1(xLR1), xQ4)
    Else
      ' When the cursor lands on an L2 row whose first payment date is empty, the first payment
      ' amount is prefilled. cfgFJUNINP3 = 2 reads the cash setting, 3 reads the card setting, and
      ' any other value leaves the cell alone.
      If isACC(xMIRYAK) = False Then
        If fpS.Cells(L2(xLR1), f2.pos("결제1일자", True, True)).Text = "" Then
          Select Case cfgFJUNINP3
            Case 2
              fpS.Cells(L2(xLR1), f2.pos("결제1금액", True, True)).Text = cfgRead("결재자현금", "", "")
            Case 3
              fpS.Cells(L2(xLR1), f2.pos("결제1금액", True, True)).Text = cfgRead("결재자카드", "", "")
          End Select
        End If
      End If
      fpS.SetActiveCell(L2(xLR1), xQ4)
    End If
    F현재줄표시(False)
    ' These restores use the values captured before the cursor moved. The customer code is
    ' restored only when M/U > 0 and the prices only when M/G > 0, while VAT and 이익금 are always
    ' rewritten.
    If xGOJUNG > 0 Then fpS.Cells(L1(xLR1), f.pos("거래처코드", True, True)).Text = xcolCODE
    If xPERCENT > 0 Then fpS.Cells(L2(xLR1), f2.pos("공급가", True, True)).Text = TRA(xPICEA, xxPICEA, "", -1, -1)
    If xPERCENT > 0 Then fpS.Cells(L2(xLR1), f2.pos("매출", True, True)).Text = TRA(xPICPR, xxPICPR, "", -1, -1)
    fpS.Cells(L2(xLR1), f2.pos("부가세", True, True)).Text = TRG(xPICGU, xxPICGUM, "")
    fpS.Cells(L2(xLR1), f2.pos("이익금", True, True)).Text = TRG(xPICGU2, xxPICGUM, "")
    fp.EditMode = True
  End Sub

  ''' <summary>
  ''' wpl runs before the recent-transactions menu pops up at offset (15, 15) from the button.
  ''' </summary>
  Private Sub bt최근거래_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt최근거래.Click
    Call wpl()
    ct최근거래.Show(bt최근거래, New Point(15, 15))
  End Sub

  Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
    Call wpl()
    Me.Close()
  End Sub

  ''' <summary>
  ''' Returns False when the user cancels or the save through F저장 fails; each such path closes the
  ''' connection and restores the arrow cursor. Otherwise it stores the window layout and reprotects
  ''' the slip through F전표보호확인, passing IsLINK10_NEW = True.
  ''' </summary>
  Private Function F종료저장확인() As Boolean
    Dim xCN As OleDbConnection
    Dim xRt As MsgBoxResult
    ' A closed-period failure only clears m변경됨, which also skips the save prompt below; this form
    ' does not abort.
    If m변경됨 Then
      If F일자확인(CTOD(mDate)) = False Then
        SIGN("마감일자가 자료가 있습니다...", 2, "해당일자로 변경후 입력을 하세요", True, False, True)
        m변경됨 = False
      End If
    End If
    xCN = New OleDbConnection(ConnStr) : xCN.Open()
    If m변경됨 Then
      Dim xRows As Integer = F줄번호(fpS.ActiveRowIndex)
      Dim xCols As Integer = fpS.ActiveColumnIndex
      Dim xLR As Boolean = BooIF(drMOD(fpS.ActiveRowIndex, 2) = 0, True, False)
      ' F셀이탈처리 is given the current row and column so the active cell's state is settled before the
      ' user is asked whether to save.
      F셀이탈처리(xRows, xCols, xLR, True)
      xRt = MsgBox("저장할것인가?", MsgBoxStyle.YesNoCancel, "") : Me.Cursor = Cursors.WaitCursor
      Select Case xRt
        Case MsgBoxResult.Yes
          If F저장(xCN) = False Then
            xCN.Close() : F다음줄이동(True, True) : Me.Cursor = Cursors.Arrow : Return False
          End If
        ' Choosing No discards the edits and falls through to the layout and protection steps.
        Case MsgBoxResult.No

        Case Else
          xCN.Close() : F다음줄이동(True, True) : Me.Cursor = Cursors.Arrow : Return False
      End Select
    End If
    ' The layout is saved only when m로드완료 is set, the same value copied into m전표시트.isFormLoad.
    m전표시트.isFormLoad = m로드완료 : F화면크기저장()
    F전표보호확인(xCN, True) : xCN.Close() : Me.Cursor = Cursors.Arrow
    Return True
  End Function
  '=================================================================
  '크기
  Private Sub F화면크기저장()
    ' Builds one string from height and width (length argument 4), top and left (5), and each
    ' column width (3). The config key wlf is written only when that string differs from wlg.
    If m로드완료 = False Then Exit Sub
    Dim xCOL As Integer
    Dim xS As String = ""
    xS = xS & drSTR(Me.Height, 4)
    xS = xS & drSTR(Me.Width, 4)
    xS = xS & drSTR(Me.Top, 5)
    xS = xS & drSTR(Me.Left, 5)
    For xCOL = 0 To fpS.Columns.Count - 1
      xS = xS & drSTR(fpS.Columns(xCOL).Width, 3)
    Next xCOL
    If wlg = xS Then Exit Sub
    Call cfg(wlf, xS)
  End Sub

  Private Sub bt찾기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt찾기.Click
    Dim xCN As OleDbConnection
    ' Unlike the other handlers, a closed-period failure here stops the search entirely instead of
    ' just clearing m변경됨.
    If m변경됨 Then
      If F일자확인(CTOD(mDate)) = False Then
        SIGN("마감일자가 자료가 있습니다...", 2, "해당일자로 변경후 입력을 하세요", True, False, True)
        Exit Sub
      End If
    End If
    Call wpl()
    xCN = New OleDbConnection(ConnStr) : xCN.Open()
    ' Pending edits must pass F저장 and F날짜선택확인 before the search dialog opens. The dialog borrows the
    ' open connection, so the connection is closed only after it returns.
    If F저장(xCN) = False Then F다음줄이동(True, True) : xCN.Close() : Exit Sub
    If F날짜선택확인(True) = False Then xCN.Close() : Exit Sub
    Dim FrmSELECT As New Tio전표찾기
    FrmSELECT.psql계정조건 = ""
    FrmSELECT.is전체입력에서호출 = True
    FrmSELECT.mDate = mDate
    FrmSELECT.ParamConn = xCN
    FrmSELECT.MinimizeBox = False
    FrmSELECT.ShowDialog()
    ' An mJunNo of -1 means nothing was chosen, and a new slip is started on the same connection.
    If FrmSELECT.mJunNo = -1 Then
      FrmSELECT.Dispose() : F신규전표(xCN) : xCN.Close()
    Else
      ' m값설정중 is not set here, so assigning UpDownNO.Value also raises the ValueChanged handler UpDownNO_ValueChanged.
      ' cb입력구분_SelectedIndexChanged is called directly only when the mode is already 2.
      xCN.Close() : m선택전표읽기 = True : UpDownNO.Value = FrmSELECT.mJunNo
      mJunNo = FrmSELECT.mJunNo : FrmSELECT.Dispose()
      If cb입력구분.SelectedIndex = 2 Then
        cb입력구분_SelectedIndexChanged(sender, e)
      Else
        cb입력구분.SelectedIndex = 2
      End If
    End If
  End Sub

  ''' <summary>
  ''' Switches the header to customer entry by showing the text box instead of the label and setting
  ''' m거래처포커스요청.
  ''' </summary>
  Private Sub F거래처입력전환()
    bt상호.Enabled = True
    tb거래처.Visible = True
    lb거래처.Visible = False
    tb거래처.Focus()
    m거래처포커스요청 = True
  End Sub

  Private Sub bt신규_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt신규.Click
    Dim xCN As OleDbConnection
    Call wpl()
    Me.Cursor = Cursors.WaitCursor
    xCN = New OleDbConnection(ConnStr) : xCN.Open()
    F신규전표(xCN) : xCN.Close() : Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Starts a new slip on a connection the caller owns and closes. Mode 1 switches to customer
  ''' entry before any number is issued.
  ''' </summary>
  Private Sub F신규전표(ByVal xCN As OleDbConnection)
    Cursor = Cursors.WaitCursor
    If m변경됨 Then
      If F일자확인(CTOD(mDate)) = False Then
        SIGN("마감일자가 자료가 있습니다...", 2, "해당일자로 변경후 입력을 하세요", True, False, True)
        m변경됨 = False
      End If
    End If
    If F저장(xCN) = False Then F다음줄이동(True, True) : Exit Sub
    m전표초기화됨 = False : F전표초기화(False)
    If F작업권한확인() = False Then Me.Cursor = Cursors.Arrow : Exit Sub
    If cb입력구분.SelectedIndex = 1 Then F거래처입력전환() : Me.Cursor = Cursors.Arrow : Exit Sub
    ' The issued number is capped at UpDownNO.Maximum. m값설정중 is raised around the assignment so UpDownNO_ValueChanged
    ' does not reload.
    Dim xNO As Integer = m전표시트.F신규번호(xCN, mDate, "", "", True)
    If xNO > UpDownNO.Maximum Then xNO = UpDownNO.Maximum '전표번호가 메가하면...
    mJunNo = xNO
    m값설정중 = True
    UpDownNO.Value = mJunNo
    m값설정중 = False
    If F전표보호확인(xCN) = False Then
      Me.Cursor = Cursors.Arrow : Exit Sub
    End If
    ' A number clamped to Maximum is handled by F전표불러오기(xCN, True) instead of the normal new-slip
    ' path.
    If xNO = UpDownNO.Maximum Then
      F전표불러오기(xCN, True)
      Me.Cursor = Cursors.Arrow : Exit Sub
    End If
    If cb입력구분.SelectedIndex = 3 AndAlso F전표존재확인(xCN) = False Then bt상호.Enabled = True : tb거래처.Visible = True : lb거래처.Visible = False : tb거래처.Focus() : m거래처포커스요청 = True : Me.Cursor = Cursors.Arrow : Exit Sub
    F전표읽기(xCN, "")
    ' Every new slip resets the stored 보금환율 setting to "0.0".
    cfg("보금환율", "0.0")
    F전표입력사용(xCN, True)
  End Sub

  ''' <summary>
  ''' Identifies this window by xCPU plus its handle, padded with ASPACE to 20. It then returns
  ''' whatever F전표보호 reports for the current date and slip number.
  ''' </summary>
  Private Function F전표보호확인(ByVal xCN As OleDbConnection, Optional ByVal IsLINK10_NEW As Boolean = False) As Boolean
    m전표시트.ID폼 = ASPACE(xCPU & Me.Handle.ToString, 20)
    m전표시트.mDate = mDate
    m전표시트.mJunNo = mJunNo
    If m전표시트.F전표보호(xCN, IsLINK10_NEW) = False Then Return False
    Return True
  End Function

  Private Sub F전표불러오기(ByVal xCN As OleDbConnection, ByVal FW As Boolean)
    If F작업권한확인() = False Then Exit Sub
    ' Because this uses And rather than AndAlso, F전표존재확인(xCN) is evaluated even when FW is False.
    If FW And F전표존재확인(xCN) Then
      If F전표보호확인(xCN) = False Then Exit Sub
      F전표읽기(xCN, "")
      F전표입력사용(xCN, True)
    Else
      If cb입력구분.SelectedIndex = 2 Then
        '전표번호입력인경우
        F전표입력사용(xCN, True)
      Else
        bt상호.Enabled = True : tb거래처.Visible = True : lb거래처.Visible = False : tb거래처.Focus() : m거래처포커스요청 = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' When the save button is enabled, entering the number box first checks pending edits through
  ''' F저장 and then calls F전표초기화(False). An open customer text box is always switched back to the label.
  ''' </summary>
  Private Sub UpDownNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownNO.GotFocus
    Dim xCN As OleDbConnection
    Call wpl()
    If bt저장.Enabled Then
      If m변경됨 Then
        If F일자확인(CTOD(mDate)) = False Then
          SIGN("마감일자가 자료가 있습니다...", 2, "해당일자로 변경후 입력을 하세요", True, False, True)
          m변경됨 = False
        End If
      End If
      xCN = New OleDbConnection(ConnStr) : xCN.Open()
      If F저장(xCN) = False Then F다음줄이동(True, True) : xCN.Close() : Exit Sub
      xCN.Close() : m전표초기화됨 = False : F전표초기화(False)
      UpDownNO.Focus()
    End If
    If tb거래처.Visible Then
      bt상호.Enabled = False : tb거래처.Visible = False : lb거래처.Visible = True : UpDownNO.Focus()
    End If
  End Sub

  Private Sub UpDownNO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UpDownNO.KeyUp
    Dim xCN As OleDbConnection
    ' Acts only on the Enter key (key value 13). A failed F저장 only triggers F다음줄이동(True, True), and
    ' loading continues after it.
    If (UpDownNO.Value >= 1 Or UpDownNO.Value <= UpDownNO.Maximum) AndAlso e.KeyValue = Keys.Enter Then
      If m변경됨 Then
        If F일자확인(CTOD(mDate)) = False Then
          SIGN("마감일자가 자료가 있습니다...", 2, "해당일자로 변경후 입력을 하세요", True, False, True)
          m변경됨 = False
        End If
      End If
      xCN = New OleDbConnection(ConnStr) : xCN.Open()
      If F저장(xCN) = False Then F다음줄이동(True, True)
      If F작업권한확인() = False Then
        xCN.Close() : Exit Sub
      End If
      If cb입력구분.SelectedIndex = 3 AndAlso F전표존재확인(xCN) = False Then
        xCN.Close()
        bt상호.Enabled = True
        tb거래처.Visible = True
        lb거래처.Visible = False
        tb거래처.Focus()
        m거래처포커스요청 = True
        Exit Sub
      End If
      If F전표보호확인(xCN) = False Then
        xCN.Close() : Exit Sub
      End If
      F전표읽기(xCN, "")
      F전표입력사용(xCN, True) : xCN.Close()
    End If
  End Sub

  Private Sub UpDownNO_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownNO.ValueChanged
    Dim xCN As OleDbConnection
    ' m값설정중 is set whenever code changes the value itself, so programmatic changes skip the save
    ' check.
    If m값설정중 Then Exit Sub
    If m변경됨 Then
      If F일자확인(CTOD(mDate)) = False Then
        SIGN("마감일자가 자료가 있습니다...", 2, "해당일자로 변경후 입력을 하세요", True, False, True)
        m변경됨 = False
      End If
    End If
    xCN = New OleDbConnection(ConnStr) : xCN.Open()
    If F저장(xCN) Then
      mJunNo = UpDownNO.Value
      F전표초기화(False)
      UpDownNO.Focus()
    Else
      ' If F저장 fails, the box is restored to mJunNo under m값설정중 so this handler is not entered
      ' again.
      m값설정중 = True : UpDownNO.Value = mJunNo : UpDownNO.Text = mJunNo : m값설정중 = False
      F다음줄이동(True, True)
    End If
    xCN.Close()
  End Sub

  ''' <summary>
  ''' Checks permission for the selected mode, with ChkPass taking the 1-based mode index. On
  ''' refusal the combo box goes back to initWork - 1. It then requires F날짜선택확인 and the yearly table
  ''' chosen by the leftmost two characters of mDate.
  ''' </summary>
  Private Function F작업권한확인() As Boolean
    If ChkPass("", cb입력구분.SelectedIndex + 1, "") = False Then
      SIGN("", 2, "", True, False, True)
      cb입력구분.SelectedIndex = initWork - 1
      Return False
    End If
    If F날짜선택확인(True) = False Then Return False
    If BeTable전체배열("" & drLEFT(mDate, 2)) = False Then
      MSGSTOP("" & mDate, "")
      Return False
    End If
    Return True
  End Function

  Private Sub bt불러오기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt불러오기.Click
    Dim xCN As OleDbConnection

    If m변경됨 Then
      If F일자확인(CTOD(mDate)) = False Then
        SIGN("마감일자가 자료가 있습니다...", 2, "해당일자로 변경후 입력을 하세요", True, False, True)
        m변경됨 = False
      End If
    End If
    Cursor = Cursors.WaitCursor
    xCN = New OleDbConnection(ConnStr) : xCN.Open()
    If F저장(xCN) = False Then xCN.Close() : F다음줄이동(True, True) : Me.Cursor = Cursors.Arrow : Exit Sub
    If F작업권한확인() = False Then
      xCN.Close() : Me.Cursor = Cursors.Arrow : Exit Sub
    End If
    ' The slip date is taken from the picker only after the save and permission checks have
    ' passed.
    mDate = DTOC(dt날짜.Value, False, 0)
    Select Case cb입력구분.SelectedIndex
      Case 0
        mJunNo = 0
      Case 1
        ' Mode 1 clears the slip number and needs mCust. A zero mCust opens customer entry instead
        ' of loading.
        mJunNo = 0
        '거래처
        If mCust = 0 Then xCN.Close() : bt상호.Enabled = True : tb거래처.Visible = True : lb거래처.Visible = False : tb거래처.Focus() : m거래처포커스요청 = True : Me.Cursor = Cursors.Arrow : Exit Sub
      Case 2
        '전표번호
        If mJunNo = 0 Then F신규전표(xCN) : xCN.Close() : Me.Cursor = Cursors.Arrow : Exit Sub
      Case 3
        '거래명세표
        If F전표존재확인(xCN) = False Then F신규전표(xCN) : xCN.Close() : Me.Cursor = Cursors.Arrow : Exit Sub
    End Select
    If F전표보호확인(xCN) = False Then xCN.Close() : Me.Cursor = Cursors.Arrow : Exit Sub
    F전표읽기(xCN, "")
    F전표입력사용(xCN, True)
    xCN.Close()
    ' m편집모드요청 is set only after a load completes through F전표읽기 and F전표입력사용.
    m편집모드요청 = True
    Me.Cursor = Cursors.Arrow
  End Sub
End Class
