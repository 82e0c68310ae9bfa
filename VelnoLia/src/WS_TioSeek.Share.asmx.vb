Imports System.Data.SqlClient
Imports VelnoLia.util
Imports System.Web.Services
Imports System.Web.Services.Protocols

Imports System.Web.UI
Imports System.Drawing.Imaging
Imports System.Web

Partial Public Class WS_TioSeek

    Inherits System.Web.Services.WebService
    ''' <summary>
    ''' Holds the period key that is bound as the only query parameter when no full date range is
    ''' set. In date-range mode it is overwritten with the start value.
    ''' </summary>
    Dim BOX_KEY As String

    ''' <summary>
    ''' Compared with BIGOKEY in the period-key queries. It is concatenated into the SQL text as a
    ''' bare number.
    ''' </summary>
    Dim fr_bigoKey As Integer 'SHORT 로 하면 수량이 32768 이후로 -32768로 변환됨 
    ''' <summary>
    ''' Work-type code. It picks the table join that is appended after the derived table, and the
    ''' value 89 drops both the branch filter and the join.
    ''' </summary>
    Dim fr_Limit As Integer
    ''' <summary>
    ''' Branch key, written into the WHERE clause inside single quotes in every mode except work
    ''' type 89.
    ''' </summary>
    Dim fr_brcKey As Integer
    ''' <summary>
    ''' Adds an FCNT equality filter, but only when it is above zero and the work type is 22 or 23.
    ''' </summary>
    Dim fr_FCNT As Integer
    ''' <summary>
    ''' When true, the fee column shows the employee fee decoded from BIGO instead of the raw fee
    ''' column.
    ''' </summary>
    Dim fr_sEXP As Boolean
    Dim fpsGrid As Cfps
    Dim Dr_Web As Dr_Web
    ''' <summary>
    ''' Start and end values for the date range. The date-range mode is used only when both are
    ''' exactly 8 characters, and then both are bound as the two parameters.
    ''' </summary>
    Dim fr_디비년월일1 As String
    Dim fr_디비년월일2 As String

    ''' <summary>
    ''' Returns "OK" after filling the grid, or "에러발생:" plus the message if the query fails.
    ''' ERROR_GF_CALL1 receives the row count. A caller-supplied daysCon is used only outside
    ''' date-range mode.
    ''' </summary>
    Private Function fn_GET_SHARE(Optional ByVal onlyCntField As String = "", Optional ByRef ERROR_GF_CALL1 As Integer = 0, Optional ByVal selFld As Integer = -1, Optional ByVal daysCon As String = "") As String
        Dim adapter As System.Data.OleDb.OleDbDataAdapter
        Dim ad_Table As System.Data.DataTable
        Dim i As Integer
        Dim Exec As IL91_BIGO2
        Dim CON As OleDb.OleDbConnection = Dr_Web.Conn
        Dim SQL As String
        Dim DBD_SQL As String
        Dim pno As String = ""
        SQL = ""
        DBD_SQL = ""
        If Me.fr_디비년월일1.Length = 8 And Me.fr_디비년월일2.Length = 8 Then
            DBD_SQL = "TAB112"
            ' The date expression uses a two-character piece of the start value, taken
            ' through util.drLEFT.
            daysCon = " CONVERT(SMALLDATETIME,DBDATE" & util.drLEFT(fr_디비년월일1, 2) & ")"
            BOX_KEY = fr_디비년월일1
        Else
            ' A non-empty daysCon from the caller is kept. Only an empty one gets the default,
            ' built the same way from BOX_KEY.
            If daysCon = "" Then
                daysCon = " CONVERT(SMALLDATETIME,DBDATE" & util.drLEFT(BOX_KEY, 2) & ")"
            End If

            ' Types 4, 15 and 16 join TAB116 on PBBOXQRCODE, and types 20, 22 and 23 join TAB114
            ' on STOCKCODE. Type 3 lists TAB114 after a comma. Any other type builds "DBD" plus
            ' the number, so fr_Limit 7 gives " TAB112 INNER JOIN DBD7 .[LOGID]".
            Select Case Me.fr_Limit
                Case 3
                    DBD_SQL = " [TAB112],TAB114 "
                Case 4
                    DBD_SQL = " TAB112 INNER JOIN TAB116 ON TAB112 .LOGID = TAB116 .PBBOXQRCODE"
                Case 15
                    DBD_SQL = " TAB112 INNER JOIN TAB116 ON TAB112 .LOGID = TAB116 .PBBOXQRCODE"
                Case 16
                    '물류출고
                    DBD_SQL = " TAB112 INNER JOIN TAB116 ON TAB112 .LOGID = TAB116 .PBBOXQRCODE"
                Case 20
                    DBD_SQL = " TAB112 INNER JOIN TAB114 ON TAB112 .LOGID = TAB114 .STOCKCODE"
                Case 22
                    DBD_SQL = " TAB112 INNER JOIN TAB114 ON TAB112 .LOGID = TAB114 .STOCKCODE"
                Case 23
                    '입출고
                    DBD_SQL = " TAB112 INNER JOIN TAB114 ON TAB112 .LOGID = TAB114 .STOCKCODE"
                Case Else
                    DBD_SQL = " TAB112 INNER JOIN DBD" & Me.fr_Limit & " .[LOGID]"
            End Select
            ' Any other selFld, including the default -1, leaves the join clause unchanged.
            Select Case selFld
                Case 0
                    DBD_SQL = DBD_SQL & ""  '전체가져오기
                Case 1
                    DBD_SQL = DBD_SQL & "COUNT(*)"  '전표수만 가져오기
            End Select
        End If

        ' Builds the inner source first: the date expression and the three account key columns,
        ' from TAB112 joined to TAB124 where FBANK, FCARD and FCASH all equal the TAB124 LOGID.
        SQL = " (SELECT " & daysCon & ", TAB112.FBANK, TAB112.FCARD, TAB112.FCASH " & _
              " FROM TAB112 INNER JOIN  " & _
              "TAB124 ON TAB112.FBANK = TAB124.LOGID AND TAB112.FCARD = TAB124.LOGID AND TAB112.FCASH = TAB124.LOGID "
        ' Uses the inner part as the FROM source of the outer column list. pno is always empty
        ' here.
        SQL = "SELECT  " & _
              "TAB112.LOGID,TAB112.FRDB,TAB112.엠띠,TAB112.수량,TAB112.총액,TAB112.부가,TAB112.현금,TAB112.카드,TAB112.MEMOx,TAB112.BIGO,TAB112.관리,TAB112.DBDATE,TAB112.수수료/QTY " & _
              pno & " FROM " & SQL

        Dim oEx As Exception
        Dim flds() As String
        ' Each mode closes the derived table as 매출리스트12 with its own WHERE clause. The number of ?
        ' placeholders set here must match the parameters bound below.
        If Me.fr_디비년월일1.Length = 8 And Me.fr_디비년월일2.Length = 8 Then
            If Me.fr_FCNT > 0 And (Me.fr_Limit = 22 Or Me.fr_Limit = 23) Then
                SQL = SQL & " WHERE DBDATE >= ? AND DBDATE <= ? AND FR_BRCKEY = '" & Me.fr_brcKey & "' AND FCNT = " & Me.fr_FCNT & " ) as 매출리스트12, " & DBD_SQL & " "
            Else
                SQL = SQL & " WHERE DBDATE >= ? AND DBDATE <= ? AND FR_BRCKEY = '" & Me.fr_brcKey & "' ) as 매출리스트12, " & DBD_SQL & " "
            End If
        ElseIf Me.fr_FCNT > 0 And (Me.fr_Limit = 22 Or Me.fr_Limit = 23) Then
            SQL = SQL & " WHERE BOX_KEY = ? AND BIGOKEY = " & Me.fr_bigoKey & " AND FR_BRCKEY = '" & Me.fr_brcKey & "' AND FCNT = " & Me.fr_FCNT & " ) as 매출리스트12, " & DBD_SQL & " "
        ElseIf Me.fr_Limit = 89 Then
            ' Work type 89 filters only by period key and BIGOKEY, with no branch filter and no
            ' join appended.
            SQL = SQL & " WHERE BOX_KEY = ? AND BIGOKEY = " & Me.fr_bigoKey & " ) as 매출리스트12"
        Else
            SQL = SQL & " WHERE BOX_KEY = ? AND BIGOKEY = " & Me.fr_bigoKey & " AND FR_BRCKEY = '" & Me.fr_brcKey & "' ) as 매출리스트12, " & DBD_SQL & " "
        End If
        Try
            ' OleDb binds parameters by position rather than by the "@p1"/"@p2" names. The order
            ' of the AddWithValue calls must therefore follow the order of the ? marks.
            adapter = New System.Data.OleDb.OleDbDataAdapter(SQL, CON)
            If Me.fr_디비년월일1.Length = 8 And Me.fr_디비년월일2.Length = 8 Then
                adapter.SelectCommand.Parameters.AddWithValue("@p1", fr_디비년월일1)
                adapter.SelectCommand.Parameters.AddWithValue("@p2", fr_디비년월일2)
            Else
                adapter.SelectCommand.Parameters.AddWithValue("@p1", BOX_KEY)
            End If
            ad_Table = New System.Data.DataTable
            adapter.Fill(ad_Table)
        Catch oEx
            ' On failure it writes the message to the trace output and returns the error string
            ' without touching the grid. ERROR_GF_CALL1 keeps its incoming value.
            System.Diagnostics.Trace.WriteLine(oEx.Message)
            fn_GET_SHARE = "에러발생:" & oEx.Message
            Exit Function
        End Try
        i = 0
        ''그리드에 디스플레이 하는부분
        fpsGrid.RowCount = ad_Table.Rows.Count
        ' The grid row count is set before the loop so that every Cells(i, ...) row exists. With
        ' zero rows the grid is emptied and the function still returns "OK".
        ERROR_GF_CALL1 = ad_Table.Rows.Count
        Exec = New IL91_BIGO2
        For i = 0 To ad_Table.Rows.Count - 1
            With ad_Table.Rows(i)
                ' The BIGO text of each row is decoded once. Its 사원수수료 and autokey발주 values feed
                ' the fee and order key cells below.
                Exec.Decoding(NullToStr(.Item("BIGO")))
                fpsGrid.Cells(i, "LOGID").Text = CStr(.Item("LOGID"))
                fpsGrid.Cells(i, "FRDB").Text = NullToStr(.Item("FRDB"))
                If Dr_Web.cfgFWORK = 38 Then
                    ' For business type 38 the cell shows 엠띠 and 관리 joined by "/".
                    fpsGrid.Cells(i, "엠띠").Text = NullToStr(.Item("엠띠") + "/" + .Item("관리"))
                Else
                    fpsGrid.Cells(i, "엠띠").Text = NullToStr(.Item("엠띠"))
                End If
                fpsGrid.Cells(i, "MEMOx").Text = NullToStr(.Item("MEMOx"))
                ' CStr of a DBNull value raises InvalidCastException. Every column read through
                ' plain CStr must therefore hold a value in each row.
                fpsGrid.Cells(i, "수량").Text = CStr(.Item("수량"))
                fpsGrid.Cells(i, "총액").Text = CStr(.Item("총액"))
                fpsGrid.Cells(i, "부가").Text = CStr(.Item("부가"))
                fpsGrid.Cells(i, "현금").Text = CStr(.Item("현금"))
                fpsGrid.Cells(i, "카드").Text = CStr(.Item("카드"))
                fpsGrid.Cells(i, "관리").Text = CStr(.Item("관리"))
                '수수료/QTY
                If fr_sEXP Then
                    ' The decoded fee is formatted with "#,##0" through Dr_Web.TRA.
                    fpsGrid.Cells(i, "수수료").Text = Dr_Web.TRA(CDec(Exec.사원수수료), "#,##0", "")
                Else
                    fpsGrid.Cells(i, "수수료").Text = NullToStr(.Item("수수료"))
                End If
                fpsGrid.Cells(i, "DBDATE").Text = NullToStr(.Item("DBDATE"))
                fpsGrid.Cells(i, "DBDATE_107").Text = CStr(.Item("DBDATE_107"))
                '바코드
                fpsGrid.Cells(i, "바코드").Text = ""
                fpsGrid.Cells(i, "FBANK").Text = CStr(.Item("FBANK"))
                fpsGrid.Cells(i, "FCARD").Text = CStr(.Item("FCARD"))
                fpsGrid.Cells(i, "FCASH").Text = CStr(.Item("FCASH"))
                fpsGrid.Cells(i, "ACTCODE").Text = CStr(.Item("ACTCODE"))
                fpsGrid.Cells(i, "PATE").Text = CStr(.Item("PATE"))
                fpsGrid.Cells(i, "NO").Text = CStr(.Item("NO"))
                fpsGrid.Cells(i, "FR_BRCKEY").Text = CStr(.Item("FR_BRCKEY"))
                '[통장적요]
                fpsGrid.Cells(i, "통장적요").Value = CStr(.Item("통장적요"))
                '자동매출
                fpsGrid.Cells(i, "자동매출").Value = CStr(.Item("자동매출"))
                '[금액]
                fpsGrid.Cells(i, "금액").Value = CStr(.Item("금액"))
                '관리자수수료
                fpsGrid.Cells(i, "관리자수수료").Value = CStr(.Item("관리자수수료"))
                fpsGrid.Cells(i, "QTY").Text = CStr(.Item("QTY"))
                fpsGrid.Cells(i, "적요").Text = NullToStr(.Item("적요"))
                fpsGrid.Cells(i, "발주키").Value = CStr(Exec.autokey발주)
                fpsGrid.Cells(i, "입금").Text = CStr(NullToNum(.Item("입금")))
                fpsGrid.Cells(i, "출금").Text = CStr(NullToNum(.Item("출금")))
                fpsGrid.Cells(i, "잔액").Text = CStr(NullToNum(.Item("잔액")))
                fpsGrid.Cells(i, "계좌").Text = CStr(.Item("계좌"))
                fpsGrid.Cells(i, "은행명").Text = NullToStr(.Item("은행명"))
                If Dr_Web.cfgFWORK = 38 Then
                    ' For business type 38, 계좌정보 holds pipe-separated account number, holder and
                    ' bank. For example, "A|B" splits into two parts, and ReDim Preserve grows the
                    ' array to three so that flds(2) is Nothing instead of out of range. Parts
                    ' beyond the third are dropped.
                    flds = Split(CStr(.Item("계좌정보")), "|")
                    ReDim Preserve flds(2)
                    fpsGrid.Cells(i, "계좌번호").Text = flds(0)
                    '[계좌주]
                    fpsGrid.Cells(i, "계좌주").Text = flds(1)
                    fpsGrid.Cells(i, "은행").Text = flds(2)
                End If
            End With
            ' Called once per row, after all of that row's cells are filled.
            GF_DISP(i, False)
        Next
        ' Reached only after every row has been written to the grid.
        fn_GET_SHARE = "OK"
    End Function
End Class
