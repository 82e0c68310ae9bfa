#Region "Imports문 모음"

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

#End Region

Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form

#Region " 멤버 변수 영역 "

    '텍스트박스 반복변수 관련
    Private ar코드 As Integer
    ''' <summary>
    ''' Holds the matches of the last search, in query order. Each entry is an Integer(1) array with
    ''' the category code at index 0 and the item code at index 1. ar코드 is the index of the match
    ''' currently shown.
    ''' </summary>
    Private alist As ArrayList
    ''' <summary>
    ''' While this is False, 품목그리드자료불러오기 returns at once, so only the category grid gets refreshed.
    ''' </summary>
    Private aChecked전체수정 As Boolean
    Private au As fp유틸
    ''' <summary>
    ''' Both values are captured together at the start of an item-grid load and passed to F서버시계교정
    ''' once the load finishes.
    ''' </summary>
    Private st시각ToMiliSeconds As Long        '성능을 체크하기 위한 밀리세컨드 변수
    Private st시각ToDateTime As Date

#End Region

#Region "부품과 품목 그리드 관련 자료불러오기"


    ''' <summary>
    ''' Fills lstPart with categories and re-selects Now대분류코드. It always ends by reloading the item
    ''' grid, so every change to the category list also refreshes the items.
    ''' </summary>
    Private Sub 부품그리드자료불러오기()

        Dim da As OleDbDataAdapter
        Dim SQL분류 As String
        Dim dt분류 As DataTable
        Dim ConnDB As New OleDbConnection(ConnStr)
        Dim i As Integer, 증가Row As Integer, NowPartRow As Integer
        '-----------------------------------------------------------

        SQL분류 = ""

        Dim SQL As String
        ' When the menu item is unchecked, rows marked '숨김' are filtered out. Both branches select
        ' the same columns.
        If ctm제외품목보기.Checked = False Then
            SQL = "SELECT m분류, m분류명, m적요, m숨김 FROM 분류 "
            SQL분류 = " AND (m숨김 <> '숨김')"             '숨김 : 업무용이 아님
        Else
            SQL = "SELECT m분류, m분류명, m적요, m숨김 FROM 분류 "
        End If

        Dim 부품구분 = "" : Dim 창고관리 = ""

        ' A non-empty 부품구분 coming back from this call is appended as one more AND condition.
        PART아이디별LOAD(부품구분, 창고관리)

        If 부품구분.Length > 0 Then
            If SQL분류.Length > 0 Then
                SQL분류 = SQL분류 & " AND " & 부품구분
            Else
                SQL분류 = SQL분류 & " AND " & 부품구분
            End If
        End If

        If SQL분류.Length > 0 Then
            ' WHERE 1=1 lets every condition start with " AND ". For example, the hidden filter
            ' alone gives "... WHERE 1=1 AND (m숨김 <> '숨김')".
            SQL = SQL & " WHERE 1=1" & SQL분류
        End If

        SQL &= " ORDER BY m순서, m분류"


        da = New OleDbDataAdapter(SQL, ConnDB)

        dt분류 = New DataTable

        da.Fill(dt분류)

        ' The view is re-sorted by category code. The grid therefore shows rows in m분류 order, not
        ' in the m순서 order of the query.
        dt분류.DefaultView.Sort = "m분류"

        ' Clearing to zero rows first means colours and row locks from an earlier load do not stay
        ' on rows that now hold other categories.
        lstPart.RowCount = 0

        lstPart.RowCount = dt분류.DefaultView.Count

        For i = 0 To dt분류.DefaultView.Count - 1

            With dt분류.DefaultView.Item(i)

                증가Row = i

                ' Column 1 shows the name. Column 2 holds the code that lstPartCB and 한행씩선택 read
                ' back.
                lstPart.Cells(증가Row, 1).Text = .Item("m분류명")
                lstPart.Cells(증가Row, 2).Text = .Item("m분류")
                '선택한 숨김품목을 표시한다.
                If NullToStr(.Item("m숨김")) = "숨김" Then
                    lstPart.Rows(증가Row).ForeColor = Color.Silver  '글씨색 변경
                End If
                ' A title row is shaded gray only when it is not hidden. A hidden row gets a
                ' silver background whether or not it is a title.
                If NullToStr(.Item("m적요")) = "타이틀" AndAlso NullToStr(.Item("m숨김")) = "" Then
                    lstPart.Cells(증가Row, 1).BackColor = Color.Gray    '배경색 변경
                ElseIf NullToStr(.Item("m숨김")) = "숨김" Then
                    lstPart.Cells(증가Row, 1).BackColor = Color.Silver    '배경색 변경
                End If

                ' If Now대분류코드 is not among the rows, NowPartRow stays 0 and the first row is
                ' selected.
                If Now대분류코드 = .Item("m분류") Then
                    NowPartRow = 증가Row
                End If

                '창고의 경우는 입력 막는다.
                If .Item("m분류") = 99 Then

                    '창고분류명은 변경할 수 없다.
                    lstPart.Rows(증가Row).Locked = True

                End If

            End With
        Next i
        lstPart.SetActiveCell(NowPartRow, 0)
        lstPart.AddSelection(NowPartRow, 0, 1, 1)
        FpPart.ShowRow(0, NowPartRow, VerticalPosition.Center)


        lstPart.ColumnHeader.Cells(0, 1).Text = " 총 " & lstPart.RowCount & " 개 기초 분류 "

        ' On the first load the code is still 0, so the first row's code is adopted and the item
        ' load has a category to work with.
        If Now대분류코드 = 0 And lstPart.RowCount > 0 Then
            Now대분류코드 = lstPart.Cells(0, 2).Value
        End If

        품목그리드자료불러오기()

    End Sub

    ''' <summary>
    ''' Reloads the items through DataLoad and then re-selects the row whose item code equals
    ''' Now품목코드. If that code is 0 or not found, nowSelectRow stays 0 and the first row is selected.
    ''' </summary>
    Private Sub 품목그리드자료불러오기(Optional a품목코드 As Boolean = False)

        If aChecked전체수정 = False Then Exit Sub
        If lstPart.RowCount = 0 Then Exit Sub

        st시각ToMiliSeconds = ToMiliSECOND(Now)
        st시각ToDateTime = x서버시계

        Me.Cursor = Cursors.WaitCursor

        DataLoad(a품목코드)

        If lstItem.RowCount > 0 Then
            Dim i As Integer, nowSelectRow As Integer
            If Now품목코드 = 0 Then
                nowSelectRow = 0
            Else
                For i = 0 To lstItem.RowCount - 1
                    If lstItem.Cells(i, au.pos("품목", True, True)).Text = Now품목코드 Then
                        nowSelectRow = i
                        Exit For
                    End If
                Next
            End If
            lstItem.SetActiveCell(nowSelectRow, 0)
            lstItem.AddSelection(nowSelectRow, 0, 1, 1)
            FpItem.ShowRow(0, nowSelectRow, VerticalPosition.Center)
        End If
        F서버시계교정(st시각ToMiliSeconds, st시각ToDateTime)

    End Sub

    ''' <summary>
    ''' Copies the active category row into Now대분류코드 and resets Now품목코드 to 0, so the next item load
    ''' selects the first row. Passing False keeps the current Now대분류명.
    ''' </summary>
    Private Sub lstPartCB(Optional a대분류명 As Boolean = True)
        Dim i As Integer

        i = lstPart.ActiveRowIndex

        If lstPart.RowCount = 0 Then Exit Sub

        ' Val turns an empty or non-numeric cell into 0, which callers treat as "no category
        ' selected".
        Now대분류코드 = Val(lstPart.Cells(i, 2).Text)
        Now품목코드 = 0

        '그리드의 값 대입
        If a대분류명 Then
            Now대분류명 = lstPart.Cells(i, 1).Text
        End If

    End Sub

    ''' <summary>
    ''' Copies the active item row's code, name and model into the Now fields. When the grid is
    ''' empty, only the code and name are cleared.
    ''' </summary>
    Private Sub lstItemEnterCB()

        Dim i As Integer

        i = lstItem.ActiveRowIndex

        If lstItem.RowCount = 0 Then
            Now품목코드 = 0 : Now품명 = ""
        Else

            Now품목코드 = lstItem.Cells(i, au.pos("품목", True, True)).Value
            Now품명 = lstItem.Cells(i, au.pos("품명", True, True)).Text
            Now규격 = lstItem.Cells(i, au.pos("모델", True, True)).Text

        End If


    End Sub
