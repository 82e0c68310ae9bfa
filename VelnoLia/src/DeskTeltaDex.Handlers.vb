Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' databack is only read by cb입출금_SelectedIndexChanged, which returns at once while it is
    ''' False.
    ''' </summary>
    Dim databack As Boolean
    Dim 파일인덱스값 As String
    Dim 거래처명 As String
    ''' <summary>
    ''' nowtime is stamped with Now at the start of most button and text handlers, so it records the
    ''' time of the last user action on this screen.
    ''' </summary>
    Dim nowtime As Date
    Dim fpU As fp유틸

    ''' <summary>
    ''' fp_EditModeOn compares _preColumn with the 금액 and 빌링 column positions and then resets it to
    ''' 0, so each assignment highlights at most one edit session.
    ''' </summary>
    Dim _preColumn As Integer
    ''' <summary>
    ''' fp_EditChange sets this flag when a 선택 or 선택1 cell is edited. 변경내역저장 does nothing while it
    ''' is False and clears it after writing a ledger row.
    ''' </summary>
    Dim 셀선택유무 As Boolean
    Dim 거래처변환 As Boolean
    ''' <summary>
    ''' This holds the code, name and third value returned by the customer browser. Element 0 is the
    ''' code that the recent-dealings, ledger and edit buttons require to be nonzero.
    ''' </summary>
    Dim 거래처번호() As String
    Dim g_Sort_Str As String


    ''' <summary>
    ''' This runs when a cell editor opens. If _preColumn points at the 금액 or 빌링 column, the editor
    ''' is tinted GreenYellow and the caret is put after the existing text, so typing appends
    ''' instead of replacing.
    ''' </summary>
    Private Sub fp_EditModeOn(sender As Object, e As EventArgs) Handles fp.EditModeOn


        Dim cell As FarPoint.Win.Spread.CellType.GeneralEditor
        Select Case _preColumn
            Case fpU.pos(cts.금액, True, True), fpU.pos(cts.빌링, True, True)
                cell = CType(fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                cell.BackColor = Color.GreenYellow
                cell.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.MoveToEnd

            Case Else

        End Select
        _preColumn = 0


    End Sub



    ''' <summary>
    ''' Editing either selection column zeroes the same row's 송금액 cell and marks the grid as having
    ''' pending changes for 변경내역저장.
    ''' </summary>
    Private Sub fp_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange

        Dim A As Integer = fpS.ActiveRowIndex
        Dim Col As Integer = fpS.ActiveColumnIndex

        Select Case Col
            Case fpU.pos(cts.선택, True, True), fpU.pos(cts.선택1, True, True)
                fpS.Cells(A, fpU.pos(cts.송금액, True, True)).Text = "0"
                셀선택유무 = True

            Case Else

        End Select

    End Sub


    ''' <summary>
    ''' This writes the 비고 text of every grid row whose 체크 cell reads "ok" back to 거래원장, matching
    ''' the row's 고유번호 against idx. Each row gets its own adapter, fill and update.
    ''' </summary>
    Private Sub 변경내역저장(Optional 확인 As Boolean = True)
        If Not sa("") Then Return
        If 셀선택유무 = False Then Return

        Dim conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)

        Dim sql As String = ""
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim cb As System.Data.OleDb.OleDbCommandBuilder

        Dim dt As DataTable
        Dim dr As DataRow

        Dim msg2 As String = ""
        For RowCnt As Integer = 0 To fpS.RowCount - 1

            If fpS.Cells(RowCnt, fpU.pos(cts.체크, True, True)).Text = "ok" Then

                msg2 = fpS.Cells(RowCnt, fpU.pos(cts.고유번호, True, True)).Text

                sql = "select * from 거래원장 where idx = ?"

                da = New OleDb.OleDbDataAdapter(sql, conn)
                da.SelectCommand.Parameters.AddWithValue("@idx", msg2)
                ' The command builder derives an UPDATE from the select * query, so da.Update can
                ' write the changed 비고 value. It needs a key column in the result to do so.
                cb = New OleDb.OleDbCommandBuilder(da)
                dt = New DataTable
                da.Fill(dt)

                ' A blank 고유번호, or an idx with no ledger row, is skipped without any message.
                If msg2.Trim = "" Then Continue For
                If dt.Rows.Count = 0 Then Continue For

                dr = dt.Rows(0)
                dr("비고") = fpS.Cells(RowCnt, fpU.pos(cts.비고, True, True)).Text

                da.Update(dt)

                셀선택유무 = False

            End If

        Next
    End Sub


    Private Sub bt지우기_Click(sender As Object, e As EventArgs) Handles bt지우기.Click
        ' Only the grid rows are cleared; nothing in the database changes.
        fpS.RowCount = 0

    End Sub


    Private Sub btSVC등록_Click(sender As Object, e As EventArgs) Handles btSVC등록.Click
        If sa("") Then Return

        nowtime = Now
        ' A customer name must already be set, otherwise a SIGN prompt asks the user to pick one
        ' first.
        If 거래처명 = "" Then util.SIGN("업체 선택후 클릭", 2, , True, False, True) : Return

        ' Slot 0 gets the name and slots 1 to 3 are blanked, so values from an earlier search do
        ' not carry into this one.
        config.xMAC복사(0) = 거래처명
        config.xMAC복사(1) = ""
        config.xMAC복사(2) = ""
        config.xMAC복사(3) = ""
        util.SIGN(config.xMAC복사(0), 1, "검색", False, False, True)
        config.x상담창_상호검색 = MainUt.F순상호(config.xMAC복사(0))


    End Sub

    Private Sub bt메신저검색_Click(sender As Object, e As EventArgs) Handles bt메신저검색.Click
        nowtime = Now
        If 거래처명 = "" Then util.SIGN("업체 선택후 클릭", 2, , True, False, True) : Return

        ' The same normalized name from F순상호 is written to all three messenger search fields, so
        ' the general, paper-messenger and e-charge searches all look for one name.
        config.OCommMsgBank.상호검색 = MainUt.F순상호(거래처명)
        config.OCommMsgBank.상호검색_용지메신저용 = MainUt.F순상호(거래처명)
        config.OCommMsgBank.상호검색_전자충전용 = MainUt.F순상호(거래처명)
        util.SIGN(config.OCommMsgBank.상호검색, 1, "검색", False, False, True)

    End Sub

    Private Sub bt이체등록_Click(sender As Object, e As EventArgs) Handles bt이체등록.Click


        nowtime = Now
        util.F독립폼관리(New DeskTeltaDex10(), "", False, False)

    End Sub

    Private Sub cb입출금_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb입출금.SelectedIndexChanged
        If databack = False Then Return
    End Sub


    Private Sub bt액셀출력_Click(sender As Object, e As EventArgs) Handles bt액셀출력.Click


        If sa("") Then Return
        nowtime = Now


        Dim PAth As String = util.F엑셀파일저장폴더()
        ' The file name is the x가상시계 date as yyyy-MM-dd.xlsx, so two exports on the same clock
        ' date use the same path.
        Dim Path2 As String = PAth + "\" + Format(config.x가상시계, "yyyy-MM-dd") + ".xlsx"

        ' Only cell text is copied into the hidden fpCopy sheet, column by column up to fpCopyS's
        ' column count. The saved workbook therefore holds the displayed values. Protection is
        ' lifted so the copy can write its cells.
        fpCopyS.RowCount = fpS.RowCount
        fpCopyS.Protect = False

        For i As Integer = 0 To fpS.RowCount - 1
            For k As Integer = 0 To fpCopyS.Columns.Count - 1
                fpCopyS.Cells(i, k).Text = fpS.Cells(i, k).Text
            Next
        Next

        Try
            fpCopy.SaveExcel(Path2, FarPoint.Excel.ExcelSaveFlags.NoFlagsSet)
            MsgBox("저장되었습니다.." + Path2)
        Catch ex As Exception
            MsgBox("COM객체가 반환되지 않았습니다.<br>" + _
                "엑셀 프로세스가 종료되지 않는 근본적인 이유는" + _
                "익스플로어용 COM객체가 반환되지않았기 때문입니다." + _
                "또한 사용중인 엑셀문서가 종료되지않았을 경우에도 발생합니다." + vbCrLf + ex.Message)
            Return
        End Try

        If fpCopy.IsExcelFile(Path2) = False Then
            MsgBox("지정한 파일은 엑셀 파일이 아닙니다.")
        End If

        util.F엑셀실행(Path2)

    End Sub

    '거래처검색 처리

    Private Sub tb거래처_KeyUp(sender As Object, e As KeyEventArgs) Handles tb거래처.KeyUp
        ' On Enter, focus moves to bt더미 so the text box leaves editing. Then the same lookup as
        ' the search button runs with the typed text.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            거래처변환 = False
            bt더미.Focus()
            bt거래처_Click(sender, e)

        End If


    End Sub

    Private Sub bt거래처_Click(sender As Object, e As EventArgs) Handles bt거래처.Click
        If Not sa("") Then Return
        nowtime = Now

        ' The browser opens with the typed text as its search term. Row 0 of retArr supplies the
        ' code, name and third value.
        Dim xx As New XBROW("거래처", False, tb거래처.Text, "")
        xx.is매출계산서발행유무체크 = True

        If xx.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim retBrr() As String = {xx.retArr(0, 0), xx.retArr(0, 1), xx.retArr(0, 2)}
            ' A code that drVAL reads as 0 or less ends the lookup and keeps the previous
            ' selection.
            If util.drVAL(retBrr(0), True) <= 0 Then Return '만약에 거래처 코드가 0 이라면....

            거래처번호(0) = retBrr(0).ToString
            거래처번호(1) = retBrr(1).ToString
            거래처번호(2) = retBrr(2).ToString

            ' Setting the text fires tb거래처_TextChanged, which blanks lb거래처코드. That is why the code
            ' label is filled only after the text.
            tb거래처.Text = retBrr(1).ToString
            lb거래처코드.Text = retBrr(0).ToString
            g_Sort_Str = "ASC"
        End If

    End Sub

    ''' <summary>
    ''' This removes the customer link from the active row's ledger entry: 거래처값 becomes 0 and 거래처
    ''' becomes empty in 거래원장, and the row's 금액 and 입금액 cells are shown as 0.
    ''' </summary>
    Private Sub bt지정해제_Click(sender As Object, e As EventArgs) Handles bt지정해제.Click
        If Not sa("") Then Return

        If fpS.RowCount = 0 Then Return

        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim cb As System.Data.OleDb.OleDbCommandBuilder
        Dim conn As System.Data.OleDb.OleDbConnection
        Dim dt As DataTable

        Dim nRow As Integer = fpS.ActiveRowIndex
        파일인덱스값 = fpS.Cells(nRow, fpU.pos(cts.고유번호, True, True)).Text

        ' The confirmation shows the row's customer and 입금액, and No leaves everything unchanged.
        If MsgBox(fpS.Cells(nRow, fpU.pos(cts.거래처, True, True)).Text + " " + fpS.Cells(nRow, fpU.pos(cts.입금액, True, True)).Text + " 지정을 해제하시겠습니까?", MsgBoxStyle.YesNo, "지정을 해제합니다.") = MsgBoxResult.No Then Return

        conn = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim msg As String = ""

        Try

            msg = "select * from 거래원장 where idx = ?"

            da = New OleDb.OleDbDataAdapter(msg, conn)
            da.SelectCommand.Parameters.AddWithValue("@idx", 파일인덱스값)
            cb = New OleDb.OleDbCommandBuilder(da)
            dt = New DataTable
            da.Fill(dt)

            If 파일인덱스값.Trim <> "" Then
                If dt.Rows.Count > 0 Then
                    dt.Rows(0)("거래처값") = 0
                    dt.Rows(0)("거래처") = ""
                End If
            End If

            ' If no row was changed above, Update has nothing to send.
            da.Update(dt)

            If 파일인덱스값.Trim <> "" AndAlso dt.Rows.Count > 0 Then
                fpS.Cells(nRow, fpU.pos(cts.금액, True, True)).Text = 0
                fpS.Cells(nRow, fpU.pos(cts.입금액, True, True)).Text = 0
            End If

        Catch ex As Exception

            lb안내.Text = "에러 메세지 -->" + ex.Message
            Return

        End Try

        lb안내.Text = "거래처값:" + fpS.Cells(nRow, fpU.pos(cts.거래처, True, True)).Text
    End Sub

    Private Sub tb거래처_TextChanged(sender As Object, e As EventArgs) Handles tb거래처.TextChanged
        nowtime = Now

        ' Any typing clears the code label, so the label shows a code only right after a pick.
        ' 거래처번호 keeps the last picked values.
        lb거래처코드.Text = ""

    End Sub

    Private Sub bt최근거래_Click(sender As Object, e As EventArgs) Handles bt최근거래.Click

        ' This button and the two below it all refuse to open unless 거래처번호(0) is nonzero, and they
        ' show their screens modally.
        If util.drVAL(거래처번호(0), True) = 0 Then MsgBox("거래처를 선택하세요") : Exit Sub

        Dim ssa As New GUR_HIS(CInt(util.drVAL(거래처번호(0), True)), 0)
        ssa.MinimizeBox = False
        ssa.ShowDialog()
    End Sub

    Private Sub bt거래원장_Click(sender As Object, e As EventArgs) Handles bt거래원장.Click

        If util.drVAL(거래처번호(0), True) = 0 Then MsgBox("거래처를 선택하세요") : Exit Sub

        Dim ssa As New GURMAN()

        ssa.mCust = CInt(util.drVAL(거래처번호(0), True))
        ssa.MinimizeBox = False
        ssa.ShowDialog()
    End Sub

    Private Sub bt항목수정_Click(sender As Object, e As EventArgs) Handles bt항목수정.Click

        If util.drVAL(거래처번호(0), True) = 0 Then MsgBox("거래처를 선택하세요") : Exit Sub

        Dim ssa As Form = MainUt.F거래처화면("수정", CInt(util.drVAL(거래처번호(0), True)), 0, 0)

        ssa.MinimizeBox = False
        ssa.ShowDialog()

    End Sub
    Private Sub bt항목추가_Click(sender As Object, e As EventArgs) Handles bt항목추가.Click
        If sa("") Then Return

        ' The object is late-bound through Object. Modify receives the typed name twice, and a
        ' result above 0 is taken as the new customer's number.
        Dim xx As Object = New GuraeGet("", 0, 0, 0)

        Dim nRtn As Integer = xx.Modify(tb거래처.Text, tb거래처.Text)


        If nRtn > 0 Then
            ' The new customer's entry screen opens with userDBupdateVisible off. If it ends
            ' without OK, a 거래원장 browser is shown and pointed at nRtn through mCustidx.
            xx = MainUt.F거래처화면("신규", nRtn, 0, 0)
            xx.userDBupdateVisible = False
            xx.ShowDialog()
            If xx.DialogResult = Windows.Forms.DialogResult.OK Then
                xx.Close()
            Else
                xx = New XBROW("거래원장", True, "", "")
                xx.Visible = True
                xx.mCustidx(nRtn)
            End If

        End If


    End Sub


End Class
