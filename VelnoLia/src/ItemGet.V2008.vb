Imports VelnoLia.MainUt
Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searched with ASCAN by the recent-search handler, and the matching index is used directly as
    ''' the cb대분류 index, so its order must follow cb대분류's items.
    ''' </summary>
    Dim a대분류콤보코드() As Integer
    ''' <summary>
    ''' Box whose text the TextEdit dialog edits; it is written back only on OK.
    ''' </summary>
    Dim xtc As TextBox
    ''' <summary>
    ''' Supplier code from the last G_EDIT lookup, or 0 when nothing matched.
    ''' </summary>
    Dim n매입처 As Integer
    ''' <summary>
    ''' xte is passed to G_EDIT and is False for an Enter-key lookup. xtf is True while the supplier
    ''' text has been edited since the last lookup.
    ''' </summary>
    Dim xte As Boolean: Dim xtf As Boolean
    ''' <summary>
    ''' al최근검색메뉴 holds ten entries (indexes 0 to 9) shifted by 최근검색추가. xth and xti are parallel by index:
    ''' label i shows the margin for price box i.
    ''' </summary>
    Dim al최근검색메뉴 As ArrayList: Dim xth() As Label: Dim xti() As TextBox

#Region " Windows Form Designer generated code "

#End Region

    Private Sub bt품명_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품명.Click
        ' Pastes the clipboard only when the name box is blank after trimming, so typed text is
        ' never overwritten.
        If tb품명.Text.Trim() = "" Then tb품명.Text = Clipboard.GetText()
    End Sub

    Private Sub tb매입처_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb매입처.GotFocus
        ' Setting 1 switches to Hangul input and 2 to Alpha; any other value leaves the IME mode
        ' unchanged.
        Select Case config.cfgFHAN_ON1
            Case 1 : Me.tb매입처.ImeMode = ImeMode.Hangul
            Case 2 : Me.tb매입처.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub
    Private Sub tb매입처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb매입처.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' xte is cleared before the shared lookup so G_EDIT receives False on Enter; a button
            ' click passes whatever value xte last held.
            e.Handled = True : xte = False
            bt매입처_Click(sender, e)
        End If
    End Sub
    Private Sub bt매입처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt매입처.Click
        n매입처 = 0
        ' The result is compared numerically in element 0. For example ("15","ABC") sets n매입처 to 15
        ' and the text to ABC, while 0 or less clears both.
        Dim xxx() As String = G_EDIT(0, tb매입처.Text, False, xte, False, False)
        xte = True
        ' In this single-line If, both statements after Then and both after Else belong to their
        ' branch.
        If xxx(0) > 0 Then n매입처 = xxx(0) : Me.tb매입처.Text = xxx(1) Else n매입처 = 0 : tb매입처.Text = ""
        ' The lookup has resolved the text, so the edited flag is cleared; TextChanged sets it
        ' again on the next edit.
        xtf = False
    End Sub
    Private Sub tb매입처_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb매입처.TextChanged
        xtf = True
    End Sub

    Private Sub cb쇠고기_돼지_주류_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb쇠고기_돼지_주류.SelectedIndexChanged
        ' Indexes 1 to 5 pick a specific list. 0, -1 and any other index fall to xut.
        If Not is로드완료 Then Exit Sub
        Select Case cb쇠고기_돼지_주류.SelectedIndex
            Case 1 : xuy() '식육            '
            Case 2 : xuu() '식육          '
            Case 3 : xux() '식육            '
            Case 4 : xuv() '식육              '
            Case 5 : xuw() '식육            '
            Case Else : xut()
        End Select
        '부위코드-------------------------------------------------
        cb부위코드.Items.Clear()
        Dim xxx As Integer
        For xxx = 0 To xsx.Count - 1
            ' Each entry joins a code and a name around ▶; a row ("01","X") appears as "01▶X".
            cb부위코드.Items.Add(xsx(xxx)(0) & "▶" & xsx(xxx)(1))
        Next
        ' Throws if xsx is empty, because index 0 does not exist in an empty combo.
        cb부위코드.SelectedIndex = 0
    End Sub

    Private Sub ck확장기능_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck확장기능.CheckedChanged
        ' All three part-code controls follow the checkbox, and the choice is stored through cfg
        ' so it can be restored later.
        cb부위코드.Visible = Me.ck확장기능.Checked
        cb쇠고기_돼지_주류.Visible = Me.ck확장기능.Checked
        tb부위.Visible = Me.ck확장기능.Checked
        cfg("제품분류입력_확장기능", StrIF(Me.ck확장기능.Checked, "", "2"))
    End Sub

    Private Sub bt과거검색이력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles bt과거검색이력.Click
        ' Opens the recent-search menu just right of the button's top-left corner.
        Me.ct최근품목검색열.Show(Me.bt과거검색이력, New Point(18, 0))
    End Sub
    Private Sub 최근검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ctm최근검색1.Click, ctm최근검색2.Click, ctm최근검색3.Click, ctm최근검색4.Click, ctm최근검색5.Click, _
            ctm최근검색6.Click, ctm최근검색7.Click, ctm최근검색8.Click, ctm최근검색9.Click, ctm최근검색10.Click
        ' The clicked item's text is read as a number and located in a대분류콤보코드. A result of -1 means no
        ' match, and then nothing changes.
        Dim nnNO As Integer = drVAL(sender.Text, True)
        Dim id_ As Integer = ASCAN(a대분류콤보코드, nnNO)
        If id_ > -1 Then cb대분류.SelectedIndex = id_ : tb품명.Focus()
    End Sub

    Private Sub TBDC율입력()
        Dim xxx As Integer
        ' The cost is read once; each output box in xti is then compared with it.
        Dim 입고가 As Decimal = CDec(drVAL(tb입고가.Text, True))
        Dim 출고가 As Decimal
        For xxx = 0 To xth.Length - 1
            출고가 = CDec(drVAL(xti(xxx).Text, True))
            ' Both prices must be positive, which also rules out division by zero. Otherwise the
            ' label is blanked.
            If 출고가 > 0 And 입고가 > 0 Then
                ' The calculation mode is read again on every pass of the loop.
                Dim 계산방식 As Decimal = cfg숫자("", "", "")
                If 계산방식 = 0 Then
                    ' Margin on sale price. With cost 800 and price 1000: (1000-800)/1000*100 =
                    ' 20.
                    xth(xxx).Text = TRA((출고가 - 입고가) / 출고가 * 100, "", "", -1, -1) & ""
                ElseIf 계산방식 = 1 Then
                    ' Markup on cost. With the same numbers: (1000-800)/800*100 = 25.
                    xth(xxx).Text = TRA((출고가 - 입고가) / 입고가 * 100, "", "", -1, -1) & ""
                Else
                    xth(xxx).Text = ""
                End If
            Else
                xth(xxx).Text = ""
            End If
        Next
    End Sub

    Private Sub 최근검색추가(ByVal 검색어 As String)
        ' Repeating the newest term changes nothing, so the top entry never appears twice in a
        ' row.
        If ctm최근검색1.Text = 검색어 Then Exit Sub
        Dim xxx As Integer
        Dim 저장값 As String
        ' Shifts entries down by one from the bottom up, so entry 9 is dropped and entry 0 is
        ' copied into 1 before being replaced.
        For xxx = 9 To 1 Step -1
            al최근검색메뉴(xxx).Text = al최근검색메뉴(xxx - 1).Text
        Next
        ctm최근검색1.Text = 검색어
        저장값 = ""
        ' All ten texts are joined in order and saved as one value through cfg.
        For xxx = 0 To 9
            저장값 &= al최근검색메뉴(xxx).Text & ""
        Next
        cfg("", 저장값)
    End Sub

    Private Sub cb철강종류_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb철강종류.SelectedIndexChanged
        ' Only the text "품명" gives the two labels their captions; any other choice sets both to
        ' another fixed text.
        If cb철강종류.Text = "품명" Then
            lb비중.Text = "비중" : lb구조율.Text = "구조율" : Exit Sub
        Else
            lb비중.Text = "­­" : lb구조율.Text = "­­" : Exit Sub
        End If
    End Sub

    Private Sub bt색상지정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt색상지정.Click
        Dim xDial As New ColorForeBackDial
        ' The dialog receives the box's current background and foreground as HTML colours joined
        ' by a comma.
        xDial.p색상 = ColorTranslator.ToHtml(tb색상지정.BackColor) & "," & ColorTranslator.ToHtml(tb색상지정.ForeColor)
        xDial.is폰트Off = True
        If xDial.ShowDialog() = DialogResult.OK Then
            ' The returned text is read as two parts: the first part sets the background and the
            ' second the foreground.
            Dim xxx() As String = drSPLIT(xDial.p색상, "", 2, 1000)
            tb색상지정.BackColor = ColorTranslator.FromHtml(xxx(0))
            tb색상지정.ForeColor = ColorTranslator.FromHtml(xxx(1))
        End If
    End Sub
    Private Sub bt세부정보쇼핑몰_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt세부정보쇼핑몰.Click
        '/////비고
        Dim tmpFORM As New TextEdit
        tmpFORM.tb비고.Text = xtc.Text
        If tmpFORM.ShowDialog() = DialogResult.OK Then
            xtc.Text = tmpFORM.tb비고.Text
        End If
    End Sub

    Private Sub bt박스품목검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt박스품목검색.Click
        ' The box-item code shown before the search is read first, so the old link can be removed
        ' once the new choice is known.
        Dim nnCurxrq As Integer = drVAL(lb박스품목내부코드.Text, True)
        ' A match writes a six-character code and the name joined by ¶; no match writes 없음.
        Dim xx() As String = ITEMEDIT(0, tb박스품목검색.Text, "", False, False, False, False, 0, "") : If xx(0) > 0 Then lb박스품목내부코드.Text = drSTR(xx(0), 6) & "¶" & xx(1) Else lb박스품목내부코드.Text = "없음"
        Dim nnNewxrq As Integer = drVAL(lb박스품목내부코드.Text, True)
        Dim oleDBCN As New OleDb.OleDbConnection(config.ConnStr) : oleDBCN.Open() : Dim cmMain As OleDb.OleDbCommand = oleDBCN.CreateCommand
        Try
        ' The delete is keyed on the previously shown code and runs only when that code is
        ' positive.
        If nnCurxrq > 0 Then cmMain.CommandText = "DELETE FROM TB_품목포함구성 WHERE 내부코드=" & n품목코드 & " AND 구성품목=" & nnCurxrq : cmMain.ExecuteNonQuery()
        If nnNewxrq > 0 Then
            ' The new row pairs n품목코드 with the newly chosen code and is inserted only when that code
            ' is positive.
            cmMain.CommandText = "INSERT INTO TB_품목포함구성 (내부코드, 구성품목) VALUES (" & n품목코드 & "," & nnNewxrq & ")"
            cmMain.ExecuteNonQuery()
        End If
        Finally
            oleDBCN.Close()
        End Try
    End Sub
    Private Sub tb박스품목검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb박스품목검색.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : bt박스품목검색_Click(sender, e)
        End If
    End Sub

    Private Sub tb적정재고_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tbAS재고.TextChanged, tb적정재고.TextChanged, tb박스입수.TextChanged, tb이월단가.TextChanged, tb이월재고.TextChanged, _
            tb소비가.TextChanged, tb출고B가.TextChanged, tb출고A가.TextChanged, tb입고가.TextChanged, tb출고H가.TextChanged, _
            tb출고I가.TextChanged, tb출고G가.TextChanged, tb출고D가.TextChanged, tb출고C가.TextChanged, tb출고F가.TextChanged, _
            tb출고E가.TextChanged, tb출고V가.TextChanged, tb출고W가.TextChanged, tb출고U가.TextChanged, tb출고R가.TextChanged, _
            tb출고Q가.TextChanged, tb출고T가.TextChanged, tb출고S가.TextChanged, tb출고O가.TextChanged, tb출고P가.TextChanged, _
            tb출고N가.TextChanged, tb출고K가.TextChanged, tb출고J가.TextChanged, tb출고M가.TextChanged, tb출고L가.TextChanged
        ' One handler serves every numeric box. When drAT reports a + or - in the text, a fixed
        ' sequence of keystrokes is sent to the focused control.
        Dim acont As TextBox = sender : If drAT("+", acont.Text, False) > 0 OrElse drAT("-", acont.Text, False) > 0 Then SendKey("{BS}") : SendKey("{+}") : SendKey("{-}") : SendKey("{BS}") : SendKey("")
    End Sub
    Private Sub tb적정재고_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbAS재고.KeyUp, tb적정재고.KeyUp, tb박스입수.KeyUp, tb이월단가.KeyUp, tb이월재고.KeyUp, _
            tb소비가.KeyUp, tb출고B가.KeyUp, tb출고A가.KeyUp, tb입고가.KeyUp, tb출고H가.KeyUp, _
            tb출고I가.KeyUp, tb출고G가.KeyUp, tb출고D가.KeyUp, tb출고C가.KeyUp, tb출고F가.KeyUp, _
            tb출고E가.KeyUp, tb이월박스.KeyUp, tb출고V가.KeyUp, tb출고W가.KeyUp, tb출고U가.KeyUp, tb출고R가.KeyUp, _
            tb출고Q가.KeyUp, tb출고T가.KeyUp, tb출고S가.KeyUp, tb출고O가.KeyUp, tb출고P가.KeyUp, _
            tb출고N가.KeyUp, tb출고K가.KeyUp, tb출고J가.KeyUp, tb출고M가.KeyUp, tb출고L가.KeyUp
        ' On Enter, the raising box is re-read as a number and rewritten. The last branch formats
        ' it with config.xxPICPR.
        If e.KeyCode = Keys.Enter Then
            Dim acont As TextBox = sender
            Dim 컨트롤이름 As String = sender.Name.ToString()
            If 컨트롤이름 = "" Then
                acont.Text = TRA(CDec(drVAL(tb박스입수.Text, True)), config.xxPICEA, "", -1, -1)
            ElseIf 컨트롤이름 = "" Then
                tb적정재고.Text = TRA(CDec(drVAL(tb적정재고.Text, True)), config.xxPIC박스, "", -1, -1)
            ElseIf 컨트롤이름 = "" Then
                tbAS재고.Text = TRA(CDec(drVAL(tbAS재고.Text, True)), config.xxPICEA, "", -1, -1)
            ElseIf 컨트롤이름 = "" Then
                tb이월재고.Text = disp수량단가원본값(CDec(drVAL(tb이월재고.Text, True)))
            ElseIf 컨트롤이름 = "" Then
                tb이월단가.Text = disp수량단가원본값(CDec(drVAL(tb이월단가.Text, True)))
            Else
                acont.Text = TRA(CDec(drVAL(acont.Text, True)), config.xxPICPR, "", -1, -1)
            End If
        End If
    End Sub

    Private Sub 품명포커스(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tb품명.Focus()
    End Sub

    Private Sub bt클라우드_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt클라우드.Click
        ' Polling stops first so that a marker from an earlier upload is not handled while a new
        ' file is chosen.
        tm클라우드체커.Enabled = False
        ' An upload needs both the 4.6 runtime check and a positive image-server setting. If the
        ' runtime check fails, the method exits without the settings message.
        If Not C닷넷버전.is46이상() OrElse config.cfgFWORK_이미지서버 < 1 Then
            If Not C닷넷버전.닷넷46이상체크() Then Exit Sub
            MsgBox("자세한설정 >>> 서버쪽 설정에서 이미지서버경로를 지정해주셔야 합니다.", MsgBoxStyle.Information, "설정")
            Exit Sub
        End If

        ' Both libraries are requested before the file dialog opens.
        F유틸다운로드("zip.dll", 206336, False, "", True)
        F유틸다운로드("ionic.zip.dll", 1190000, False, "", False)

        Dim tmpFORM As New OpenFileDialog
        Dim dir1 As String = cfgRead("FORM_DataItemEdit2_품목사진열기경로", "", "").Trim
        Dim dir2 As String = cfgRead("FORM_ItemGet_품목사진열기경로", "", "").Trim
        ' The start folder prefers the other form's saved folder, then this form's, then D:\. A
        ' path is used only if it still exists.
        If dir1.Length > 0 And System.IO.Directory.Exists(dir1) Then
            tmpFORM.InitialDirectory = dir1
        ElseIf dir2.Length > 0 And System.IO.Directory.Exists(dir2) Then
            tmpFORM.InitialDirectory = dir2
        Else
            tmpFORM.InitialDirectory = "D:\"
        End If
        tmpFORM.Filter = "그림 파일 (*.jpg, *.jpeg)|*.jpg;*.jpeg"
        If tmpFORM.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The whole chosen path is checked, not only the file name; a failed check ends the
            ' upload before anything is saved.
            If Not is영숫자밑줄대시only(tmpFORM.FileName) Then
                MsgBox("한글평면영문업로드불가특수문자를제외한한글만가능합니다.", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The folder is saved under this form's key and becomes the second choice on the next
            ' upload.
            cfg("FORM_ItemGet_품목사진열기경로", IO.Path.GetDirectoryName(tmpFORM.FileName))
            If lb품목사진.Text.Trim.Length > 0 Then
                ' Names accumulate with ¶ between them: "a.jpg" followed by "b.jpg" gives
                ' "a.jpg¶b.jpg".
                lb품목사진.Text = lb품목사진.Text.Trim & "¶" & tmpFORM.SafeFileName
            Else
                lb품목사진.Text = tmpFORM.SafeFileName
            End If
            Dim FPath As String : Dim Fname As String : Dim cmd As String
            FPath = tmpFORM.FileName
            Fname = config.XDIR & "\IMG업로드_Click.ZD"
            ' Four lines (full path, file name, company number and user ID) are encrypted together
            ' and passed as the helper's argument.
            cmd = FEncry.F암호걸기("" & FPath & vbCrLf & tmpFORM.SafeFileName & vbCrLf & STRT(config.svCOMPNO, vbCrLf, "") & vbCrLf & config.xID, False)
            If System.IO.File.Exists(config.XDIR & "\dr.net.exe.config") Then System.IO.File.Delete(config.XDIR & "\dr.net.exe.config")
            If System.IO.File.Exists(config.XDIR & "\lgu.bot.dortetia.zip") Then System.IO.File.Delete(config.XDIR & "\lgu.bot.dortetia.zip")
            ' The process is not awaited. Completion is detected only through marker files that
            ' the timer polls for.
            Dim 업로드프로세스 As Process = System.Diagnostics.Process.Start(Fname, cmd)
            tm클라우드체커.Enabled = True
        End If
    End Sub
    Private Sub tm클라우드체커_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm클라우드체커.Tick
        '//다운로드-----------------------------------------------
        If System.IO.File.Exists(config.XDIR & "\다운로드완료_사진업로드포함.zd") Then
            tm클라우드체커.Enabled = False
            ' Any exception from the download step is swallowed, so the form stays open.
            Try : 다운로드완료_사진업로드포함() : Catch ex As Exception : End Try
        End If
        '//업로드-----------------------------------------------
        If System.IO.File.Exists(config.XDIR & "\업로드완료_tm클라우드체커.zd") Then
            tm클라우드체커.Enabled = False
            ' A finished upload clears the photo list, the picture, the counter and the navigation
            ' buttons, and resets n사진순번, ready for new uploads.
            lb품목사진.Text = "" : pb품목사진.Image = Nothing : lb사진갯수.Text = "" : lb사진갯수.Visible = False : bt이전.Visible = False : bt다음.Visible = False : n사진순번 = 0
        End If
    End Sub

    Private Sub tb평균매출일_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb평균매출일.TextChanged

    End Sub
End Class
