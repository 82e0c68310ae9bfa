' Queries the 매출매입전표 table for VAT-bearing slips of one company, grouped by employee and customer,
' and adds amounts and tax into totals the caller passes ByRef. The query's filters come partly
' from the arguments and partly from form controls such as cb출력조건 and several check boxes, so
' those controls must be set before the search runs. Small event handlers keep the filter check
' boxes in step with typed input. They also mark the search button red when a new search is
' needed, and radio changes re-run the search only while reading is True.
Imports System.Data.OleDb

Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for the radio-button handler: while False, radio changes neither search nor highlight
    ''' the search button.
    ''' </summary>
    Private reading As Boolean
    ''' <summary>
    ''' Dialog shown modally by the employee-select button.
    ''' </summary>
    Private 사원All조회 As GS_Selector

#Region " 데이터 검색 - DB & 그리드 "

    ''' <summary>
    ''' DB에서 데이타 검색
    ''' </summary>
    ''' <param name="_dbconn">DB Connection</param>
    ''' <param name="업체코드">기본 조건 업체코드</param>
    ''' <param name="사원코드">특정사원 코드</param>
    ''' <param name="사원리스트">콤마로 구분된 사원코드(IN구문)</param>
    ''' <param name="거래처코드">특정거래처 코드</param>
    ''' <param name="구분">매출매입 구분</param>
    ''' <param name="매출전계">매출전계</param>
    ''' <param name="매입전계">매입전계</param>
    ''' <param name="사원error">사원에러</param>
    ''' <param name="전표구분">전표구분 조건 추가 여부</param>
    ''' <param name="사원리스트조회여부">사원 리스트 조회 여부</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function 부가세정보검색(
        ByVal _dbconn As OleDb.OleDbConnection,
        ByVal 업체코드 As String,
        ByVal 사원코드 As Integer,
        ByVal 사원리스트 As String,
        ByVal 거래처코드 As String,
        ByVal 구분 As Integer,
        ByRef 매출전계 As Decimal,
        ByRef 매입전계 As Decimal,
        ByRef 사원error As Boolean,
        ByVal 전표구분 As Boolean, ByVal 사원리스트조회여부 As Boolean) As DataTable
        Dim i As Integer
        Dim SqlStr, SqlStr2 As String
        Dim slct_조건, slct_조건2 As String
        Dim 앞코드, 뒤코드 As String
        Dim data부가세, data_sum As DataTable
        Dim Adt As OleDbDataAdapter
        Dim 거래처1 As String
        Dim dr As DataRow

        ' The incoming value of 매입전계 picks the customer filter before the totals are reset below.
        ' When it is zero, output items 3–5 restrict to customer codes '170', '130' or '140'; for
        ' example SelectedIndex 3 gives 3+1=4, which selects '130'. Any nonzero incoming total
        ' skips the filter.
        If 매입전계 = 0 Then
            Select Case cb출력조건.SelectedIndex + 1
                Case 3 : 거래처1 = " and A.거래처코드 = '170' "
                Case 4 : 거래처1 = " and A.거래처코드 = '130' "
                Case 5 : 거래처1 = " and A.거래처코드 = '140' "
                Case Else : 거래처1 = " "
            End Select
        Else
            거래처1 = " "
        End If

        ' In list mode 사원리스트 is inserted as-is inside IN (...), so it must be comma-separated
        ' codes; otherwise the single 사원코드 is compared.
        If 사원리스트조회여부 Then
            slct_조건 = " and A.사원 IN (" & 사원리스트 & ")"
        Else
            slct_조건 = " and A.사원=" & 사원코드
        End If

        앞코드 = SUBS(업체코드, 1, 10)
        뒤코드 = SUBS(업체코드, 12, 10)

        ' Per group, amount is 금액 + 할증금 − DC금액 with nulls as 0, e.g. 10000 + 500 − 1000 = 9500;
        ' 부가세 sums 세액 the same way.
        SqlStr2 = "A.거래처코드, A.사원, sum((nvl(A.금액, 0) + nvl(A.할증금, 0) - nvl(A.DC금액, 0))) AS 매출금액, SUM(nvl(A.세액,0)) AS 부가세 "

        ' -1 drops any 구분 filter, -3 adds a single-customer condition on 거래처코드, and values other
        ' than -1, -2 and -3 filter A.구분 to the given value.
        Select Case 구분
            Case -3
                SqlStr = " select  " & SqlStr2 &
                         "   from 매출매입전표 A  where A.업체코드 = '" & 업체코드 &
                         "" & 앞코드 &
                         "" & 뒤코드 &
                         "" & slct_조건 &
                         " and A.거래처코드='" & 거래처코드 &
                         "' " & 거래처1
            Case -2
                SqlStr = " select  " & SqlStr2 &
                         "   from 매출매입전표 A  where A.업체코드 = '" & 업체코드 &
                         "" & 앞코드 &
                         "" & 뒤코드 &
                         "" & slct_조건 & 거래처1
            Case -1
                SqlStr = " select  " & SqlStr2 &
                         "   from 매출매입전표 A  where A.업체코드 = '" & 업체코드 &
                         "' " & slct_조건 & 거래처1
            Case Else
                SqlStr = " select  " & SqlStr2 &
                         "   from 매출매입전표 A  where A.업체코드 = '" & 업체코드 &
                         "' " & slct_조건 &
                         " AND A.구분 = " & 구분 & 거래처1
        End Select

        If 전표구분 Then
            SqlStr = SqlStr & ""
        End If

        ' Every branch gets the 부가세적용 condition and the config fragment, then groups by employee
        ' and customer, so each row is one employee/customer pair.
        SqlStr = SqlStr & " and (A.부가세적용) " & config.x전자계산서무효SQL & " group by  A.사원, A.거래처코드 "

        Adt = New OleDbDataAdapter(SqlStr, _dbconn)
        data부가세 = New DataTable
        Adt.Fill(data부가세)

        매출전계 = 0
        매입전계 = 0

        ' Both totals were reset just above, so an empty result leaves them at 0. 매출전계 sums 매출금액
        ' and 매입전계 sums the tax column 부가세.
        If data부가세.Rows.Count > 0 Then
            For i = 0 To data부가세.Rows.Count - 1
                dr = data부가세.Rows(i)
                매출전계 += NullToNum(dr("매출금액"))
                매입전계 += NullToNum(dr("부가세"))
                dr = Nothing
            Next
        End If

        '카드장부 포함시 카드 전표 금액도 집계
        If ck카드장부포함.Checked And (ck품목별합산처리.Checked = False And ck미발행체크.Checked And ck사원별집계.Checked = False) Then
            ' All three cases produce the same condition: slips with no invoice issued ('N') and a
            ' card number present.
            Select Case cb출력조건.SelectedIndex + 1
                Case 3 : 거래처1 = " and A.계산서발행여부 = 'N' " &
                                " and A.신용카드번호 is not NULL "
                Case 4, 5 : 거래처1 = " and A.계산서발행여부 = 'N' " &
                                " and A.신용카드번호 is not NULL "
                Case Else : 거래처1 = " and A.계산서발행여부 = 'N' " &
                               " and A.신용카드번호 is not NULL "
            End Select

            SqlStr2 = "A.거래처코드, A.사원, sum((nvl(A.금액, 0) + nvl(A.할증금, 0) - nvl(A.DC금액, 0))) AS 매출금액, SUM(nvl(A.세액,0)) AS 부가세 "

            If 사원리스트조회여부 Then
                slct_조건2 = " and A.사원 IN (" & 사원리스트 & ")"
            Else
                slct_조건2 = " and A.사원=" & 사원코드
            End If

            ' Same 구분 choice as the first query, with the card condition in place of the customer
            ' filter.
            Select Case 구분
                Case -3
                    SqlStr = " select  " & SqlStr2 &
                             "" & 앞코드 &
                             "" & 뒤코드 &
                             "" & slct_조건2 & 거래처1
                Case -2
                    SqlStr = " select  " & SqlStr2 &
                             "" & 앞코드 &
                             "" & 뒤코드 &
                             "" & slct_조건2 & 거래처1
                Case -1
                    SqlStr = " select  " & SqlStr2 &
                             "   from 매출매입전표 A  where A.업체코드 = '" & 업체코드 &
                             "' " & slct_조건2 & 거래처1
                Case Else
                    SqlStr = " select  " & SqlStr2 &
                             "   from 매출매입전표 A  where A.업체코드 = '" & 업체코드 &
                             "' " & slct_조건2 &
                             " AND A.구분 = " & 구분 & 거래처1
            End Select

            data_sum = New DataTable

            ' When the fill is skipped, data_sum stays an empty table, so the loop below adds
            ' nothing.
            If 사원리스트조회여부 = False OrElse 사원리스트.Trim().Length > 0 Then
                '사원 리스트 조회시 선택된 사원이 없으면 Sql 실행하면 에러 발생
                Adt = New OleDbDataAdapter(SqlStr, _dbconn)
                Adt.Fill(data_sum)
            End If

            ' Card rows only change the ByRef totals: output items 1–2 add amount and tax, items
            ' 3–5 add the amount only, and other items add nothing. 사원error becomes True once any
            ' card row exists and is never reset here.
            For i = 0 To data_sum.Rows.Count - 1
                사원error = True
                Dim drd As DataRow = data_sum.Rows(i)
                Select Case cb출력조건.SelectedIndex + 1
                    Case 1, 2

                        매출전계 = 매출전계 + NullToNum(drd("매출금액"))
                        매입전계 = 매입전계 + NullToNum(drd("부가세"))
                    Case 3
                        매출전계 = 매출전계 + NullToNum(drd("매출금액"))

                    Case 4, 5
                        매출전계 = 매출전계 + NullToNum(drd("매출금액"))

                End Select
                drd = Nothing
            Next
        End If

        ' The returned table holds only the first query's rows; card-slip amounts appear only in
        ' the totals.
        Return data부가세
    End Function

#End Region

#Region " 기본폼 및 컨트롤 이벤트 "

    ''' <summary>
    ''' 거래처코드 입력시 특정거래처 자동 체크
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tb거래처_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb거래처.TextChanged
        ' Typing a customer code turns the specific-customer filter on; clearing the box does not
        ' turn it off.
        If ck특정거래처.Checked = False Then
            ck특정거래처.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' 사원코드 입력시 특정사원 자동 체크
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tb사원_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb사원.TextChanged
        ' Typing an employee code turns the specific-employee filter on; clearing the box does not
        ' turn it off.
        If ck특정사원.Checked = False Then
            ck특정사원.Checked = True
        End If
    End Sub


    ''' <summary>
    ''' 사원 선택 버튼 클릭시 사원 리스트 출력
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bt복수거래처사원검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt복수거래처사원검색.Click
        사원All조회.ShowDialog()

        '검색 버튼 강조.
        bt검색.BackColor = Color.Red
        bt검색.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' 라디오 버튼 클릭시 검색 버튼 강조 및 자동조회 선택시 자동 조회
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rd거래코드_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd거래코드.CheckedChanged, rd사업번호.CheckedChanged, rd관리코드.CheckedChanged
        ' Three radio buttons share this handler, so a change to any of them takes the same path.
        If reading = False Then Exit Sub

        ' With auto-search on, the search handler is called directly with placeholder sender and
        ' args.
        If ck자동검색.Checked Then
            '자동 조회중이면 조회 실행
            bt검색_Click(New Object, New EventArgs)
        Else
            '검색 버튼 강조.
            bt검색.BackColor = Color.Red
            bt검색.ForeColor = Color.White
        End If
    End Sub


#End Region

End Class
