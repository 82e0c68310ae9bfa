Partial Public Class XVAT
Inherits System.Windows.Forms.Form
#Region "전역변수"
    ''' <summary>
    ''' Set True after a search finds nothing, so the next search starts again from row 0. A
    ''' successful search clears it.
    ''' </summary>
    Private is검색실패 As Boolean
    ''' <summary>
    ''' When True and the void tab is checked, F읽기 widens the sync range. F읽기 sets it back to False
    ''' once the void tab has been read.
    ''' </summary>
    Private avio As Boolean
    ''' <summary>
    ''' s조회시작일 and s조회종료일 are recalculated on every read from dt1 and dt2 through DTOC. They are the
    ''' lower and upper date strings.
    ''' </summary>
    Private s조회시작일 As String
    Private s조회종료일 As String
    ''' <summary>
    ''' Row to select again after a read. When it is -1, i재선택계산서키 holds a 계산서키 to look for instead, and
    ''' i재선택계산서키 is reset to 0 once that key is found.
    ''' </summary>
    Private i재선택행 As Int32
    Private i재선택계산서키 As Int32
    ''' <summary>
    ''' Distinct 12-character 등록번호 values collected by F읽기. They are passed to VatUtil.P전자계산서SYNC
    ''' here and again in A전자계산서동기화읽기.
    ''' </summary>
    Private al등록번호 As ArrayList
    ''' <summary>
    ''' Start date for the sync. It begins equal to s조회시작일 and can be moved to an earlier month bound,
    ''' but is never later than s조회시작일.
    ''' </summary>
    Private s동기화시작일 As String
    ''' <summary>
    ''' True when the sync covers the expanded range. In that case F읽기 puts no upper date limit on
    ''' the sync-source query.
    ''' </summary>
    Private is확장동기화 As Boolean
    Private avjs As System.Data.OleDb.OleDbDataAdapter
    Private avjt As DataTable
    Private avju As Int32
    ''' <summary>
    ''' Set when the user accepts the expanded run. After the grid is filled it makes F읽기 sort the
    ''' rows instead of calling A빠른수정, and is then cleared.
    ''' </summary>
    Private avjw As Boolean
    Private is위탁 As Boolean
