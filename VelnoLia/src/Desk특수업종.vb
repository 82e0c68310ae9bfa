Imports LormeLia
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Formatting
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb

Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

    Private jro As Boolean
    Private jrw As fp유틸
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Saves edited grid rows: for every row whose 사업장번호 cell reads "Ins", it loads the 사업장기초
    ''' record with the same 순번, copies the row's cell texts into it and writes it back. When 재조회 is
    ''' True (the default), the list is then reloaded with jsd("").
    ''' </summary>
    Private Sub jsr(Optional ByVal 재조회 As Boolean = True)

        Dim f_con As OleDb.OleDbConnection
        Dim ora_dadp As OleDb.OleDbDataAdapter
        Dim ds As DataTable
        Dim cb As OleDbCommandBuilder

        ' With jro False nothing is saved and, since the method returns here, no reload happens
        ' either.
        If Not jro Then Exit Sub
        f_con = New OleDb.OleDbConnection(config.HostConnStr)
        Dim id As Integer
        Dim fild As String = ""
        For i = 0 To FpS.RowCount - 1
            If FpS.Cells(i, jrw.pos("사업장번호", True, True)).Text = "Ins" Then
                ' The cell text is implicitly converted to Integer, so a 순번 cell that is not
                ' numeric throws here before any query runs.
                id = FpS.Cells(i, jrw.pos("순번", True, True)).Text

                fild = "select * from 사업장기초 where 순번 = " & id

                ora_dadp = New OleDb.OleDbDataAdapter(fild, f_con)

                ' The command builder derives the UPDATE command from this single-table SELECT,
                ' which is what lets ora_dadp.Update write the edited row back.
                cb = New OleDb.OleDbCommandBuilder(ora_dadp)

                ds = New DataTable

                ora_dadp.Fill(ds)

                ' When no record has this 순번, the row is skipped without any message.
                If ds.Rows.Count > 0 Then
                    With ds.Rows(0)

                        .Item("거래처명") = FpS.Cells(i, jrw.pos("거래처명", True, True)).Text

                        .Item("사업자번호") = util.drVAL(FpS.Cells(i, jrw.pos("사업자번호", True, True)).Text, True)
                        .Item("주민번호") = util.drVAL(FpS.Cells(i, jrw.pos("주민번호", True, True)).Text, True)
                        .Item("담당자이름") = FpS.Cells(i, jrw.pos("담당자이름", True, True)).Text
                        .Item("전화번호") = FpS.Cells(i, jrw.pos("전화번호", True, True)).Text
                        ' From here on most fields are stored upper-cased, while 메모사항 and the
                        ' remaining contact and account fields keep the text as typed.
                        .Item("FTS10") = FpS.Cells(i, jrw.pos("FTS10", True, True)).Text.ToUpper
                        .Item("세무프로") = FpS.Cells(i, jrw.pos("세무프로", True, True)).Text.ToUpper
                        .Item("사업자별칭") = FpS.Cells(i, jrw.pos("사업자별칭", True, True)).Text.ToUpper
                        .Item("신고인사업자번호") = FpS.Cells(i, jrw.pos("신고인사업자번호", True, True)).Text.ToUpper
                        .Item("신고인주민번호") = FpS.Cells(i, jrw.pos("신고인주민번호", True, True)).Text.ToUpper
                        .Item("사업장우편번호") = FpS.Cells(i, jrw.pos("사업장우편번호", True, True)).Text.ToUpper
                        .Item("사업장주소") = FpS.Cells(i, jrw.pos("사업장주소", True, True)).Text.ToUpper
                        .Item("업태") = FpS.Cells(i, jrw.pos("업태", True, True)).Text.ToUpper
                        .Item("메모사항") = FpS.Cells(i, jrw.pos("메모사항", True, True)).Text
                        .Item("개인법인구분") = util.drVAL(FpS.Cells(i, jrw.pos("개인법인구분", True, True)).Text, True)
                        .Item("사업장구분") = FpS.Cells(i, jrw.pos("사업장구분", True, True)).Text
                        .Item("입금계좌") = FpS.Cells(i, jrw.pos("입금계좌", True, True)).Text
                        .Item("팩스") = FpS.Cells(i, jrw.pos("팩스", True, True)).Text
                        .Item("전용전화") = FpS.Cells(i, jrw.pos("전용전화", True, True)).Text
                        ' Records who changed the row and on what day, as the user name followed
                        ' by "(" and the date from config.x가상시계 in yyyy-MM-dd form.
                        .Item("최종변경자") = config.xJIGWON명 + "(" & Format(config.x가상시계, "yyyy-MM-dd")
                    End With

                    ora_dadp.Update(ds)

                    ' jro is cleared after the first saved row, but the loop keeps going, so every
                    ' "Ins" row is still saved in this call; later calls return at once until jro
                    ' is set again.
                    jro = False

                End If
            End If
        Next

        If 재조회 Then
            jsd("")
        End If

    End Sub

    Private Sub ck전체거래처_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체거래처.CheckedChanged
        jsd("")

    End Sub

    ''' <summary>
    ''' Any of the three filter check boxes reloads the full list with an empty search term.
    ''' </summary>
    Private Sub ck유효기간_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck유효기간.CheckedChanged, ck업종.CheckedChanged, ck기간.CheckedChanged
        jsd("")

    End Sub

    Private Sub bt상호검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt상호검색.Click
        ' Reloads the list using the typed 거래처 text as the search term.
        jsd(tb거래처.Text)

    End Sub

    ''' <summary>
    ''' Opens the e-invoice supplier registration for the active row and decides the applicant kind
    ''' automatically: a non-empty 공급자_비고 makes it 보조사업장, otherwise 대표.
    ''' </summary>
    Private Sub ctm전자계산서공급자신청_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전자계산서공급자신청.Click
        Dim k1 As Integer
        Dim k2 As Integer

        Dim gubun대표 As String

        Dim MgtNo As String
        Dim biz As String
        Dim 아이디 As String
        Dim 약칭 As String

        Dim param As String

        Dim row As Integer = Me.FpS.ActiveRowIndex
        If Me.FpS.RowCount = 0 Then Exit Sub

        k1 = FpS.Cells(row, jrw.pos("순번", True, True)).Value
        k2 = FpS.Cells(row, jrw.pos("거래처코드", True, True)).Value
        ' A 순번 of zero means the row has no saved record, so the request stops with a message
        ' instead of sending SeqNo=0.
        If k1 = 0 Then

            util.SIGN("거래처 텝에서 등록하시겠습니까?", 2, "", True, False, True)
            Exit Sub
        End If

        gubun대표 = "대표"

        If Not FpS.Cells(row, jrw.pos("공급자_비고", True, True)).Text.Trim = "" Then
            gubun대표 = "보조사업장"
        End If

        ' The code and business number read here are only shown in the confirmation prompt; the
        ' request itself sends 순번 as SeqNo.
        MgtNo = DBUtil.GuraeRead("거래처코드", k1, False, False)

        biz = DBUtil.GuraeRead("사업자번호", k1, False, False)
        아이디 = FpS.Cells(row, jrw.pos("전자세금계산서아이디", True, True)).Text
        약칭 = FpS.Cells(row, jrw.pos("거래처명", True, True)).Text

        ' Without an e-invoice ID the request is refused, because ID is a required part of the
        ' parameters.
        If 아이디.Trim = "" Then
            util.SIGN("전자세금계산서 아이디를 먼저 입력하십시오.", 2, "", True, False, True)
            Exit Sub
        End If

        If MsgBox(MgtNo & " / " & biz & " / " & 아이디 & " 공급자 신청을 하시겠습니까?", MsgBoxStyle.YesNo, "전자계산서 공급자신청") = MsgBoxResult.Yes Then
            ' Example: 순번 15, ID abc and an empty 공급자_비고 give "Gubun=대표&SeqNo=15&ID=abc".
            param = "Gubun=" & gubun대표 & "&SeqNo=" & k1 & "&ID=" & 아이디

            ' Process.Start opens the page with param appended as its query string.
            Process.Start("http://service.example/KT/ReqSupplier.aspx?" & param)
        End If

    End Sub


    Private Sub bt다시읽기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다시읽기.Click

        jsd("")

    End Sub

    ''' <summary>
    ''' Same request as the automatic version, but when 공급자_비고 is filled the user chooses the
    ''' applicant kind, and the parameters also carry 약칭 and an empty Etc.
    ''' </summary>
    Private Sub ctm전자계산서공급자신청2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전자계산서공급자신청2.Click
        Dim k1 As Integer
        Dim k2 As Integer

        Dim gubun대표 As String

        Dim MgtNo As String
        Dim biz As String
        Dim 아이디 As String
        Dim 약칭 As String

        Dim param As String

        Dim row As Integer = Me.FpS.ActiveRowIndex
        If Me.FpS.RowCount = 0 Then Exit Sub

        k1 = FpS.Cells(row, jrw.pos("순번", True, True)).Value
        k2 = FpS.Cells(row, jrw.pos("거래처코드", True, True)).Value
        If k1 = 0 Then

            util.SIGN("거래처 텝에서 등록하시겠습니까?", 2, "", True, False, True)
            Exit Sub
        End If

        gubun대표 = "대표"

        If Not FpS.Cells(row, jrw.pos("공급자_비고", True, True)).Text.Trim = "" Then
            If MsgBox("보조사업장으로 신청하시겠습니까?", MsgBoxStyle.YesNo, "공급자신청") = MsgBoxResult.Yes Then
                gubun대표 = "보조사업장"
            Else
                gubun대표 = "대표"
            End If
        End If

        MgtNo = DBUtil.GuraeRead("거래처코드", k1, False, False)

        biz = DBUtil.GuraeRead("사업자번호", k1, False, False)
        아이디 = FpS.Cells(row, jrw.pos("전자세금계산서아이디", True, True)).Text
        약칭 = FpS.Cells(row, jrw.pos("거래처명", True, True)).Text
        Dim etc As String = ""

        If 아이디.Trim = "" Then
            util.SIGN("전자세금계산서 아이디를 먼저 입력하십시오.", 2, "", True, False, True)
            Exit Sub
        End If

        If MsgBox(MgtNo & " / " & biz & " / " & 아이디 & " 공급자 신청을 하시겠습니까?", MsgBoxStyle.YesNo, "전자계산서 공급자신청") = MsgBoxResult.Yes Then
            param = "Gubun=" & gubun대표 & "&SeqNo=" & k1 & "&ID=" & 아이디 & "&약칭=" & 약칭 & "&Etc=" & etc

            Process.Start("http://service.example/KT/ReqSupplier.aspx?" & param)

            ' The list is reloaded as soon as the registration is launched, before it can have
            ' finished, so the message asks for another manual reload afterwards.
            util.SIGN("신청을 마친 후 다시 읽기를 하십시오.", 5, "", True, False, True)
            jsd("")
        End If

    End Sub



    ''' <summary>
    ''' Recalculates the active row's prepaid e-invoice and SMS balances and writes the results into
    ''' that row's grid cells.
    ''' </summary>
    Private Sub bt전자계산서요금정산_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자계산서요금정산.Click

        Dim ga1 As Integer
        Dim ga2 As Integer
        Dim pmgt As String
        Dim amt As Integer
        Dim i As Integer

        Dim lc As String

        i = FpS.ActiveRowIndex
        If Me.FpS.RowCount = 0 Then Exit Sub

        ga1 = FpS.Cells(i, jrw.pos("순번", True, True)).Value
        ga2 = FpS.Cells(i, jrw.pos("거래처코드", True, True)).Value
        ' Both usage flags are parsed through util.drVAL and then CInt, so only a value above zero
        ' enables the matching recalculation.
        Dim sms사용 As Integer = CInt(util.drVAL(FpS.Cells(i, jrw.pos("SMS사용", True, True)).Text, True))
        Dim 계산서사용 As Integer = CInt(util.drVAL(FpS.Cells(i, jrw.pos("전자세금계산서사용", True, True)).Text, True))

        lc = FpS.Cells(i, jrw.pos("전자세금계산서아이디", True, True)).Text
        pmgt = FpS.Cells(i, jrw.pos("SMS발송아이디", True, True)).Text

        Me.Cursor = Cursors.WaitCursor
        ' The e-invoice balance is recalculated only when the service is in use and an ID is
        ' present; VatUtil.F요금재정산 returns the balance through amt.
        If 계산서사용 > 0 And lc.Length > 0 Then
            If VatUtil.F요금재정산(lc, amt, ga2) Then
                ' The cell changes only when the recalculation reports success, and otherwise it
                ' keeps its old value.
                FpS.Cells(i, jrw.pos("전자세금계산서잔액", True, True)).Value = amt
            End If
        End If

        If sms사용 > 0 And pmgt.Length > 0 Then
            ' amt is reused, so the SMS result overwrites the e-invoice value, which has already
            ' been stored in its cell by this point.
            If SMS요금재정산(pmgt, amt, ga2) Then
                FpS.Cells(i, jrw.pos("SMS개별잔액", True, True)).Value = amt
            End If
        End If
        ' The wait cursor is restored only when both steps return normally.
        Me.Cursor = Cursors.Arrow

    End Sub
End Class
