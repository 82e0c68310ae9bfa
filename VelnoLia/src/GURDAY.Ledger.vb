Partial Public Class GURDAY
    Inherits System.Windows.Forms.Form

    Private GridEdit As Boolean
    Private T1 As String
    Private T2 As String
    Private LCOU1 As Integer
    Private LCOU2 As Integer
    Private frm출력 As frmPRINT

    ''' <summary>
    ''' Runs the statement print in a fixed order: DemoCheck on the two dates, building and running
    ''' the query, copying each result row into the preview sheet, then appending totals and one
    ''' balance row.
    ''' </summary>
    Private Sub 거래원장출력()
        T1 = DTOC(dt1.Value, False, 0)
        T2 = DTOC(dt2.Value, False, 0)
        ' If DemoCheck returns False nothing else runs, so no query is built and the preview form
        ' is left untouched.
        If DemoCheck(T1, T2, LCOU1, LCOU2, True) = False Then
            Exit Sub
        End If
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim cn As System.Data.OleDb.OleDbConnection
        Dim dt As DataTable
        Dim r As Integer
        Dim 잔액 As Decimal
        Dim strSQL As String

        ' The customer number and both date strings are joined into the query text first;
        ' UNION_ALL_전표 then receives that text together with LCOU1 and LCOU2.
        strSQL = "" & mCust & "" & T1 & "" & T2 & ""
        strSQL = UNION_ALL_전표(LCOU1, LCOU2, strSQL, 1)
        cn = New System.Data.OleDb.OleDbConnection(ConnStr)

        ' Eleven entries, one for each sheet column 0 to 10 filled below; every numeric column is
        ' paired with xxPICGUM, the same picture passed to TRG for its cells.
        frm출력.spFIELD = New String(,) { _
            {"", "", ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}, _
            {"", xxPICGUM, ""}}
        frm출력.spEXTEND = New String(,) { _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}}
        frm출력.Text = ""
        frm출력.Title = frm출력.Text
        frm출력.c환경폭디폴트 = ""
        frm출력.c환경폰트디폴트 = ASPACE("", 20) & ""
        frm출력.fp정의(True, True)
        ' Sheet properties are copied from myfp매입매출_Sheet1 after fp정의 and before any rows are
        ' written.
        Call fp속성복사(frm출력.fpS, myfp매입매출_Sheet1, False)

        da = New System.Data.OleDb.OleDbDataAdapter(strSQL, cn)
        Call F에러리포트(strSQL, "", False)
        dt = New DataTable
        Try
            ' The connection is never opened here; OleDbDataAdapter.Fill opens a closed connection
            ' and closes it again afterwards.
            da.Fill(dt)
        Catch ex As Exception
            cn.Close()
            Call 버튼상태(False)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' The row count is set up front so that DataRow r maps straight to sheet row r.
        frm출력.fpS.RowCount = dt.Rows.Count
        Dim row As DataRow
        For r = 0 To dt.Rows.Count - 1
            row = dt.Rows(r)
            frm출력.fpS.Cells(r, 0).Text = NullToStr(row(""))
            frm출력.fpS.Cells(r, 1).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            frm출력.fpS.Cells(r, 2).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            frm출력.fpS.Cells(r, 3).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            frm출력.fpS.Cells(r, 4).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            frm출력.fpS.Cells(r, 5).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            frm출력.fpS.Cells(r, 6).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            frm출력.fpS.Cells(r, 7).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            frm출력.fpS.Cells(r, 8).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            frm출력.fpS.Cells(r, 9).Text = TRG(NullToNum(row("")), xxPICGUM, "")
            ' Column 10 is the first field minus the other two, e.g. 1,000 - 300 - 200 gives 500.
            frm출력.fpS.Cells(r, 10).Text = TRG(NullToNum(row("")) - NullToNum(row("")) - NullToNum(row("")), xxPICGUM, "")
            row = Nothing
        Next

        ' With no rows the preview form is disposed and the cursor and progress display are reset
        ' before the message shows.
        If frm출력.fpS.RowCount = 0 Then
            frm출력.Dispose()
            cn.Close()
            Me.Cursor = Cursors.Arrow
            Call 버튼상태(False)
            MsgBox("", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        frm출력.P합계표시(False, False, "", 0, False, 1, False)
        r = frm출력.fpS.RowCount - 1
        잔액 = CDec(drVAL(frm출력.fpS.Cells(r, 8).Text, True) + drVAL(frm출력.fpS.Cells(r, 9).Text, True))
        ' One more row spans every column and holds the balance text, centred.
        frm출력.fpS.RowCount += 1
        r = frm출력.fpS.RowCount - 1
        frm출력.fpS.Cells(r, 0).ColumnSpan = frm출력.fpS.ColumnCount
        frm출력.fpS.Cells(r, 0).Text = "" & TRG(NullToNum(잔액), xxPICGUM, "")
        frm출력.fpS.Cells(r, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        GridEdit = True
    End Sub

End Class
