' Handles the desktop form's tool menu and button clicks. Most of them open a separate window
' through util.F독립폼관리 or show a popup menu next to a button. The copy handler reads the active
' grid row's PUSERG record, creates a new customer, copies the columns into it, saves it and opens
' the editor dialog. The order handler reads the same record and starts a browser with
' Base64-encoded fields in the query. Handlers share the grid Fp거래처S, the label lb선택거래처 and
' m선택거래처코드.
Imports System.Net
Imports System.Web
Imports System.Text
Imports System.Data.OleDb
Imports System.Collections.Specialized

Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form
#Region "Windows Form 디자이너에 의해 생성된 코드"
#End Region

    ''' <summary>
    ''' Copies the active customer into a new record created from the search box text, then lets the
    ''' user edit it. Cancelling the editor hands the new key to DeskPop.XBROW.DB_새로등록 and leaves
    ''' without searching.
    ''' </summary>
    Private Sub ctm기존거래처복사_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctm기존거래처복사.Click
        If Fp거래처S.RowCount = 0 Then Exit Sub
        Dim d5 As OleDbDataAdapter
        Dim d6 As OleDbCommandBuilder
        Dim d7 As OleDbConnection
        Dim d8 As Object
        Dim rt거래처 As DataTable
        Dim rt거래처2 As DataTable
        Dim i As Integer
        Dim iCuid As Integer
        Dim ipos As Integer
        With Me

            ipos = Fp거래처S.ActiveRowIndex
            ' The CUID column is found through m거래처열.pos, so the copy works whatever the grid's
            ' column order.
            iCuid = Fp거래처S.Cells(ipos, m거래처열.pos("CUID", True, True)).Value
            .Cursor = Cursors.WaitCursor
            d7 = New OleDbConnection(config.ConnStr)
            d5 = New OleDbDataAdapter("SELECT * FROM PUSERG WHERE CUID = " & iCuid, d7)
            d6 = New OleDbCommandBuilder(d5)
            rt거래처2 = New DataTable
            d5.Fill(rt거래처2)

            d8 = New DeskRengine.GuraeGet("PUSERG", 0, 0, 0)

            ' Get거래처생성 returns the new key. A value of 0 or less skips the copy and the dialog,
            ' and the final search still runs with that value.
            iCuid = d8.Get거래처생성(tb거래처검색.Text)

            If iCuid > 0 Then
                d5 = New OleDbDataAdapter("SELECT * FROM PUSERG WHERE CUID = " & iCuid, d7)
                d6 = New OleDbCommandBuilder(d5)
                rt거래처 = New DataTable
                d5.Fill(rt거래처)

                ' Both tables come from SELECT * on PUSERG, so columns match by index. The loop
                ' starts at 1, so column 0 is never copied. cuid keeps the new key and dreg gets
                ' today's date through util.DTOC4.
                For i = 1 To rt거래처2.Columns.Count - 1
                    Select Case rt거래처2.Columns(i).ColumnName.ToLower
                        Case "cuid"
                        Case "dreg"
                            rt거래처.Rows(0)(i) = util.DTOC4(Today, False)
                        Case Else
                            rt거래처.Rows(0)(i) = rt거래처2.Rows(0)(i)
                    End Select
                Next

                ' LGustwid is blanked so the new record does not carry the source's value.
                rt거래처.Rows(0)("LGustwid") = ""
                ' d5 now points at the new record's query, and the command builder d6 created for
                ' it supplies the UPDATE command.
                d5.Update(rt거래처)

                d8 = MainUt.F거래처화면("PUSERG", iCuid, 0, 0)
                d8.b자동실행 = False
                d8.ShowDialog()
                ' On OK the edits are applied and the new key becomes the selected customer before
                ' the search.
                If d8.DialogResult = DialogResult.OK Then
                    d8.F거래처적용()
                    m선택거래처코드 = iCuid
                Else
                    d8 = New DeskPop.XBROW("PCUST", True, "", "")
                    d8.bPOP = True
                    d8.DB_새로등록(iCuid)
                    ' The cursor is reset here because this path exits before the reset at the
                    ' end.
                    .Cursor = Cursors.Arrow
                    Exit Sub
                End If

            End If

            ' Searches by key so the grid moves to the new (or unchanged) customer.
            F거래처검색(iCuid, "", "")

            .Cursor = Cursors.Arrow

        End With
    End Sub

    ''' <summary>
    ''' The menu runs only the two-parameter test.
    ''' </summary>
    Private Sub ctmPOST방식테스트_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctmPOST방식테스트.Click
        POST방식테스트2()
    End Sub

    ''' <summary>
    ''' Sends three URL-encoded values as a form POST with WebClient.UploadValues and decodes the
    ''' reply bytes as UTF-8. Any exception is shown in a message box.
    ''' </summary>
    Private Sub POST방식테스트1()
        Dim a, b, c As String
        Dim url As String = "http://www.order-desk.example/test/PostTest1.do"
        c = HttpUtility.UrlEncode("테스트값1")
        b = HttpUtility.UrlEncode("테스트값2")
        a = HttpUtility.UrlEncode("테스트값3")
        Using wc As New WebClient
            Dim reqparm As New NameValueCollection
            reqparm.Add("param1", c)
            reqparm.Add("param2", b)
            reqparm.Add("param3", a)
            Try
                Dim 결과 As String
                Dim enc As UTF8Encoding
                Dim 응답 As Object
                Dim resp As Object = wc.UploadValues(url, "POST", reqparm)
                enc = New UTF8Encoding
                응답 = enc.GetString(resp)
                결과 = ""
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Same as POST방식테스트1 with two values.
    ''' </summary>
    Private Sub POST방식테스트2()
        Dim a, b As String
        Dim url As String = "http://www.order-desk.example/test/PostTest2.do"
        b = HttpUtility.UrlEncode("테스트값1")
        a = HttpUtility.UrlEncode("테스트값2")
        Using wc As New WebClient
            Dim reqparm As New NameValueCollection
            reqparm.Add("param1", b)
            reqparm.Add("param2", a)
            Try
                Dim 결과 As String
                Dim enc As UTF8Encoding
                Dim 응답 As Object
                Dim resp As Object = wc.UploadValues(url, "POST", reqparm)
                enc = New UTF8Encoding
                응답 = enc.GetString(resp)
                결과 = ""
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub ctmDB등록_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctmDB등록.Click
        Me.Cursor = Cursors.WaitCursor
        ' The window is given the selected customer key, which can be 0 when none is selected.
        util.F독립폼관리(New DB등록(m선택거래처코드), "", False, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm웹서비스key디코딩_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctm웹서비스key디코딩.Click
        Me.Cursor = Cursors.WaitCursor
        util.F독립폼관리(New DeskWebServiceDecode, "", False, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm클라우드백업관리_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctm클라우드백업관리.Click
        Me.Cursor = Cursors.WaitCursor
        ' The backup window receives the selected customer label text, not a key.
        util.F독립폼관리(New Desk클라우드백업(lb선택거래처.Text), "", False, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm타이머_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctm타이머.Click
        util.F독립폼관리(New 타이머, "", False, False)
    End Sub

    Private Sub bt연수_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles bt연수.Click
        util.F독립폼관리(New 연수원, "", False, False)
    End Sub
    Private Sub ctmLGDCS복사창_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctmLGDCS복사창.Click
        util.F독립폼관리(New Desk통화복사, "", False, False)
    End Sub

    Private Sub ctm통화량분포_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctm통화량분포.Click
        util.F독립폼관리(New DeskCallTraffic, "", False, False)
    End Sub

    Private Sub ctm로그인화면선택기_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctm로그인화면선택기.Click
        util.F독립폼관리(New DeskLoginSelector, "", False, False)
    End Sub

    Private Sub ctm클라우드백업관리통합_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctm클라우드백업관리통합.Click
        Me.Cursor = Cursors.WaitCursor
        util.F독립폼관리(New Desk클라우드백업통합(lb선택거래처.Text), "", False, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctmQnA전체_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctmQnA전체.Click
        F전체QnA보기(보낸이, 이벤트정보)
    End Sub

    Private Sub ctmQnA선택거래처_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctmQnA선택거래처.Click
        Dim gf선택거래처순번 As String

        ' F순상호 reduces the label text to the search value. Fewer than two characters after
        ' trimming is treated as no customer selected.
        gf선택거래처순번 = MainUt.F순상호(lb선택거래처.Text)

        If gf선택거래처순번.Trim.Length < 2 Then
            MsgBox("거래처를 먼저 선택해주세요.")
            Exit Sub
        End If

        util.SIGN(gf선택거래처순번, 1D, "메신저", False, False, True)

        ' DoEvents lets the SIGN notice paint before the wait cursor and window creation.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        ' The shared close flag is cleared before the helper window opens.
        config.is보조메신저_창닫기 = False

        Dim d As Desk서비스메신저
        d = New Desk서비스메신저
        d.is보조창모드 = True
        ' The messenger opens in helper mode with search mode -2 and the search box prefilled.
        ' Show is non-modal, so this handler returns at once.
        d.p초기검색모드 = -2

        d.tb검색.Text = gf선택거래처순번
        d.Show()
        d.Focus()

        d.Cursor = Cursors.Arrow
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt메신저_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles bt메신저.Click
        ' The popup opens at the button's top-right corner, next to it.
        ctQnA팝업.Show(bt메신저, New Drawing.Point(bt메신저.Size.Width, 0))
    End Sub

    Private Sub bt주문_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles bt주문.Click
        ct주문보조메뉴.Show(bt주문, New Drawing.Point(bt주문.Size.Width, 0))
    End Sub

    ''' <summary>
    ''' Opens the order page in the browser with the active customer's name, service, key and term
    ''' fields.
    ''' </summary>
    Private Sub ctm신규용지주문작성_Click(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs) Handles ctm신규용지주문작성.Click
        If Fp거래처S.RowCount = 0 Then Exit Sub
        Dim d5 As OleDbDataAdapter
        Dim Bytes() As Byte
        Dim Bytes2() As Byte
        Dim Bytes3() As Byte
        Dim Bytes4() As Byte
        Dim d9 As OleDbConnection
        Dim a As String
        Dim b As String
        Dim c As String
        Dim d As String
        Dim xr As DataTable

        Dim ipos As Integer

        ipos = Fp거래처S.ActiveRowIndex
        ' Reading the key also updates m선택거래처코드 as a side effect.
        m선택거래처코드 = Fp거래처S.Cells(ipos, m거래처열.pos("cuid", True, True)).Value

        d9 = New OleDbConnection(config.ConnStr)

        d5 = New OleDbDataAdapter("SELECT * FROM PUSERG WHERE CUID = " & m선택거래처코드, d9)
        xr = New DataTable
        d5.Fill(xr)

        ' With no matching PUSERG row, nothing is opened.
        If xr.Rows.Count = 0 Then Exit Sub

        Dim arg As String = "http://www.order-desk.example/common/FordmLgd.do?dummy=1"

        With xr.Rows(0)
            a = .Item("Cname") & " " & .Item("G1_businame") & "<" & config.xID
            ' b joins the name, business name and use, the five LSacuid fields and config.short버전.
            b = .Item("Cname") & " " & .Item("G1_businame") & "<" & .Item("G1_busiyong") & ">" & .Item("LSacuid") & ", " & .Item("LSacuid1") & ", " & .Item("LSacuid2") & ", " & .Item("LSacuid3") & ", " & .Item("LSacuid4") & "-" & config.short버전
            c = .Item("LGPw")
            d = .Item("LGPwUse") & "-" & .Item("LGPwSdate") & "~" & .Item("LGPwEdate")

            ' Each field is UTF-8 encoded, Base64 encoded, then URL-encoded, because Base64 can
            ' contain + / and =. Example: "ab" becomes "YWI=" and then "YWI%3d".
            Bytes = System.Text.Encoding.UTF8.GetBytes(a)
            Dim 거래처명 As String = Convert.ToBase64String(Bytes)
            Bytes2 = System.Text.Encoding.UTF8.GetBytes(b)
            Dim 서비스신청 As String = Convert.ToBase64String(Bytes2)
            Bytes3 = System.Text.Encoding.UTF8.GetBytes(c)
            Dim key As String = Convert.ToBase64String(Bytes3)
            Bytes4 = System.Text.Encoding.UTF8.GetBytes(d)
            Dim term As String = Convert.ToBase64String(Bytes4)

            Dim 브라우저 As String = "iexplore.exe"
            Process.Start(브라우저, arg & _
                           "&dunguid=" & HttpUtility.UrlEncode(거래처명) & _
                           "&dunaddr=" & HttpUtility.UrlEncode(서비스신청) & _
                           "&k1=" & HttpUtility.UrlEncode(key) & _
                           "&k2=" & HttpUtility.UrlEncode(term))
        End With
    End Sub

End Class
