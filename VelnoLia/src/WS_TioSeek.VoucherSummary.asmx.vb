Imports System.web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography
Imports DrNet

Imports System.Xml.Xsl
Imports System.Xml.XPath

Imports System.Data
Imports System.Data.sqlclient
Imports System.Data.OleDb
Imports System.Collections


Imports FarPoint.Win.Spread

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' Builds a voucher summary grid for the period 기간From to 기간To and returns "OK", or "미해당" when
    ''' nothing matches. A WHERE fragment is assembled from branch, voucher-kind and staff settings,
    ''' and voucher lines are read from the yearly GJA0100 tables. The lines are folded into an
    ''' object array keyed by C3 plus account C4. That array gives one grid row per key, with debit
    ''' and credit sums and the first line's descriptive fields. A second pass looks each grid row
    ''' up in the two-year table dt, decodes its BIGO text into flags and order status, and finally
    ''' publishes the grid's table through gd.
    ''' </summary>
    Private Function F전표집계(Optional ByVal 거래처코드 As String = "") As String
        '전표입력 auto
        '--------------------------------------------------------------------------------------
        Dim bb As Integer

        Dim conn As New OleDb.OleDbConnection(ConnStr)
        Dim da As OleDbDataAdapter, cm As OleDbCommand

        Dim dt As New DataTable
        Dim dt2 As DataTable

        ' 거래처코드 is only compared with "전표입력자동" below, so any other value, this default included,
        ' takes the multi-year query path.
        If 거래처코드 = "" Then
            거래처코드 = "" & drLEFT(기간From, 2)
        End If

        ' dt holds every row of the From-year and To-year tables. When both years are equal, the
        ' same table is read twice, but the later lookup uses only the first matching row.
        da = New OleDbDataAdapter("SELECT * FROM " & YEAR4(기간From) & "GJA0100 " & _
            " UNION ALL SELECT * FROM " & YEAR4(기간To) & "GJA0100 ", conn)
        da.Fill(dt)

        cm = conn.CreateCommand()

        Dim xsql As String = ""
        Dim aps As String

        chk지점고정.Checked = False

        chk지점허용.Checked = ChkPass("지점허용", 40, "")

        ' Only one branch restriction applies, checked in this order: the fixed branch code, an
        ' index x지점고정 inside OUTARR, the value -1, the allow-all permission, and finally a mapping
        ' from 전표입력종류.
        If chk지점고정.Checked And ASCAN(OUTARR2, cfg지점고정코드) > 0 Then
            xsql &= " AND C3 = '" & cfg지점고정코드 & "' "
        ElseIf x지점고정 > 0 AndAlso x지점고정 <= OUTARR.Length - 1 Then
            ' For kinds 22 and 28, 감사지점 is first overwritten with the OUTARR entry at x지점고정, so
            ' the filter pairs that entry with INC equal to the index.
            If 전표입력종류 = 22 Or 전표입력종류 = 28 Then

                감사지점 = OUTARR(x지점고정)
            End If
            xsql &= " AND C3 = '" & 감사지점 & "' AND INC = " & x지점고정 & " "
        ElseIf x지점고정 = -1 Then
            xsql &= " AND 1=0 "
        ElseIf chk지점허용.Checked Then
            xsql &= ""
        Else

            Select Case 전표입력종류
                ' These kinds are used as the C3 value directly, so kind 9 filters on C3 = '9'.
                Case 1, 2, 9, 10, 13, 14, 17, 18, 19, 20, 21, 24, 25, 26
                    xsql &= " AND C3 = '" & 전표입력종류 & "' "
                Case 3, 5, 11
                    xsql &= " AND C3 = '" & "0" & "' " ' 입금전표
                Case 4, 6, 12
                    xsql &= " AND C3 = '" & "1" & "' " ' 출금전표
                Case 15, 99
                    xsql &= " AND C3 in('" & "5" & "','00" & "') " ' 매출전표
                Case 16, 98
                    xsql &= " AND C3 in('" & "6" & "','01" & "') " ' 매입전표
                Case 22, 28
                    xsql &= " AND C3 = '" & "2" & "' " '' 결산수정
                Case 23, 31
                    xsql &= " AND C3 = '" & "7" & "' " '' 대체전표
            End Select
        End If
        ' The staff filter is added only when a staff member is fixed and the 사원고정 setting is 0.
        ' The leading AND is dropped when no branch condition precedes it.
        If x사원고정 > 0 And cfg숫자("사원고정", "", "") = 0 Then
            If xsql = "" Then
                xsql &= " INA = " & x사원고정
            Else
                xsql &= " AND INA = " & x사원고정
            End If


        End If
        If xsql <> "" Then
            xsql = xsql.Trim()
            If xsql.StartsWith("AND ") Then xsql = xsql.Substring(4)
            aps = " AND (" & xsql & ") "
        End If

        Dim strSQL, strSQL2 As String
        Dim aa As Integer

        Dim x, int년1, int년2 As Integer, int년3 As Integer

        Dim z As Integer = -1
        ''==============================================================================================
        Dim cDcTxt As String
        '----------------------------------------------------------------------------
        '헤더계정과 상세계정을 거래처코드별로 서로 매칭 시킨다.

        int년1 = CTOD(기간From).Year
        int년2 = CTOD(기간To).Year
        ' On the auto path the branch and staff fragment is discarded. Kind 89 with a positive
        ' 감사지점 filters on INC alone, otherwise C3 must equal the kind, and only the unprefixed
        ' GJA0100 is queried.
        If 거래처코드 = "전표입력자동" Then
            aps = " AND C3='" & 전표입력종류 & "' "
            If 전표입력종류 = 89 AndAlso 감사지점 > 0 Then
                aps = " AND INC = " & 감사지점 & " "
            End If
            strSQL2 = " SELECT  A.* FROM GJA0100 A WHERE (1=1) "
        Else
            strSQL2 = " SELECT * FROM GJA0100 WHERE (1=1) "
        End If

        strSQL = "" & strSQL2
        If 거래처코드 <> "전표입력자동" Then
            ' On the normal path the base query is handed to UNION_ALL_전표 with the first and last
            ' year of the period.
            strSQL = UNION_ALL_전표(int년1, int년2, strSQL, 1)
        End If
        ' The period bounds are pasted in unquoted, so they must already be literals DTA can be
        ' compared with. The ordering decides which line becomes each group's first row.
        strSQL = strSQL & " AND DTA BETWEEN " & 기간From & " AND " & 기간To & " " & aps & " ORDER BY DTA,C3,INB "
        da = New OleDbDataAdapter(strSQL, conn)
        dt2 = New DataTable
        da.Fill(dt2)
        '============================================================================================================
        Dim Arry(,) As Object = New Object(,) {}
        Dim acnt As Integer = -1
        Dim rowD As DataRow
        Dim KEY, c3g As String


        Dim 원본Row As Integer
        Dim c3 As String, c4 As Integer
        ''====================================================================================================
        ''전표 라인수 만큼 계정라인을 Array 로 압축한다.
        Dim iDxx As Integer
        Dim KeyList As New ArrayList

        ' Each row joins the group for its C3 and C4 key. Array slots hold: 0 the account, 1 the
        ' kind, 2 the index of the first row in dt2, 6 the text, 8 the debit total, 9 the credit
        ' total, and 10 the line count.
        For bb = 0 To dt2.Rows.Count - 1
            rowD = dt2.Rows(bb)
            c3g = CStr(rowD("C3"))
            원본Row = CInt(rowD("NO"))

            KEY = c3g & DrSTR(rowD("C4"), 5)

            ' ArrayList.IndexOf is a linear search, so grouping time grows with the number of
            ' groups times the number of rows.
            iDxx = KeyList.IndexOf(KEY)
            If iDxx <> -1 Then
                '계정코드 가 있다. 기존계정
                GoTo bypass3
            Else
                '계정코드가 없다. 신규

                KeyList.Add(KEY)
                acnt += 1
                ' ReDim Preserve can only grow the last dimension, which is why groups run along
                ' the second index.
                ReDim Preserve Arry(10, acnt)
                iDxx = acnt
                Arry(0, iDxx) = rowD("C4")
                ' The kind comes from the row's NO. Rows with NO 99 or 98 get fixed kinds, and
                ' with NO 98 the choice depends on whether NIK is positive.
                Select Case 원본Row
                    Case 99 ' 매출합산 전표조회시
                        Arry(1, iDxx) = 15
                    Case 98
                        If rowD("NIK") > 0 Then
                            Arry(1, iDxx) = 20
                        Else
                            Arry(1, iDxx) = 16
                        End If
                    Case Else
                        Arry(1, iDxx) = rowD("C3")
                End Select

                Arry(2, iDxx) = bb
                Arry(6, iDxx) = rowD("MOSUB")
                Arry(8, iDxx) = 0 ' 차변
                Arry(9, iDxx) = 0 ' 대변
                Arry(10, iDxx) = 0 ' 행수
            End If
bypass3:
            '================================================================================
            If rowD("C3") = dt2.Rows(Arry(2, iDxx))("C3") Then

                Arry(8, iDxx) += rowD("SA1")
                Arry(9, iDxx) += rowD("SA2")
            Else

                Arry(6, iDxx) = (TRIM(Arry(6, iDxx)) & " " & KSTR2(rowD("INC"), 0) & " " & TRA(rowD("SA1"), xxPICGUM).Trim) + rowD("BIGO")
            End If

            ' Every row is counted, whichever branch handled it.
            Arry(10, iDxx) += 1
            '===========================================================================================

            rowD = Nothing
        Next

        Dim jj As Integer
        Grid.RowCount = 0
        ' With no rows the array is empty, so GetUpperBound(1) is -1 and the loop is skipped.
        For jj = 0 To Arry.GetUpperBound(1)
            Dim rowX As DataRow


            Grid.RowCount += 1
            aa = Grid.RowCount - 1
            c4 = Arry(0, jj)
            Grid.Cells(aa, "1").Value = CStr(c4)
            Grid.Cells(aa, "2").Text = KSTR2(Arry(1, jj), 0)
            iDxx = Arry(2, jj)
            rowX = dt2.Rows(iDxx)

            Grid.Cells(aa, "3").Text = NullToStr(rowX("NA1"))
            Grid.Cells(aa, "4").Text = NullToStr(rowX("NA2"))
            ' A group of 3 lines shows the first line's MOSUB followed by "외2건".
            If Arry(10, jj) > 1 Then
                Grid.Cells(aa, "5").Text = TRIM(NullToStr(rowX("MOSUB"))) & "외" & PSTR(Arry(10, jj) - 1) & "건"

            Else
                Grid.Cells(aa, "5").Text = NullToStr(rowX("MOSUB"))

            End If

            Grid.Cells(aa, "6").Text = NullToStr(rowX("BIGO"))
            Grid.Cells(aa, "7").Text = Arry(6, jj)
            Grid.Cells(aa, "8").Text = NullToStr(rowX("NA5"))
            Grid.Cells(aa, "9").Text = NullToStr(rowX("NA6"))
            Grid.Cells(aa, "10").Text = TRG(Arry(8, jj))
            Grid.Cells(aa, "11").Text = TRG(Arry(9, jj))
            ' Column 12 is debit plus credit, not a balance.
            Grid.Cells(aa, "12").Text = TRG(Arry(8, jj) + Arry(9, jj))
            Grid.Cells(aa, "13").Text = NullToStr(rowX("CPK"))
            Grid.Cells(aa, "14").Text = NullToStr(rowX("NA8"))
            Grid.Cells(aa, "15").Text = NullToStr(rowX("BAN"))
            Grid.Cells(aa, "16").Text = NullToStr(rowX("MOK"))
            Grid.Cells(aa, "17").Text = NullToStr(rowX("NSU"))

            x = Convert.ToInt32(NullToNum(rowX("MYGB")))
            Grid.Cells(aa, "18").Text = CStr(x)
            x = Convert.ToInt32(NullToNum(rowX("MYGB2")))
            Grid.Cells(aa, "19").Text = CStr(x)
            Grid.Cells(aa, "20").Text = CStr(NullToNum(rowX("사업자번호")))
            Grid.Cells(aa, "21").Text = CStr(NullToNum(rowX("주민번호")))
            Grid.Cells(aa, "22").Text = CStr(NullToNum(rowX("외화금액")))
            Grid.Cells(aa, "23").Text = CStr(NullToNum(rowX("수량")))

            If NullToStr(rowX("Bicode")).Length > 0 Then
                Grid.Cells(aa, "24").Text = NullToStr(rowX("Bicode")) & "  " & NullToStr(rowX("Bitext")) & ""
            End If

            rowX = Nothing


        Next

        Dim ii As Integer

        ' The second pass reads back columns 17 to 20 as the lookup key: NSU as the account, MYGB
        ' as NIK, 사업자번호 converted to a kind, and MYGB2 as the year.
        For ii = 0 To Grid.RowCount - 1

            x = Grid.Cells(ii, "17").Text
            iDxx = Grid.Cells(ii, "18").Text

            int년3 = Grid.Cells(ii, "20").Text
            int년3 = ILUTIL.F계정2전표종류(int년3)

            c3 = Grid.Cells(ii, "19").Text

            Dim dv As DataView = dt.DefaultView
            ' dv is dt.DefaultView itself, so the filter set here is what the count and index
            ' below see.
            dv.RowFilter = "C4=" & x & " and NIK =" & iDxx & " and c3=" & int년3 & " and CONVERT(DTA, 'System.DateTime') >= #1/1/" & CInt(YEAR4(c3)) & "# and CONVERT(DTA, 'System.DateTime') < #1/1/" & (CInt(YEAR4(c3)) + 1) & "# "

            Dim rowDS As DataRowView
            Dim 비고옵션 As New GTIT_BIGO

            If dt.DefaultView.Count > 0 Then

                ' Only the first match is used, which makes duplicate rows from the union
                ' harmless.
                rowDS = dt.DefaultView(0)

                cDcTxt = NullToStr(rowDS("BIGO"))

                비고옵션.Decoding(cDcTxt)

                If 비고옵션.거래표인쇄여부 = "Y" Then
                    Grid.Cells(ii, "25").Text = ""
                End If
                If 비고옵션.거래사실확인 = "Y" Then
                    Grid.Cells(ii, "26").Text = ""

                End If
                If 비고옵션.원격전표전송 = "Y" Then
                    Grid.Cells(ii, "27").Value = CStr(True)

                End If
                Grid.Cells(ii, "28").Text = rowDS("LTG") ' 책번호 
                Grid.Cells(ii, "29").Text = 비고옵션.아이디
                Grid.Cells(ii, "30").Text = NullToStr(rowDS("YYMMDD"))
                Grid.Cells(ii, "31").Text = NullToStr(rowDS("시작시간"))
                Grid.Cells(ii, "32").Text = NullToStr(rowDS("전체시간"))
                Dim f8 As Integer = drVAL(NullToStr(rowDS("BigoOp8")), True)
                ' BigoOp8 values 1 to 6 select entries 0 to 5 of a주문상태, and any other value leaves
                ' columns 33 and 34 untouched.
                If f8 >= 1 And f8 <= 6 Then

                    Grid.Cells(ii, "33").Text = SUBS(a주문상태(f8 - 1), 3, 10000000)
                    ' .중지 
                    If drVAL(Grid.Cells(ii, "33").Text, True) = 13 Then
                        '중지일시 머리 뿌려주자.
                        Grid.Cells(ii, "34").Text = STRT(Grid.Cells(ii, "34").Text, "YYMMDDhhmm ", "")

                    End If

                End If

                rowDS = Nothing

            End If

        Next
        ' An empty grid returns before gd is assigned, so callers must check for "미해당".
        If Grid.RowCount = 0 Then

            z = -1
            F전표집계 = "미해당"
            Exit Function
        End If
        gd = Grid.Table
        F전표집계 = "OK"

    End Function

End Class
