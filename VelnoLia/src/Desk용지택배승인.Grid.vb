Partial Public Class Desk용지택배승인
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared when Enter is pressed in the client box; no other use of it appears here.
    ''' </summary>
    Private bb거래처찾기클릭 As Boolean
    Private editchange As Boolean
    ''' <summary>
    ''' Holds the 거래처 text of the last clicked row.
    ''' </summary>
    Private m_LastLink As String
    ''' <summary>
    ''' Gates the list-filter handlers: while it is False, changes to the filter controls do not
    ''' trigger a reload.
    ''' </summary>
    Private bb2Change As Boolean
    ''' <summary>
    ''' Set when any grid edit marks a row with "U". ChangeSave returns at once while it is False,
    ''' so it must be set for marked rows to be written.
    ''' </summary>
    Private change As Boolean
    ''' <summary>
    ''' Column index of the cell just entered. Fp_EditModeOn reads it once and then resets it to 0.
    ''' </summary>
    Private LastCell As Integer
    ''' <summary>
    ''' 번호 of the active row, captured just before an auto sort so Set위치 can find the same record
    ''' after the rows move.
    ''' </summary>
    Private g번호 As Integer
    Private cls As fp유틸

    ''' <summary>
    ''' Cancels the selected request's approval instead of deleting it: 승인일 keeps its text but gains
    ''' a 취소됨 prefix, and 승인자 is overwritten with the current staff name and time.
    ''' </summary>
    Private Sub bt승인취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인취소.Click
        Dim iRow As Integer

        iRow = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        ' Blocked once util.DTOC4 of the server clock exceeds config.KEYLIMIT, before any prompt
        ' or database access.
        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox("실행시간이 제한되어 있습니다.")
            Exit Sub
        End If

        If MsgBox("선택하신 항목에 대한 승인을 취소하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


        Dim num As Integer

        ' The 번호 cell is the record key; its text must parse as an integer or CInt throws.
        num = CInt(FpS.Cells(iRow, cls.pos("번호", True, True)).Text)

        Dim myConnection As New System.Data.OleDb.OleDbConnection(config.HostConnStr)

        ' Loads only the one matching record. The command builder derives UPDATE and DELETE from
        ' this select, which needs the table's primary key among the selected columns.
        Dim myDataAdapter As New System.Data.OleDb.OleDbDataAdapter("select * from neonet_discount where 번호=" & CStr(num), myConnection)
        Dim myCommandBuilder As New System.Data.OleDb.OleDbCommandBuilder(myDataAdapter)
        Dim myDataTable As New System.Data.DataTable
        myDataAdapter.Fill(myDataTable)

        If myDataTable.Rows.Count > 0 Then
            With myDataTable.Rows(0)
                Dim 승인후유무 As String


                승인후유무 = util.NullToStr(.Item("승인일"))
                ' Example: a 승인일 of "X" becomes "취소됨X". When the drLEFT comparison already matches
                ' 취소됨, nothing is written and the list is not reloaded, so a second cancel leaves
                ' the row unchanged.
                If util.drLEFT(승인후유무, 5) <> "취소됨" Then
                    .Item("승인일") = "취소됨" & 승인후유무
                    ' Staff name, a space, then two-digit year, month, day and 24-hour hour, each
                    ' followed by its Korean unit.
                    .Item("승인자") = config.xJIGWON명 & " " & Format(config.x가상시계, "yy년 MM월 dd일 HH시")
                    myDataAdapter.Update(myDataTable)
                    Call search("")
                End If

            End With
        End If

    End Sub

    ''' <summary>
    ''' Permanently removes the selected request from neonet_discount; the confirmation box uses the
    ''' row's 번호 as its title.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim iRow As Integer

        iRow = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        If MsgBox("선택하신 항목을 삭제하시겠습니까?", MsgBoxStyle.YesNo, FpS.Cells(iRow, cls.pos("번호", True, True)).Text) = MsgBoxResult.No Then Exit Sub

        Dim num As Integer
        num = CInt(FpS.Cells(iRow, cls.pos("번호", True, True)).Text)


        Dim myConnection As New System.Data.OleDb.OleDbConnection(config.HostConnStr)

        Dim myDataAdapter As New System.Data.OleDb.OleDbDataAdapter("select * from neonet_discount where 번호=" & CStr(num), myConnection)
        Dim myCommandBuilder As New System.Data.OleDb.OleDbCommandBuilder(myDataAdapter)

        Dim myDataTable As New System.Data.DataTable
        myDataAdapter.Fill(myDataTable)

        If myDataTable.Rows.Count > 0 Then
            With myDataTable.Rows(0)
                ' Delete only marks the DataRow; Update below sends the DELETE statement.
                .Delete()

                myDataAdapter.Update(myDataTable)
                Call search("")
            End With
        End If

    End Sub

    ''' <summary>
    ''' Reloads the list when the 발송완료 combo changes, subject to the bb2Change gate.
    ''' </summary>
    Private Sub cb전체보기_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb발송완료.SelectedIndexChanged
        If bb2Change = False Then Exit Sub

        Call search("")

    End Sub

    ''' <summary>
    ''' Enter in the client box runs the same search as the search button, using the box text as the
    ''' filter.
    ''' </summary>
    Private Sub tb거래처_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bb거래처찾기클릭 = False

            Call bt거래처_Click(sender, e)
        End If


    End Sub

    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        search(tb거래처.Text)
    End Sub

    ''' <summary>
    ''' Answers DynaZip's message callback: lParam3 is set to 1 only for message 11 and to 0 for
    ''' every other message.
    ''' </summary>
    Private Sub CdUnZipNET1_UnZipMessageCallback(ByVal MsgID As CDUnZipNET.MSGID, ByVal lCallbackData As UInteger, ByVal lParam1 As Integer, ByVal lParam2 As Integer, ByRef strParam1 As String, ByRef strParam2 As String, ByRef lParam3 As Integer)
        Dim intMsgID As Int32 = Convert.ToInt32(CInt(MsgID))
        Select Case intMsgID
            Case 11  '파일 압축 풀기전에 호출됨, strParam1에는 압축푸는 파일명이 들어있슴
                lParam3 = 1
            Case Else
                lParam3 = 0
        End Select
    End Sub

    ''' <summary>
    ''' Runs before the grid sorts and remembers the active row's 번호, so the selection can follow
    ''' that record.
    ''' </summary>
    Private Sub Fp_AutoSortingColumn(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles Fp.AutoSortingColumn
        If FpS.RowCount > 0 Then
            Dim iRow As Integer
            iRow = FpS.ActiveRowIndex
            g번호 = CInt(FpS.Cells(iRow, cls.pos("번호", True, True)).Value)
        End If
    End Sub

    ''' <summary>
    ''' After the sort, finds the row whose 번호 equals g번호, makes its column 1 active and selected,
    ''' and scrolls it to the vertical centre. The whole step is skipped when the 진리명/원고지시 setting
    ''' reads 1.
    ''' </summary>
    Private Sub Set위치(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortedColumnEventArgs) Handles Fp.AutoSortedColumn

        If util.cfg숫자("진리명", "원고지시", "") = 1 Then Exit Sub

        Dim iiRow As Integer
        For iiRow = 0 To FpS.RowCount() - 1
            If g번호 = FpS.Cells(iiRow, cls.pos("번호", True, True)).Value Then
                FpS.SetActiveCell(iiRow, 1)
                FpS.AddSelection(iiRow, 1, 1, 1)
                Fp.ShowRow(0, iiRow, FarPoint.Win.Spread.VerticalPosition.Center)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs each time a cell enters edit mode, which Fp_EnterCell forces on every cell entry.
    ''' </summary>
    Private Sub Fp_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn

        ' Set by a column-header click in Fp_CellClick. It skips one edit-mode event so a header
        ' click does not highlight an editor, then clears itself.
        If editchange = True Then
            editchange = False
            Exit Sub
        End If

        Dim Fpederror As FarPoint.Win.Spread.CellType.GeneralEditor
        ' Only these columns get the highlighted editor with all text selected, so typing replaces
        ' the old value; other columns keep the default editor.
        Select Case LastCell
            Case cls.pos("의뢰번호", True, True), cls.pos("금액", True, True), cls.pos("책판형", True, True), cls.pos("매수", True, True), cls.pos("부수", True, True), cls.pos("도수", True, True), _
                cls.pos("신청자", True, True), cls.pos("예금자", True, True), cls.pos("은행", True, True), cls.pos("계좌번호", True, True), cls.pos("비고내용", True, True), cls.pos("항목", True, True)
                Fpederror = CType(Fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                Fpederror.BackColor = Color.GreenYellow
                Fpederror.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.SelectAll
        End Select
        ' Reset so a later edit-mode event without a fresh EnterCell does not reuse the old
        ' column.
        LastCell = 0

    End Sub

    ''' <summary>
    ''' Typing in any of these columns flags the row for saving. The 의뢰번호승인 cell holds the per-row
    ''' marker "U" that ChangeSave looks for.
    ''' </summary>
    Private Sub Fp_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange

        Dim iRow As Integer
        Dim iCol As Integer
        iRow = FpS.ActiveRowIndex
        iCol = FpS.ActiveColumnIndex

        Select Case iCol
            Case cls.pos("신청자", True, True), cls.pos("구분", True, True), cls.pos("예금자", True, True), cls.pos("지역일반", True, True), cls.pos("은행", True, True), _
                cls.pos("계좌번호", True, True), cls.pos("비고내용", True, True), cls.pos("외상조회", True, True), cls.pos("페이지수", True, True), cls.pos("항목", True, True), _
                cls.pos("주문자", True, True), cls.pos("의뢰번호", True, True)
                FpS.Cells(iRow, cls.pos("의뢰번호승인", True, True)).Text = "U"
                change = True
        End Select

    End Sub

    ''' <summary>
    ''' Copies the clicked row's 주문자 into the client box, so pressing Enter there then searches for
    ''' that client.
    ''' </summary>
    Private Sub Fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick

        m_LastLink = FpS.Cells(e.Row, cls.pos("거래처", True, True)).Text
        tb거래처.Text = FpS.Cells(e.Row, cls.pos("주문자", True, True)).Text

        If e.ColumnHeader = True Then editchange = True

    End Sub

    ''' <summary>
    ''' Records the column for Fp_EditModeOn and switches the grid straight into edit mode, so one
    ''' click or arrow move starts editing.
    ''' </summary>
    Private Sub Fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell

        LastCell = e.Column
        Fp.EditMode = True

    End Sub

    ''' <summary>
    ''' Leaving a cell, or the whole grid, writes pending edits, so no separate save step is needed.
    ''' </summary>
    Private Sub Fp_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp.LeaveCell
        ChangeSave()
    End Sub

    Private Sub Fp_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp.Leave
        ChangeSave()
    End Sub

    ''' <summary>
    ''' Writes back every row marked "U", with one query and update per row. It copies the editable
    ''' columns from the grid and restamps 승인자 with the current staff name and time.
    ''' </summary>
    Private Sub ChangeSave()

        If change = False Then Exit Sub

        Dim iiRow, num As Integer

        For iiRow = 0 To FpS.RowCount() - 1
            If FpS.Cells(iiRow, cls.pos("의뢰번호승인", True, True)).Text = "U" Then

                num = CInt(FpS.Cells(iiRow, cls.pos("번호", True, True)).Text)

                Dim myConnection As New System.Data.OleDb.OleDbConnection(config.HostConnStr)

                Dim myDataAdapter As New System.Data.OleDb.OleDbDataAdapter("select * from neonet_discount where 번호=" & CStr(num), myConnection)
                Dim myCommandBuilder As New System.Data.OleDb.OleDbCommandBuilder(myDataAdapter)

                Dim myDataTable As New System.Data.DataTable
                myDataAdapter.Fill(myDataTable)

                If myDataTable.Rows.Count > 0 Then
                    With myDataTable.Rows(0)
                        .Item("신청자") = FpS.Cells(iiRow, cls.pos("신청자", True, True)).Text

                        ' 구분 is a check cell: checked stores 일반지역구분, unchecked stores an empty
                        ' string.
                        If FpS.Cells(iiRow, cls.pos("구분", True, True)).Value = True Then
                            .Item("구분") = "일반지역구분"
                        Else
                            .Item("구분") = ""
                        End If
                        .Item("예금자") = FpS.Cells(iiRow, cls.pos("예금자", True, True)).Text
                        .Item("지역일반") = FpS.Cells(iiRow, cls.pos("지역일반", True, True)).Text
                        .Item("은행") = FpS.Cells(iiRow, cls.pos("은행", True, True)).Text
                        .Item("계좌번호") = FpS.Cells(iiRow, cls.pos("계좌번호", True, True)).Text
                        .Item("비고내용") = FpS.Cells(iiRow, cls.pos("비고내용", True, True)).Text
                        .Item("외상조회") = FpS.Cells(iiRow, cls.pos("외상조회", True, True)).Text
                        .Item("페이지수") = FpS.Cells(iiRow, cls.pos("페이지수", True, True)).Text
                        .Item("항목") = FpS.Cells(iiRow, cls.pos("항목", True, True)).Text
                        .Item("주문자") = FpS.Cells(iiRow, cls.pos("주문자", True, True)).Text
                        .Item("의뢰번호") = FpS.Cells(iiRow, cls.pos("의뢰번호", True, True)).Text
                        .Item("부가세") = FpS.Cells(iiRow, cls.pos("부가세", True, True)).Text
                        .Item("책판형") = FpS.Cells(iiRow, cls.pos("책판형", True, True)).Text
                        ' 금액 passes through util.drVAL instead of being stored as raw cell text
                        ' like the other columns.
                        .Item("금액") = util.drVAL(FpS.Cells(iiRow, cls.pos("금액", True, True)).Text, True)
                        .Item("승인자") = config.xJIGWON명 & " " & Format(config.x가상시계, "yy년 MM월 dd일 HH시")
                        myDataAdapter.Update(myDataTable)

                    End With
                End If
            End If
        Next

        ' Cleared only after the loop; the reload then rebuilds the grid from the database.
        change = False
        Call search("")

    End Sub


    ''' <summary>
    ''' Checking 전체보기 clears the client box before reloading, so the list is no longer narrowed by
    ''' client. Unchecking reloads without touching the box.
    ''' </summary>
    Private Sub ck전체보기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체보기.CheckedChanged
        If bb2Change = False Then Exit Sub


        If ck전체보기.Checked = True Then
            tb거래처.Text = ""
        End If
        search("")
    End Sub

    ''' <summary>
    ''' Sets column 0 to False on every row in the grid only; nothing is written to the database.
    ''' </summary>
    Private Sub bt인쇄해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄해제.Click

        Dim i As Integer
        For i = 0 To FpS.RowCount - 1
            FpS.Cells(i, 0).Value = False
        Next

    End Sub

    Private Sub dt1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged

        If bb2Change = False Then Exit Sub

    End Sub

    ''' <summary>
    ''' Ensures JRO.dll and SpreadFormatBase.dll are in config.XDIR, downloading over FTP from the
    ''' report directory and unpacking windll.zip when needed. Returns False only when the download
    ''' or unzip setup throws.
    ''' </summary>
    Private Function 윈용유틸다운로드() As Boolean

        MainUt.F윈용유틸다운로드()

        If IO.File.Exists(config.XDIR & "JRO.dll") = True AndAlso IO.File.Exists(config.XDIR & "SpreadFormatBase.dll") = True Then
            Return True
        End If

        Dim ftp As New k_FTP

        ftp.ChangeDirectory("report")
        ' win32.zip is fetched only when absent; it is not unpacked here.
        If IO.File.Exists(config.XDIR & "win32.zip") = False Then ftp.DownloadFile("win32.zip")

        ' Only a missing JRO.dll triggers the windll.zip download and unpack.
        If IO.File.Exists(config.XDIR & "JRO.dll") = False Then
            MsgBox("윈용유틸을 다운로드 중입니다.", MsgBoxStyle.Information, "다운로드중")
            Me.lb다운로드중.Visible = True
            Me.Cursor = Cursors.WaitCursor
            Try
                ftp.DownloadFile("windll.zip")

                ' Routes DynaZip's messages to the callback above.
                AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf CdUnZipNET1_UnZipMessageCallback
                ' Lets extracted files replace existing copies in config.XDIR.
                CdUnZipNET1.OverwriteFlag = True
                CdUnZipNET1.MinorStatusFlag = True
                CdUnZipNET1.MessageCallbackFlag = True
                CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.UNZIPSUB_USEPATHS
                CdUnZipNET1.ZIPFile = config.XDIR & "windll.zip"

                CdUnZipNET1.Filespec = "*.*"
                CdUnZipNET1.Destination = config.XDIR

                '프리져브 패쓰 off
                CdUnZipNET1.RecurseFlag = False
                CdUnZipNET1.NoDirectoryItemsFlag = True
                CdUnZipNET1.NoDirectoryNamesFlag = True
                ' ActionDZ is set last so the unzip starts with every option above already in
                ' place.
                CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZ_UNZIP

            Catch ex As Exception
                ' Shows the full exception text, resets the label and cursor, and returns False.
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "다운로드실패")
                Me.lb다운로드중.Visible = False
                Me.Cursor = Cursors.Arrow
                Return False
            End Try

            Me.lb다운로드중.Visible = False
            Me.Cursor = Cursors.Arrow

        End If

        Return True
    End Function

    ''' <summary>
    ''' Escape closes the form; every other key is left unhandled.
    ''' </summary>
    Private Sub Desk신청의뢰_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' A combo pick in any column marks the row "U" for ChangeSave, whereas typed edits count only
    ''' in the listed columns.
    ''' </summary>
    Private Sub Fp_ComboSelChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.ComboSelChange

        Dim iRow As Integer
        Dim iCol As Integer
        iRow = FpS.ActiveRowIndex
        iCol = FpS.ActiveColumnIndex

        FpS.Cells(iRow, cls.pos("의뢰번호승인", True, True)).Text = "U"

        change = True
    End Sub


    ''' <summary>
    ''' Only a button click in the 부가세 column marks the row for saving; button cells elsewhere do
    ''' not.
    ''' </summary>
    Private Sub Fp_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.ButtonClicked
        Dim iRow As Integer
        Dim iCol As Integer
        iRow = FpS.ActiveRowIndex
        iCol = FpS.ActiveColumnIndex

        If iCol = cls.pos("부가세", True, True) Then
            FpS.Cells(iRow, cls.pos("의뢰번호승인", True, True)).Text = "U"
            change = True
        End If
    End Sub
End Class
