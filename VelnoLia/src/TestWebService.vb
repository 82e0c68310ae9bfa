''' <summary>
''' A test form that keeps web-service login fields and test SQL in two config entries, gets an
''' access key from an order service, and sends customer and item register, modify and delete
''' requests plus a service check to a shop service. Load restores the fields from fixed-width
''' config strings and FormClosing writes them back in the same layout, so the widths in both
''' handlers must stay matched. Each request handler uses the key in tb접속키, shows a wait cursor,
''' reports exceptions in a message box and restores the arrow cursor in Finally.
''' </summary>
Public Class TestWebService

    Private Sub TestWebService_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The first three values are upper-cased and passed through ASPACE at width 20, and the
        ' key goes last with no width so it can be any length. Load reads them back from columns
        ' 1, 21, 41 and 61. The password is upper-cased too, so it reloads that way.
        cfg("WEBSERVICETEST", ASPACE(tbWEBID.Text.ToUpper, 20) & _
                            ASPACE(tb아이디.Text.ToUpper, 20) & _
                            ASPACE(tb패스워드.Text.ToUpper, 20) & _
                            tb접속키.Text)
        ' The management code takes the first 20 columns and the SQL text follows, matching the
        ' offsets 1 and 21 used in Load.
        cfg("WEBSERVICETEST1", ASPACE(tb거래처관리코드.Text.ToUpper, 20) & tb거래처등록SQL.Text)
    End Sub

    Private Sub TestWebService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Then branch is empty on purpose: gb직원용 stays visible only when xJIGWON명 is "63" or
        ' "60" and DTOC4 of x가상시계 is not past KEYLIMIT.
        If (xJIGWON명 = "63" Or xJIGWON명 = "60") And DTOC4(x가상시계, False) <= KEYLIMIT Then
        Else
            gb직원용.Visible = False
        End If

        ' Slices mirror the closing handler's layout, and Trim strips the padding that ASPACE
        ' added; the huge length means "rest of the string".
        Dim wrrt접속 As String = cfgRead("WEBSERVICETEST", "", "")
        tbWEBID.Text = SUBS(wrrt접속, 1, 20).Trim
        tb아이디.Text = SUBS(wrrt접속, 21, 20).Trim
        tb패스워드.Text = SUBS(wrrt접속, 41, 20).Trim
        tb접속키.Text = SUBS(wrrt접속, 61, 10000000).Trim

        wrrt접속 = cfgRead("WEBSERVICETEST1", "", "")
        tb거래처관리코드.Text = SUBS(wrrt접속, 1, 20).Trim
        tb거래처등록SQL.Text = SUBS(wrrt접속, 21, 10000000).Trim

    End Sub

    Private Sub bt접속키요청_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt접속키요청.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim 접속키요청 As New peltefen1443_80_WS_EOrder.WS_EOrder
            ' The returned key overwrites tb접속키, which every shop request below sends as its first
            ' argument.
            tb접속키.Text = 접속키요청.LoginStr(tbWEBID.Text.Trim, tb아이디.Text.Trim, tb패스워드.Text.Trim)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub bt거래처등록SQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처등록SQL.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Ksql As New peltefen80_1443_WS_shop.WS_Shop
            ' Text is turned into bytes with the system default code page before Base64, so
            ' non-ASCII SQL depends on that code page.
            Dim encData As Byte() = System.Text.Encoding.Default.GetBytes(tb거래처등록SQL.Text)
            Dim 인코딩SQL As String = Convert.ToBase64String(encData)
            ' "KR" is passed by the register buttons, "RE" by the modify buttons and "DE" by the
            ' delete buttons.
            lb거래처처리결과.Text = Ksql.SqlExcute(tb접속키.Text, "KR", "거래처", tb거래처관리코드.Text, 인코딩SQL)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub bt거래처수정SQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처수정SQL.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Ksql As New peltefen80_1443_WS_shop.WS_Shop
            ' Modify sends the same text box as register; only the "RE" code differs.
            Dim encData As Byte() = System.Text.Encoding.Default.GetBytes(tb거래처등록SQL.Text)
            Dim 인코딩SQL As String = Convert.ToBase64String(encData)
            lb거래처처리결과.Text = Ksql.SqlExcute(tb접속키.Text, "RE", "거래처", tb거래처관리코드.Text, 인코딩SQL)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub bt거래처삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처삭제.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Ksql As New peltefen80_1443_WS_shop.WS_Shop
            ' Delete sends no SQL, so the management code alone names the record.
            lb거래처처리결과.Text = Ksql.SqlExcute(tb접속키.Text, "DE", "거래처", tb거래처관리코드.Text, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub bt품목삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목삭제.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Ksql As New peltefen80_1443_WS_shop.WS_Shop
            lb품목처리결과.Text = Ksql.SqlExcute(tb접속키.Text, "DE", "품목", tb품목관리코드.Text, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    Private Sub bt품목등록SQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목등록SQL.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Ksql As New peltefen80_1443_WS_shop.WS_Shop
            ' Same encoding as the customer handlers, applied to the item SQL box.
            Dim encData As Byte() = System.Text.Encoding.Default.GetBytes(tb품목등록SQL.Text)
            Dim 인코딩SQL As String = Convert.ToBase64String(encData)

            lb품목처리결과.Text = Ksql.SqlExcute(tb접속키.Text, "KR", "품목", tb품목관리코드.Text, 인코딩SQL)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub bt품목수정SQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목수정SQL.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Ksql As New peltefen80_1443_WS_shop.WS_Shop
            ' Like the customer modify, this reuses the register SQL box.
            Dim encData As Byte() = System.Text.Encoding.Default.GetBytes(tb품목등록SQL.Text)
            Dim 인코딩SQL As String = Convert.ToBase64String(encData)
            lb품목처리결과.Text = Ksql.SqlExcute(tb접속키.Text, "RE", "품목", tb품목관리코드.Text, 인코딩SQL)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    Private Sub bt검색법도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색법도움말.Click
        ' The help form is shown modeless, so this form stays usable.
        Dim 도움말창 As New QNAhelp
        도움말창.url = UtilWebService.url_Help(2621)
        도움말창.Show()
    End Sub

    Private Sub bt서비스체크_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt서비스체크.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Ksql As New peltefen80_1443_WS_shop.WS_Shop
            ' CheckService needs only the access key, so it can test a key before any SQL is sent.
            lb서비스체크.Text = Ksql.CheckService(tb접속키.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub
End Class
