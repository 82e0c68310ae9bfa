#Region "Imports 목록"
Imports System.Data.OleDb
#End Region

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Forwards to avmg with False and does nothing else.
    ''' </summary>
    Private Sub ctm복사읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm복사읽기.Click
        avmg(False)
    End Sub

    ''' <summary>
    ''' After the modal choice dialog closes, the sales sheet is refilled with an empty supplier
    ''' key, which makes the configured default entry apply, and with the extra fields enabled.
    ''' </summary>
    Private Sub bt공급자등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt공급자등록.Click
        Dim f공급자등록선택 As New frm복수공급자등록선택
        f공급자등록선택.ShowDialog()
        f공급자등록선택.Dispose()

        복수공급자적용(FpS매출, "", True)
    End Sub

    ''' <summary>
    ''' Copies one entry of config.xl복수공급자 into fixed cells of sheet t. Entry element 1 is the key
    ''' compared with 선택거래처, and the other elements are read by fixed position.
    ''' </summary>
    Private Sub 복수공급자적용(ByVal t As FarPoint.Win.Spread.SheetView, Optional ByVal 선택거래처 As String = "" _
                     , Optional ByVal b지역변수이용 As Boolean = False)

        Dim e셀위치 As Integer

        Dim 선택된공급자인덱스 As Integer = 0

        ' This default index is only used when the caller passes no supplier key.
        Dim i옵션 As Integer = Convert.ToInt32(util.cfg숫자("사용안함", 0, ""))

        ' The list is rebuilt before it is read, so the search below sees the current entries.
        VatUtil.F복수공급자배열작성()

        Dim v세액종사업장번호 As String

        If 선택거래처 = "" Then 선택거래처 = config.xl복수공급자(i옵션)(1)


        ' Linear search that stops at the first entry whose key matches. With no match the index
        ' stays 0, so the first entry is used. For example, if entries 2 and 4 both match, entry 2
        ' is used.
        For e셀위치 = 0 To config.xl복수공급자.Count - 1
            If config.xl복수공급자(e셀위치)(1) = 선택거래처 Then
                선택된공급자인덱스 = e셀위치

                Exit For
            End If
        Next

        If b지역변수이용 Then
            ' The entry's own element 14 wins, and the stored setting is the fallback only when
            ' that element is blank.
            v세액종사업장번호 = config.xl복수공급자(선택된공급자인덱스)(14).ToString.Trim
            If v세액종사업장번호 = "" Then v세액종사업장번호 = util.cfgRead("세액종사업장번호", "", "").Trim

            If v세액종사업장번호.Trim <> "" Then
                ' After dashes are removed the value must be exactly 4 characters. For example,
                ' "12-34" becomes "1234" and is kept, while "123" is cleared with a message, so an
                ' empty value is written to the cell.
                If util.STRT(v세액종사업장번호, "-", "").Length <> 4 Then
                    v세액종사업장번호 = ""
                    MsgBox("세액종사업장번호의 종사업장번호 형식과 맞지 않습니다.[참고사항입력의 세액종사업장번호값 오류]")
                End If
            End If

            ' This cell is written only in this mode; otherwise its previous text is left
            ' unchanged.
            t.Cells(2, 11).Text = v세액종사업장번호
        End If

        t.Cells(2, 4).Text = config.xl복수공급자(선택된공급자인덱스)(1)               '숫단위좌표값
        t.Cells(3, 4).Text = config.xl복수공급자(선택된공급자인덱스)(0)               '숫단위좌표값

        t.Cells(3, 11).Text = config.xl복수공급자(선택된공급자인덱스)(2)              '숫단위좌표값
        t.Cells(4, 4).Text = config.xl복수공급자(선택된공급자인덱스)(5)               '숫단위좌표값
        t.Cells(5, 4).Text = config.xl복수공급자(선택된공급자인덱스)(3)               '숫단위좌표값
        t.Cells(5, 11).Text = config.xl복수공급자(선택된공급자인덱스)(4)             '숫단위좌표값
        ' Department and person come from config rather than the entry, and together with entries
        ' 8 and 9 they are filled only in this mode.
        If b지역변수이용 Then
            t.Cells(6, 4).Text = config.SV부서
            t.Cells(6, 11).Text = config.SV담당

            t.Cells(7, 4).Text = config.xl복수공급자(선택된공급자인덱스)(8)             '숫단위좌표값
            t.Cells(8, 4).Text = config.xl복수공급자(선택된공급자인덱스)(9)             '숫단위좌표값
        End If


    End Sub

    ''' <summary>
    ''' Shows the help window without blocking, at the address UtilWebService.url_Help returns for
    ''' 130.
    ''' </summary>
    Private Sub bt도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim f도움 As New QNAhelp
        f도움.url = UtilWebService.url_Help(130)
        f도움.Show()
    End Sub

    ''' <summary>
    ''' Refuses to start while the date-omission box is checked, and also needs
    ''' VatUtil.config전자계산서_서버정상 to return True before the resend begins.
    ''' </summary>
    Public Sub bt전자계산서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자계산서.Click
        If ck작성일자인쇄생략.Checked Then
            MsgBox("[작성일자인쇄생략] 을 체크한 경우, 전자계산서발행 기능을 이용할 수 없습니다.", vbOKOnly)
            Exit Sub
        End If


        If VatUtil.config전자계산서_서버정상() = False Then Return

        전자계산서재전송()

    End Sub

    ''' <summary>
    ''' Runs in phases: a status lookup per checked row, a total-count limit, per-row validation, a
    ''' confirmation dialog and certification, handling of at most one previously sent row, then
    ''' sending. Every early exit before the copy step leaves the database untouched, but the copy
    ''' step writes before any send happens.
    ''' </summary>
    Private Sub 전자계산서재전송()
        Dim r발송성공행위치 As Integer
        Dim i행위치 As Integer
        Dim i건수 As Integer
        Dim a인쇄건수 As Integer
        Dim sql As String
        Dim x As OleDbCommand
        Dim c As OleDbConnection
        Dim b거래소성공여부 As Boolean
        Dim V사업자번호 As String
        Dim F전송여부 As Boolean
        Dim f사업자번호 As frmSIGN

        Dim s내용 As String
        Dim cIssueFlag As String
        Dim b계산서작성일자경고 As Boolean

        al전자발송성공레코드 = New ArrayList

        ' An empty sheet ends the run before the success list is used.
        If fpS.RowCount = 0 Then Exit Sub

        If rdtab외부전자계산서.Checked Then
            MsgBox("외부 전자계산서가 선택된 경우 전자계산서 발행기능을 사용할 수 없습니다.", vbInformation + vbOKOnly, "확인")
            Exit Sub
        End If

        If ck작성일자인쇄생략.Checked Then
            MsgBox("작성일자인쇄생략 체크된 경우 전자계산서발행기능 사용 불가합니다.", vbCritical + vbOKOnly, "전자계산서발행기능 사용불가")
            Exit Sub
        End If

        i재선택행 = fpS.ActiveRowIndex

        '거래처별 체크 테스트

        V사업자번호 = ""

        ' The progress window and status lookups exist only while this setting is 0. The setting
        ' is read again before each later use and before the window is closed.
        If util.cfg숫자("업무진행중단유무", "업무진행중단코드", "") = 0 Then
            f사업자번호 = util.SIGN("사업자번호 확인중입니다.", 2, False, True, False, True)
            Application.DoEvents()
        End If

        Dim n확인행 As Integer = 0
        Dim c사업자번호 As String

        For r사업자행 As Integer = 0 To fpS.RowCount - 1
            ' Column 0 holds the selection checkbox; only checked rows take part in every phase.
            If fpS.Cells(r사업자행, 0).Value = True Then
                c사업자번호 = util.drLEFT(fpS.Cells(r사업자행, f.pos("공급받는자 사업자번호", True, True)).Text, 12)

                If util.cfg숫자("업무진행중단유무", "업무진행중단코드", "") = 0 Then

                    f사업자번호.Text = c사업자번호

                    Application.DoEvents()

                    ' Fills V사업자번호 with the lookup result. A result of "없음" or one starting with
                    ' "93100" passes silently, while any other result asks the user, and No closes
                    ' the progress window and abandons the run.
                    util.휴폐업사업자번호조회(c사업자번호, V사업자번호, False)

                    If V사업자번호 <> "없음" Then
                        If util.drLEFT(V사업자번호, 5) <> "93100" Then
                            If MsgBox(V사업자번호 + "사업자로 조회됩니다." + vbCrLf + "계속 진행하시겠습니까?", vbYesNo, c사업자번호) = vbYes Then
                            Else
                                f사업자번호.Close()
                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' Counted for every checked row whatever the lookup said, so zero means nothing
                ' was selected.
                n확인행 += 1

            End If
        Next

        If util.cfg숫자("업무진행중단유무", "업무진행중단코드", "") = 0 Then
            f사업자번호.Close()

        End If

        If n확인행 = 0 Then
            util.SIGN("전자계산서 발행 가능한 건이 존재하지 않습니다.", 2, "확인", True, False, True)
            Exit Sub
        End If

        ' This one connection is opened here and reopened later for the record copy and the second
        ' avkq call.
        c = New OleDbConnection(config.ConnStr)
        c.Open()
        x = c.CreateCommand

        '전체 건수 확인

        For i행위치 = 0 To fpS.RowCount - 1

            If fpS.Cells(i행위치, 0).Value = True Then

                ' Each checked row's column value goes into the count query, and its scalar is
                ' added to the running total i건수.
                r발송성공행위치 = util.drVAL(fpS.Cells(i행위치, f.pos("UNREADABLE_COLUMN", True, True)).Text, True)

                x.CommandText = "UNREADABLE_SQL " & r발송성공행위치
                i건수 += x.ExecuteScalar

                ' The limit is tested on the running total after each row. For example, rows
                ' giving 60 and then 45 stop at the second row with 105, after the connection is
                ' closed.
                If i건수 > 99 Then
                    c.Close()
                    MsgBox("100건 이상은 재전송 사용불가입니다." + vbCrLf + "100건 미만으로 선택 오류수정후 사용하십시오.", vbCritical + vbOKOnly, "100건미만으로 선택하십시오.")
                    Exit Sub
                End If
            End If

        Next

        ' avkq is called while the connection is still open, and it is called again the same way
        ' before sending.
        avkq(c, True, False)

        c.Close()

        Dim c계산서작성일자 As String
        Dim n성공건수 As Integer
        Dim c적요 As String
        Dim n총인쇄건수B As Integer
        Dim r계산서전송행 As Integer

        b계산서작성일자경고 = False

        c계산서작성일자 = ""

        For i행위치 = 0 To fpS.RowCount - 1

            If fpS.Cells(i행위치, 0).Value = True Then

                ' avmm is checked for every checked row, and a False result stops the whole run
                ' before anything is sent.
                If avmm(i행위치) = False Then
                    Exit Sub
                End If

                n성공건수 += 1

                a인쇄건수 = CInt(util.drVAL(fpS.Cells(i행위치, f.pos("전송성공행위치", True, True)).Text, True))

                c사업자번호 = fpS.Cells(i행위치, f.pos("공급받는자사업자번호", True, True)).Text

                ' Only the first checked row's date is kept; it is passed to the confirmation
                ' dialog.
                If c계산서작성일자 = "" Then
                    c계산서작성일자 = fpS.Cells(i행위치, f.pos("작성일자", True, True)).Text
                End If

                c적요 = fpS.Cells(i행위치, f.pos("적요", True, True)).Text

                ' The first character of the total amount; "-" exempts the row from the remark
                ' rule below.
                cIssueFlag = util.drLEFT(fpS.Cells(i행위치, f.pos("합계금액", True, True)).Text, 1)

                s내용 = fpS.Cells(i행위치, f.pos("비고", True, True)).Text.Trim

                If cIssueFlag <> "-" Then
                    If s내용.Length > 0 Then
                        ' A remark may be empty, but otherwise it must be exactly 24 characters
                        ' after trimming. The message shows the 1-based row number.
                        If s내용.Length <> 24 Then
                            MsgBox("비고는 24자가 되어야합니다." + vbCrLf + CStr(i행위치 + 1), vbInformation + vbOKOnly, s내용)

                            Exit Sub
                        End If
                    End If
                End If

                ' The 1-based row number is appended to the label, and the warning flag is shared
                ' across all rows.
                If VatUtil.F전자계산서작성일자체크(c적요, cIssueFlag, "전산개발팀문의" + CStr(i행위치 + 1), b계산서작성일자경고) = False Then
                    Exit Sub
                End If

                ' A row with a buyer number and a positive 전송성공행위치 counts as already sent. r계산서전송행
                ' keeps the last such row.
                If c사업자번호.Trim <> "" Then
                    If a인쇄건수 > 0 Then       '전자계산서 재전송시 수정
                        n총인쇄건수B = n총인쇄건수B + 1

                        r계산서전송행 = i행위치

                    End If
                End If

            End If

        Next

        ' The dialog receives the number of validated rows and the first date. Its radio button
        ' decides F전송여부, and Cancel ends the run.
        Dim oFscr As New eTaxPrAsk           ' 전자거래명세표 발행 질문
        oFscr.n총인쇄건수 = n성공건수
        oFscr.c과세 = c계산서작성일자
        oFscr.ShowDialog()

        F전송여부 = oFscr.rd전자거래명세표포함.Checked

        If oFscr.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        If VatUtil.P전자계산서인증(n성공건수, 0, False, "", True) = False Then
            Exit Sub
        End If

        Dim b계산서전송기록있음 As Boolean
        Dim n계산서전송기록 As Integer

        b계산서전송기록있음 = False

        ' Two or more already-sent rows stop the run, so at most one such row is handled per run.
        If n총인쇄건수B > 1 Then           '재전송인 경우 일괄재전송은 마스터 테이블 전자계산서문서번호 자동채번 수정불가하므로 하나씩
            MsgBox("재전송은 건건이 수행할 수 있습니다." + vbCrLf + "전기전송건이 세팅되어 있습니다.", vbInformation + vbOKOnly, "재전송은 건건이 수행" + CStr(n총인쇄건수B) + "건")

            Exit Sub

        Else
            If n총인쇄건수B = 1 Then

                If vbNo = MsgBox(CStr(r계산서전송행 + 1) + "행은 전기전송건입니다." + vbCrLf + vbCrLf + "전기전송건에 대한 재전송을  진행하시겠습니까? ", vbYesNo, "전기전송건에 대한 재전송을 계속하시겠습니까? ") Then
                    Exit Sub
                End If

                n계산서전송기록 = fpS.Cells(r계산서전송행, f.pos("업무전자계산서문서번호", True, True)).Value

                ' An empty result reloads the sheet and stops, "M" copies the record, and any
                ' other value stops silently.
                s내용 = VatUtil.P전자계산서상태변경메뉴(fpS, f, rd매입.Checked, r계산서전송행, n계산서전송기록)

                If s내용 = "" Then

                    F읽기("")

                    MsgBox("건건이 전자계산서를 상태관리에서 수정 후" + vbCrLf + "재전송 하십시오.", vbInformation + vbOKOnly, "확인")

                    Exit Sub

                Else
                    If s내용 = "M" Then

                        ' Loads the record for the row's document number through an adapter, so
                        ' the command builder can generate the insert.
                        sql = "Select * From tb_개별계산서 Where 전자계산서문서번호 = " + CStr(n계산서전송기록)

                        c.Open()

                        avjs = New OleDbDataAdapter(sql, c)
                        Dim cb As New OleDbCommandBuilder(avjs)

                        Dim dt1 As New DataTable

                        avjs.Fill(dt1)

                        If dt1.Rows.Count > 0 Then

                            Dim nr As DataRow
                            nr = dt1.NewRow
                            Dim nID As Integer
                            Dim c컬럼명 As String

                            ' The new row copies every column of the first match except those
                            ' whose upper-cased caption starts with "전자계산서문서번호" in its first 13
                            ' characters.
                            For nID = 0 To dt1.Columns.Count - 1
                                c컬럼명 = util.drLEFT(dt1.Columns.Item(nID).Caption.ToUpper, 13)

                                If c컬럼명 <> "전자계산서문서번호" Then
                                    If c컬럼명 = "전자계산서문서번호".ToUpper Then

                                    Else
                                        nr.Item(nID) = dt1.Rows(0).Item(nID)

                                    End If
                                End If
                            Next

                            dt1.Rows.Add(nr)
                            avjs.Update(dt1)

                            x = c.CreateCommand
                            x.CommandText = "UNREADABLE_SQL"
                            ' n계산서전송기록 is replaced by the follow-up query's scalar. If no record
                            ' was found, it keeps the number read from the sheet.
                            n계산서전송기록 = x.ExecuteScalar
                        End If

                        c.Close()

                        ' The row is pointed at that number, 전기전송건 is set to -1 and the success
                        ' time is cleared, so the send loop uses the updated values.
                        fpS.Cells(r계산서전송행, f.pos("업무전자계산서문서번호", True, True)).Value = n계산서전송기록
                        fpS.Cells(r계산서전송행, f.pos("전기전송건", True, True)).Value = -1
                        fpS.Cells(r계산서전송행, f.pos("전자계산서발행성공시각", True, True)).Value = ""

                    Else
                        Exit Sub
                    End If
                End If
            End If
        End If
        c.Open()

        avkq(c, True, False)

        c.Close()

        For i행위치 = 0 To fpS.RowCount - 1
            If fpS.Cells(i행위치, 0).Value = True Then
                If avmm(i행위치) = False Then
                    Exit Sub
                End If

                r발송성공행위치 = CInt(fpS.Cells(i행위치, f.pos("업무전자계산서문서번호", True, True)).Text)
                ' 국세청전송 sets a인쇄건수, which is forced to 0 below when 적요 is blank.
                a인쇄건수 = CInt(util.drVAL(fpS.Cells(i행위치, f.pos("국세청전송", True, True)).Text, True))

                c적요 = fpS.Cells(i행위치, f.pos("적요", True, True)).Text

                If c적요.Trim = "" Then
                    a인쇄건수 = 0
                End If

                If WORK = 1 Then
                    b거래소성공여부 = VatUtil.P전자계산서발송(fpS, f, False, i행위치, a인쇄건수, F전송여부, r발송성공행위치, New ArrayList)

                Else
                    b거래소성공여부 = VatUtil.P전자계산서발송(fpS, f, True, i행위치, a인쇄건수, F전송여부, r발송성공행위치, New ArrayList)

                End If

                ' Only successes are recorded; a failed send does not stop the loop.
                If b거래소성공여부 Then
                    al전자발송성공레코드.Add(r발송성공행위치)

                End If

            End If
        Next

        ' The sheet is reloaded and completion is reported even when some sends failed.
        F읽기("")

        MsgBox("재전송을 완료하였습니다.", vbInformation + vbOKOnly, "확인")
    End Sub
End Class
