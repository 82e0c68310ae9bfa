Public Class 기초정보등록_회사선택
    ''' <summary>
    ''' isSaved stays False unless the user confirms a row, so the caller can tell a real choice
    ''' from a plain close. The three send fields are only filled in when it becomes True.
    ''' </summary>
    Public isSaved As Boolean = False
    Public send상호 As String
    Public send사업자번호 As String
    Public send사업자번호Autokey As Integer

    Dim list1 As New ArrayList
    Dim list2 As New ArrayList
    ''' <summary>
    ''' Set by btn추가 just before a refill so that Fill_Spread highlights the last row. Fill_Spread
    ''' clears it again once it has done so.
    ''' </summary>
    Dim isAddSearching As Boolean = False

    Private Sub 기초정보등록_회사선택_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_Spread()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid from the database on each call, using the current search text as a
    ''' prefix filter.
    ''' </summary>
    Private Sub Fill_Spread()
        Dim conn1 As New OleDb.OleDbConnection(config.ConnStr)
        Dim dc1 As OleDb.OleDbDataAdapter
        Dim SelectQuery As String
        Dim dt1 As DataTable
        Dim IDX As Integer
        Dim temp사업자번호 As String
        Dim Row As Integer
        Dim Col As Integer
        ' Four SELECTs joined with UNION match the text against name, business number, contact
        ' person and phone. UNION also drops the duplicate rows that appear when one company
        ' matches on several of those columns.
        SelectQuery = "SELECT 상호,사업자번호,사용여부,등록일,TBL_Company.사업자Autokey from TBL_Company,TBL_Company_Master where TBL_Company.사업자Autokey like TBL_Company_Master.사업자Autokey and 상호 like ?" & _
        " union SELECT 상호,사업자번호,사용여부,등록일,TBL_Company.사업자Autokey from TBL_Company,TBL_Company_Master where TBL_Company.사업자Autokey like TBL_Company_Master.사업자Autokey and 사업자번호 like ?" & _
        " union SELECT 상호,사업자번호,사용여부,등록일,TBL_Company.사업자Autokey from TBL_Company,TBL_Company_Master where TBL_Company.사업자Autokey like TBL_Company_Master.사업자Autokey and 담당자 like ?" & _
        " union SELECT 상호,사업자번호,사용여부,등록일,TBL_Company.사업자Autokey from TBL_Company,TBL_Company_Master where TBL_Company.사업자Autokey like TBL_Company_Master.사업자Autokey and 부가전화번호 like ?"

        dc1 = New OleDb.OleDbDataAdapter(SelectQuery, conn1)
        ' The four positional ? parameters are bound in the order they are added, one per
        ' placeholder. Each gets the search text plus %, so "12" matches values starting with 12.
        ' An empty box gives "%" and lists every company.
        dc1.SelectCommand.Parameters.AddWithValue("?", tb검색.Text & "%")
        dc1.SelectCommand.Parameters.AddWithValue("?", tb검색.Text & "%")
        dc1.SelectCommand.Parameters.AddWithValue("?", tb검색.Text & "%")
        dc1.SelectCommand.Parameters.AddWithValue("?", tb검색.Text & "%")
        dt1 = New DataTable
        dc1.Fill(dt1)

        ' Set even when the result is empty, so rows from the previous search disappear.
        fp1_sheet1.RowCount = dt1.DefaultView.Count
        If dt1.DefaultView.Count > 0 Then
            For IDX = 0 To dt1.DefaultView.Count - 1
                With dt1.DefaultView.Item(IDX)
                    temp사업자번호 = util.NullToStr(.Item("사업자번호"))
                    If Val(temp사업자번호) = 0 Then
                        fp1_sheet1.Cells(IDX, 1).Value = ""
                    Else
                        fp1_sheet1.Cells(IDX, 1).Value = util.SUBS(temp사업자번호, 0, 3) & "-" & util.SUBS(temp사업자번호, 4, 2) & "-" & util.SUBS(temp사업자번호, 6, 5)
                    End If
                    fp1_sheet1.Cells(IDX, 0).Value = util.NullToStr(.Item("상호"))
                    ' Only T and F are translated to a label; any other value writes nothing to
                    ' column 2.
                    If util.NullToStr(.Item("사용여부")) = "T" Then
                        fp1_sheet1.Cells(IDX, 2).Value = "사용"
                    ElseIf util.NullToStr(.Item("사용여부")) = "F" Then
                        fp1_sheet1.Cells(IDX, 2).Value = "미사용"
                    End If
                    fp1_sheet1.Cells(IDX, 3).Value = util.NullToStr(.Item("등록일"))
                    ' The hidden column 4 keeps the company key that btn확인 and btn수정 read back
                    ' from the active row.
                    fp1_sheet1.Cells(IDX, 4).Value = .Item("사업자Autokey")
                End With
            Next

            '가운데 정렬
            For Row = 0 To fp1_sheet1.RowCount - 1
                For Col = 0 To fp1_sheet1.ColumnCount - 1
                    fp1_sheet1.Cells(Row, Col).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    fp1_sheet1.Cells(Row, Col).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                Next
                ' Runs after the centering loop so the name column ends up left-aligned; swapping
                ' the order would re-center it.
                fp1_sheet1.Cells(Row, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            Next

            '회사추가 후 re fill
            If isAddSearching Then
                ' Highlights the last row of the refreshed result as the one just added.
                fp1_sheet1.SetActiveCell(dt1.DefaultView.Count - 1, 0)
                fp1_sheet1.AddSelection(dt1.DefaultView.Count - 1, 0, 1, fp1_sheet1.ColumnCount)
                isAddSearching = False
            End If
        End If
        isAddSearching = False
    End Sub

    Private Sub btn확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn확인.Click
        Dim get_row As Integer

        get_row = fp1.ActiveSheet.ActiveRowIndex

        ' With an empty grid nothing is copied and isSaved stays False, but the form still closes
        ' below.
        If fp1.ActiveSheet.RowCount > 0 Then
            send상호 = fp1_sheet1.Cells(get_row, 0).Value
            send사업자번호 = fp1_sheet1.Cells(get_row, 1).Value
            send사업자번호Autokey = fp1_sheet1.Cells(get_row, 4).Value
            isSaved = True
        End If

        Me.Close()
    End Sub

    Private Sub tb검색_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb검색.TextChanged
        ' Every keystroke re-queries the database and redraws the grid.
        Fill_Spread()
    End Sub

    Private Sub btn추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn추가.Click
        Dim new_form As New 회사선택_추가
        ' The string tells the child form to run in add mode. The list is only refreshed when the
        ' child reports that it saved.
        new_form.is수정추가 = "추가"
        new_form.ShowDialog()
        If new_form.isSaved Then
            isAddSearching = True
            Fill_Spread()
        End If
    End Sub

    Private Sub btn수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn수정.Click
        Dim get_row As Integer

        get_row = fp1.ActiveSheet.ActiveRowIndex
        If fp1.ActiveSheet.RowCount = 0 Then Exit Sub

        Dim new_form As New 회사선택_추가
        new_form.is수정추가 = "수정"
        ' Passes the hidden key of the active row, so the child form edits that company.
        new_form.사업자Autokey = fp1_sheet1.Cells(get_row, 4).Value
        new_form.ShowDialog()
        If new_form.isSaved Then
            Fill_Spread()
        End If
    End Sub

    Private Sub btn전체보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If fp1.ActiveSheet.RowCount > 0 Then
            send사업자번호Autokey = 0
            isSaved = True
        End If

        Me.Close()
    End Sub
End Class
