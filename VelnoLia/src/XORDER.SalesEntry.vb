Imports System.Data.OleDb

Partial Public Class XORDER
    Inherits System.Windows.Forms.Form


    Private Sub ctm적요수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm적요수정.Click
        If config.ChkPass(9000127, 26, "") = False Then Call util.SIGN(9000125, 2, 9000101, True, False, True)
        Dim i As Integer
        Dim j As Integer
        i = fpS.ActiveRowIndex
        Dim n As String
        Dim nm As String
        Dim nhp As String
        Dim Sig1 As String
        Sig1 = fpS.Cells(i, fpu주문.pos(9000042, True, True)).Text
        nhp = fpS.Cells(i, fpu주문.pos(9000043, True, True)).Text
        n = fpS.Cells(i, fpu주문.pos(9000044, True, True)).Text
        Dim nTel As String
        nTel = fpS.Cells(i, fpu주문.pos(9000045, True, True)).Text
        ' Column positions come from fpu주문.pos, so the fpS layout must match fpu주문. The cells read
        ' into j and nSerial must hold integers, or CInt throws before any prompt appears.
        j = CInt(fpS.Cells(i, fpu주문.pos(9000046, True, True)).Text)
        Dim nSerial As Integer
        nSerial = CInt(fpS.Cells(i, fpu주문.pos(9000047, True, True)).Text)
        nm = fpS.Cells(i, fpu주문.pos(9000049, True, True)).Text

        Dim str As String
        str = InputBox(9000048, nhp & " ] [" & n & " ] [" & nTel & 9000050 & nm, nm)
        ' A cancelled or blank input box ends the method before any database work.
        If str.Length <= 0 Then Exit Sub

        Dim Ds As OleDbDataAdapter
        Dim Cb As OleDbCommandBuilder
        Dim Db As OleDbConnection
        '데이타테이블을 준비한다.
        Dim dt As DataTable, SelQry As String
        Dim Dt2 As DataTable

        Db = New OleDbConnection(config.ConnStr)
        ' The table name is built from nhp through util.SUBS, so the grid row's own value decides
        ' which table is edited. nSerial picks the row within it.
        SelQry = "" : SelQry = "SELECT * FROM S" & util.SUBS(nhp, 1, 2) & " WHERE 일련번호 = " & nSerial
        Ds = New OleDbDataAdapter(SelQry, Db)
        ' The command builder generates the UPDATE used by Ds.Update. It needs the selected table
        ' to expose a key column.
        Cb = New OleDbCommandBuilder(Ds)
        dt = New DataTable
        Ds.Fill(dt)
        ' If no row matches nSerial, nothing is written, the s주문테이블 table is left alone, and neither
        ' F주문품목요약 nor the message runs.
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                .Item(9000052) = str
            End With
            Ds.Update(dt)

            ' This second write runs only after the first row was found and saved. If no s주문테이블 row
            ' matches j, it is skipped and the first change stays in place.
            SelQry = "SELECT * FROM " & s주문테이블 & " WHERE SERIAL = " & j
            Ds = New OleDbDataAdapter(SelQry, Db)
            Cb = New OleDbCommandBuilder(Ds)
            Dt2 = New DataTable
            Ds.Fill(Dt2)
            If Dt2.Rows.Count > 0 Then
                With Dt2.Rows(0)
                    .Item(9000061) = str
                End With
                Ds.Update(Dt2)
            End If

            F주문품목요약()
            Call MsgBox(9000064, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ctm거래처수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처수정.Click
        Dim tmcmd As OleDbCommand, Db As OleDbConnection, xcrow As XBROW, R As Integer, nSerial As Integer, nTempSerial As Integer
        Dim i As Integer, nSdate As String
        Dim retArr() As String, strSQL As String, nSn As String, nSName As String

        i = FpGTITS.ActiveRowIndex
        ' An empty grid returns before any cell is read; the ActiveRowIndex taken above is used
        ' only after this check.
        If FpGTITS.RowCount = 0 Then Exit Sub
        nSerial = CInt(FpGTITS.Cells(i, fpu온라인수주.pos(9000065, True, True)).Text)
        nTempSerial = CInt(FpGTITS.Cells(i, fpu온라인수주.pos(9000066, True, True)).Text)
        nSn = FpGTITS.Cells(i, fpu온라인수주.pos(9000067, True, True)).Text
        nSName = FpGTITS.Cells(i, fpu온라인수주.pos(9000068, True, True)).Text

        ' auug is shared form state: three slices of nSn joined by commas. Below, it picks the
        ' S-prefixed table and supplies the 상호 value.
        auug = util.SUBS(nSn, 1, 2) & "," & util.SUBS(nSn, 3, 2) & "," & util.SUBS(nSn, 5, 2)
        xcrow = New XBROW(9000258, False, "", "")
        If xcrow.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Only row 0 of the dialog's retArr is used. Column 0 becomes R, and column 1 is the text
        ' shown in the confirmation.
        retArr = New String() {CStr(xcrow.retArr(0, 0)), CStr(xcrow.retArr(0, 1)), CStr(xcrow.retArr(0, 2))}

        ' A value of zero or less, or a No answer, stops before the connection opens. CDbl throws
        ' if column 0 is not numeric.
        If CDbl(retArr(0)) <= 0 Then Exit Sub
        If MsgBox(9000269 & retArr(1) & " 로 변경", MsgBoxStyle.YesNo, nSn & "-" & nSName) = MsgBoxResult.No Then Exit Sub

        R = CInt(retArr(0))
        Db = New OleDbConnection(config.ConnStr)
        Db.Open()
        tmcmd = Db.CreateCommand
        ' The statements run in order on one command. If one throws, the later ones are skipped,
        ' the earlier ones are not rolled back, and the error text is shown.
        Try
            tmcmd.CommandText = "UPDATE SGTAT SET S01 = " & R & " WHERE SERIAL = " & nSerial
            tmcmd.ExecuteNonQuery()
            tmcmd.CommandText = "UPDATE S" & util.SUBS(auug, 1, 2) & " SET 거래처 = " & R & ",상호 = ? WHERE 일련번호 = " & nTempSerial
            ' Parameters are cleared before each statement because OLE DB binds ? markers by
            ' position, not by the names given to AddWithValue.
            tmcmd.Parameters.Clear()
            tmcmd.Parameters.AddWithValue("상호", auug)
            tmcmd.ExecuteNonQuery()

            tmcmd.CommandText = "UPDATE SGTPE SET 일번 = " & R & ",상호 = ?,거래처명= ? WHERE SERIAL = ?"
            tmcmd.Parameters.Clear()
            tmcmd.Parameters.AddWithValue("상호", auug)
            tmcmd.Parameters.AddWithValue("거래처명", nSn)
            tmcmd.Parameters.AddWithValue("SERIAL", nSerial)
            tmcmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Db.Close()
        End Try
        ' bt읽기_Click gets the menu's sender and e, and runs whether or not an update failed.
        bt읽기_Click(sender, e)
        MsgBox(9000289, MsgBoxStyle.OkOnly)

    End Sub

    Private Sub ctm검색기간기억_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm검색기간기억.Click
        ctm검색기간기억.Checked = Not ctm검색기간기억.Checked
    End Sub

    ''' <summary>
    ''' Makes the three items act as one choice: all are unchecked, then the item whose Text equals
    ''' the clicked item's Text is checked. If two items share a caption, the first matching one
    ''' wins.
    ''' </summary>
    Private Sub ctm온라인주문신청알림0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm온라인주문신청알림0.Click, ctm온라인주문신청알림1.Click, ctm온라인주문신청알림2.Click
        ctm온라인주문신청알림0.Checked = False
        ctm온라인주문신청알림1.Checked = False
        ctm온라인주문신청알림2.Checked = False
        If sender.Text = ctm온라인주문신청알림0.Text Then
            ctm온라인주문신청알림0.Checked = True
        ElseIf sender.Text = ctm온라인주문신청알림1.Text Then
            ctm온라인주문신청알림1.Checked = True
        ElseIf sender.Text = ctm온라인주문신청알림2.Text Then
            ctm온라인주문신청알림2.Checked = True
        End If
    End Sub

    Public Function F매출등록(ByVal c창제목 As String, ByVal c날짜제목 As String, ByVal c메시지 As String, ByVal ck메시지 As String, ByRef ckReturn As Boolean, ByRef cYYMMDD As String, ByRef is본지이동 As Boolean, ByRef ckReturn검수자동완료 As Boolean) As Boolean
        Dim KSTAT As XORDER매출등록
        KSTAT = New XORDER매출등록
        KSTAT.Text = c창제목
        KSTAT.lb날짜제목.Text = c날짜제목
        KSTAT.lb메시지.Text = c메시지
        KSTAT.ck옵션.Text = ck메시지
        KSTAT.ck옵션.Checked = ckReturn
        KSTAT.ck검수자동완료.Checked = ckReturn검수자동완료
        If ck메시지 = "" Then KSTAT.ck옵션.Visible = False
        KSTAT.ShowDialog()
        ' ShowDialog blocks until the dialog closes. The date and the 본지이동 choice are copied out
        ' however it was closed.
        cYYMMDD = util.DTOC(KSTAT.dt1.Value, False, 0)
        ' True only when the second entry of cb본지이동 is selected; index 0 or -1 gives False.
        is본지이동 = KSTAT.cb본지이동.SelectedIndex = 1
        ' Both branches copy the check boxes back, so ckReturn and ckReturn검수자동완료 change even on
        ' cancel. Only the return value tells an OK close from any other result.
        If KSTAT.DialogResult = Windows.Forms.DialogResult.OK Then
            ckReturn = KSTAT.ck옵션.Checked
            ckReturn검수자동완료 = KSTAT.ck검수자동완료.Checked
            KSTAT.Dispose()
            Return True
        Else
            ckReturn = KSTAT.ck옵션.Checked
            ckReturn검수자동완료 = KSTAT.ck검수자동완료.Checked
            KSTAT.Dispose()
            Return False
        End If
    End Function
End Class
