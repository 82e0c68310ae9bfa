' Dealer assignment, SOS release, virtual serial number assignment and BIOS info clearing each
' start with a drLQ.보안.e6EgGHlmH check that uses its own code. The three row handlers take 순번 and
' display fields from the active FpS row, finding each column by header text through ehz.pos, so
' the grid must already be defined when they run. Each row handler writes to remote rows through
' an OleDbDataAdapter and OleDbCommandBuilder pair. It then records a work log on a separate local
' connection and calls F화면LOCK. The eih flag ties the two serial number boxes to the dealer
' assignment button.
Imports System.Data.OleDb

Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

#Region " 폼 변수 "
    ''' <summary>
    ''' Cleared by the TextChanged handlers of both serial number boxes. bt딜러지정 refuses to run while
    ''' it is False, so any edit to the range blocks assignment until the flag is set True again.
    ''' </summary>
    Dim eih As Boolean

#End Region


    ''' <summary>
    ''' Checks the range, then the sales note, then eih, and asks for confirmation; only then does
    ''' it run one statement through NoneQryHome and log it. Each failed check returns before
    ''' anything is written.
    ''' </summary>
    Private Sub bt딜러지정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt딜러지정.Click
        If drLQ.보안.e6EgGHlmH(2048) Then Return
        ' Or evaluates both sides, and either bound that drVAL reads as below 1 stops the handler
        ' with a message.
        If drVAL(tb가상SN1.Text, True) < 1 Or drVAL(tb가상SN2.Text, True) < 1 Then
            MsgBox(drLQ.보안.eaFkVdCf4(578196))
            Return
        End If
        ' A note of only spaces counts as empty, and focus moves to the box so it can be filled
        ' in.
        If tb판매내역.Text.Trim.Length = 0 Then
            MsgBox(drLQ.보안.eaFkVdCf4(578228))
            tb판매내역.Focus()
            Return
        End If
        If eih = False Then
            MsgBox(drLQ.보안.eaFkVdCf4(578268))
            Return
        End If

        ' Answering No changes nothing. The prompt shows the dealer, both range ends and the note,
        ' and its title carries the sale date formatted by DTOC4.
        If MsgBox(drLQ.보안.eaFkVdCf4(578318) & cb딜러지정.Text & drLQ.보안.eaFkVdCf4(578368) & tb가상SN1.Text.Trim & drLQ.보안.eaFkVdCf4(578380) & tb가상SN2.Text.Trim & drLQ.보안.eaFkVdCf4(578386) & tb판매내역.Text, MsgBoxStyle.YesNo, drLQ.보안.eaFkVdCf4(578398) & DTOC4(dt판매일.Value, False)) = MsgBoxResult.No Then Exit Sub

        ' Today's date and the sale date go in through DTOC and the range ends go in as numbers
        ' through drVAL. Apostrophes in the dealer text and the sales note are doubled so those
        ' values stay inside their quoted SQL literals.
        Dim 등록문 As String = drLQ.보안.eaFkVdCf4(578412) & cb딜러지정.Text.Replace("'", "''") & drLQ.보안.eaFkVdCf4(578470) & DTOC(Today, False, 0) & drLQ.보안.eaFkVdCf4(578502) & DTOC(dt판매일.Value, False, 0) & drLQ.보안.eaFkVdCf4(578524) & tb판매내역.Text.Replace("'", "''") & drLQ.보안.eaFkVdCf4(578530) & config.xJIGWON명 & drLQ.보안.eaFkVdCf4(578554) & Format(config.x가상시계, drLQ.보안.eaFkVdCf4(578560)) & drLQ.보안.eaFkVdCf4(578602) & drVAL(tb가상SN1.Text, True) & drLQ.보안.eaFkVdCf4(578636) & drVAL(tb가상SN2.Text, True)
        Dim 등록결과 As Boolean = NoneQryHome(등록문, "")
        ' When NoneQryHome reports failure, nothing is logged and the screen is not locked.
        If Not 등록결과 Then Return

        ' The log goes to the local database on its own connection, which is opened and closed
        ' around the single F작업로그기록 call.
        Dim 로컬연결 As OleDbConnection = New OleDbConnection(config.ConnStr)
        로컬연결.Open()
        F작업로그기록(로컬연결, config.xJIGWON명 & drLQ.보안.eaFkVdCf4(578664) & cb딜러지정.Text & drLQ.보안.eaFkVdCf4(578670) & drVAL(tb가상SN1.Text, True) & drLQ.보안.eaFkVdCf4(578676) & drVAL(tb가상SN2.Text, True), drLQ.보안.eaFkVdCf4(578682), False, "", 0, drLQ.보안.eaFkVdCf4(578706))
        로컬연결.Close()
        ' Passes 0 here, while the row handlers pass the active row's 순번.
        F화면LOCK(0)
    End Sub

    Private Sub tb가상SN1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb가상SN1.TextChanged
        eih = False
        ' Copying the start into the end makes a one-number range the default. The assignment also
        ' raises tb가상SN2's TextChanged, which clears eih again.
        tb가상SN2.Text = tb가상SN1.Text
    End Sub

    Private Sub tb가상SN2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb가상SN2.TextChanged
        eih = False
    End Sub

    ''' <summary>
    ''' Both assignments raise TextChanged, so clearing the range also clears eih.
    ''' </summary>
    Private Sub bt가상범위삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt가상범위삭제.Click
        tb가상SN1.Text = ""
        tb가상SN2.Text = ""
    End Sub

    ''' <summary>
    ''' Clears two fields of the remote record whose 순번 matches the active row, and stamps a third
    ''' field with the user name and the formatted virtual clock.
    ''' </summary>
    Private Sub bt가SOS해제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSOS해제.Click
        If drLQ.보안.e6EgGHlmH(2052) Then Return
        Dim 순번 As Integer
        Dim 어댑터 As OleDb.OleDbDataAdapter
        Dim 빌더 As OleDb.OleDbCommandBuilder
        Dim 로컬연결 As OleDb.OleDbConnection
        Dim 아이디, 성명, 상태, UserPW, NewPW As String
        Dim 테이블 As DataTable
        Dim 원격연결 As OleDbConnection
        Dim 제품SN As String
        Dim 행 As Integer = FpS.ActiveRowIndex
        ' An empty grid stops the handler before any cell is read. Otherwise CInt on the 순번 cell
        ' text throws if that text is not numeric.
        If FpS.RowCount = 0 Then Exit Sub

        순번 = CInt(FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(578712), True, True)).Text)


        성명 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(578730), True, True)).Text
        아이디 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(578738), True, True)).Text
        상태 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(578746), True, True)).Text
        제품SN = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(578760), True, True)).Text

        UserPW = eib(cb제품명.SelectedIndex)
        Dim myusr As Integer = up사용자수.Value
        NewPW = DTOC4(dt1.Value, False)
        ' The previous virtual clock shown in the row is kept only for the log entry below.
        Dim 구가상시계 As String = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(578780), True, True)).Text

        ' The title carries the name and 순번 so the user can check the row before confirming.
        If MsgBox(drLQ.보안.eaFkVdCf4(578794), MsgBoxStyle.YesNo, 성명 & drLQ.보안.eaFkVdCf4(578824) & 순번 & drLQ.보안.eaFkVdCf4(578830)) = MsgBoxResult.No Then Exit Sub
        원격연결 = New OleDbConnection(config.HostConnStr) '원격서버
        ' 순번 is an Integer, so appending it puts a plain number into the query.
        Dim auxSQL As String = drLQ.보안.eaFkVdCf4(578836) & 순번
        어댑터 = New OleDbDataAdapter(auxSQL, 원격연결)
        빌더 = New OleDbCommandBuilder(어댑터)
        테이블 = New DataTable
        어댑터.Fill(테이블)

        ' Without a matching remote row no update happens, yet the log entry and F화면LOCK below
        ' still run.
        If 테이블.Rows.Count > 0 Then
            Dim auxROW As DataRow = 테이블.Rows(0)
            ' The command builder derives the UPDATE from the SELECT, so 어댑터.Update writes the
            ' changed row back.
            auxROW.Item(drLQ.보안.eaFkVdCf4(578912)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(578932)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(578948)) = config.xJIGWON명 & drLQ.보안.eaFkVdCf4(578964) & Format(config.x가상시계, drLQ.보안.eaFkVdCf4(578970))
            어댑터.Update(테이블)
            auxROW = Nothing
        End If

        로컬연결 = New OleDbConnection(config.ConnStr)
        로컬연결.Open()

        F작업로그기록(로컬연결, 성명 & drLQ.보안.eaFkVdCf4(579012) & 순번 & drLQ.보안.eaFkVdCf4(579018) & config.xJIGWON명 & drLQ.보안.eaFkVdCf4(579024) & 상태 & drLQ.보안.eaFkVdCf4(579030) & 구가상시계, drLQ.보안.eaFkVdCf4(579036), False, "", 0, drLQ.보안.eaFkVdCf4(579062))
        로컬연결.Close()
        F화면LOCK(순번)
    End Sub

    ''' <summary>
    ''' Gives the active row's record the next number after the remote maximum and assigns it the
    ''' chosen dealer. It refuses when a required field of that record is blank.
    ''' </summary>
    Private Sub bt구A가상SN부여_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt구A가상SN부여.Click
        If drLQ.보안.e6EgGHlmH(2056) Then Return
        Dim 순번 As Integer
        Dim 어댑터 As OleDb.OleDbDataAdapter
        Dim 빌더 As OleDb.OleDbCommandBuilder
        Dim 로컬연결 As OleDb.OleDbConnection
        Dim 아이디, 성명, 상태, UserPW, NewPW As String
        Dim 테이블 As DataTable
        Dim 원격연결 As OleDbConnection
        Dim 제품SN As String
        Dim 행 As Integer = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        순번 = CInt(FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579068), True, True)).Text)


        성명 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579086), True, True)).Text
        아이디 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579094), True, True)).Text
        상태 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579102), True, True)).Text
        제품SN = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579116), True, True)).Text

        UserPW = eib(cb제품명.SelectedIndex)
        Dim myusr As Integer = up사용자수.Value
        NewPW = DTOC4(dt1.Value, False)

        If MsgBox(drLQ.보안.eaFkVdCf4(579136) & cb딜러지정.Text & drLQ.보안.eaFkVdCf4(579204), MsgBoxStyle.YesNo, drLQ.보안.eaFkVdCf4(579212) & 성명 & drLQ.보안.eaFkVdCf4(579230) & 순번 & drLQ.보안.eaFkVdCf4(579236)) = MsgBoxResult.No Then Exit Sub

        원격연결 = New OleDbConnection(config.HostConnStr) '원격서버
        Dim auxSQL As String = drLQ.보안.eaFkVdCf4(579242)
        어댑터 = New OleDbDataAdapter(auxSQL, 원격연결)
        테이블 = New DataTable
        어댑터.Fill(테이블)
        ' The first cell of the first query's first row holds the current maximum, passed through
        ' NullToNum.
        Dim 최대번호 As Integer = NullToNum(테이블.Rows(0).Item(0))

        auxSQL = drLQ.보안.eaFkVdCf4(579340) & 순번
        어댑터 = New OleDbDataAdapter(auxSQL, 원격연결)
        빌더 = New OleDbCommandBuilder(어댑터)
        테이블 = New DataTable
        어댑터.Fill(테이블)

        Dim auxROW As DataRow = 테이블.Rows(0)
        ' A blank value here shows a critical message and exits before any field changes, so
        ' nothing is written.
        If NullToStr(auxROW.Item(drLQ.보안.eaFkVdCf4(579416))).Trim = "" Then
            MsgBox(drLQ.보안.eaFkVdCf4(579428), MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' For example, a maximum of 41 gives 42, and the same value is appended to the log message
        ' below.
        auxROW.Item(drLQ.보안.eaFkVdCf4(579494)) = 최대번호 + 1
        auxROW.Item(drLQ.보안.eaFkVdCf4(579508)) = cb딜러지정.Text
        ' Concatenates three field values with a fourth that CDec and drSTR turn into a width-6
        ' field. The text is passed to FEncry.F암호걸기 with False, and the result is stored in the
        ' row.
        auxROW.Item(drLQ.보안.eaFkVdCf4(579524)) = FEncry.F암호걸기(auxROW.Item(drLQ.보안.eaFkVdCf4(579546)) & auxROW.Item(drLQ.보안.eaFkVdCf4(579558)) & auxROW.Item(drLQ.보안.eaFkVdCf4(579574)) & drSTR(CDec(auxROW.Item(drLQ.보안.eaFkVdCf4(579586))), 6), False)
        auxROW.Item(drLQ.보안.eaFkVdCf4(579600)) = config.xJIGWON명 & drLQ.보안.eaFkVdCf4(579616) & Format(config.x가상시계, drLQ.보안.eaFkVdCf4(579622))

        어댑터.Update(테이블)
        auxROW = Nothing

        로컬연결 = New OleDbConnection(config.ConnStr)
        로컬연결.Open()
        F작업로그기록(로컬연결, 성명 & drLQ.보안.eaFkVdCf4(579664) & 순번 & drLQ.보안.eaFkVdCf4(579670) & config.xJIGWON명 & drLQ.보안.eaFkVdCf4(579676) _
                    & cb딜러지정.Text & drLQ.보안.eaFkVdCf4(579682) & 최대번호 + 1, drLQ.보안.eaFkVdCf4(579688), False, "", 0, drLQ.보안.eaFkVdCf4(579720))
        로컬연결.Close()
        F화면LOCK(순번)
    End Sub

    ''' <summary>
    ''' Continues only when drLQ.보안.e6EgGHlmH(2060) returns True. It then blanks seven fields of the
    ''' matching remote record and stamps an eighth field with the user name and the virtual clock.
    ''' </summary>
    Private Sub bt비오스정보삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btBIOS정보삭제.Click
        If Not drLQ.보안.e6EgGHlmH(2060) Then Return
        Dim 순번 As Integer
        Dim 어댑터 As OleDb.OleDbDataAdapter
        Dim 빌더 As OleDb.OleDbCommandBuilder
        Dim 로컬연결 As OleDb.OleDbConnection
        Dim 아이디, 성명, 상태, UserPW, NewPW As String
        Dim 테이블 As DataTable
        Dim 원격연결 As OleDbConnection
        Dim 제품SN As String
        Dim 행 As Integer = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        순번 = CInt(FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579726), True, True)).Text)


        성명 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579744), True, True)).Text
        아이디 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579752), True, True)).Text
        상태 = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579760), True, True)).Text
        제품SN = FpS.Cells(행, ehz.pos(drLQ.보안.eaFkVdCf4(579774), True, True)).Text

        UserPW = eib(cb제품명.SelectedIndex)
        Dim myusr As Integer = up사용자수.Value
        NewPW = DTOC4(dt1.Value, False)
        If MsgBox(drLQ.보안.eaFkVdCf4(579794), MsgBoxStyle.YesNo, 성명 & drLQ.보안.eaFkVdCf4(579830) & 순번 & drLQ.보안.eaFkVdCf4(579836)) = MsgBoxResult.No Then Exit Sub

        원격연결 = New OleDbConnection(config.HostConnStr) '원격서버
        Dim auxSQL As String = drLQ.보안.eaFkVdCf4(579842) & 순번
        어댑터 = New OleDbDataAdapter(auxSQL, 원격연결)
        빌더 = New OleDbCommandBuilder(어댑터)
        테이블 = New DataTable
        어댑터.Fill(테이블)

        ' As in SOS release, a missing record skips the update, but the log and F화면LOCK still run.
        If 테이블.Rows.Count > 0 Then
            Dim auxROW As DataRow = 테이블.Rows(0)
            auxROW.Item(drLQ.보안.eaFkVdCf4(579918)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(579938)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(579946)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(579956)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(579968)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(579988)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(580002)) = ""
            auxROW.Item(drLQ.보안.eaFkVdCf4(580020)) = config.xJIGWON명 & drLQ.보안.eaFkVdCf4(580036) & Format(config.x가상시계, drLQ.보안.eaFkVdCf4(580042))
            어댑터.Update(테이블)
            auxROW = Nothing
        End If

        로컬연결 = New OleDbConnection(config.ConnStr)
        로컬연결.Open()

        ' The log records the row's 상태 as the grid showed it before the fields were cleared.
        F작업로그기록(로컬연결, 성명 & drLQ.보안.eaFkVdCf4(580084) & 순번 & drLQ.보안.eaFkVdCf4(580090) _
                    & config.xJIGWON명 & drLQ.보안.eaFkVdCf4(580096) & 상태, drLQ.보안.eaFkVdCf4(580102), False, "", 0, drLQ.보안.eaFkVdCf4(580134))
        로컬연결.Close()
        F화면LOCK(순번)
    End Sub

    ''' <summary>
    ''' One handler serves both the sort combo and the dealer filter combo, so changing either
    ''' reruns F화면정렬. Load's cb정렬.SelectedIndex = 2 also triggers it when the index changes.
    ''' </summary>
    Private Sub cb정렬_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb정렬.SelectedIndexChanged, cb딜러필터.SelectedIndexChanged
        F화면정렬()
    End Sub

End Class
