Imports System.Data.OleDb
Partial Public Class ItemGet : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets is수정됨 to True only while is로드완료 is True; when is로드완료 is False the handler returns without
    ''' touching is수정됨.
    ''' </summary>
    Private Sub 입력값_TextChanged(ByVal a As Object, ByVal b As System.EventArgs)
        If Not is로드완료 Then Exit Sub
        is수정됨 = True


    End Sub
    ''' <summary>
    ''' Passing True locks every editable input: text boxes become read-only and the buttons and
    ''' combo boxes are disabled. Passing False unlocks them all again. The xsh array is handled in
    ''' the same way, one element at a time.
    ''' </summary>
    Private Sub 입력허용여부(ByVal a As Boolean)
        tb품명.ReadOnly = a : tb규격.ReadOnly = a : tb관리코드.ReadOnly = a : tb주문코드.ReadOnly = a
        tb단위.ReadOnly = a : tb비고.ReadOnly = a : tb비고2.ReadOnly = a : tb비고3.ReadOnly = a : tb박스입수.ReadOnly = a
        tb박스품목검색.ReadOnly = a : tb적정재고.ReadOnly = a : tb평균매출일.ReadOnly = a : tb여유수량.ReadOnly = a : tbAS재고.ReadOnly = a
        tb입고가.ReadOnly = a : tb출고A가.ReadOnly = a : tb출고B가.ReadOnly = a : tb소비가.ReadOnly = a : tb출고C가.ReadOnly = a
        tb출고D가.ReadOnly = a : tb출고E가.ReadOnly = a : tb출고F가.ReadOnly = a : tb출고G가.ReadOnly = a : tb출고H가.ReadOnly = a
        tb출고I가.ReadOnly = a : Dim i As Integer : For i = 0 To xsh.Length - 1 : xsh(i).ReadOnly = a : Next
        tb이월재고.ReadOnly = a : tb이월단가.ReadOnly = a
        tb이월박스.ReadOnly = a : tb부위.ReadOnly = a
        cb대분류.Enabled = Not a : dt등록일.Enabled = Not a : bt품목사진.Enabled = Not a : bturl입력.Enabled = Not a : bt사진삭제.Enabled = Not a
        bt클라우드.Enabled = Not a
        bt바코드변환.Enabled = Not a : bt박스바코드변환.Enabled = Not a : cb품목구분.Enabled = Not a
        cb세무처리.Enabled = Not a : cb쇠고기_돼지_주류.Enabled = Not a : cb부위코드.Enabled = Not a
        tb매입처.ReadOnly = a : bt색상지정.Enabled = Not a
    End Sub
    ''' <summary>
    ''' Shows the wait cursor and closes the dialog with Cancel. Nothing is written, including the
    ''' carry-over values.
    ''' </summary>
    Private Sub bt취소_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt취소.Click
        Cursor.Current = Cursors.WaitCursor
        DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close()
    End Sub

    ''' <summary>
    ''' Removes the current item by creating a WS_ITEM form, giving it this item's n품목코드 code and
    ''' name, and calling its delete click handler directly without showing the form. The form is
    ''' disposed afterwards.
    ''' </summary>
    Private Sub 품목삭제()
        Dim frm신규자료에서수정 As New WS_ITEM
        frm신규자료에서수정.p추가취소 = True : frm신규자료에서수정.p외부호출작업 = True
        frm신규자료에서수정.Now품목코드 = n품목코드
        frm신규자료에서수정.Now품명 = tb품명.Text
        frm신규자료에서수정.bt삭제_Click(New Object, New System.EventArgs)
        frm신규자료에서수정.Dispose()

    End Sub
    ''' <summary>
    ''' Saves the dialog in a fixed order. First it validates the input, then F이월재고저장 writes the
    ''' carry-over rows, then the ITEM_CODE row is updated, then the change log is written, and
    ''' finally the user's choices are stored. Only the final step closes the dialog with OK.
    ''' </summary>
    Private Sub bt저장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt저장.Click
        ' An empty or blank product name stops the save and puts focus back on the name box.
        If tb품명.Text.Trim = "" Then tb품명.Focus() : Exit Sub
        ' The duplicate check runs only when the name, spec or management code differs from the
        ' loaded s원품명, s원규격 or s원관리코드 values. Saving with these three unchanged skips the check.
        If ((s원품명 <> tb품명.Text) Or (s원규격 <> tb규격.Text) Or (s원관리코드 <> tb관리코드.Text)) AndAlso ItemUT.F중복품목검사(n품목코드, tb품명.Text, tb규격.Text, tb관리코드.Text) = False Then Exit Sub
        If xtf = True Then MsgBox("", MsgBoxStyle.Information, "") : Exit Sub

        ' The carry-over stock, cost and boxes are written before the master row, through their
        ' own adapters. They therefore stay saved even if the master update below fails.
        F이월재고저장()
        Dim cnCOM As New OleDbConnection(config.ConnStr)
        Dim da As OleDbDataAdapter, cb As OleDbCommandBuilder
        Dim dt원장 As DataTable, dr원장 As DataRow

        cnCOM.Open()
        da = New OleDbDataAdapter("SELECT * FROM ITEM_CODE WHERE 품목코드=" & n품목코드, cnCOM)
        cb = New OleDbCommandBuilder(da)
        dt원장 = New DataTable() : da.Fill(dt원장)
        ' If no row matches n품목코드, a message is shown, yet the dialog still closes with OK at the
        ' end.
        If dt원장.Rows.Count = 0 Then
            MsgBox("해당품목의 원장을 찾을수 없습니다.", MsgBoxStyle.Critical)
        Else
            dr원장 = dt원장.Rows(0)
            ' Each value passes through util.drLEFT with the same limit as its column: 255 here,
            ' 40 for codes, 20 for the unit and 4000 for remark 3.
            dr원장("품명") = util.drLEFT(tb품명.Text, 255) : dr원장("규격") = util.drLEFT(tb규격.Text, 255) : dr원장("관리코드") = util.drLEFT(tb관리코드.Text, 40)
            Dim item_info4 As ITEM_CODE4 = New ITEM_CODE4()
            ' Several options are packed into the single 결합필드 column through ITEM_CODE4.Encoding.
            ' Point handling counts as on when combo index 0 is selected, and shop linking counts
            ' as on when index 1 is selected.
            item_info4.isLOT = ckLOT처리.Checked : item_info4.is포인트 = cb포인트.SelectedIndex = 0
            item_info4.주문수량제한_총주문 = util.drVAL(tb온라인주문제한_총주문.Text, True)
            item_info4.주문수량제한_지점별주문 = util.drVAL(tb온라인주문제한_지점별.Text, True)
            item_info4.is샵연동 = cb샵연동.SelectedIndex = 1


            dr원장("결합필드") = item_info4.Encoding
            dr원장("단위") = util.drLEFT(tb단위.Text, 20) : dr원장("비고") = util.drLEFT(tb비고.Text, 255) : dr원장("비고2") = util.drLEFT(tb비고2.Text, 255)
            ' When cfgFWORK is 38 and remark 3 is blank, a fixed default text is put into the box.
            ' That default is then saved like any typed value.
            If config.cfgFWORK = 38 Then
                If tb비고3.Text.Trim.Length = 0 Then tb비고3.Text = "http://blog.example/item-guide"
            End If
            dr원장("비고3") = util.drLEFT(tb비고3.Text, 4000) : dr원장("등록일") = util.DTOC4(dt등록일.Value, False) : dr원장("현재고") = util.drVAL(tb현재고.Text, True)
            dr원장("박스입수") = util.drVAL(tb박스입수.Text, True) : dr원장("적정재고") = util.drVAL(tb적정재고.Text, True) : dr원장("여유수량") = util.drVAL(tb여유수량.Text, True)
            ' The 바코드 column takes the management code text, not a separate barcode field.
            dr원장("평균매출일") = util.drLEFT(tb평균매출일.Text, 10) : dr원장("바코드") = util.drLEFT(tb관리코드.Text, 40) : dr원장("AS재고") = util.drVAL(tbAS재고.Text, True)
            dr원장("입고가") = util.drVAL(tb입고가.Text, True) : dr원장("출고A가") = util.drVAL(tb출고A가.Text, True) : dr원장("출고B가") = util.drVAL(tb출고B가.Text, True)
            dr원장("소비가") = util.drVAL(tb소비가.Text, True) : dr원장("출고C가") = util.drVAL(tb출고C가.Text, True) : dr원장("출고D가") = util.drVAL(tb출고D가.Text, True)
            dr원장("출고E가") = util.drVAL(tb출고E가.Text, True) : dr원장("출고F가") = util.drVAL(tb출고F가.Text, True) : dr원장("출고G가") = util.drVAL(tb출고G가.Text, True)
            dr원장("출고H가") = util.drVAL(tb출고H가.Text, True) : dr원장("출고I가") = util.drVAL(tb출고I가.Text, True) : dr원장("이미지") = util.drLEFT(lb품목사진.Text, 255)
            ' The category index is mapped to the stored value through a대분류콤보코드. That value is also
            ' saved by util.cfg as the default for the next use.
            dr원장("USE대분류") = a대분류콤보코드(cb대분류.SelectedIndex)

            util.cfg(benv.XF품목_r대분류, dr원장("USE대분류"))
            dr원장("품목구분") = cb품목구분.SelectedIndex : dr원장("세무처리") = cb세무처리.SelectedIndex
            ' When special trade 17 is active, the part field is built by xvj plus xvl. Otherwise
            ' it joins three pieces: the selected part code from xsx, the part text (both set to
            ' width 10 by util.ASPACE) and xvl.
            If MainUt.F특수업종(17) Then
                dr원장("부위") = xvj("", True) & xvl()
            Else
                dr원장("부위") = util.ASPACE(xsx(cb부위코드.SelectedIndex)(0), 10) & util.ASPACE(tb부위.Text, 10) & xvl()
            End If
            dr원장("분류") = n매입처
            If s작업구분 = "입고원장" Then dr원장("작성일자") = Format(config.x서버시계, "yyMMdd")
            ' The colour is stored as the background and foreground in HTML form, separated by
            ' ";". For example, a white background with black text gives "White;Black".
            dr원장("색상") = ColorTranslator.ToHtml(tb색상지정.BackColor) & ";" & ColorTranslator.ToHtml(tb색상지정.ForeColor)
            dr원장("박스바코드") = xtc.Text
            ' Only the first 6 characters of the label are turned into a number.
            dr원장("박스품목내부코드") = util.drVAL(util.drLEFT(lb박스품목내부코드.Text, 6), True)

            '원장///////////////////////////////
            Try
                da.Update(dt원장)

                Dim i As Integer, c As DataRow, col타입 As String
                Dim 원 As String = ""
                ' Builds the change log by comparing, column by column, the dt품목원본 snapshot row with
                ' the row just written. Matching relies on both tables having the same column
                ' order. Numeric columns are compared through NullToNum, so a null and 0 count as
                ' equal. For example, if 입고가 went from 1000 to 1200, the log gains " <caption>-->
                ' [1000]-->[1200".
                For i = 0 To dt품목원본.Columns.Count - 1
                    c = dt품목원본.Rows(0)
                    col타입 = dt품목원본.Columns(i).DataType.ToString.ToUpper
                    Select Case col타입
                        Case "SYSTEM.DECIMAL", "SYSTEM.INT32", "SYSTEM.DOUBLE"
                            If util.NullToNum(c(i)) <> util.NullToNum(dt원장.Rows(0)(i)) Then
                                원 = 원 & " " & _
                                    dt품목원본.Columns(i).Caption & "--> [" & c(i).ToString & "]-->" & _
                                            "[" & dt원장.Rows(0)(i).ToString
                            End If
                        Case Else
                            If c(i).ToString <> dt원장.Rows(0)(i).ToString Then
                                원 = 원 & " " & _
                                     dt품목원본.Columns(i).Caption & "--> [" & c(i).ToString & "]-->" & _
                                            "[" & dt원장.Rows(0)(i).ToString
                            End If
                    End Select


                Next

                ' The log entry shows the old code, name, spec and management code alongside the
                ' new ones, tagged with s작업구분.
                MainUt.F작업로그기록(cnCOM, n품목코드 & "---" & s원품명 & "-" & s원규격 & "-" & s원관리코드 & "  " & _
                     tb품명.Text & "-" & tb규격.Text & "-" & tb관리코드.Text, "# " & s작업구분, False, "", 0, 원.Trim)
            Catch ex As Exception
                cnCOM.Close()
                MsgBox(ex.Message, MsgBoxStyle.Critical, Nothing)
                DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close() : Exit Sub
            End Try
            ' Setting xItem최근읽은코드 to 0 happens only after a successful save.
            config.xItem최근읽은코드 = 0
            Dim ss설정값 As String = ""
            ' Turns the selected indexes of the item type, tax and meat/liquor combos and the
            ' remember checkbox into one settings text. That text is stored under the s환경키 key.
            ss설정값 = _
            util.TRA(cb품목구분.SelectedIndex, "품목중1", "품목중2", -1, -1) & _
            util.TRA(cb세무처리.SelectedIndex, "세무처리1", "세무처리2", -1, -1)
            ss설정값 = ss설정값 & util.StrIF(ck선택사항기억.Checked, "율을 기억함", "율을 기억안함")
            ss설정값 = ss설정값 & util.TRA(cb쇠고기_돼지_주류.SelectedIndex, "쇠고기", "쇠고기2", -1, -1)
            util.cfg(s환경키, ss설정값)
        End If
        cnCOM.Close()
        DialogResult = Windows.Forms.DialogResult.OK : Me.Close()
    End Sub

    ''' <summary>
    ''' Runs only after xsm is set. F이월재고저장 is called before dt월별재고 is reloaded, so the values typed for
    ''' the previous year are saved to that year first, and only then is the newly chosen year read.
    ''' </summary>
    Private Sub up이월연도_ValueChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles up이월연도.ValueChanged
        If Not xsm Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        s이월연도 = util.cYY(up이월연도.Value)
        F이월재고저장()
        da월별재고 = New OleDbDataAdapter("select * from 월별재고 where 년도='" & s이월연도 & "' and 품목코드=" & n품목코드, cn품목DB)
        xrv = New OleDbCommandBuilder(da월별재고)
        dt월별재고 = New DataTable() : da월별재고.Fill(dt월별재고)
        ' If the chosen year has no row, a new row is made with the item code, 0 in every other
        ' column from index 1 on, and the chosen year. This row reaches the database only at the next F이월재고저장.
        If dt월별재고.Rows.Count = 0 Then
            Dim dr이월 As DataRow, i As Integer
            dr이월 = dt월별재고.NewRow
            dr이월("품목코드") = n품목코드
            For i = 1 To dt월별재고.Columns.Count - 1
                dr이월(i) = 0
            Next
            dr이월("년도") = s이월연도
            dt월별재고.Rows.Add(dr이월)
        End If
        ' When svFEA_EDIT is 2, the carry-over stock and boxes stay read-only whatever 입력허용여부 set.
        If config.svFEA_EDIT = 2 Then tb이월재고.ReadOnly = True : tb이월박스.ReadOnly = True
        tb이월재고.Text = util.disp수량단가원본값(dt월별재고.Rows(0)("재고"))
        tb이월단가.Text = util.disp수량단가원본값(dt월별재고.Rows(0)("단가"))
        ' The box table is loaded only when cfgFJUNINP5 is 5. Otherwise dt월별박스 keeps its previous
        ' value, and F이월재고저장 skips the boxes while it is Nothing.
        If config.cfgFJUNINP5 = 5 Then
            da월별박스 = New OleDbDataAdapter("select * from 월별박스 where 년도='" & s이월연도 & "' and 품목코드=" & n품목코드, cn품목DB)
            xrv = New OleDbCommandBuilder(da월별박스)
            dt월별박스 = New DataTable() : da월별박스.Fill(dt월별박스)
            If dt월별박스.Rows.Count > 0 Then
                tb이월박스.Text = util.TRA(dt월별박스.Rows(0)("박스"), config.xxPIC박스, "###,##0.##", -1, -1)
            Else
                tb이월박스.Text = util.TRA(0, config.xxPIC박스, "###,##0.##", -1, -1)
            End If
        End If
        Cursor.Current = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Copies the carry-over text boxes into the first row of dt월별재고 and dt월별박스 and pushes them through
    ''' their adapters. A table that is Nothing or empty is skipped.
    ''' </summary>
    Private Sub F이월재고저장()
        If Not (dt월별재고 Is Nothing) Then
            If dt월별재고.Rows.Count > 0 Then
                dt월별재고.Rows(0)("재고") = util.drVAL(tb이월재고.Text, True)
                dt월별재고.Rows(0)("단가") = util.drVAL(tb이월단가.Text, True)
                da월별재고.Update(dt월별재고)
            End If
        End If
        If Not (dt월별박스 Is Nothing) Then
            If dt월별박스.Rows.Count > 0 Then
                dt월별박스.Rows(0)("박스") = util.drVAL(tb이월박스.Text, True)
                da월별박스.Update(dt월별박스)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns off the cloud checker timer and opens the web address prompt. If no picture is set
    ''' yet, it starts from the last saved address.
    ''' </summary>
    Private Sub bturl입력_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bturl입력.Click
        tm클라우드체커.Enabled = False
        Dim url값 As String = lb품목사진.Text
        If url값.Length = 0 Then
            url값 = util.cfgRead(benv.XF품목_r이미지URL, "", "")
            Dim n이미지명_끝 As Integer = util.drAT(".jpg", url값, True)
            If n이미지명_끝 = 0 Then n이미지명_끝 = util.drAT(".png", url값, True)
            Dim n이미지명_시작 As Integer = util.drAT("u", url값, True)
            ' Only when util.drAT finds both ".jpg" (or ".png") and "u" is the address rebuilt.
            ' Auto-match setting 1 puts the product name between the two parts, and setting 2 puts
            ' the management code there. Any other setting leaves the address as it is.
            If n이미지명_끝 > 0 And n이미지명_시작 > 0 Then
                Dim 자동매칭 As Decimal = util.cfg숫자(benv.XF품목_r이미지URL_자동매칭, "0", "")
                If 자동매칭 = 1 Then
                    url값 = util.drLEFT(url값, n이미지명_끝) & tb품명.Text & util.SUBS(url값, n이미지명_시작, 10000000)
                ElseIf 자동매칭 = 2 Then
                    url값 = util.drLEFT(url값, n이미지명_끝) & tb관리코드.Text & util.SUBS(url값, n이미지명_시작, 10000000)
                End If
            End If
        End If


        Dim frm As New Ask이미지Url
        frm.url = url값
        ' When the prompt is confirmed, the address becomes the picture, xve runs, and the address
        ' is stored as the starting point for next time.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            lb품목사진.Text = frm.url
            Me.xve()
            util.cfg(benv.XF품목_r이미지URL, frm.url)
        End If
    End Sub
    Private Sub bt품목사진_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt품목사진.Click
        tm클라우드체커.Enabled = False
        Dim opn As New OpenFileDialog()
        ' The file dialog opens in the last picture folder if it still exists. Otherwise it opens
        ' in the saved Excel input folder, and failing that in "C:\".
        Dim cfg이동경로1 As String = util.cfgRead(benv.XF품목_r이미지_PATH, "", "").Trim
        Dim cfg이동경로2 As String = util.cfgRead(benv.XF품목_r엑셀입력경로, "", "").Trim
        If cfg이동경로1.Length > 0 And IO.Directory.Exists(cfg이동경로1) Then
            opn.InitialDirectory = cfg이동경로1
        ElseIf cfg이동경로2.Length > 0 And IO.Directory.Exists(cfg이동경로2) Then
            opn.InitialDirectory = cfg이동경로2
        Else
            opn.InitialDirectory = "C:\"
        End If
        If config.cfgFWORK = 38 Then
            opn.Filter = "Picture Files(*.bmp;*.jpg)|*.bmp;*.jpg|All files (*.*)|*.*"
        Else
            opn.Filter = "Picture Files(*.bmp;*.jpg)|*.bmp;*.jpg|All files (*.*)|*.*"
        End If
        If opn.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lb품목사진.Text = opn.FileName
            ' Errors while loading the preview or saving the folder are ignored. The chosen path
            ' stays in the label either way.
            Try
                pb품목사진.ImageLocation = lb품목사진.Text
                util.cfg(benv.XF품목_r이미지_PATH, IO.Path.GetDirectoryName(opn.FileName))
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
