Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' jrv carries the column from Fp_EnterCell to Fp_EditModeOn, which resets it to 0 after use.
    ''' </summary>
    Dim jrv As Int32

    ''' <summary>
    ''' Reads the key fields of list row nRow, queries x특수업종_세부 through the web service, and fills
    ''' one FpS세부 row per returned record. Status names, leaving-date alerts and default texts are
    ''' worked out along the way.
    ''' </summary>
    Private Sub 세부조회(ByVal nRow As Int32)
        Dim s상호 As String
        Dim drT As DataTable
        Dim SQL As String
        Dim i As Int32
        Dim nIng As Int32

        Dim n관리번호 As Int32
        Dim s사업자번호 As String

        With FpS
            n관리번호 = CInt(util.drVAL(.Cells(nRow, jrw.pos("관리번호", True, True)).Text, True))
            s상호 = .Cells(nRow, jrw.pos("상호", True, True)).Text
            s사업자번호 = .Cells(nRow, jrw.pos("사업자번호", True, True)).Text
            ' The status cell's text goes through util.drVAL before CInt, and the result feeds the
            ' combo index below.
            nIng = CInt(util.drVAL(.Cells(nRow, jrw.pos("상태", True, True)).Text, True))
        End With
        ' Status values start at 1 while combo indexes start at 0, so status 3 selects item 2.
        bt승인.Enabled = True : cb특수업종.SelectedIndex = nIng - 1
        jrg = FpS.Cells(nRow, jrw.pos("퇴사일자", True, True)).Text

        SQL = ""
        ' 관리번호 is an integer and goes in unquoted. Single quotes in 상호 and 사업자번호 are doubled so
        ' each value stays inside its quoted literal.
        SQL = "x특수업종_세부 " & vbCr & " WHERE 관리번호='" & n관리번호 & "' AND 상호='" & Replace(s상호, "'", "''") & "' AND 사업자번호='" & Replace(s사업자번호, "'", "''") & "'"

        drT = UtilWebService.QryHome(SQL, True)
        With FpS세부
            ' Dropping to zero rows before resizing clears the cells and colours left over from
            ' the previous workplace.
            .RowCount = 0
            .RowCount = drT.Rows.Count
            For i = 0 To drT.Rows.Count - 1
                With drT.Rows(i)
                    FpS세부.Cells(i, jrw.pos("사업자번호", True, True)).Text = util.STRT(util.NullToStr(.Item("사업자번호")), "-", "")
                    FpS세부.Cells(i, jrw.pos("관리번호", True, True)).Text = util.STRT(util.NullToStr(.Item("관리번호")), "-", "")
                    nIng = Convert.ToInt32(util.NullToNum(.Item("상태")))
                    FpS세부.Cells(i, jrw.pos("상태", True, True)).Text = CStr(nIng)
                    ' Only statuses 1 through aFWORK.Length get a name. For status 0, or one past
                    ' the end of the array, 상태TXT stays empty.
                    If nIng > 0 And nIng <= config.aFWORK.Length Then
                        FpS세부.Cells(i, jrw.pos("상태TXT", True, True)).Text = config.aFWORK(nIng - 1)
                    End If
                    jrf = util.NullToStr(.Item("교육종료일자"))
                    jrg = util.NullToStr(.Item("퇴사일자"))
                    FpS세부.Cells(i, jrw.pos("최초자격상실년월", True, True)).Text = jrf
                    FpS세부.Cells(i, jrw.pos("퇴사일자", True, True)).Text = jrg

                    Dim sSEQ As String
                    sSEQ = util.NullToStr(.Item("정보SEQ"))
                    ' Only a 12-character 정보SEQ is looked up in config.aJigwon with util.ASCAN값.
                    ' Values of any other length are shown as stored.
                    If sSEQ.Length = 12 Then
                        sSEQ = util.ASCAN값(config.aJigwon, sSEQ, 0, 1)
                    End If

                    FpS세부.Cells(i, jrw.pos("정보SEQ", True, True)).Text = sSEQ
                    ' The leaving date is compared as text with the server-clock strings from
                    ' util.DTOC4. The first case takes dates before today, so the second case only
                    ' sees dates from today to ten days ahead. Later dates get no marker.
                    Select Case jrg
                        Case ""
                        Case Is < util.DTOC4(config.x서버시계, False)
                            FpS세부.Cells(i, jrw.pos("퇴사자표시", True, True)).Text = "퇴사"
                            FpS세부.Cells(i, jrw.pos("퇴사자표시", True, True)).ForeColor = Color.White
                            FpS세부.Cells(i, jrw.pos("퇴사자표시", True, True)).BackColor = Color.Red
                            ' Tints the row's text from column 0 through the marker column,
                            ' matching the marker colour.
                            FpS세부.Cells(i, 0, i, jrw.pos("퇴사자표시", True, True)).ForeColor = Color.Red
                        Case Is <= util.DTOC4(config.x서버시계.AddDays(10), False)
                            FpS세부.Cells(i, jrw.pos("퇴사자표시", True, True)).Text = "10일이내"
                            FpS세부.Cells(i, jrw.pos("퇴사자표시", True, True)).ForeColor = Color.White
                            FpS세부.Cells(i, jrw.pos("퇴사자표시", True, True)).BackColor = Color.Blue
                            FpS세부.Cells(i, 0, i, jrw.pos("퇴사자표시", True, True)).ForeColor = Color.Blue
                    End Select

                    FpS세부.Cells(i, jrw.pos("건강보호구수", True, True)).Text = util.NullToStr(.Item("건강보호구수"))
                    FpS세부.Cells(i, jrw.pos("건강보호구분", True, True)).Text = util.TRG(util.NullToNum(.Item("건강보호구분")), config.xxPICGUM, "")

                    FpS세부.Cells(i, jrw.pos("건선2년클리닉종사기간", True, True)).Value = util.NullToNum(.Item("건선2년클리닉종사기간"))
                    FpS세부.Cells(i, jrw.pos("건선2년치료금액", True, True)).Value = util.NullToNum(.Item("건선2년치료금액"))
                    FpS세부.Cells(i, jrw.pos("건선2년검진금액", True, True)).Text = util.NullToStr(.Item("건선2년검진금액"))
                    FpS세부.Cells(i, jrw.pos("건발암2년클리닉종사기간", True, True)).Text = util.NullToStr(.Item("건발암2년클리닉종사기간"))
                    FpS세부.Cells(i, jrw.pos("건발암2년치료금액", True, True)).Text = util.NullToStr(.Item("건발암2년치료금액"))
                    FpS세부.Cells(i, jrw.pos("건발암2년검진금액", True, True)).Text = util.NullToStr(.Item("건발암2년검진금액"))

                    FpS세부.Cells(i, jrw.pos("건선2년청각및호흡기보호구지급액", True, True)).Text = CStr(util.NullToNum(.Item("건선2년청각및호흡기보호구지급액")))
                    FpS세부.Cells(i, jrw.pos("건선2년보조금수급액", True, True)).Text = CStr(util.NullToNum(.Item("건선2년보조금수급액")))
                    FpS세부.Cells(i, jrw.pos("건발암2년청각및호흡기보호구지급액", True, True)).Text = CStr(util.NullToNum(.Item("건발암2년청각및호흡기보호구지급액")))
                    FpS세부.Cells(i, jrw.pos("건발암2년보조금수급액", True, True)).Text = CStr(util.NullToNum(.Item("건발암2년보조금수급액")))

                    FpS세부.Cells(i, jrw.pos("임산부근로자수", True, True)).Text = CStr(util.NullToNum(.Item("임산부근로자수")))

                    FpS세부.Cells(i, jrw.pos("임산부명단을제출했는지", True, True)).Text = CStr(util.NullToNum(.Item("임산부명단을제출했는지")))

                    FpS세부.Cells(i, jrw.pos("임산부지원금액", True, True)).Text = CStr(util.NullToNum(.Item("임산부지원금액")))
                    FpS세부.Cells(i, jrw.pos("임산부지원내용", True, True)).Text = util.NullToStr(.Item("임산부지원내용"))

                    FpS세부.Cells(i, jrw.pos("지원금액", True, True)).Value = util.NullToNum(.Item("지원금액"))

                    FpS세부.Cells(i, jrw.pos("건선치료금액", True, True)).Value = util.NullToNum(.Item("건선치료금액"))

                    FpS세부.Cells(i, jrw.pos("유해요인표시", True, True)).Text = util.NullToStr(.Item("유해요인표시"))
                    FpS세부.Cells(i, jrw.pos("간호사명", True, True)).Text = util.NullToStr(.Item("간호사명"))

                    FpS세부.Cells(i, jrw.pos("보조금수급자", True, True)).Text = util.NullToStr(.Item("보조금수급자"))
                    FpS세부.Cells(i, jrw.pos("임신진단서종류", True, True)).Text = util.NullToStr(.Item("임신진단서종류"))

                    jru = util.NullToStr(.Item("교육년월일"))
                    ' An empty training date is shown as "미입력" instead of a blank cell.
                    jru = util.StrIF(jru = "", "미입력", jru)
                    FpS세부.Cells(i, jrw.pos("교육년월일", True, True)).Text = jru
                    ' 미실시사유 is always cleared here, whatever the record holds.
                    FpS세부.Cells(i, jrw.pos("미실시사유", True, True)).Text = ""

                    FpS세부.Cells(i, jrw.pos("교육비금액", True, True)).Text = CStr(util.NullToNum(.Item("교육비금액")))

                End With
            Next
        End With

    End Sub


    ''' <summary>
    ''' A click on a list row sets which e-filing menu items are enabled from its 관리번호, copies 상호
    ''' and 사업자번호 into the text boxes, and reloads the detail grid.
    ''' </summary>
    Private Sub Fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick

        ' Guards against clicks on an empty sheet, where nRow would not index a row.
        If FpS.RowCount = 0 Then Exit Sub

        Dim s사업자번호 As String
        Dim nRow As Int32
        Dim s관리번호 As String
        Dim s상호 As String

        With e
            nRow = .Row
        End With

        s관리번호 = FpS.Cells(nRow, jrw.pos("관리번호", True, True)).Text


        ' Every item is enabled first so that items disabled for a previously clicked row don't
        ' stay disabled.
        ctm전자대행가입.Enabled = True
        ctm전자대행수정.Enabled = True
        ctm전자대행탈퇴.Enabled = True
        ctm국세청전송조회.Enabled = True

        ' A 관리번호 starting with "전문수" only blocks 가입. An empty 관리번호, or one starting with "로園:",
        ' blocks 수정, 탈퇴 and 국세청전송조회 but leaves 가입 available.
        If util.drLEFT(s관리번호, 3) = "전문수" Then
            ctm전자대행가입.Enabled = False
        ElseIf s관리번호 = "" Or util.drLEFT(s관리번호, 3) = "로園:" Then
            ctm전자대행수정.Enabled = False
            ctm전자대행탈퇴.Enabled = False
            ctm국세청전송조회.Enabled = False
        End If

        ' On a right click, the active cell and selection move to column 0 of the clicked row, so
        ' the row under the pointer becomes current.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            jsr(False)
            FpS.SetActiveCell(nRow, 0)
            FpS.AddSelection(nRow, 0, 1, 1)
        End If

        ' A click in the 삭제 column switches editing off.
        If e.Column = jrw.pos("삭제", True, True) Then
            Fp.EditMode = False
        End If

        s상호 = FpS.Cells(nRow, jrw.pos("상호", True, True)).Text
        s사업자번호 = FpS.Cells(nRow, jrw.pos("사업자번호", True, True)).Text

        tb상호.Text = s상호
        tb사업번호.Text = s사업자번호

        ' Runs on every click, right clicks included, so the detail grid always follows the
        ' clicked row.
        Call 세부조회(nRow)

    End Sub

    Private Sub Fp_ComboSelChange(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles Fp.ComboSelChange
        Dim i As Int32
        Dim nRow As Int32
        With FpS
            nRow = .ActiveRowIndex
            i = .ActiveColumnIndex
        End With

        ' A change in the 상태 column goes to util.SIGN. A change in any other combo column marks
        ' the row through its 변경 cell and sets jro.
        If i = jrw.pos("상태", True, True) Then
            Dim oCB As FarPoint.Win.FpCombo = e.EditingControl
            Dim iDX As Int32
            iDX = oCB.SelectedIndex

            Call util.SIGN("", 2, "", True, False, True)
        Else
            FpS.Cells(nRow, jrw.pos("변경", True, True)).Text = "1"
            jro = True
        End If
    End Sub

    Private Sub Fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell

        ' Stores the entered column for Fp_EditModeOn. Turning EditMode on makes entering a cell
        ' start editing straight away.
        jrv = e.Column

        Fp.EditMode = True

    End Sub

    Private Sub Fp_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp.LeaveCell
        ' Fp_Leave makes the same jsr(True) call, so it runs both when moving between cells and
        ' when the grid loses focus.
        Call jsr(True)
    End Sub

    Private Sub Fp_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp.Leave
        Call jsr(True)
    End Sub


    ''' <summary>
    ''' When editing starts in one of the listed columns, the editor turns GreenYellow and the
    ''' cursor goes to the end of the existing text. Other columns keep the default editor.
    ''' </summary>
    Private Sub Fp_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn
        Dim drA As GeneralEditor
        Select Case jrv
            Case jrw.pos("고용보험해지", True, True) _
            , jrw.pos("산재보험해지", True, True) _
            , jrw.pos("명세서배포요청일", True, True) _
            , jrw.pos("명세서배포취소일", True, True) _
            , jrw.pos("명세서배포일", True, True) _
            , jrw.pos("본인사절일", True, True) _
            , jrw.pos("잔여년차", True, True) _
            , jrw.pos("비고", True, True) _
            , jrw.pos("지원대상여부", True, True) _
            , jrw.pos("최초진료일", True, True) _
            , jrw.pos("부적합사유", True, True) _
            , jrw.pos("부적합조치", True, True) _
            , jrw.pos("발급결과", True, True) _
            , jrw.pos("지원년월", True, True) _
            , jrw.pos("확인서발급일", True, True) _
            , jrw.pos("확인서기준년월", True, True) _
            , jrw.pos("환수고지일", True, True)
                drA = Fp.EditingControl
                drA.BackColor = Color.GreenYellow
                drA.EditModeCursorPosition = EditModeCursorPosition.End
        End Select
        ' Resetting jrv means that edit mode switched on later without a new EnterCell is checked
        ' against column 0, not a stale column.
        jrv = 0
    End Sub

End Class
