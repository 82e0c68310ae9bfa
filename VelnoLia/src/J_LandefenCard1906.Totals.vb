' Counts and sums the records that fall in the dt1 to dt2 date range and shows the results in the
' total labels, then checks whether the stored version allows this form to run. rb여신 picks the
' source: 매출내역 is filtered by date text built into the SQL, while 상환관리 is filtered by positional
' parameters. zqv widens the date filter in both modes, and zry fixes the required 종무여부. Every
' fetched row is added to the overall total and then to exactly one of two buckets, with a third
' total counted separately.
Imports CodeStd

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only; nothing is written back to the database, although a command builder is attached
    ''' to each adapter.
    ''' </summary>
    Private Sub zwv()

        '종무 대 상 건 검 색 및 집 계

        Dim da As New OleDb.OleDbDataAdapter
        Dim daCB As OleDb.OleDbCommandBuilder
        Dim CN As New OleDb.OleDbConnection(ConnStr)
        Dim DT As System.Data.DataTable

        Dim SQL As String
        Dim SqlWhere As String
        Dim SqlField As String

        Dim nAmt As Decimal
        Dim sDateA As String
        Dim sDateB As String
        Dim nAmt_S As Decimal
        Dim nAmt_A As Decimal
        Dim nAmt_C As Decimal
        Dim nAmt_F As Decimal

        Dim nCnt_S As Decimal
        Dim nCnt_C As Decimal
        Dim nCnt_A As Decimal
        Dim nCnt_B As Decimal

        nCnt_S = 0
        nCnt_C = 0
        nCnt_A = 0
        nCnt_B = 0

        nAmt = 0
        nAmt_S = 0
        nAmt_A = 0
        nAmt_C = 0
        nAmt_F = 0

        If rb여신.Checked = True Then
            ' In this mode the dates become text with J_DTOC's flag False and are placed straight
            ' into the SQL.
            sDateA = J_DTOC(dt1.Value, False, 0)         '--->日付REG文字列変換
            sDateB = J_DTOC(dt2.Value, False, 0)         '--->日付REG文字列変換

            ' Choosing "종무일자" in the combo filters on CardEnd_Day, and any other choice filters on
            ' 종무일자.
            If cb일자기준.Text = "종무일자" Then
                SqlField = "CardEnd_Day   "
            Else
                SqlField = "종무일자 "
            End If

            ' "ALL" also takes every row dated up to the end date, "" keeps only the range, and
            ' any other zqv also takes rows equal to it (applied on or before the end date) or
            ' later than it.
            If zqv = "ALL" Then
                SqlWhere = "AND ((" & SqlField & " BETWEEN '" & sDateA & "' AND '" & sDateB & "') " &
                "OR (" & SqlField & " <= '" & sDateB & "'))"
            Else
                If zqv = "" Then
                    SqlWhere = "AND " & SqlField & " BETWEEN '" & sDateA & "' AND '" & sDateB & "' "
                Else
                    ' Single quotes in zqv are doubled so that the value cannot close its SQL
                    ' literal.
                    Dim sZqv As String = Replace(zqv, "'", "''")
                    SqlWhere = "AND ((" & SqlField & " BETWEEN '" & sDateA & "' AND '" & sDateB & "') " &
                    "OR (" & SqlField & " = '" & sZqv & "' AND 신청일자 <= '" & sDateB & "') " &
                    "OR (" & SqlField & " > '" & sZqv & "'))"
                End If
            End If

            SQL = _
            "/* Control *************/    " & vbLf & _
            "SELECT 매출일자         " & vbLf & _
            "      ,사업자번호       " & vbLf & _
            "      ,사업자명칭       " & vbLf & _
            "      ,업종_대          " & vbLf & _
            "      ,업종_중          " & vbLf & _
            "      ,정산금액         " & vbLf & _
            "      ,종무금액         " & vbLf & _
            "      ,업종_소          " & vbLf & _
            "      ,매입사업자번호   " & vbLf & _
            "      ,매입사업자명     " & vbLf & _
            "      ,신청일자         " & vbLf & _
            "      ,종무일자         " & vbLf & _
            "      ,정산금구분       " & vbLf & _
            "      ,종무여부         " & vbLf & _
            "FROM 매출내역           " & vbLf & _
            "WHERE 정산금구분 = '' " & SqlWhere & " " & vbLf & _
            "AND   매출구분   = '' " & " " & vbLf & _
            "AND   금액구분   = '0' " & " " & vbLf & _
            "AND   종무여부   = '" & zry & "' " & vbLf & _
            "AND   매출카드명 = ? "

            da = New OleDb.OleDbDataAdapter(SQL, CN)
            ' The card name is the part of the combo text that util.After returns for a space, and
            ' it is passed as the only parameter.
            da.SelectCommand.Parameters.AddWithValue("@Card", util.After(cb카드명.Text, " "))
            daCB = New OleDb.OleDbCommandBuilder(da)

            DT = New DataTable

            da.Fill(DT)

            If DT.DefaultView.Count > 0 Then
                For Each row As DataRowView In DT.DefaultView
                    nAmt = NullToNum(row("종무금액"))

                    nAmt_A = nAmt_A + nAmt
                    nCnt_A = nCnt_A + 1

                    ' NullToNum turns null into 0, so a row with no 신청일자 and 종무여부 0 counts toward
                    ' the S totals.
                    If NullToNum(row("신청일자")) <= 0 And NullToNum(row("종무여부")) = 0 Then
                        nAmt_S = nAmt_S + nAmt
                        nCnt_S = nCnt_S + 1
                    End If

                    ' A negative amount with 종무여부 0 is counted as a cancellation by its absolute
                    ' value, and every other row goes to the C totals. For example, amounts 100
                    ' and -30, both with 종무여부 0, give A=70 from 2 rows, F=30 from 1 row and C=100
                    ' from 1 row.
                    If nAmt < 0 And NullToNum(row("종무여부")) = 0 Then
                        nAmt_F = nAmt_F + Math.Abs(nAmt)
                        nCnt_B = nCnt_B + 1
                    Else
                        nAmt_C = nAmt_C + nAmt
                        nCnt_C = nCnt_C + 1
                    End If
                Next row
            End If
        Else
            ' This mode calls J_DTOC with the flag True, and the results are passed as parameters
            ' rather than joined into the SQL.
            sDateA = J_DTOC(dt1.Value, True, 0)   '--->日付REG文字列変換
            sDateB = J_DTOC(dt2.Value, True, 0)   '--->日付REG文字列変換

            SqlField = util.After(cb카드명.Text, " ")

            If zqv = "ALL" Then
                SqlWhere = "AND ((종무일자 BETWEEN ? AND ?) " &
                "OR (신청일자 <= ? AND 종무일자 = '')) "
            ElseIf zqv = "" Then
                SqlWhere = "AND 종무일자 BETWEEN ? AND ? "
            Else
                SqlWhere = "AND ((신청일자 BETWEEN ? AND ?) " &
                "OR (종무일자 = ? AND 신청일자 <= ?) " &
                "OR (종무일자 > ?)) "
            End If

            SQL = _
               "/* Control *************/    " & vbLf & _
               "SELECT ''            AS ALIAS " & vbLf & _
               "      ,신청금액      AS 금액  " & vbLf & _
               "      ,신청일자      AS 상환예정일  " & vbLf & _
               "      ,종무일자      AS 종료일  " & vbLf & _
               "      ,종무여부      AS 종료여부  " & vbLf & _
               "FROM 상환관리         " & vbLf & _
               "WHERE 신청금액          BETWEEN '0' AND '999999999999999999999' " & vbLf & _
               SqlWhere & vbLf & _
               "AND   종무여부 = ? " & vbLf & _
               "/* 조건 */       " & vbLf & _
               "AND   금융기관 = ? " & vbLf & _
               "ORDER BY 종무여부 ASC, 종무일자 ASC "

            da = New OleDb.OleDbDataAdapter(SQL, CN)
            ' OleDb binds ? markers by position and ignores the names, so each AddWithValue must
            ' follow the order of the markers in SqlWhere, then 종무여부 and then 금융기관.
            With da.SelectCommand.Parameters
                If zqv = "ALL" Then
                    .AddWithValue("@DateA", sDateA)
                    .AddWithValue("@DateB", sDateB)
                    .AddWithValue("@DateB2", sDateB)
                ElseIf zqv = "" Then
                    .AddWithValue("@DateA", sDateA)
                    .AddWithValue("@DateB", sDateB)
                Else
                    .AddWithValue("@DateA", sDateA)
                    .AddWithValue("@DateB", sDateB)
                    .AddWithValue("@Zqv", zqv)
                    .AddWithValue("@DateB2", sDateB)
                    .AddWithValue("@Zqv2", zqv)
                End If
                .AddWithValue("@Zry", zry.ToString())
                ' SqlField holds the card name here, and it matches 금융기관.
                .AddWithValue("@Field", SqlField)
            End With
            daCB = New OleDb.OleDbCommandBuilder(da)

            DT = New DataTable

            da.Fill(DT)

            If DT.DefaultView.Count > 0 Then
                For Each row As DataRowView In DT.DefaultView
                    nAmt = NullToNum(row("금액"))
                    nAmt_A = nAmt_A + nAmt
                    nCnt_A = nCnt_A + 1

                    If NullToNum(row("상환예정일")) <= 0 And NullToNum(row("종료일")) = 0 Then
                        nAmt_S = nAmt_S + nAmt
                        nCnt_S = nCnt_S + 1
                    End If
                    ' Here a cancellation is decided by 종료여부 "Y" with an empty end date, and its
                    ' amount is added with its sign unchanged.
                    If NullToStr(row("종료여부")) = "Y" And NullToNum(row("종료일")) = 0 Then
                        nAmt_F = nAmt_F + nAmt
                        nCnt_B = nCnt_B + 1
                    Else
                        nAmt_C = nAmt_C + nAmt
                        nCnt_C = nCnt_C + 1
                    End If
                Next row
            End If
        End If

        ' Every total is shown with thousands separators and then trimmed.
        lb총금액.Text = TRA(nAmt_A, "#,##0", "", -1, -1).Trim
        lb총_건수.Text = TRA(nCnt_A, "#,##0", "", -1, -1).Trim

        lb총매입금액.Text = TRA(nAmt_C, "#,##0", "", -1, -1).Trim
        lb총매입_건수.Text = TRA(nCnt_C, "#,##0", "", -1, -1).Trim

        lb총취소금액.Text = TRA(nAmt_F, "#,##0", "", -1, -1).Trim
        lb총취소_건수.Text = TRA(nCnt_B, "#,##0", "", -1, -1).Trim

        lb총가수금.Text = TRA(nAmt_S, "#,##0", "", -1, -1).Trim
        lb총가수금_건수.Text = TRA(nCnt_S, "#,##0", "", -1, -1).Trim

        ' lb총건수 and lb총_건수 both show the overall row count.
        lb총건수.Text = TRA(nCnt_A, "#,##0", "", -1, -1).Trim

        CN.Close()

    End Sub

    ''' <summary>
    ''' Returns False, after a message, when the version stored in dt_drconfig is later than
    ''' VER_NO_SUB. It returns True when no row matches or when the stored text is empty.
    ''' </summary>
    Public Function chk_JFuncVer() As Boolean
        Dim strVersion As String
        '-----------------------
        strVersion = ""

        If dt_drconfig.Rows.Count > 0 Then
            ' The RowFilter stays set on dt_drconfig's DefaultView after this call returns.
            With dt_drconfig.DefaultView
                .RowFilter = "BigClass    = '업그레이드' " & _
                            "AND MidClass = 'Version' " & _
                            "AND SmallClass='LandefenCard1906'"
                If .Count > 0 Then
                    strVersion = NullToStr(.Item(0).Item("ClassName"))
                End If
            End With
        End If
        If strVersion <> "" Then
            ' The versions are compared as strings, so for example a stored "2.0" against "1.5"
            ' blocks the form.
            If strVersion > VER_NO_SUB Then
                MsgBox("죄송합니다. 전산업체와 상담후 업그레이드를 진행하여주십시요" & vbLf & _
                       "감사합니다.")
                Return False
            End If
        End If
        Return True
    End Function
End Class
