Imports dzNet
Imports System
Imports System.Data
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports VelnoLia.Util_Farpoint
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Chart
Imports BarcodeLib
Imports OpenNETCF.Desktop.Communication
Imports KTPCBizLib
Imports VelnoLia.Util3
Imports System.Net.Mail

Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a tax-invoice listing for the period mFromDate to mToDate on the given print sheet.
    ''' It assembles a WHERE clause from the form's radio buttons, the supplier combo and config
    ''' values. When electronic invoices are included, it first syncs them for the collected
    ''' business numbers, then runs one query over a single OLE DB connection. Each result row
    ''' carries up to four numbered amount slots, and every slot with a nonzero C1 or C2 becomes a
    ''' sheet line while running totals accumulate. When grouping is checked, the lines are copied
    ''' to a second frmPRINT in n건별폼 and folded back into one line per voucher. A bordered totals
    ''' line is appended and the sheet is shown.
    ''' </summary>
    Private Sub F강제발행(ByVal SheetTag As frmPRINT)
        ' Used only in simultaneous output. x종매출 is a running balance, y종매출 sums C2 of rows whose
        ' type field equals 2, and z종매출총계 sums C2 of all other rows. For example, C2 of 100 on an
        ' ordinary row followed by 30 on a type-2 row gives x=70, y=30 and z=100.
        Dim x종매출 As Decimal, y종매출 As Decimal, z종매출총계 As Decimal
        ' Grand totals of ATOT, C1 and C2 over every emitted line, written to the final totals
        ' line.
        Dim ATOT종계 As Decimal, C1종계 As Decimal, C2종계 As Decimal
        ' Per-voucher driver sums used only when grouping. 드라이버합 and 드라이버2합 are zeroed at each new
        ' voucher, but 드라이버차 is not, so it keeps running across the whole listing.
        Dim 드라이버차 As Decimal, 드라이버합 As Decimal, 드라이버2합 As Decimal
        ' Per-voucher sums of ATOT, C1 and C2, zeroed each time a new voucher begins.
        Dim ATOT건별 As Decimal, C1건별 As Decimal, C2건별 As Decimal
        ' Number of source lines in the current voucher group; when it is above 1, the grouped
        ' line's text gets a suffix carrying 건수 - 1.
        Dim 건수 As Integer = 0

        Dim sql As String
        Dim i As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim 세액 As Decimal
        ' Index of the sheet row being written; it is always RowCount - 1 right after a row is
        ' added.
        Dim cRow As Integer

        ' The subtitle is set only when not all businesses are chosen. It holds the year range,
        ' either the customer name or "전거래처 " when no name is set, and the combo text.
        If ck전체사업자.Checked = False Then
            SheetTag.SubTitle = {Util.YEAR4(mFromDate) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(151316) & Util.YEAR4(mToDate),
                                 util.StrIF(mCustName = "", "전거래처 ", mCustName), cb복수공급자선택.Text}
        End If


        Dim 순서 As String
        Dim xOrder As String
        Dim x계산서유형 As String
        Dim C1 As Decimal
        Dim C2 As Decimal

        Dim xWhere As String = " WHERE "
        Dim msg As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(151354)
        Dim Cust As String = ""
        Dim 전자계산서스크립트 As String = ""

        ' Sets the INPUTCLASS filter: empty for simultaneous output, 1 for sales, 2 for purchases.
        ' If none of the three is checked, the field keeps whatever value it held before this
        ' call. The filter is appended right after the date bounds in Criteria.
        If rd동시출력.Checked Then
            mDisp발행분면세 = ""
        ElseIf rd매출.Checked = True Then
            mDisp발행분면세 = " INPUTCLASS = 1"
        ElseIf rd매입.Checked = True Then
            mDisp발행분면세 = " INPUTCLASS = 2"
        End If

        순서 = " ORDER BY A.경진일자, A.SEQ"

        ' The preceding default is always replaced here. PTNET orders by A.CLASS, then 경진일자 and
        ' SEQ; every other database orders by A.PUBDATE, then SEQ.
        If config.XDB = "PTNET" Then
            순서 = " ORDER BY  A.CLASS, A.경진일자, A.SEQ"
        Else
            순서 = " ORDER BY A.PUBDATE, A.SEQ"
        End If

        ' Date order puts a fixed fragment before the sort key, and name order appends one after
        ' it. Any other choice leaves xOrder empty, so the query has no ORDER BY.
        If rd일자순.Checked Then
            xOrder = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(151778) & 순서
        ElseIf rd상호순.Checked Then
            xOrder = 순서 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(151800)
        Else
            xOrder = ""
        End If

        Dim da As System.Data.OleDb.OleDbDataAdapter
        ' This one connection serves the number query, the sync call and the main query; it is
        ' closed in the Finally block after the main fill.
        Dim conn = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim dTable As New DataTable

        conn.Open()


        ' Criteria starts from the year bounds of both dates plus the INPUTCLASS filter. Every
        ' later step only appends to it.
        Dim Criteria As String = "WHERE " & (Util.YEAR4(mFromDate)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(151870) & (Util.YEAR4(mToDate)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(151908) & mDisp발행분면세


        ' The VAT-issued or exempt-issued choice adds one fragment; if neither is checked, nothing
        ' is added.
        If rd발행분부가세.Checked Then
            Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(151914)
        ElseIf rd발행분면세.Checked Then
            Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(151982)
        End If

        ' The customer filter uses either the code in mCust or the typed print name. In the print
        ' name, single quotes are doubled so the text stays inside its SQL literal.
        If rd거래처별.Checked Then
            Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152014) & mCust
        ElseIf rd인쇄거래처.Checked Then
            Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152044) & Replace(tb인쇄거래처.Text, "'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152088)
        End If

        ' When a fixed supplier index is set, element 1 of that config.xl복수공급자 entry is placed
        ' between two fragments.
        If config.x복수공급자고정 > 0 Then
            Criteria += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152096) & config.xl복수공급자(config.x복수공급자고정)(1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152150)
        End If

        ' Business numbers passed to the electronic-invoice sync. They are filled from the combo
        ' here and, in sync modes, from the rows of the number query.
        Dim al사업자 As New ArrayList

        If ck전체사업자.Checked = False Then
            ' The first 12 characters of the combo text pick the supplier. config.svCOMPNO gets
            ' its own fragment, while any other number is quote-escaped; either way the number
            ' joins al사업자.
            If Util.drLEFT(cb복수공급자선택.Text, 12) = config.svCOMPNO Then
                Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152158) & config.svCOMPNO & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152234)
                al사업자.Add(config.svCOMPNO)
            Else
                Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152242) & Replace(Util.drLEFT(cb복수공급자선택.Text, 12), "'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152276)
                al사업자.Add(Util.drLEFT(cb복수공급자선택.Text, 12))
            End If
        End If
        Dim 공급자번호2 As String
        Dim dr As System.Data.DataRow

        ' Syncing happens only in the two modes that include electronic invoices. It runs before
        ' the main query, so the listing reads the synced records.
        Try
        If rd전자계산포함전체.Checked OrElse rd전자계산서만.Checked Then


            Dim SS As String

            ' The number query uses the same year range as the main criteria, but not the other
            ' filters.
            SS = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152282) & Util.YEAR4(mFromDate) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152440) & Util.YEAR4(mToDate) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152472)
            da = New System.Data.OleDb.OleDbDataAdapter(SS, conn)
            dTable = New DataTable
            da.Fill(dTable)
            공급자번호2 = ""
            '//전자계산서는 전부 불러와서 업로드
            For i2 = 0 To dTable.Rows.Count - 1
                dr = dTable.Rows(i2)
                공급자번호2 = Util.drLEFT(Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152482))), 12)
                ' A value is kept only if its first 12 characters are still 12 long after
                ' trimming, and IndexOf skips duplicates. Blank, short or space-padded numbers are
                ' therefore dropped.
                If 공급자번호2.Trim.Length = 12 Then
                    If al사업자.IndexOf(공급자번호2) = -1 Then al사업자.Add(공급자번호2)
                End If
                dr = Nothing
            Next


            ' The sync receives the open connection, both dates and every collected business
            ' number.
            Call VatUtil.P전자계산서SYNC(conn, mFromDate, mToDate, al사업자, False)


        End If
        Catch
            conn.Close()
            Throw
        End Try

        ' Always appended, whatever the mode: a config-supplied SQL piece wrapped between two
        ' fixed fragments.
        Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152502) & config.x전자계산서무효SQL & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152560)


        ' Each checked electronic or paper radio button appends its own fragment; none of them
        ' replaces earlier criteria.
        If rd종이계산서만.Checked = True Then Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152616)
        If rd전자계산서만.Checked = True Then Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152786)
        If rd외부전자계산서만.Checked = True Then Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152824)
        If rd전자계산서모두.Checked = True Then Criteria = Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152872)


        ' The full query is a fixed head, then Criteria, a fixed tail and the chosen ordering.
        sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(152948) & Criteria & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153308) & xOrder

        ' On failure, the cursor is restored, the message is shown and the method returns. Finally
        ' closes the connection on both paths, and nothing below reads the database again.
        Try

            da = New System.Data.OleDb.OleDbDataAdapter(sql, conn)
            dTable = New DataTable
            da.Fill(dTable)

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        Finally
            conn.Close()
        End Try

        Dim ATOT As Decimal
        ' The sheet is cleared first, so calling this again rebuilds the listing instead of
        ' appending to it.
        SheetTag.fpS.RowCount = 0

        For i = 0 To dTable.Rows.Count - 1
            dr = dTable.Rows(i)

            ' Each query row has four slot groups whose field names end in the suffix that
            ' Util.PSTR builds from i2 (1 to 4).
            For i2 = 1 To 4
                x계산서유형 = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153332) & Util.PSTR(i2)))
                ATOT = Util.NullToNum(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153344) & Util.PSTR(i2)))

                세액 = Util.NullToNum(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153352) & Util.PSTR(i2)))
                C1 = Util.NullToNum(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153366) & Util.PSTR(i2)))
                C2 = Util.NullToNum(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153376) & Util.PSTR(i2)))

                ' Slots with both C1 and C2 at zero are skipped. A row with slots 1 and 3 filled
                ' therefore yields two lines that repeat the row's shared fields with different
                ' amounts.
                If C1 <> 0 Or C2 <> 0 Then
                    SheetTag.fpS.RowCount += 1
                    cRow = SheetTag.fpS.RowCount - 1

                    ' Columns are found by name through SheetTag.pos, so these writes do not
                    ' depend on column order in the sheet definition.
                    With SheetTag.fpS
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153386), True)).Text = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153394))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153412), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153420)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153434), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153446)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153460), True)).Text = Util.TRA(Util.NullToNum(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153472))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153482), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153498), -1, -1)
                        ' Joins two fields into one cell; the first is passed through Util.ASPACE
                        ' with width 5.
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153504), True)).Text = Util.ASPACE(Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153514))), 5) & Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153526)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153538), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153544)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153556), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153568)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153578), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153588)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153604), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153618)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153634), True)).Text = x계산서유형
                        ' Amounts use the config format strings xxPICEA, xxPICPR and xxPICGUM.
                        ' Only the C2 and sum cells use fixed format strings.
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153642), True)).Text = Util.TRA(ATOT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153650), -1, -1)
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153656), True)).Text = Util.TRA(세액, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153664), -1, -1)
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153670), True)).Text = Util.TRG(C1, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153682))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153688), True)).Text = Util.TRG(C2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153696), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153726))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153732), True)).Text = Util.TRG(C1 + C2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153744), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153774))

                        ' A numeric field picks a fixed label for 0 or 1; any other value leaves
                        ' the cell blank.
                        Select Case Util.NullToNum(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153780)))
                            Case 0
                                .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153796), True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153804)
                            Case 1
                                .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153812), True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153820)
                            Case Else
                                .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153828), True)).Text = ""
                        End Select

                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153836), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153850)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153870), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153880)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153898), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153906)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153922), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153930)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153950), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153958)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153978), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153986)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(153998), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154010)))
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154020), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154028)))

                        ' The status cell text comes from VatUtil.P전자계산서상태 applied to the stored
                        ' field.
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154044), True)).Text = VatUtil.P전자계산서상태(Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154056))), False)
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154078), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154098)))

                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154120), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154140)))
                        ' This cell is filled only when another field equals a fixed value;
                        ' otherwise it is left empty.
                        If Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154162))) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154184) Then
                            .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154194), True)).Text = Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154212)))
                        End If

                        공급자번호2 = Util.drLEFT(VatUtil.F복수공급자정보(Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154234)))), 12)
                        ' The supplier info text comes from VatUtil.F복수공급자정보 applied to the row's
                        ' field.
                        .Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154254), True)).Text = VatUtil.F복수공급자정보(Util.NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154268))))

                    End With


                    ' Grand totals grow once per emitted slot, not once per query row.
                    ATOT종계 += ATOT
                    C1종계 += C1
                    C2종계 += C2

                    ' In simultaneous mode, C2 of a type-2 row goes into one column and lowers
                    ' x종매출. C2 of any other row goes into another column and raises both x종매출 and
                    ' z종매출총계. The running x종매출 after each line is written on that line.
                    If rd동시출력.Checked Then
                        If dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154288)) = 2 Then
                            x종매출 -= C2
                            y종매출 += C2
                            SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154296), True)).Text = Util.TRG(C2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154312), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154342))
                            SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154348), True)).Text = ""

                            SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154364), True)).Text = Util.TRG(x종매출, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154376), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154406))
                        Else
                            x종매출 += C2
                            z종매출총계 += C2

                            SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154412), True)).Text = ""
                            SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154428), True)).Text = Util.TRG(C2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154444), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154474))
                            SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154480), True)).Text = Util.TRG(x종매출, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154492), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154522))
                        End If
                    End If
                End If
            Next

            dr = Nothing
        Next


        ' With no lines, a message is shown and the method returns before grouping or totals; the
        ' sheet is never shown.
        If SheetTag.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154528))
            Exit Sub
        End If


        '건별처리
        If ck건별처리.Checked Then
            ' The new form is registered in config.al독립폼 with an empty second element. It holds an
            ' exact copy of the lines, while SheetTag is cleared and rebuilt from it.
            n건별폼 = New frmPRINT

            config.al독립폼.Add(New Object() {n건별폼, ""})

            ' Both forms share spFIELD and spEXTEND, so pos resolves the same column indices. That
            ' is why the copy by index and the later SheetTag.pos lookups on n건별폼 line up.
            n건별폼.spFIELD = SheetTag.spFIELD : n건별폼.spEXTEND = SheetTag.spEXTEND
            n건별폼.fp정의(False, True)
            n건별폼.fpS.RowCount = SheetTag.fpS.RowCount
            For i2 = 0 To SheetTag.fpS.RowCount - 1
                For i3 = 0 To SheetTag.fpS.ColumnCount - 1
                    n건별폼.fpS.Cells(i2, i3).Text = SheetTag.fpS.Cells(i2, i3).Text
                Next

            Next

            ' The first line's voucher number seeds the comparison, so row 0 does not flush an
            ' empty group.
            Dim 전표번호O As String = n건별폼.fpS.Cells(0, n건별폼.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154540), True)).Text
            Dim 전표번호N As String = ""

            Dim 전표첫번째줄 As Integer = 0

            SheetTag.fpS.RowCount = 0

            ' The loop runs one step past the last line. At that step 전표번호N takes a fixed text,
            ' and the final group is written when this text differs from the last voucher number.
            For i2 = 0 To n건별폼.fpS.RowCount
                If i2 = n건별폼.fpS.RowCount Then
                    전표번호N = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154548)
                Else

                    전표번호N = n건별폼.fpS.Cells(i2, n건별폼.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154558), True)).Text
                End If

                ' A change of voucher number writes one line, copying every column from the
                ' group's first source line and then overwriting the amount cells with the group
                ' sums. Only adjacent lines merge: vouchers A, A, B give one A line with two
                ' lines' sums plus a B line, while A, B, A gives three lines.
                If 전표번호N <> 전표번호O Then
                    SheetTag.fpS.RowCount += 1
                    cRow = SheetTag.fpS.RowCount - 1

                    For i3 = 0 To SheetTag.fpS.ColumnCount - 1
                        SheetTag.fpS.Cells(cRow, i3).Text = n건별폼.fpS.Cells(전표첫번째줄, i3).Text
                    Next

                    ' The suffix carries the count of extra lines, so a group of three shows 2.
                    If 건수 > 1 Then
                        SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154566), True)).Text = SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154574), True)).Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154582) & (건수 - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154590)
                    End If

                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154596), True)).Text = Util.TRA(ATOT건별, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154604), -1, -1)
                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154610), True)).Text = Util.TRG(C1건별, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154622))
                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154628), True)).Text = Util.TRG(C2건별, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154636), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154666))
                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154672), True)).Text = Util.TRG(C1건별 + C2건별, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154684), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154714))
                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154720), True)).Text = Util.TRG(드라이버합, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154736), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154766))
                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154772), True)).Text = Util.TRG(드라이버2합, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154788), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154818))
                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154824), True)).Text = Util.TRG(드라이버차, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154836), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154866))

                    ' Group state is reset only while real lines remain; the final extra step just
                    ' flushes.
                    If i2 < n건별폼.fpS.RowCount Then
                        전표번호O = n건별폼.fpS.Cells(i2, n건별폼.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154872), True)).Text
                        전표첫번째줄 = i2
                        드라이버합 = 0
                        드라이버2합 = 0
                        C1건별 = 0
                        C2건별 = 0
                        ATOT건별 = 0
                        건수 = 0
                    End If

                End If

                ' This runs after the flush check, so the current line counts toward the group it
                ' begins.
                If i2 < n건별폼.fpS.RowCount Then
                    건수 += 1
                    ATOT건별 += Util.drVAL(n건별폼.fpS.Cells(i2, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154880), True)).Text, True)
                    C1건별 += Util.drVAL(n건별폼.fpS.Cells(i2, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154888), True)).Text, True)
                    C2건별 += Util.drVAL(n건별폼.fpS.Cells(i2, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154900), True)).Text, True)

                    With n건별폼.fpS
                        Dim 드라이버 As Decimal = Util.drVAL(.Cells(i2, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154908), True)).Text, True)
                        Dim 드라이버2 As Decimal = Util.drVAL(.Cells(i2, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154924), True)).Text, True)

                        ' A nonzero 드라이버 is subtracted from 드라이버차; otherwise 드라이버2 is added. For
                        ' example, 드라이버 0 with 드라이버2 50 adds 50.
                        If 드라이버 <> 0 Then
                            드라이버차 -= 드라이버
                        Else
                            드라이버차 += 드라이버2
                        End If

                        드라이버합 += 드라이버
                        드라이버2합 += 드라이버2
                    End With

                End If
            Next

        End If


        With SheetTag.fpS
            ' The totals line is appended after grouping, so it never takes part in voucher
            ' folding. It has a top border across all columns and a label in column 0.
            SheetTag.fpS.RowCount += 1
            cRow = SheetTag.fpS.RowCount - 1

            SheetTag.fpS.Cells(cRow, 0, cRow, SheetTag.fpS.ColumnCount - 1).Border = New ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            SheetTag.fpS.Cells(cRow, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154940)

            ' In simultaneous mode, the totals use y종매출 and z종매출총계. The ratio is x종매출 / z종매출총계 *
            ' 100, left blank when z is zero to avoid division by zero; x=70 and z=100 give 70.
            If rd동시출력.Checked Then
                SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154948), True)).Text = Util.TRA(ATOT종계, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154956), -1, -1)
                SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154962), True)).Text = Util.TRG(C1종계, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154974))
                SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154980), True)).Text = Util.TRG(y종매출, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(154996), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155026))
                SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155032), True)).Text = Util.TRG(z종매출총계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155048), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155078))
                If z종매출총계 = 0 Then
                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155084), True)).Text = ""
                Else
                    SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155096), True)).Text = Util.TRA(x종매출 / z종매출총계 * 100, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155108), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155132), -1, -1)
                End If
                SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155138), True)).Text = Util.TRG(C1종계 + C2종계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155150), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155180))
            Else
                ' In other modes, the totals line shows C1, C2 and their sum.
                SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155186), True)).Text = Util.TRG(C1종계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155198), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155228))
                SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155234), True)).Text = Util.TRG(C2종계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155242), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155272))
                SheetTag.fpS.Cells(cRow, SheetTag.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155278), True)).Text = Util.TRG(C1종계 + C2종계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155290), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155320))
            End If

            ' Column 0 always merges adjacent cells with equal text.
            SheetTag.fpS.SetColumnMerge(0, MergePolicy.Always)
            Me.Cursor = Cursors.Arrow
            ' If the config number read by Util.cfg숫자 is 0, the sheet becomes an MDI child of
            ' config.n메인폼; otherwise it opens standalone.
            If Util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155326), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(155342), "") = 0 Then
                SheetTag.MdiParent = config.n메인폼
            End If
            SheetTag.Show()

        End With

    End Sub


End Class
