' Looks up an item's most recent movement quantity, sale price, purchase price and order price
' from per-year tables, plus a customer's category discount and special prices. Each of the four
' year-walking functions first sets its ByRef outputs to "not found". It then steps back one year
' at a time from MYEAR to svSTARTYEAR, picks a filter from the customer and employee radio buttons
' and the branch condition, and stops at the first year with a non-zero result. Each year is read
' from its own table, named with cYY of that year. The last two functions read a single
' registration row and report through is미등록 whether one exists.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Module ItemUT
    Function F최종이동일(ByVal ParamConn As OleDbConnection, ByRef p최종이동일 As String, ByVal itemcode As Integer, ByVal cust As Integer, ByRef is미등록및ZERO As Boolean, ByVal MYEAR As Integer, ByVal rd거래처 As System.Windows.Forms.RadioButton, ByVal rd사원 As System.Windows.Forms.RadioButton, ByVal cust지점조건 As String) As Decimal
        '사원이고 거래처 지점코드가 있으면 같이 셀렉한다


        Dim qry As String
        Dim qry_comm As String
        Dim qry_comm2 As String
        ' The three 업무구분 codes are written as numbers into the IN list; qry_comm2 is an identical
        ' copy used for the custindex side.
        qry_comm = "업무구분 in (" & CByte(17) & "," & CByte(18) & "," & CByte(26) & ")"
        qry_comm2 = qry_comm

        ' These defaults are what the caller receives when no year qualifies or when MYEAR is
        ' below svSTARTYEAR, in which case the loop runs zero times.
        is미등록및ZERO = True
        p최종이동일 = ""
        F최종이동일 = 0

        Dim SearchYear As Integer
        ' For example, MYEAR 2024 and svSTARTYEAR 2020 query at most five yearly tables, newest
        ' first.
        For SearchYear = MYEAR To svSTARTYEAR Step -1

            ' With the customer button checked and a positive code, rows match on either cust or
            ' custindex.
            If rd거래처.Checked And cust > 0 Then
                qry = "select sum(QTY) as SQTY,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                      & " where ((cust = " & cust & " AND " & qry_comm & "" _
                      & ") or (custindex = " & cust & " AND " & qry_comm2 & "" _
                      & ")) and itemcode =" & itemcode & " having sum(QTY) <> 0"
            Else
                ' With the employee button checked, only the cust column is tested.
                If rd사원.Checked And cust > 0 Then
                    qry = "select sum(QTY) as SQTY,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                          & " where cust = " & cust & " AND " & qry_comm & "" _
                          & " AND itemcode = " & itemcode & " having sum(QTY) <> 0"
                Else
                    ' Without a usable customer code, the branch condition text is inserted both
                    ' after "cust =" and inside "custindex in (...)"; an empty condition searches
                    ' all customers.
                    If cust지점조건.Length > 0 Then
                        qry = _
                  "select sum(QTY) as SQTY,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                  & " where (cust = " & cust지점조건 & " OR custindex in (" & cust지점조건 & ")) AND " & qry_comm & "" _
                  & " and itemcode =" & itemcode & " having sum(QTY) <> 0"
                    Else
                        qry = _
                  "select sum(QTY) as SQTY,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                  & " where " & qry_comm & "" _
                  & " and itemcode =" & itemcode & " having sum(QTY) <> 0"
                    End If
                End If
            End If

            ' A new adapter and table are made for each year; Fill opens the connection itself if
            ' it is closed.
            Dim ta As New OleDbDataAdapter(qry, ParamConn)
            Dim tb As New DataTable
            ta.Fill(tb)

            If tb.Rows.Count > 0 Then
                ' HAVING sum(QTY) <> 0 already drops years with a zero net quantity, so reaching
                ' this check means that year's total is taken as the answer.
                If NullToNum(tb.Rows(0).Item("SQTY")) <> 0 Then
                    is미등록및ZERO = False

                    F최종이동일 = tb.Rows(0).Item("SQTY")
                    p최종이동일 = tb.Rows(0).Item("MDATE")
                    ' The jump ends the function at once, leaving the remaining older years
                    ' unqueried.
                    GoTo RETURN_VALUE
                End If
            End If

        Next

RETURN_VALUE:
    End Function

    ''' <summary>
    ''' Returns the highest sale unit price found in the newest year that has one, together with
    ''' that year's latest date; the two are aggregated separately, so the price need not belong to
    ''' that date.
    ''' </summary>
    Function F최종매출가(ByVal ParamConn As OleDbConnection, ByRef p최종매출일 As String, ByVal itemcode As Integer, ByVal cust As Integer, ByRef is미등록및ZERO As Boolean, ByVal MYEAR As Integer, ByVal rd거래처 As System.Windows.Forms.RadioButton, ByVal rd사원 As System.Windows.Forms.RadioButton, ByVal cust지점조건 As String) As Decimal
        '사원이고 거래처 지점코드가 있으면 같이 셀렉한다
        Dim qry As String

        is미등록및ZERO = True
        p최종매출일 = ""
        F최종매출가 = 0

        Dim SearchYear As Integer
        For SearchYear = MYEAR To svSTARTYEAR Step -1

            If rd거래처.Checked And cust > 0 Then
                qry = "select max(DANGA) as MDANGA,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                      & " where (cust = " & cust & " or custindex=" & cust & ")   and gubun ='" & SGUBUN_SALE _
                      & "' and itemcode =" & itemcode & " order by 일자"
            Else
                If rd사원.Checked And cust > 0 Then
                    qry = "select max(DANGA) as MDANGA,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                          & " where (cust = " & cust & ") " _
                          & " and gubun ='" & SGUBUN_SALE _
                          & "' and itemcode = " & itemcode & " order by 일자"
                Else
                    If cust지점조건.Length > 0 Then
                        ' Unlike the movement lookup, the branch condition here is matched against
                        ' cust only, not against custindex.
                        qry = _
                  "select max(DANGA) as MDANGA,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                  & " where (cust = " & cust지점조건 & ")   and gubun ='" & SGUBUN_SALE _
                  & "' and itemcode =" & itemcode & " order by 일자"
                    Else
                        qry = _
                  "select max(DANGA) as MDANGA,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                  & " where gubun ='" & SGUBUN_SALE _
                  & "' and itemcode =" & itemcode & " order by 일자"
                    End If
                End If
            End If


            Dim ta As New OleDbDataAdapter(qry, ParamConn)
            Dim tb As New DataTable
            ta.Fill(tb)


            ' Without GROUP BY or HAVING, the aggregate returns one row even when nothing matches,
            ' with null values, so the MDANGA test rather than the row count decides whether a
            ' year counts.
            If tb.Rows.Count > 0 Then
                If NullToNum(tb.Rows(0).Item("MDANGA")) <> 0 Then
                    is미등록및ZERO = False

                    F최종매출가 = tb.Rows(0).Item("MDANGA")
                    p최종매출일 = tb.Rows(0).Item("MDATE")
                    GoTo RETURN_VALUE
                End If
            End If

        Next


RETURN_VALUE:

    End Function

    ''' <summary>
    ''' Works like the sale-price lookup but filters on SGUBUN_BUY rows.
    ''' </summary>
    Function F최종매입가(ByVal ParamConn As OleDbConnection, ByRef p최종매입일 As String, ByVal itemcode As Integer, ByVal cust As Integer, ByRef is미등록및ZERO As Boolean, ByVal MYEAR As Integer, ByVal rd거래처 As System.Windows.Forms.RadioButton, ByVal rd사원 As System.Windows.Forms.RadioButton, ByVal cust지점조건 As String) As Decimal
        '사원이고 거래처 지점코드가 있으면 같이 셀렉한다
        Dim qry As String

        is미등록및ZERO = True
        p최종매입일 = ""
        F최종매입가 = 0

        Dim SearchYear As Integer
        For SearchYear = MYEAR To svSTARTYEAR Step -1

            If rd거래처.Checked And cust > 0 Then
                qry = "select max(DANGA) as MDANGA,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                      & " where (cust = " & cust & " or custindex=" & cust & ")   and gubun ='" & SGUBUN_BUY _
                      & "' and itemcode =" & itemcode & " order by 일자"

            Else
                If rd사원.Checked And cust > 0 Then
                    qry = "select max(DANGA) as MDANGA,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                          & " where (cust = " & cust & ")  and gubun ='" & SGUBUN_BUY _
                          & "' and itemcode = " & itemcode & " order by 일자"
                Else
                    If cust지점조건.Length > 0 Then
                        qry = _
                  "select max(DANGA) as MDANGA,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                  & " where (cust = " & cust지점조건 & ")   and gubun ='" & SGUBUN_BUY _
                  & "' and itemcode =" & itemcode & " order by 일자"

                    Else
                        qry = _
                  "select max(DANGA) as MDANGA,max(일자) as MDATE from SALEDCO" & cYY(SearchYear) & "" _
                  & " where gubun ='" & SGUBUN_BUY _
                  & "' and itemcode =" & itemcode & " order by 일자"

                    End If
                End If
            End If

            Dim ta As New OleDbDataAdapter(qry, ParamConn)
            Dim tb As New DataTable
            ta.Fill(tb)

            If tb.Rows.Count > 0 Then
                If NullToNum(tb.Rows(0).Item("MDANGA")) <> 0 Then
                    is미등록및ZERO = False

                    F최종매입가 = tb.Rows(0).Item("MDANGA")
                    p최종매입일 = tb.Rows(0).Item("MDATE")
                    GoTo RETURN_VALUE
                End If
            End If

        Next

RETURN_VALUE:

    End Function
    ''' <summary>
    ''' Reads the yearly juntb tables, using gubun 13 when is발주 is set and 21 otherwise. It has no
    ''' branch condition, and the customer and employee buttons produce the same cust-only filter.
    ''' </summary>
    Function F최종발수주가(ByVal ParamConn As OleDbConnection, ByVal is발주 As Boolean, ByRef p최종발수주일 As String, ByVal itemcode As Integer, ByVal cust As Integer, ByRef is미등록및ZERO As Boolean, ByVal MYEAR As Integer, ByVal rd거래처 As System.Windows.Forms.RadioButton, ByVal rd사원 As System.Windows.Forms.RadioButton) As Decimal
        '사원이고 거래처 지점코드가 있으면 같이 셀렉한다
        Dim qry As String
        Dim searchgubun As Integer
        is미등록및ZERO = True
        p최종발수주일 = ""
        F최종발수주가 = 0

        If is발주 Then
            searchgubun = 13
        Else
            searchgubun = 21
        End If

        Dim SearchYear As Integer
        For SearchYear = MYEAR To svSTARTYEAR Step -1
            If rd거래처.Checked And cust > 0 Then
                qry = "select max(danga) as MDANGA,max(일자) as MDATE from juntb" & cYY(SearchYear) & "" _
                      & " where (cust = " & cust & ")   and gubun =" & searchgubun _
                      & " and itemcode = " & itemcode & " order by 일자"
            Else
                If rd사원.Checked And cust > 0 Then
                    qry = "select max(danga) as MDANGA,max(일자) as MDATE from juntb" & cYY(SearchYear) & "" _
                          & " where (cust = " & cust & ") " _
                          & " and gubun =" & searchgubun _
                          & " and itemcode = " & itemcode & " order by 일자"
                Else
                    qry = "select max(danga) as MDANGA,max(일자) as MDATE from juntb" & cYY(SearchYear) & "" _
                          & " where gubun =" & searchgubun _
                          & " and itemcode = " & itemcode & " order by 일자"
                End If
            End If

            Dim ta As New OleDbDataAdapter(qry, ParamConn)
            Dim tb As New DataTable
            ta.Fill(tb)

            If tb.Rows.Count > 0 Then
                If NullToNum(tb.Rows(0).Item("MDANGA")) <> 0 Then
                    is미등록및ZERO = False

                    F최종발수주가 = tb.Rows(0).Item("MDANGA")
                    p최종발수주일 = tb.Rows(0).Item("MDATE")
                    GoTo RETURN_VALUE
                End If
            End If
        Next

RETURN_VALUE:
    End Function

    ''' <summary>
    ''' Reads the MYDAERATIO of the first matching row for the customer and part code; it returns 0
    ''' with is미등록 True when no row exists.
    ''' </summary>
    Function P대분류특별할인(ByVal ParamConn As OleDbConnection, ByVal partcode As Integer, ByVal cust As Integer, ByRef is미등록 As Boolean) As Decimal
        Dim qry As String
        Dim BOARRY() As Decimal
        ReDim BOARRY(1)
        BOARRY(0) = 0 : BOARRY(1) = 0

        qry = "select MYDAERATIO from buguntb where cust = " & cust & " and partcode=" & partcode & " order by partcode"
        Dim ta As New OleDbDataAdapter(qry, ParamConn)
        Dim tb As New DataTable
        ta.Fill(tb)

        If tb.Rows.Count > 0 Then
            is미등록 = False
            P대분류특별할인 = tb.Rows(0).Item("MYDAERATIO")
        Else
            is미등록 = True
            P대분류특별할인 = 0
        End If

    End Function
    ''' <summary>
    ''' Returns a two-element array of DANGA and DANGA2 from the first matching row; both stay 0 and
    ''' is미등록 is True when the customer has no entry for the item.
    ''' </summary>
    Function P특별단가(ByVal ParamConn As OleDbConnection, ByVal itemcode As Integer, ByVal cust As Integer, ByRef is미등록 As Boolean) As Decimal()
        Dim qry As String
        Dim BOARRY() As Decimal
        ReDim BOARRY(1)
        BOARRY(0) = 0 : BOARRY(1) = 0

        qry = "select DANGA,DANGA2 from danga where itemcode = " & itemcode & " and cust=" & cust & " order by itemcode"
        Dim ta As New OleDbDataAdapter(qry, ParamConn)
        Dim tb As New DataTable
        ta.Fill(tb)

        If tb.Rows.Count > 0 Then
            BOARRY(0) = tb.Rows(0).Item("DANGA")
            BOARRY(1) = tb.Rows(0).Item("DANGA2")
            is미등록 = False
        Else
            is미등록 = True
        End If

        P특별단가 = BOARRY

    End Function

End Module