#End Region

#Region "파트그리드우측클릭 수정, 추가, 삭제, 자료수정"

    '수정, 추가, 삭제이벤트 변수
    Private aChanged As Boolean

    ''' <summary>
    ''' Renaming does not write to the database here. It unlocks the name column and puts the spread
    ''' into edit mode, so the name is edited in place. Category 99 is refused.
    ''' </summary>
    Private Sub 부품분류수정(sender As Object, e As EventArgs) Handles bt대분류명수정.Click
        Dim ans As MsgBoxResult


        lstPartCB(False)

        If Now대분류코드 = 99 Then
            MsgBox("변경이 금지된 분류입니다", Microsoft.VisualBasic.MsgBoxStyle.Critical, "금지 분류")
            Exit Sub
        End If

        ans = MsgBox("변경하시겠습니까?", MsgBoxStyle.YesNo, "분류명 수정")

        If ans = MsgBoxResult.Yes Then
            lstPart.Columns(1).Locked = Not (bt대분류명수정.Enabled)
            FpPart.EditMode = True
        End If

    End Sub

    ''' <summary>
    ''' Only clears the aChanged flag.
    ''' </summary>
    Public Sub F자료저장()
        If aChanged = True Then
            aChanged = False
        End If
    End Sub

    ''' <summary>
    ''' Inserts a category with only its name. The new row is then made the current category, so the
    ''' reload that follows selects it. Empty text is refused.
    ''' </summary>
    Private Sub 부품분류추가(sender As Object, e As EventArgs) Handles bt대분류명추가.Click
        Dim ConnDB As OleDbConnection
        Dim cmd As OleDbCommand

        If tb대분류명추가.Text <> "" Then
            ConnDB = New OleDbConnection(ConnStr)

            Try
                ConnDB.Open()
                cmd = ConnDB.CreateCommand

                cmd.CommandText = "INSERT INTO 분류 (m분류명) VALUES(?) "
                cmd.Parameters.AddWithValue("@m분류명", tb대분류명추가.Text)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                cmd.CommandText = "SELECT MAX(m분류) FROM 분류"

                ' The largest m분류 is read back as the new category's code.
                Now대분류코드 = cmd.ExecuteScalar()
                F작업로그기록(ConnDB, tb대분류명추가.Text, "분류테이블", False, "", 0, "추가")

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            Finally
                ConnDB.Close()
            End Try

            tb대분류명추가.Text = ""


            부품그리드자료불러오기()

            tb대분류명추가.Focus()

        Else
            MsgBox("빈칸은 추가할 수 없습니다")

            tb대분류명추가.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected category only when no 부품 row refers to it. It logs the deletion and
    ''' resets the current category to 0, so the reload selects the first row. Category 99 is
    ''' refused, and a code of 0 asks the user to select a category first.
    ''' </summary>
    Private Sub 부품분류삭제(sender As Object, e As EventArgs) Handles bt대분류명삭제.Click

        lstPartCB()

        If Now대분류코드 = 99 Then
            MsgBox("변경이 금지된 분류입니다", Microsoft.VisualBasic.MsgBoxStyle.Critical, "금지 분류")
            Exit Sub
        End If

        If Now대분류코드 > 0 Then
            Dim ConnDB As New OleDbConnection(ConnStr), cmd As OleDbCommand

            ConnDB.Open()

            cmd = ConnDB.CreateCommand
            ' For example, with code 12 this runs "SELECT COUNT(*) FROM 부품 WHERE m분류=12". Any
            ' count other than 0 blocks the delete.
            cmd.CommandText = "SELECT COUNT(*) FROM 부품 WHERE m분류=" & Now대분류코드
            If cmd.ExecuteScalar = 0 Then
                cmd = ConnDB.CreateCommand
                cmd.CommandText = "DELETE FROM 분류 WHERE m분류=" & Now대분류코드
                cmd.ExecuteNonQuery()

                F작업로그기록(ConnDB, Now대분류코드 & "번 분류명 " & Now대분류명, "분류테이블", False, "", 0, "삭제")

                Now대분류코드 = 0

                Now대분류명 = ""
            Else
                ' The connection is closed here because Exit Sub skips the close further down.
                ConnDB.Close()
                MsgBox("등록된 품목이 있어서 삭제할 수 없습니다!", MsgBoxStyle.Critical, "경고!")
                Exit Sub
            End If
            ConnDB.Close()

            부품그리드자료불러오기()
        Else
            MsgBox("대분류를 먼저 선택해 주세요", Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
        End If

    End Sub

#End Region

#Region "텍스트박스 반복 관련"


    ''' <summary>
    ''' Builds a filter from the chosen search field, adds the hidden-item and 부품구분/창고관리 conditions,
    ''' and optionally limits the search to the current category. It loads the matching (category,
    ''' item) pairs into alist and shows the first one; the 반복 button then steps through the rest.
    ''' </summary>
    Private Sub 텍스트박스로우검색(sender As Object, e As EventArgs) Handles bt검색.Click
        Dim sql As String
        Dim daItems As OleDbDataAdapter
        Dim conndb As OleDbConnection
        Dim wildCard As String = ""
        Dim SQL품목 As String


        ' With middle-text search the pattern gets a leading %. For example, "볼트" becomes LIKE
        ' '%볼트%' instead of LIKE '볼트%'.
        If ctm중간문자검색.Checked = True Then wildCard = "%"

        Me.tb검색.Text = STRT(Me.tb검색.Text, "'", "")

        Dim 검색어 As String = Me.tb검색.Text.Replace("'", "''")

        ' Search fields by combo index: 0 name prefix, 1 model prefix, 2 exact code, 3 code not
        ' containing the text, 4 memo number equal, 5 memo number different, 6 barcode prefix.
        ' Each piece starts with ", column", which adds that column to the select list ahead of
        ' the WHERE.
        Select Case cb검색.SelectedIndex
            Case 0 : sql = ", DR.품명" & " WHERE DR.품명 LIKE '" & wildCard & 검색어 & "%'"
            Case 1 : sql = ", DR.모델" & " WHERE DR.모델 LIKE '" & wildCard & 검색어 & "%'"
            Case 2 : sql = ", DR.품목코드" & " WHERE DR.품목코드 = '" & 검색어 & "'"
            Case 3 : sql = ", DR.품목코드" & " WHERE DR.품목코드 Not Like '%" & 검색어 & "%'"
            Case 4 : sql = ", DRA.적요순번" & " WHERE DRA.적요순번 = " & drVAL(Me.tb검색.Text, True)
            Case 5 : sql = ", DRA.적요순번" & " WHERE DRA.적요순번 <> " & drVAL(Me.tb검색.Text, True)
            Case 6 : sql = ", DR.바코드" & " WHERE DR.바코드 LIKE '" & 검색어 & "%'"
        End Select

        If Not ctm제외품목보기.Checked Then
            sql = sql & " AND DR.숨김 <> '숨김'"
        End If

        Dim 부품구분 As String = ""
        Dim 창고관리 As String = ""

        PART아이디별LOAD(부품구분, 창고관리)

        If 부품구분.Length > 0 Then
            sql = sql & " AND " & 부품구분
        End If
        If 창고관리.Length > 0 Then
            sql = sql & " AND " & 창고관리
        End If

        ' The empty-text check runs after the filter is built but before any query is made.
        If Me.tb검색.Text = "" Then
            MsgBox("빈칸은 찾을 수 없습니다")
            Exit Sub
        End If


        ' Without whole-database search, results are limited to the selected category. lstPartCB
        ' also resets Now품목코드 to 0.
        If ck전체검색.Checked = False Then
            lstPartCB()
            If Now대분류코드 > 0 Then
                sql = sql & " AND DA.분류번호 = " & Now대분류코드
            Else
                MsgBox("대분류를 먼저 선택해 주세요", MsgBoxStyle.Information, "안내")
                Exit Sub
            End If
        End If

        conndb = New OleDbConnection(ConnStr)
        SQL품목 = "SELECT DR.분류, DR.품목" & sql & " ORDER BY DR.분류, 품명"

        daItems = New OleDbDataAdapter(SQL품목, conndb)

        Dim ItemsDT As New DataTable()

        Try

            daItems.Fill(ItemsDT)
        Catch ex As Exception
            ' On failure the message shows together with the SQL text, and the previous alist and
            ' button state are kept.
            MsgBox(ex.Message & vbCrLf & SQL품목)
            Exit Sub
        End Try

        alist = New ArrayList

        Dim index As Integer
        For index = 0 To ItemsDT.Rows.Count - 1
            '2차원 배열을 생성하는 꼼수[분류코드][품목코드]
            alist.Add(New Integer(1) {ItemsDT.Rows(index).Item("분류"),
                                      ItemsDT.Rows(index).Item("품목")})
        Next

        ' The counter starts at the first match, and the button shows how many matches remain. For
        ' example, 4 matches give "반복(3" and display match 0.
        ar코드 = 0
        If alist.Count > 0 Then
            If alist.Count > 1 Then
                bt반복.Enabled = True
                bt반복.Text = "반복(" & alist.Count - 1
            Else
                bt반복.Enabled = False
                bt반복.Text = "반복"
            End If

            한행씩선택()
        Else
            bt반복.Text = "반복"
            bt반복.Enabled = False
            SIGN("찾으시는 사항이 존재하지 않습니다", 2, "검색", True, False, True)
        End If

        Me.FpItem.Focus()

    End Sub

    ''' <summary>
    ''' Advances to the next match. With 4 matches, clicks move ar코드 to 1 ("반복(2"), then 2 ("반복(1"),
    ''' then 3, where 3 &gt;= 3 disables the button.
    ''' </summary>
    Private Sub 다음행선택(sender As Object, e As EventArgs) Handles bt반복.Click

        ar코드 = ar코드 + 1

        If ar코드 >= alist.Count - 1 Then
            bt반복.Text = "반복"
            bt반복.Enabled = False
        Else
            bt반복.Text = "반복(" & alist.Count - ar코드 - 1
        End If

        한행씩선택()

    End Sub

    ''' <summary>
    ''' Looks for the category row whose code equals alist(ar코드)(0), selects it and reloads the item
    ''' grid. It then selects the item row whose code equals alist(ar코드)(1). If the category is not
    ''' in the grid, nothing changes.
    ''' </summary>
    Private Sub 한행씩선택()
        Dim i As Integer, j As Integer

        For i = 0 To lstPart.RowCount - 1

            If alist(ar코드)(0) = drVAL(lstPart.Cells(i, 2).Text, True) Then

                lstPart.SetActiveCell(i, 0)
                lstPart.AddSelection(i, 0, 1, 1)
                FpPart.ShowRow(0, i, VerticalPosition.Center)

                ' Now대분류코드 is kept in step with the selected row before the item grid is reloaded.
                Now대분류코드 = Val(lstPart.Cells(i, 2).Text)

                품목그리드자료불러오기()

                For j = 0 To lstItem.RowCount - 1
                    ' Now품목코드 is not updated, so this loop places the selection on the matched
                    ' item after the reload has made its own selection.
                    If alist(ar코드)(1) = drVAL(lstItem.Cells(j, au.pos("품목", True, True)).Text, True) Then
                        lstItem.SetActiveCell(j, 0)
                        lstItem.AddSelection(j, 0, 1, 1)
                        FpItem.ShowRow(0, j, VerticalPosition.Center)
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub

#End Region

End Class
