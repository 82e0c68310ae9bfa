Imports System.Windows.Forms
Imports FarPoint.Win.Spread.CellType
Imports System.Data
Imports System.Math

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks one grid row before electronic sending. It stops at the first failing rule, shows a
    ''' message and returns False. It returns True only after the serial lookup, registration
    ''' number, contact, name, email, amount and memo rules all pass.
    ''' </summary>
    Private Function F전송형식체크(ByVal 행 As Integer) As Boolean

        Dim 일련번호 As Integer

        Dim s매출자사업자등록번호 As String
        Dim s매출자명 As String
        Dim s매출자소속부서명 As String
        Dim s매출자담당자전자우편 As String
        Dim s매출자담당자전화번호 As String
        Dim s공급자메일 As String
        Dim s메모 As String

        Dim sInvoicee대표자성명 As String

        s매출자사업자등록번호 = ""
        s매출자명 = ""
        sInvoicee대표자성명 = ""
        s매출자소속부서명 = ""
        s매출자담당자전자우편 = ""
        s매출자담당자전화번호 = ""
        s공급자메일 = ""

        일련번호 = drVAL(fpS.Cells(행, f.pos("일련번호", True, True)).Text, True)
        ' The -1 test runs before the zero test, so a zero serial that avjt does not contain is
        ' reported as a mismatch rather than as a missing serial.
        avju = avjt.DefaultView.Find(일련번호)

        If avju = -1 Then
            MsgBox("일련번호가 일치하지 않습니다. " & (행 + 1), MsgBoxStyle.Critical, "form1")
            Return False
        End If

        If 일련번호 = 0 Then
            MsgBox("일련번호가 없습니다. " & (행 + 1), MsgBoxStyle.Critical, "form1")
            Return False
        End If

        '-------------------------------------------------

        Dim i매출자등록번호 As Integer
        Dim 공급자_사업자번호1 As Integer

        i매출자등록번호 = drVAL(fpS.Cells(행, f.pos("공급자등록번호", True, True)).Text, True)
        공급자_사업자번호1 = drVAL(drLEFT(fpS.Cells(행, f.pos("공급자사업자등록번호1", True, True)).Text, 1), True)

        s메모 = fpS.Cells(행, f.pos("메모", True, True)).Text

        s매출자사업자등록번호 = drLEFT(fpS.Cells(행, f.pos("공급자사업자등록번호", True, True)).Text, 12)
        s매출자명 = fpS.Cells(행, f.pos("공급자대표자명", True, True)).Text.Trim

        sInvoicee대표자성명 = fpS.Cells(행, f.pos("공급받는대표자성명", True, True)).Text.Trim()

        s매출자소속부서명 = drLEFT(fpS.Cells(행, f.pos("공급자담당부서", True, True)).Text, 12)
        s매출자담당자전자우편 = fpS.Cells(행, f.pos("공급자담당자메일", True, True)).Text
        s매출자담당자전화번호 = fpS.Cells(행, f.pos("공급자담당자전화번호", True, True)).Text

        ' The row's first 12 characters must equal what sv공급자대체 returns for empty arguments. Any
        ' other number stops the check here.
        If drLEFT(s매출자사업자등록번호, 12) <> VatUtil.sv공급자대체("", "", "", False, 0) Then
            '외부거래처=> 자사거래처: 사업자번호 수정 불가
            MsgBox("자사 거래처 사업자번호 수정 불가 행 " & (행 + 1), vbInformation, "사업자번호수정불가, 자사거래처=>" & VatUtil.sv공급자대체("", "", "", False, 0))
            Return False
        End If

        ' A value shorter than 12 characters after trimming blocks the send. Only the
        ' registration number is held to this length.
        If s매출자사업자등록번호.Trim.Length < 12 Then
            SIGN("XML전송불가 행 " & (행 + 1), 2, "사업자번호가 12자리 미만", True, False, True)
            Return False
        End If

        ' A blank contact email blocks the send. So does a blank result from sv공급자대체 for this
        ' registration number.
        If s매출자담당자전자우편.Trim.Length = 0 Or VatUtil.sv공급자대체("", "", drLEFT(s매출자사업자등록번호, 12), False, 0).Trim.Length = 0 Then
            SIGN("XML전송불가 행 " & (행 + 1), 2, "매출자 대표자가 없거나 매출자 세금계산서담당부서가 설정되지 않았습니다.", True, False, True)
            Return False
        End If

        ' An empty value skips this rule. A non-empty one must be exactly 4 characters and pass
        ' is진짜숫자로만. Because Or evaluates both sides, a 3-character value fails whatever is진짜숫자로만
        ' returns.
        If s매출자명.Length > 0 Then
            If s매출자명.Length <> 4 Or is진짜숫자로만(s매출자명) = False Then
                SIGN("XML전송불가 행 " & (행 + 1), 2, "매출자담담당자전화번호 및 휴대전화번호에 부적절한 문자가 있습니다. ", True, False, True)
                Return False
            End If
        End If

        ' The buyer representative field follows the same rules as the field above: empty skips,
        ' otherwise exactly 4 characters passing is진짜숫자로만.
        If sInvoicee대표자성명.Length > 0 Then
            If sInvoicee대표자성명.Length <> 4 Or is진짜숫자로만(sInvoicee대표자성명) = False Then
                SIGN("XML전송불가 행 " & (행 + 1), 2, "매출자담담당자전화번호 및 휴대전화번호에 부적절한 문자가 있습니다. ", True, False, True)
                Return False
            End If
        End If

        fpS.Cells(행, f.pos("", True, True)).Text = STRT(fpS.Cells(행, f.pos("", True, True)).Text, "", "")
        ' The seller email checked below comes from sv공급자대체 for this registration number, not from
        ' the grid's contact email cell.
        s공급자메일 = STRT(VatUtil.sv공급자대체("", "", drLEFT(s매출자사업자등록번호, 12), False, 0), "", "")

        ' If either address fails, the user chooses what to do. Yes skips this row by returning
        ' False. No continues to the remaining rules, so the row can still pass.
        If EmailAddressCheck(s공급자메일, False) = False Or EmailAddressCheck(fpS.Cells(행, f.pos("피공급자담당자이메일", True, True)).Text, False) = False Then
            Dim vbm As MsgBoxResult = MsgBox("메일계정오류: 이 건만 스킵하시겠습니까? " & (행 + 1) & Chr(13) & "항목이 틀리면 '아니오'를 누르신후 수정후 재전송바람", vbYesNo, "")
            If vbm = vbYes Then Return False
        End If

        ' AndAlso binds tighter than Or and OrElse. The test therefore reads (blank or zero
        ' amount) OrElse (reason "0" AndAlso zero deduction). For example, amount 100000 with
        ' reason "0" and deduction 0 enters the branch. A blank amount enters it whatever the
        ' reason.
        If fpS.Cells(행, f.pos("공급가액", True, True)).Text.Trim.Length = 0 Or drVAL(fpS.Cells(행, f.pos("공급가액", True, True)).Text, True) = 0 OrElse fpS.Cells(행, f.pos("수정사유", True, True)).Text = "0" AndAlso drVAL(fpS.Cells(행, f.pos("수정차감분", True, True)).Text, True) = 0 Then
            If fpS.Cells(행, f.pos("수정사유", True, True)).Text = config.x전자계산서_수정사유(1) Then
                '이중발행은 따로 처리토록 
            Else
                SIGN("XML전송불가 행 " & (행 + 1), 2, "수정분의 수정차감분 공급가액과 세액, 총 기재액을 입력해 주세요.", True, False, True)
                Return False
            End If
        End If

        ' Any non-blank memo blocks the send, and the memo text is shown in the message title.
        If s메모.Trim <> "" Then
            Call MsgBox("XML전송불가 행 " & (행 + 1) & "메모란을 지워주세요", MsgBoxStyle.Critical, "비고메세지" & s메모)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Handles the ctm공급자전자계산서 menu item. It runs sb전자계산서_reader first and confirms the active
    ''' row's serial is in avjt. It then calls F전자계산서조회 with True and the row's seller and buyer
    ''' codes.
    ''' </summary>
    Private Sub 전자계산서조회(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm공급자전자계산서.Click

        ' An empty grid has no active row to read, so the handler stops.
        If fpS.RowCount = 0 Then Return

        Dim 행 As Integer
        Dim 일련번호 As Integer
        Dim cn As OleDb.OleDbConnection


        행 = fpS.ActiveRowIndex()
        일련번호 = drVAL(fpS.Cells(행, f.pos("일련번호", True, True)).Text, True)

        cn = New OleDb.OleDbConnection(config.ConnStr)
        Call sb전자계산서_reader(cn, True, True)

        avju = avjt.DefaultView.Find(일련번호)

        If avju = -1 Then
            ' The cursor is set back to the arrow before the error message on the mismatch path.
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox("일련번호가 일치하지 않습니다. " & (행 + 1), MsgBoxStyle.Critical, "form1")
            Return
        End If

        Dim i공급자 As Integer = drVAL(fpS.Cells(행, f.pos("공급자", True, True)).Text, True)                      '매출자
        Dim i피공급자 As Integer = drVAL(fpS.Cells(행, f.pos("피공급자", True, True)).Text, True)                      '매입자

        Call VatUtil.F전자계산서조회(True, i공급자, i피공급자)

    End Sub

    ''' <summary>
    ''' Handles the ctm공급받는자전자계산서 menu item. It makes the same F전자계산서조회 call with False, but skips
    ''' the reader call and the serial lookup.
    ''' </summary>
    Private Sub 전자계산서상세내역(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm공급받는자전자계산서.Click

        If fpS.RowCount = 0 Then Return

        Dim i공급자, i피공급자 As Integer

        Dim 행 As Integer
        행 = fpS.ActiveRowIndex()

        i공급자 = drVAL(fpS.Cells(행, f.pos("공급자", True, True)).Text, True)            '매출자
        i피공급자 = drVAL(fpS.Cells(행, f.pos("피공급자", True, True)).Text, True)            '매입자

        Call VatUtil.F전자계산서조회(False, i공급자, i피공급자)

    End Sub

    ''' <summary>
    ''' Handles the ctm전자계산서상세내역 menu item. It shows the send result and the receipt, approval and
    ''' issue timestamps of the row's electronic invoice, with the correction reason as the message
    ''' title.
    ''' </summary>
    Private Sub 저장요청_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전자계산서상세내역.Click

        If fpS.RowCount = 0 Then Return

        Dim 행, 일련번호 As Integer
        Dim Xml전송문자열, 사유 As String

        Dim cn As OleDb.OleDbConnection

        행 = fpS.ActiveRowIndex

        일련번호 = drVAL(fpS.Cells(행, f.pos("일련번호", True, True)).Text, True)
        cn = New OleDb.OleDbConnection(config.ConnStr)

        Call sb전자계산서_reader(cn, True, True)

        avju = avjt.DefaultView.Find(일련번호)

        If avju = -1 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox("일련번호가 일치하지 않습니다. " & (행 + 1), MsgBoxStyle.Critical, "form1")
            Return
        End If

        Dim i공급자, i피공급자 As Integer

        i공급자 = drVAL(fpS.Cells(행, f.pos("공급자", True, True)).Text, True)            '매출자
        i피공급자 = drVAL(fpS.Cells(행, f.pos("피공급자", True, True)).Text, True)            '매입자

        사유 = fpS.Cells(행, f.pos("수정사유", True, True)).Text
        Xml전송문자열 = fpS.Cells(행, f.pos("전송결과", True, True)).Text

        ' A zero seller code stops the handler before the query runs.
        If i공급자 = 0 Then
            SIGN("일련번호가 없습니다. 저장요청바람", 2, "X", True, False, True)
            Return
        End If

        Dim dt전자계산서 As New DataTable
        dt전자계산서 = VatUtil.P전자계산서SEQ레코드(i공급자, i피공급자, False)

        ' Only the first row of the result's DefaultView is shown. An empty result shows nothing.
        If dt전자계산서.Rows.Count > 0 Then

            Dim rowData공급자 As DataRowView
            rowData공급자 = dt전자계산서.DefaultView(0)

            Dim m작성일자, m당초작성일자, m수진기관접수식별자, m승인번호, m승인번호_당초 As String

            m수진기관접수식별자 = NullToStr(rowData공급자("수진기관접수식별자"))
            m작성일자 = NullToStr(rowData공급자("작성일자"))
            m당초작성일자 = NullToStr(rowData공급자("당초작성일자"))
            m승인번호 = NullToStr(rowData공급자("승인번호"))
            m승인번호_당초 = NullToStr(rowData공급자("승인번호_당초"))

            ' Each 14-character value is split by position, taking SUBS as start and length. For
            ' example, "12345678901234" becomes "1234년 56월 78일 90:12:34". The approval numbers
            ' below are laid out the same way.
            m수진기관접수식별자 = SUBS(m수진기관접수식별자, 1, 4) + "년 " + SUBS(m수진기관접수식별자, 5, 2) + "월 " + SUBS(m수진기관접수식별자, 7, 2) + "일 " + SUBS(m수진기관접수식별자, 9, 2) + ":" + SUBS(m수진기관접수식별자, 11, 2) + ":" + SUBS(m수진기관접수식별자, 13, 2)
            m작성일자 = SUBS(m작성일자, 1, 4) + "년 " + SUBS(m작성일자, 5, 2) + "월 " + SUBS(m작성일자, 7, 2) + "일 " + SUBS(m작성일자, 9, 2) + ":" + SUBS(m작성일자, 11, 2) + ":" + SUBS(m작성일자, 13, 2)
            m당초작성일자 = SUBS(m당초작성일자, 1, 4) + "년 " + SUBS(m당초작성일자, 5, 2) + "월 " + SUBS(m당초작성일자, 7, 2) + "일 " + SUBS(m당초작성일자, 9, 2) + ":" + SUBS(m당초작성일자, 11, 2) + ":" + SUBS(m당초작성일자, 13, 2)
            m승인번호 = SUBS(m승인번호, 1, 4) + "년 " + SUBS(m승인번호, 5, 2) + "월 " + SUBS(m승인번호, 7, 2) + "일 " + SUBS(m승인번호, 9, 2) + ":" + SUBS(m승인번호, 11, 2) + ":" + SUBS(m승인번호, 13, 2)
            m승인번호_당초 = SUBS(m승인번호_당초, 1, 4) + "년 " + SUBS(m승인번호_당초, 5, 2) + "월 " + SUBS(m승인번호_당초, 7, 2) + "일 " + SUBS(m승인번호_당초, 9, 2) + ":" + SUBS(m승인번호_당초, 11, 2) + ":" + SUBS(m승인번호_당초, 13, 2)

            MsgBox(Xml전송문자열 & "수진기관접수식별자일시" & m수진기관접수식별자 & Chr(13) & "승인번호: " & m승인번호 & Chr(13) & _
                   "작성일자: " + m작성일자 & Chr(13) & "당초작성일자: " + m당초작성일자 & Chr(13) & "당초승인번호일자: " + m승인번호_당초, MsgBoxStyle.Information, 사유)
            rowData공급자 = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Opens the frm양식변경 dialog. On OK it saves the grid's column widths, resets the columns,
    ''' reapplies the widths by position and reloads the list.
    ''' </summary>
    Private Sub 양식변경(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click


        Dim _frm As New frm양식변경(43)
        _frm.MinimizeBox = False

        If _frm.ShowDialog() = DialogResult.OK Then

            ' VB array bounds are inclusive, so this array holds ColumnCount + 1 entries, and the
            ' last entry stays 0.
            Dim nW(fpS.ColumnCount) As Integer
            Dim i As Integer, 이전칼럼넓이 As Integer

            For i = 0 To fpS.ColumnCount - 1
                nW(i) = fpS.Columns(i).Width
            Next


            Call F칼럼리셋()

            ' Widths are matched by column index, not by column identity. Example: 10 old columns
            ' and 12 after the reset. Indices 0–9 get their old widths. Index 10 reads the spare
            ' zero entry and index 11 lies past the bound, so both become 50. An old width of 0
            ' also becomes 50.
            For i = 0 To fpS.Columns.Count - 1
                If i <= nW.GetUpperBound(0) Then
                    이전칼럼넓이 = nW(i)
                Else
                    이전칼럼넓이 = 0
                End If

                fpS.Columns(i).Width = IIf(이전칼럼넓이 = 0, 50, 이전칼럼넓이)
            Next

            Call F읽기("")
        End If
        _frm.Dispose()


    End Sub

    ''' <summary>
    ''' Toggling either check box reloads the list once is로드완료 allows it.
    ''' </summary>
    Private Sub 자료읽기(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck유효건.CheckedChanged, ck전자신고예정포함.CheckedChanged
        If is로드완료 = False Then Return
        Call F읽기("")
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the radio button being cleared and the one being set.
    ''' sbRadioCheck runs for both, but only the newly checked tab reloads.
    ''' </summary>
    Private Sub sbRditab전체(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab전체.CheckedChanged
        If is로드완료 = False Then Return
        Call sbRadioCheck()
        If rdtab전체.Checked = True Then
            s선택탭 = "전체"
            Call F읽기("")
        End If
    End Sub

    Private Sub sbRditab종이계산서(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab종이계산서.CheckedChanged
        If is로드완료 = False Then Return
        Call sbRadioCheck()
        If rdtab종이계산서.Checked = True Then
            ' In this handler s선택탭 is assigned after the reload, so during F읽기 it still holds the
            ' previous tab's label.
            Call F읽기("")
            s선택탭 = "종이계산서"
        End If
    End Sub

    Private Sub sbRditab전자계산서(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab전자계산서.CheckedChanged
        If is로드완료 = False Then Return
        Call sbRadioCheck()
        If rdtab전자계산서.Checked = True Then
            s선택탭 = "전자계산서"
            Call F읽기("")
        End If
    End Sub

    Private Sub sbRditab전자미전송(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab전자미전송.CheckedChanged
        If is로드완료 = False Then Return
        Call sbRadioCheck()
        If rdtab전자미전송.Checked = True Then
            s선택탭 = "전자미전송"
            Call F읽기("")
        End If
    End Sub

    Private Sub sbRditab국세청제출(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab국세청제출.CheckedChanged
        If is로드완료 = False Then Return
        Call sbRadioCheck()
        If rdtab국세청제출.Checked = True Then
            s선택탭 = "국세청제출"
            Call F읽기("")
        End If
    End Sub

    Private Sub sbRditab외부전자계산서(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab외부전자계산서.CheckedChanged
        If is로드완료 = False Then Return
        Call sbRadioCheck()
        If rdtab외부전자계산서.Checked = True Then
            s선택탭 = "외부전자계산서"
            Call F읽기("")
        End If

    End Sub

    Private Sub sbRditab무효계산서(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab무효계산서.CheckedChanged
        If is로드완료 = False Then Return

        Call sbRadioCheck()

        ' The invalid-invoice tab sets avjw instead of s선택탭 before reloading.
        If rdtab무효계산서.Checked = True Then
            avjw = True
            Call F읽기("")
        End If
    End Sub

    Private Sub sbRditab수정계산서(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab수정계산서.CheckedChanged

        If is로드완료 = False Then Return

        Call sbRadioCheck()

        ' The corrected-invoice tab reloads without changing s선택탭 or avjw.
        If rdtab수정계산서.Checked = True Then
            Call F읽기("")
        End If
    End Sub

    Private Sub 사업장담당호출(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb부서담당호출.SelectedIndexChanged

        ' Index 0 in the picker is ignored.
        If is로드완료 = False Or cb부서담당호출.SelectedIndex = 0 Then Exit Sub


        ' The entry text is split on commas. ReDim Preserve then fixes the array at six elements:
        ' short entries get Nothing in the missing slots, and any parts past the sixth are
        ' dropped.
        Dim s담당자() As String = Split(cb부서담당호출.Text, ",")
        ReDim Preserve s담당자(5)

        ' Parts 5, 0, 1, 3 and 4 go to fixed cells of FpS매출. Part 2 is not written to any cell.
        FpS매출.Cells(2, 27).Text = s담당자(5)
        FpS매출.Cells(6, 20).Text = s담당자(0)
        FpS매출.Cells(6, 27).Text = s담당자(1)
        FpS매출.Cells(7, 20).Text = s담당자(3)
        FpS매출.Cells(8, 20).Text = s담당자(4)

    End Sub

End Class
