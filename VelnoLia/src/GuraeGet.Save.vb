Partial Public Class GuraeGet : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the edited account in a fixed order: check the ID number, require a name, check for
    ''' duplicates only if the name or number changed, load n거래처코드 into dt거래처정보, write the form fields into
    ''' row 0, save it, log every column that differs from dt거래처원본, then store the chosen options under
    ''' tej and close the form.
    ''' </summary>
    Private Sub bt저장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt저장.Click
        ' The number is checked only when it is filled in. It passes if it is valid as either a
        ' business number or a resident number; otherwise the user may still answer Yes and save
        ' it.
        If tb사업자번호.Text.Trim <> "" Then
            '사업자번호 체크
            If util.IDCHECK("사업자번호", tb사업자번호.Text, False) = False AndAlso util.IDCHECK("주민등록번호", tb사업자번호.Text, False) = False Then
                If MsgBox("입력하신 사업자번호/주민등록번호는 유효하지않은 " + vbNewLine + _
                          "번호입니다. " + vbNewLine + "이대로 저장 하시겠습니까?", MsgBoxStyle.YesNo, "정보") = MsgBoxResult.No Then
                    tb사업자번호.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' A blank or all-space name stops the save with no message; focus returns to the name box.
        If tb상호.Text.Trim = "" Then
            tb상호.Focus()
            Exit Sub
        End If

        ' The duplicate check runs only when the name differs from s원상호 or the number differs from
        ' s원사업자번호, so resaving an unchanged account skips it.
        If s원상호 <> tb상호.Text Or s원사업자번호 <> tb사업자번호.Text Then
            '중복상호 체크
            If Not ItemUT.F중복거래처검사(n거래처코드, tb상호.Text, tb사업자번호.Text) Then
                Exit Sub
            End If
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim cs As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        cs.Open()

        ' The command builder creates the UPDATE that da거래처.Update uses later; only row 0 of what
        ' n거래처코드 returns is edited.
        da거래처 = New System.Data.OleDb.OleDbDataAdapter("select * from " & n거래처코드, cs)
        tdw = New System.Data.OleDb.OleDbCommandBuilder(da거래처)
        dt거래처정보 = New System.Data.DataTable
        Try
            da거래처.Fill(dt거래처정보)
        Catch
            cs.Close()
            Throw
        End Try

        ' When no row is found, the message is shown, the connection is closed and the method
        ' returns without setting DialogResult, so the form stays open.
        If dt거래처정보.Rows.Count = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox("원장수정을 할 수 없습니다", MsgBoxStyle.Critical)
            cs.Close()
            Exit Sub
        Else
            Dim dr As System.Data.DataRow = dt거래처정보.Rows(0)
            ' Each text goes through util.drLEFT with its column's limit, for example 70 for the
            ' name.
            dr("상호") = util.drLEFT(tb상호.Text, 70)
            dr("비고1") = util.drLEFT(tb비고4.Text, 4000)
            dr("우편번호1") = util.drLEFT(tb우편번호1.Text, 7)
            dr("주소1") = util.drLEFT(tb주소1.Text, 150)
            dr("주소2") = util.drLEFT(tb주소2.Text, 150)
            dr("우편번호2") = util.drLEFT(tb우편번호2.Text, 7)
            dr("계좌번호1") = util.drLEFT(tb계좌.Text, 20)
            dr("통장명1") = util.drLEFT(tb통장명.Text, 20)
            dr("예금주1") = util.drLEFT(tb예금주.Text, 20)
            dr("대표") = util.drLEFT(tb대표.Text, 40)
            dr("부서") = util.drLEFT(tb부서.Text, 40)
            dr("담당") = util.drLEFT(tb담당.Text, 40)
            dr("업태") = util.drLEFT(tb업태.Text, 40)
            dr("종목") = util.drLEFT(tb종목.Text, 40)
            dr("팩스") = util.drLEFT(tb팩스.Text, 30)
            dr("전화") = util.drLEFT(tb전화.Text, 30)
            dr("전화2") = util.drLEFT(tb전화2.Text, 30)
            dr("사업자") = util.drLEFT(tb사업자번호.Text, 30)
            dr("비고2") = util.drLEFT(tb종번.Text, 4)
            ' The resident number is written to 주민 or to 주민번호, depending on config.xJIGWON.
            If config.xJIGWON = "지방" Then
                dr("주민") = util.drLEFT(tb주민번호.Text, 100)
            Else
                dr("주민번호") = util.drLEFT(tb주민번호.Text, 100)
            End If
            dr("비고3") = util.drLEFT(tb관리코드.Text, 40)
            dr("이메일") = util.drLEFT(util.STRT(tb이메일.Text, "정보제공", ""), 255)
            dr("비고5") = util.drLEFT(tb휴대폰.Text, 30)
            dr("황외상") = util.drVAL(tb황외상.Text, True)
            dr("적외상") = util.drVAL(tb적외상.Text, True)
            dr("등록일") = util.DTOC4(dt등록.Value, False)
            ' Combo indexes are stored as they are, starting at zero; 단가등급 below adds 1, so the
            ' first entry is stored as 1.
            dr("DM") = cb디엠.SelectedIndex
            dr("DM발송지") = cb디엠발송지.SelectedIndex
            dr("부가세입력") = cb부가세입력.SelectedIndex
            dr("발수주") = cb발수주처리.SelectedIndex
            dr("선결재") = cb선결재.SelectedIndex
            dr("상태") = n거래처구분
            ' These values come from row 0 of dt거래처사본, not from the form. 유통비중8 takes DM2추가1, and only
            ' some fields go through NullToNum.
            dr("유통비중1") = dt거래처사본.Rows(0)("DM2배송부수1")
            dr("유통비중2") = dt거래처사본.Rows(0)("DM2배송부수2")
            dr("유통비중3") = dt거래처사본.Rows(0)("DM2배송부수3")
            dr("유통비중4") = dt거래처사본.Rows(0)("DM2배송부수4")
            dr("유통비중5") = dt거래처사본.Rows(0)("DM2배송부수5")
            dr("유통비중6") = dt거래처사본.Rows(0)("DM2배송부수6")
            dr("유통비중7") = util.NullToNum(dt거래처사본.Rows(0)("DM2배송부수7"))
            dr("유통비중8") = dt거래처사본.Rows(0)("DM2추가1")
            dr("유통비중9") = dt거래처사본.Rows(0)("DM2배송부수9")
            dr("유통비중10") = dt거래처사본.Rows(0)("DM2배송부수10")
            dr("유통비중11") = dt거래처사본.Rows(0)("DM2배송부수11")
            dr("유통비중12") = dt거래처사본.Rows(0)("DM2배송부수12")
            dr("유통비중13") = dt거래처사본.Rows(0)("DM2배송부수13")
            dr("유통비중14") = dt거래처사본.Rows(0)("DM2배송부수14")
            dr("디엠수금1") = dt거래처사본.Rows(0)("DM2수금부수1")
            dr("디엠수금2") = util.NullToNum(dt거래처사본.Rows(0)("DM2수금부수2"))
            dr("디엠수금3") = util.NullToNum(dt거래처사본.Rows(0)("DM2수금부수3"))
            dr("디엠반납1") = util.NullToNum(dt거래처사본.Rows(0)("DM2반납부수1"))
            dr("디엠반납2") = dt거래처사본.Rows(0)("DM2반납부수2")
            dr("디엠반납3") = dt거래처사본.Rows(0)("DM2반납부수3")
            dr("디엠반납4") = dt거래처사본.Rows(0)("DM2반납부수4")
            dr("디엠반납5") = dt거래처사본.Rows(0)("DM2반납부수5")
            dr("디엠반납6") = dt거래처사본.Rows(0)("DM2반납부수6")
            dr("디엠반납7") = dt거래처사본.Rows(0)("DM2반납부수7")
            ' This loop runs after the fields above and skips 비고1, 비고2, 비고3 and 비고5, so the
            ' values written to them from the form are kept.
            For i = 1 To 20
                If i <> 1 AndAlso i <> 2 AndAlso i <> 3 AndAlso i <> 5 Then
                    dr("비고" & i) = dt거래처사본.Rows(0)("예비" & i)
                End If
            Next

            ' Only when s작업 is "개인" is 최초등록일 set to the server clock's date, in yyyy-MM-dd form.
            If s작업 = "개인" Then
                dr("최초등록일") = Format(config.x서버시계, "yyyy-MM-dd")
            End If

            dr("단가등급") = cb단가등급.SelectedIndex + 1
            dr("단가처리") = cb단가처리법.SelectedIndex
            dr("DM3") = dt거래처사본.Rows(0)("DM3")

            ' If reading frm사진편집.tb위치 fails, the error is ignored and 위치코드 keeps its loaded value.
            Try
                dr("위치코드") = util.drLEFT(frm사진편집.tb위치.Text, 255)
            Catch ex As Exception
            End Try

            ' Stored as back and fore colors joined by a comma; for example, RGB(255,255,0) on
            ' RGB(0,0,255) gives "#FFFF00,#0000FF".
            dr("출력색상") = System.Drawing.ColorTranslator.ToHtml(tb색상지정.BackColor) & "," & _
                             System.Drawing.ColorTranslator.ToHtml(tb색상지정.ForeColor)

            ' This only clears the local variable; the edited row stays in dt거래처정보 for Update.
            dr = Nothing

            Try

                da거래처.Update(dt거래처정보)

                Dim tmp수정내역 As String = ""
                ' Columns are matched by position, so dt거래처원본 and dt거래처정보 must list their columns in the
                ' same order. Each difference adds ",[caption]dt거래처원본 value→dt거래처정보 value"; for example, a
                ' name change from A to B adds ",[상호]A→B".
                For i = 0 To dt거래처원본.Columns.Count - 1
                    Dim dr2 As System.Data.DataRow = dt거래처원본.Rows(0)

                    Select Case dt거래처원본.Columns(i).DataType.ToString.ToUpper
                        Case "SYSTEM.INT16".ToUpper, "SYSTEM.INT32".ToUpper, "SYSTEM.INT64".ToUpper
                            Dim st_new As String = dr2(i).ToString
                            Dim st_old As String = dt거래처정보.Rows(0)(i).ToString

                            ' Integer columns are compared as numbers after NullToNum; all other
                            ' types are compared as text.
                            If util.NullToNum(dr2(i)) <> util.NullToNum(dt거래처정보.Rows(0)(i)) Then
                                tmp수정내역 &= ",[" & dt거래처원본.Columns(i).Caption & "]" & dr2(i).ToString & "→" & dt거래처정보.Rows(0)(i).ToString
                            End If
                        Case Else
                            If dr2(i).ToString <> dt거래처정보.Rows(0)(i).ToString Then
                                tmp수정내역 &= ",[" & dt거래처원본.Columns(i).Caption & "]" & dr2(i).ToString & "→" & dt거래처정보.Rows(0)(i).ToString
                            End If
                    End Select
                    dr2 = Nothing
                Next

                ' The log is written on the same connection before Finally closes it.
                MainUt.F작업로그기록(cs, n거래처코드 & " " & s원상호 & " -> " & tb상호.Text, "상호 변경 " + s작업, False, "", 0, tmp수정내역.Trim)

            Catch ex As Exception
                ' On failure the error text is shown and the dialog result is set to Cancel before
                ' closing.
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(ex.Message, MsgBoxStyle.Critical)

                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            Finally
                ' The connection is closed whether the update and the log succeed or fail.
                cs.Close()
            End Try

            config.xGurae최근읽은코드 = 0
            config.xDaeche최근읽은코드 = 0

            ' c상호 and c관리코드 take the saved name and management code.
            c상호 = tb상호.Text
            c관리코드 = tb관리코드.Text

            '업데이트후 설정에 캐슁
            Dim sst As String = ""
            ' The setting string is built from TRA segments in a fixed order: the five combo
            ' choices, the 선택값저장 flag, then n지점선택, n사원고정 and n거래처구분. util.cfg stores it under key tej.
            sst = util.TRA(cb디엠.SelectedIndex, "", kwm, -1, -1) & util.TRA(cb디엠발송지.SelectedIndex, "", kwm, -1, -1) & util.TRA(cb부가세입력.SelectedIndex, "", kwm, -1, -1) & _
                  util.TRA(cb발수주처리.SelectedIndex, "", kwm, -1, -1) & util.TRA(cb단가등급.SelectedIndex + 1, "", kwm, -1, -1)
            sst &= util.StrIF(ck선택사항기억.Checked, "선택값저장", "")
            sst &= util.TRA(n지점선택, "", "", -1, -1)
            sst &= util.TRA(n사원고정, "", "", -1, -1)
            sst &= util.TRA(n거래처구분, "", "", -1, -1)
            util.cfg(tej, sst)
        End If

        ' Reached only after a save.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Counts the rows in n거래처코드 whose 상호 matches the typed text exactly, without trimming, and
    ''' reports whether that name exists. The text goes in as a positional OLE DB parameter.
    ''' </summary>
    Private Sub bt중복검사_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt중복검사.Click
        Dim cs As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        cs.Open()
        cmd상호검사 = cs.CreateCommand
        cmd상호검사.CommandText = "select count(상호) from " & n거래처코드 & " where 상호=?"
        cmd상호검사.Parameters.AddWithValue("?", tb상호.Text)
        ' ExecuteScalar returns an Object, so this comparison with 0 is resolved at run time.
        If cmd상호검사.ExecuteScalar > 0 Then
            MsgBox("동일상호가 존재합니다")
        Else
            MsgBox("동일상호가 없습니다")
        End If
        cs.Close()
    End Sub
End Class
