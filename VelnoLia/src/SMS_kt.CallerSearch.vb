Imports System.Data.OleDb
Partial Public Class SMS_kt
    Inherits System.Windows.Forms.Form

    Private alyi As Integer
    Private alyu As Boolean

    ''' <summary>
    ''' Asks for confirmation, then deletes every row of the CID table and empties the grid; No
    ''' leaves both untouched.
    ''' </summary>
    Private Sub bt발신자정보초기화_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt발신자정보초기화.Click
        If MsgBox("CID거래처 전부 재생성 합니까", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim d As OleDbCommand
        Dim c As New OleDbConnection(config.ConnStr) : c.Open()
        Try
            d = c.CreateCommand() : d.CommandText = "delete from CID"
            d.ExecuteNonQuery()
        Finally
            c.Close()
        End Try
        ' The grid is cleared so it matches the now-empty table without another query.
        lstitem.RowCount = 0

    End Sub


    ''' <summary>
    ''' Opens the order entry sheet for the customer held in alyi; nothing happens while alyi is 0.
    ''' </summary>
    Private Sub bt거래표입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래표입력.Click

        If alyi = 0 Then Exit Sub

        ' The operands are joined with And rather than AndAlso, so F랜용, the branch check and DTOC4
        ' are all evaluated before the result is known. When all hold, DeskTop opens instead and
        ' receives the trading name from lb선택거래처 through config.x상담창_상호검색.
        If F랜용(True) And (config.xJIGWON = "대구" Or config.xJIGWON = "광주") And DTOC4(config.x서버시계, False) <= config.KEYLIMIT Then
            F독립폼관리(New DeskTop, "", False, False) : config.x상담창_상호검색 = F순상호(lb선택거래처.Text)
            Exit Sub
        End If

        Dim xf As Form : Dim e_tabKey As String
        e_tabKey = "토탈-" & ILUTIL.aComKind원본(2) & "수주"
        ' An already open TIOSHEET under the same tab key is reused as is, so alyi is passed only
        ' when a new sheet is created. The kind is 3, the one of aComKind원본(2) (as in
        ' SMS_kt_New's ctm매출입력).
        xf = menuGO.F폼존재("TIOSHEET", e_tabKey)
        If xf Is Nothing Then
            xf = New TIOSHEET(3, Me.alyi)
        End If
        ' When the setting is 0 the sheet becomes an MDI child of the main form; otherwise it
        ' opens as a separate window.
        If cfg숫자("운용환경", "탭식거래입력창", "") = 0 Then xf.MdiParent = config.n메인폼
        xf.WindowState = FormWindowState.Normal
        xf.Show()
        xf.Focus()
    End Sub

    ''' <summary>
    ''' Looks up the calling number among customer phone numbers and always writes one CID row for
    ''' the call, with the customer name and code when found.
    ''' </summary>
    Public Sub CID거래처검색(ByVal c시각 As String, ByVal c발신전화 As String, ByVal c수신전화 As String, Optional ByVal c상태 As String = "")

        ' While alyx is 2 the call is neither looked up nor logged; alyu records that a call was
        ' skipped.
        If Me.alyx = 2 Then
            Me.alyu = True
            Exit Sub
        End If

        ' The finishing message is posted only if the method reaches its end.
        AddUserMsg("CID 거래처 누적검색 " & c발신전화)
        Dim d As String
        Dim o_앞번호 As String = ""
        Dim o_변환번호 As String = c발신전화
        Dim o_조합번호 As String = c발신전화
        Dim e As Integer = drAT("-", c발신전화, False)

        ' Example: "053-1234567" gives o_앞번호 "053", o_조합번호 "1234567" and o_변환번호 "053/1234567"; a
        ' number without a hyphen keeps its raw value in all three except o_앞번호, which stays
        ' empty.
        If e > 0 Then
            o_앞번호 = SUBS(c발신전화, 1, e - 1)
            o_조합번호 = SUBS(c발신전화, e + 1, 10000000)
            o_변환번호 = o_앞번호 & "/" & SUBS(c발신전화, e + 1, 10000000)
        End If
        d = ""
        d = tb강제지역번호.Text & "/" & o_조합번호
        o_조합번호 = STRT(o_조합번호, "/", "")
        d = STRT(d, "-", "")

        ' Stays 0 when no customer matches, and 0 is then logged as the customer code.
        Dim z거래처번호 As Integer


        Dim c As New OleDbConnection(config.ConnStr) : c.Open()
        Dim xQuery As String
        Dim xParams As String()
        Dim load_DT As New DataTable

        ' Every query left-joins CID on the customer code, so customers without a CID row are
        ' found too.
        If config.XDB = "MSSQL" Then
            Dim check041 As String = ""
            Dim xxxphone As String = c발신전화
            o_조합번호 = c발신전화
            Dim ix As Integer = drAT("-", c발신전화, False)
            If ix > 0 Then
                check041 = SUBS(c발신전화, 1, ix - 1)
                o_조합번호 = SUBS(c발신전화, ix + 1, 10000000)
                xxxphone = check041 & "/" & SUBS(c발신전화, ix + 1, 10000000)
            End If
            xQuery = "Select top 1 name,주소1,거래처번호 " & _
                                   "from KTPMASTER left join CID on KTPMASTER.거래처번호=CID.거래처코드 inner join 거래처전화번호 on KTPMASTER.거래처번호=거래처전화번호.거래처코드 " & _
                                   "where ( " & _
                                   " 거래처전화번호.전화번호=? or 거래처전화번호.전화번호 like ?  or" & _
                                   " 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ? or" & _
                                   " 거래처전화번호.전화번호 like ?  or" & _
                                   " 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ?)  "
            ' For "053-1234567" these are "053-1234567", "%053-1234567/%", "053-1234567/%",
            ' "%053/1234567", "%053/1234567/%", "053/1234567/%" and "%053/1234567%", matching the
            ' number alone, before or after a slash, or anywhere in the stored text.
            xParams = New String() {c발신전화, "%" & c발신전화 & "/%", c발신전화 & "/%", "%" & xxxphone, _
                                    "%" & xxxphone & "/%", xxxphone & "/%", "%" & xxxphone & "%"}


            Dim k As New OleDbDataAdapter(xQuery, c)
            For Each v As String In xParams
                ' OleDb binds "?" markers by position, so the array order must follow the WHERE
                ' clause; Nothing becomes an empty string.
                k.SelectCommand.Parameters.AddWithValue("?", If(v, ""))
            Next
            ' A failed query only shows a message, leaving the table empty so the call is still
            ' logged.
            Try
                k.Fill(load_DT)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Second try uses only the part after the hyphen, e.g. "1234567", and fills the same
            ' table.
            If load_DT.Rows.Count = 0 Then
                xQuery = "Select top 1 name,주소1,거래처번호 " & _
                                 "from KTPMASTER left join CID on KTPMASTER.거래처번호=CID.거래처코드 inner join 거래처전화번호 on KTPMASTER.거래처번호=거래처전화번호.거래처코드 " & _
                                 "where ( " & _
                                 " 거래처전화번호.전화번호=? or 거래처전화번호.전화번호 like ?  or" & _
                                 " 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ?)  "
                xParams = New String() {o_조합번호, "%" & o_조합번호 & "/%", o_조합번호 & "/%", "%" & o_조합번호 & "%"}


                k = New OleDbDataAdapter(xQuery, c)
                For Each v As String In xParams
                    k.SelectCommand.Parameters.AddWithValue("?", If(v, ""))
                Next
                Try
                    k.Fill(load_DT)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            ' A hyphen prefix that equals the start of tb강제지역번호 selects the broad contains-search;
            ' with no hyphen the prefix is empty and is compared with a zero-length slice.
            If o_앞번호 = drLEFT(tb강제지역번호.Text, o_앞번호.Length) Then
                xQuery = "Select top 1 name,주소1,거래처번호 " & _
                                    "from KTPMASTER left join CID on KTPMASTER.거래처번호=CID.거래처코드 inner join 거래처전화번호 on KTPMASTER.거래처번호=거래처전화번호.거래처코드 " & _
                                    "where ( " & _
                                    " 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ? or" & _
                                    " 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ? or" & _
                                    " 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ? or" & _
                                    " 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ?)  "
                ' Twelve slots repeat three patterns, e.g. "%1234567%" twice and "%053/1234567%"
                ' once per group.
                xParams = New String() {"%" & o_조합번호 & "%", "%" & o_조합번호 & "%", "%" & o_변환번호 & "%", _
                                        "%" & o_조합번호 & "%", "%" & o_조합번호 & "%", "%" & o_변환번호 & "%", _
                                        "%" & o_조합번호 & "%", "%" & o_조합번호 & "%", "%" & o_변환번호 & "%", _
                                        "%" & o_조합번호 & "%", "%" & o_조합번호 & "%", "%" & o_변환번호 & "%"}
            Else
                xQuery = "Select top 1 name,주소1,거래처번호 " & _
                                  "from KTPMASTER left join CID on KTPMASTER.거래처번호=CID.거래처코드 inner join 거래처전화번호 on KTPMASTER.거래처번호=거래처전화번호.거래처코드 " & _
                                  "where ( " & _
                                  " 거래처전화번호.전화번호=? or 거래처전화번호.전화번호 like ?  or" & _
                                  " 거래처전화번호.전화번호 like ? or 거래처전화번호.전화번호 like ?)  "
                ' Other prefixes only match the slash form "053/1234567" exactly, before a slash,
                ' or anywhere.
                xParams = New String() {o_변환번호, "%" & o_변환번호 & "/%", o_변환번호 & "/%", "%" & o_변환번호 & "%"}

            End If

            Dim k As New OleDbDataAdapter(xQuery, c)
            For Each v As String In xParams
                k.SelectCommand.Parameters.AddWithValue("?", If(v, ""))
            Next
            Try
                k.Fill(load_DT)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' Fallback name stored when no row was found.
        Dim z_name As String = "미지정고객"
        If load_DT.Rows.Count > 0 Then
            z_name = load_DT.Rows(0).Item("name") : z거래처번호 = load_DT.Rows(0).Item("거래처번호")
        End If


        ' Logs the call whether or not a customer matched; an insert failure only shows a message.
        Dim Allo As OleDbCommand = c.CreateCommand()
        Allo.CommandText = "Insert Into CID(시각,발신전화번호,수신전화번호,상호,상태,거래처코드) " & _
                                "Values(?,?,?,?,?,?)"
        Allo.Parameters.AddWithValue("?", If(c시각, ""))
        Allo.Parameters.AddWithValue("?", If(c발신전화, ""))
        Allo.Parameters.AddWithValue("?", If(c수신전화, ""))
        Allo.Parameters.AddWithValue("?", If(z_name, ""))
        Allo.Parameters.AddWithValue("?", If(c상태, ""))
        Allo.Parameters.AddWithValue("?", z거래처번호)
        Try
            Allo.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        c.Close()
        AddUserMsg("CID 거래처 누적완료 " & c발신전화)

    End Sub

End Class
