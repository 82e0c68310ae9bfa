Imports System.Data.OleDb
Imports FarPoint.Win.Spread


Imports System.Runtime.InteropServices
Imports System.Web.HttpServerUtility
Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the ACCOUNT_BOOK rows for coy and cqm in the dt1–dt2 window and matches each fpS row
    ''' to them by a text key. It appends the sheet rows with no match and saves them, then lists
    ''' carried-over rows on fpS and STOP_YN rows on fp가수금S, and writes counts and totals to the
    ''' labels. It returns the number of sheet rows that had no match, or -1 if loading or saving
    ''' throws.
    ''' </summary>
    Private Function crj() As Integer
        Dim cnt As Integer
        Dim cnt1, cnt2, i, findRow As Integer
        ' sum1 and sum2 add IN_AMT and OUT_AMT over every fpS row. sum takes receipts that have no
        ' outflow, sumInOut takes receipts that do have one, and sumPrev takes IN_AMT of the
        ' STOP_YN rows.
        Dim sum, sum1, sum2, sumIn_amt, sumOut_amt, sumInOut, sumPrev As Decimal
        Dim conn As New OleDbConnection(ConnStr)
        Dim strSql As String = ""
        Dim strSql2 As String
        ' OLE DB binds "?" markers by position, so CODE has to come before CUST_CODE in the SQL,
        ' matching the order of AddWithValue at 33–34.
        Dim strSql3 As String = " WHERE CODE=?"
        Dim strSql4 As String
        ' The window is half-open: rows on dt1 are included, and rows on the dt2 day itself are
        ' left out.
        strSql4 = " AND ACT_DATE >= to_date('" & Format(dt1.Value, "yyyyMMdd") & "','yyyyMMdd')" & _
                " AND ACT_DATE < to_date('" & Format(dt2.Value, "yyyyMMdd") & "','yyyyMMdd')"
        strSql2 = " AND CUST_CODE=?"
        ' The query reads a single table, which lets the OleDbCommandBuilder at 35 generate the
        ' INSERT that da.Update runs at 120.
        strSql = "SELECT ROWID, A.* FROM ACCOUNT_BOOK A" & strSql3 & _
               " " & strSql4 & _
               " " & strSql2 & _
               " ORDER BY ACT_DATE ASC, SEQ DESC"

        Dim da As New OleDbDataAdapter(strSql, conn)
        ' If() sends an empty string in place of Nothing, so an unset code or customer matches
        ' only rows whose value equals that empty string.
        da.SelectCommand.Parameters.AddWithValue("@CODE", If(coy, ""))
        da.SelectCommand.Parameters.AddWithValue("@CUST_CODE", If(cqm, ""))
        Dim cb As New OleDbCommandBuilder(da)
        Dim ds As New DataTable
        Try
            ' A failed load returns -1 before any sheet cell or label has been touched.
            da.Fill(ds)
        Catch err As Exception
            Return -1
        End Try
        ' DataView.Find searches on the Sort column, so this sort has to be set before the Find at
        ' 55. Find returns an index into the sorted view, or -1.
        ds.DefaultView.Sort = "DES ASC"

        cqc = False
        Dim DES_SUB, DES, DES_SUB_DES As String
        DES_SUB_DES = "" : DES = "" : DES_SUB = ""

        For i = 0 To fpS.RowCount - 1
            DES_SUB_DES = fpS.Cells(i, pos("DES_SUB", True, True)).Text & _
                fpS.Cells(i, pos("DES", True, True)).Text

            fpS.Cells(i, pos("DES_SUB_DES", True, True)).Text = DES_SUB_DES

            findRow = ds.DefaultView.Find(DES_SUB_DES)
            If findRow > -1 Then
                Dim dc As DataRowView = ds.DefaultView.Item(findRow)
                ' On a match, the amounts come from the database row, not from the sheet cells.
                sumIn_amt = NullToNum(dc("IN_AMT")) : sumOut_amt = NullToNum(dc("OUT_AMT"))
                sum1 += sumIn_amt : sum2 += sumOut_amt
                ' IN 5000 with OUT 0 adds 1 to cnt2, adds 5000 to sum and sets CHK to "Y". IN 5000
                ' with OUT 2000 adds 5000 to sumInOut and puts 2000 in the key cell. An IN of zero
                ' or less also shows OUT_AMT.
                If sumIn_amt > 0 Then
                    If (NullToNum(dc("OUT_AMT"))) <= 0 Then
                        cnt2 += 1
                        sum += sumIn_amt
                        fpS.Cells(i, pos("CHK", True, True)).Text = "Y"
                    Else
                        sumInOut += sumIn_amt
                        fpS.Cells(i, pos("DES_SUB_DES", True, True)).Text = NullToNum(dc("OUT_AMT"))
                    End If
                Else
                    fpS.Cells(i, pos("DES_SUB_DES", True, True)).Text = NullToNum(dc("OUT_AMT"))
                End If

                ' cqi, cqj and cqk are shared form fields that each row overwrites. After every
                ' loop they keep the last row's values.
                cqi = NullToStr(dc("JACODE"))
                cqj = NullToStr(dc("JACODE_NAME"))
                cqk = NullToStr(dc("JASUBCODE"))

                ctb(fpS, i, cqi)
                fpS.Cells(i, pos("JACODE_NAME", True, True)).Text = cqj
                fpS.Cells(i, pos("JASUBCODE", True, True)).Value = NullToNum(dc("JASUBCODE_NAME"))
                fpS.Cells(i, pos("JASUB_CODE", True, True)).Value = NullToNum(dc("JASUB_CODE"))

                fpS.Cells(i, pos("INCODE", True, True)).Text = cqi
                fpS.Cells(i, pos("INCODE_NAME", True, True)).Text = cqj
                fpS.Cells(i, pos("INSUBCODE", True, True)).Text = cqk
                dc = Nothing
            Else

                ''해당 입력 건당.
                sumIn_amt = fpS.Cells(i, pos("IN_AMT", True, True)).Value
                ' An empty cell gives a Value of Nothing, which converts to 0 here, so it adds
                ' nothing to the totals.
                sumOut_amt = fpS.Cells(i, pos("OUT_AMT", True, True)).Value
                sum1 += sumIn_amt : sum2 += sumOut_amt

                If sumIn_amt > 0 Then
                    If sumOut_amt <= 0 Then
                        cnt2 += 1
                        sum += sumIn_amt
                    Else
                        sumInOut += sumIn_amt
                    End If

                    ' OrangeRed marks receipts that were found only on the sheet and not in the
                    ' book.
                    fpS.Cells(i, pos("CHK", True, True)).Text = "Y" : fpS.Cells(i, pos("CHK", True, True)).ForeColor = Color.OrangeRed
                    fpS.Cells(i, pos("DES_SUB_DES", True, True)).ForeColor = Color.OrangeRed
                End If

                ' cnt counts only rows with no match, so the return value equals the number of
                ' rows queued for insert.
                cnt += 1

                ' Rows added this way have the Added state, so da.Update inserts only these.
                ' Matched rows are only read, so they are never written back.
                Dim newRow As DataRow = ds.NewRow
                newRow("CODE") = coy
                newRow("CODE_NAME") = fpS.Cells(i, pos("DES_SUB_DES", True, True)).Text
                newRow("SEQ") = fpS.Cells(i, pos("SEQ", True, True)).Text : newRow("ACT_DATE") = fpS.Cells(i, pos("ACT_DATE", True, True)).Text
                newRow("IN_AMT") = sumIn_amt
                newRow("OUT_AMT") = fpS.Cells(i, pos("OUT_AMT", True, True)).Value
                newRow("MED_COMPANY") = drVAL(fpS.Cells(i, pos("MED_COMPANY", True, True)).Text, True)
                newRow("CUST_CODE") = fpS.Cells(i, pos("CUST_CODE", True, True)).Text
                newRow("CUST_KIND") = fpS.Cells(i, pos("CUST_KIND", True, True)).Text
                newRow("JACODE") = fpS.Cells(i, pos("JACODE", True, True)).Text
                ds.Rows.Add(newRow)

            End If

        Next

        Try
            ' If the save fails, the function returns -1, but CHK marks, colours and key texts
            ' already changed on the sheet stay as they are.
            da.Update(ds)
        Catch err As Exception
            Return -1
        End Try

        SetAldavel()


        ' This view keeps rows whose ACT_DATE differs from dt1, including the rows just inserted.
        ' It appends them under the existing fpS rows with the carried-over label.
        ds.DefaultView.RowFilter = "ACT_DATE<>#" & dt1.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#"
        ds.DefaultView.Sort = "DES ASC"
        For i = 0 To ds.DefaultView.Count - 1
            Dim dc As DataRowView = ds.DefaultView.Item(i)
            With fpS
                .RowCount += 1
                ' ii is always the newly added last row, and fpS.RowCount grows by one each time
                ' through the loop.
                Dim ii As Integer = .RowCount - 1
                fpS.Cells(ii, pos("SEQ", True, True)).Text = dc("SEQ")
                fpS.Cells(ii, pos("ACT_DATE", True, True)).Text = NullToStr(dc("ACT_DATE"))
                fpS.Cells(ii, pos("CUST_NAME", True, True)).Text = NullToStr(dc("CUST_NAME"))
                fpS.Cells(ii, pos("COMPANY_NAME", True, True)).Text = NullToStr(dc("COMPANY_NAME"))
                fpS.Cells(ii, pos("SALES_NAME", True, True)).Text = NullToStr(dc("SALES_NAME"))
                fpS.Cells(ii, pos("OPR", True, True)).Text = NullToStr(dc("OPR"))
                sumIn_amt = NullToNum(dc("IN_AMT"))
                fpS.Cells(ii, pos("DES", True, True)).Text = TRA(sumIn_amt, "", "", 0, -1)
                fpS.Cells(ii, pos("DES_SUB", True, True)).Text = TRA(NullToNum(dc("OUT_AMT")), "", "", 0, -1)
                fpS.Cells(ii, pos("WEEK_NAME", True, True)).Text = TRA(NullToNum(dc("DC_AMT")), "", "", 0, -1)
                fpS.Cells(ii, pos("GUBUN_NAME", True, True)).Text = "이월"
                cqi = NullToStr(dc("JACODE"))
                cqj = NullToStr(dc("JACODE_NAME"))
                cqk = NullToStr(dc("JASUBCODE"))

                ctb(fpS, ii, cqi)
                fpS.Cells(ii, pos("JACODE_NAME", True, True)).Text = cqj
                fpS.Cells(ii, pos("JASUBCODE", True, True)).Value = NullToNum(dc("JASUBCODE_NAME"))
                fpS.Cells(ii, pos("JASUB_CODE", True, True)).Value = NullToNum(dc("JASUB_CODE"))

                fpS.Cells(ii, pos("INCODE", True, True)).Text = cqi
                fpS.Cells(ii, pos("INCODE_NAME", True, True)).Text = cqj
                fpS.Cells(ii, pos("INSUBCODE", True, True)).Text = cqk

                ' JACODE1 and JASUBCODE1 hold the numeric forms of the codes that were also
                ' written as text at 150–157.
                fpS.Cells(ii, pos("JACODE1", True, True)).Value = NullToNum(dc("JACODE"))
                fpS.Cells(ii, pos("JASUBCODE1", True, True)).Value = NullToNum(dc("JASUBCODE"))
            End With
            dc = Nothing
        Next
        ' Setting RowFilter replaces the earlier filter. Setting RowCount to 0 and then to the
        ' view count clears every earlier row from fp가수금S before refilling it.
        ds.DefaultView.RowFilter = "STOP_YN='Y'"
        ds.DefaultView.Sort = "DES ASC"
        With fp가수금S
            .RowCount = 0
            .RowCount = ds.DefaultView.Count
            For i = 0 To ds.DefaultView.Count - 1

                Dim dc As DataRowView = ds.DefaultView.Item(i)

                .Cells(i, pos("SEQ", True, True)).Text = dc("SEQ")
                .Cells(i, pos("ACT_DATE", True, True)).Text = NullToStr(dc("ACT_DATE"))
                .Cells(i, pos("CUST_NAME", True, True)).Text = NullToStr(dc("CUST_NAME"))
                .Cells(i, pos("COMPANY_NAME", True, True)).Text = NullToStr(dc("COMPANY_NAME"))
                .Cells(i, pos("SALES_NAME", True, True)).Text = NullToStr(dc("SALES_NAME"))
                .Cells(i, pos("OPR", True, True)).Text = NullToStr(dc("OPR"))

                sumIn_amt = NullToNum(dc("IN_AMT"))
                .Cells(i, pos("DES", True, True)).Text = TRA(sumIn_amt, "", "", 0, -1)
                .Cells(i, pos("DES_SUB", True, True)).Text = TRA(NullToNum(dc("OUT_AMT")), "", "", 0, -1)
                .Cells(i, pos("WEEK_NAME", True, True)).Text = TRA(NullToNum(dc("DC_AMT")), "", "", 0, -1)
                .Cells(i, pos("GUBUN_NAME", True, True)).Text = "이월"
                ' cnt1 and sumPrev change only in this loop. They feed the deposit count and the
                ' last total in the label.
                cnt1 += 1
                sumPrev += sumIn_amt '그전날 선입금?금액

                cqi = NullToStr(dc("JACODE"))
                cqj = NullToStr(dc("JACODE_NAME"))
                cqk = NullToStr(dc("JASUBCODE"))

                ctb(fp가수금S, i, cqi)
                .Cells(i, pos("JACODE_NAME", True, True)).Text = cqj
                .Cells(i, pos("JASUBCODE", True, True)).Value = NullToNum(dc("JASUBCODE_NAME"))
                .Cells(i, pos("JASUB_CODE", True, True)).Value = NullToNum(dc("JASUB_CODE"))

                .Cells(i, pos("INCODE", True, True)).Text = cqi
                .Cells(i, pos("INCODE_NAME", True, True)).Text = cqj
                .Cells(i, pos("INSUBCODE", True, True)).Text = cqk

                .Cells(i, pos("JACODE1", True, True)).Value = NullToNum(dc("JACODE"))
                .Cells(i, pos("JASUBCODE1", True, True)).Value = NullToNum(dc("JASUBCODE"))
                dc = Nothing
            Next
        End With

        ' The count includes the carried-over rows appended at 133, not only the day's rows.
        lb안내.Text = "총 건수 : " & fpS.RowCount & "건"
        ' The label shows [sum1/sum2], then sumInOut / sum / sumPrev, then cnt2 and cnt1. For
        ' example, sum1 7000 and sum2 2000 show as [7000/2000] after TRA formatting.
        lb합계.Text = " 합계 : [" & TRA(sum1, "", "", -1, -1).Trim & "/" & TRA(sum2, "", "", -1, -1).Trim & "] ★" & _
            TRA(sumInOut, "", "", -1, -1).Trim & " / " & TRA(sum, "", "", -1, -1).Trim & " / " & TRA(sumPrev, "", "", -1, -1).Trim & _
            " 미수 : " & cnt2 & "건" & " 입금 : " & cnt1 & "건"
        ' The value returned is cnt, not cnt1 or cnt2, so callers learn how many rows were
        ' inserted.
        Return cnt

    End Function
End Class
