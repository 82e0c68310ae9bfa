Option Strict Off
Option Explicit On

Partial Public Class DeskLoginSelector
    Inherits System.Windows.Forms.Form

    '=======================================================================
    '== 'PRIVATE' 변수 선언부 ==
    Private s접속문자열 As String       '접속문자열(커넥션 문자열)
    ''' <summary>
    ''' An empty string means success. F루틴_공지 and F루틴_상위공통코드업데이트 reset it to "" before they do any
    ''' work and store a validation or exception message in it. The click handlers read it
    ''' afterwards to choose between showing the message and resetting the screen.
    ''' </summary>
    Private s처리메시지 As String       'sub 메소드로부터 전달되는 메시지

    ''' <summary>
    ''' The grid column positions below are assigned in Fcp전체초기화 only when grid setup is requested.
    ''' The load, update and format-check routines all index cells through them.
    ''' </summary>
    Private n체크박스열 As Integer      '체크박스 위치 1
    Private n공지ID열 As Integer      '공지 ID 위치
    Private n시작열 As Integer      '시작 위치
    Private n종료열 As Integer      '종료 위치
    ''' <summary>
    ''' Column count applied to fp1_Sheet1 on reset and whenever a load returns no rows; the header
    ''' writes address indices 0 to 7.
    ''' </summary>
    Private n그리드열수 As Integer      '총 그리드 column 개수
    '=======================================================================

    '=========================================================================
    '== 자동 초기값 채우기 ==
    Private Sub F초기값설정(Optional ByVal 조회 As Boolean = False, Optional ByVal 딜리미터및그리드칼럼생성 As Boolean = True)
        ' Resets the controls, then optionally rebuilds the grid and reloads counts, and with 조회
        ' also refreshes the calendar and query. The cursor is restored both in Catch and after
        ' it, so an exception never leaves the wait cursor showing.
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The reset must run before the binding because it assigns the column indices and
            ' ColumnCount that F인스턴스바인딩생성 writes into.
            Call Fcp전체초기화(딜리미터및그리드칼럼생성)

            If 딜리미터및그리드칼럼생성 Then Call F인스턴스바인딩생성()

            If 조회 Then

                ' The handlers listen to Click, so setting SelectedIndex in code does not re-enter
                ' this routine through TabControl1_Click.
                Me.TabControl1.SelectedIndex = 0

                Call F달력표시()
                Call F조회()

            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    '=========================================================================
    '== 화면내 전체 콤포넌트 초기화 ==

    Private Sub Fcp전체초기화(Optional ByVal ini_그리드 As Boolean = True)

        ' Fills the code list with "1" to "100" through implicit conversion (index 0 gives "1",
        ' index 99 gives "100"). Setting SelectedIndex after Clear raises SelectedIndexChanged,
        ' which already navigates the preview once before the explicit call below.
        Dim welcome() As String = New String(99) {}
        Dim i As Integer
        For i = 0 To 99
            welcome(i) = (i + 1)
        Next
        cb선택코드.Items.Clear()
        cb선택코드.Items.AddRange(welcome)
        cb선택코드.SelectedIndex = 0

        Call F콤보박스_선택코드()

        ' The hour list holds 24 entries for 0 to 23. The minute list holds 12 five-minute steps,
        ' 0 to 55, plus gc분형식최종 at index 12. F루틴_공지 compares SelectedIndex values, so index order
        ' must match time order.
        Dim strHour(23) As String
        Dim strMin(12) As String
        For i = 0 To 23
            strHour(i) = Format(i, gc시간형식)
        Next
        For i = 0 To 11
            strMin(i) = Format(i * 5, gc분형식)
        Next
        strMin(12) = gc분형식최종

        cb시작시.Items.Clear()
        cb종료시.Items.Clear()
        cb시작분.Items.Clear()
        cb종료분.Items.Clear()
        cb시작시.Items.AddRange(strHour)
        cb종료시.Items.AddRange(strHour)
        cb시작분.Items.AddRange(strMin)
        cb종료분.Items.AddRange(strMin)
        cb시작시.SelectedIndex = 0
        cb종료시.SelectedIndex = 0
        cb시작분.SelectedIndex = 0
        cb종료분.SelectedIndex = 0

        '=======================================================================
        For i = 0 To 5
            ' Clears the 6-by-7 calendar grid, where each day uses two cells on odd rows and the
            ' first cell spans both columns. For example, i=2 and j=3 clear row 5, columns 6 and
            ' 7.
            For j As Integer = 0 To 6
                Me.FpS.Cells(i * 2 + 1, j * 2).Note = ""
                Me.FpS.Cells(i * 2 + 1, j * 2).Text = ""
                Me.FpS.Cells(i * 2 + 1, j * 2).ColumnSpan = 2
                Me.FpS.Cells(i * 2 + 1, j * 2).BackColor = Color.White

                Me.FpS.Cells(i * 2 + 1, j * 2 + 1).Note = ""
                Me.FpS.Cells(i * 2 + 1, j * 2 + 1).Text = ""
                Me.FpS.Cells(i * 2 + 1, j * 2 + 1).BackColor = Color.White
            Next
        Next

        '=======================================================================
        '== 그리드 ==
        If ini_그리드 Then


            ' Fixed positions: checkbox 0, hidden ID 1, number 2, start date 3, start time 4, end
            ' date 5, end time 6, remark 7.
            n체크박스열 = 0
            n공지ID열 = 1
            n번호열 = 2
            n시작열 = 3
            n시작시간열 = 4
            n종료열 = 5
            n종료시간열 = 6
            n비고열 = 7

            '=======================================================================
            '== 그리드에 헤더 표시 ==

            Try

                ' Setting the row count to zero drops the previous rows before the column count is
                ' reapplied.
                Me.fp1_Sheet1.RowCount = 0
                Me.fp1_Sheet1.ColumnCount = n그리드열수

                ' Any exception in these header writes, such as an index at or beyond ColumnCount,
                ' is swallowed, and the column setup loop below still runs.
                Me.fp1_Sheet1.ColumnHeader.Cells(0, n체크박스열).Text = "선택"
                Me.fp1_Sheet1.ColumnHeader.Cells(0, n공지ID열).Text = "공지ID"
                Me.fp1_Sheet1.ColumnHeader.Cells(0, n번호열).Text = "번호"
                Me.fp1_Sheet1.ColumnHeader.Cells(0, n시작열).Text = "시작일"
                Me.fp1_Sheet1.ColumnHeader.Cells(0, n시작시간열).Text = "시작시간"
                Me.fp1_Sheet1.ColumnHeader.Cells(0, n종료열).Text = "종료일"
                Me.fp1_Sheet1.ColumnHeader.Cells(0, n종료시간열).Text = "종료시간"
                Me.fp1_Sheet1.ColumnHeader.Cells(0, n비고열).Text = "비고"

            Catch excep As Exception

            End Try

            ' The checkbox column cannot be sorted. The ID column is hidden but still holds the
            ' value that F루틴_상위공통코드업데이트 reads.
            For i = 0 To Me.fp1_Sheet1.ColumnCount - 1


                If i = n체크박스열 Then
                    Me.fp1.ActiveSheet.SetColumnWidth(i, 50)
                ElseIf i = n번호열 Then
                    Me.fp1.ActiveSheet.SetColumnWidth(i, 40)
                ElseIf i = n비고열 Then
                    Me.fp1.ActiveSheet.SetColumnWidth(i, 110)
                Else
                    Me.fp1.ActiveSheet.SetColumnWidth(i, 60)
                End If

                '=======================================================================
                '= 헤더 클릭시 정렬허용
                If i = n체크박스열 Then
                    Me.fp1.ActiveSheet.SetColumnAllowAutoSort(i, False)
                Else
                    Me.fp1.ActiveSheet.SetColumnAllowAutoSort(i, True)
                End If
                '= 헤더 클릭시 필터기능 비허용 
                Me.fp1.ActiveSheet.SetColumnAllowFilter(i, False)
                If i = n공지ID열 Then
                    Me.fp1.ActiveSheet.SetColumnVisible(i, False)
                Else
                    Me.fp1.ActiveSheet.SetColumnVisible(i, True)
                End If


            Next

        End If

    End Sub
    '=======================================================================
    Private Sub rd메인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd메인.Click, rd공지.Click, rd베너.Click
        ' Rebuilds the grid for the newly chosen type. Only when the first tab is active are the
        ' calendar and query refreshed as well.
        If Me.b달력초기화 = False Then Exit Sub

        If Me.TabControl1.SelectedIndex = 0 Then
            F초기값설정(True, True)
        Else
            F초기값설정(False, True)
        End If

    End Sub
    ''' <summary>
    ''' Same rule as the radio handler: a full refresh on tab 0, otherwise only the reset and the
    ''' count load.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        If Me.b달력초기화 = False Then Exit Sub

        If Me.TabControl1.SelectedIndex = 0 Then
            F초기값설정(True, True)
        Else
            F초기값설정(False, True)
        End If

    End Sub

    '=======================================================================
    '== 자동 로딩 조회 로직 ==
    Private Sub F인스턴스바인딩생성()

        ' Every branch below replaces this default. Each variant returns one row of four counts
        ' for its code type: total, ended (end before now), active (now between start and end,
        ' inclusive) and waiting (start after now). The branch also sets the save caption and
        ' highlights the chosen radio button in blue.
        Dim sQuery As String
        sQuery = "SELECT COUNT(*) FROM 공지;"

        If rd메인.Checked Then

            sQuery = "SELECT ( SELECT COUNT(*) FROM 공지 WHERE 코드타입='Platform1' ) AS 메인전체, ( SELECT COUNT(*) FROM 공지 WHERE 공지종료일시 < GETDATE() AND 코드타입='Platform1' ) AS 메인사용안함 , ( SELECT COUNT(*) FROM 공지 WHERE GETDATE() BETWEEN 공지시작일시 AND 공지종료일시 AND 코드타입='Platform1' ) AS 메인사용중 , ( SELECT COUNT(*) FROM 공지 WHERE GETDATE() < 공지시작일시 AND 코드타입='Platform1' ) AS 메인대기 ;"

            bt저장.Text = "메인저장"

            rd메인.ForeColor = Color.Blue
            rd공지.ForeColor = Color.Black
            rd베너.ForeColor = Color.Black

        ElseIf rd공지.Checked Then

            sQuery = "SELECT ( SELECT COUNT(*) FROM 공지 WHERE 코드타입='Platform2' ) AS 공지전체, ( SELECT COUNT(*) FROM 공지 WHERE 공지종료일시 < GETDATE() AND 코드타입='Platform2' ) AS 공지사용안함 , ( SELECT COUNT(*) FROM 공지 WHERE GETDATE() BETWEEN 공지시작일시 AND 공지종료일시 AND 코드타입='Platform2' ) AS 공지사용중 , ( SELECT COUNT(*) FROM 공지 WHERE GETDATE() < 공지시작일시 AND 코드타입='Platform2' ) AS 공지대기 ;"
            bt저장.Text = "공지저장"

            rd메인.ForeColor = Color.Black
            rd공지.ForeColor = Color.Blue
            rd베너.ForeColor = Color.Black
        Else
            sQuery = "SELECT ( SELECT COUNT(*) FROM 공지 WHERE 코드타입='Platform3' ) AS 베너전체, ( SELECT COUNT(*) FROM 공지 WHERE 공지종료일시 < GETDATE() AND 코드타입='Platform3' ) AS 베너사용안함 , ( SELECT COUNT(*) FROM 공지 WHERE GETDATE() BETWEEN 공지시작일시 AND 공지종료일시 AND 코드타입='Platform3' ) AS 베너사용중 , ( SELECT COUNT(*) FROM 공지 WHERE GETDATE() < 공지시작일시 AND 코드타입='Platform3' ) AS 베너대기 ;"

            bt저장.Text = "베너저장"

            rd메인.ForeColor = Color.Black
            rd공지.ForeColor = Color.Black
            rd베너.ForeColor = Color.Blue

        End If

        ' Query failures are swallowed, so dsPasser stays empty and the grid falls back to zero
        ' rows.
        Dim conn As New SqlClient.SqlConnection(s접속문자열)

        Dim dsPasser As New DataTable

        Using cmd As New SqlClient.SqlCommand(sQuery, conn)
            Try
                '서버 접속
                If conn.State = ConnectionState.Closed Then conn.Open()

                '데이터리더로부터 조회한 데이타 획득
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    '데이타리더로 조회한 데이타를 유저테이블에 복사(채우기) 
                    dsPasser.Load(dr)
                End Using

            Catch ex As Exception
            End Try
        End Using

        '=======================================================================
        '== 그리드 조회부분 ==
        Me.a시작목록 = New ArrayList
        ' Both lists are recreated here, so they hold only the rows of this load.
        Me.a종료목록 = New ArrayList
        With dsPasser
            Dim i As Integer
            ' When no rows come back, the grid is emptied but keeps n그리드열수 columns.
            If .DefaultView.Count = 0 Then
                Me.fp1_Sheet1.RowCount = 0
                Me.fp1_Sheet1.ColumnCount = n그리드열수
            Else

                Try
                    Me.fp1_Sheet1.RowCount = .DefaultView.Count
                    ' The column count becomes the result's column count, since the expression
                    ' equals Columns.Count, and replaces n그리드열수 for this load.
                    Me.fp1_Sheet1.ColumnCount = .Columns.Count - 1 + 1
                Catch ex As Exception
                    Exit Sub
                End Try

                If .DefaultView.Count > 0 Then
                    With .DefaultView

                        For i = 0 To Me.fp1_Sheet1.RowCount - 1
                            With .Item(i)

                                ' The checkbox cell is set before the Try, so every row gets one
                                ' even if reading its fields fails.
                                Call sUtil.fpCellType(fp1.ActiveSheet.Cells(i, n체크박스열), False, "Boolean", False)

                                Try
                                    Call sUtil.fpCellType(fp1.ActiveSheet.Cells(i, n공지ID열), .Item("Index"), "Label", False)


                                    Call sUtil.fpCellType(fp1.ActiveSheet.Cells(i, n번호열), .Item("Query_번호"), "Label", True)
                                    Call sUtil.fpCellType(fp1.ActiveSheet.Cells(i, n시작열), .Item("Query_일자보이기"), "Label", True)
                                    Call sUtil.fpCellType(fp1.ActiveSheet.Cells(i, n시작시간열), .Item("Query_시작시간"), "Label", True)
                                    Call sUtil.fpCellType(fp1.ActiveSheet.Cells(i, n종료열), .Item("Query_마지막일자보이기"), "Label", True)
                                    Call sUtil.fpCellType(fp1.ActiveSheet.Cells(i, n종료시간열), .Item("Query_마지막일시간"), "Label", True)
                                    Call sUtil.fpCellType(fp1.ActiveSheet.Cells(i, n비고열), .Item("Query_비고"), "label", False)

                                    ' These values are added only after every field of the row has
                                    ' been read. A row that throws adds nothing, so list positions
                                    ' can differ from grid row numbers.
                                    a시작목록.Add(fp1.ActiveSheet.Cells(i, n시작열).Value)
                                    a종료목록.Add(fp1.ActiveSheet.Cells(i, n종료열).Value)


                                Catch ex As Exception
                                    ' A row whose fields could not be read has its checkbox cell
                                    ' marked Locked.
                                    fp1.ActiveSheet.Cells(i, n체크박스열).Locked = True
                                End Try

                            End With
                        Next
                    End With
                End If

            End If

        End With

    End Sub

    '=======================================================================
    '== 콤보박스_변경 ==
    Private Sub FcomboBox_변경(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb선택코드.SelectedIndexChanged

        ' Changing the code refreshes the preview for the current type.
        Call F콤보박스_선택코드()
    End Sub
    ''' <summary>
    ''' Builds the preview URL from the checked radio button. For example, with the notice option
    ''' and code "7" the URL is platform2 &amp; "&amp;pl_cd_1=7". Banner is the fallback when
    ''' neither of the other two options is checked.
    ''' </summary>
    Private Sub F콤보박스_선택코드()

        Dim a_scrstr As String = ""
        '-----------------------------------------------------------------------

        If rd메인.Checked Then

            a_scrstr = platform1 & "&pl_cd_0=" & cb선택코드.Text

        ElseIf rd공지.Checked Then

            a_scrstr = platform2 & "&pl_cd_1=" & cb선택코드.Text

        Else

            a_scrstr = platform베너 & "&pl_cd_ad=" & cb선택코드.Text

        End If

        wb공지.Navigate(a_scrstr)


    End Sub

    '=======================================================================
    '== 데이터 저장 ==
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click

        ' All three branches pass an empty string, so the saved record's @공지제목 parameter is always
        ' "".
        If rd메인.Checked Then

            Call F루틴_공지("")

        ElseIf rd공지.Checked Then
            '=======================================================================
            '== 루틴 업데이트 ==

            Call F루틴_공지("")

        Else
            Call F루틴_공지("")

        End If

        ' On success, F초기값설정(False) resets the controls and rebuilds the grid but does not refresh
        ' the calendar or query.
        If s처리메시지.Length > 0 Then
            MsgBox(s처리메시지)
            '= 메세지 출력후 종료 =
        Else

            '=======================================================================
            '== 모든 처리가 성공적으로 수행되었을 경우 콤트롤 초기화 및 재조회 ==
            Call F초기값설정(False)

        End If


    End Sub
    '=======================================================================
    '== 선택 데이터 처리 ==
    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click

        ' Every branch makes the same call. The update works only on checked grid rows, whatever
        ' type is selected.
        If rd메인.Checked Then

            Call F루틴_상위공통코드업데이트("")

        ElseIf rd공지.Checked Then

            Call F루틴_상위공통코드업데이트("")

        Else
            Call F루틴_상위공통코드업데이트("")

        End If

        ' A non-empty message is shown and the grid keeps its checks. Otherwise the screen is
        ' reset and reloaded.
        If s처리메시지.Length > 0 Then
            MsgBox(s처리메시지)
        Else
            Call F초기값설정(False)

        End If

    End Sub
    '=======================================================================
    '== 데이터 수정 ==
    Private Sub F루틴_상위공통코드업데이트(ByVal 코드타입 As String)

        ' Builds one placeholder per checked row, numbered from chkValues.Count before each Add,
        ' so the names run @id0, @id1 and so on and match the parameter loop below. For example,
        ' with rows 0 and 3 checked the list becomes "@id0" & gc콤마구분자 & "@id1", bound to those
        ' rows' hidden IDs. With no rows checked the IN list is empty, the server rejects the
        ' statement and its message ends up in s처리메시지.
        s처리메시지 = ""
        Dim i As Integer = 0
        Dim sQuery As String = ""
        Dim chk_str As String = ""
        Dim chkValues As New ArrayList

        Dim conn As New SqlClient.SqlConnection(s접속문자열)

        '== 조건을 설정 ==
        For i = 0 To fp1_Sheet1.RowCount - 1
            ' With Option Strict Off this compares the cell object to True. An empty or unchecked
            ' cell does not match.
            If fp1_Sheet1.Cells(i, n체크박스열).Value = True Then
                If chk_str.Length > 0 Then
                    chk_str = chk_str & gc콤마구분자
                End If
                chk_str = chk_str & "@id" & chkValues.Count
                chkValues.Add(fp1_Sheet1.Cells(i, n공지ID열).Value)
            End If
        Next

        sQuery = String.Empty

        sQuery = sQuery & "UPDATE 상위공통코드 SET 지역사용여부 = '사용' "
        sQuery = sQuery & " WHERE QUAVARA_ID IN ( " & chk_str & " ) "

        Try
            Using cmd As New SqlClient.SqlCommand(sQuery, conn)
                Try
                    If conn.State = ConnectionState.Closed Then conn.Open()

                    For n As Integer = 0 To chkValues.Count - 1
                        cmd.Parameters.AddWithValue("@id" & n, chkValues(n))
                    Next
                    cmd.ExecuteNonQuery()

                Catch ex As System.Data.SqlClient.SqlException
                    s처리메시지 = ex.Message
                    '접속에 실패했습니다 : 네트웍연결 확인필요 
                Catch ex As Exception
                    s처리메시지 = ex.Message
                Finally
                    ' The connection is closed whether the update succeeds or fails. Exceptions
                    ' raised outside the inner Try are ignored and leave s처리메시지 empty.
                    conn.Close() '= 오브젝트 클로즈
                End Try
            End Using
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Validates the chosen period, runs F날짜체크_공지 and inserts the record only if both pass. Any
    ''' stop is signalled through s처리메시지, which bt저장_Click shows.
    ''' </summary>
    Private Sub F루틴_공지(ByVal 코드타입 As String)

        s처리메시지 = ""

        Dim D1 As System.DateTime
        ' The picker text is converted to DateTime implicitly, and D1 and D2 are compared directly
        ' below.
        D1 = dt1.Text
        Dim D1str As String '전달형식 변환 

        Dim D2 As System.DateTime
        D2 = dt2.Text
        Dim D2str As String '전달형식 변환


        Dim h1 As String 'hour 1
        Dim m1 As String 'minute 1 
        Dim t1str As String

        ' Dates are sent as yyyy-MM-dd strings. Times join the two combo texts with a colon, so
        ' "09" and "30" give "09:30".
        D1str = D1.ToString("yyyy-MM-dd")
        h1 = cb시작시.Text.ToString
        m1 = cb시작분.Text.ToString
        t1str = h1 + ":" + m1

        D2str = D2.ToString("yyyy-MM-dd")
        Dim h2 As String 'hour 2 
        Dim m2 As String 'minute 2  
        Dim t2str As String
        h2 = cb종료시.Text.ToString
        m2 = cb종료분.Text.ToString
        t2str = h2 + ":" + m2

        '=======================================================================
        '== 유효성 체크 로직 ==
        '=======================================================================
        '== (1) 입력 확인체크 로직 ==


        If D1 > D2 Then

            ' A start date after the end date is rejected. On the same date the hour indices are
            ' compared first, then the minute indices.
            s처리메시지 = "종료일이 시작일보다 앞선 날짜입니다. 확인하세요"

        ElseIf D1 = D2 Then

            ' This relies on the combo items being in ascending order. For example, on the same
            ' day, start hour index 10 with minute index 6 against end hour index 10 with minute
            ' index 6 is rejected as equal.
            If cb시작시.SelectedIndex > cb종료시.SelectedIndex Then
                '콤보박스 인덱스 비교 

                s처리메시지 = "시작시가 종료시 보다 앞입니다. 확인하세요."

            ElseIf cb시작시.SelectedIndex = cb종료시.SelectedIndex Then

                If cb시작분.SelectedIndex >= cb종료분.SelectedIndex Then

                    s처리메시지 = "시작시간과 종료시간이 같거나 종료시간이 시작시간보다 앞입니다.."

                End If
            End If
        End If

        ' Input errors stop the routine before the database is touched. The conflict check
        ' receives the same date and time strings that the insert will use.
        If s처리메시지.Length > 0 Then
            Exit Sub

        Else

            '=======================================================================
            '== 날짜 시작,종료 체크 로직 ==
            If F날짜체크_공지(코드타입, D1str, t1str, D2str, t2str, 0) = True Then
            Else
                Exit Sub
                '= 메시지 출력 및 종료 =
            End If

        End If

        Dim sQuery As String = ""
        '= 정보 입력쿼리 =
        sQuery = String.Empty

        ' All values are bound as parameters, and dates and times are passed as strings. 코드타입 goes
        ' to @공지제목, the code text to @공지코드, and the trimmed remark to @링크.
        sQuery = sQuery & "INSERT INTO MT JOIN SELECT * FROM CLICK WHERE "
        sQuery = sQuery & "'', @공지제목 , @공지코드 , @공지시작일시 , @공지시작시간 , @공지종료일시 , @공지종료시간 , @링크 "

        Dim conn As New SqlClient.SqlConnection(s접속문자열)
        '커넥션 클래스 

        Try
            ' The connection opens before the command runs. A failure to open is caught by the
            ' outer Catch and stored in s처리메시지.
            Using cmd As New SqlClient.SqlCommand
                '커맨드 스트링 클래스 

                If conn.State = ConnectionState.Closed Then conn.Open()

                With cmd
                    .Connection = conn
                    .CommandType = CommandType.Text

                    .CommandText = sQuery

                    '커맨드 프로퍼티 매개변수 추가 
                    .Parameters.AddWithValue("@공지제목", 코드타입)
                    .Parameters.AddWithValue("@공지코드", cb선택코드.Text.ToString)
                    .Parameters.AddWithValue("@공지시작일시", D1str)
                    .Parameters.AddWithValue("@공지시작시간", t1str)
                    .Parameters.AddWithValue("@공지종료일시", D2str)
                    .Parameters.AddWithValue("@공지종료시간", t2str)
                    .Parameters.AddWithValue("@링크", tb비고.Text.ToString.Trim)
                End With

                Try
                    '커맨드 객체 실행 .
                    cmd.ExecuteNonQuery()

                Catch ex As System.Data.SqlClient.SqlException
                    s처리메시지 = ex.Message
                    '접속에 실패했습니다 : 네트웍연결 확인필요 
                Catch ex As Exception
                    s처리메시지 = ex.Message
                    '데이터 insert 실패시 : insert 문 확인요망  
                Finally
                    conn.Close()
                End Try
            End Using
        Catch ex As Exception
            s처리메시지 = ex.Message
        End Try

        If s처리메시지.Length > 0 Then
            Exit Sub

        End If

    End Sub

    '=======================================================================
    '== 그리드 입력값 형식 체크 ==
    Public Function F형식오류체크(ByVal ColumnIndex As Integer, ByVal getStr As String) As Boolean
        ' Returns True only when the text fits the column's format. Date columns need 10
        ' characters with exactly 8 extracted digits plus the separator positions, and time
        ' columns need 5 characters with 4 digits. The number column needs 1 or 2 characters with
        ' a value from 1 to 10: "7" passes and "12" fails. Remarks always pass, and any other
        ' column falls through to False.
        Dim i날짜구분1 As Integer = 0
        Dim i날짜구분2 As Integer = 0
        Dim i시간구분 As Integer = 0
        Dim sz숫자 As String = ""
        Dim i번호 As Integer

        sz숫자 = sUtil.ExtractNumber(getStr)

        Select Case ColumnIndex
            Case n시작열, n종료열
                i날짜구분1 = getStr.IndexOf("")
                i날짜구분2 = getStr.IndexOf("", 5)
                If getStr.Length = 10 AndAlso sz숫자.Length = 8 AndAlso i날짜구분1 = 4 AndAlso i날짜구분2 = 7 Then
                    Return True
                End If
            Case n시작시간열, n종료시간열
                i시간구분 = getStr.IndexOf("")
                If getStr.Length = 5 AndAlso sz숫자.Length = 4 AndAlso i시간구분 = 2 Then
                    Return True
                End If
            Case n번호열
                i번호 = CInt(util.drVAL(sz숫자, True))
                If (getStr.Length = 1 Or getStr.Length = 2) AndAlso i번호 > 0 AndAlso i번호 < 11 Then
                    Return True
                End If
            Case n비고열
                Return True
        End Select

        Return False
    End Function

End Class
