Public Class GS_Selector
    ''' <summary>
    ''' True means no customer filter, so F검색 lets every customer code through; it is recomputed
    ''' from the range boxes when the form closes.
    ''' </summary>
    Public is거래처전체출력 As Boolean = True
    Public is사원전체출력 As Boolean = True
    Public c거래처조건 As String = ""
    Public c사원조건 As String = ""
    ''' <summary>
    ''' Holds the allowed customer codes, sorted on 거래처코드 so that F검색 can look them up with
    ''' DefaultView.Find.
    ''' </summary>
    Public dt거래처 As New DataTable
    Public dt사원 As New DataTable
    ''' <summary>
    ''' A single customer code, used instead of the range when ck개별거래처 is checked and the value is
    ''' above zero.
    ''' </summary>
    Public mCust As Integer
    Public mSa As Integer


    Dim cn As New OleDb.OleDbConnection(config.ConnStr)
    Dim da As OleDb.OleDbDataAdapter

    ''' <summary>
    ''' The filters are rebuilt on every close, whether through bt확인 or the window's close box, so
    ''' callers read the fields only after the form has closed.
    ''' </summary>
    Private Sub GS_SelectorCode_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        g거래처사원()

    End Sub


    ''' <summary>
    ''' Clears the previous filter, then builds the customer filter and the employee filter in that
    ''' order, loading each allowed-code table only when its range is not empty.
    ''' </summary>
    Private Sub g거래처사원()
        is거래처전체출력 = False
        is사원전체출력 = False
        c거래처조건 = ""
        c사원조건 = ""
        dt거래처 = New DataTable
        dt사원 = New DataTable


        ' The raw text is tested here, while the TextChanged handlers trim it first.
        If (Me.tb거래처시작범위.Text = "" And Me.tb거래처끝범위.Text = "") Then
            is거래처전체출력 = True
        Else
            is거래처전체출력 = False
        End If

        If (Me.tb사원시작범위.Text = "" And Me.tb사원끝범위.Text = "") Then
            is사원전체출력 = True
        Else
            is사원전체출력 = False
        End If


        Dim str거래처코드, str거래처조건, str정렬, str쿼리문 As String
        Dim str결과 As String()
        ' SelectedIndex + 1 turns the zero-based combo position into a one-based choice; the
        ' result array holds the code list, the sort and the condition at indexes 0, 1 and 2.
        str결과 = MainUt.NTXSEL("거래처", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
        str거래처코드 = str결과(0)
        str정렬 = str결과(1)
        If str정렬 = "2" Then
            str정렬 = "4"
        End If
        str거래처조건 = str결과(2)
        c거래처조건 = MainUt.P정렬범위(str거래처조건, Me.tb거래처시작범위.Text, Me.tb거래처끝범위.Text, False, False)

        If is거래처전체출력 Then
            str쿼리문 = "select m.code as 거래처코드	from Mecu m	inner join	gprsjoin g on g.co_code = m.Code"
        ElseIf ck개별거래처.Checked And mCust > 0 Then
            str쿼리문 = "select m.code as 거래처코드	from Mecu m	inner join	gprsjoin g on g.co_code = m.Code	Where m.Code = " & mCust

        Else

            ' The code list is appended straight after "in (", so str결과(0) must carry both the
            ' codes and the closing parenthesis.
            str쿼리문 = "select m.Code as 거래처코드	from Mecu m	inner join	gprsjoin g on g.co_code = m.Code	Where m.code in (" & str거래처코드
        End If


        If is거래처전체출력 = False Then

            da = New OleDb.OleDbDataAdapter(str쿼리문, cn)
            da.Fill(dt거래처)
            ' Find in F검색 works only on a sorted view, so this sort must stay in place.
            dt거래처.DefaultView.Sort = "거래처코드"
            If (is거래처전체출력 = False And dt거래처.DefaultView.Count = 0) Then


                Me.Cursor = Cursors.Arrow
                util.SIGN("거래처의 정보가 없습니다.", 2, "오류메세지", True, False, True)


                ' Leaving here skips the employee filter, so dt사원 stays as the empty table set
                ' above.
                Exit Sub


            End If
        End If

        str결과 = MainUt.NTXSEL("사원", cb사원정렬.SelectedIndex + 1, tb사원시작범위.Text, tb사원끝범위.Text)
        str거래처코드 = str결과(0)
        str정렬 = str결과(1)
        str거래처조건 = str결과(2)
        c사원조건 = MainUt.P정렬범위(str거래처조건, Me.tb사원시작범위.Text, Me.tb사원끝범위.Text, False, False)

        If is사원전체출력 Then
            str쿼리문 = "select Code as 사원코드	from MeSA"
        ElseIf ck개별사원.Checked And mSa > 0 Then
            str쿼리문 = "select Code as 사원코드	from MeSA	Where Code = " & mSa
        Else

            str쿼리문 = "select Code as 사원코드	from MeSA	Where Code in (" & str거래처코드
        End If



        If is사원전체출력 = False Then


            da = New OleDb.OleDbDataAdapter(str쿼리문, cn)
            da.Fill(dt사원)
            dt사원.DefaultView.Sort = "사원코드"
            If (is사원전체출력 = False And dt사원.DefaultView.Count = 0) Then
                cn.Close()
                Me.Cursor = Cursors.Arrow
                util.SIGN("사원의 정보가 없습니다.", 2, "오류메세지", True, False, True)

                Exit Sub
            End If

        End If

    End Sub
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click

        Me.Close()

    End Sub


    Private Sub tb거래처시작범위_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb거래처시작범위.TextChanged, tb거래처끝범위.TextChanged

        If Me.tb거래처시작범위.Text.Trim = "" And Me.tb거래처끝범위.Text.Trim = "" Then
            Me.lb거래처전체출력.Visible = True
        Else
            Me.lb거래처전체출력.Visible = False
        End If
        ' Keeps the flag in step with the "print all" label while the user types.
        Me.is거래처전체출력 = lb거래처전체출력.Visible
    End Sub

    Private Sub tb사원시작범위_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사원시작범위.TextChanged, tb사원끝범위.TextChanged

        If Me.tb사원시작범위.Text.Trim = "" And Me.tb사원끝범위.Text.Trim = "" Then
            Me.lb사원전체출력.Visible = True
        Else
            Me.lb사원전체출력.Visible = False
        End If
        Me.is사원전체출력 = lb사원전체출력.Visible

    End Sub

    ''' <summary>
    ''' A record passes when both codes pass, and a code of zero or less always passes. For example,
    ''' with dt거래처 holding 101 and 205, F검색(205, 0) returns True and F검색(300, 7) returns False.
    ''' </summary>
    Public Function F검색(ByVal p거래처코드 As Integer, ByVal p사원코드 As Integer) As Boolean
        Dim 거래처코드 As Boolean
        Dim 사원코드 As Boolean

        If Me.is거래처전체출력 = True Or p거래처코드 <= 0 Then '거래처 전체 이면 true
            거래처코드 = True
        Else
            거래처코드 = (dt거래처.DefaultView.Find(p거래처코드) > -1)
        End If

        If Me.is사원전체출력 = True Or p사원코드 <= 0 Then  '사원 전체 이면 true
            사원코드 = True
        Else
            사원코드 = (dt사원.DefaultView.Find(p사원코드) > -1)
        End If

        If 거래처코드 = False Or 사원코드 = False Then
            Return False
        Else
            Return True

        End If
    End Function

    ''' <summary>
    ''' Clearing the boxes raises the TextChanged handlers, which show both labels and set both
    ''' flags to True.
    ''' </summary>
    Private Sub bt전체출력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전체출력.Click
        Me.tb거래처시작범위.Text = ""
        Me.tb거래처끝범위.Text = ""
        Me.tb사원시작범위.Text = ""
        Me.tb사원끝범위.Text = ""

    End Sub

    '폼 로드
    Private Sub GS_Selector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Passing -1 with empty bounds yields the list of sort choices, which fills the combo box.
        Me.cb거래처정렬.DataSource = MainUt.NTXSEL("거래처", -1, "", "")
        Me.cb거래처정렬.MaxDropDownItems = 20

        Me.cb사원정렬.DataSource = MainUt.NTXSEL("사원", -1, "", "")
        Me.cb사원정렬.MaxDropDownItems = 20
        Me.gb사원출력범위.Text = config.SaName("사원") & "출력범위"
    End Sub
End Class
