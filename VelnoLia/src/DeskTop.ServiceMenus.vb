Imports System.Data.OleDb

Partial Public Class DeskTop
    Inherits Form

    ''' <summary>
    ''' Builds the launch arguments from the active row: it joins 개통 to 계약 on 개통.계약번호 = 계약.ID, uses
    ''' only the first matching row, builds four ^-separated strings from it and passes them to
    ''' ktds.exe as one argument.
    ''' </summary>
    Private Sub ctm신규전자충전작성_Click(sender As Object, e As EventArgs) Handles ctm신규전자충전작성.Click

        ' An empty grid exits before ActiveRowIndex is read, so nothing is queried or launched.
        If Fp거래처S.RowCount = 0 Then Exit Sub
        Dim dkrow = Fp거래처S.ActiveRowIndex

        ' The value is read from the column that m거래처열.pos resolves for the receipt-number field and
        ' is converted implicitly to Integer when it is stored in m선택거래처코드, which the quote handler
        ' also overwrites.
        m선택거래처코드 = Fp거래처S.Cells(dkrow, m거래처열.pos(EiInter.접수번호, True, True)).Value

        Dim tbTemp1 As DataTable = New DataTable
        Dim oleConn As New OleDbConnection(config.ConnStr)

        Dim sql As String = "SELECT 개통.*, 계약.* " &
                "FROM 개통, 계약 " &
                "where 개통.계약번호 = 계약.ID and 개통.접수번호=" & m선택거래처코드
        Dim da As New OleDbDataAdapter(sql, oleConn)
        da.Fill(tbTemp1)

        ' When no contract row matches, the method exits silently and no process is started.
        If tbTemp1.Rows.Count = 0 Then Exit Sub
        Dim drow As DataRow = tbTemp1.Rows(0)

        Dim xmlFooter As String =
            "</RequestHederType><IPType></IPType><DataType/>
        </InBofxml>"

        ' For example, 대리점 "A" and ID 7 give "A((7))" followed by config.xID.
        Dim xml헤더 As String = drow("대리점") & "((" & drow("ID") & "))" & config.xID

        ' Fields are appended as ^key=value pairs after the ID, shop and code prefix, and
        ' config.short버전 always comes last.
        Dim xml360 As String = drow("ID") & ":" & drow("대리점") & "[" & drow("판매점코드") & "]^준비서류배달_종업_수령자명=" & drow("고객성명") &
"^준비서류배달_종업_신분증=" & drow("주민번호") & "^준비서류배달_종업_기타연락처=" & drow("확인연락처") &
"^준비서류배달_종업_현장별칭=" & drow("통신사") & " " & drow("요금제") &
"^준비서류배달_종업_버전=" & config.short버전

        Dim xml주소 As String = drow("확인주소").ToString()

        Dim xml서식 As String = drow("서식지") & "^준비서류배달_종업_할인코드=" & drow("할인코드") & "^준비서류배달_종업_개통번호=" & drow("개통번호")

        ' Each segment is UTF-8 then Base64 encoded on its own, so Korean text and any ^ inside a
        ' value reach the command line as ASCII that cannot split the outer ^-separated pairs.
        Dim Base64_guci As Byte() = System.Text.Encoding.UTF8.GetBytes(xml헤더)
        Dim Base64_guci1 As String = Convert.ToBase64String(Base64_guci)

        Dim Base64_KTF3G As Byte() = System.Text.Encoding.UTF8.GetBytes(xml360)
        Dim Base64_KTF3G1 As String = Convert.ToBase64String(Base64_KTF3G)

        Dim Base64_주소 As Byte() = System.Text.Encoding.UTF8.GetBytes(xml주소)
        Dim Base64_주소1 As String = Convert.ToBase64String(Base64_주소)

        Dim Base64_서식 As Byte() = System.Text.Encoding.UTF8.GetBytes(xml서식)
        Dim Base64_서식1 As String = Convert.ToBase64String(Base64_서식)

        ' The argument starts with the xmlFooter literal, and each encoded segment then follows
        ' its own key.
        System.Diagnostics.Process.Start(config.XDIR & "ktds.exe", xmlFooter & "CORPMANSATNAME=" & Base64_guci1 & "^준비서류배달_종업_점명=" & Base64_KTF3G1 & "^준비서류배달_종업_현장주소=" & Base64_주소1 & "^준비서류배달_종업_상품_종류=" & Base64_서식1)

        drow = Nothing

    End Sub

    Private Sub ctmKTPC폰관리페이지_Click(sender As Object, e As EventArgs) Handles ctmKTPC폰관리페이지.Click


        Dim bu As Boolean
        ' The helper is fetched into config.XDIR before it is started from that same path.
        MainUt.F유틸다운로드(config.XDIR & "ktPChelp.exe", 63824, bu, "", False)
        System.Diagnostics.Process.Start(config.XDIR & "ktPChelp.exe", "/visible")


    End Sub

    Private Sub ctmKTCID테스트2018_Click(sender As Object, e As EventArgs) Handles ctmKTCID테스트2018.Click
        util.F독립폼관리(New KTOpenAPIVBSample, "", False, False)
    End Sub

    Private Sub bt견적_Click(sender As Object, e As EventArgs) Handles bt견적.Click

        If Fp거래처S.RowCount = 0 Then Exit Sub

        Dim frmTemp As Form

        Dim dkrow = Fp거래처S.ActiveRowIndex

        m선택거래처코드 = Fp거래처S.Cells(dkrow, m거래처열.pos(EiInter.접수번호, True, True)).Value
        ' An already open quote sheet is reused and is only constructed with 6 and the receipt
        ' number when none is found.
        frmTemp = menuGO.F폼존재("TIOSHEET", "TIOSHEET" & ILUTIL.aComKind원본(5) & "]")
        If frmTemp Is Nothing Then frmTemp = New TIOSHEET(6, m선택거래처코드)

        ' The form is made an MDI child of the main form only when the XVIPDB setting reads 0.
        If util.cfg숫자("XVIPDB", "0", "") = 0 Then frmTemp.MdiParent = config.n메인폼

        frmTemp.Show()
        frmTemp.WindowState = FormWindowState.Normal
        frmTemp.Focus()

        Exit Sub

    End Sub


    Private Sub ctm클라우드이미지관리_Click(sender As Object, e As EventArgs) Handles ctm클라우드이미지관리.Click

        ' Exits unless the .NET 4.6 check passes.
        If C닷넷버전.닷넷46이상체크() = False Then Exit Sub

        ' These downloads run before the row check, so they still happen when the grid is empty.
        MainUt.F유틸다운로드(config.XDIR & "Msxml2.dll", 111, False, "", False)
        MainUt.F유틸다운로드(config.XDIR & "BGDESK.EXE", 1190000, False, "", False)

        If Fp거래처S.RowCount = 0 Then Exit Sub

        Dim drow = Fp거래처S.ActiveRowIndex
        Dim 지점 As String = Fp거래처S.Cells(drow, m거래처열.pos(EiInter.사무소, True, True)).Text

        ' The whole argument is passed through FEncry.F암호걸기 before launch, and it carries
        ' config.xID and the row's office text.
        System.Diagnostics.Process.Start(config.XDIR & "BGDESK.EXE", FEncry.F암호걸기("image" & config.xID & "^대리점^" & 지점, False))

    End Sub

    Private Sub ctm홈피이벤트관리_Click(sender As Object, e As EventArgs) Handles ctm홈피이벤트관리.Click
        util.F독립폼관리(New J_HPevent, "", False, False)
    End Sub

    Private Sub ctm매출집계표_Click(sender As Object, e As EventArgs) Handles ctm매출집계표.Click
        util.F독립폼관리(New vb매출집계표ForVip, "", False, False)
    End Sub

    Private Sub ctm알디스리스트_Click(sender As Object, e As EventArgs) Handles ctm알디스리스트.Click
        util.F독립폼관리(New J_LandefenSaupCnt, "", False, False)
    End Sub

    Private Sub bt일정_Click(sender As Object, e As EventArgs) Handles bt일정.Click
        ' Text that is empty or only whitespace shows the message and opens no schedule.
        If tb서비스내역.Text.Trim = "" Then
            MsgBox("소재지를 먼저 확인하세요")
            Exit Sub
        End If
        util.F독립폼관리(New Schedule, "", False, False)
        ' The service text is stored in config after the schedule form has been opened.
        config.x직원기록창_일정관리연동 = tb서비스내역.Text
    End Sub


End Class
