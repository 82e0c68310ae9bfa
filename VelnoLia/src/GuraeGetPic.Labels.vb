Partial Public Class GuraeGetPic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relabels the field-label buttons from the user's per-form field settings. It reads the
    ''' layout from configuration, or falls back to the default layout when none is usable, and
    ''' validates it. It then builds a field table in fp유틸, loads the user's renamed captions, and
    ''' copies each non-empty caption onto the button whose paired field name matches.
    ''' </summary>
    Private Sub F필드명표시()
        ' Each entry is a two-element array: the button at index 0 and, at index 1, the field name
        ' compared against column 0 of spFIELD.
        Dim labelButtons As New ArrayList
        Dim formTitle, formKey As String
        Dim spUtil As fp유틸
        Dim spread As FarPoint.Win.Spread.FpSpread
        Dim fieldIndex, rowIndex As Integer
        Dim formDef As Array
        Dim fieldCount As Integer
        Dim formData(,) As Object
        Dim layout As String

        labelButtons.Add(New Object() {bt이메일, ""})
        labelButtons.Add(New Object() {bt휴대폰, ""})
        labelButtons.Add(New Object() {bt구분, ""})
        labelButtons.Add(New Object() {bt주소2, ""})
        labelButtons.Add(New Object() {bt주민번호, ""})
        labelButtons.Add(New Object() {bt팩스, ""})
        labelButtons.Add(New Object() {bt등록일, ""})
        labelButtons.Add(New Object() {btVAT입력, ""})
        labelButtons.Add(New Object() {bt외상적, ""})
        labelButtons.Add(New Object() {bt외상황, ""})
        labelButtons.Add(New Object() {bt부서, ""})
        labelButtons.Add(New Object() {bt담당, ""})
        labelButtons.Add(New Object() {bt통장명, ""})
        labelButtons.Add(New Object() {bt예금주, ""})
        labelButtons.Add(New Object() {bt계좌, ""})
        labelButtons.Add(New Object() {bt주소1, ""})
        labelButtons.Add(New Object() {bt우편번호2, ""})
        labelButtons.Add(New Object() {bt우편번호1, ""})
        labelButtons.Add(New Object() {bt종목, ""})
        labelButtons.Add(New Object() {bt전화2, ""})
        labelButtons.Add(New Object() {bt사업번호, ""})
        labelButtons.Add(New Object() {bt관리코드, ""})
        labelButtons.Add(New Object() {bt업태, ""})
        labelButtons.Add(New Object() {bt전화, ""})
        labelButtons.Add(New Object() {bt대표자, ""})
        labelButtons.Add(New Object() {bt상호, ""})

        ' formDef is two-dimensional: row 0 column 0 holds the default layout string, and later
        ' rows describe fields, with columns 1, 2 and 4 copied into spFIELD below.
        formDef = FreeFormUtil.F021_거래처등록화면()
        ReDim formData(formDef.GetUpperBound(0), 5)
        formKey = ""
        formTitle = ""
        ' The first two characters of the layout give the field count, and every field after that
        ' takes a four-character slot.
        layout = util.cfgRead(formKey, CStr(formDef(0, 0)), "")
        ' Val returns 0 for a non-numeric or "00" prefix, so a stored layout without a usable
        ' count is replaced by the default, as is any stored layout when MAINWORK is blank.
        If config.MAINWORK = "" Or Val(util.SUBS(layout, 1, 2)) = 0 Then
            layout = CStr(formDef(0, 0))
        End If
        fieldCount = CInt(util.drVAL(util.SUBS(layout, 1, 2), True))
        ' If CHK_FORM rejects the layout, the method returns before touching any button, so every
        ' label keeps the text it had before.
        If Not FreeFormUtil.CHK_FORM(fieldCount, formDef.GetUpperBound(0), layout, "") Then
            Return
        End If

        ' The spread and its single sheet exist only so that fp유틸 has an object to hold the field
        ' table; they are not added to the form here.
        spread = New FarPoint.Win.Spread.FpSpread
        spread.Sheets.Add(New FarPoint.Win.Spread.SheetView)
        spUtil = New fp유틸(spread)
        ' Has one row per layout field and five columns: name, caption (blank for the first
        ' field), blank, definition column 2, and the zero-based definition index.
        spUtil.spFIELD = New String(fieldCount - 1, 4) {}
        For fieldIndex = 1 To fieldCount
            ' The two-digit definition row for field i starts at position 4*i-1, just after the
            ' two-digit count. For example, field 1 reads characters 3–4 and field 3 reads
            ' characters 11–12.
            rowIndex = CInt(Val(util.SUBS(layout, 4 * fieldIndex - 1, 2)))
            spUtil.spFIELD(fieldIndex - 1, 0) = CStr(formDef(rowIndex, 1))
            If fieldIndex = 1 Then
                spUtil.spFIELD(fieldIndex - 1, 1) = ""
            Else
                spUtil.spFIELD(fieldIndex - 1, 1) = CStr(formDef(rowIndex, 4))
            End If
            spUtil.spFIELD(fieldIndex - 1, 2) = ""
            spUtil.spFIELD(fieldIndex - 1, 3) = CStr(formDef(rowIndex, 2))
            ' Subtracting 1 makes the index zero-based, because definition row 0 holds the layout
            ' rather than a field.
            spUtil.spFIELD(fieldIndex - 1, 4) = CStr(rowIndex - 1)
        Next
        ' Fills spFIELD항목변경 for the rows of spFIELD, keyed by formKey; an empty entry leaves the
        ' matching button unchanged in the loop below.
        spUtil.F항목변경값불러오기(formKey)

        ' For each button, only the first spFIELD row with a non-empty caption and a matching name
        ' is applied. Exit For stops the search there, so any later duplicate name is ignored.
        For fieldIndex = 0 To labelButtons.Count - 1
            For rowIndex = 0 To spUtil.spFIELD.GetUpperBound(0)
                If spUtil.spFIELD항목변경(rowIndex) <> "" And labelButtons(fieldIndex)(1) = spUtil.spFIELD(rowIndex, 0) Then
                    ' CallByName with CallType.Let assigns a property by its name at run time: the
                    ' caption here, and Color.Blue on the next call.
                    CallByName(labelButtons(fieldIndex)(0), "", CallType.Let, spUtil.spFIELD항목변경(rowIndex))
                    CallByName(labelButtons(fieldIndex)(0), "", CallType.Let, Color.Blue)
                    Exit For
                End If
            Next
        Next

        ' Runs after the relabel loop so that the combined label uses the renamed captions of 예금주
        ' and 계좌. Each further call to F필드명표시 appends them again.
        bt통장명.Text = bt통장명.Text & "" & bt예금주.Text & "" & bt계좌.Text
    End Sub

    ''' <summary>
    ''' Shows the host's copy of this customer's registration beside the local text boxes. Nothing
    ''' happens without host access. For staff it reveals gb직원, queries the host with n거래처코드, and fills
    ''' each vip button from the first returned row. When no row comes back, the group is still
    ''' shown but the height and the buttons are left unchanged.
    ''' </summary>
    Private Sub tqz()
        If Not config.is호스트OK Then
            Return
        End If
        If config.xJIGWON = "" Or config.xJIGWON = "" Then
            gb직원.Visible = True
            Dim hostTable As DataTable
            ' The value of n거래처코드 is appended to the query text, so n거래처코드 must be set before this
            ' method runs.
            Dim sql As String = "" & CStr(n거래처코드)
            hostTable = UtilWebService.QryHome(sql, True)
            If hostTable.Rows.Count > 0 Then
                ' The form is enlarged only when a host row exists, so the shown group has room
                ' for the filled buttons.
                Me.Height = 673
                Dim productNo As Integer
                Dim product As String = util.NullToStr(hostTable.Rows(0)(""))
                ' productNo is the part of the product code from the second character onward,
                ' converted by drVAL; it is used only when the code's first character matches none
                ' of the listed kinds.
                productNo = CInt(util.drVAL(util.SUBS(product, 2, 10000000), True))
                ' The fourth character picks which set of kinds applies; in both sets an unmatched
                ' first character yields a prefix plus productNo formatted by TRA and trimmed.
                If util.SUBS(product, 4, 1) = "" Then
                    Dim kind As String = util.drLEFT(product, 1)
                    If kind = "" Then
                        product = ""
                    ElseIf kind = "" Then
                        product = ""
                    Else
                        product = "" & util.TRA(productNo, "", "", -1, -1).Trim()
                    End If
                Else
                    Dim kind As String = util.drLEFT(product, 1)
                    If kind = "" Then
                        product = ""
                    ElseIf kind = "" Then
                        product = ""
                    ElseIf kind = "" Then
                        product = ""
                    Else
                        product = "" & util.TRA(productNo, "", "", -1, -1).Trim()
                    End If
                End If
                vip제품.Text = product
                ' The product text is checked against the local 관리코드 box; a difference turns the
                ' button yellow.
                If vip제품.Text <> tb관리코드.Text Then
                    vip제품.BackColor = Color.Yellow
                End If
                vip대표자.Text = util.NullToStr(hostTable.Rows(0)(""))
                ' BackColor is only ever set here, never cleared, so a button stays yellow until
                ' something else resets it, even after the values come to match.
                If vip대표자.Text <> tb대표.Text Then
                    vip대표자.BackColor = Color.Yellow
                End If
                vip사업번호.Text = util.NullToStr(hostTable.Rows(0)(""))
                If vip사업번호.Text <> tb사업자번호.Text Then
                    vip사업번호.BackColor = Color.Yellow
                End If
                ' These host values are shown for reference only and are not compared with any
                ' local field.
                vipDB.Text = util.NullToStr(hostTable.Rows(0)(""))
                vipDB소스.Text = util.NullToStr(hostTable.Rows(0)(""))
                vip업데이트.Text = "" & util.NullToStr(hostTable.Rows(0)(""))
                vip등록일.Text = "" & util.NullToStr(hostTable.Rows(0)(""))
                vip주소.Text = util.NullToStr(hostTable.Rows(0)(""))
                vip우편번호.Text = util.NullToStr(hostTable.Rows(0)(""))
                If vip주소.Text <> tb주소1.Text Then
                    vip주소.BackColor = Color.Yellow
                End If
                If vip우편번호.Text <> tb우편번호1.Text Then
                    vip우편번호.BackColor = Color.Yellow
                End If
                vip팩스.Text = "" & util.NullToStr(hostTable.Rows(0)(""))
                ' The comparison skips the first three characters of the displayed text, so only
                ' the part from the fourth character onward must equal tb팩스.
                If util.SUBS(vip팩스.Text, 4, 10000000) <> tb팩스.Text Then
                    vip팩스.BackColor = Color.Yellow
                End If
                vip종목.Text = util.NullToStr(hostTable.Rows(0)(""))
                If vip종목.Text <> tb종목.Text Then
                    vip종목.BackColor = Color.Yellow
                End If
                vip업태.Text = util.NullToStr(hostTable.Rows(0)(""))
                If vip업태.Text <> tb업태.Text Then
                    vip업태.BackColor = Color.Yellow
                End If
                vip전화.Text = "" & util.NullToStr(hostTable.Rows(0)(""))
                ' As with fax, only the text from the fourth character onward is compared with
                ' tb전화.
                If util.SUBS(vip전화.Text, 4, 10000000) <> tb전화.Text Then
                    vip전화.BackColor = Color.Yellow
                End If
                vip상호.Text = util.NullToStr(hostTable.Rows(0)(""))
                If vip상호.Text <> tb상호.Text Then
                    vip상호.BackColor = Color.Yellow
                End If
                ' Mobile and email are compared as whole strings, unlike phone and fax.
                vip휴대폰.Text = util.NullToStr(hostTable.Rows(0)(""))
                If vip휴대폰.Text <> tb휴대폰.Text Then
                    vip휴대폰.BackColor = Color.Yellow
                End If
                vip이메일.Text = util.NullToStr(hostTable.Rows(0)(""))
                If vip이메일.Text <> tb이메일.Text Then
                    vip이메일.BackColor = Color.Yellow
                End If
                vip버전.Text = util.NullToStr(hostTable.Rows(0)(""))
                ' When the host version equals config.VER_NO, the button text is overwritten and
                ' no colour is set. Red, rather than the yellow used elsewhere, sets a version
                ' mismatch apart from field differences.
                If config.VER_NO = util.NullToStr(hostTable.Rows(0)("")) Then
                    vip버전.Text = ""
                Else
                    vip버전.BackColor = Color.Red
                End If
            End If
        End If
    End Sub

End Class
