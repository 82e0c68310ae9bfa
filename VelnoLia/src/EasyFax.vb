Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.IO.StreamReader
Imports System.Data.OleDb
Imports System.Windows.Forms.Form


''' <summary>
''' Polls the fax send log every 5 seconds and copies each claimed fax image into the host BLOG
''' table, records new shop orders on the host, and checks three order web services every minute,
''' raising alerts when any of them fails.
''' </summary>
Public Class EasyFax

    '' 2007년 5월달에 이지팩스 예약 및 즉시발송 없어졌음.
    '' 앞으로는 쇼핑몰에서 바로 출고처리할 수 있슴.
    Private Sub tm_5sec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_5sec.Tick

        ' The timer is stopped while a poll runs, so a slow database or file copy cannot start a
        ' second overlapping tick; it is re-enabled at the end.
        Me.tm_5sec.Enabled = False

        Dim da As OleDbDataAdapter
        Dim strFAXNo As String = ""
        Dim strName As String = ""
        Dim strCommID As String = ""

        Dim strTIF_PATH As String

        strTIF_PATH = "C:\EasyFax\SendDB.mdb"

        ' If the send database is missing, the form closes and the timer stays off, so polling
        ' ends for this session.
        If IO.File.Exists(strTIF_PATH) = False Then
            MsgBox(strTIF_PATH, MsgBoxStyle.Critical, "잘못된 경로입니다.")
            Me.Close()
            Exit Sub
        End If

        Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strTIF_PATH
        Dim oConn As New OleDbConnection(strConn)

        ' Only rows flagged 'A' are eligible; a row is taken at most once because it is re-flagged
        ' 'I' before its image is copied.
        Dim strSelect As String = "SELECT * FROM [SendLog] WHERE " & "FAXReSendYN='A'"

        da = New OleDbDataAdapter(strSelect, oConn)
        ' The command builder generates the UPDATE that da.Update runs below; it can only do so if
        ' SendLog has a primary key.
        Dim oMainCmdBuilder As New OleDbCommandBuilder(da)
        Dim dtAcct As New DataTable
        Try
            da.Fill(dtAcct)

            If dtAcct.Rows.Count > 0 Then

                ' Only the first pending row is handled per tick; any others wait for later ticks,
                ' one every 5 seconds.
                Dim oRow As DataRowView = dtAcct.DefaultView.Item(0)

                strFAXNo = NullToStr(oRow.Item("FAXNo"))
                strName = NullToStr(oRow.Item("Name"))
                strCommID = NullToStr(oRow.Item("CommID"))

                ' The claim is written back before the file work starts, so a later failure leaves
                ' the row at 'I' and it is not retried.
                oRow.Item("FAXReSendYN") = "I" ''다른놈의 접근을 막음
                da.Update(dtAcct)

                Me.lb최근인쇄내역.Text = "[" & strName & "] " & strFAXNo
                Me.lb최근인쇄내역.ForeColor = System.Drawing.Color.Red

                ' Numbers of six characters or fewer after trimming are skipped: "123456" is
                ' ignored, while "1234567" is saved.
                If strFAXNo.Trim.Length > 6 Then
                    ' The CommID goes in as the file name under the TIF folder, and the FAX number
                    ' as the value stored in STR2.
                    Call 인쇄파일_저장(strCommID, strFAXNo)
                End If

                oRow = Nothing
            End If

        Catch ex As Exception
        Finally
        End Try

        ' Because every exception above is swallowed, this line always runs and polling continues
        ' after a failed tick, unless the form closed at the path check.
        Me.tm_5sec.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads pending orders from the shop database and writes a summary row to HY_주문접수 on the host
    ''' for each order whose 쇼핑몰명 has no 쇼핑몰처리설정 entry.
    ''' </summary>
    Public Sub F쇼핑몰처리()

        ' Two connections are used: conn reads the shop orders and the fax progress tables, and
        ' connADO checks settings and inserts on the host.
        Dim conn As New OleDbConnection(HostShopConnStr)
        Dim cmd As OleDbCommand
        Dim adpt As OleDbDataAdapter
        Dim dt As DataTable
        Dim connADO As New OleDbConnection(HostConnStr)
        Dim r As Integer

        ' Pending means 수신 is FALSE, 처리시간 is empty and 주문시간 is earlier than x서버시계, so orders
        ' stamped after the server clock are left for a later run.
        Dim sSQL As String = "SELECT * FROM HY_주문 WHERE 수신=FALSE AND LEN(처리시간)=0 AND 주문시간 < #" & x서버시계.ToString("yyyy-MM-dd HH:mm:ss") & "#"
        'BUG 발견 2014.2.18. where 절에 'and 주문시간 < 서버시간' 이 빠졌음.

        Try
            conn.Open()
            connADO.Open()

            adpt = New OleDbDataAdapter(sSQL, conn)
            dt = New DataTable
            adpt.Fill(dt)

            If dt.Rows.Count > 0 Then

                For r = 0 To dt.Rows.Count - 1
                    Try
                    cmd = connADO.CreateCommand

                    cmd.CommandText = "SELECT COUNT(*) FROM 쇼핑몰처리설정 WHERE 쇼핑몰명 = ?"
                    cmd.Parameters.Add("@쇼핑몰명", OleDbType.VarWChar).Value = dt.Rows(r).Item("쇼핑몰명")

                    ' A count of 0 means the shop has no 쇼핑몰처리설정 entry, and only such orders are
                    ' recorded here.
                    If cmd.ExecuteScalar = 0 Then
                        Dim oDRV As DataRowView = dt.DefaultView.Item(r)
                        lb최근주문내역.Text = "[" & oDRV("주문시간") & "] " & oDRV("주문번호")
                        lb최근주문내역.ForeColor = System.Drawing.Color.Red

                        '2014-04-17 이시점 시간 동기화
                        util.F시계동기화(False, False)

                        Dim sCustCode As String = NullToStr(oDRV("화주코드"))

                        Dim s결제구분() As String
                        Dim s주문구분() As String
                        Dim strMemo As String

                        ' Codes index these arrays directly: 결제구분 2 gives "결제구분2". A code above 3,
                        ' or above 7 for 주문구분, throws and only that order is skipped; the
                        ' remaining orders are still recorded.
                        s결제구분 = New String() {"결제구분0", "결제구분1", "결제구분2", "결제구분3"}
                        s주문구분 = New String() {"주문구분0", "주문구분1", "주문구분2", "주문구분3", _
                                                 "주문구분4", "주문구분5", "주문구분6", "주문구분7"}

                        strMemo = "주문구분:" & s주문구분(CInt(NullToNum(oDRV("주문구분")))) & ", " & "주문시간:" & oDRV("주문시간") & _
                                    ", " & "화주코드:" & StrIF(sCustCode = "", "미지정", sCustCode) & _
                                    ", " & "받는분주소:" & NullToStr(oDRV("받는분주소")) & _
                                    ", " & "받는분:" & NullToStr(oDRV("받는분")) & _
                                    ", " & "받는분전화:" & NullToStr(oDRV("받는분전화")) & _
                                    ", " & "받는분핸드폰:" & NullToStr(oDRV("받는분핸드폰")) & _
                                    ", " & "결제정보:" & NullToStr(oDRV("결제정보")) & _
                                    ", " & "결제구분:" & s결제구분(CInt(NullToNum(oDRV("결제구분")))) & _
                                    ", " & "주문번호:" & oDRV("주문번호") & _
                                    ", " & "보내는분:" & util.TRG(util.NullToNum(oDRV("보내는분3")), xxPICGUM, "-") & _
                                    ", " & "보내는분전화:" & util.TRG(util.NullToNum(oDRV("보내는분4")), xxPICGUM, "-") & _
                                    ", " & "운임:" & util.TRG(util.NullToNum(oDRV("보내는분6")), xxPICGUM, "-") & _
                                    ", " & "처리" & "(팩스내역)" & ": " & F이지팩스인쇄처리(conn, CStr(oDRV("쇼핑몰명")))

                        sSQL = "INSERT INTO HY_주문접수 (orderdate,ordermemo,ordercode,shopitemcode,shopitem,shopitemoption,itemcnt) " & _
                                "VALUES(?,?,?,?,?,?,?)"
                        cmd.CommandText = sSQL
                        ' Clearing is required because this command still holds the 쇼핑몰명
                        ' parameter, and OleDb binds the seven ? markers by position.
                        cmd.Parameters.Clear()
                        cmd.Parameters.Add("@주문일자", OleDbType.VarChar, 50).Value = StrGetDate
                        cmd.Parameters.Add("@주문메모", OleDbType.VarChar).Value = strMemo
                        cmd.Parameters.Add("@주문번호", OleDbType.VarChar, 50).Value = util.NullToStr(oDRV.Item("주문번호"))
                        cmd.Parameters.Add("@상품코드", OleDbType.VarChar, 50).Value = util.NullToStr(oDRV.Item("ShopItemCode"))
                        cmd.Parameters.Add("@상품명", OleDbType.VarChar, 50).Value = util.NullToStr(oDRV.Item("ShopItem"))
                        cmd.Parameters.Add("@상품옵션", OleDbType.VarChar, 50).Value = util.NullToStr(oDRV.Item("ShopItemOption"))
                        cmd.Parameters.Add("@수량", OleDbType.VarChar, 50).Value = util.NullToStr(oDRV.Item("ItemCnt"))

                        cmd.ExecuteNonQuery()

                        oDRV = Nothing
                    End If
                    Catch ex As Exception
                    End Try
                Next
            End If
        Catch ex As Exception
        Finally
            ' Both connections are closed here even if an order fails; earlier rows have already
            ' been inserted by then.
            connADO.Close()
            conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a text trail for one CommID: each SendProgress row adds "ER_CODE/ER_TEXT/Name, "
    ''' followed by one " - " entry for each file it lists. It returns an empty string when no rows
    ''' match.
    ''' </summary>
    Private Function F이지팩스인쇄처리(ByVal oConn As OleDbConnection, ByVal strCommID As String) As String

        Dim strRow As String
        Dim strResult As String
        Dim dt As DataTable
        Dim r As Integer
        Dim strFileList() As String
        Dim strFileList2() As String
        Dim LL As Integer
        Dim sSQL As String = "SELECT * FROM [SendProgress] WHERE CommID=?"
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(sSQL, oConn)
        da.SelectCommand.Parameters.Add("@CommID", OleDbType.VarWChar).Value = strCommID

        dt = New DataTable
        da.Fill(dt)

        strResult = ""
        strRow = ""

        ' FileList holds CR-separated entries; each entry is split on a comma, and its second part
        ' is used as the FILE_ID.
        For r = 0 To dt.Rows.Count - 1
            Dim oRow As DataRow = dt.Rows(r)

            strRow = NullToStr(oRow("FileList"))

            '1.tif," & Chr(13)
            strFileList = drSPLIT(strRow, Chr(13), 100, 1000)
            strResult &= oRow("ER_CODE") & "/" & oRow("ER_TEXT") & "/" & oRow("Name") & ", "

            ' At most 101 entries are read; the loop stops at the first entry whose second part is
            ' empty.
            For LL = 0 To 100
                strFileList2 = drSPLIT(strFileList(LL), ",", 2, 1000)
                If strFileList2(1).Length = 0 Then
                    Exit For
                End If

                sSQL = "SELECT FILEORG_NM,PAGE_CNT,FILE_SIZE FROM EASY_FAXIMG WHERE FILE_ID=?"
                da = New OleDbDataAdapter(sSQL, oConn)
                da.SelectCommand.Parameters.Add("@FILE_ID", OleDbType.VarWChar).Value = strFileList2(1)
                Dim dt2 As DataTable
                dt2 = New DataTable
                da.Fill(dt2)

                ' An unknown FILE_ID adds nothing, so missing image rows leave no gap marker in
                ' the result.
                If dt2.Rows.Count > 0 Then
                    Dim oRow2 As DataRow = dt2.Rows(0)

                    ' For example, FILEORG_NM "a.tif" with PAGE_CNT 3 and FILE_SIZE 1200 adds " -
                    ' a.tif=3/1200p ".
                    strResult &= " - " & oRow2("FILEORG_NM") & "=" & oRow2("PAGE_CNT") & "/" & oRow2("FILE_SIZE") & "p "

                    oRow2 = Nothing
                End If
            Next

            oRow = Nothing

        Next

        Return strResult

    End Function

    ''' <summary>
    ''' Stores one fax image on the host. It looks up the customer name and address in the BLOG
    ''' table reached through ConnStr by fax number, then inserts the file bytes with the date,
    ''' number and customer details.
    ''' </summary>
    Private Sub 인쇄파일_저장(ByVal strTIF_PATH As String, ByVal strResult As String)
        strTIF_PATH = "C:\EasyFax\TIF\" & strTIF_PATH

        If IO.File.Exists(strTIF_PATH) = False Then
            MsgBox(strTIF_PATH, MsgBoxStyle.Critical, "잘못된 경로입니다.")
            Exit Sub
        End If

        Dim da As OleDbDataAdapter
        Dim oCmd As OleDbCommand
        Dim strRemark2 As String
        Dim oConn3 As OleDbConnection
        Dim strRemark1 As String
        Dim strCustName As String = ""
        Dim strCustAddr As String = ""
        strRemark1 = ""
        strRemark2 = ""

        Dim strTelNo As String = strResult
        ' The lookup uses the number with a leading "82" removed, while STR2 in the insert keeps
        ' the number as received.
        If util.drLEFT(strTelNo, 2) = "82" Then
            strTelNo = util.SUBS(strTelNo, 3, 10000000)
        End If

        oConn3 = New OleDbConnection(ConnStr)
        Dim dtAcct As New DataTable
        da = New OleDbDataAdapter("SELECT * FROM [BLOG] WHERE BLOG.STR2=?", oConn3)
        da.SelectCommand.Parameters.Add("@STR2", OleDbType.VarWChar).Value = strTelNo
        da.Fill(dtAcct)

        If dtAcct.Rows.Count > 0 Then
            Dim oRow As DataRow = dtAcct.Rows(0)
            ' STR3 and STR4 go through NullToStr, so an empty name or address is
            ' allowed.
            strCustName = NullToStr(oRow("STR3"))
            strCustAddr = NullToStr(oRow("STR4"))
            oRow = Nothing
        End If

        ' 암호화 없이 입력.
        '원본 저장 
        Dim stream As New FileStream(strTIF_PATH, FileMode.Open, FileAccess.Read,
                System.IO.FileShare.Read)
        Dim rsr As New System.IO.StreamReader(stream)
        ' The buffer is sized to the file length and filled by one Read call, which limits a file
        ' to what fits in an Integer-indexed array.
        Dim bytes(stream.Length - 1) As Byte
        Try
            stream.Read(bytes, 0, CType(stream.Length, Integer))
        Finally
            rsr.Close()
        End Try

        Dim conn As New OleDbConnection(HostConnStr)
        conn.Open()
        Try
        oCmd = conn.CreateCommand
        Dim strCommand As String = "insert into BLOG " &
                    "(STR1,STR2,STR3,STR4,STR5,STR6,blog) Values (?,?,?,?,?,?,?)"
        oCmd.CommandText = strCommand
        oCmd.Parameters.Add("@STR1", OleDbType.VarChar, 50).Value = StrGetDate
        oCmd.Parameters.Add("@STR2", OleDbType.VarChar, 50).Value = strResult
        oCmd.Parameters.Add("@STR3", OleDbType.VarChar, 50).Value = strCustName
        oCmd.Parameters.Add("@STR4", OleDbType.VarChar, 50).Value = strCustAddr
        oCmd.Parameters.Add("@STR5", OleDbType.VarChar, 50).Value = strRemark1
        oCmd.Parameters.Add("@STR6", OleDbType.VarChar, 50).Value = strRemark2
        ' The binary parameter is sized to the file length so the whole image is sent in the blog
        ' column.
        oCmd.Parameters.Add("@blog", OleDbType.Binary, bytes.Length).Value = bytes

        oCmd.ExecuteNonQuery()
        Finally
        conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Uses the system control color when cfgFCOLOR is 0, otherwise cfg가변창바탕색.
    ''' </summary>
    Private Sub EasyFax_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg가변창바탕색
        End If

        Me.tm_5sec.Enabled = True
        ' Runs the first poll at once instead of waiting 5 seconds for the first tick.
        tm_5sec_Tick(sender, e)
    End Sub

    Private Sub tm_1min_홈피서버체크_Tick(sender As Object, e As EventArgs) Handles tm_1min_홈피서버체크.Tick
        ' The timer restarts only after a passing check, so after one failure checks stop until
        ' the label is clicked; this avoids sending alerts every minute.
        Me.tm_1min_홈피서버체크.Stop()
        Dim bOK As Boolean = F스마트앱서버체크()
        If Not bOK Then
            Exit Sub
        End If

        Me.tm_1min_홈피서버체크.Start()
    End Sub

    ''' <summary>
    ''' Calls HelloWorld on each of three services and records a failure when the first five
    ''' characters are not "Hello" or when the call throws. Returns True only when all three pass.
    ''' </summary>
    Private Function F스마트앱서버체크() As Boolean
        Me.lb스마트앱서버체크.Text = "서버 체크 중..."
        Dim strErr As String
        Dim strHello As String
        Dim wc As New System.Net.WebClient
        wc.Encoding = System.Text.Encoding.UTF8
        strHello = ""
        strErr = ""

        ' Each service has its own Try, so one failure does not skip the others; failures add up,
        ' for example " 84:오류 86:응답".
        Try
            Dim ws84 As New peltefen1446_84_WS_EOrder.WS_EOrder
            strHello = util.drLEFT(ws84.HelloWorld(), 5)
            If strHello <> "Hello" Then
                strErr &= " 84:응답"
            End If
        Catch ex As Exception
            strErr &= " 84:오류"
        End Try

        Try
            Dim ws86 As New peltefen86_1448_WS_EOrder.WS_EOrder
            strHello = util.drLEFT(ws86.HelloWorld(), 5)
            If strHello <> "Hello" Then
                strErr &= " 86:응답"
            End If
        Catch ex As Exception
            strErr &= " 86:오류"
        End Try

        Try
            Dim ws87 As New telvadex_1449_WS_EOrder.WS_EOrder
            strHello = util.drLEFT(ws87.HelloWorld(), 5)
            If strHello <> "Hello" Then
                strErr &= " 87:응답"
            End If
        Catch ex As Exception
            strErr &= " 87:오류"
        End Try

        ' On any failure the label text becomes the alert, sent once by messenger and as SMS to
        ' three numbers.
        If strErr.Trim.Length > 0 Then
            Me.lb스마트앱서버체크.Text = "[스마트앱 서버 오류 " & util.drLEFT(util.TimeStamp(), 20) & "]" & strErr
            util.F메신저처리("[서버점검] " & Me.lb스마트앱서버체크.Text, xID, "관리", "", "", "", False, False, False, -1, False, "", "", "")
            MainUt.F서비스센터문자발송("010-0000-0001", Me.lb스마트앱서버체크.Text, "", "", "서버점검알림", True)
            MainUt.F서비스센터문자발송("010-0000-0002", Me.lb스마트앱서버체크.Text, "", "", "서버점검알림", True)
            MainUt.F서비스센터문자발송("010-0000-0003", Me.lb스마트앱서버체크.Text, "", "", "서버점검알림", True)
            Return False
        End If

        Me.lb스마트앱서버체크.Text = "[정상] " & util.drLEFT(util.TimeStamp(), 20)
        Return True
    End Function

    ''' <summary>
    ''' Clicking the label restarts the one-minute check after a failure stopped it.
    ''' </summary>
    Private Sub lb홈피서버체크_Click(sender As Object, e As EventArgs) Handles lb홈피서버체크.Click
        Me.lb홈피서버체크.Text = "홈피서버 체크 중"
        Me.tm_1min_홈피서버체크.Start()
    End Sub

End Class
