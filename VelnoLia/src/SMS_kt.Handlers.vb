Partial Public Class SMS_kt
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Before the open dialog appears, a white foreground on bt저장 means the grid has unsaved edits.
  ''' The delete routine and fp_EditChange set that colour, and this routine resets it after a load.
  ''' </summary>
  Private Sub 외부_파일제작_불러오기(ByVal ___sender As Object, ByVal ___e As System.EventArgs) Handles bt열기.Click

Dim dr As System.Windows.Forms.DialogResult
Dim ofd As OpenFileDialog
Dim ex As System.Exception

  With bt저장
   If .ForeColor.ToString = Color.White.ToString Then
     If MsgBox("현재 변경된 데이터가 있습니다. 저장하지않고 계속진행하시겠습니까?", MsgBoxStyle.YesNo, "작업취소") = MsgBoxResult.No Then
       Exit Sub
     End If
   End If
  End With

  ofd = New OpenFileDialog : ofd.InitialDirectory = XDIR : ofd.FileName = "" : ofd.Filter = "문서 (*.xls*, *.xls*) | *.xls*;  *.xls*"
  dr = ofd.ShowDialog()
  If dr = DialogResult.OK Then
   If ofd.FileName.Trim <> "" Then
    Try
      ' OpenXml replaces the contents of fp with the chosen spreadsheet. A load error is
      ' shown in a message box, and the routine then returns.
      FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(fp, ofd.FileName)
    Catch ex
      MsgBox(ex.Message)
      Exit Sub
    End Try
   End If
  Else
   Exit Sub
  End If

  ' The column count is reset to the size of alyn.spFIELD and the save marker is cleared once a
  ' file was chosen. With an upper bound of 7, for example, the sheet
  ' gets 8 columns.
  fpS.ColumnCount = alyn.spFIELD.GetUpperBound(0) + 1
  bt저장.BackColor = Color.Transparent : bt저장.ForeColor = Color.Black

End Sub

Private Sub 외부_파일제작_삭제(ByVal ___sender As Object, ByVal ___e As System.EventArgs) Handles bt삭제.Click

Dim i As Integer
Dim k As Integer

    ' A first pass only counts the rows whose 선택 cell is checked. The count drives both the
    ' empty-selection warning and the number shown in the confirmation prompt.
    i = fpS.RowCount - 1
    Do While i >= 0
    If fpS.Cells(i, alyn.pos("선택", True)).Value = True Then
      k = k + 1
    End If
    i = i - 1
    Loop

  If fpS.RowCount = 0 OrElse k = 0 Then
    SIGN("선택한 대상이 없습니다.") : Exit Sub
  End If

  If MsgBox(k & "건을 삭제하시겠습니까?", MsgBoxStyle.YesNo, "대상삭제 의뢰") = MsgBoxResult.No Then
    Exit Sub
  End If

    Dim nRow As Integer
    nRow = fpS.ActiveRowIndex
    ' Rows are removed from the last index down to the first, so each removal leaves the rows not
    ' yet visited at their old indices. With rows 2 and 5 checked, removing 5 first keeps the
    ' other row at index 2.
    i = fpS.RowCount - 1
    Do While i >= 0
     If fpS.Cells(i, alyn.pos("선택", True)).Value = True Then
       fpS.RemoveRows(i, 1)
       ' The save button turns red on white for each removed row, marking the grid as changed
       ' until the next load.
       bt저장.BackColor = Color.Red : bt저장.ForeColor = Color.White
     End If
     i = i - 1
    Loop

