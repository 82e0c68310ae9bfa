Public Class vb매출집계표ForVip
    ''' <summary>
    ''' Set by CS_환경파일 at load and used by S_화면조회 for every query, so it stays empty if load is cut
    ''' short by the configuration check.
    ''' </summary>
    Dim FConnectionString As String = "" 'MSSQL 연결문자열
    ''' <summary>
    ''' SJ0 to SJ14 hold grid column indexes set to 0 through 14 by S_화면초기화: SJ0 is the group label,
    ''' SJ1 the year label, SJ2 to SJ13 the twelve months and SJ14 the row total.
    ''' </summary>
    Dim SJ0 As Integer
    Dim SJ1 As Integer
    Dim SJ2 As Integer
    Dim SJ3 As Integer
    Dim SJ4 As Integer
    Dim SJ5 As Integer
    Dim SJ6 As Integer
    Dim SJ7 As Integer
    Dim SJ8 As Integer
    Dim SJ9 As Integer
    Dim SJ10 As Integer
    Dim SJ11 As Integer
    Dim SJ12 As Integer
    Dim SJ13 As Integer
    Dim SJ14 As Integer
    ''' <summary>
    ''' EMsg receives the query error, the no-data text or an exception from the fill loop; within
    ''' this class it is only ever assigned.
    ''' </summary>
    Dim EMsg As String = ""
    ''' <summary>
    ''' TBL holds the result of the last query. S_화면조회 replaces it on each search and S_총합 reads it
    ''' afterwards, so S_총합 must not run before a successful query.
    ''' </summary>
    Dim TBL As DataTable
    ''' <summary>
    ''' AL lists the distinct 구분 values, sorted, with "계" appended last. An AL index maps to grid
    ''' row jj*2 and jj*2+1 in comparison mode and to row jj otherwise.
    ''' </summary>
    Dim AL As System.Collections.ArrayList
    Private Sub vb매출집계표ForVip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the drsql setting reads "False", the form closes before the connection string is
        ' built or the grid is laid out.
        If util.cfgRead("drsql", "", "") = "False" Then
            MsgBox("MSSQL 환경설정이 되지않았습니다.")
            Me.Close()
            Exit Sub
        End If
        ' ck전년도비교 starts unchecked, so this assignment raises its CheckedChanged handler and
        ' enables the three option boxes. It comes before S_화면초기화 so the year-label column is laid
        ' out as visible.
        ck전년도비교.Checked = True
        CS_환경파일()
        S_화면초기화()
        S_화면클린()
    End Sub

    Private Sub bt닫기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' S_화면초기화 runs first so the previous result's rows, spans, colours and appended rate rows are
    ''' dropped. It also applies the current ck전년도비교 state to column visibility before S_화면조회 builds
    ''' new rows.
    ''' </summary>
    Private Sub bt조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt조회.Click
        S_화면초기화()
        S_화면조회()
    End Sub

    ''' <summary>
    ''' Reads four configuration values and joins them into FConnectionString. A suffix is added to
    ''' the database name only when the login name has the expected shape.
    ''' </summary>
    Private Sub CS_환경파일()
        Dim str_MyDrName As String = util.cfgRead("mydrname", "", "")
        Dim AppPath As String = util.cfgRead("AppPath", "", "")
        Dim sVbvbMyDrName As String = util.cfgRead("vbvbmydrname", "", "")
        Dim sVbvbPassWd As String = util.cfgRead("vbvbpw", "", "")

        Dim sServerYear As Integer = 0
        ' The suffix is added only when util.drAT returns a positive value and the first part of
        ' str_MyDrName is "dr". A number then taken from str_MyDrName, if above 4, adds "년" and
        ' that number minus 4 to the database name; for example 7 gives "년3".
        If util.drAT("loginedDate", str_MyDrName, False) > 0 Then
            If util.SUBS(str_MyDrName, 1, 2) = "dr" Then
                sServerYear = util.drVAL(util.SUBS(util.drSPLIT(str_MyDrName, "dr", 0, 1000)(0), 3, 10000000), True)
                If sServerYear > 4 Then
                    sVbvbMyDrName = sVbvbMyDrName & "년" & String.Format("{0}", sServerYear - 4)
                End If
            End If

        End If
        ' The parts are joined with ";" in a fixed order, with the password passed through
        ' FEncry.F디코드. SqlConnection parses the result as a connection string, so each configured
        ' part must itself be valid keyword=value text.
        FConnectionString = ";" & str_MyDrName & ";" & AppPath & ";" & sVbvbMyDrName & ";" & FEncry.F디코드(sVbvbPassWd) & ""
    End Sub
    ''' <summary>
    ''' Rebuilds the empty grid: zero rows, 15 columns, header text, column widths, sort and filter
    ''' turned off, and SJ1 hidden when comparison is off. It is called at load and before every
    ''' query.
    ''' </summary>
    Private Sub S_화면초기화()
        'Grid Head 설정
        SJ0 = 0
        SJ1 = 1
        SJ2 = 2
        SJ3 = 3
        SJ4 = 4
        SJ5 = 5
        SJ6 = 6
        SJ7 = 7
        SJ8 = 8
        SJ9 = 9
        SJ10 = 10
        SJ11 = 11
        SJ12 = 12
        SJ13 = 13
        SJ14 = 14

        Dim ii As Integer
        ' The same util.SUBS(dt1.Text, 3, 2) slice is used as the year in S_화면조회 and S_총합, so the
        ' headers and the query stay in step. Every month header SJ2 to SJ13 gets this same text
        ' followed by "년", its month number and "월".
        Dim s년도 As String = util.SUBS(dt1.Text.ToString(), 3, 2)
        '그리드 초기화() 
        Try
            ' Clearing the rows also removes the rate rows that S_총합 appended on the previous
            ' search.
            fp1_Sheet1.RowCount = 0
            fp1_Sheet1.ColumnCount = 15
            ' 멀티헤드 설정
            '전년도, 금년도--------------------------------------------------------------------------------------------------------
            '구분  전  1  2  3  4  5  6  7  8  9  10  11  12  계 
            '
            '---------------------------------------------------------------------------------------------------------------------
            fp1_Sheet1.ColumnHeader.Cells(0, SJ0).Text = "구분" 'SJ0 구분

            fp1_Sheet1.ColumnHeader.Cells(0, SJ1).Text = "전" 'SJ1 전년도

            fp1_Sheet1.ColumnHeader.Cells(0, SJ2).Text = s년도 & "년1월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ3).Text = s년도 & "년2월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ4).Text = s년도 & "년3월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ5).Text = s년도 & "년4월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ6).Text = s년도 & "년5월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ7).Text = s년도 & "년6월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ8).Text = s년도 & "년7월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ9).Text = s년도 & "년8월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ10).Text = s년도 & "년9월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ11).Text = s년도 & "년10월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ12).Text = s년도 & "년11월"
            fp1_Sheet1.ColumnHeader.Cells(0, SJ13).Text = s년도 & "년12월"

            fp1_Sheet1.ColumnHeader.Cells(0, SJ14).Text = "계" 'SJ14 계

        Catch ex As Exception
        End Try
        '그리드 전체 Row 옵션 설정
        fp1.EditMode = False
        ' 그리드 컬럼에 대한 옵션 설정
        For ii = 0 To fp1_Sheet1.ColumnCount - 1
            '구분 , 전년도 제외 나머지 Col Width ,visible,sort,fliter 설정
            If ii = SJ0 Then
                ' Column widths are fixed at 80 for the label column, 60 for the year column and
                ' 100 for each month and the total column.
                fp1.ActiveSheet.SetColumnWidth(ii, 80)
            ElseIf ii = SJ1 Then
                fp1.ActiveSheet.SetColumnWidth(ii, 60)
            Else
                fp1.ActiveSheet.SetColumnWidth(ii, 100)
            End If
            fp1.ActiveSheet.SetColumnAllowAutoSort(ii, False)
            fp1.ActiveSheet.SetColumnAllowFilter(ii, False)
            ' Every column is made visible again first, and SJ1 is then hidden when comparison is
            ' off. Toggling the checkbox therefore changes the grid only on the next S_화면초기화 call.
            fp1.ActiveSheet.SetColumnVisible(ii, True)
            If ck전년도비교.Checked = False Then
                If ii = SJ1 Then fp1.ActiveSheet.SetColumnVisible(ii, False)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The body is empty, so the call from Load has no effect.
    ''' </summary>
    Private Sub S_화면클린()

    End Sub
    ''' <summary>
    ''' Builds one grouped SQL query, loads it into TBL, and collects the 구분 groups into AL. It then
    ''' sizes the grid, typing every cell as text or zero and adding SUM formulas, and finally calls
    ''' S_총합 to write the amounts.
    ''' </summary>
    Private Sub S_화면조회()
        Dim ii As Integer
        Dim sYYYY As Integer = CInt(util.drVAL(util.SUBS(dt1.Text.ToString(), 3, 2), True))
        Dim SQL As String = ""
        Dim s년도목록 As String = "'" & sYYYY
        If ck전년도비교.Checked = True Then
            s년도목록 = s년도목록 & "','" & (sYYYY - 1)
        End If

        ' Rows are grouped by DRUG and GUBUN. Each amount is a conditional SUM over year, divided
        ' by 1000.0, rounded up with CEILING and cast to BIGINT. For example 12,345 becomes 13.
        ' Rows from another year give NULL in the CASE, and SUM skips them.
        SQL = SQL & ComNum.VBLF & "SELECT DRUG as 약품명,GUBUN as 구분"
        ' In this first block, M01 sums C2 of year sYYYY-1, and M02 to M12 sum C2 to C12 of year
        ' sYYYY.
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY - 1 & "' THEN C2 END)/1000.0)as BIGINT) as 년도별M01"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C2 END)/1000.0)as BIGINT) as 년도별M02"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C3 END)/1000.0)as BIGINT) as 년도별M03"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C4 END)/1000.0)as BIGINT) as 년도별M04"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C5 END)/1000.0)as BIGINT) as 년도별M05"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C6 END)/1000.0)as BIGINT) as 년도별M06"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C7 END)/1000.0)as BIGINT) as 년도별M07"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C8 END)/1000.0)as BIGINT) as 년도별M08"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C9 END)/1000.0)as BIGINT) as 년도별M09"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C10 END)/1000.0)as BIGINT) as 년도별M10"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C11 END)/1000.0)as BIGINT) as 년도별M11"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C12 END)/1000.0)as BIGINT) as 년도별M12"
        ' The total is rounded once after adding C2 to C12, not built from the rounded months. Two
        ' months of 1,001 each show as 2 and 2, but the total is 3, since 2,002/1000 is 2.002.
        ' Under SQL arithmetic, a NULL in any of C2 to C12 makes that row's sum NULL.
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C2+C3+C4+C5+C6+C7+C8+C9+C10+C11+C12 END)/1000.0)as BIGINT) as 당년도계"

        ' In this second block, M01 to M11 sum C2 to C12 of year sYYYY, and 전년도계 sums year
        ' sYYYY-1.
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C2 END)/1000.0)as BIGINT) as 년도별M01"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C3 END)/1000.0)as BIGINT) as 년도별M02"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C4 END)/1000.0)as BIGINT) as 년도별M03"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C5 END)/1000.0)as BIGINT) as 년도별M04"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C6 END)/1000.0)as BIGINT) as 년도별M05"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C7 END)/1000.0)as BIGINT) as 년도별M06"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C8 END)/1000.0)as BIGINT) as 년도별M07"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C9 END)/1000.0)as BIGINT) as 년도별M08"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C10 END)/1000.0)as BIGINT) as 년도별M09"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C11 END)/1000.0)as BIGINT) as 년도별M10"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY & "' THEN C12 END)/1000.0)as BIGINT) as 년도별M11"
        SQL = SQL & ComNum.VBLF & ", cast(CEILING(SUM(CASE WHEN year='" & sYYYY - 1 & "' THEN C2+C3+C4+C5+C6+C7+C8+C9+C10+C11+C12 END)/1000.0)as BIGINT) as 전년도계"

        ' The table is named with a fixed database and schema, so the database named in the
        ' connection string does not change where the data comes from.
        SQL = SQL & ComNum.VBLF & "from LORMELIA1.DBO.PHARMACY1 "
        ' The year list is the only filter. Without comparison it holds only the selected year, so
        ' every sYYYY-1 column comes back NULL.
        SQL = SQL & ComNum.VBLF & "where year in (" & s년도목록 & "') "


        SQL = SQL & ComNum.VBLF & "GROUP BY DRUG , GUBUN "


        TBL = New DataTable
        TBL.TableName = "결과"
        ' 조회
        Using conn As New SqlClient.SqlConnection(FConnectionString)
            conn.Open()
            Using cmd As New SqlClient.SqlCommand(SQL, conn)
                Try
                    If conn.State = ConnectionState.Closed Then conn.Open()
                    Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                        TBL.Load(dr)
                    End Using


                Catch ex As Exception
                    ' After a query error the grid keeps the header-only state that S_화면초기화 left.
                    EMsg = ex.Message
                    MsgBox(ex.Message)
                    Exit Sub
                Finally

                End Try
            End Using
            conn.Close()
        End Using
        '-Data Binding
        If TBL.DefaultView.Count = 0 Then
            ' No rows leaves the grid empty in the same way, and S_총합 is not called.
            EMsg = "조회된 자료가 없습니다."
            Exit Sub
        End If

        '리스트 담기
        AL = New System.Collections.ArrayList

        ' ArrayList.Contains compares with Equals, so repeated 구분 strings are added once. Example:
        ' "VIP", "A", "VIP" sorts to "A", "VIP", and "계" is then appended.
        For ii = 0 To TBL.DefaultView.Count - 1
            Dim DR1 As DataRowView = TBL.DefaultView(ii)
            If AL.Contains(DR1("구분")) = False Then
                AL.Add(DR1("구분"))
            End If
            DR1 = Nothing
        Next
        AL.Sort()
        ' "계" is appended after sorting so it is always the last AL entry and thus the bottom row
        ' or row pair, which S_총합 addresses from the end of the grid.
        AL.Add("계")

        '화면에 뿌리기
        Dim jj As Integer
        If ck전년도비교.Checked = True Then
            ' Two rows per AL entry: row 2k is the selected year and row 2k+1 the previous year.
            ' With AL = "A", "VIP", "계", the grid gets 6 rows, and "계" occupies rows 4 and 5, that
            ' is RowCount-2 and RowCount-1.
            fp1_Sheet1.RowCount = AL.Count * 2
            Try
                For ii = 0 To fp1_Sheet1.RowCount - 1
                    For jj = 0 To fp1_Sheet1.ColumnCount - 1

                        If jj = 0 Then
                            If ii Mod 2 = 0 Then
                                ' ii / 2 is floating division in VB, but ii is even here, so the
                                ' index is exact: row 4 gives AL(2).
                                Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), AL(ii / 2), "str")
                                If AL(ii / 2) = "V.V.I.P" Then
                                    Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), AL(ii / 2), "str")
                                End If
                                ' Spans are set only on even rows, so one label covers both year
                                ' rows of its group.
                                fp1.ActiveSheet.Cells(ii, jj).RowSpan = 2
                            End If


                        ElseIf jj = 1 Then
                            If ii Mod 2 = 0 Then
                                ' Both year labels are written while on the even row, for example
                                ' "24년" above "23년", and the odd pass skips column 1.
                                Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), CInt(sYYYY) & "년", "str")
                                Call fpCellType(fp1.ActiveSheet.Cells(ii + 1, jj), CInt(sYYYY - 1) & "년", "str")
                            End If

                        ElseIf jj = fp1_Sheet1.ColumnCount - 1 Then
                            Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), 0, "num")
                            ' The last column gets a row-sum formula in A1 style. GetColName(1) is
                            ' "B" and GetColName(13) is "N", so for ii = 0 it is "=SUM(B1:N1)".
                            Dim rightSTR As String = "=SUM(" & GetColName(1) & (ii + 1) & ":" & GetColName(jj - 1) & (ii + 1) & ")"

                            fp1.ActiveSheet.Cells(ii, jj).Formula = rightSTR
                        Else
                            Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), 0, "num")

                        End If
                    Next
                Next

                ' S_총합 runs inside this Try, so its exceptions end up in EMsg.
                Call S_총합()

            Catch ex As Exception
                EMsg = ex.Message.ToString
                MsgBox(ex.Message)
            End Try
        Else
            ' Without comparison there is one row per AL entry, and "계" is the last row.
            fp1_Sheet1.RowCount = AL.Count

            For ii = 0 To fp1_Sheet1.RowCount - 1
                For jj = 0 To fp1_Sheet1.ColumnCount - 1

                    If jj = 0 Then
                        Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), AL(ii), "str")
                        If AL(ii) = "V.V.I.P" Then
                            Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), AL(ii), "str")
                        End If
                    ElseIf jj = 1 Then
                        Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), CInt(sYYYY) & "년", "str")

                    ElseIf jj = fp1_Sheet1.ColumnCount - 1 Then
                        Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), 0, "num")
                        Dim leftSTR As String = "=SUM(" & GetColName(1) & (ii + 1) & ":" & GetColName(jj - 1) & (ii + 1) & ")"

                        fp1.ActiveSheet.Cells(ii, jj).Formula = leftSTR
                    ElseIf ii = fp1_Sheet1.RowCount - 1 Then
                        Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), 0, "num")
                        Dim leftSTR As String = "=SUM(" & GetColName(jj) & 1 & ":" & GetColName(jj) & ii & ")"

                        fp1.ActiveSheet.Cells(ii, jj).Formula = leftSTR
                    Else
                        Call fpCellType(fp1.ActiveSheet.Cells(ii, jj), 0, "num")
                    End If
                Next
            Next

            ' This call is outside any Try, so exceptions here propagate to the click handler.
            Call S_총합()
        End If
    End Sub

    ''' <summary>
    ''' Walks TBL row by row. For each row it picks a month column from the "약품명,년도" field and
    ''' matches the "약품명,구분" field against AL to find the group's row. It writes the "약품명,이름" value
    ''' there and adds "수량" into the 계 row. With comparison on, it then appends the rate rows and
    ''' finally shades the label column and the bottom rows.
    ''' </summary>
    Private Sub S_총합()
        Dim ii, jj As Integer

        Dim sYYYY As Integer = CInt(util.drVAL(util.SUBS(dt1.Text.ToString(), 3, 2), True))
        Dim aY As Integer
        Dim SUM1, SUM2 As Integer
        Dim COL10 As Integer
        Dim PER As Double
        Dim PERSAVE As Double
        Dim MON1, MON2 As Long
        Dim ACC1, ACC2 As Long
        '월별로 수정사항 뿌리기
        If ck전년도비교.Checked = True Then '전년도 조회시
            For ii = 0 To TBL.DefaultView.Count - 1 '자료에 대한 총 ROWCount

                Dim DR1 As DataRowView = TBL.DefaultView(ii)
                ' The slice plus one gives the grid column: month 1 maps to column 2 (SJ2) and
                ' month 12 to column 13 (SJ13).
                aY = CInt(util.drVAL(util.SUBS(DR1("약품명,년도"), 4, 2), True) + 1) '+1 => col번호로 대입 월

                For jj = 0 To AL.Count - 1 '약품명에 대한 Row-Count
                    If DR1("약품명,구분") = AL(jj) Then
                        ' Rows whose year slice equals sYYYY go to the upper row of the pair and
                        ' add into the upper 계 row, RowCount-2. All other years go to the lower
                        ' row and RowCount-1.
                        If util.drVAL(util.SUBS(DR1("약품명,구분"), 1, 2), True) = sYYYY Then
                            ' The grid cell itself is the accumulator. Its text is read back, 수량
                            ' is added and the result is written again; 120 plus 30 gives 150.
                            ' This relies on S_화면조회 having set every cell to 0 first.
                            SUM1 = CInt(util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 2, aY).Text, True))
                            SUM2 = CInt(util.drVAL(DR1("수량"), True) + SUM1)
                            fpCellType(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 2, aY), SUM2, "num")
                            '수정사항뿌리기
                            fpCellType(fp1.ActiveSheet.Cells(jj * 2, aY), DR1("약품명,이름"), "num")
                        Else
                            SUM1 = CInt(util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, aY).Text, True))
                            SUM2 = CInt(util.drVAL(DR1("수량"), True) + SUM1)
                            fpCellType(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, aY), SUM2, "num")
                            fpCellType(fp1.ActiveSheet.Cells(jj * 2 + 1, aY), DR1("약품명,이름"), "num")

                            ' The check runs when the previous-year row is handled, against
                            ' whatever the upper cell holds at that moment, so TBL row order
                            ' decides what is compared. Red marks a previous-year value above the
                            ' current one; blue covers higher or equal.
                            If ck금액증감체크.Checked = True Then
                                PER = util.drVAL(fp1.ActiveSheet.Cells(jj * 2, aY).Value, True)
                                PERSAVE = util.drVAL(fp1.ActiveSheet.Cells(jj * 2 + 1, aY).Value, True)
                                If PERSAVE > PER Then
                                    fp1.ActiveSheet.Cells(jj * 2, aY).ForeColor = Color.Red
                                Else
                                    fp1.ActiveSheet.Cells(jj * 2, aY).ForeColor = Color.Blue
                                End If
                            Else
                                fp1.ActiveSheet.Cells(jj * 2, aY).ForeColor = Color.Black
                            End If

                        End If
                    End If
                Next
                DR1 = Nothing
            Next

            If ck월대비증감률.Checked = True Then
                ' The appended row makes the 계 pair RowCount-3 and RowCount-2. Each month becomes
                ' (current - previous) / previous: 1,100 against 1,000 gives 0.1, shown as a
                ' percentage. Long / Long with "/" yields Double, so a zero previous value gives
                ' Infinity or NaN, not an exception.
                fp1_Sheet1.RowCount = fp1_Sheet1.RowCount + 1
                For jj = 0 To fp1_Sheet1.ColumnCount - 1
                    If jj = 0 Then
                        ' Spanning two columns covers column 1, which is why the loop skips jj =
                        ' 1.
                        fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, jj).ColumnSpan = 2
                        Call fpCellType(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, jj), "월대비증감률", "str")
                    ElseIf jj <> 1 Then

                        MON1 = CLng(util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 3, jj).Text, True))
                        MON2 = CLng(util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 2, jj).Text, True))
                        Call fpCellType(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, jj), ((MON1 - MON2) / MON2), "per")

                    End If
                Next
            End If

            If ck누계액대비증감률.Checked = True Then
                ' ACC1 and ACC2 run left to right across the columns. Monthly 100 and 80 give 25%
                ' in the first month; adding 200 and 220 next gives 300 against 300, or 0%.
                fp1_Sheet1.RowCount = fp1_Sheet1.RowCount + 1
                ACC1 = 0
                ACC2 = 0
                For jj = 0 To fp1_Sheet1.ColumnCount - 1
                    If jj = 0 Then
                        fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, jj).ColumnSpan = 2
                        Call fpCellType(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, jj), "누적치", "str")
                    ElseIf jj <> 1 Then
                        ' When the monthly rate row was also appended, the 계 pair sits one row
                        ' higher, hence offsets -4 and -3 instead of -3 and -2.
                        If ck월대비증감률.Checked = True Then
                            ACC1 = CLng(ACC1 + util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 4, jj).Text, True))
                            ACC2 = CLng(ACC2 + util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 3, jj).Text, True))
                        Else
                            ACC1 = CLng(ACC1 + util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 3, jj).Text, True))
                            ACC2 = CLng(ACC2 + util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 2, jj).Text, True))
                        End If

                        Call fpCellType(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, jj), ((ACC1 - ACC2) / ACC2), "per")


                    End If
                Next
            End If

        Else '전년도 조회 X시
            ' Without comparison, rows for the selected year are written to row jj. Rows from any
            ' other year are added into the last row.
            For ii = 0 To TBL.DefaultView.Count - 1 '자료에 대한 총 ROWCount

                Dim DR1 As DataRowView = TBL.DefaultView(ii)
                aY = CInt(util.drVAL(util.SUBS(DR1("약품명,년도"), 4, 2), True) + 1) '+1 => col번호로 대입 월

                For jj = 0 To AL.Count - 1 '약품명에 대한 Row-Count
                    If DR1("약품명,구분") = AL(jj) Then
                        If util.drVAL(util.SUBS(DR1("약품명,구분"), 1, 2), True) = sYYYY Then

                            fpCellType(fp1.ActiveSheet.Cells(jj, aY), DR1("약품명,이름"), "num")

                        Else
                            COL10 = CInt(util.drVAL(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, aY).Text, True))
                            SUM1 = CInt(util.drVAL(DR1("수량"), True) + COL10)
                            fpCellType(fp1.ActiveSheet.Cells(fp1_Sheet1.RowCount - 1, aY), SUM1, "num")
                        End If
                    End If
                Next
                DR1 = Nothing
            Next
        End If

        ' Column 0 is shaded on every row. The bottom block is also shaded: the last row, its
        ' partner row when comparing, and one or two more when rate rows were appended. With both
        ' options on, that is RowCount-1 down to RowCount-4.
        For ii = 0 To fp1_Sheet1.RowCount - 1
            For jj = 0 To fp1_Sheet1.ColumnCount - 1
                If jj = 0 Then
                    fp1.ActiveSheet.Cells(ii, 0).BackColor = Color.GhostWhite
                End If

                If ii = fp1_Sheet1.RowCount - 1 Then
                    fp1.ActiveSheet.Cells(ii, jj).BackColor = Color.AliceBlue
                    If ck전년도비교.Checked = True Then
                        fp1.ActiveSheet.Cells(ii - 1, jj).BackColor = Color.AliceBlue

                        If ck누계액대비증감률.Checked = True And ck월대비증감률.Checked = True Then '두개다 체크시
                            fp1.ActiveSheet.Cells(ii - 2, jj).BackColor = Color.AliceBlue
                            fp1.ActiveSheet.Cells(ii - 3, jj).BackColor = Color.AliceBlue
                        ElseIf ck누계액대비증감률.Checked = True Or ck월대비증감률.Checked = True Then '한개만 체크시 
                            fp1.ActiveSheet.Cells(ii - 2, jj).BackColor = Color.AliceBlue
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Turns a zero-based column index into A1 letters by offsetting from 65: 0 is "A" and 13 is
    ''' "N". Above 25 it uses CInt(a/25)-1 and (a Mod 25)-1; for example 30 gives "AE". This grid
    ''' only uses indexes up to 14.
    ''' </summary>
    Private Function GetColName(ByVal a As Integer) As String
        'Pass : a = Array col 번호 Input
        'Return: Str  = Spread Col명 

        Dim res As String = ""

        If a > 25 Then
            Dim n1 As Integer = CInt((a / 25) - 1)
            Dim n2 As Integer = CInt((a Mod 25) - 1)

            res = CStr(Convert.ToChar(n1 + 65)) & CStr(Convert.ToChar(n2 + 65))
        Else
            res = CStr(Convert.ToChar(a + 65))
        End If

        Return res
    End Function
    ''' <summary>
    ''' Disabling leaves each box's Checked value unchanged. S_총합 reads those values only when
    ''' comparison is on, apart from the branch that sets colours.
    ''' </summary>
    Private Sub ck전년도비교_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전년도비교.CheckedChanged
        If ck전년도비교.Checked = True Then
            ck금액증감체크.Enabled = True
            ck누계액대비증감률.Enabled = True
            ck월대비증감률.Enabled = True
        Else
            ck금액증감체크.Enabled = False
            ck누계액대비증감률.Enabled = False
            ck월대비증감률.Enabled = False
        End If
    End Sub
    '체크박스 변경시 
    Private Sub ck월대비증감률_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck월대비증감률.CheckedChanged, ck금액증감체크.CheckedChanged, ck누계액대비증감률.CheckedChanged

    End Sub
    ''' <summary>
    ''' Picks a cell type from the type string, then sets the value, vertical centring and the
    ''' horizontal alignment from center. "C", "r" and "l" are matched case-sensitively, and
    ''' anything else falls back to right for numbers and left for text and checkboxes. It returns
    ''' the same cell it was given.
    ''' </summary>
    Public Function fpCellType(ByRef cell As FarPoint.Win.Spread.Cell, ByVal val As Object, ByVal type As String, Optional ByVal center As String = "", Optional ByVal locked As Boolean = True) As FarPoint.Win.Spread.Cell
        Select Case type
            Case "per" '퍼센트
                Dim dou As New FarPoint.Win.Spread.CellType.PercentCellType
                ' The value passed in is the ratio itself, so 0.1 is displayed as a percentage
                ' with three decimals.
                dou.DecimalPlaces = 3
                dou.DecimalSeparator = "."
                dou.FixedPoint = True
                dou.LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.UseRegional
                dou.MaximumValue = 50000
                dou.MinimumValue = -1000
                dou.NegativeFormat = FarPoint.Win.Spread.CellType.PercentNegativeFormat.UseRegional
                dou.NegativeRed = True
                dou.PercentSign = "%"
                dou.PositiveFormat = CType(1, FarPoint.Win.Spread.CellType.PercentPositiveFormat)
                dou.Separator = ","
                dou.ShowSeparator = True
                dou.SpinButton = True
                dou.SpinDecimalIncrement = 10
                dou.SpinIntegerIncrement = 5
                dou.SpinWrap = True

                cell.Locked = locked
                cell.CellType = dou
                cell.Value = val
                cell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

                If center = "C" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ElseIf center = "r" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                ElseIf center = "l" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                Else
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                End If

            Case "num" '숫자
                Dim num As New FarPoint.Win.Spread.CellType.NumberCellType
                ' Three decimal places are allowed, but FixedPoint is False.
                Dim numdigit As Integer = 3
                num.DecimalPlaces = numdigit
                num.DecimalSeparator = "."
                num.FixedPoint = False
                num.Separator = ","
                num.ShowSeparator = True
                ' Values are limited to ±999,999,999,999.99.
                num.MaximumValue = 999999999999.99
                num.MinimumValue = -999999999999.99

                num.ReadOnly = True
                cell.Locked = locked

                cell.CellType = num
                cell.Value = val
                cell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

                If center = "C" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ElseIf center = "r" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                ElseIf center = "l" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                Else
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                End If

            Case "bit" '체크박스
                ' The checkbox branch never sets Locked, so the locked argument has no effect for
                ' "bit".
                Dim che As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                che.TextTrue = ""
                cell.CellType = che

                cell.Value = val
                cell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

                If center = "C" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ElseIf center = "r" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                ElseIf center = "l" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                Else
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                End If

            Case Else 'Default '문자
                ' Any other type string, including the "str" used throughout this form, gives a
                ' read-only text cell.
                Dim str As New FarPoint.Win.Spread.CellType.TextCellType

                str.ReadOnly = True
                cell.Locked = locked
                cell.CellType = str
                cell.Value = val
                cell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                If center = "C" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ElseIf center = "r" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                ElseIf center = "l" Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                Else
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                End If
        End Select
        Return cell
    End Function
End Class