#End Region

    ''' <summary>
    ''' Optionally runs the sync again with the range and key list from the last F읽기, then reloads
    ''' the affected 계산서대장 rows and rewrites their grid rows in place. With xx True every row's key
    ''' goes into the query, but only rows ticked in column 0 are rewritten.
    ''' </summary>
    Private Sub A전자계산서동기화읽기(ByVal kk As System.Data.OleDb.OleDbConnection, ByVal bb As Boolean, Optional ByVal xx As Boolean = False)
        Dim i As Integer
        If bb Then VatUtil.P전자계산서SYNC(kk, s동기화시작일, s조회종료일, al등록번호, is확장동기화)
        Dim aa As String
        Dim ab As Integer
        aa = ""
        ' Builds a comma-separated key list such as "12,15,"; the trailing comma is removed before
        ' the IN clause.
        For i = 0 To fpS.RowCount - 1
            If xx OrElse fpS.Cells(i, 0).Value = True Then
                ab = drVAL(fpS.Cells(i, f.pos("계산서키", True, True)).Text, True) : aa = aa & ab & "," : End If
        Next
        avjt = New DataTable
        If aa <> "" Then
            aa = SUBS(aa, 1, aa.Length - 1)
            avjs = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM 계산서대장 WHERE 계산서키 IN(" & aa & ")", kk)
            ' The view is sorted on 계산서키 so that DefaultView.Find can find a row by key. Find
            ' returns -1 for a key that is no longer in the table, and that grid row is left
            ' unchanged.
            avjt = New DataTable : avjs.Fill(avjt) : avjt.DefaultView.Sort = "계산서키"
        End If
        For i = 0 To fpS.RowCount - 1
            If fpS.Cells(i, 0).Value = True Then
                ab = drVAL(fpS.Cells(i, f.pos("계산서키", True, True)).Text, True) : avju = avjt.DefaultView.Find(ab)
                If avju > -1 Then DisplayRow(avjt, avju, i)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs in this order: reset the form, choose the sync range, build ab (rows to show) and ac
    ''' (rows whose 등록번호 feed the sync), sync, fill from ab, warn on duplicates, then fill the grid,
    ''' totals and selection.
    ''' </summary>
    Public Sub F읽기(Optional ByVal SQLautokey As String = "")
        is위탁 = False
        A초기화(New Object, New EventArgs)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        s조회시작일 = DTOC(dt1.Value, False, 0)
        s조회종료일 = DTOC(dt2.Value, False, 0)
        Dim k As New System.Data.OleDb.OleDbConnection(ConnStr) : k.Open()
        Dim bb As Boolean = False
        Dim xxx As Integer = drVAL(cfgRead("xxx전자계산서SYNC날짜", "", ""), True)
        s동기화시작일 = s조회시작일
        ' The expanded range applies when "include pending e-filing" is ticked, or when avio is
        ' set and the void tab is checked.
        is확장동기화 = (ck전자신고예정포함.Checked = True OrElse (avio = True AndAlso rdtab무효계산서.Checked = True))
        Dim aa As String : Dim ab As String : Dim ac As String
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim db As DataTable
        If sqlPOS = "" Then
            ' If the newest 일자 exceeds the configured value, that date is stored and the user is
            ' asked whether to run the expanded pass. Yes sets bb. An empty book has no newest 일자.
            da = New System.Data.OleDb.OleDbDataAdapter("SELECT MAX(일자) FROM 계산서대장", k) : db = New DataTable : da.Fill(db)
            If db.Rows.Count > 0 AndAlso Not IsDBNull(db.Rows(0).Item(0)) Then
                If db.Rows(0).Item(0) > xxx Then
                    cfg("xxx전자계산서SYNC날짜", db.Rows(0).Item(0))
                    If MsgBox("(수행[yes]) 전자신고예정건까지 확장수행하시겠습니까 ?", MsgBoxStyle.YesNo, "신규계산서는 " & db.Rows(0).Item(0)) = MsgBoxResult.Yes Then bb = True
                End If
            End If
            If is확장동기화 OrElse bb Then
                Dim a객체시간 As String = STRZERO(x서버시계.Day, 2)
                Dim aa이달 As String = drLEFT(DTOC4(x서버시계.AddMonths(-1), False), 7) & "01"
                Dim aa지난달 As String = drLEFT(DTOC4(x서버시계, False), 7) & "31"
                ' The two-digit day string is compared as text: "05" takes the first branch and
                ' "11" the second. On day 10 or earlier the lower bound is the 01 of the month
                ' before the server date; later it is the 31 of the current month.
                If a객체시간 <= "10" Then
                    aa = "SELECT '' AS 전자전송, ' ' AS 전자신고, *" & _
                        " FROM 계산서대장" & _
                        " WHERE 일자 BETWEEN " & aa이달 & " AND " & YEAR4(s조회시작일) & "1231" & _
                        " AND 일자 <= " & YEAR4(s조회종료일) & "1231"
                    s동기화시작일 = SUBS(aa이달, 3, 10000000)
                Else
                    aa = "SELECT '' AS 전자전송, ' ' AS 전자신고, *" & _
                        " FROM 계산서대장" & _
                        " WHERE 일자 BETWEEN " & aa지난달 & " AND " & YEAR4(s조회시작일) & "1231" & _
                        " AND 일자 <= " & YEAR4(s조회종료일) & "1231"
                    s동기화시작일 = SUBS(aa지난달, 3, 10000000)
                End If
                ' String comparison keeps the sync start no later than the user's start date.
                If s동기화시작일 > s조회시작일 Then s동기화시작일 = s조회시작일
            Else
                ' Normal range runs from 0101 of YEAR4(s조회시작일) to 1231 of YEAR4(s조회종료일).
                aa = "SELECT '' AS 전자전송, ' ' AS 전자신고, * FROM 계산서대장 WHERE 일자 BETWEEN " & YEAR4(s조회시작일) & "0101" & " AND " & YEAR4(s조회종료일) & "1231"
            End If
            If rdtab수정계산서.Checked Then
                aa = aa & " AND 수정사유 <> '' AND 일자 BETWEEN " & YEAR4(s조회시작일) & "0101" & " AND " & YEAR4(s조회종료일) & "1231"
            End If
            ' Wrapping the query adds WORK as a constant column. The trailing WHERE 1=1 lets every
            ' later filter be appended as " AND ...".
            ab = "SELECT * FROM (SELECT A.*, " & WORK & " AS WORK FROM (" & aa & ") AS A) AS B WHERE 1=1"
        Else
            sqlPOS = STRT(sqlPOS, ") ORDER BY", " ORDER BY") : sqlPOS = STRT(sqlPOS, ")  ORDER BY", " ORDER BY")
            ab = "SELECT * FROM (SELECT A.*, " & WORK & sqlPOS
        End If
        ' The expanded run forces the void tab on and shows only 수정사유 '9' rows, whatever tab was
        ' checked before.
        If bb Then
            is로드완료 = False : rdtab무효계산서.Checked = True : is로드완료 = True
            ab = ab & " AND 수정사유='9' "
            avjw = True
        ElseIf rdtab종이계산서.Checked Then
            ' Paper invoices are those whose 전자신고구분 is none of S, M, z or Z. The electronic tab
            ' accepts all four codes. The unsent, submitted and external tabs leave out lowercase
            ' z.
            ab = ab & " AND 전자신고구분 <> 'S' AND 전자신고구분 <> 'M' AND 전자신고구분 <> 'z' AND 전자신고구분 <> 'Z'"
        ElseIf rdtab전자계산서.Checked Then
            ab = ab & " AND ( 전자신고구분 = 'S' OR 전자신고구분 = 'M' OR 전자신고구분 = 'Z' OR 전자신고구분 = 'z' )"
        ElseIf rdtab전자미전송.Checked Then
            ' A 전자전송 value between 20000101 and 20991231 counts as sent. Blank or any other value
            ' counts as unsent.
            ab = ab & " AND (전자신고구분 = 'S' OR 전자신고구분 = 'M' OR 전자신고구분 = 'Z') AND (전자전송 = '' OR NOT (전자전송 BETWEEN 20000101 AND 20991231) )"
        ElseIf rdtab국세청제출.Checked Then
            ab = ab & " AND (전자신고구분 = 'S' OR 전자신고구분 = 'M' OR 전자신고구분 = 'Z') AND (전자전송 BETWEEN 20000101 AND 20991231)"
        ElseIf rdtab외부전자계산서.Checked Then
            ab = ab & " AND ( 전자신고구분 = 'S' OR 전자신고구분 = 'M' OR 전자신고구분 = 'Z' )"
        ElseIf rdtab무효계산서.Checked Then
            ab = ab & " AND 수정사유='9' "
        ElseIf rdtab수정계산서.Checked Then
            ab = ab & " AND 수정사유 <> ''"
        End If
        ' Index 0 adds no tax-type filter. Indexes 1 to 3 match the 부가세구분 text exactly.
        Select Case cb과세면세영세.SelectedIndex
            Case 1 : ab = ab & " AND (부가세구분='1.과세')"
            Case 2 : ab = ab & " AND (부가세구분='2.면세')"
            Case 3 : ab = ab & " AND (부가세구분='3.영세')"
        End Select
        ' The valid-only filter is not applied while the void tab is checked.
        If ck유효건.Checked = True AndAlso rdtab무효계산서.Checked = False Then ab = ab & " AND (" & x전자계산서무효SQL & ")"

        ' With a fixed supplier selected, 사업자등록번호 is compared as text to that entry's second field
        ' with hyphens removed. The cast syntax depends on XDB.
        If x복수공급자고정 > 0 Then
            If XDB = "MS-SQL" Then
                ab = ab & " AND CONVERT(VARCHAR,사업자등록번호)" & " ='" & STRT(xl복수공급자(x복수공급자고정)(1), "-", "") & "'"
            Else
                ab = ab & " AND CAST(사업자등록번호 AS CHAR)" & " ='" & STRT(xl복수공급자(x복수공급자고정)(1), "-", "") & "'"
            End If
        End If
        If sqlPOS = "" Then
            If is확장동기화 = True Then
                ac = "SELECT * FROM (SELECT A.*, " & WORK & " AS WORK FROM 계산서대장 AS A WHERE 일자>" & YEAR4(s동기화시작일) & ") AS B"
            Else
                ac = "SELECT * FROM (SELECT A.*, " & WORK & " AS WORK FROM 계산서대장 AS A WHERE 일자>=" & YEAR4(s동기화시작일) & "0101" & _
                   " AND 일자<=" & YEAR4(s조회종료일) & "1231" & ") AS B"
            End If
        Else
            ac = "SELECT * FROM (SELECT A.*, " & WORK & sqlPOS
        End If
        If rdtab무효계산서.Checked Then avio = False
        ' SQLautokey =계산서키
        If SQLautokey <> "" Then
            ' Val followed by CLng turns the key into a plain integer string. Both queries then
            ' fetch only that invoice and drop every filter built above.
            SQLautokey = CStr(CLng(Val(SQLautokey)))
            ab = "SELECT * FROM 계산서대장 WHERE 계산서키=" & SQLautokey : ac = "SELECT * FROM 계산서대장 AS B WHERE B.계산서키=" & SQLautokey
        End If

        da = New System.Data.OleDb.OleDbDataAdapter(ac, k)
        db = New DataTable : da.Fill(db)
        Dim ak As String = ""
        Dim ad As Integer
        Dim ae As DataRow
        Dim af As Integer
        al등록번호 = New ArrayList
        For ad = 0 To db.Rows.Count - 1
            ae = db.Rows(ad)
            ' Spaces are removed and the first 12 characters kept. A value is added only if it is
            ' 12 non-blank characters and not already in the list.
            ak = drLEFT(STRT(NullToStr(ae("등록번호")), " ", ""), 12)
            If ak.Trim.Length = 12 AndAlso al등록번호.IndexOf(ak) = -1 Then al등록번호.Add(ak)
            ae = Nothing
        Next
        ' The sync runs before ab is filled, so the rows shown reflect the updated status.
        VatUtil.P전자계산서SYNC(k, s동기화시작일, s조회종료일, al등록번호, is확장동기화)
        da = New System.Data.OleDb.OleDbDataAdapter(ab, k) : db = New DataTable : da.Fill(db)
        k.Close()
        Dim ag As Boolean = False
        ' Compares every pair of rows and stops at the first pair whose 작성일자 values are equal and
        ' above zero. For example, rows 0 and 3 sharing a value show the message titled 쿼리문순번0.
        ' Zero or null values never match.
        For ad = 0 To db.Rows.Count - 1
            ae = db.Rows(ad)
            af = Convert.ToInt32(NullToNum(ae("작성일자")))
            For i As Integer = ad + 1 To db.Rows.Count - 1
                Dim gt As Integer = Convert.ToInt32(NullToNum(db.Rows(i).Item("작성일자")))
                If af > 0 AndAlso gt > 0 AndAlso af = gt Then
                    ag = True : MsgBox("중복오류가 발생했습니다.", MsgBoxStyle.Information, "쿼리문순번" & ad) : Exit For
                End If
            Next
            ae = Nothing
            If ag Then Exit For
        Next
        ' Setting the row count to 0 first clears the previous contents before the grid is
        ' resized.
        fpS.RowCount = 0 : fpS.RowCount = db.Rows.Count
        For ad = 0 To db.Rows.Count - 1
            DisplayRow(db, ad, ad)
        Next
        Dim ah As Decimal
        Dim ai As Decimal
        Dim aj As Decimal
        ' Totals are summed from the grid text, not the DataTable, so they match what is
        ' displayed.
        For ad = 0 To fpS.RowCount - 1
            ah += drVAL(fpS.Cells(ad, f.pos("공급가액", True, True)).Text, True)
            ai += drVAL(fpS.Cells(ad, f.pos("세액", True, True)).Text, True)
            aj += drVAL(fpS.Cells(ad, f.pos("합계금액", True, True)).Text, True)
        Next
        lb공급가액.Text = TRG(ah, xxPICGUM, "")
        lb세액.Text = TRG(ai, xxPICGUM, "")
        lb합계금액.Text = TRG(aj, xxPICGUM, "")
        If WORK = 1 Then
            lb공급가액.ForeColor = System.Drawing.Color.Red
            lb세액.ForeColor = System.Drawing.Color.Red
            lb합계금액.ForeColor = System.Drawing.Color.Red
        Else
            lb공급가액.ForeColor = System.Drawing.Color.Blue
            lb세액.ForeColor = System.Drawing.Color.Blue
            lb합계금액.ForeColor = System.Drawing.Color.Blue
        End If
        A엑박번역()
        bt불러오기.BackColor = c불러오기기본색 : bt불러오기.ForeColor = SystemColors.ControlText
        If avjw = True Then
            avjw = False
            ' Sorts 수정사유 descending, then 계산서키 ascending.
            Dim asc(1) As FarPoint.Win.Spread.SortInfo
            asc(0) = New FarPoint.Win.Spread.SortInfo(f.pos("수정사유", True, True), False, System.Collections.Comparer.Default)
            asc(1) = New FarPoint.Win.Spread.SortInfo(f.pos("계산서키", True, True), True, System.Collections.Comparer.Default)
            fpS.SortRows(0, fpS.RowCount, asc)
        Else
            A빠른수정(New Object, New EventArgs)
        End If
        If fpS.RowCount > 0 Then
            ' With i재선택행 at -1, the row whose 계산서키 equals i재선택계산서키 is selected. Otherwise i재선택행 is
            ' reused if it is still in range, and row 0 is used if not.
            If i재선택행 = -1 And i재선택계산서키 > 0 Then
                For ad = 0 To fpS.RowCount - 1
                    If i재선택계산서키 = fpS.Cells(ad, f.pos("계산서키", True, True)).Value Then
                        fpS.SetActiveCell(ad, 0) : fpS.AddSelection(ad, 0, 1, 1) : fp.ShowRow(0, ad, FarPoint.Win.Spread.VerticalPosition.Center) : i재선택행 = ad : i재선택계산서키 = 0 : Exit For
                    End If
                Next
            ElseIf i재선택행 < fpS.RowCount Then
                fpS.SetActiveCell(i재선택행, 0) : fpS.AddSelection(i재선택행, 0, 1, 1) : fp.ShowRow(0, i재선택행, FarPoint.Win.Spread.VerticalPosition.Center)
            Else
                fpS.SetActiveCell(0, 0) : fpS.AddSelection(0, 0, 1, 1) : fp.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Center)
            End If
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Searches the column named in cb정렬, starting at the row after the active one. It starts from
    ''' row 0 after a failed search or when the active row is the last.
    ''' </summary>
    Private Sub A라인찾기(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        If fpS.RowCount = 0 Or cb정렬.SelectedIndex < 0 Then Exit Sub
        Dim strName As String : Dim iStartRow As Integer : Dim iStartCol As Integer : Dim iCol As Integer
        Dim ab As String
        iStartRow = -1
        iStartCol = -1
        iCol = fpS.ActiveRow.Index + 1
        If is검색실패 = True Or iCol > (fpS.RowCount - 1) Then iCol = 0
        strName = cb정렬.Text
        ab = tb검색.Text
        ' Index 2 searches on tb검색 padded by ASPACE to 5, followed by tb검색2.
        If cb정렬.SelectedIndex = 2 Then ab = ASPACE(tb검색.Text, 5) & tb검색2.Text
        iStartCol = f.pos(strName, True, True)
        ' For a 거래처코드 column, values are compared after drVAL on both sides rather than as text.
        ' Otherwise FarPoint's Search is limited to that one column.
        If drAT("거래처코드", cb정렬.Text, False) > 0 Then
            For i As Integer = iCol To fpS.RowCount - 1
                If drVAL(fpS.Cells(i, iStartCol).Text, True) = drVAL(ab, True) Then
                    iStartRow = i : Exit For
                End If
            Next
        Else
            fp.Search(0, ab, False, True, True, True, iCol, iStartCol, fpS.RowCount - 1, iStartCol, iStartRow, iStartCol)
        End If
        If iStartRow > -1 And iStartCol > -1 Then
            With fpS
                .RemoveSelection(0, 0, fpS.RowCount, fpS.ColumnCount)
                .SetActiveCell(iStartRow, 0) : .AddSelection(iStartRow, 0, 1, 1)
            End With
            fp.ShowRow(0, iStartRow, FarPoint.Win.Spread.VerticalPosition.Center) : is검색실패 = False
        Else
            SIGN("입력된 필드명을 찾을 수 없습니다", 2, "", True, False, True) : is검색실패 = True
        End If
        CType(fp, System.Windows.Forms.Control).Focus()
    End Sub
    Private Sub A라인찾기키(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' KeyValue 13 is Enter, so pressing Enter in the search box runs the search.
        If b.KeyValue = Keys.Enter Then b.Handled = True : A라인찾기(a, b)
    End Sub
    Private Sub A종료(ByVal a As Object, ByVal b As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub
End Class
