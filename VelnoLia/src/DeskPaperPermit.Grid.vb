Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.IO.File
Partial Public Class DeskPaperPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by a column-header click so that the next EditModeOn returns without styling the editor,
    ''' and that handler clears it again.
    ''' </summary>
    Dim blnColumnCancel As Boolean
    Dim p_departFlag As String
    Dim p_이월가능경과일 As String
    Dim _bank As String
    ''' <summary>
    ''' Opened, used and closed inside the approval handler together with ACSQLCmd, so both hold no
    ''' open connection between clicks.
    ''' </summary>
    Dim ACsflag7Conn As OdbcConnection     'ODBC 연결 명령문
    Dim CDBString As String
    Dim ACSQLCmd As OdbcCommand              '로컬 DB에 쿼리실행
    Dim blnEnterkeyState As Boolean
    ''' <summary>
    ''' Column recorded by EnterCell and read by EditModeOn, which resets it to 0 afterwards.
    ''' </summary>
    Dim gActiveColIdx As Integer
    ''' <summary>
    ''' 순번 of the active row, captured just before a sort and searched for just after it.
    ''' </summary>
    Dim gr_sheet As Integer
    Dim fpUtil As fp유틸

    ''' <summary>
    ''' Approves every ticked row: each row's values are collected and the row is unticked, and its
    ''' VOUCH record (matched on SERIAL) is stamped on the server; then, if anything was collected,
    ''' the download runs, FLAG7 is refilled and vouch_obm.exe is started. The server stamps are
    ''' written row by row before FLAG7, so a later failure leaves them in place.
    ''' </summary>
    Private Sub btn승인라벨_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt승인라벨.Click
        '서버시계로 기록
        Dim Query As String
        Dim inout As String
        Dim BH As String
        Dim buyname As String
        Dim _serno As String
        Dim i As Integer
        Dim SERNO As String
        Dim iRo As Integer

        Query = " SELECT * FROM VOUCH WHERE V_DATE=" & "'" & util.DTOC4(config.x서버시계, False) & "'"

        Dim arr As ArrayList : arr = New ArrayList
        ' If 데스크전표확인 returns False, nothing is read, stamped or launched.
        If Not 데스크전표확인() Then Exit Sub

        For i = 0 To FpS.RowCount - 1

            ' Read for every row, ticked or not, and its first character chooses the inout rule
            ' below.
            p_이월가능경과일 = FpS.Cells(i, fpUtil.pos("전표번호", True, True)).Text  '전표번호
            If FpS.Cells(i, 0).Value = True Then

                BH = FpS.Cells(i, fpUtil.pos("타계정", True, True)).Text  '발행자
                SERNO = FpS.Cells(i, fpUtil.pos("고유번호", True, True)).Text
                _serno = FpS.Cells(i, fpUtil.pos("거래처", True, True)).Text
                ' Slips whose number starts with "A" get inout 777 and buyname from the 출고 column;
                ' all others take util.SUBS(구분 text, 9, 2) and an empty buyname.
                If util.drLEFT(p_이월가능경과일, 1) = "A" Then
                    inout = 777
                    buyname = FpS.Cells(i, fpUtil.pos("출고", True, True)).Text
                Else
                    inout = util.SUBS(FpS.Cells(i, fpUtil.pos("구분", True, True)).Text, 9, 2)
                    buyname = ""
                End If

                ' Each entry is an object array in the order BH, SERNO, _serno, inout, buyname,
                ' and the FLAG7 loop reads it back by those same indices.
                arr.Add(New Object() {BH, SERNO, _serno, inout, buyname})

                FpS.Cells(i, 0).Value = False
                iRo = FpS.Cells(i, fpUtil.pos("순번", True, True)).Text
                ' A new adapter is made for each row; the OleDbCommandBuilder generates the UPDATE
                ' from this SELECT, so sqlDa.Update writes the edited DataRow back, and the SELECT
                ' must return a key column for that to work.
                Dim connStr As OleDbConnection = New OleDbConnection(config.HostConnStr)
                Dim sqlDa As New OleDbDataAdapter("SELECT TOP 1 * FROM VOUCH WHERE  SERIAL =" & iRo, connStr)
                Dim autoCB As OleDbCommandBuilder = New OleDbCommandBuilder(sqlDa)
                Dim dtSource As DataTable = New DataTable()
                Dim objDR As DataRow
                sqlDa.Fill(dtSource)
                If dtSource.Rows.Count > 0 Then
                    objDR = dtSource.Rows(0)
                    _bank = util.NullToStr(objDR("PrintSchYn")).Trim
                    ' PrintSchYn keeps a growing stamp list: an empty value gets only the server
                    ' time, otherwise the new stamp is appended after two spaces, e.g. "T1"
                    ' becomes "T1  T2".
                    If _bank = "" Then
                        objDR("PrintSchYn") = util.DTOC(config.x서버시계, False, 0)
                    Else
                        objDR("PrintSchYn") = _bank & "  " & util.DTOC(config.x서버시계, False, 0)
                    End If
                    ' gubun is overwritten, not appended, with the clerk name and the x가상시계 time
                    ' as HH:mm:ss.
                    objDR("gubun") = config.xJIGWON명 & "  " & Format(config.x가상시계, "HH:mm:ss")
                    sqlDa.Update(dtSource)
                    objDR = Nothing
                End If
            End If
        Next

        ' With no ticked rows, the method stops before any download, FLAG7 write or launch.
        If arr.Count = 0 Then
            MsgBox("선택한 전표중에 마감처리된 전표는 없습니다.") : Exit Sub
        End If

        '먼저 마감처리를 한것에 대해서 마감다운로드 받기
        CDBdownload()
        '전표마감처리
        CDBString = "Provider=VFPOLEDB.1;Data Source=" & config.XDIR & "" & config.XDIR & ";Collating Sequence=machine"
        ACsflag7Conn = New OdbcConnection(CDBString)
        ACsflag7Conn.Open()
        ACSQLCmd = ACsflag7Conn.CreateCommand()

        Try
            ' When FLAG7.DBF exists in config.XDIR, its rows are deleted first.
            If Exists(config.XDIR & "\FLAG7.DBF") Then
                ACSQLCmd.CommandText = "DELETE  FROM FLAG7"
                ACSQLCmd.ExecuteNonQuery()
            End If

            ACSQLCmd.CommandText = "CREATE TABLE FLAG7 (BH C(6),buyname c(40),빈란 c(50),serno n(6),inout n(3),bh1  c(80))"
            ACSQLCmd.ExecuteNonQuery()
            ACSQLCmd.CommandText = "INDEX ON BH TAG BH"
            ACSQLCmd.ExecuteNonQuery()

            For i = 0 To arr.Count - 1
                BH = arr(i)(0)
                SERNO = arr(i)(1)
                _serno = arr(i)(2)
                inout = arr(i)(3)
                buyname = arr(i)(4)
                ' OdbcCommand binds the ? placeholders by the order the parameters are added, not
                ' by their names.
                ACSQLCmd.CommandText = "INSERT INTO FLAG7 (BH,serno,inout,buyname ,bh1)VALUES (?,?,?,?,?)"
                ACSQLCmd.Parameters.Clear()
                ACSQLCmd.Parameters.AddWithValue("@BH", BH)
                ACSQLCmd.Parameters.AddWithValue("@serno", SERNO)
                ACSQLCmd.Parameters.AddWithValue("@inout", _serno)
                ACSQLCmd.Parameters.AddWithValue("@buyname", inout)
                ACSQLCmd.Parameters.AddWithValue("@bh1", buyname)
                ACSQLCmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            ' On any failure the connection is closed and the message shown, and the method
            ' returns before the print tool is started, while the VOUCH stamps already written
            ' remain.
            ACsflag7Conn.Close()
            MsgBox(ex.Message) : Exit Sub
        End Try
        ACsflag7Conn.Close()

        F윈용유틸다운로드()
        ' Started only after FLAG7 is written and closed.
        Process.Start("vouch_obm.exe", " /PERMIT3 ")
    End Sub

    ''' <summary>
    ''' Approves only the active row, ignoring the ticks: it starts MARK_PER_S.EXE first, then
    ''' stamps that row's VOUCH record the same way and downloads.
    ''' </summary>
    Private Sub bt구버전승인_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt구버전승인.Click
        Dim ShowRow As Integer
        Dim x서버시계 As String
        Dim iRo As Integer
        Dim buyname As String
        Dim buyno As String

        ShowRow = FpS.ActiveRowIndex
        ' The empty-grid check comes before the confirmation, so an empty grid never reaches
        ' 데스크전표확인.
        If FpS.RowCount = 0 Then
            MsgBox("마감전표가 없습니다!") : Exit Sub
        End If
        If Not 데스크전표확인() Then Exit Sub
        buyname = FpS.Cells(ShowRow, fpUtil.pos("거래처", True, True)).Text
        buyno = FpS.Cells(ShowRow, fpUtil.pos("사업번호", True, True)).Text
        ' This local shadows config.x서버시계 and holds the 구분 substring that is passed as /inout.
        x서버시계 = util.SUBS(FpS.Cells(ShowRow, fpUtil.pos("구분", True, True)).Text, 9, 2)
        iRo = FpS.Cells(ShowRow, fpUtil.pos("순번", True, True)).Text

        ' A blank 거래처 means nothing is launched or stamped.
        If buyname.Trim <> "" Then
            F윈용유틸다운로드()
            Process.Start("MARK_PER_S.EXE", " /PERMIT2 " & " /BUYNAME " & util.STRT(buyname, "(", "") & " /inout " & x서버시계)
            Dim connStr As OleDbConnection = New OleDbConnection(config.HostConnStr)
            Dim sqlDa As New OleDbDataAdapter("SELECT TOP 1 * FROM VOUCH WHERE  SERIAL =" & iRo, connStr)
            Dim autoCB As OleDbCommandBuilder = New OleDbCommandBuilder(sqlDa)
            Dim dtSource As DataTable = New DataTable()
            sqlDa.Fill(dtSource)
            If dtSource.Rows.Count > 0 Then
                Dim objDR As DataRow = dtSource.Rows(0)
                _bank = util.NullToStr(objDR("PrintSchYn")).Trim
                ' PrintSchYn longer than 200 characters is cut to util.SUBS(_bank, 1, 8) before
                ' the new stamp is appended, while the multi-row handler appends with no limit.
                If _bank.Length > 200 Then
                    _bank = util.SUBS(_bank, 1, 8)
                End If
                If _bank = "" Then
                    objDR("PrintSchYn") = util.DTOC(config.x서버시계, False, 0)
                Else
                    objDR("PrintSchYn") = _bank & "  " & util.DTOC(config.x서버시계, False, 0)
                End If
                objDR("gubun") = config.xJIGWON명 & "  " & Format(config.x가상시계, "HH:mm:ss")
                sqlDa.Update(dtSource)
                ' The download runs only when a VOUCH row was found and updated.
                CDBdownload()
                objDR = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Cancel = 1 only for MSGCLOSING and 0 for every other message.
    ''' </summary>
    Private Sub CDBUnZip_OnFileProgress(ByVal Id As CDUnZipNET.MSGID, ByVal FileSize As System.UInt32, ByVal Bytes As Integer, ByVal Index As Integer, ByRef strMsg As String, ByRef strMsg2 As String, ByRef Cancel As Integer)

        Select Case Id
            Case CDUnZipNET.MSGID.MSGCLOSING
                Cancel = 1
            Case Else
                Cancel = 0
        End Select
    End Sub

    ''' <summary>
    ''' Runs before the sort and stores the active row's 순번 so the sorted handler can find that row
    ''' again.
    ''' </summary>
    Private Sub Fp_AutoSortingColumn(sender As Object, e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles Fp.AutoSortingColumn
        Dim ShowRow As Integer
        If FpS.RowCount > 0 Then
            ShowRow = FpS.ActiveRowIndex
            gr_sheet = FpS.Cells(ShowRow, fpUtil.pos("순번", True, True)).Value
        End If
    End Sub

    Private Sub Fp_AutoSortedColumn(sender As Object, e As FarPoint.Win.Spread.AutoSortedColumnEventArgs) Handles Fp.AutoSortedColumn
        ' When the 디폴트보기/왼쪽열위치 setting is 1, the selection is not restored after sorting.
        If util.cfg숫자("디폴트보기", "왼쪽열위치", "") = 1 Then Exit Sub

        Dim sRow As Integer
        ' Linear search for the first row whose 순번 equals gr_sheet, which is made active at column
        ' 1, selected and scrolled to the top; with no match nothing changes.
        For sRow = 0 To FpS.RowCount - 1
            If gr_sheet = FpS.Cells(sRow, fpUtil.pos("순번", True, True)).Value Then
                FpS.SetActiveCell(sRow, 1)
                FpS.AddSelection(sRow, 1, 1, 1)
                Fp.ShowRow(0, sRow, FarPoint.Win.Spread.VerticalPosition.Top)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' For the listed columns the editor gets a GreenYellow background and cursor position 4,
    ''' unless a header click set blnColumnCancel.
    ''' </summary>
    Private Sub Fp_EditModeOn(sender As Object, e As EventArgs) Handles Fp.EditModeOn
        If blnColumnCancel = True Then
            blnColumnCancel = False : Exit Sub
        End If

        Select Case gActiveColIdx
            Case fpUtil.pos("거래처", True, True), fpUtil.pos("제품명", True, True), fpUtil.pos("Spgyu", True, True), fpUtil.pos("Unit", True, True), fpUtil.pos("Qty", True, True),
                    fpUtil.pos("SPRICE", True, True), fpUtil.pos("Ship_tax", True, True), fpUtil.pos("DeposiTaxYn", True, True), fpUtil.pos("출고", True, True), fpUtil.pos("프로젝트", True, True), fpUtil.pos("담당자", True, True),
                    fpUtil.pos("", True, True), fpUtil.pos("", True, True)

                Dim cell As FarPoint.Win.Spread.CellType.GeneralEditor
                ' Fp.EditingControl is cast to GeneralEditor, as the listed columns are expected
                ' to edit through it.
                cell = Fp.EditingControl
                cell.BackColor = Color.GreenYellow            '배경색
                cell.EditModeCursorPosition = 4
        End Select
        gActiveColIdx = 0
    End Sub

    ''' <summary>
    ''' Any typing in the listed columns clears the active row's cell at the column fpUtil.pos gives
    ''' for an empty name and sets blnEnterkeyState, which marks the row as edited.
    ''' </summary>
    Private Sub Fp_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange
        Dim ActiveRow As Integer
        Dim ActiveCol As Integer
        ActiveRow = FpS.ActiveRowIndex
        ActiveCol = FpS.ActiveColumnIndex

        Select Case ActiveCol
            Case fpUtil.pos("거래처", True, True), fpUtil.pos("제품명", True, True), fpUtil.pos("Spgyu", True, True), fpUtil.pos("Unit", True, True), fpUtil.pos("Qty", True, True),
                    fpUtil.pos("SPRICE", True, True), fpUtil.pos("Ship_tax", True, True), fpUtil.pos("DeposiTaxYn", True, True), fpUtil.pos("출고", True, True), fpUtil.pos("프로젝트", True, True), fpUtil.pos("담당자", True, True),
                    fpUtil.pos("", True, True), fpUtil.pos("", True, True)

                FpS.Cells(ActiveRow, fpUtil.pos("", True, True)).Text = ""
                blnEnterkeyState = True
        End Select
    End Sub

    ''' <summary>
    ''' A click loads the row through F화면관리, keeps its 고유번호 in p_departFlag and copies its 거래처
    ''' into the text box.
    ''' </summary>
    Private Sub Fp_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        F화면관리(e.Row)

        p_departFlag = FpS.Cells(e.Row, fpUtil.pos("고유번호", True, True)).Text
        tb거래처.Text = FpS.Cells(e.Row, fpUtil.pos("거래처", True, True)).Text

        If e.ColumnHeader Then blnColumnCancel = True

    End Sub

    ''' <summary>
    ''' Entering any cell records its column and switches on edit mode, which raises EditModeOn.
    ''' </summary>
    Private Sub Fp_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        gActiveColIdx = e.Column
        Fp.EditMode = True
    End Sub

    ''' <summary>
    ''' Leaving a cell and leaving the grid both call LeaveCellandRsSet, so focus moving out of the
    ''' grid gets the same handling as moving between cells.
    ''' </summary>
    Private Sub Fp_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp.LeaveCell
        LeaveCellandRsSet()
    End Sub

    Private Sub Fp_Leave(sender As Object, e As EventArgs) Handles Fp.Leave
        LeaveCellandRsSet()
    End Sub

End Class
