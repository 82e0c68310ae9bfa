Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class SMSimg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Written into the MSG_SMS column of every row F데이콤송신 inserts.
    ''' </summary>
    Dim mCallback As String
    Dim m창크기변경 As Boolean
    Dim m그리드열수 As Integer
    ''' <summary>
    ''' Read from the 그리드초기열 setting in Load; FormClosing saves the grid's active row under the same
    ''' key.
    ''' </summary>
    Dim m그리드초기열 As Integer
    ''' <summary>
    ''' Layout: three characters per fpS column width, then three per FP외상매출.FpCust_S column, then
    ''' one filler character, a 20-character callback slot and a final batch-list flag character.
    ''' </summary>
    Dim m열폭자료 As String
    Dim mInit자료 As String
    ''' <summary>
    ''' Default layout used when the stored setting is blank.
    ''' </summary>
    Dim mINI자료 As String
    Dim m자료파일 As String
    ''' <summary>
    ''' Position string: height in characters 1-4, width in 5-8, top in 9-13 and left in 14-18; m위치
    ''' is the default when nothing usable is stored.
    ''' </summary>
    Dim m초기위치 As String
    Dim m위치 As String
    Dim m위치파일 As String
    ''' <summary>
    ''' Set by bt발송_Click: -1 cancels the send, 1 keeps a long text as one long message, and 2
    ''' (always used for short texts) sends it in pieces of at most 90.
    ''' </summary>
    Dim LMS_ask리턴 As Integer
    ''' <summary>
    ''' Created in Load; only its FpCust_S column widths are used here, and they are saved and
    ''' restored alongside fpS.
    ''' </summary>
    Dim FP외상매출 As SMS발송내역
    Dim m일괄발송목록보기 As Boolean

    Private Sub SMSimg_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        WindowState = System.Windows.Forms.FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Saves the list, grid, column widths, window position and message text in that order, writing
    ''' each setting only when it differs from what Load read.
    ''' </summary>
    Private Sub SMSimg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim I As Integer
        Dim dir As String
        Dim dir1 As String
        ' A white foreground on bt목록저장 is treated as the sign that the list has unsaved edits, so
        ' the user is asked before closing.
        If bt목록저장.ForeColor.ToString = System.Drawing.Color.White.ToString Then
            If MsgBox("목록 내용을 저장할까요?", MsgBoxStyle.YesNo, "시스템메시지") = MsgBoxResult.Yes Then
                bt목록저장_Click(sender, e)
            End If
        End If
        If m그리드초기열 <> Fp메시지S.ActiveRowIndex Then
            cfg("그리드초기열", Fp메시지S.ActiveRowIndex)
        End If

        FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(Fp메시지, config.XDIR & "\단체전문.xml", True)

        dir = ""

        ' Each width is written with three characters, the slice size FP메시지폭조정 reads back.
        For I = 0 To fpS.Columns.Count - 1
            dir = dir & drSTR(fpS.Columns(I).Width, 3)
        Next
        For I = 0 To FP외상매출.FpCust_S.Columns.Count - 1
            dir = dir & drSTR(FP외상매출.FpCust_S.Columns(I).Width, 3)
        Next

        ' Fills the one-character slot that FP메시지폭조정 skips over.
        dir = dir & "1"

        dir = dir & ASPACE(tb발신전화콜백.Text, 20)

        ' Worked example: with 5 fpS columns and 4 FpCust_S columns, widths take characters 1-27,
        ' the filler is 28, the callback 29-48, and this flag lands at 49, where FP메시지폭조정 reads
        ' it.
        dir = dir & StrIF(ck일괄발송목록.Checked, "1", "0")

        If mInit자료 <> dir Then
            cfg(m자료파일, dir)
        End If

        ' Field widths match the SUBS offsets Load uses to restore the window.
        dir1 = ""
        dir1 = dir1 & drSTR(Me.Height, 4)
        dir1 = dir1 & drSTR(Me.Width, 4)
        dir1 = dir1 & drSTR(Me.Top, 5)
        dir1 = dir1 & drSTR(Me.Left, 5)

        If m초기위치 <> dir1 Then
            cfg(m위치파일, dir1)
        End If
        Dim AddStr As String = tb전달내용.Text

        ' Line breaks are swapped for markers so the message fits in one setting value; Load swaps
        ' them back.
        AddStr = STRT(AddStr, vbCr, "[|]")
        AddStr = STRT(AddStr, vbLf, "[?]")

        cfg("SMS전달내용", AddStr)
    End Sub
    Private Sub SMSimg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m일괄발송목록보기 Then
            ck일괄발송목록.CheckState = CheckState.Checked
        End If
        ' Each context menu item is shown only when its permission check (and, for 추가, the demo
        ' range check) passes.
        ctm추가.Visible = ChkPass("파일전송", 1, "") And is데모용량범위내("파일전송", "")
        ctm수정.Visible = ChkPass("파일전송", 2, "")
        ctm조회.Visible = ChkPass("파일전송", 4, "")
        ctm거래처원장.Visible = ChkPass("거래처원장", 1, "") And ChkPass("거래처원장", 2, "")
        ctm매출입력.Visible = ChkPass("거래처원장", 3, "")
        ctm주문입력.Visible = ChkPass("주문현황", 8, "")
        Fp메시지.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Fp메시지.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Fp메시지.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        Fp메시지S.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Fp메시지S.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single

        m그리드초기열 = cfg숫자("그리드초기열", "0", "")
        m행색변경(False)

        tb휴대폰번호.Text = ""

        Dim AddStr As String = cfgRead("SMS전달내용", "", "")
        AddStr = STRT(AddStr, "[|]", vbCr)
        AddStr = STRT(AddStr, "[?]", vbLf)
        tb전달내용.Text = AddStr

        tb수신처메모.Text = ""
        tb비고사항메모.Text = ""

        ' A scheduled send can be set only from the moment the form loads up to one month later.
        dt예약일시.MinDate = Now
        dt예약일시.MaxDate = Now.AddMonths(1)

        If config.cfgFCOLOR = 0 Then
            Fp메시지S.ActiveSkin = BlackSkin
            fpS.ActiveSkin = BlackSkin
        Else
            Fp메시지S.ActiveSkin = YellowSkin
            fpS.ActiveSkin = YellowSkin
        End If
        ' Blank stored values fall back to the defaults so the fixed-offset reads below always
        ' have data.
        mInit자료 = cfgRead(m자료파일, mINI자료, "")

        If mInit자료.Trim = "" Then mInit자료 = mINI자료

        m초기위치 = cfgRead(m위치파일, m위치, "")

        If m초기위치.Trim = "" Then m초기위치 = m위치


        ' Arguments are top, left, width and height taken from the stored position string.
        F폼조정_독립(Me, drVAL(SUBS(m초기위치, 9, 5), True), drVAL(SUBS(m초기위치, 14, 5), True), drVAL(SUBS(m초기위치, 5, 4), True), drVAL(SUBS(m초기위치, 1, 4), True), False)

        F탭표시()
        ' Must come before FP메시지폭조정, which sets this object's column widths.
        FP외상매출 = New SMS발송내역
        ' Takes the whole stored string from its first character.
        m열폭자료 = SUBS(mInit자료, 1, 10000000)
        FP메시지폭조정()

        m창크기변경 = True
    End Sub
    ''' <summary>
    ''' Restores column widths from m열폭자료 by walking an offset that starts at 0 and advances three
    ''' characters per column.
    ''' </summary>
    Private Sub FP메시지폭조정()
        Dim I, n가로, n오프셋 As Integer
        '가로크기
        For I = 0 To fpS.Columns.Count - 1
            n가로 = drVAL(SUBS(m열폭자료, I * 3 + 1 + n오프셋, 3), True)
            ' A width of 0 falls back to 50.
            fpS.Columns(I).Width = IIf(n가로 = 0, 50, n가로)
        Next
        n오프셋 = n오프셋 + fpS.Columns.Count * 3
        For I = 0 To FP외상매출.FpCust_S.Columns.Count - 1
            n가로 = drVAL(SUBS(m열폭자료, I * 3 + 1 + n오프셋, 3), True)
            FP외상매출.FpCust_S.Columns(I).Width = IIf(n가로 = 0, 50, n가로)
        Next
        n오프셋 = n오프셋 + FP외상매출.FpCust_S.Columns.Count * 3
        ' Skips the filler character and then the 20-character callback slot, so only the
        ' batch-list flag is read back.
        n오프셋 = n오프셋 + 1 '전화번호1에 대한 위치

        n오프셋 = n오프셋 + 20 '콜백 전화번호

        ck일괄발송목록.Checked = BooIF(SUBS(m열폭자료, n오프셋 + 1, 1) = "1", True, False)
        ' The schedule starts unticked on every load, so sends are immediate unless the user ticks
        ' it.
        dt예약일시.Checked = False
    End Sub
    ''' <summary>
    ''' Validates input, decides between long and split sending, confirms, filters links, checks the
    ''' send quota, then sends through F송신 and reports its result code.
    ''' </summary>
    Private Sub bt발송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt발송.Click

        ' Phone numbers shorter than seven characters are rejected before anything is sent.
        If tb휴대폰번호.Text.Length < 7 Then
            SIGN("수신처 전화번호를 확인바랍니다.", 1, "", True, False, True)
            tb휴대폰번호.Focus()
            Exit Sub
        End If

        If tb발신전화콜백.Text.Length < 7 Then
            SIGN("발신 전화번호를 확인바랍니다.", 1, "", True, False, True)
            tb발신전화콜백.Focus()
            Exit Sub
        End If

        If tb전달내용.Text = "" Then
            SIGN("메시지 내용을 입력바랍니다.", 1, "", True, False, True)
            tb전달내용.Focus()
            Exit Sub
        End If


        Dim LMS_ask메시지 As New LMS_ask
        LMS_ask메시지.is문자일괄발송 = False
        LMS_ask메시지.tb전달내용 = tb전달내용
        LMS_ask메시지.p전달내용 = F전달내용(tb수신처메모.Text, tb비고사항메모.Text, "", "", "")
        Dim n송신예상건수 As Integer
        ' The length is measured after the placeholders are filled; only texts over 90 prtLEN
        ' units open the LMS_ask dialog, which supplies both the mode and the expected count.
        If prtLEN(LMS_ask메시지.p전달내용) > 90 Then
            LMS_ask메시지.ShowDialog()
            LMS_ask리턴 = LMS_ask메시지.LMS_ask리턴값
            If LMS_ask리턴 = -1 Then Exit Sub
            n송신예상건수 = LMS_ask메시지.n송신예상건수
        Else
            LMS_ask리턴 = 2
            n송신예상건수 = 1
        End If

        If MsgBox(tb휴대폰번호.Text & " 을 전송할까요?  아니오(N)를 누르면 종료됩니다.", MsgBoxStyle.YesNo, _
                  "발송 예상건수 : " & n송신예상건수 & "건 입니다.") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim compStr As String
        compStr = tb전달내용.Text
        ' Checks the unfilled text; any "홈피 ", "http" or "www" blocks the send.
        If drAT("홈피 ", compStr, False) > 0 Or drAT("http", compStr, False) > 0 Or drAT("www", compStr, False) > 0 Then
            MsgBox("광고성 메일 또는 불법 스팸 메시지를 발송할 수 없습니다.", MsgBoxStyle.Critical, "시스템 메시지")
            Exit Sub
        End If

        ' The expected count is checked against the send allowance before any connection is
        ' opened.
        If Not F송신건수인증(n송신예상건수) Then
            Exit Sub
        End If
        Dim n결과 As Integer
        Dim str As String

        If dt예약일시.Checked Then
            ' For example, a value of 5 March 14:30 gives "yyyy-MM-dd HH:mm" text; F데이콤송신 itself
            ' binds dt예약일시.Value directly.
            str = Format(dt예약일시.Value, "yyyy-MM-dd HH:mm")
        Else
            str = ""
        End If

        SMSConn = New OleDb.OleDbConnection(config.SMSConnStr)
        LMSConn = New OleDb.OleDbConnection(config.LMSConnStr)
        Try
            SMSConn.Open()
            LMSConn.Open()

            n결과 = F송신(tb휴대폰번호.Text, tb수신처메모.Text, tb비고사항메모.Text, "", "", "", str)
        Finally
            SMSConn.Close()
            LMSConn.Close()
        End Try
        ' The code from F송신 is turned into a user message by SMS오류메시지.
        SIGN(SMS오류메시지(n결과), 1, "", True, False, True)
    End Sub
    ''' <summary>
    ''' Copies between the edit boxes and one grid row in either direction; column 1 is never
    ''' touched.
    ''' </summary>
    Public Sub F메시지처리(ByVal nRow As Integer, ByVal is저장 As Boolean)
        If is저장 Then
            Fp메시지S.Cells(nRow, 0).Text = tb휴대폰번호.Text

            Fp메시지S.Cells(nRow, 2).Text = tb수신처메모.Text '수신처 메모 = 색인자료
            Fp메시지S.Cells(nRow, 3).Text = tb비고사항메모.Text '비고사항
            Fp메시지S.Cells(nRow, 4).Text = tb전달내용.Text
        Else
            tb휴대폰번호.Text = Fp메시지S.Cells(nRow, 0).Text

            tb수신처메모.Text = Fp메시지S.Cells(nRow, 2).Text '수신처 메모 = 색인자료
            tb비고사항메모.Text = Fp메시지S.Cells(nRow, 3).Text '비고사항
            tb전달내용.Text = Fp메시지S.Cells(nRow, 4).Text
        End If
    End Sub
    ''' <summary>
    ''' Fills the five %…% placeholders in the message box; bt발송_Click uses the result to measure
    ''' length and estimate the send count.
    ''' </summary>
    Public Function F전달내용(ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As String
        Dim AddStr As String

        AddStr = tb전달내용.Text

        AddStr = STRT(AddStr, "%수신처%", c수신처메모)
        AddStr = STRT(AddStr, "%비고%", c비고사항메모)
        AddStr = STRT(AddStr, "%가변항목1%", c가변항목1)
        AddStr = STRT(AddStr, "%가변항목2%", c가변항목2)
        AddStr = STRT(AddStr, "%가변항목3%", c가변항목3)

        Return AddStr
    End Function
    ''' <summary>
    ''' Applies the same placeholder filling as F전달내용, then decides how the text will be delivered.
    ''' </summary>
    Public Function F송신쪼개기배열(ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As ArrayList
        Dim AddStr As String
        Dim alStr As ArrayList
        AddStr = tb전달내용.Text

        AddStr = STRT(AddStr, "%수신처%", c수신처메모)
        AddStr = STRT(AddStr, "%비고%", c비고사항메모)
        AddStr = STRT(AddStr, "%가변항목1%", c가변항목1)
        AddStr = STRT(AddStr, "%가변항목2%", c가변항목2)
        AddStr = STRT(AddStr, "%가변항목3%", c가변항목3)

        alStr = New ArrayList
        ' Only when the user chose long-message mode and the filled text is over 90 is it kept as
        ' one item; otherwise al한글쪼개기 splits it with a limit of 90.
        If LMS_ask리턴 = 1 AndAlso prtLEN(AddStr) > 90 Then
            alStr.Add(AddStr)
        Else
            alStr = al한글쪼개기(AddStr, 90)
        End If
        Return alStr

    End Function
    ''' <summary>
    ''' Sends each piece in order, routing pieces over 90 to LMS송신 and the rest to F데이콤송신, and
    ''' returns the code of the last piece attempted.
    ''' </summary>
    Public Function F송신(ByVal c전화번호 As String, ByVal c수신처메모 As String, ByVal c비고사항메모 As String, _
                       ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String, _
                       ByVal 예약발송일시 As String) As Integer
        Dim alStr As ArrayList

        Dim I, n오류 As Integer

        ' The number is passed through F전화번호체크 before any piece is sent.
        c전화번호 = F전화번호체크(c전화번호)

        alStr = F송신쪼개기배열(c수신처메모, c비고사항메모, c가변항목1, c가변항목2, c가변항목3)


        For I = 0 To alStr.Count - 1

            Dim AddStr As String = alStr(I)

            If prtLEN(AddStr) > 90 Then

                n오류 = LMS송신(c전화번호, AddStr, c수신처메모, c비고사항메모, False, 예약발송일시)
            Else
                n오류 = F데이콤송신(c전화번호, AddStr, c수신처메모, c비고사항메모, False, 예약발송일시)
            End If

            ' A -1 from either sender stops the remaining pieces, so a failed piece is never
            ' followed by later ones.
            If n오류 = -1 Then
                Exit For
            End If

        Next

        Return n오류

    End Function
    ''' <summary>
    ''' Inserts one short-message row into the data1 table, then records it and updates the send
    ''' counter.
    ''' </summary>
    Public Function F데이콤송신(ByVal c전화번호 As String, ByVal c전달내용 As String, ByVal c수신처메모 As String, ByVal c비고사항메모 As String, _
                           Optional ByVal is서비스센터 As Boolean = False, Optional ByVal 예약발송일시 As String = "") As Integer

        Dim n페이지 As Integer
        Dim str As String
        Dim comm As OleDb.OleDbCommand
        If SMSConn.State <> ConnectionState.Open Then '연결 안돼어 있을때
            SMSConn.Open()
        End If

        comm = SMSConn.CreateCommand

        ' OLE DB binds ? markers by position, so parameters are added in the same order as the
        ' column list, with bookingtime first when scheduled.
        If dt예약일시.Checked Then
            comm.Parameters.Add("bookingtime", OleDbType.DBTimeStamp)
        End If
        comm.Parameters.Add("TEL_PHONE", OleDbType.VarChar, 20)
        comm.Parameters.Add("CALLBACK", OleDbType.VarChar, 20)

        comm.Parameters.Add("MSG_ORG", OleDbType.VarChar, 160)
        comm.Parameters.Add("MSG_ARRAY", OleDbType.VarChar, 160)
        comm.Parameters.Add("MSG_SND", OleDbType.VarChar, 160)
        comm.Parameters.Add("MSG_RSV", OleDbType.VarChar, 160)
        comm.Parameters.Add("MSG_OUT", OleDbType.VarChar, 160)
        comm.Parameters.Add("MSG_MMS", OleDbType.VarChar, 160)
        comm.Parameters.Add("MSG_SMS", OleDbType.VarChar, 160)

        If dt예약일시.Checked Then
            comm.Parameters("bookingtime").Value = dt예약일시.Value
            str = "bookingtime,"
        Else
            str = ""
        End If
        comm.Parameters("TEL_PHONE").Value = c전화번호
        comm.Parameters("CALLBACK").Value = tb발신전화콜백.Text
        comm.Parameters("MSG_ORG").Value = c전달내용
        comm.Parameters("MSG_ARRAY").Value = c수신처메모
        comm.Parameters("MSG_SND").Value = c비고사항메모
        comm.Parameters("MSG_RSV").Value = ""
        comm.Parameters("MSG_OUT").Value = ""
        ' The MSG_MMS column carries config.xCPU.
        comm.Parameters("MSG_MMS").Value = config.xCPU
        comm.Parameters("MSG_SMS").Value = mCallback

        ' REGDATE is filled by the database's now(), not by a parameter.
        comm.CommandText = "INSERT INTO data1(" & str & "tel_phone,callBack,MSG_ORG,MSG_ARRAY,MSG_SND,MSG_RSV,MSG_OUT,MSG_MMS,MSG_SMS,REGDATE)" & _
        " VALUES (" & StrIF(dt예약일시.Checked, "?,", "") & "?," & _
        "?,?,?,?," & _
        "?,?,?,?,now())"


        Try
            comm.ExecuteNonQuery()
            Dim n아이디 As Integer
            ' LAST_INSERT_ID returns the id generated on this same connection by the insert just
            ' run.
            comm.CommandText = "SELECT LAST_INSERT_ID() from data1"
            n아이디 = comm.ExecuteScalar

            ' The SMS server's login id, the number and the recipient memo take the three last
            ' columns, bound in place of the data1 parameters.
            comm.CommandText = "INSERT INTO msg_part(업무, auto, msgid, 데이콤아이디, 전화번호, 수신처메모) VALUES('파일전송',Now()," & n아이디 & ",?,?,?)"
            comm.Parameters.Clear()
            comm.Parameters.AddWithValue("데이콤아이디", If(aSERVER아이디, ""))
            comm.Parameters.AddWithValue("전화번호", c전화번호)
            comm.Parameters.AddWithValue("수신처메모", c수신처메모)
            n페이지 = comm.ExecuteScalar
            ' The send counter is updated only for ordinary sends; if that update fails, -1 is
            ' returned and F송신 stops.
            If is서비스센터 = False Then
                If F송신건수갱신("SMS") = False Then
                    Return -1
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return -1
        End Try
        Return n페이지
    End Function
End Class
