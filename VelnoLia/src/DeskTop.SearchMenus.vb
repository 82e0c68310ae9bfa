Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Management
Imports System.Drawing
Imports System.Text

Partial Public Class DeskTop

    Inherits System.Windows.Forms.Form

    Private m최근검색메뉴 As New System.Collections.ArrayList

    Private Sub bt전표삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전표삭제.Click
        Call ctm최근내역삭제_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Typing does no search here; it only sets config.x서비스타이머_한번쉬기, and tb서비스내역 below does the
    ''' same.
    ''' </summary>
    Private Sub tb거래처검색_TextChanged(sender As Object, e As System.EventArgs) Handles tb거래처검색.TextChanged
        config.x서비스타이머_한번쉬기 = True
    End Sub

    Private Sub tb서비스내역_TextChanged(sender As Object, e As System.EventArgs) Handles tb서비스내역.TextChanged
        config.x서비스타이머_한번쉬기 = True
    End Sub

    ''' <summary>
    ''' The point (18, 0) is relative to the button, so the menu opens 18 pixels right of its left
    ''' edge.
    ''' </summary>
    Private Sub bt과거검색이력_Click(sender As Object, e As System.EventArgs) Handles bt과거검색이력.Click
        ct최근검색처.Show(bt과거검색이력, New Point(18, 0))
    End Sub

    ''' <summary>
    ''' One handler serves all twenty recent-search items, and the clicked item is told apart only
    ''' through sender.
    ''' </summary>
    Private Sub ctm_Click(sender As Object, e As System.EventArgs) _
    Handles _
        ctm최근검색1.Click, ctm최근검색2.Click, ctm최근검색3.Click, ctm최근검색4.Click, _
        ctm최근검색5.Click, ctm최근검색6.Click, ctm최근검색7.Click, ctm최근검색8.Click, _
        ctm최근검색9.Click, ctm최근검색10.Click, ctm최근검색11.Click, ctm최근검색12.Click, _
        ctm최근검색13.Click, ctm최근검색14.Click, ctm최근검색15.Click, ctm최근검색16.Click, _
        ctm최근검색17.Click, ctm최근검색18.Click, ctm최근검색19.Click, ctm최근검색20.Click

        '글자숫자 : 숫자( 6 ) + 구분자( "*" ) + 검색어

        Dim KEY거래처코드 As Integer = drVAL(sender.Tag, True) '입력된 거래처(KEY)

        ' A Tag that yields a code above zero goes straight to F거래처검색, and the search box is left as
        ' it is.
        If KEY거래처코드 > 0 Then
            Call F거래처검색(KEY거래처코드, "", "")
        Else

            '"숫자 * 검색어" 구성된 tag에서 숫자( 6 ) + 구분자( "*" ) 제거
            Me.tb거래처검색.Text = SUBS(sender.Text, 8, 10000000)

            ' Six digits plus "*" take seven characters, so text from position 8 is just the
            ' search word: "000123*Acme" puts "Acme" in the box, and F거래처검색 then gets 0.
            Call F거래처검색(0, "", "")

        End If

    End Sub

    ''' <summary>
    ''' Does nothing without the "V" permission, or when the same tag is already first, so repeated
    ''' searches for one customer don't fill the list.
    ''' </summary>
    Private Sub F최근검색추가(ByVal p거래처코드 As Integer, ByVal p거래처상호 As String)

        If 권한확인("V") = False Then Exit Sub

        ' Code 123 with name "Acme" becomes "000123*Acme", the form that ctm_Click later cuts
        ' apart.
        Dim StrTAG As String = STRZERO(p거래처코드, 6) & "*" & p거래처상호

        If ctm최근검색1.Text = StrTAG Then
            Exit Sub
        End If

        Dim nLoop As Integer
        ' Walking down from 19 copies each slot before it is overwritten; walking up would copy
        ' slot 0 into every slot. The old text of slot 19 is dropped, which caps the list at
        ' twenty.
        For nLoop = 19 To 1 Step -1
            m최근검색메뉴(nLoop).Text = m최근검색메뉴(nLoop - 1).Text
        Next

        ctm최근검색1.Text = StrTAG

        Dim sssTAG As String = ""
        ' All twenty texts, empty ones included, get a trailing "│", so the saved value always has
        ' twenty separators and keeps the slot order.
        For nLoop = 0 To 19
            sssTAG = sssTAG & m최근검색메뉴(nLoop).Text & "│"
        Next
        cfg("최근검색처", sssTAG)

    End Sub

    Private Sub bt팩스_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt팩스.Click

        ' The sender name and number from the fax settings are URL-encoded, so Korean text and
        ' symbols stay intact in the query string.
        Dim sT1 As String = cfg팩스("eorder관리", "담당자", "", "")
        Dim sT2 As String = cfg팩스("eorder관리", "번호", "", "")

        Dim strCommand As String = "http://127.0.0.1/xxx.php?보낸사람=" & Web.HttpUtility.UrlEncode(sT1) & "&보낸번호=" & Web.HttpUtility.UrlEncode(sT2)

        System.Diagnostics.Process.Start("iexplore", strCommand)

    End Sub

    Private Sub ctm스마트도장업로드_Click(sender As Object, e As System.EventArgs) Handles ctm스마트도장업로드.Click

        If 권한확인("V") = False Then Exit Sub

        ' The file dialog accepts only PNG files and starts in config.XDIR.
        Dim OFD As New OpenFileDialog()
        OFD.InitialDirectory = config.XDIR
        OFD.Filter = "스마트도장(*.png)|*.png"

        If OFD.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Dim ftp As New k_FTP

            ' The calls run in this order (setup, then the change into "거래처", then the upload), so
            ' the file is stored in that folder.
            ftp.drEOrder140624_TEST()
            ftp.ChangeDirectory("거래처")

            Try
                ftp.UploadFile(OFD.FileName)

            Catch ex As Exception
                ' On failure the cursor is reset before the message, because Exit Sub skips the
                ' reset below.
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(OFD.FileName & " 업로드를 실패하였습니다." & vbEnter & ex.Message)
                Exit Sub
            End Try

            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox("업로드 완료 : " & OFD.FileName)

        End If

    End Sub

    Private Sub ctmKicc2015테스트_Click(sender As Object, e As System.EventArgs) Handles ctmKicc2015테스트.Click

        ' The terminal DLL is downloaded before Kicc2015 opens. is테스트 is True, and ShowDialog
        ' blocks until the form closes.
        Call KiccDLL.카드단말기Dll다운로드()
        Dim myCardInfo As sCardInfo
        Dim myCardResult As sCardResult
        Dim CARD2015 As New Kicc2015()
        CARD2015.pCardInfo = myCardInfo
        CARD2015.pCardResult = myCardResult
        CARD2015.is테스트 = True
        CARD2015.ShowDialog()

    End Sub

    Private Sub ctm앱서버단순오류체크_Click(sender As Object, e As System.EventArgs) Handles ctm앱서버단순오류체크.Click
        Call F독립폼관리(New AppServer, "", False, False)
    End Sub

    Private Sub ctm전자충전카드결제테스트_Click(sender As Object, e As System.EventArgs) Handles ctm전자충전카드결제테스트.Click
        System.Diagnostics.Process.Start("iexplore", "http://eorder.example/ver20/card.ftp")
    End Sub

    Private Sub ctm전자충전카드결제테스트2_Click(sender As Object, e As System.EventArgs) Handles ctm전자충전카드결제테스트2.Click

        If 권한확인("V") = False Then Exit Sub

        ' Joins two VatUtil.sv공급자대체 values and config.xCPU with "│", then sends the Base64 of
        ' their UTF-8 bytes as the code value.
        Dim Str암호 As String = VatUtil.sv공급자대체("URL", "", "", False, 0) & "│" & VatUtil.sv공급자대체("CARDCROM", "", "", False, 0) & "│" & config.xCPU

        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(Str암호)
        Dim Str인코딩 As String = Convert.ToBase64String(bytes)

        System.Diagnostics.Process.Start("iexplore", "http://eorder.example/ver20/gojs.ftp?code=" & Web.HttpUtility.UrlEncode(Str인코딩))

    End Sub

    Private Sub ctmLGDCS_Click(sender As Object, e As System.EventArgs) Handles ctmLGDCS.Click

        ' Three DLLs are fetched, each with its own fixed number, before Desk통화관리창 opens; btDCS
        ' reuses this handler.
        Call MainUt.F유틸다운로드("PseCashDll.dll", 112234, False, "", False)
        Call MainUt.F유틸다운로드("dznetPhoneCash.dll", 19456, False, "", False)
        Call MainUt.F유틸다운로드("XDP15P.dll", 36864, False, "", False)
        Call F독립폼관리(New Desk통화관리창, "", False, False)

    End Sub

    Private Sub tm고객지원부_Tick(sender As Object, e As System.EventArgs) Handles tm고객지원부.Tick

        Dim clr As Drawing.Color

        clr = bt고객지원부.ForeColor

        ' Colours are compared through ToString, so any fore colour other than ControlText counts
        ' as lit and turns back to normal. Each tick toggles the state, so a running timer makes
        ' the button blink.
        If clr.ToString = System.Drawing.SystemColors.ControlText.ToString Then

            bt고객지원부.ForeColor = Color.White
            bt고객지원부.BackColor = Color.OrangeRed

        Else

            bt고객지원부.ForeColor = System.Drawing.SystemColors.ControlText
            bt고객지원부.BackColor = Color.White

        End If

    End Sub

    ''' <summary>
    ''' Uses the same blink as tm고객지원부_Tick, here applied to bt영업부.
    ''' </summary>
    Private Sub tm영업부_Tick(sender As Object, e As System.EventArgs) Handles tm영업부.Tick

        Dim clr As Drawing.Color

        clr = bt영업부.ForeColor

        If clr.ToString = System.Drawing.SystemColors.ControlText.ToString Then

            bt영업부.ForeColor = Color.White
            bt영업부.BackColor = Color.OrangeRed

        Else

            bt영업부.ForeColor = System.Drawing.SystemColors.ControlText
            bt영업부.BackColor = Color.White

        End If

    End Sub

    Private Sub bt입금확인_Click(sender As Object, e As System.EventArgs) Handles bt입금확인.Click

        Dim kalsang As String
        kalsang = MainUt.F순상호(Me.lb선택거래처.Text)

        ' Only a trimmed name of two or more characters replaces the account search name and
        ' clears the item filter; a shorter one leaves the earlier search fields in place for
        ' DeskTeltaDex.
        If kalsang.Trim.Length >= 2 Then
            config.OCommMsgBank.계좌검색열_상호 = kalsang
            config.OCommMsgBank.계좌검색열_품명 = ""
        End If

        Call F독립폼관리(New DeskTeltaDex, "", False, False)

    End Sub

    Private Sub btSync_Click(sender As Object, e As System.EventArgs) Handles btSync.Click

        If 권한확인("V") = True Then

            ' m선택거래처코드 must be nonzero, although the sync key is config.svCOMPNO rather than m선택거래처코드.
            If Me.m선택거래처코드 = 0 Then Exit Sub

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Dim AL거래처KEY As Object = New ArrayList
            AL거래처KEY.Add(config.svCOMPNO)

            Dim my데이터 As New OleDb.OleDbConnection(config.ConnStr)

            ' Covers today and the three days before it. The connection is passed unopened, and it
            ' is opened only afterwards for J계산서.
            Call VatUtil.P전자계산서SYNC(my데이터, DTOC(Today.AddDays(-3), False, 0), DTOC(Today, False, 0), AL거래처KEY, True)

            my데이터.Open()

            Call J계산서(my데이터)

            my데이터.Close()

            Me.Cursor = System.Windows.Forms.Cursors.Arrow

        End If

    End Sub

    Private Sub ck사업번호_CheckedChanged(sender As Object, e As System.EventArgs) Handles ck사업번호.CheckedChanged
        ' When m초기설정완료 is False, checkbox changes do nothing; otherwise 접수현황_가져오기 opens its own connection.
        If Not m초기설정완료 Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call 접수현황_가져오기(Nothing)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub btDCS_Click(sender As Object, e As System.EventArgs) Handles btDCS.Click

        Call ctmLGDCS_Click(sender, e)

    End Sub

    Private Sub bt교육_Click(sender As Object, e As System.EventArgs) Handles bt교육.Click
        Cursor = Cursors.WaitCursor
        ' Both training handlers open Desk교육관리 for m선택거래처코드 and differ only in the last argument: 25
        ' here, 30 below.
        Call F독립폼관리(New Desk교육관리(Me.m선택거래처코드, "", 25), "", False, False)
        Cursor = Cursors.Arrow

    End Sub

    Private Sub bt교육30일_Click(sender As Object, e As System.EventArgs) Handles ctm대구정기교육관리.Click
        Me.Cursor = Cursors.WaitCursor
        Call F독립폼관리(New Desk교육관리(Me.m선택거래처코드, "", 30), "", False, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm로그인화면테스트_Click(sender As Object, e As System.EventArgs) Handles ctm로그인화면테스트.Click

        Call F독립폼관리(New DeskLogInTest(), "", False, False)

    End Sub

    Private Sub ctm프로젝트관리개발부_Click(sender As Object, e As System.EventArgs) Handles ctm프로젝트관리개발부.Click

        ' m고정영업명 goes after "#" as Base64 of its UTF-8 bytes, so it travels as the page fragment; the
        ' three project items differ only in the page name.
        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(Me.m고정영업명)
        Dim Str인코딩 As String = Convert.ToBase64String(bytes)
        Dim sWebAddr As String = "http://dee.example/devmain.ftp#" & Str인코딩

        Process.Start("iexplore", sWebAddr)

    End Sub

    Private Sub ctm프로젝트관리고객지원부_Click(sender As Object, e As System.EventArgs) Handles ctm프로젝트관리고객지원부.Click

        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(Me.m고정영업명)
        Dim Str인코딩 As String = Convert.ToBase64String(bytes)
        Dim sWebAddr As String = "http://dee.example/csmain.ftp#" & Str인코딩

        Process.Start("iexplore", sWebAddr)

    End Sub

    Private Sub ctm프로젝트관리기술영업부_Click(sender As Object, e As System.EventArgs) Handles ctm프로젝트관리기술영업부.Click

        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(Me.m고정영업명)
        Dim Str인코딩 As String = Convert.ToBase64String(bytes)
        Dim sWebAddr As String = "http://dee.example/tsmain.ftp#" & Str인코딩

        Process.Start("iexplore", sWebAddr)

    End Sub

    Private Sub bt포인트_Click(sender As Object, e As System.EventArgs) Handles bt포인트.Click
        If Fp거래처S.RowCount = 0 Then Exit Sub

        Dim 현재행 As Integer = Fp거래처S.ActiveRowIndex
        ' m거래처열.pos finds the 거래처코드 column, and the code in the active row replaces m선택거래처코드 before 포인트관리
        ' opens modally for it.
        Me.m선택거래처코드 = Me.Fp거래처S.Cells(현재행, Me.m거래처열.pos("거래처코드", True, True)).Value

        Dim frm As New 포인트관리
        frm.Text = "포인트관리 - " & Me.lb선택거래처.Text & "계약현황표"
        frm.p거래처코드 = Me.m선택거래처코드
        frm.ShowDialog()

    End Sub

    Private Sub ctm신규거래처추가_Click(sender As Object, e As System.EventArgs) Handles ctm신규거래처추가.Click

        If 권한확인("V") = False Then Exit Sub

        Dim GUR As Object

        GUR = New GuraeGet("", 0, 0, 0)

        ' FormCall gets the search text twice. A result of zero or less skips the confirm step,
        ' but F거래처검색 still gets that number.
        Dim 거래처번호 As Integer = GUR.FormCall(Me.tb거래처검색.Text, Me.tb거래처검색.Text)

        If 거래처번호 > 0 Then

            GUR = MainUt.F거래처화면("", 거래처번호, 0, 0)
            GUR.IS신규추가모드 = False
            GUR.Confirm()

            ' OK saves the record and makes it m선택거래처코드. Any other result moves XBROW to that customer
            ' and returns without calling F거래처검색.
            If GUR.DialogResult = System.Windows.Forms.DialogResult.OK Then
                GUR.Save()
                Me.m선택거래처코드 = 거래처번호
            Else
                GUR = New XBROW("", True, "", "")
                GUR.바로전홈으로이동 = True
                GUR.F거래처코드찾아서이동(거래처번호)
                Exit Sub
            End If

        End If
        Call F거래처검색(거래처번호, "", "")

        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub

End Class
