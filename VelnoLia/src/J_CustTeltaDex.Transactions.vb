Imports FarPoint.Win.Spread
Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    Dim fp1 As fp유틸
    ''' <summary>
    ''' api입출금 and api거래구분 are overwritten for every row in fp_onLoad계좌거래내역, so after a load they
    ''' hold the last row's values only.
    ''' </summary>
    Dim api입출금 As String
    Dim api거래구분 As String
    Dim api조회계좌 As String
    Dim api회사코드 As String
    Dim strCorpNo As String

    ''' <summary>
    ''' Returns at once when EnAdCode(12064) is True; otherwise reads a settings table, picks the
    ''' bank name, company code and bank code by matching a key column, makes sure a record exists
    ''' for that company code, then shows the bank and code in lb회사정보.
    ''' </summary>
    Private Sub get은행명()
        If EnAdCode(12064) = True Then Exit Sub
        Dim a은행명 As String
        Dim api은행코드 As String

        a은행명 = ""
        Dim dta_Adapter As New OleDb.OleDbDataAdapter
        Dim conn As New OleDb.OleDbConnection(ConnStr)
        Dim strQuery As String = MakeSql(2203540)
        dta_Adapter = New OleDb.OleDbDataAdapter(strQuery, conn)
        Dim dta_CommandBuilder As New OleDb.OleDbCommandBuilder(dta_Adapter)
        Dim dt_Brand As New DataTable
        dta_Adapter.Fill(dt_Brand)
        If dt_Brand.DefaultView.Count > 0 Then
            Dim i As Integer
            For i = 0 To dt_Brand.DefaultView.Count - 1
                Dim drv As DataRowView
                drv = dt_Brand.DefaultView.Item(i)
                ' The ElseIf chain lets one row supply at most one value; if several rows match
                ' the same key, the last one wins.
                If NullToStr(drv.Item(MakeSql(2203702))) = MakeSql(2203716) Then
                    a은행명 = NullToStr(drv.Item(MakeSql(2203734)))
                ElseIf NullToStr(drv.Item(MakeSql(2203746))) = MakeSql(2203760) Then
                    api회사코드 = NullToStr(drv.Item(MakeSql(2203776)))
                    ' The company code is stored with a separator removed, and strCorpNo gets that
                    ' stripped copy, so later lookups and the insert use the same form.
                    api회사코드 = api회사코드.Replace(MakeSql(2203788), "")

                    strCorpNo = api회사코드
                ElseIf NullToStr(drv.Item(MakeSql(2203794))) = MakeSql(2203808) Then
                    api은행코드 = NullToStr(drv.Item(MakeSql(2203826)))
                End If

            Next
        End If
        '회사코드 select
        strQuery = MakeSql(2203838) & api회사코드 & MakeSql(2203920)
        ' A second query keyed on the stripped company code tests whether a record already exists.
        dta_Adapter = New OleDb.OleDbDataAdapter(strQuery, conn)
        dta_CommandBuilder = New OleDb.OleDbCommandBuilder(dta_Adapter)
        dt_Brand = New DataTable
        dta_Adapter.Fill(dt_Brand)
        ' Only when that lookup returns nothing is a record inserted. The connection is opened by
        ' hand here because ExecuteNonQuery needs an open connection, while Fill opens and closes
        ' it itself.
        If dt_Brand.DefaultView.Count = 0 Then
            conn.Open()
            Dim sqlCommand As OleDb.OleDbCommand = conn.CreateCommand()
            sqlCommand.CommandText = MakeSql(2203926) & a은행명 & MakeSql(2204032) & api회사코드 & MakeSql(2204044) & api은행코드 & MakeSql(2204056)
            sqlCommand.ExecuteNonQuery()
            conn.Close()
        End If
        ' Assigning the integer to this String field stores the text "1".
        api조회계좌 = 1 '이거 API 상에서 계좌아이디로 사용됨...
        ' The label joins three slices of the company code, taken at offsets 0, 4 and 6 with
        ' lengths 3, 2 and 5, with separator strings between them.
        lb회사정보.Text = a은행명 & MakeSql(2204064) & SUBS(api회사코드, 0, 3) & MakeSql(2204070) & SUBS(api회사코드, 4, 2) & MakeSql(2204076) & SUBS(api회사코드, 6, 5)


    End Sub
    ''' <summary>
    ''' Shows or hides the busy picture and switches the cursor. Callers pair True before work with
    ''' False after it, including on early exits.
    ''' </summary>
    Private Sub fp색상(ByVal a As Boolean)
        pb시디.Visible = a
        If a = True Then Me.Cursor = Cursors.WaitCursor Else Me.Cursor = Cursors.Default
    End Sub
    Private Sub bt계좌거래내역_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt계좌거래내역.Click
        ' The handler runs only when EnAdCode(12068) is True. It then checks the configured
        ' version, requires a bank to be chosen, loads the account data and fills the grid.
        If EnAdCode(12068) = False Then Exit Sub
        Dim ver As String = ""
        If dt_drconfig.Rows.Count > 0 Then
            With dt_drconfig.DefaultView
                .RowFilter = MakeSql(2204082)
                If .Count > 0 Then
                    ver = NullToStr(.Item(0).Item(MakeSql(2204176)))
                End If
            End With
        End If
        If ver <> "" Then
            ' A configured version above VER_NO_SUB stops the lookup with a message before any
            ' query runs.
            If ver > VER_NO_SUB Then
                MsgBox(MakeSql(2204190))
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.Arrow
        fp색상(True)
        If cb은행명.Text = MakeSql(2204288) Then
            MsgBox(MakeSql(2204300))
            ' The indicator is cleared before leaving, otherwise the busy picture would stay
            ' visible.
            fp색상(False)
            Exit Sub
        End If

        ' The flag is reset so an error from an earlier run is not carried into get조회계좌정보.
        isErrorExist = False

        get조회계좌정보()

        call_spread_계좌거래내역()
        cb입출금.SelectedIndex = 0

        fp색상(False)
    End Sub
    ''' <summary>
    ''' Reloads the grid and hides the indicator, skipping the version and bank checks made by the
    ''' button handler.
    ''' </summary>
    Private Sub fp색상해제()

        call_spread_계좌거래내역()
        fp색상(False)

    End Sub
    '==========================버튼===================================
#Region "버튼관련"
    Private Sub bt오늘_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        ' Uses the system date, while the month, week and year buttons use x가상시계.
        dt1.Value = Today()
        dt2.Value = Today()
    End Sub
    Private Sub bt금월_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            ' The start is the first six characters of the DTOC text plus a fixed suffix, and the
            ' end comes from ENDDAY. Any exception is swallowed, so a failed conversion leaves the
            ' range unchanged.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) & MakeSql(2204326))
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt전월_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            ' Steps back from the current dt1, not from the clock. dt2 is computed after dt1 is
            ' replaced, so it closes the new month.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 6) & MakeSql(2204334))
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt전주_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim d1 As Integer
        ' DayOfWeek counts from Sunday = 0. If dt1 is a Wednesday (3), subtracting 3 + 7 days
        ' gives the Sunday of the previous week, and dt2 is that Sunday plus 6, the Saturday.
        d1 = dt1.Value.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * d1 - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt전일_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Moves back one day from dt1 and makes the range that single day.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt금주_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim d1 As Integer
        ' Sunday to Saturday of the clock's week. On a Thursday (4), the start is 4 days back and
        ' the end is 2 days ahead.
        d1 = x가상시계.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * d1), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - d1), False, 0))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' No Handles clause is attached, so this runs only if wired up elsewhere. AddYears(0) leaves
    ''' the clock value as it is, and the year comes from the first two characters of the DTOC text.
    ''' </summary>
    Private Sub bt금년_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 2) & MakeSql(2204342))
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 2) & MakeSql(2204358))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt전년_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Steps back a year from the current dt1, and dt2 is built from the updated dt1.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 2) & MakeSql(2204374))
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 2) & MakeSql(2204390))
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub fp_onLoad계좌거래내역(ByVal dt세금계산서 As System.Data.DataTable)
        ' The grid is filled only when EnAdCode(12072) is True. Rows pass through a fixed
        ' RowFilter and each row is written out with its date, amounts and colours.
        If EnAdCode(12072) = False Then Exit Sub
        Dim d1, d2 As String
        d1 = J_DTOC(dt1.Value, True, 0)
        d2 = J_DTOC(dt2.Value, True, 0)
        dt세금계산서.DefaultView.RowFilter = MakeSql(2204406)

        ' Setting the count to zero first drops the previous rows' contents before the grid is
        ' resized to the filtered count.
        fp가수금S.RowCount = 0

        fp가수금S.RowCount = dt세금계산서.DefaultView.Count

        With dt세금계산서.DefaultView
            Dim i As Integer
            Dim X거래일 As String
            Dim dat As Date
            For i = 0 To dt세금계산서.DefaultView.Count - 1

                Dim drv As DataRowView
                drv = dt세금계산서.DefaultView.Item(i)


                X거래일 = NullToStr(drv.Item(MakeSql(2204558)))

                ' The stored date is cut into pieces and joined with separators so that Date.Parse
                ' can read it. No Try block is present, so a malformed value throws out of the
                ' loop.
                X거래일 = SUBS(X거래일, 0, 4) & MakeSql(2204572) & SUBS(X거래일, 5, 2) & MakeSql(2204578) & SUBS(X거래일, 7, 2)
                dat = Date.Parse(X거래일)
                ' The shown date swaps its separator and appends the weekday from YOIL for the
                ' parsed date.
                fp가수금S.Cells(i, fp1.pos(MakeSql(2204584), True, True)).Value = X거래일.Replace(MakeSql(2204592), MakeSql(2204598)) & MakeSql(2204604) & YOIL(dat, False) & MakeSql(2204610)
                fp가수금S.Cells(i, fp1.pos(MakeSql(2204616), True, True)).Value = NullToNum(drv.Item(MakeSql(2204624)))
                fp가수금S.Cells(i, fp1.pos(MakeSql(2204642), True, True)).Value = NullToStr(drv.Item(MakeSql(2204650)))
                fp가수금S.Cells(i, fp1.pos(MakeSql(2204666), True, True)).Value = NullToStr(drv.Item(MakeSql(2204674)))


                Dim 입금액 As Decimal
                입금액 = NullToNum(drv.Item(MakeSql(2204688)))

                fp가수금S.Cells(i, fp1.pos(MakeSql(2204702), True, True)).Value = TRA(drVAL(NullToStr(drv.Item(MakeSql(2204712))), True), MakeSql(2204726), MakeSql(2204760), 0, -1)
                fp가수금S.Cells(i, fp1.pos(MakeSql(2204766), True, True)).Value = TRA(drVAL(NullToStr(drv.Item(MakeSql(2204776))), True), MakeSql(2204788), MakeSql(2204822), 0, -1)
                fp가수금S.Cells(i, fp1.pos(MakeSql(2204828), True, True)).Value = TRA(drVAL(NullToStr(drv.Item(MakeSql(2204836))), True), MakeSql(2204856), MakeSql(2204890), 0, -1)
                fp가수금S.Cells(i, fp1.pos(MakeSql(2204896), True, True)).Text = NullToStr(drv.Item(MakeSql(2204906)))
                ' These tests read the cell after conversion by drVAL and TRA. A positive value
                ' sets a label and turns two cells OrangeRed, and the next block does the same in
                ' Blue.
                If fp가수금S.Cells(i, fp1.pos(MakeSql(2204922), True, True)).Value > 0 Then
                    fp가수금S.Cells(i, fp1.pos(MakeSql(2204932), True, True)).Text = MakeSql(2204940)
                    fp가수금S.Cells(i, fp1.pos(MakeSql(2204950), True, True)).ForeColor = Color.OrangeRed
                    fp가수금S.Cells(i, fp1.pos(MakeSql(2204958), True, True)).ForeColor = Color.OrangeRed
                End If
                If fp가수금S.Cells(i, fp1.pos(MakeSql(2204968), True, True)).Value > 0 Then
                    fp가수금S.Cells(i, fp1.pos(MakeSql(2204978), True, True)).Text = MakeSql(2204986)
                    fp가수금S.Cells(i, fp1.pos(MakeSql(2204998), True, True)).ForeColor = Color.Blue
                    fp가수금S.Cells(i, fp1.pos(MakeSql(2205006), True, True)).ForeColor = Color.Blue
                End If

                api입출금 = NullToStr(drv.Item(MakeSql(2205016)))
                api거래구분 = NullToStr(drv.Item(MakeSql(2205030)))
                fp가수금S.Cells(i, fp1.pos(MakeSql(2205044), True, True)).Text = api거래구분

                ' Row colouring is left to call_fp가수금S색상변화, which gets the grid, the row index and
                ' this row's deposit/withdrawal value.
                Call call_fp가수금S색상변화(fp가수금S, i, api입출금)

            Next

        End With
    End Sub
End Class
