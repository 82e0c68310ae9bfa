Imports System
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.IO.File
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports System.Data.OleDb


Partial Public Class Tio전표찾기
    Inherits Form

    Private xp As fp유틸
    ''' <summary>
    ''' Number of visible rows whose column 0 is ticked; it is recounted from scratch after every
    ''' button click and decides whether gb변경항목선택 is enabled.
    ''' </summary>
    Private xid As Integer

    ''' <summary>
    ''' Saves the row's 원격전표전송 flag into the BIGO text of its GTIT_거래내역정보 record, updating the
    ''' record when its ID is found and inserting a new one otherwise, then recolours the row (red
    ''' for TRUE, black for FALSE).
    ''' </summary>
    Public Sub F원격전표전송확인(ByVal nRow As Integer)

        Dim x거래내역ID As Integer
        Dim xStr3 As String
        Dim copycmd As OleDbCommand
        Dim xSangho As String = fps.Cells(nRow, xp.pos("거래처상호", True, True)).Text               '거래처상호
        Dim xCheck As Boolean
        Dim xValue As Boolean
        Dim xG As Integer               '전표종류
        Dim xG1 As Integer
        Dim xYearMonth As Integer = CType(fps.Cells(nRow, xp.pos("년도", True, True)).Text, Integer)               '년월
        xG1 = CType(fps.Cells(nRow, xp.pos("월", True, True)).Text, Integer)
        Dim xIlyoung As Integer = CType(fps.Cells(nRow, xp.pos("전표번호", True, True)).Text, Integer)               '일련번호
        xG = CType(fps.Cells(nRow, xp.pos("계정", True, True)).Text, Integer)

        ' The account value is turned into a voucher kind before being stored in the 전표종류 column
        ' of a new record.
        xG = ILUTIL.F계정2전표종류(xG)

        xValue = fps.Cells(nRow, xp.pos("원격전표전송", True, True)).Value

        x거래내역ID = CInt(util.drVAL(fps.Cells(nRow, xp.pos("거래내역ID", True, True)).Text, True))
        xStr3 = ""
        copycmd = ParamConn.CreateCommand
        copycmd.CommandText = "select BIGO from GTIT_거래내역정보 where ID= " & x거래내역ID
        Dim hsz As GTIT_BIGO
        Dim copydr As OleDbDataReader = copycmd.ExecuteReader

        ' xCheck is True only when a record with this ID already exists, which chooses update over
        ' insert below.
        If copydr.Read = True Then
            xCheck = True
            xStr3 = util.NullToStr(copydr("BIGO"))
        Else
            xCheck = False
        End If
        copydr.Close()

        hsz = New GTIT_BIGO
        ' Decoding the stored BIGO first lets an update keep its other fields and change only
        ' 원격전표전송 when it is encoded again.
        hsz.Decoding(xStr3)

        Try
            If xCheck Then        '거래사실 정보가 들어있는경우 : Update로 처리
                If xValue Then     '원격전표전송 : True
                    hsz.원격전표전송 = "TRUE"
                    copycmd.CommandText = "update GTIT_거래내역정보 set BIGO=? where ID= " & x거래내역ID
                    ' OLE DB binds ? placeholders by position, so parameters must be added in
                    ' placeholder order.
                    copycmd.Parameters.AddWithValue("@BIGO", hsz.Encoding)
                    fps.Rows(nRow).ForeColor = Color.Red
                Else
                    hsz.원격전표전송 = "FALSE"
                    copycmd.CommandText = "update GTIT_거래내역정보 set BIGO=? where ID= " & x거래내역ID
                    copycmd.Parameters.AddWithValue("@BIGO", hsz.Encoding)
                    fps.Rows(nRow).ForeColor = Color.Black
                End If

                copycmd.ExecuteNonQuery()
                ' The existing ID is already in the grid, so the identity step below is skipped.
                Exit Sub
            End If

            '거래사실 정보가 없는 경우 증빙코드 만들어주기
            If xValue Then        '원격전표전송 : True
                hsz.원격전표전송 = "TRUE"
                copycmd.CommandText = "insert into GTIT_거래내역정보 (거래처상호, 년도, 전표종류, 월, 일련번호, BIGO) values (?, " & xYearMonth & ", " & xG & ", " & xG1 & ", " & xIlyoung & ", ?)"
                ' 거래처상호 is added before BIGO to match the first and last ? in the insert text;
                ' swapping them would store each value in the other column.
                copycmd.Parameters.AddWithValue("@거래처상호", xSangho)
                copycmd.Parameters.AddWithValue("@BIGO", hsz.Encoding)
                fps.Rows(nRow).ForeColor = Color.Red
            Else
                hsz.원격전표전송 = "FALSE"
                copycmd.CommandText = "insert into GTIT_거래내역정보 (거래처상호, 년도, 전표종류, 월, 일련번호, BIGO) values (?, " & xYearMonth & ", " & xG & ", " & xG1 & ", " & xIlyoung & ", ?)"
                copycmd.Parameters.AddWithValue("@거래처상호", xSangho)
                copycmd.Parameters.AddWithValue("@BIGO", hsz.Encoding)
                fps.Rows(nRow).ForeColor = Color.Black

            End If

            copycmd.ExecuteNonQuery()

            ' The insert parameters are cleared so they are not sent with the identity query.
            copycmd.Parameters.Clear()
            ' @@identity gives the last identity made on this connection, so it must run right
            ' after the insert.
            copycmd.CommandText = "select @@identity 'ID' from GTIT_거래내역정보"
            x거래내역ID = CInt(copycmd.ExecuteScalar)

            ' Writing the new ID back means the next click on this row finds the record and
            ' updates it instead of inserting a duplicate.
            fps.Cells(nRow, xp.pos("거래내역ID", True, True)).Text = CStr(x거래내역ID)

        Catch ex As Exception
            ' Shows the failing SQL with the error, and nothing is written to the 거래내역ID cell.
            MsgBox(ex.Message & vbCrLf & copycmd.CommandText, MsgBoxStyle.Critical, "오류")
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Dispatches on the clicked column, then recounts the ticked rows.
    ''' </summary>
    Private Sub fps_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.ButtonClicked
        Dim i As Integer
        Dim xValue As Boolean
        Dim nCol As Integer
        Dim nRow As Integer = e.Row
        nCol = e.Column
        Dim xPass As String
        Dim xBox As PassInputBox

        Select Case nCol
            Case xp.pos("거래사실확인", True, True)
                ' This is the cell's value after the click.
                xValue = CBool(fps.Cells(nRow, xp.pos("거래사실확인", True, True)).Value)
                If Not MainUt.VIP유료(False) Then
                    util.SIGN("유료 회원 전용 기능입니다.", 2, "알림", True, False, True)
                    Exit Sub
                End If
                xPass = ""
                xBox = New PassInputBox
                xBox.lb히스토리.Visible = False
                ' The stored password is trimmed but the typed one is not; both are upper-cased,
                ' so case is ignored. On cancel or mismatch the tick is undone.
                If xBox.ShowDialog <> DialogResult.OK OrElse xBox.c패스워드.ToUpper <> config.x패스워드.Trim.ToUpper Then
                    fps.Cells(nRow, xp.pos("거래사실확인", True, True)).Value = Not xValue
                    util.SIGN("비밀번호가 일치하지 않습니다.", 2, "오류", True, False, True)
                    Exit Sub
                End If
                ' A second check by config.ChkPass must also pass before the transaction is
                ' confirmed.
                If config.ChkPass("거래사실확인", 78, "") Then
                    F거래사실확인(nRow)
                End If

            ' Unlike confirmation, this column needs no paid plan or password.
            Case xp.pos("원격전표전송", True, True)
                F원격전표전송확인(nRow)
        End Select

        xid = 0
        For i = 0 To fps.RowCount - 1
            ' Hidden rows are not counted even when ticked.
            If fps.Cells(i, 0).Value = True AndAlso fps.Rows(i).Visible Then
                xid += 1
            End If
        Next
        gb변경항목선택.Enabled = xid > 0

    End Sub

    Private Sub Tio전표찾기_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed

        ' Lowers the shared modal-window count by one each time the form closes.
        config.x모달창카운트 -= 1
    End Sub


End Class
