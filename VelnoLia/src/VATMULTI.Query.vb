Imports System.Data.OleDb

#Region "부가세"
Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "


#End Region

#Region "기말상태"
    ''' <summary>
    ''' Runs the period query and returns its rows. Rows are grouped per voucher and partner, and
    ''' signed sums are taken: a row whose 부호 is '-' subtracts, so a '+' row with 금액합 500 and a '-'
    ''' row with 200 give 300. c_tecs is always replaced by a new table, which is filled only when
    ''' the card-ledger checkbox combination holds; otherwise it stays empty with no columns.
    ''' </summary>
    Private Function F기간자료읽기(ByVal a As OleDbConnection, ByRef c_tecs As DataTable) As DataTable
        Dim d04 As String = DTOC4(dt1.Value, False)
        Dim d05 As String = DTOC4(dt2.Value, False)
        Dim a_hdr As String = DTOC4(dt1.Value, False) + "-" + DTOC4(dt2.Value, False)

        Dim tITh As String = "일자, 전표번호, 내수출자료구분, 거래처코드, 거래처명," & _
            " 거래처번호, 대표자명, 거래처주소," & _
            " 전사여부, 국세청전사번호, 거래소재지, 적요," & _
            " Sum(iif(부호='+',금액합,-금액합)) as 금액합," & _
            " Sum(iif(부호='+',부가세합,-부가세합)) as 부가세합," & _
            " Sum(iif(부호='+',매수,-매수)) as 매수 ," & _
            " 첨부파일," & _
            " 외국환거래번호 "

        Dim sql As String

        ' Every row carries the same 거래년월 text, built from both picker dates, so each grouped row
        ' shows the whole period it came from.
        sql = "select " & tITh & _
              ", '" & a_hdr & "' as 거래년월" & _
              " from 전표계산서매입매출전송내역" & _
              " where (( 일자 between #" & d04 & "# And #" & d05 & "#"
        ' config.x전자계산서무효SQL is placed right after the date range, inside the outer parentheses.
        ' Its text therefore has to read as a continuation of that condition.
        sql = sql & " )" & config.x전자계산서무효SQL & ")" & _
              " Group By 일자, 전표번호, 내수출자료구분, 거래처코드, 거래처명," & _
              " 거래처번호, 대표자명, 거래처주소," & _
              " 전사여부, 국세청전사번호, 거래소재지, 적요," & _
              " 첨부파일, 외국환거래번호" & _
              " order by 일자, 전표번호"
        Dim adt As New OleDbDataAdapter(sql, a)
        Dim c_sheet As New DataTable
        adt.Fill(c_sheet)
        c_tecs = New DataTable
        ' This four-checkbox test is repeated in F공급가세액합계. Card rows are fetched and later added only
        ' when both tests agree.
        If ck카드장부포함.Checked = True And _
             ck품목별합산처리.Checked = False And _
             ck미발행체크.Checked = True And _
             ck사원별집계.Checked = False Then
            tITh = "일자, 전표번호," & _
                " 거래처번호, 주민등록번호, 거래처명, 적요," & _
                " 공급가액, 부가세액, 합계금액," & _
                " 신용카드번호, 유효기간, 카드거래구분"
            ' Card rows are not grouped or signed. Only rows with 매출매입 '1', 거래구분 '0' and 과세구분 '1'
            ' or '5' are taken.
            sql = "select " & tITh & _
                " from 전표계산서매입매출전송내역" & _
                " where 매출매입 = '1'" & _
                " And 거래구분 = '0'" & _
                " And (과세구분 = '1' Or" & _
                " 과세구분 = '5')" & _
                " And (( 일자 between #" & d04 & "# And #" & d05 & "# ))"
            adt = New OleDbDataAdapter(sql, a)
            adt.Fill(c_tecs)
        End If
        Return c_sheet
    End Function

    ''' <summary>
    ''' Filters aa by batch, partner and tax status, and returns rr as the supply total and kp as
    ''' the VAT total. When the card condition holds, matching rows of bb are added to those totals.
    ''' kp is also an input: a non-zero value on entry forces the non-zero VAT filter.
    ''' </summary>
    Private Function F공급가세액합계(ByVal aa As DataTable, _
                          ByVal bb As DataTable,
                          ByVal a_str As String, ByVal an As Integer, ByVal a_cst As String, ByVal a_sname As String,
                          ByVal sort_order As Integer, ByRef rr As Decimal, ByRef kp As Decimal, ByRef is_rec As Boolean,
                          ByVal sam As Boolean, ByVal asl As Boolean, ByVal asnm As String, ByVal bsam As Boolean) As DataTable

        Dim t_msg, msg1 As String
        Dim rdc1, rdc2, acomp, bcomp As String
        Dim dcr As DataRowView
        Dim idx As Integer
        Dim i_temp As Decimal

        i_temp = kp
        If i_temp = 0 Then
            ' SelectedIndex is shifted to a 1-based option. No selection gives 0 and falls to Case
            ' Else, which applies no VAT filter.
            Select Case cb출력조건.SelectedIndex + 1
                Case 3
                    msg1 = " and (부가세액 <> 0) "
                Case 4
                    msg1 = " and (부가세액 = 0)"
                Case 5
                    msg1 = " and (과세구분 = '2' or 부가세액 = 0) "
                Case Else
                    msg1 = " "
            End Select
        Else
            ' Any non-zero kp on entry overrides the chosen output option.
            msg1 = " AND 부가세액 <> 0"

        End If
        ' asl takes precedence over bsam. When neither is set, rows are matched on 전사여부 equal to
        ' an.
        If asl Then
            acomp = " (거래처명 Like '%" + a_cst + "%')"
        ElseIf bsam Then
            acomp = " (거래처명 Like '%" + asnm + "%')"
        Else
            acomp = "전사여부 = " + CType(an, String)
        End If


        ' The two date bounds are cut from a_str by position. Only the -3 and -2 cases use them.
        rdc1 = SUBS(a_str, 1, 10)
        rdc2 = SUBS(a_str, 12, 10)


        ' -3 is the -2 filter plus a 적요 match on a_sname. -1 compares 전사여부 with a_str. Any other
        ' value is used as the 홈택스전송 code.
        Select Case sort_order
            Case -3
                t_msg = "국세청전사번호 = '" + a_str + "'" + " and 일자 >= #" + rdc1 + "# and 일자 <= #" + rdc2 + "#" + " and " + acomp + " and 적요 Like '%" + a_sname + "%'" + msg1
            Case -2
                t_msg = "국세청전사번호 = '" + a_str + "'" + " and 일자 >= #" + rdc1 + "# and 일자 <= #" + rdc2 + "#" + " and " + acomp + msg1
            Case -1
                t_msg = "전사여부 = " + a_str + " and " + acomp + msg1
            Case Else
                t_msg = "국세청전사번호 = '" + a_str + "'" + " and " + acomp + " and 홈택스전송 = " + CType(sort_order, String) + msg1
        End Select
        aa.DefaultView.RowFilter = t_msg

        Dim c_new As New DataTable
        ' Both totals are reset only after kp has chosen the filter, so the incoming kp never
        ' reaches the sum.
        rr = 0
        kp = 0
        ' The totals cover every filtered row, but the returned table gets a single row copied
        ' from the first match. When nothing matches, the table is returned with no columns or
        ' rows.
        If aa.DefaultView.Count > 0 Then
            For idx = 0 To aa.DefaultView.Count - 1
                dcr = aa.DefaultView.Item(idx)
                rr += NullToNum(dcr("공급가액"))
                kp += NullToNum(dcr("부가세액"))
            Next
            dcr = aa.DefaultView.Item(0)
            Dim dct As DataColumn
            dct = New DataColumn
            dct.DataType = System.Type.GetType("System.Decimal")
            dct.ColumnName = "공급가액"
            c_new.Columns.Add(dct)
            dct = New DataColumn
            dct.DataType = System.Type.GetType("System.Decimal")
            dct.ColumnName = "부가세액"
            c_new.Columns.Add(dct)
            dct = New DataColumn
            dct.DataType = System.Type.GetType("System.String")
            dct.ColumnName = "적요"
            c_new.Columns.Add(dct)

            dct = New DataColumn
            dct.DataType = System.Type.GetType("System.Decimal")
            dct.ColumnName = "존재유무"
            c_new.Columns.Add(dct)

            dct = New DataColumn
            dct.DataType = System.Type.GetType("System.String")
            dct.ColumnName = "첨부파일"
            c_new.Columns.Add(dct)

            dct = New DataColumn
            dct.DataType = System.Type.GetType("System.String")
            dct.ColumnName = "외국환거래번호"
            c_new.Columns.Add(dct)

            Dim crb As DataRow
            crb = c_new.NewRow
            crb("존재유무") = NullToNum(dcr("존재유무"))
            crb("첨부파일") = NullToStr(dcr("첨부파일"))
            crb("공급가액") = NullToNum(dcr("공급가액"))
            crb("적요") = NullToStr(dcr("적요"))
            crb("부가세액") = NullToNum(dcr("부가세액"))
            crb("외국환거래번호") = NullToStr(dcr("외국환거래번호"))
            c_new.Rows.Add(crb)

            dcr = Nothing

        End If

        If ck카드장부포함.Checked = True And
               ck품목별합산처리.Checked = False And
               ck미발행체크.Checked = True And
               ck사원별집계.Checked = False Then
            ' For card rows, options 3 to 5 keep rows with non-zero VAT. The other options keep
            ' zero-VAT rows.
            Select Case cb출력조건.SelectedIndex + 1
                Case 3
                    msg1 = " and 부가세액 <> 0"
                Case 4, 5
                    msg1 = " and 부가세액 <> 0"
                Case Else
                    msg1 = " and 부가세액 = 0"
            End Select
            If asl Then
                bcomp = " (거래처명 Like '%" + a_cst + "%')"
            ElseIf bsam Then
                bcomp = " (거래처명 Like '%" + asnm + "%')"
            Else
                bcomp = "전사여부 = " + CType(an, String)
            End If
            Select Case sort_order
                Case -3
                    t_msg = "일자 >= #" + rdc1 + "# and 일자 <= #" + rdc2 + "#" + " and " + bcomp + msg1
                Case -2
                    t_msg = "일자 >= #" + rdc1 + "# and 일자 <= #" + rdc2 + "#" + " and " + bcomp + msg1
                Case -1
                    t_msg = "일자 = '" + a_str + "'" + " and " + bcomp + msg1
                Case Else
                    t_msg = "일자 = '" + a_str + "'" + " and " + bcomp + " and 홈택스전송 = " + CType(sort_order, String) + msg1
            End Select
            ' bb's view filter is replaced on every call, so each call sees only its own period and batch.
            bb.DefaultView.RowFilter = t_msg
            For idx = 0 To bb.DefaultView.Count - 1
                ' is_rec is only ever set to True here, and only when at least one card row
                ' passes. The caller's value survives when none do.
                is_rec = True

                dcr = bb.DefaultView.Item(idx)
                ' Take a card row with supply 1000, VAT 100 and total 1100. Options 1 and 2 add
                ' 1000 to rr and 100 to kp. Option 3 adds 1000 to rr only. Options 4 and 5 add
                ' 1100 to rr and leave kp unchanged.
                Select Case cb출력조건.SelectedIndex + 1
                    Case 1, 2
                        rr += NullToNum(dcr("공급가액"))
                        kp += NullToNum(dcr("부가세액"))
                    Case 3
                        rr += NullToNum(dcr("공급가액"))
                    Case 4, 5
                        rr += NullToNum(dcr("합계금액"))

                End Select

            Next
        End If

        ' Card rows change only rr and kp. They never add rows to the returned table.
        Return c_new


    End Function
#End Region


End Class

#End Region
