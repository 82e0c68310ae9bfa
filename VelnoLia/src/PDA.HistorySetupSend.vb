' Gathers sales history from the yearly transaction tables into rows for price changes, pushes
' setup binaries to a connected handheld over RAPI, and keeps the form's buttons and branch or
' head-office options in step. F거래내역_입금기준 first finds customers from flagged sale rows. It then
' reloads their grouped sale lines and copies them, customer by customer, into airu, advancing
' aisa and aisb for progress. The setup-send and special-price buttons decide their work on the UI
' thread, call F진행현황끝(True), and then run the long part on the airz thread.
Option Strict Off
Option Explicit On

Imports OpenNETCF.Desktop.Communication
Imports System.threading
Imports System.Math
Imports System.net
Imports System.io

Partial Public Class PDA
  Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

  ''' <summary>
  ''' airk selects which file set the setup-send button uploads; any value other than FLASH1, FLASH2
  ''' or CPUFLASH stops the send.
  ''' </summary>
  Dim airk As String
  ''' <summary>
  ''' Holds the background thread for the setup send and the special-price conversion; the closing
  ''' handler aborts it if it is set.
  ''' </summary>
  Private airz As System.Threading.Thread
  '진행율 
  Dim aise() As String
  ''' <summary>
  ''' c진행안내서문 prefixes each progress message. In branch mode a fixed branch must be selected, and
  ''' its output number then limits both queries.
  ''' </summary>
  Public Sub F거래내역_입금기준(ByVal c진행안내서문 As String)
    Dim i, j, rowcount, yy, StartYY As Integer
    Dim da As OleDb.OleDbDataAdapter
    Dim dr As DataRow
    '사업자번호 추가    
    Dim con As OleDb.OleDbConnection
    Dim S매출처들 As String

    Dim aj, ama As ArrayList
    Dim 거래처번호 As Integer
    Dim vCounter As Integer


    Dim OUTNO As Integer
    If rd지점.Checked Then
      If ck지점고정.Checked = False Or _
         cb지점.Items.Count = 0 Then MsgBox("지점이 지정되지 않았습니다.") : Exit Sub
      ' SelectedIndex is offset by one into config.OUTARR, so the first branch reads OUTARR(1).
      OUTNO = config.OUTARR(cb지점.SelectedIndex + 1)
    End If
    con = New OleDb.OleDbConnection(config.ConnStr)
    yy = config.x가상시계.Year
    '지정년 조회 
    If config.cfgPRICE_YEAR > 0 Then
      ' Example: with cfgPRICE_YEAR 3 and clock year Y, StartYY is Y-2, so three yearly tables are
      ' read. When the setting is 0, StartYY stays 0 and the floor below raises it to svSTARTYEAR.
      StartYY = yy - config.cfgPRICE_YEAR + 1
    End If
    '초기년 
    If StartYY < config.svSTARTYEAR Then StartYY = config.svSTARTYEAR

    '거래내역 
    '거래처에 대한 단가 변경 정보 (거래처전표에 사용) 
    con.Open()
    ' Finally closes the connection even when a query fails; the exception still reaches the
    ' caller.
    Try
    airn = New DataTable
    Dim kj As Integer
    Dim fds As String
    ' Only sale rows whose serial number starts with Y are used to pick customers.
    Dim s조건 As String = "(거래구분 = 'S' AND LEFT(일련번호,1)='Y')"
    ' Years run from newest back to StartYY. Each pass appends to the same airn table from that
    ' year's table, named 거래내역 followed by util.cYY(kj).
    For kj = yy To StartYY Step -1
      If rd본사.Checked Then
        fds = "SELECT " & _
            " 매출처번호, NULL AS 공급자번호, " & _
            "'거래내역POS' AS 경로, 거래일자, 상품번호,수량 AS 매출수량,NULL AS 계산서수량, 합계액 AS 매출액, 0 AS 매출이익, " & _
            "할인액, 할인액 AS 용기회수, 일련번호, '' AS 비고 " & _
            "FROM 거래내역" & util.cYY(kj) & " WHERE " & s조건 & " "
      Else
        fds = "SELECT " & _
            " 매출처번호, NULL AS 공급자번호, " & _
            "'거래내역POS' AS 경로, 거래일자, 상품번호,수량 AS 매출수량,NULL AS 계산서수량, 합계액 AS 매출액, 0 AS 매출이익, " & _
            "할인액, 할인액 AS 용기회수, 일련번호, '' AS 비고 " & _
            "FROM 거래내역" & util.cYY(kj) & " WHERE " & s조건 & " AND 출력번호 = " & OUTNO & " "
      End If

      da = New OleDb.OleDbDataAdapter( _
          fds, _
          con)
      da.Fill(airn)
    Next

    '거래내역에서 매출처 추출후 
    '거래처전표 순서대로 정렬 
    aj = New ArrayList
    ama = New ArrayList
    Dim vCount As New ArrayList

    rowcount = airn.DefaultView.Count - 1
    ' Distinct customer numbers are collected in first-seen order; ama keeps the 경로 value and
    ' vCount a zero counter at the same index.
    For i = 0 To rowcount
      With airn.DefaultView.Item(i)
        거래처번호 = .Item("매출처번호")
        vCounter = aj.IndexOf(거래처번호)
        If vCounter = -1 Then
          aj.Add(거래처번호)
          ama.Add(.Item("경로"))
          vCount.Add(0)
        End If
      End With

    Next

    '매출처번호 종합
    S매출처들 = ""
    For i = 0 To aj.Count - 1
      S매출처들 = S매출처들 & aj.Item(i) & ","
    Next
    ' Example: customers 12 and 45 give "12,45," trimmed to "12,45". With no customers, "NULL"
    ' keeps the IN clause valid while matching no row.
    If S매출처들 <> "" Then
      S매출처들 = util.SUBS(S매출처들, 1, S매출처들.Length - 1)
    Else
      S매출처들 = "NULL"
    End If

    '거래처별 매출 내역 
    airn = New DataTable
    ' This pass keeps S and C rows with positive quantity and no discount, summed per date,
    ' customer, slip, serial and item. The slip number is the first 9 characters of the serial
    ' number. In branch mode the output number filters instead of the customer list.
    For kj = yy To StartYY Step -1
      If rd본사.Checked Then
        fds = "SELECT " & _
            " 매출처번호, LEFT(일련번호,9) AS 전표번호, " & _
           " 일련번호, 거래일자, " & _
            "상품번호, SUM(수량) AS 수량 " & _
            "FROM 거래내역" & util.cYY(kj) & " WHERE 매출처번호 IN (" & S매출처들 & ") " & _
            " AND (거래구분='S' OR 거래구분='C') " & _
            " AND 수량>0 AND 할인액=0 " & _
            "GROUP BY 거래일자, 매출처번호, LEFT(일련번호,9), 일련번호, 상품번호 " & _
            "ORDER BY 거래일자, 매출처번호, LEFT(일련번호,9), 상품번호"
      Else
        fds = "SELECT " & _
            " 매출처번호, LEFT(일련번호,9) AS 전표번호, " & _
           " 일련번호, 거래일자, " & _
            "상품번호, SUM(수량) AS 수량 " & _
            "FROM 거래내역" & util.cYY(kj) & " WHERE  출력번호 = " & OUTNO & _
            " AND (거래구분='S' OR 거래구분='C') " & _
            " AND 수량>0 AND 할인액=0 " & _
            "GROUP BY 거래일자, 매출처번호, LEFT(일련번호,9), 일련번호, 상품번호 " & _
            "ORDER BY 거래일자, 매출처번호, LEFT(일련번호,9), 상품번호"
      End If
      da = New OleDb.OleDbDataAdapter( _
                fds, _
                con)
      da.Fill(airn)
    Next
    Finally
      con.Close()
    End Try
    ' Sorting by date, customer, slip and serial yields each filtered customer's rows in slip
    ' order.
    airn.DefaultView.Sort = "거래일자, 매출처번호, 전표번호, 일련번호"
    ' The progress bar counts customers, so aisa rises by one per customer.
    PBar1.Maximum = aj.Count
    aisa = 0

    ' 수집된 매출내역에 적용될 단가변경  
    For vCounter = 0 To aj.Count - 1
      aisb = c진행안내서문 & " 매출단가변경[" & vCounter + 1 & "/" & aj.Count & "]"
      aisa = aisa + 1
      ' Narrows the view to one customer; a customer number of 0 or below yields no rows.
      airn.DefaultView.RowFilter = "매출처번호 =" & aj.Item(vCounter) & _
                                    " AND 매출처번호 >0 AND 매출처번호 = " & aj.Item(vCounter)

      '처리 
      For j = 0 To airn.DefaultView.Count - 1
        dr = airu.NewRow
        With airn.DefaultView.Item(j)
          dr("거래처번호") = .Item("매출처번호")
          dr("전표번호") = .Item("전표번호")
          dr("일련번호") = .Item("일련번호")
          dr("거래일자") = .Item("거래일자")
          dr("상품번호") = .Item("상품번호")
          dr("수량") = .Item("수량")
          ' A positive sales amount copies the stored unit price and total; otherwise both are
          ' written as 0.
          If .Item("매출액") > 0 Then
            ' 단가변경된 거래처라면 단가 변경된정보대로 계산 
            dr("단가") = .Item("단가")
            dr("합계액") = .Item("합계액")
          Else
            dr("단가") = 0
            dr("합계액") = 0
          End If
          dr("과세구분") = .Item("과세구분")
          dr("상품구분") = .Item("상품구분")

          ' The business-number column takes at most the first 16 characters of 지정매출처번호.
          dr("사업자번호") = util.drLEFT(.Item("지정매출처번호").ToString, 16)
          airu.Rows.Add(dr)
        End With
      Next
    Next
  End Sub

  ''' <summary>
  ''' Needs a live device link through aiss and airj.Connected, then picks binaries by airk and the
  ''' CE50, Windows Mobile and F20 boxes. For CPUFLASH, CE50 with Windows Mobile or F20 gets four
  ''' files, CE50 alone gets three, and no CE50 gets the plain four. FLASH1 and FLASH2 refuse to run
  ''' without CE50.
  ''' </summary>
  Private Sub bt셋업파일전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt셋업파일전송.Click
    '연결 체크 
    If aiss() = False OrElse _
        (airj.Connected = False) Then
      MsgBox("연결상태를 확인하세요", MsgBoxStyle.Critical, "연결안됨")
      Exit Sub
    End If

    Select Case airk
      Case "FLASH1"
        If Me.ckCE50.Checked = True Then
          Me.aise = New String() {"FLASH1_1.BIN", _
                                  "FLASH1_2.BIN", _
                                  "FLASH1_3.BIN"}
        Else
          MsgBox("4.2인치 PDA 선택시 비정상동작됨")
          Exit Sub
        End If

      Case "FLASH2"
        If ckCE50.Checked = True Then
          Me.aise = New String() {"FLASH2_1.BIN", _
                                  "FLASH2_2.BIN", _
                                  "FLASH2_3.BIN"}
        Else
          MsgBox("4.2인치 PDA 선택시 비정상동작됨")
          Exit Sub
        End If
      Case "CPUFLASH"
        If ckCE50.Checked = True Then
          If Me.ck윈도우모바일.Checked = True Then
            Me.aise = New String() {"CPUFLASH_WM_1.BIN", _
                                    "CPUFLASH_WM_2.BIN", _
                                    "CPUFLASH_WM_3.BIN", _
                                    "CPUFLASH_WM_4.BIN"}
          ElseIf Me.ckF20.Checked = True Then
            Me.aise = New String() {"CPUFLASH_F20_1.BIN", _
                                    "CPUFLASH_F20_2.BIN", _
                                    "CPUFLASH_F20_3.BIN", _
                                    "CPUFLASH_F20_4.BIN"}
          Else
            Me.aise = New String() {"CPUFLASH_CE50_1.BIN", _
                                    "CPUFLASH_CE50_2.BIN", _
                                    "CPUFLASH_CE50_3.BIN"}
          End If
        Else
          Me.aise = New String() {"CPUFLASH_1.BIN", _
                                  "CPUFLASH_2.BIN", _
                                  "CPUFLASH_3.BIN", _
                                  "CPUFLASH_4.BIN"}
        End If
      Case Else
        MsgBox("CPU점검")
        Exit Sub
    End Select
    F진행현황끝(True)
    ' The worker is started last, so aise is fully set before bt셋업파일전송_End reads it.
    airz = New System.Threading.Thread(AddressOf bt셋업파일전송_End)
    airz.Start()
  End Sub

  ''' <summary>
  ''' Runs on airz. Whether /Windows/DLL/DNCE.DLL exists on the device picks the target folder:
  ''' /DLL/ when present, /Program_Files/PDADR/ otherwise.
  ''' </summary>
  Private Sub bt셋업파일전송_End()
    Dim fExists As Boolean
    Dim sTmp As String
    fExists = airj.DeviceFileExists("/Windows/DLL/DNCE.DLL")
    PBar1.Maximum = aise.Length
    aisa = 0
    Dim ii As Integer
    Dim ok As Boolean
    Dim sFile As String
    Dim fd As System.Net.WebClient
    For ii = 0 To aise.Length - 1
      aisa = aisa + 1
      sFile = aise(ii)
      ' Names beginning with DLL\D are always downloaded again and overwritten on the device.
      ' Other files are downloaded only when missing from config.XDIR and copied only when missing
      ' on the device.
      ok = util.BooIF(util.drLEFT(sFile, 5) = "DLL\D", True, False)
      If ok OrElse _
         System.IO.File.Exists(config.XDIR & sFile) = False Then
        Me.aisb = "PC 프로그램점검[" & ii + 1 & "/" & aise.Length & "]" & sFile
        fd = New System.Net.WebClient
        fd.DownloadFile("http://update.example/pda/" & sFile, config.XDIR & sFile)
      End If

      '파일비교 
      Me.aisb = "PDA 프로그램점검[" & ii + 1 & "/" & aise.Length & "]" & sFile
      If fExists Then
        If ok OrElse airj.DeviceFileExists("/DLL/" & sFile) = False Then
          airj.CopyFileToDevice(config.XDIR & sFile, "/DLL/" & sFile, True)
        End If
      Else
        If ok OrElse airj.DeviceFileExists("/Program_Files/PDADR/" & sFile) = False Then
          airj.CopyFileToDevice(config.XDIR & sFile, "/Program_Files/PDADR/" & sFile, True)
        End If
      End If
    Next
    ' The summary lists every file name, each followed by a comma, whether or not it was copied.
    sTmp = "총 " & aise.Length & " 개의 파일에 대해서 업로드작업을 진행했습니다." & vbCrLf
    For ii = 0 To aise.Length - 1
      sTmp = sTmp & aise(ii) & ","
    Next
    If fExists Then
      MsgBox("자료전송작업이 완료되었습니다." & vbCrLf & sTmp, MsgBoxStyle.Information, "PDA자료 저장안내")
    Else
      MsgBox("자료전송작업이 완료되었습니다." & vbCrLf & sTmp, MsgBoxStyle.Information, "PDA프로그램 이동")
    End If
    ' aisc becomes true only after the loop and the message box have finished.
    aisc = True
  End Sub

  ''' <summary>
  ''' The action buttons are enabled exactly when the connect button is disabled, that is while a
  ''' device link is active. Re-enabling connect also clears tbInfo.
  ''' </summary>
  Private Sub bt연결_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt연결.EnabledChanged
    Me.btPDA전표작성.Enabled = Not Me.bt연결.Enabled
    Me.bt기초자료다운로드.Enabled = Not Me.bt연결.Enabled
    Me.bt셋업파일전송.Enabled = Not Me.bt연결.Enabled
    Me.bt업데이트.Enabled = Not Me.bt연결.Enabled
    Me.bt임시키전송.Enabled = Not Me.bt연결.Enabled
    If Me.bt연결.Enabled = True Then
      Me.tbInfo.Text = ""
    End If
  End Sub

  ''' <summary>
  ''' Checking fixed-branch forces branch mode and unchecking forces head-office mode; F거래내역_입금기준
  ''' relies on this pairing when it checks rd지점.
  ''' </summary>
  Private Sub ck지점고정_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck지점고정.CheckedChanged
    If Me.ck지점고정.Checked Then
      Me.rd지점.Checked = True
    Else
      Me.rd본사.Checked = True
    End If
  End Sub

  Private Sub ck사원고정_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck사원고정.CheckedChanged

  End Sub


  ''' <summary>
  ''' Asks for confirmation, then runs F최종매출특별단가변환 on airz.
  ''' </summary>
  Private Sub bt최종매출특별단가변환_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt최종매출특별단가변환.Click
    If util.MSGYESNO("최종매출특별단가변환 작업을 수행합니다.", "확인작업") = False Then
      Exit Sub
    End If

    F진행현황끝(True)
    airz = New System.Threading.Thread(AddressOf F최종매출특별단가변환)
    airz.Start()
  End Sub

End Class
