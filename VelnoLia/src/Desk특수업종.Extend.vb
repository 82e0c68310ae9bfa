#Region " Imports "
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.CalcEngine
Imports System.Data.OleDb
#End Region

Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

#Region " 객체변수  "

    ''' <summary>
    ''' Expiry date as formatted by DTOC4, shared by the confirmation prompt, the TSYANG update and
    ''' the BIGO text of the new receipt.
    ''' </summary>
    '------------------------------------

#End Region


    ''' <summary>
    ''' Extends the expiry of the active row's TSYANG entry to the date in dt만기일, then logs the
    ''' extension as a new receipt dated from the server clock.
    ''' </summary>
    Private Sub bt승인연장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt승인연장.Click
        Dim DA As OleDbDataAdapter
        Dim CB As OleDbCommandBuilder
        Dim DT As DataTable, S As String
        Dim cn As OleDbConnection
        Dim ln, NewSheetNum As Integer
        Dim cm As OleDbCommand

        Dim u, t, r, q As String

        ln = FpS.ActiveRowIndex

        If FpS.RowCount = 0 Then Exit Sub


        '행선지, 수량, 수하인전화, 전표번호
        r = FpS.Cells(ln, jrw.pos("행선지", True, True)).Text
        ' The destination becomes the prompt caption, while quantity, consignee phone and slip
        ' number are carried into the BIGO text of the new receipt.
        q = FpS.Cells(ln, jrw.pos("수량", True, True)).Text
        t = FpS.Cells(ln, jrw.pos("수하인전화", True, True)).Text
        u = FpS.Cells(ln, jrw.pos("전표번호", True, True)).Text


        ' CInt throws if the serial number cell is empty or not numeric, which stops the whole
        ' extension.
        NewSheetNum = CInt(FpS.Cells(ln, jrw.pos("일련번호", True, True)).Text)

        '만기일을 기본으로
        jrg = DTOC4(dt만기일.Value, False)
        ' Choosing No leaves both the database and the grid unchanged.
        If (MsgBox("만기일을 " & jrg, MsgBoxStyle.YesNo, r) = MsgBoxResult.No) Then Exit Sub

        ' The serial number is joined straight into the SQL as the JUBSU key.
        S = "SELECT * from TSYANG WHERE JUBSU = " & NewSheetNum
        cn = New OleDbConnection(HostConnStr)
        DA = New OleDbDataAdapter(S, cn)
        ' The command builder derives the UPDATE that DA.Update runs from this single-table
        ' SELECT.
        CB = New OleDbCommandBuilder(DA)
        DT = New DataTable
        DA.Fill(DT)
        ' When no TSYANG row matches, nothing is updated, no receipt is inserted and the display
        ' is not refreshed.
        If DT.Rows.Count > 0 Then
            With DT.Rows(0)
                .Item("ydate") = jrg
                .Item("jisi") = xJIGWON명 + " 만기연장:" + Format(x가상시계, "yyyy-MM-dd hh:mm")
            End With
            ' The new expiry is saved before the receipt is inserted, so a failed insert still
            ' leaves the extension in place.
            DA.Update(DT)


            '신규접수하기
            Dim cn_화물접수 As OleDbConnection
            Dim tio As TIOSHEET
            Dim NewNum As Integer
            Dim exc As Exception
            cn_화물접수 = New OleDbConnection(ConnStr)
            tio = New TIOSHEET

            cn_화물접수.Open()
            ' The receipt number is taken on the connection opened just above, and the insert
            ' below uses that same connection.
            NewNum = tio.F신규번호(cn_화물접수, DTOC(x서버시계, False, 0), "", "", True)
            tio.Dispose()

            cm = cn_화물접수.CreateCommand
            cm.Parameters.Add("SHEETNUM", OleDbType.Integer)
            cm.Parameters.Add("CHASU", OleDbType.Integer)
            cm.Parameters.Add("TDATE", OleDbType.VarChar, 8)
            cm.Parameters.Add("RECV", OleDbType.Integer)
            cm.Parameters.Add("SUGUM", OleDbType.Integer) '운임구분
            cm.Parameters.Add("SONG", OleDbType.Integer) '송하인코드
            cm.Parameters.Add("BIGO", OleDbType.VarChar, 255)
            cm.Parameters.Add("WAMT", OleDbType.Decimal) '중량
            cm.Parameters.Add("KAMT", OleDbType.Decimal) '용적
            cm.Parameters.Add("UAMT", OleDbType.Decimal) 'UAMT
            cm.Parameters.Add("TAMT", OleDbType.Decimal) 'TAMT
            cm.Parameters.Add("IAMT", OleDbType.Integer)
            cm.Parameters.Add("SAMT", OleDbType.Integer) '상하차
            cm.Parameters.Add("SFARE", OleDbType.Decimal)
            cm.Parameters.Add("IFARE", OleDbType.VarChar, 255)
            cm.Parameters.Add("PAMT", OleDbType.Integer)


            ' The values are bound by position, so the order of the Parameters.Add calls must
            ' match the column list in the INSERT.
            cm.Parameters("SHEETNUM").Value = NewNum
            cm.Parameters("CHASU").Value = 0

            cm.Parameters("TDATE").Value = DTOC(x서버시계, False, 0) '당일배송
            cm.Parameters("RECV").Value = 205
            cm.Parameters("SUGUM").Value = p거래처코드
            cm.Parameters("SONG").Value = 32 '캐시
            ' With q "3" and u "77", the text reads "수량:3 전화:<phone> 만기일:<date> 전표번호:77".
            cm.Parameters("BIGO").Value = "수량:" + q + " 전화:" + t + " 만기일:" + jrg + " 전표번호:" + u
            cm.Parameters("WAMT").Value = 0 '중량


            cm.Parameters("KAMT").Value = 1 '용적
            cm.Parameters("UAMT").Value = 0 'UAMT
            cm.Parameters("TAMT").Value = 0 'TAMT
            cm.Parameters("IAMT").Value = cfg영업고정코드
            cm.Parameters("SAMT").Value = 0 '상하차
            cm.Parameters("SFARE").Value = 0
            cm.Parameters("IFARE").Value = TimeStamp()
            cm.Parameters("PAMT").Value = 0

            ' The target table name is "t" followed by cYY of the server year. REPL adds fifteen
            ' "?," and one more "?" closes the list, giving sixteen placeholders for the sixteen
            ' parameters.
            cm.CommandText = "insert into t" _
                       + cYY(x서버시계.Year) _
                       + " (SHEETNUM,CHASU,TDATE,RECV,SUGUM,SONG,BIGO,WAMT,KAMT,UAMT,TAMT,IAMT,SAMT," _
                       + "SFARE,IFARE,PAMT) values (" _
                       + REPL("?,", 15) _
                       + "?)"

            ' An insert error is only shown in a message box, and the method goes on to set the
            ' refresh flag and redisplay.
            Try
                cm.ExecuteNonQuery()
            Catch exc
                MsgBox(exc.Message + " : 이력에 INSERT 오류발생")
            End Try
            cn_화물접수.Close()
            x서비스_거래처REFRESH = True

            dsp("")

        End If


    End Sub

    ''' <summary>
    ''' Deletes the TSYANG entry of the active row after confirmation, using the serial number as
    ''' the key.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim ln As Integer, skey As String
        Dim S As String

        ln = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        skey = FpS.Cells(ln, jrw.pos("수하인명", True, True)).Text
        jtb(ln)
        If MsgBox("삭제하겠습니까?", MsgBoxStyle.YesNo, skey) = MsgBoxResult.No Then Exit Sub

        Dim NewSheetNum As Integer
        NewSheetNum = CInt(FpS.Cells(ln, jrw.pos("일련번호", True, True)).Text)

        ' The key is joined into the SQL text, as in the extension.
        S = "DELETE from TSYANG WHERE JUBSU = " & NewSheetNum
        Try
            Dim rst As Boolean
            rst = NoneQryHome(S, "")
        Catch ex As Exception
            MsgBox(ex.Message)
            ' If the delete throws, the method exits before dsp, so the grid keeps the row.
            Exit Sub
        End Try

        dsp("")

    End Sub


    ''' <summary>
    ''' Marks the active row with "U" whenever an edit happens in one of the listed columns, and
    ''' sets jro.
    ''' </summary>
    Private Sub Fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange
        Dim rw, cl As Integer


        rw = FpS.ActiveRowIndex
        cl = FpS.ActiveColumnIndex

        ' Every case calls jrw.pos again on each keystroke, and edits in any other column leave
        ' the row status untouched.
        Select Case cl
            Case jrw.pos("행선지", True, True), jrw.pos("수하인명", True, True), jrw.pos("내품", True, True), jrw.pos("수량", True, True),
            jrw.pos("중량", True, True), jrw.pos("용적", True, True), jrw.pos("비고", True, True), jrw.pos("사업자번호", True, True),
            jrw.pos("일련번호", True, True), jrw.pos("수하인전화", True, True), jrw.pos("자료구분", True, True), jrw.pos("신용담보비고", True, True),
            jrw.pos("수하인우편번호", True, True), jrw.pos("수하인주소1", True, True), jrw.pos("수하인주소2", True, True),
            jrw.pos("전표번호", True, True), jrw.pos("만기일", True, True)
                FpS.Cells(rw, jrw.pos("입력상태", True, True)).Text = "U"
                jro = True
        End Select
    End Sub


End Class
