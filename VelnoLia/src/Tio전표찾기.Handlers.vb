Imports FarPoint.Win.Spread
Imports KTPHONEMANAGERLib
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    Private fp유틸 As fp유틸
    ' Grid keys of the list columns read through fp유틸.pos.
    Private Const n거래처코드List As String = "거래처코드"
    Private Const n전표번호List As String = "전표번호"
    Private Const n순번List As String = "순번"
    ''' <summary>
    ''' Count of checked, visible rows, recomputed on each grid cell click; it enables or disables
    ''' gb변경항목선택.
    ''' </summary>
    Private cnt선택 As Integer

    Private Sub bt선택_Click(ByVal 보낸이 As Object, ByVal 받은정보 As System.EventArgs) Handles bt선택.Click
        ' Enter and double-click call this handler directly and skip the button's own disabled
        ' state, so Enabled is checked here.
        If Not bt선택.Enabled Then Exit Sub
        ' Reset first so an empty grid returns customer code 0 rather than an earlier value.
        p거래처코드 = 0
        If fps.RowCount = 0 Then
            ' An empty grid still returns 1, not -1, so the caller treats it as a selection; mDate
            ' keeps its earlier value.
            mJunNo = 1
        Else
            Dim k As Integer = fps.ActiveRowIndex
            mDate = SUBS(fps.Cells(k, fp유틸.pos(n顧日List, True, True)).Text, 3, 10000000)
            mJunNo = drVAL(fps.Cells(k, fp유틸.pos(n전표번호List, True, True)).Text, True)
            p거래처코드 = drVAL(fps.Cells(k, fp유틸.pos(n거래처코드List, True, True)).Text, True)

            외부용날짜 = mDate
            외부용거래처명 = fps.Cells(k, fp유틸.pos(n거래처명List, True, True)).Text
            외부용품목명 = fps.Cells(k, fp유틸.pos(n품목명List, True, True)).Text
            외부용합계금액 = fps.Cells(k, fp유틸.pos(n합계금액List, True, True)).Text

            ' The lock flag is read only when VIP유료(False) is true and the row's lock cell holds
            ' True; otherwise p수정금지 stays as it was.
            If VIP유료(False) Then
                If fps.Cells(k, fp유틸.pos(nVIP수정금지List, True, True)).Value = True Then
                    p수정금지 = True
                End If
            End If
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies every ledger line of one voucher from the L table into ILHIS_all2, stamping each copy
    ''' with the time, the user and the host.
    ''' </summary>
    Private Sub F전표이력저장(ByVal ParamConn As OleDbConnection, ByVal mDate As String, ByVal mJunNo As Integer)
        Dim cmd As OleDbCommand
        Dim 범용SQL As String
        cmd = ParamConn.CreateCommand

        Dim DS As OleDbDataAdapter
        Dim Table As DataTable
        ' The table name comes from the first two characters of mDate, so an mDate starting "24"
        ' reads table L24; the voucher number is placed in the text, and the date is bound to the
        ' single ? parameter.
        Dim sql = _
                            "SELECT * FROM L" & drLEFT(mDate, 2) & _
                             " WHERE DATE1 = ? AND JUNNO = " & mJunNo & _
                            " ORDER BY START, MOD, JUNNO, ENDX"
        Try
            DS = New OleDbDataAdapter(sql, ParamConn)
            DS.SelectCommand.Parameters.Add("@DATE1", OleDbType.VarWChar, 8).Value = mDate
            Table = New DataTable
            DS.Fill(Table)
        Catch ex As Exception
            ' Any failure to read shows the message, and End then stops the whole program, not
            ' just this method.
            MsgBox(ex.Message) : End
        End Try

        Dim 최종시각 As String = ""
        If F시계동기화(False, False) Then
            최종시각 = ""
        End If

        ' The stamp is the server clock's date, weekday and time followed by 최종시각.
        Dim 최종시각1 As String = _
            DTOC(x서버시계, False, 0) & " " & YOIL(x서버시계, False) & " " & _
            Format(x서버시계, "HH:mm:ss") & 최종시각

        ' The result has the form "date weekday time/xID/host", stored in TEMP1 of every copied
        ' row.
        Dim 수정B = 최종시각1 & "/" & xID & "/" & System.Net.Dns.GetHostName()

        For i As Integer = 0 To Table.Rows.Count - 1
            Dim dr1 As DataRow = Table.Rows(i)

            ' The same command object is reused for every row, so the previous row's values are
            ' cleared first.
            cmd.Parameters.Clear()

            ' OleDb binds parameters by position, so the order of these Add calls must match the
            ' order of the VALUES list.
            cmd.Parameters.Add("@TEMP1", OleDbType.VarWChar, 255).Value = 수정B
            cmd.Parameters.Add("@JUNNO", OleDbType.Integer).Value = dr1("JUNNO")
            cmd.Parameters.Add("@ENDX", OleDbType.Integer).Value = dr1("ENDX")
            cmd.Parameters.Add("@DATE1", OleDbType.VarWChar, 8).Value = dr1("DATE1")
            cmd.Parameters.Add("@MOD", OleDbType.Integer).Value = dr1("MOD")
            cmd.Parameters.Add("@START", OleDbType.Integer).Value = dr1("START")
            cmd.Parameters.Add("@FIRST", OleDbType.Integer).Value = dr1("FIRST")
            cmd.Parameters.Add("@YOIL", OleDbType.VarWChar, 255).Value = dr1("YOIL")
            cmd.Parameters.Add("@SANGHO", OleDbType.Decimal).Value = dr1("SANGHO")
            cmd.Parameters.Add("@DANGA", OleDbType.Decimal).Value = dr1("DANGA")
            cmd.Parameters.Add("@SL", OleDbType.Decimal).Value = dr1("SL")
            cmd.Parameters.Add("@GUBUN", OleDbType.Decimal).Value = dr1("GUBUN")
            cmd.Parameters.Add("@BUS", OleDbType.Integer).Value = dr1("BUS")
            cmd.Parameters.Add("@PJTGUBN", OleDbType.Integer).Value = dr1("PJTGUBN")
            cmd.Parameters.Add("@POS", OleDbType.Decimal).Value = dr1("POS")
            cmd.Parameters.Add("@DNAME", OleDbType.VarWChar, 255).Value = dr1("DNAME")
            cmd.Parameters.Add("@WON", OleDbType.Integer).Value = dr1("WON")
            cmd.Parameters.Add("@HO", OleDbType.VarWChar, 255).Value = dr1("HO")
            cmd.Parameters.Add("@LSTQB", OleDbType.Integer).Value = dr1("LSTQB")

            범용SQL = _
                "INSERT INTO ILHIS_all2 (TEMP1,JUNNO,ENDX,DATE1,MOD,START,FIRST,YOIL,SANGHO,DANGA,SL,GUBUN,BUS,PJTGUBN,POS,DNAME,WON,HO,LSTQB) VALUES " & _
                "(@TEMP1, @JUNNO, @ENDX, @DATE1, @MOD, @START, @FIRST, @YOIL, @SANGHO, @DANGA, @SL, @GUBUN, @BUS, @PJTGUBN, @POS, @DNAME, @WON, @HO, @LSTQB) "

            cmd.CommandText = 범용SQL
            Try
                ' Rows are inserted only while svILHIS is 0, and a failed insert is ignored so the
                ' remaining rows are still copied.
                If svILHIS = 0 Then cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        Next

    End Sub
    Private Sub bt취소_Click(ByVal 보낸이 As Object, ByVal 받은정보 As System.EventArgs) Handles bt취소.Click
        ' -1 tells the caller nothing was chosen, even though DialogResult is OK.
        mJunNo = -1
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Fp_CellDoubleClick(ByVal 보낸이 As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellDoubleClick
        ' A double-click goes through the same Enabled check as the button.
        bt선택_Click(보낸이, e)
    End Sub
    Private Sub Fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                bt선택_Click(sender, e)
            Case Keys.Escape
                ' The key is marked handled before cancelling.
                e.Handled = True
                bt취소_Click(sender, e)
        End Select
    End Sub
    Private Sub ps_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
        End Select
    End Sub
    Private Sub tm엔터지연_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm엔터지연.Tick
        ' Stopped first so the timer fires only once per start.
        tm엔터지연.Stop()
        bt선택.Enabled = True
    End Sub
    Private Sub ctm거래처최근거래_Click(ByVal 보낸이 As System.Object, ByVal 받은정보 As System.EventArgs) Handles ctm거래처최근거래.Click
        If fps.RowCount = 0 Then Exit Sub
        Dim nRow As Integer = fps.ActiveRowIndex
        Dim 거래처코드 As Integer = fps.Cells(nRow, fp유틸.pos(n거래처코드List, True, True)).Text
        ' A customer code of 0 or less opens nothing.
        If 거래처코드 > 0 Then
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim fm거래처1건 As New GUR_HIS(거래처코드, 0)
            fm거래처1건.MinimizeBox = False
            fm거래처1건.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A click on the header of column 0 sets every row's check box to the opposite of row 0's
    ''' value: if row 0 is checked, all rows become unchecked.
    ''' </summary>
    Private Sub F전체선택_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        If fps.RowCount = 0 Then Exit Sub
        Dim nRow As Integer = e.Row
        ' The count is reset on every click and then recomputed from the checked, visible rows,
        ' which enables or disables gb변경항목선택.
        cnt선택 = 0
        If fps.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            Dim p As Boolean = Not (fps.Cells(0, 0).Value)
            For i As Integer = 0 To fps.RowCount - 1
                fps.Cells(i, 0).Value = p
            Next
        End If
        ' Hidden rows are toggled too but are not counted.
        For i As Integer = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True AndAlso fps.Rows(i).Visible Then
                cnt선택 = cnt선택 + 1
            End If
        Next
        gb변경항목선택.Enabled = cnt선택 > 0
    End Sub

    ''' <summary>
    ''' Stores the row's "transaction confirmed" flag in the 상세정보 text of its 보조원장ily line. It
    ''' updates the line if one is found and inserts one otherwise, then colours the row red when
    ''' confirmed and black when not. ParamConn must already be open.
    ''' </summary>
    Public Sub F거래사실확인(ByVal nRow As Integer)
        Dim 전표번호 As String = fps.Cells(nRow, fp유틸.pos(n전표번호List, True, True)).Text
        Dim 순번 As Integer = fps.Cells(nRow, fp유틸.pos(n순번List, True, True)).Text
        Dim 전표구분, 거래처번호번호, 계정번호 As Integer
        Dim 거래사실확인 As Boolean
        Dim 레코드찾음 As Boolean
        계정번호 = fps.Cells(nRow, fp유틸.pos(n계정List, True, True)).Text
        거래처번호번호 = fps.Cells(nRow, fp유틸.pos(n거래처코드List, True, True)).Text
        전표구분 = fps.Cells(nRow, fp유틸.pos(n전표구분List, True, True)).Text
        ' The grid's own 전표구분 is kept for the insert's 전표구분 column before it becomes the kind.
        Dim 원전표구분 As Integer = 전표구분
        전표구분 = F계정2전표종류(전표구분)
        거래사실확인 = fps.Cells(nRow, fp유틸.pos(n거래사실확인List, True, True)).Value
        Dim 상세정보 As String
        상세정보 = ""
        Dim gds As GTIT_BIGO
        ' The row's last-ID cell is set to xID before any database work, so it changes even if the
        ' write fails.
        fps.Cells(nRow, fp유틸.pos(n최종아이디List, True, True)).Text = xID

        Dim cmd As OleDbCommand
        '보조원장ily
        cmd = ParamConn.CreateCommand()
        ' For kinds 7 and 8 the lookup leaves out the customer number; the ? markers bind in the
        ' order the values are added.
        If 전표구분 = 7 Or 전표구분 = 8 Then
            cmd.CommandText = _
            "select * from 보조원장ily WHERE 계정 = ? AND 순번 = ? AND 전표종류 = ?"
            cmd.Parameters.AddWithValue("@계정", 전표번호)
            cmd.Parameters.AddWithValue("@순번", 순번)
            cmd.Parameters.AddWithValue("@전표종류", 전표구분)
        Else
            cmd.CommandText = _
            "select * from 보조원장ily WHERE 계정 = ? AND 거래처번호 = ? AND 순번 = ? AND 전표종류 = ?"
            cmd.Parameters.AddWithValue("@계정", 전표번호)
            cmd.Parameters.AddWithValue("@거래처번호", 거래처번호번호)
            cmd.Parameters.AddWithValue("@순번", 순번)
            cmd.Parameters.AddWithValue("@전표종류", 전표구분)
        End If
        ' Only the first matching line is read, and its stored 순번 replaces the grid value to key
        ' the update.
        Dim dr1 As OleDbDataReader = cmd.ExecuteReader
        If dr1.Read Then
            레코드찾음 = True
            순번 = dr1("순번")
            상세정보 = NullToStr(dr1("상세정보"))
        Else
            레코드찾음 = False
        End If
        dr1.Close()
        gds = New GTIT_BIGO
        ' The existing 상세정보 is decoded so that its other fields survive; only 아이디 and 거래사실확인 are
        ' changed before it is encoded again. With no record, decoding starts from an empty
        ' string.
        gds.Decoding(상세정보)
        gds.아이디 = xID
        Try
            If 레코드찾음 Then
                If 거래사실확인 Then
                    gds.거래사실확인 = "O"
                    ' The update is keyed on 순번 alone.
                    cmd.CommandText = "UPDATE 보조원장ily SET 상세정보 = ? WHERE 순번 = " & 순번
                    fps.Rows(nRow).ForeColor = Color.Red
                Else
                    gds.거래사실확인 = ""
                    cmd.CommandText = "UPDATE 보조원장ily SET 상세정보 = ? WHERE 순번 = " & 순번
                    fps.Rows(nRow).ForeColor = Color.Black
                End If
                ' The lookup's parameters are still attached, so they are cleared before the
                ' single update value is bound.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@상세정보", gds.Encoding())
                cmd.ExecuteNonQuery()
            Else
                If 거래사실확인 Then
                    gds.거래사실확인 = "O"
                    cmd.CommandText = _
                    "INSERT INTO 보조원장ily (전표번호,거래처번호,계정번호,전표종류,전표구분,상세정보) " & _
                    "VALUES(?,?,?,?,?,?)"

                    fps.Rows(nRow).ForeColor = Color.Red
                Else
                    gds.거래사실확인 = ""
                    cmd.CommandText = _
                    "INSERT INTO 보조원장ily (전표번호,거래처번호,계정번호,전표종류,전표구분,상세정보) " & _
                    "VALUES(?,?,?,?,?,?)"

                    fps.Rows(nRow).ForeColor = Color.Black
                End If
                ' The six values bind in order to the six ? markers of the column list.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@전표번호", 전표번호)
                cmd.Parameters.AddWithValue("@거래처번호", 거래처번호번호)
                cmd.Parameters.AddWithValue("@계정번호", 계정번호)
                cmd.Parameters.AddWithValue("@전표종류", 전표구분)
                cmd.Parameters.AddWithValue("@전표구분", 원전표구분)
                cmd.Parameters.AddWithValue("@상세정보", gds.Encoding())
                cmd.ExecuteNonQuery()

                cmd.Parameters.Clear()
                ' @@IDENTITY returns the key of the row just inserted on this connection. It is
                ' written back to the grid's 순번 cell so the next call on this row sends that value
                ' in its lookup.
                cmd.CommandText = "select @@IDENTITY"
                순번 = cmd.ExecuteScalar
                fps.Cells(nRow, fp유틸.pos(n순번List, True, True)).Text = 순번
            End If
        Catch ex As Exception
            ' Any failure shows the message together with the SQL text; the row colour has already
            ' been set by then.
            MsgBox(ex.Message & vbCrLf & cmd.CommandText, MsgBoxStyle.Critical, "관리자에게 알려주세요!!!")
        End Try
    End Sub
End Class
