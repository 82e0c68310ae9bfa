Partial Public Class GuraeGet
    Inherits System.Windows.Forms.Form

    Dim s작업 As String
    ''' <summary>
    ''' Used in tex as the customer number in the central-service query, so it must be set before
    ''' tex runs; as an Integer it goes into the query text as a plain number.
    ''' </summary>
    Dim n거래처코드 As Integer

    ''' <summary>
    ''' s작업 is the job text (e.g. "조회", "개인"), n거래처코드 the 코드 to load (0 for a new one), n멀티커넥션 the
    ''' al멀티커넥션 entry and n거래처구분 the 구분 index.
    ''' </summary>
    Public Sub New(ByVal p작업 As String, ByVal p코드 As Integer, ByVal p멀티 As Integer, ByVal p구분 As Integer)
        MyBase.New()
        InitializeComponent()
        s작업 = p작업 : n거래처코드 = p코드 : n멀티커넥션 = p멀티 : n거래처구분 = p구분
    End Sub

    ''' <summary>
    ''' Links the layout's field keys to this form's label buttons. It reads the stored "F021"
    ''' layout, or the default one, and expands it into a field table. It then loads the changed
    ''' labels and applies them to the matching buttons, composes the bank caption, and turns the
    ''' address buttons green when read메신저거래처 returns something.
    ''' </summary>
    Private Sub F필드명표시()

        ' Each entry is {button, key}. The key is compared with column 0 of the layout table, so
        ' it must match that column's text exactly, or the button is left unchanged.
        Dim ar As New ArrayList
        ar.Add(New Object() {bt이메일, "이메일"})
        ar.Add(New Object() {bt휴대폰, "휴대폰"})
        ar.Add(New Object() {bt구분, "구분"})
        ar.Add(New Object() {bt주소2, "상세주소"})
        ar.Add(New Object() {bt주민번호, "주민번호"})
        ar.Add(New Object() {bt팩스, "팩스"})
        ar.Add(New Object() {bt등록일, "등록일"})
        ar.Add(New Object() {btVAT입력, "VAT입력"})
        ar.Add(New Object() {bt외상적, "외상한도"})
        ar.Add(New Object() {bt외상황, "명세서출력시요금표시"})
        ar.Add(New Object() {bt부서, "부서"})
        ar.Add(New Object() {bt담당, "담당"})
        ar.Add(New Object() {bt통장명, "통장명"})
        ar.Add(New Object() {bt예금주, "예금주"})
        ar.Add(New Object() {bt계좌, "계좌번호"})
        ar.Add(New Object() {bt주소1, "주소"})
        ar.Add(New Object() {bt우편번호2, "상세우편번호"})
        ar.Add(New Object() {bt우편번호1, "우편번호"})
        ar.Add(New Object() {bt종목, "종목"})
        ar.Add(New Object() {bt전화2, "전화2"})
        ar.Add(New Object() {bt사업번호, "사업자번호"})
        ar.Add(New Object() {bt관리코드, "관리코드"})
        ar.Add(New Object() {bt업태, "업태"})
        ar.Add(New Object() {bt전화, "전화"})
        ar.Add(New Object() {bt대표자, "대표자"})
        ar.Add(New Object() {bt상호, "상호"})

        Dim arr As Array
        ' A two-dimensional table. Row 0, column 0 holds the default layout string and serves as
        ' the config key. Each later row ix supplies column 1 (the key), column 2 and column 4 for
        ' the field table.
        arr = FreeFormUtil.F021_거래처등록화면

        Dim msg As String = "F021"
        Dim FIELD_SET As String

        ' Reads the saved layout string for section "F021". The default is "" when nothing is
        ' stored.
        FIELD_SET = util.cfgRead(msg, arr(0, 0), "")
        ' Falls back to the default layout when MAINWORK is "0000" or the saved string's first two
        ' characters are not a non-zero number. An empty string gives Val 0, so nothing stored
        ' also means the default.
        If config.MAINWORK = "0000" Or Val(util.SUBS(FIELD_SET, 1, 2)) = 0 Then
            FIELD_SET = arr(0, 0)
        End If
        ' The first two characters give the field count, so a layout starting "03" yields three
        ' fields.
        Dim field_count As Integer = util.drVAL(util.SUBS(FIELD_SET, 1, 2), True)

        ' If CHK_FORM rejects the count or layout, the method ends here. The relabelling, the bank
        ' caption and the green highlighting are then all skipped as well.
        If FreeFormUtil.CHK_FORM(field_count, arr.GetUpperBound(0), FIELD_SET, "") = False Then Exit Sub

        ' This spread exists only to host fp유틸 and its field table; it is never added to the form.
        Dim fpux As New FarPoint.Win.Spread.FpSpread
        fpux.Sheets.Add(New FarPoint.Win.Spread.SheetView)
        Dim ux As New fp유틸(fpux)

        ' One row per layout field and five columns, 0 to 4, all filled by the loop below.
        ReDim ux.spFIELD(field_count - 1, 4)

        Dim nx As Integer
        Dim ix As Integer
        For nx = 1 To field_count
            ' The row index of field nx is the two characters starting at 4*nx-1. The slots are
            ' therefore four characters apart: positions 3, 7 and 11 for the first three fields,
            ' after the two-character count.
            ix = Val(util.SUBS(FIELD_SET, 4 * nx - 1, 2))
            ux.spFIELD(nx - 1, 0) = arr(ix, 1)
            ' The first field always gets an empty column 1. Later fields copy column 4 of their
            ' table row.
            If nx = 1 Then
                ux.spFIELD(nx - 1, 1) = ""
            Else
                ux.spFIELD(nx - 1, 1) = arr(ix, 4)
            End If
            ux.spFIELD(nx - 1, 2) = ""
            ux.spFIELD(nx - 1, 3) = arr(ix, 2)
            ' Column 4 keeps the table row shifted down by one, so index 05 is stored as 4.
            ux.spFIELD(nx - 1, 4) = ix - 1
        Next

        ' Fills spFIELD항목변경 for section "F021". The loop below reads it by the same row index as
        ' spFIELD.
        ux.F항목변경값불러오기(msg)

        ' For each button, scans the layout rows and stops at the first one whose key matches and
        ' whose changed value is non-empty. That value goes into the button's Text property, and
        ' the text turns blue. Because And does not short-circuit, both conditions are always
        ' evaluated.
        For i2 As Integer = 0 To ar.Count - 1
            For j2 As Integer = 0 To ux.spFIELD.GetUpperBound(0)
                If ux.spFIELD항목변경(j2) <> "" And ar(i2)(1) = ux.spFIELD(j2, 0) Then
                    ar(i2)(0).Text = ux.spFIELD항목변경(j2)
                    ar(i2)(0).ForeColor = Color.Blue
                    Exit For
                End If
            Next
        Next

        ' Joins three captions into one. With captions "A", "B" and "C" the result is "A@B/C". A
        ' second call would append again, so F필드명표시 must run once per form instance.
        bt통장명.Text = bt통장명.Text & "@" & bt예금주.Text & "/" & bt계좌.Text

        ' Any non-empty result from read메신저거래처 paints the postal code, address and mailing-address
        ' buttons white on green.
        If read메신저거래처("") <> "" Then
            bt우편번호1.ForeColor = Color.White : bt우편번호1.BackColor = Color.Green
            bt우편번호2.ForeColor = Color.White : bt우편번호2.BackColor = Color.Green
            bt주소1.ForeColor = Color.White : bt주소1.BackColor = Color.Green
            bt주소2.ForeColor = Color.White : bt주소2.BackColor = Color.Green
            bt디엠발송지.ForeColor = Color.White : bt디엠발송지.BackColor = Color.Green
        End If

    End Sub

    ''' <summary>
    ''' Administrator comparison panel. It does nothing unless is호스트OK is set and the job title is
    ''' one of the two checked. It then shows gb직원 and, if the central service has a record for
    ''' customer n거래처코드, fills the vip buttons and colours the ones that differ from the local text
    ''' boxes.
    ''' </summary>
    Private Sub tex()

        If Not config.is호스트OK Then Exit Sub

        If (config.xJIGWON = "시스템관리자" Or config.xJIGWON = "대표이사") Then
            gb직원.Visible = True

            ' Only the first returned row is used. With no rows the panel stays visible, but the
            ' vip buttons and the form height stay unchanged.
            Dim dt As DataTable = UtilWebService.QryHome("select * from RegNum where svcid = 1 And custno = " & n거래처코드, True)
            If dt.Rows.Count > 0 Then
                ' Grows the form to 673 so the panel fits; this happens only when a record was
                ' found.
                Me.Height = 673
                Dim da As String = util.NullToStr(dt.Rows(0).Item("regnum"))
                ' Reads everything after the first character of regnum as a number. The value is
                ' used only by the "일반[" fallback labels.
                Dim il As Integer = util.drVAL(util.SUBS(da, 2, 10000000), True)
                ' The first character picks the label. A and B mean the same in both branches. C
                ' gets its own label only when the fourth character is not "1"; otherwise it falls
                ' through to the numeric label.
                If util.SUBS(da, 4, 1) = "1" Then
                    Dim ft As String = util.drLEFT(da, 1)
                    If ft = "A" Then
                        da = "회원가입"
                    ElseIf ft = "B" Then
                        da = "영구라이센스"
                    Else
                        da = "일반[" & util.TRA(il, "", "N", -1, -1).Trim()
                    End If
                Else
                    Dim ft As String = util.drLEFT(da, 1)
                    If ft = "A" Then
                        da = "회원가입"
                    ElseIf ft = "B" Then
                        da = "영구라이센스"
                    ElseIf ft = "C" Then
                        da = "일반[소보철]"
                    Else
                        da = "일반[" & util.TRA(il, "", "N", -1, -1).Trim()
                    End If
                End If
                vip제품.Text = da
                ' The derived product label is compared with the local 관리코드 box. As in every check
                ' below, the comparison is an exact string match, so any difference in spacing or
                ' format also turns the button yellow.
                If vip제품.Text <> tb관리코드.Text Then vip제품.BackColor = Color.Yellow
                vip대표자.Text = util.NullToStr(dt.Rows(0).Item("CLINAME"))
                If vip대표자.Text <> tb대표.Text Then vip대표자.BackColor = Color.Yellow
                vip사업번호.Text = util.NullToStr(dt.Rows(0).Item("COMREGNO"))
                If vip사업번호.Text <> tb사업자번호.Text Then vip사업번호.BackColor = Color.Yellow
                vipDB.Text = util.NullToStr(dt.Rows(0).Item("SERVERNAME"))
                vipDB소스.Text = util.NullToStr(dt.Rows(0).Item("SERVERTYPE"))
                ' The update count and registration date only get a "[" prefix for display. They
                ' are not compared with any local value.
                vip업데이트.Text = "[" & util.NullToStr(dt.Rows(0).Item("UPDTCNT"))
                vip등록일.Text = "[" & util.NullToStr(dt.Rows(0).Item("REGDATE"))
                vip주소.Text = util.NullToStr(dt.Rows(0).Item("CLIADDR"))
                vip우편번호.Text = util.NullToStr(dt.Rows(0).Item("CLIPOSCOD"))
                If vip주소.Text <> tb주소1.Text Then vip주소.BackColor = Color.Yellow
                If vip우편번호.Text <> tb우편번호1.Text Then vip우편번호.BackColor = Color.Yellow
                vip팩스.Text = "[" & util.NullToStr(dt.Rows(0).Item("CLIFAX"))
                ' Compares the label text from its fourth character onward with the local fax box,
                ' not the whole label. The phone check below does the same.
                If util.SUBS(vip팩스.Text, 4, 10000000) <> tb팩스.Text Then vip팩스.BackColor = Color.Yellow
                vip종목.Text = util.NullToStr(dt.Rows(0).Item("CLIFLD1"))
                If vip종목.Text <> tb종목.Text Then vip종목.BackColor = Color.Yellow
                vip업태.Text = util.NullToStr(dt.Rows(0).Item("CLIFLD2"))
                If vip업태.Text <> tb업태.Text Then vip업태.BackColor = Color.Yellow
                vip전화.Text = "[" & util.NullToStr(dt.Rows(0).Item("CLIPHONE"))
                If util.SUBS(vip전화.Text, 4, 10000000) <> tb전화.Text Then vip전화.BackColor = Color.Yellow
                vip상호.Text = util.NullToStr(dt.Rows(0).Item("CLINAMEKR"))
                If vip상호.Text <> tb상호.Text Then vip상호.BackColor = Color.Yellow
                vip휴대폰.Text = util.NullToStr(dt.Rows(0).Item("USERHP"))
                If vip휴대폰.Text <> tb휴대폰.Text Then vip휴대폰.BackColor = Color.Yellow
                vip이메일.Text = util.NullToStr(dt.Rows(0).Item("EMAIL"))
                If vip이메일.Text <> tb이메일.Text Then vip이메일.BackColor = Color.Yellow
                vip버전.Text = util.NullToStr(dt.Rows(0).Item("VERSION"))
                ' A version equal to config.VER_NO is replaced by "현재버전" with the default colour.
                ' Any other version stays as received and is painted red. Colours are never reset,
                ' so a repeated call keeps earlier highlights.
                If config.VER_NO = util.NullToStr(dt.Rows(0).Item("VERSION")) Then
                    vip버전.Text = "현재버전"
                Else
                    vip버전.BackColor = Color.Red
                End If
            End If
        End If

    End Sub

End Class