End Sub

  Private Sub fp_TextChanged(ByVal ___sender As Object, ByVal ___e As System.EventArgs) Handles fp.TextChanged

  End Sub

  Private Sub fp_EditChange(ByVal ___sender As Object, ByVal ___e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange

  ' Any cell edit in fp marks the grid as unsaved, using the same colours that the open routine
  ' checks.
  bt저장.BackColor = Color.Red : bt저장.ForeColor = Color.White


  End Sub

  ''' <summary>
  ''' Returns True only when the first three characters of c번호 appear in s통신사앞. "0101234567" passes
  ''' on "010", while "0212345678" fails because "021" is not in the list.
  ''' </summary>
  Function F휴대폰검사(ByVal c번호 As String) As Boolean

    Dim s통신사앞() As String = {"010", "011", "016", "017", "018", "019"}

    F휴대폰검사 = True
    If StrASCAN(s통신사앞, drLEFT(c번호, 3)) = -1 Then
      F휴대폰검사 = False
    End If

  End Function

  ''' <summary>
  ''' Puts the active cell and a one-cell selection on column 4 of row nRow, then scrolls sheet 0 so
  ''' that row sits in the vertical centre of the view.
  ''' </summary>
  Sub F저장메시지위치(ByVal nRow As Integer)
    Fp메시지S.SetActiveCell(nRow, 4)
    Fp메시지S.AddSelection(nRow, 4, 1, 1)
    Fp메시지.ShowRow(0, nRow, FarPoint.Win.Spread.VerticalPosition.Center)
  End Sub

  Private Sub Fp메시지_SelectionChanged(ByVal ___sender As Object, ByVal ___e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles Fp메시지.SelectionChanged

    ' Until alym is set, selection changes are ignored. After that, the row left behind (alyp) is
    ' handled with True and the new active row with False. alyp is then updated so the next change
    ' knows which row it came from.
    If Not alym Then Exit Sub
    Cursor = Cursors.WaitCursor
    Call F메시지처리(alyp, True)
    Call F메시지처리(Fp메시지S.ActiveRowIndex, False)
    alyp = Fp메시지S.ActiveRowIndex
    tb전달내용.Focus()
    Cursor = Cursors.Arrow

  End Sub

  Private Sub bt1건미리보기_Click(ByVal ___sender As System.Object, ByVal ___e As System.EventArgs) Handles bt1건미리보기.Click

    Dim nSTR As String
    Dim s수신처 As String
    Dim s비고 As String

    nSTR = tb전달내용.Text : s수신처 = tb수신처메모.Text : s비고 = tb비고사항메모.Text
    ' The %수신처 and %비고사항 placeholders are filled in from the memo boxes before the length is
    ' measured.
    nSTR = STRT(nSTR, "%수신처", s수신처)
    nSTR = STRT(nSTR, "%비고사항", s비고)

    Dim nLEN As Integer
    nLEN = prtLEN(nSTR)

    Dim nPLUS As Integer
    ' nPLUS becomes the prtLEN taken up by every "(대체문구)" marker, and nLEN keeps only the rest. If
    ' the text measures 100 and 94 without the markers, nPLUS is 6 and nLEN is 94.
    nPLUS = prtLEN(STRT(nSTR, "(대체문구)", "")) '(대체문구)공백처리
    nPLUS = nLEN - nPLUS : nLEN = nLEN - nPLUS

    ' The 90 limit applies only when multi-part sending is off. The caption reports nSTR.Length in
    ' characters, not the prtLEN value.
    If ck80자초과복수전송.Checked = False And nLEN > 90 Then
      nSTR = prtASPACE(nSTR, 90, "A")
    End If

    MsgBox(nSTR, MsgBoxStyle.Information, "[미리보기] 메시지는 " & nSTR.Length & "자입니다.")

  End Sub

  Private Sub 상세설명보기(ByVal ___sender As Object, ByVal ___e As System.EventArgs) Handles bt상세설명.Click

    Dim F As New QNAhelp()
    F.url = UtilWebService.url_Help(886)
    F.Show()

  End Sub

  Private Sub Timer1_Tick(ByVal ___sender As System.Object, ByVal ___e As System.EventArgs) Handles Timer1.Tick

    ' The timer fires once after alym is set, because it disables itself at once. It then picks
    ' one of four start-up paths.
    If alym = False Then Exit Sub
      Timer1.Enabled = False
      ' With xVIP 2 and alyx of at least 1, alyv is forced on, so the host check below cannot
      ' block start-up.
      If xVIP = 2 AndAlso alyx >= 1 Then
        alyv = True
      End If
      If (alyv = False AndAlso is호스트OK = False) Then
        ambz(False)
        CIDOnOff(False)
        TabControl1.Enabled = False

        Me.Text = "[SMS 발송]"
        MsgBox("ktSMS 시스템에 문제가 있는것 같습니다. 본사로 문의바랍니다.", MsgBoxStyle.Information, "[에러] 데이터 통신 점검요망")
        Exit Sub
      End If

      ' Mode alyx 3 returns before any login dialog is shown. It leaves the location, caller-reset
      ' and both call buttons disabled and keeps only the first tab usable.
      If alyx = 3 Then
        Me.Text = "[SMS 매장복수 발송]"
        ambz(False)
        CIDOnOff(True)
        TabControl1.Enabled = True
        TabControl1.SelectedIndex = 0
        TabPage2.Enabled = False
        ctm자동갱신.Checked = True
        bt위치코드1.Enabled = False : cb위치1.Enabled = False : bt발신자정보초기화.Enabled = False
        bt전화1.Enabled = False : bt전화2.Enabled = False
        Exit Sub
      End If
      Dim FDOC As New SMSlogin
      FDOC.is안서비스 = alyv
      FDOC.ShowDialog()

      Cursor = Cursors.WaitCursor
      ' Only when alyv is set are the phone number and password from the login dialog kept and
      ' used for F인증. Otherwise the first row of alyk decides whether sending is enabled.
      If alyv Then
        If FDOC.DialogResult = Windows.Forms.DialogResult.OK Then
          alzb = FDOC.pAnn전화번호
          alzc = FDOC.pAnn패스워드
          Call F인증()
        End If
      Else
        If alyk.Rows.Count = 0 Then
          ambz(False) : CIDOnOff(False) : TabControl1.Enabled = False
          Me.Text = "[SMS 발송]"
        Else
          ambz(True) : CIDOnOff(False)
          TabControl1.Enabled = True : TabPage1.Enabled = False : TabPage2.Enabled = True
          TabControl1.SelectedIndex = 1
          Me.Text = "[SMS 발송] 현재 설정된 수신자의 전화번호는 " & NullToStr(alyk.Rows(0)("HANDPHONE"))
          alyl = NullToStr(alyk.Rows(0)("HANDPHONE"))
          tb발신전화콜백.Text = NullToStr(alyk.Rows(0)("PHONENO"))
          ' The connection is opened only for F송신건수재계산. A False result disables sending and the
          ' tabs again.
          Dim cn As New OleDb.OleDbConnection(SMSConnStr)
          cn.Open()
          If F송신건수재계산(cn) = False Then
            ambz(False) : TabControl1.Enabled = False
          End If
          cn.Close()

        End If
      End If
      Cursor = Cursors.Arrow

  End Sub

  Private Sub 수신자_검색(ByVal ___sender As System.Object, ByVal ___e As System.EventArgs) Handles bt검색.Click

    Dim FADM As Form

    ' An open SMScust form is reused. Only when none exists is a new one built around alyk.
    FADM = F폼존재("SMScust")
    If FADM Is Nothing Then FADM = New SMScust(alyk)

    If cfg숫자("MDI폼존재", "") = 0 Then
      FADM.MdiParent = config.n메인폼
    End If
    FADM.Show()

  End Sub

  Private Sub bt전화_Click(ByVal ___sender As System.Object, ByVal ___e As System.EventArgs) Handles bt전화1.Click

    Dim nError As Integer
    Dim nDescription As Integer
  ' Call_Start returns an error code and fills nDescription through its by-reference argument.
  ' Both values are logged before any error message is shown.
  nError = g_pKTPhone.Call_Start(tb전화걸기1.Text, nDescription)
  Call AddUserMsg("Call_Start (error, description) = (" & nError & "," & nDescription)
    If nError <> 0 Then
       MsgBox(F공통에러반환(nError, nDescription, "Call_Start - "))
    End If
  End Sub

  Private Sub bt전화2_Click(ByVal ___sender As System.Object, ByVal ___e As System.EventArgs) Handles bt전화2.Click

    Dim nError As Integer
    Dim nDescription As Integer
    nError = g_pKTPhone.Call_Start(tb전화걸기2.Text, nDescription)
    Call AddUserMsg("Call_Start (error, description) = (" & nError & "," & nDescription)
    If nError <> 0 Then
      MsgBox(F공통에러반환(nError, nDescription, "Call_Start - "))
    End If

  End Sub

  Private Sub F자동인증(ByVal arg1 As Integer)

    AddUserMsg("자동인증 Result Code : " & arg1)

  End Sub

  Private Sub 자동재인증(ByVal ___sender As Object, ByVal ___e As System.EventArgs)

    Dim nError As Integer
    Dim nDescription As Integer
    ' Requests the PC authentication page. F로그인결과 calls this directly, passing a throwaway button
    ' as the sender.
    nError = g_pKTPhone.OpenURL_AuthenticatePC(nDescription)
    Call AddUserMsg("OpenURL_AuthenticatePC (error, description) = (" & nError & "," & nDescription)

  End Sub

  Private Sub bt위치코드1_Click(ByVal ___sender As System.Object, ByVal ___e As System.EventArgs) Handles bt위치코드1.Click

    Dim nError As Integer
    Dim nDescription As Integer
    If LEN(cb위치1.Text) < 1 Then
      MsgBox("위치는 필수사항 입니다.", vbInformation, "위치설정")
      Exit Sub
    End If

    ' The number typed in cb위치1 is sent as the phone in use. An empty box is rejected before the
    ' call.
    nError = g_pKTPhone.SetUsingPhone(cb위치1.Text, nDescription)
    Call AddUserMsg("SetUsingPhone (error, description) = (" & nError & "," & nDescription)
  End Sub

 Private Sub F로그인결과(ByVal tryno As Integer, ByVal errorCode As Integer, ByVal Description As String, _
  ByVal clientIP As String, ByVal external_PageSize As Integer, ByVal internal_Readsize As Integer, ByVal cid_buffersize As Integer, ByVal read_timeoutsec As Integer)

      Call AddUserMsg("Login Result (tryno, error, description, clientIP, external_PageSize, internal_Readsize, cid_buffersize, read_timeoutsec) = (" & tryno & "," & errorCode & "," & Description & "," & clientIP & "," & external_PageSize & "," & internal_Readsize & "," & cid_buffersize & "," & read_timeoutsec)
    ' A tryno of 0 counts as a successful login. Only modes other than alyx 1 start Timer3 and
    ' load caller-ID data from the database.
    If tryno = 0 Then
      Call AddUserMsg("[" & Description & "] 사용자 로그인 완료")
      ambz(True) : CIDOnOff(True)
      TabControl1.Enabled = True
      tb발신전화콜백.Text = cb위치1.Text

      If alyx = 1 Then
        Text = "[SMS 발송] " & cb위치1.Text
      Else
        Me.Text = "[SMS 발송] 메시지는 최대 3,000건까지 저장 됩니다. " & cb위치1.Text
        Timer3.Enabled = True
        ctm자동갱신.Checked = True
        Call CID읽기DB()
      End If
    Else

      Call AddUserMsg("[" & Description & "] 로그인 실패")
      ' Only the exact pair tryno 312 and errorCode 909 triggers an automatic re-authentication
      ' attempt.
      If tryno = 312 And errorCode = 909 Then
        Call 자동재인증(New System.Windows.Forms.Button, New System.EventArgs)
        Call AddUserMsg("로그인 오류로 인한 강제재인증 시도")
      End If
      End If

  End Sub

  Sub F인증()

    Dim addr     As String : addr        = kifip
    Dim user_id  As Integer : user_id  = iLOGNO
    Dim ann_ext_size      As Integer     : ann_ext_size      = 3
    Dim serveradress      As String : serveradress      = alzb

    Dim a전화걸기 As Boolean : a전화걸기 = True
    Dim cid사용 As Boolean : cid사용 = True
    Dim a포럼키 As Integer : a포럼키 = 5
    Dim nTryno As Integer
    ' If the phone manager COM object cannot be created, a utility is downloaded and KTp_path is
    ' launched, and no login is attempted.
    Try
      g_pKTPhone = New KTPHONEMANAGERLib.KTPhoneManagerClass()
    Catch ex As Exception
      Call F유틸다운로드(kifip, 7733520)
      Process.Start(KTp_path, "")
      Exit Sub
    End Try
    Dim nerrorCode As Integer
    Call AddUserMsg("에이전서버 : " & addr & " : " & serveradress)
    ' alzb is passed both as the server address and as the phone number argument. The Boolean
    ' flags go through CInt, so True reaches Login as -1.
    nTryno = g_pKTPhone.Login(user_id, addr, serveradress, ann_ext_size, alzb, alzc, CInt(a전화걸기), CInt(cid사용), a포럼키, nerrorCode)
    Call AddUserMsg("서버 로그인결과 : " & nTryno & " : " & nerrorCode)

  End Sub

  ''' <summary>
  ''' Entries are added to the front of alys, so the newest line shows first. The sentinel text
  ''' clears the log first and is then logged itself.
  ''' </summary>
  Public Function AddUserMsg(ByVal sUserMsg As String)
    If sUserMsg = "ksUserMsg_initUpserManagerHere" Then
      alys = ""
    End If
    alys = "[" & Format(x서버시계, "yyyy-MM-dd HH:mm:ss") & "] " & sUserMsg & vbCrLf & alys
    txtUserMsg.Text = alys
  End Function

  '로그아웃일 경우 주의사항 login 된 경우에만 logout 가능함
  Sub F로그아웃()

    ' Does nothing when F인증 never created the phone manager.
    If g_pKTPhone Is Nothing Then Exit Sub

    Dim nError As Integer
    Dim nDescription As Integer
    nError = g_pKTPhone.Logout(nDescription)
    Call AddUserMsg("Logout (error, description) = (" & nError & "," & nDescription)

  End Sub

  ''' <summary>
  ''' Splits a compact timestamp into segments of 4, 2, 2, 2, 2 and 2 characters. It joins them with
  ''' dashes, a space and colons to give a yyyy-MM-dd HH:mm:ss layout.
  ''' </summary>
  Function F시각처리(ByVal nSTR As String) As String

    Dim s결과() As String = {SUBS(nSTR, 1, 4), _
                             "-", _
                             SUBS(nSTR, 5, 2), _
                             "-", _
                             SUBS(nSTR, 7, 2), _
                             " ", _
                             SUBS(nSTR, 9, 2), _
                             ":", _
                             SUBS(nSTR, 11, 2), _
                             ":", _
                             SUBS(nSTR, 13, 2)}

    Return String.Concat(s결과)

  End Function

  Function F전화처리(ByVal nSTR As String) As String

    Dim cut지역 As String
    Dim cut전화 As String

    ' The length 10000000 takes the rest of the string. "0212345678" leaves "12345678" after "02"
    ' and becomes "02-1234-5678". "0311234567" leaves seven digits and becomes "031-123-4567".
    Select Case SUBS(nSTR, 1, 2)
    Case "02"
      cut지역 = SUBS(nSTR, 1, 2)
      cut전화 = SUBS(nSTR, 3, 10000000)
      If cut전화.Length = 7 Then
        Return cut지역 & "-" & SUBS(cut전화, 1, 3) & "-" & SUBS(cut전화, 4, 10000000)
      Else
        Return cut지역 & "-" & SUBS(cut전화, 1, 4) & "-" & SUBS(cut전화, 5, 10000000)
      End If
    Case Else
      cut지역 = SUBS(nSTR, 1, 3)
      cut전화 = SUBS(nSTR, 4, 10000000)
      If cut전화.Length = 7 Then
        Return cut지역 & "-" & SUBS(cut전화, 1, 3) & "-" & SUBS(cut전화, 4, 10000000)
      Else
        Return cut지역 & "-" & SUBS(cut전화, 1, 4) & "-" & SUBS(cut전화, 5, 10000000)
      End If
    End Select

  End Function
End Class
