' Windows form that lets the user pick one of the configured supplier business numbers, check or
' change its electronic tax invoice password against the host 사업자등록 table, list recent invoices,
' open one in a viewer, and copy selected invoices into the local 전자세금계산서관리 table. Invoices are
' listed from an old-format and a new-format host database. Load restores the saved window and
' column layout and fills the number list; when no registration exists for the first number, it
' shows the invoice list at once. Search and password change both check the password first, and
' they share one failure counter that closes the form after more than three misses.
' 현재폴더이관건_리스트보여주기 adds one grid row per invoice and tags each with its source (0 old, 1 new); the
' auto-save button reads those tags, fetches the full new-format rows and hands each one to
' VAT자동저장. On close, the layout is written back in the same fixed-width format that F폼초기화 parses.
Imports VelnoLia.MainUt
Imports VelnoLia.VatUtil
Imports VelnoLia.config
Imports System.Data.OleDb

''' <summary>
''' Each invoice grid row carries bookkeeping in its cells: 전송버젼 holds the source database (0 old, 1
''' new), and the 계산서번호 cell's Value is what the auto-save filter tests. The list loader and the
''' save handler must therefore agree on these columns.
''' </summary>
Public Class eTaxPrn

    ''' <summary>
    ''' Created in Load from fp. Every cell access below asks its pos for a column index by name, so
    ''' it must exist before any grid code runs.
    ''' </summary>
    Private o유틸 As fp유틸

    ''' <summary>
    ''' Wrong-password count shared by the change and search handlers. It is never reset, so misses
    ''' add up across both, and once the count exceeds 3 (the 4th miss) the form is cancelled and
    ''' closed.
    ''' </summary>
    Private n패스워드오류횟수 As Integer = 0
    ''' <summary>
    ''' Fallback layout string, used when nothing has been saved under s설정키 or the saved value has
    ''' no column-width part.
    ''' </summary>
    Private s기본설정값 As String = "ETAX;73;217;215;957;0"
    Private s설정키 As String = "eTaxPrn"
    ''' <summary>
    ''' Layout string as read at load. Closing writes a new one only when the rebuilt string differs
    ''' from this.
    ''' </summary>
    Private s설정값 As String = ""
    ''' <summary>
    ''' Column-width tail of s설정값, from character 19 on, with three characters per grid column.
    ''' </summary>
    Private s컬럼폭설정 As String
    ''' <summary>
    ''' Set only at the end of Load, so that rd매출만's CheckedChanged, which can fire while the form
    ''' is being set up, does not reload the list before the grid and number list exist.
    ''' </summary>
    Private is로드완료 As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub


#Region " FORM LOAD "
    Private Sub eTaxPrn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '폼 가장 상위에 KeyPreview = True로 선언
        KeyPreview = True

        '폼을 초기화한다.
        F폼초기화()

        ' Must run before any o유틸.pos call, because column visibility, list loading and all
        ' handlers depend on it.
        o유틸 = New fp유틸(Me.fp)
        o유틸.spFIELD = New String(,) {{"", "", ""}, _
                                     {"", "", ""}, _
                                     {"", "", ""}, _
                                     {"", "", ""}, _
                                     {"", "", ""}, _
                                     {"", "", ""}, _
                                    {"", "", ""}, _
                                    {RTrim(xxPICGUM), config.xxPICGUM, ""}, _
                                    {RTrim(xxPICGUM), config.xxPICGUM, ""}, _
                                    {RTrim(xxPICGUM), config.xxPICGUM, ""}, _
                                    {"", "", ""}, _
                                    {"", "", ""}, _
                                    {"", "", ""}, _
                                    {"", "", ""}}
        o유틸.spEXTEND = New String(,) {{RTrim(strEXKey.setup_type), "전자세금계산서 입력"}, {RTrim(strEXKey.Relation), ""}, {RTrim(strEXKey.Client_Information), "메뉴선택"}}
        o유틸.fp정의(False, True)

        fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, System.Windows.Forms.Cursors.Arrow)

        ' Allows one selected row at a time; the open handler acts on ActiveRowIndex.
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect


        CType(fpS.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
        ' The grid starts empty; rows are only added by the list loader.
        fpS.RowCount = 0

        '보스만 세금계산서 보게 체크
        If Array.IndexOf(config.xBOSS, config.xCPU) = -1 Then
            ' Columns(first, last) addresses a range, so every column from 계산서번호 to the last one
            ' is hidden unless config.xCPU appears in config.xBOSS.
            fpS.Columns(o유틸.pos("계산서번호", True, True), fpS.Columns.Count - 1).Visible = False
        End If


        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If


        Dim i As Integer
        Dim s복수공급자사업자 As String
        Dim arr As Object

        For i = 0 To (fpS.ColumnCount - 1)
            fpS.Columns(i).AllowAutoSort = True
        Next

        ' Rebuilds config.xl복수공급자. Each item is an array whose element 1 is a business number, and
        ' blank numbers are skipped so the combo lists only real ones.
        VatUtil.F복수공급자배열작성()

        For i = 0 To config.xl복수공급자.Count - 1
            arr = config.xl복수공급자.Item(i)
            s복수공급자사업자 = arr(1)
            If s복수공급자사업자.Trim.Length > 0 Then
                cb사업자번호.Items.Add(s복수공급자사업자)
            End If
        Next

        ' Selecting index 0 needs at least one non-blank number from the loop above. The first
        ' number is the one F최초진입 checks.
        cb사업자번호.SelectedIndex = 0

        lb최초패스워드.Visible = False

        ' Stays disabled until a list load keeps at least one new-format row.
        btVAT자동저장.Enabled = False

        ' Calls the handler directly so the password-change controls start in the state that
        ' matches the checkbox.
        ck패스워드변경_CheckedChanged(sender, e)

        '미발행세금계산서 조회
        F최초진입()

        ' Set last so that list reloads triggered by rd매출만 only happen once loading is complete.
        is로드완료 = True
    End Sub

    Private Sub F폼초기화()
        ' Reads the saved layout. The string is fixed-width: characters 1-4 hold the height, 5-8
        ' the width, 9-13 the top, 14-18 the left, then three characters per grid column, matching
        ' what Closing writes.
        s설정값 = util.cfgRead(s설정키, s기본설정값, "")
        ' A blank value, or one with nothing from position 19 on, has no column widths, so the
        ' whole default is used instead.
        If s설정값.Trim = "" Or util.SUBS(s설정값, 19, 10000000) = "" Then s설정값 = s기본설정값

        ' Arguments are passed in the order top (9,5), left (14,5), width (5,4) and height (1,4),
        ' each parsed with drVAL.
        F폼조정_독립(Me, util.drVAL(util.SUBS(s설정값, 9, 5), True), util.drVAL(util.SUBS(s설정값, 14, 5), True), util.drVAL(util.SUBS(s설정값, 5, 4), True), util.drVAL(util.SUBS(s설정값, 1, 4), True), False)


        s컬럼폭설정 = util.SUBS(s설정값, 19, 10000000)
        Dim n폭 As Integer
        Dim n1 As Integer

        For n1 = 0 To fpS.Columns.Count - 1
            ' Column n1 takes characters n1*3+1 to n1*3+3; for example, column 2 reads characters
            ' 7-9 of the width part. A missing or non-positive width falls back to 30.
            n폭 = util.drVAL(util.SUBS(s컬럼폭설정, n1 * 3 + 1, 3), True)
            fpS.Columns(n1).Width = IIf(n폭 <= 0, 30, n폭)

        Next
        Dim con1 As String = util.SUBS(s컬럼폭설정, fpS.Columns.Count * 3 + 1, 10000000)

    End Sub

    Private Sub F최초진입()
        ' Without a host or a network, there is no registration check and no initial list.
        If config.is호스트OK = False Then Exit Sub


        If util.IsNetworkConnected() = False Then Exit Sub
        Try

            ' Single quotes are doubled so that a quote in the combo text stays inside the SQL
            ' literal. The number is upper-cased and trimmed before the match.
            Dim strSQL As String = "SELECT Count(*) From 사업자등록 Where 사업자번호 ='" & cb사업자번호.Text.ToUpper.Trim.Replace("'", "''") & "'"
            Dim dt As DataTable
            Dim cnt As Integer
            dt = UtilWebService.QryHome(strSQL, True)
            ' A Count(*) query returns a single row, so row 0, column 0 holds the count.
            cnt = CInt(dt.Rows(0)(0))
            ' No registration row yet: the password box is pre-filled with a fixed initial
            ' password, a label says so, and the list is shown without a password check.
            If cnt = 0 Then
                tb패스워드.Text = "123123"
                lb최초패스워드.Visible = True
                F비밀번호변경없이_일회성_리스트보여주기()
            End If

        Catch ex As Exception
            ' A failed query only shows its message; the form stays open with an empty grid.
            MsgBox(ex.Message, MsgBoxStyle.Information, "알림")
        End Try
    End Sub


#End Region


#Region " FORM EVENT "
    ''' <summary>
    ''' Change-password mode shows the new-password inputs and the change button and hides open and
    ''' search. Leaving the mode reverses this.
    ''' </summary>
    Private Sub ck패스워드변경_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck패스워드변경.CheckedChanged
        bt새패스워드.Visible = ck패스워드변경.Checked
        bt새패스워드확인.Visible = ck패스워드변경.Checked
        tb새패스워드.Visible = ck패스워드변경.Checked
        tb새패스워드확인용.Visible = ck패스워드변경.Checked
        bt패스워드변경.Visible = ck패스워드변경.Checked
        bt계산서열기.Visible = Not ck패스워드변경.Checked
        bt검색.Visible = Not ck패스워드변경.Checked
    End Sub

    Private Sub bt패스워드변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt패스워드변경.Click
        ' A positive drAT result for either password box stops the change here with the
        ' special-character message.
        If util.drAT("패스워드", tb패스워드.Text, False) > 0 Or util.drAT("새패스워드", tb새패스워드.Text, False) > 0 Then _
         MsgBox("패스워드에는 ' \ ] 같은 특수문자가 들어갈수 없습니다!", MsgBoxStyle.Critical) : tb패스워드.Focus() : Exit Sub


        If tb패스워드.Text.Trim = "" Then util.SIGN("패스워드", 2, "이전", True, False, True) : tb패스워드.Focus() : Exit Sub
        If tb새패스워드.Text.Trim = "" Then util.SIGN("새패스워드", 2, "새로운", True, False, True) : tb새패스워드.Focus() : Exit Sub
        If tb새패스워드.Text.Trim = "" Or tb새패스워드확인용.Text.Trim = "" Then util.SIGN("새패스워드", 2, "비밀번호를 정확하게 입력하십시오", True, False, True) : tb새패스워드.Focus() : Exit Sub
        ' The new password and its confirmation must match after trimming.
        If tb새패스워드.Text.Trim <> tb새패스워드확인용.Text.Trim Then util.SIGN("새패스워드", 2, "새패스워드와 새패스워드 확인용이 동일하지 않습니다.", True, False, True) : tb새패스워드.Focus() : Exit Sub


        Try

            '사업자번호, 상호, 대표자성명, 업태, 업종, 사업장주소, 
            If config.is호스트OK = False Then Exit Sub
            ' Returning here leaves the form open, whereas the success path below closes it.
            If util.IsNetworkConnected = False Then Exit Sub

            Dim nwConn1 As New OleDbConnection(config.HostConnStr)
            nwConn1.Open()
            Dim cmdOLE As OleDbCommand
            cmdOLE = nwConn1.CreateCommand
            ' OleDb binds ? placeholders by position, so values must be added in the order the
            ' placeholders appear. The stored password is compared in upper case against the
            ' upper-cased input.
            Dim strSQL1 As String = "Select Count(*) From 사업자등록 Where 사업자번호 = ? and UCase(패스워드) = ?"
            Dim da1 As New OleDbDataAdapter(strSQL1, nwConn1)
            da1.SelectCommand.Parameters.AddWithValue("@사업자번호", cb사업자번호.Text.ToUpper)
            da1.SelectCommand.Parameters.AddWithValue("@패스워드", tb패스워드.Text.ToUpper)
            Dim dt1 As New DataTable
            da1.Fill(dt1)

            '패스워드 일치한거 있으면
            If CInt(dt1.Rows(0)(0)) > 0 Then
                ' Rewrites the row whose 연번 equals config.xCPU with the selected number,
                ' config.svCOMPANY as the address and the upper-cased new password. The five
                ' parameters follow the five ? in order, and the last two are both xCPU.
                cmdOLE.CommandText = "Update 사업자등록 Set 사업자번호 = ?, 대표자성명='미등록', 업태='전산업', 업종='전산업', 사업장주소 = ?, 패스워드 = ?,연번 = ? Where 연번 = ?"
                cmdOLE.Parameters.AddWithValue("@사업자번호", cb사업자번호.Text)
                cmdOLE.Parameters.AddWithValue("@사업장주소", config.svCOMPANY)
                cmdOLE.Parameters.AddWithValue("@패스워드", tb새패스워드.Text.ToUpper)
                cmdOLE.Parameters.AddWithValue("@연번", config.xCPU)
                cmdOLE.Parameters.AddWithValue("@기존연번", config.xCPU)
                cmdOLE.ExecuteNonQuery()
                '변경완료
                MsgBox("변경완료", MsgBoxStyle.Information, cb사업자번호.Text)
            Else

                'insert
                cmdOLE.CommandText = "Select Count(*) From 사업자등록 Where 사업자번호 = ?"
                ' cmdOLE has no parameters yet at this point, because the password check ran
                ' through da1's own command.
                cmdOLE.Parameters.AddWithValue("@사업자번호", cb사업자번호.Text.ToUpper)
                ' If no row exists for this number at all, the number is registered with the new
                ' password instead of the mismatch counting as a wrong password.
                If cmdOLE.ExecuteScalar = 0 Then
                    ' Cleared so that only the four insert values are bound to the four ?.
                    cmdOLE.Parameters.Clear()
                    cmdOLE.CommandText = "Insert Into 사업자등록(사업자번호, 대표자성명, 업태, 업종, 사업장주소, 패스워드, 연번) Values(?,'미등록','전산업','전산업',?,?,?)"
                    cmdOLE.Parameters.AddWithValue("@사업자번호", cb사업자번호.Text)
                    cmdOLE.Parameters.AddWithValue("@사업장주소", config.svCOMPANY)
                    cmdOLE.Parameters.AddWithValue("@패스워드", tb새패스워드.Text.ToUpper)
                    cmdOLE.Parameters.AddWithValue("@연번", config.xCPU)
                    cmdOLE.ExecuteNonQuery()
                    nwConn1.Close()
                    '신규 등록 되었습니다. (초기패스워드 ****)
                    MsgBox("신규 등록 되었습니다. (초기패스워드 ****)", MsgBoxStyle.Information, cb사업자번호.Text)
                    Exit Sub
                Else
                    ' The number exists but the old password did not match, so this counts as a
                    ' miss.
                    n패스워드오류횟수 = n패스워드오류횟수 + 1
                    nwConn1.Close()
                    If n패스워드오류횟수 > 3 Then
                        MsgBox("calneto 관리자에게 연락바랍니다!!", MsgBoxStyle.Information, "3회이상 패스워드가 확인이 틀렸습니다")
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                        Me.Close()
                        Exit Sub

                    Else
                        util.SIGN("패스워드", 2, "확인하십시오...", True, False, True)
                        tb패스워드.Focus()
                        Exit Sub

                    End If
                End If
            End If
            ' Reached only after a successful update. The form then closes below, as it also does
            ' after any exception.
            nwConn1.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "알림")
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the grid, then loads old-format rows (0) before new-format rows (1), so old ones come
    ''' first. When rows exist, the first cell is made active and selected so that open has a
    ''' target.
    ''' </summary>
    Private Sub F비밀번호변경없이_일회성_리스트보여주기()
        fpS.RowCount = 0
        현재폴더이관건_리스트보여주기(0)
        현재폴더이관건_리스트보여주기(1)


        ' If both loads leave the grid empty, the user is told and nothing is selected.
        If fpS.RowCount = 0 Then
            MsgBox("전자세금계산서 건수가 존재 하지 않습니다!!", MsgBoxStyle.Information, "알림")
            Exit Sub
        End If

        If fpS.RowCount > 0 Then
            fpS.SetActiveCell(0, 0) : fpS.AddSelection(0, 0, 1, 1)
        End If


    End Sub

    ''' <summary>
    ''' Appends, without clearing, one grid row per invoice from the database chosen by a전산번호 (1
    ''' new, anything else old), dated on or after the server clock minus seven months. It enables
    ''' auto-save when new-format rows are kept.
    ''' </summary>
    Private Sub 현재폴더이관건_리스트보여주기(ByVal a전산번호 As Integer)

        '전자세금계산서 리스트 뿌려준다
        Dim da As OleDbDataAdapter
        Dim s출력번호 As String
        Dim i전자세금계산서승인된건수 As Integer
        Dim s전산년도 As String, s공급자사업자번호 As String, s작성일자 As String

        ' The cut-off is config.x서버시계 moved seven months back and formatted by DTOC4. Dashes are
        ' stripped at binding so it compares as text against the stored 작성일자.
        s전산년도 = util.DTOC4(config.x서버시계.AddMonths(-7), False)

        Dim dt As DataTable
        Dim i As Integer, i1 As Integer
        Dim s구분 As String
        Dim qry As String = ""
        dt = New DataTable
        Dim s사업자번호 As String, s기존발행분의증번호 As String
        Dim NwConn2 As OleDbConnection


        '현재폴더 승인된건 A구버전 "S",B신버전 "A"
        Select Case a전산번호

            Case 1 '()신버전
                ' The new database stores numbers without dashes, so they are removed here; the
                ' old branch keeps the combo text as it is.
                s공급자사업자번호 = util.STRT(cb사업자번호.Text, "-", "")
                NwConn2 = New OleDbConnection(config.HostTaxNewConnStr)
                qry = "SELECT 기존발행분의증번호, 신규발행분의증번호,전송번호, 출력번호, 사업자번호, 작성일자, 사업자번호, 계산서번호, "
                qry = qry & "공급자사업자, 전송구분, 총금액, 부가세 "
                ' Matches invoices where the number appears as supplier, receiver or 사업자번호, and
                ' compares only the first eight characters of 작성일자.
                qry = qry & " FROM 전자세금계산서_ENC Where (공급자사업자 = ? Or 공급받는사업자번호 = ? Or 사업자번호 = ?)"
                qry = qry & " And left(작성일자,8) >= ?"

            Case Else '()구버전
                s공급자사업자번호 = cb사업자번호.Text
                NwConn2 = New OleDbConnection(config.HostTaxOldConnStr)
                qry = "SELECT 국세청승인번호,기존발행분의증번호, 신규발행분의증번호,전송번호, 출력번호, 사업자번호, 작성일자, 사업자번호, 계산서번호, 전송구분 "
                qry = qry & "FROM 전송함 Where 사업자번호 = ? And 작성일자 >= ?"
        End Select

        da = New OleDbDataAdapter(qry, NwConn2)
        ' Bound by position: the new query takes the number three times and then the date, the old
        ' one the number and then the date.
        da.SelectCommand.Parameters.AddWithValue("@사업자번호", s공급자사업자번호)
        If a전산번호 = 1 Then
            da.SelectCommand.Parameters.AddWithValue("@공급받는사업자번호", s공급자사업자번호)
            da.SelectCommand.Parameters.AddWithValue("@거래사업자번호", s공급자사업자번호)
        End If
        da.SelectCommand.Parameters.AddWithValue("@작성일자", util.STRT(s전산년도, "-", ""))

        Try
            da.Fill(dt)
        Catch ex As Exception
            ' A failed fetch is reported and ends this call. Rows already added from the other
            ' source stay in the grid.
            util.F에러리포트("전산번호=" & ex.Message, "현재폴더이관건_리스트보여주기", False)
            MsgBox("데이터 가져오기 실패")
            Exit Sub
        End Try
        For i = 0 To dt.Rows.Count - 1

            fpS.RowCount = fpS.RowCount + 1
            ' The new row is always the last one, so i1 stays correct even after earlier rows were
            ' removed.
            i1 = fpS.RowCount - 1
            With dt.Rows(i)
                s출력번호 = util.NullToStr(.Item("출력번호"))
                s사업자번호 = util.NullToStr(.Item("사업자번호"))
                s작성일자 = util.NullToStr(.Item("작성일자"))
                '기존발행분의 증번호 2002051713460004 1
                s기존발행분의증번호 = util.NullToStr(.Item("기존발행분의증번호"))
                s구분 = util.NullToStr(.Item("전송구분"))


                ' A row whose 사업자번호 is the selected number is labelled by its own 전송구분; a value
                ' other than 매출 or 매입 leaves the cell blank. Any other row is labelled 위수탁. Old
                ' rows compare against the number with dashes, new rows against it without.
                If s사업자번호 = s공급자사업자번호 Then
                    If s구분 = "매출" Then
                        fpS.Cells(i1, o유틸.pos("전송구분", True, True)).Text = "매출"
                    ElseIf s구분 = "매입" Then
                        fpS.Cells(i1, o유틸.pos("전송구분", True, True)).Text = "매입"
                    End If
                Else
                    fpS.Cells(i1, o유틸.pos("전송구분", True, True)).Text = "위수탁"
                End If


                ' 작성일자 is read as characters 1-4, 5-6 and 7-8 and shown joined with dots.
                fpS.Cells(i1, o유틸.pos("작성일자", True, True)).Text = util.SUBS(s작성일자, 1, 4) + "." + util.SUBS(s작성일자, 5, 2) + "." + util.SUBS(s작성일자, 7, 2)
                fpS.Cells(i1, o유틸.pos("사업자번호", True, True)).Text = util.NullToStr(.Item("사업자번호"))
                fpS.Cells(i1, o유틸.pos("계산서번호", True, True)).Text = util.NullToStr(.Item("출력번호"))
                fpS.Cells(i1, o유틸.pos("전송번호", True, True)).Text = util.NullToStr(.Item("전송번호"))

                ' F열값 is used for columns that only some queries return. A missing column yields
                ' DBNull, which the NullTo helpers then convert.
                fpS.Cells(i1, o유틸.pos("국세청승인번호", True, True)).Text = util.NullToStr(F열값(dt.Rows(i), "국세청승인번호"))
                fpS.Cells(i1, o유틸.pos("전산발행상태", True, True)).Text = VatUtil.P전자계산서상태(util.NullToStr(.Item("전송번호")), False)

                ' 총금액 and 부가세 come only from the new query, so old rows get whatever NullToNum
                ' returns for DBNull.
                fpS.Cells(i1, o유틸.pos("총금액", True, True)).Text = util.TRG(util.NullToNum(F열값(dt.Rows(i), "총금액")), config.xxPICGUM)
                fpS.Cells(i1, o유틸.pos("공급가액", True, True)).Text = util.TRG(util.NullToNum(F열값(dt.Rows(i), "총금액")), config.xxPICGUM)
                fpS.Cells(i1, o유틸.pos("세액", True, True)).Text = util.TRG(util.NullToNum(F열값(dt.Rows(i), "부가세")), config.xxPICGUM)
                fpS.Cells(i1, o유틸.pos("거래처사업자번호", True, True)).Text = util.NullToStr(.Item("사업자번호"))
                fpS.Cells(i1, o유틸.pos("거래처명", True, True)).Text = util.NullToStr(F열값(dt.Rows(i), "거래처명"))
                fpS.Cells(i1, o유틸.pos("품목", True, True)).Text = util.NullToStr(F열값(dt.Rows(i), "품목"))
                ' The 계산서번호 cell's Value is set to 사업자번호 as a number. The auto-save handler keeps
                ' only rows where this value is at least 1.
                fpS.Cells(i1, o유틸.pos("계산서번호", True, True)).Value = util.NullToNum(.Item("사업자번호"))
                ' Source tag read later: 0 opens the old viewer and 1 the new one, and auto-save
                ' accepts 매입 rows only when this is 1.
                fpS.Cells(i1, o유틸.pos("전송버젼", True, True)).Value = a전산번호
                '신버젼, 구버젼

                If a전산번호 >= 1 Then
                    ' With 매출만 checked, new-format 매입 rows are dropped right after being built;
                    ' the others count toward enabling auto-save. Old-format rows are never
                    ' counted or filtered here.
                    If rd매출만.Checked AndAlso fpS.Cells(i1, o유틸.pos("전송구분", True, True)).Text = "매입" Then
                        fpS.Rows(i1).Remove()
                    Else
                        i전자세금계산서승인된건수 = i전자세금계산서승인된건수 + 1
                    End If
                End If

            End With

        Next
        '전자세금계산서 자동저장버턴
        If i전자세금계산서승인된건수 > 0 Then
            ' Turned on when at least one new-format row was kept.
            btVAT자동저장.Enabled = True
        End If

    End Sub
#End Region


#Region " FP EVENT "

    Private Sub fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        ' Double-click reuses the open handler, which acts on the active row.
        bt계산서열기_Click(sender, e)
    End Sub
#End Region


#Region " 계산서열기 "
    '전산번호 1:신 0:구
    '선택한 계산서를 인터넷 화면으로 보여준다
    Private Sub bt계산서열기_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt계산서열기.Click
        Dim s보여줄화면전송번호 As String
        Dim s선택사업자번호 As String = cb사업자번호.Text
        ' There is nothing to open on an empty grid.
        If fpS.RowCount > 0 Then
            Dim 전산버젼 As Integer
            Dim 화면출력용번호 As String

            '화면에 보여줄 번호, 시리얼
            Dim n행번호 As Integer = fpS.ActiveRowIndex
            '전자세금계산서 이므로 작성일자로 함
            화면출력용번호 = fpS.Cells(n행번호, o유틸.pos("작성일자", True, True)).Text
            전산버젼 = util.drVAL(fpS.Cells(n행번호, o유틸.pos("전송버젼", True, True)).Text, True)
            s보여줄화면전송번호 = fpS.Cells(n행번호, o유틸.pos("전송번호", True, True)).Text
            Dim s보여줄화면사업자번호 As String = fpS.Cells(n행번호, o유틸.pos("사업자번호", True, True)).Text


            ' Old-format rows are opened with "OLD;전송번호;작성일자" and new-format rows with
            ' "NEW;작성일자;selected number". 작성일자 here is the dotted text shown in the grid.
            If 전산버젼 = 0 Then
                Dim o구버전화면 As New InterNet("OLD;" + s보여줄화면전송번호.Trim + ";" + 화면출력용번호)
                o구버전화면.MaximizeBox = False
                o구버전화면.MinimizeBox = False
                o구버전화면.ShowDialog()
            Else
                Dim o신버전화면 As New InterNet("NEW;" + 화면출력용번호 + ";" + s선택사업자번호.Trim)
                o신버전화면.MaximizeBox = False
                o신버전화면.MinimizeBox = False
                o신버전화면.ShowDialog()
            End If

        End If

    End Sub

#End Region


#Region "EVENT"
    ''' <summary>
    ''' Password check before showing the list: the stored 사업자등록 password is fetched through
    ''' UtilWebService.QryHome and compared with the input.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt검색.Click
        '전자세금계산서 비번검색
        If util.drAT("사업자번호", cb사업자번호.Text, False) > 0 OrElse util.drAT("패스워드", tb패스워드.Text, False) > 0 Then _
        MsgBox("패스워드에는 ' \ ] 같은 특수문자가 들어갈수 없습니다!", MsgBoxStyle.Critical) : tb패스워드.Focus() : Exit Sub
        If tb패스워드.Text = "" Then _
        MsgBox("현재비밀번호 입력하시지 않으면", MsgBoxStyle.Information, "사업자번호, 현재비밀번호를 입력하십시오.") : tb패스워드.Focus() : Exit Sub

        Try

            If config.is호스트OK = False Then Exit Sub
            If util.IsNetworkConnected = False Then Exit Sub

            Dim dt As DataTable
            Dim strSQL As String = "SELECT 패스워드 From 사업자등록 Where 사업자번호 ='" & Me.cb사업자번호.Text.Trim.Replace("'", "''") & "'"
            dt = UtilWebService.QryHome(strSQL, True)

            ' When there is no registration row, Exit Try leaves only the Try block after the
            ' message, so execution continues to the list load below.
            If dt.Rows.Count = 0 Then
                MsgBox("테이블 매개변수 값 오류 사업자 등록정보 확인하십시오", MsgBoxStyle.Information, "사업자 등록정보 없음")
                Exit Try
            End If

            ' The stored value is compared unchanged against the upper-cased, trimmed input, so a
            ' match needs the stored password to be upper case.
            If dt.Rows(0).Item("패스워드") <> tb패스워드.Text.ToUpper.Trim Then
                n패스워드오류횟수 = n패스워드오류횟수 + 1
                ' Same counter as the change handler: the 4th miss across both handlers cancels
                ' and closes the form.
                If n패스워드오류횟수 > 3 Then
                    MsgBox("calneto 관리자에게 연락바랍니다!!", MsgBoxStyle.Information, "3번이상 패스워드가 확인이 틀렸습니다.")
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                Else
                    util.SIGN("패스워드", 2, "확인하십시오...", True, False, True)
                    tb패스워드.Focus()
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            ' Any failure here stops before the list is loaded.
            MsgBox("오류", MsgBoxStyle.Information, "알림")
            Exit Sub
        End Try

        ' Reached on a matching password, or when no registration row exists.
        F비밀번호변경없이_일회성_리스트보여주기()

    End Sub

    ''' <summary>
    ''' Writes height (4), width (4), top (5), left (5) and three characters per column width
    ''' through drSTR, the layout F폼초기화 reads back by fixed positions. Nothing is written when the
    ''' result equals the loaded string.
    ''' </summary>
    Private Sub eTaxPrn_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim i As Integer
        Dim s1 As String


        s1 = ""
        s1 = s1 + util.drSTR(Me.Height, 4)
        s1 = s1 + util.drSTR(Me.Width, 4)
        s1 = s1 + util.drSTR(Me.Top, 5)
        s1 = s1 + util.drSTR(Me.Left, 5)

        For i = 0 To fpS.Columns.Count - 1
            s1 = s1 + util.drSTR(fpS.Columns(i).Width, 3)
        Next

        If s설정값 <> s1 Then Call util.cfg(s설정키, s1)


    End Sub

    ''' <summary>
    ''' KeyPreview, set at load, lets these keys reach the form from any control: Enter runs the
    ''' password-checked search and Escape closes the form.
    ''' </summary>
    Private Sub eTaxPrn_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                bt검색_Click(sender, e)
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

#End Region


    ''' <summary>
    ''' Saves eligible listed invoices locally. It builds an IN list of their 전송번호 and fetches the
    ''' full rows from the new-format host table in one query. Each row then goes to VAT자동저장 over
    ''' one shared local connection, and the handler reports how many were inserted.
    ''' </summary>
    Private Sub btVAT자동저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVAT자동저장.Click
        '전산에 저장 되어 있는 세금계산서인 경우 매출매입구분 확인 필요
        Dim da1 As OleDbDataAdapter
        Dim i매출건수 As Integer = 0
        Dim con1 As OleDbConnection
        Dim s전송구분1 As String, s전송버젼1 As String
        Dim dt1 As DataTable
        Dim i전송번호1 As Integer, i복수공급자1 As Integer, k As Integer
        Dim is저장대상있음 As Boolean = False

        Dim i As Integer
        Dim o전송번호목록 As Object
        Dim qry1 As String = ""
        dt1 = New DataTable
        o전송번호목록 = "("
        Dim conTax As OleDbConnection

        For i = 0 To fpS.RowCount - 1
            i전송번호1 = fpS.Cells(i, o유틸.pos("전송번호", True, True)).Value
            i복수공급자1 = fpS.Cells(i, o유틸.pos("계산서번호", True, True)).Value
            s전송구분1 = fpS.Cells(i, o유틸.pos("전송구분", True, True)).Text
            s전송버젼1 = fpS.Cells(i, o유틸.pos("전송버젼", True, True)).Text

            ' A row qualifies when its 계산서번호 value is at least 1 and it is either 매출, or a
            ' new-format 매입 row with 매출만 unchecked. 위수탁 rows never qualify.
            If i복수공급자1 >= 1 Then
                If s전송구분1 = "매출" OrElse (Not rd매출만.Checked AndAlso s전송구분1 = "매입" AndAlso s전송버젼1 = "1") Then
                    is저장대상있음 = True
                    o전송번호목록 = o전송번호목록 + (CStr(i전송번호1) + ",")
                End If
            End If
        Next
        ' Drops the trailing comma and closes the list; for example, 전송번호 12 and 15 give "(12,15,"
        ' and then "(12,15)".
        o전송번호목록 = util.drLEFT(CStr(o전송번호목록), o전송번호목록.Length - 1) + ")"

        ' Checked before the host query, so the list is never used when nothing qualified.
        If Not is저장대상있음 Then
            MsgBox("자동저장할 계산서건수가 존재하지 않습니다.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        conTax = New OleDbConnection(config.HostTaxNewConnStr)
        ' Fetches every column, because VAT자동저장 reads many fields from the row by name.
        qry1 = "SELECT * FROM 전자세금계산서_ENC Where 전송번호 In " & o전송번호목록
        da1 = New OleDbDataAdapter(qry1, conTax)
        Try
            da1.Fill(dt1)
        Catch ex As Exception
            util.F에러리포트("전송번호=" & ex.Message, "btVAT자동저장_Click", False)
            MsgBox("데이터 가져오기 실패", MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' One local connection serves the whole batch, and the Finally closes it even if a save
        ' throws.
        con1 = New OleDbConnection(config.ConnStr)
        con1.Open()

        Try
            For k = 0 To dt1.Rows.Count - 1
                i전송번호1 = dt1.Rows(k)("전송번호")
                ' True only for a new insert; duplicates and failures return False and are not
                ' counted.
                If VAT자동저장(con1, dt1.Rows(k), i전송번호1, False) = True Then
                    i매출건수 = i매출건수 + 1
                End If
            Next
        Finally
            con1.Close()
        End Try

        If i매출건수 = 0 Then
            MsgBox("자동저장할 계산서건수가 존재하지 않습니다.", MsgBoxStyle.OkOnly)
        Else
            MsgBox(i매출건수 & "건의 계산서가 자동저장 되었습니다.", MsgBoxStyle.OkOnly)
        End If


    End Sub

    ''' <summary>
    ''' Inserts one host invoice row, with its items, into 전자세금계산서관리 on the caller's open
    ''' connection, keyed by eTAX_SEQ. It returns False without inserting when that key already
    ''' exists, when the item fetch fails or when the insert fails; otherwise it logs and returns
    ''' True.
    ''' </summary>
    Function VAT자동저장(ByVal ParamConn As System.Data.OleDb.OleDbConnection, _
                         ByVal row_eTAX서버 As DataRow, ByVal eTAX_SEQ As Integer, Optional ByVal is강제매출처리 As Boolean = False)

        Dim cmd As System.Data.OleDb.OleDbCommand = ParamConn.CreateCommand
        ' Duplicate guard: an existing eTAX_SEQ turns a repeat save into a no-op that returns
        ' False.
        cmd.CommandText = "Select Count(*) From 전자세금계산서관리 where eTAX_SEQ=" & eTAX_SEQ
        If cmd.ExecuteScalar > 0 Then
            '이미 있는 전산번호
            Return False
        End If

        Dim str자동저장_작성로그 As String
        Dim tb전자세금계산서품목 As New DataTable
        Dim rowF As Integer
        Dim conF As New OleDbConnection(config.HostTaxNewConnStr)
        ' Items are fetched in 번호 order, so they fill slots 1-4 in that order.
        Dim qry As String = "SELECT * From 전자세금계산서품목_ENC Where 전송번호='" & eTAX_SEQ & "' order by 번호"
        Dim daF As New OleDbDataAdapter(qry, conF)
        Try
            daF.Fill(tb전자세금계산서품목)
        Catch ex As Exception
            MsgBox("품목파일에 일치하는 파일이 없습니다.", MsgBoxStyle.Critical, "전자세금계산서 MDB")
            Return False

        End Try

        ' Parameters are created once with their types and filled by name further down.
        cmd.Parameters.Add("FILE명", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("계산서번호", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("img1", OleDb.OleDbType.VarChar, 10)
        cmd.Parameters.Add("img2", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("전자세금계산서관리번호", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("총금액", OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("부가세", OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("발행일자", OleDb.OleDbType.VarChar, 10)
        cmd.Parameters.Add("작성일자", OleDb.OleDbType.VarChar, 10)
        cmd.Parameters.Add("승인번호", OleDb.OleDbType.VarChar, 13)
        cmd.Parameters.Add("정비구분", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("계산서번호", OleDb.OleDbType.VarChar, 30)
        cmd.Parameters.Add("공급자사업자번호", OleDb.OleDbType.VarChar, 20)
        cmd.Parameters.Add("공급자상호", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("공급자성명", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("공급자사업장주소", OleDb.OleDbType.VarChar, 80)
        cmd.Parameters.Add("공급자업태", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("매출매입구분", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("공급받는사업자번호", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("공급받는상호", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("공급받는사업장주소", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("공급받는성명", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("공급받는업태", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("공급받는업종", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("공급받는이메일1", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("공급받는이메일2", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("대금청구금액", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("수정분", OleDb.OleDbType.VarChar, 255)

        ' Adds four item slots, 월1 through 비고1 up to 월4 through 비고4, matching @월1 to @비고4 in the
        ' insert.
        For rowF = 1 To 4
            cmd.Parameters.Add("월" & util.PSTR(rowF), OleDb.OleDbType.VarChar, 10)
            cmd.Parameters.Add("품목명" & util.PSTR(rowF), OleDb.OleDbType.VarChar, 50)
            cmd.Parameters.Add("규격" & util.PSTR(rowF), OleDb.OleDbType.VarChar, 30)
            cmd.Parameters.Add("수량" & util.PSTR(rowF), OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("단가" & util.PSTR(rowF), OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("금액" & util.PSTR(rowF), OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("세액" & util.PSTR(rowF), OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("비고" & util.PSTR(rowF), OleDb.OleDbType.VarChar, 4)
        Next
        cmd.Parameters.Add("지급일", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("현금", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("수표", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("어음", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("OLE", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("수입사유", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("작성분류", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("발행분류", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("권", OleDb.OleDbType.VarChar, 10)
        cmd.Parameters.Add("외상", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("비고", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("eTAX_SEQ", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("전송구분", OleDb.OleDbType.Integer)

        Dim s승인번호 As String
        Dim s일자 As String
        Dim s작성일자YYYYMMDD As String
        Dim s사업자번호 As String
        Dim s공급처_사업장코드 As String
        Dim s공급자사업자번호 As String
        Dim s공급받는사업자번호_오른쪽 As String
        Dim s공급자사업자번호_왼쪽 As String
        Dim s복수공급자구분 As String
        Dim 전산발행상태 As String

        With row_eTAX서버  '세금계산서 테이블

            cmd.Parameters("FILE명").Value = ""
            cmd.Parameters("계산서번호").Value = 0
            s작성일자YYYYMMDD = util.NullToStr(.Item("작성일자"))
            cmd.Parameters("작성일자").Value = (util.SUBS(s작성일자YYYYMMDD, 1, 4) + "." + util.SUBS(s작성일자YYYYMMDD, 5, 2) + "." + util.SUBS(s작성일자YYYYMMDD, 7, 2))
            cmd.Parameters("수정분").Value = 0

            s사업자번호 = cb사업자번호.Text
            '기존발행분의 증번호
            s승인번호 = util.NullToStr(.Item("기존발행분의증번호"))
            s공급처_사업장코드 = util.NullToStr(.Item("사업자번호"))

            ' Forced mode makes the row a sale and rebuilds the supplier number as 3-2-5 with
            ' dashes; for example, 1234567890 becomes 123-45-67890.
            If is강제매출처리 Then
                cmd.Parameters("매출매입구분").Value = 1
                s사업자번호 = util.SUBS(s공급처_사업장코드, 1, 3) & "-" & util.SUBS(s공급처_사업장코드, 4, 2) & "-" & util.SUBS(s공급처_사업장코드, 6, 5)
            Else
                '공급처 사업자번호가 선택된 사업자번호이면 전송구분대로 매출(1), 매입(2)
                '아니면 매입(2)
                s공급자사업자번호 = util.STRT(cb사업자번호.Text, "-", "")
                ' In normal mode, a row supplied by the selected number (dashes removed) becomes 1
                ' for 매출 or 2 for 매입, and any other supplier makes it 2. A matching row with
                ' another 전송구분 leaves the value unset, and the check before the insert then fills
                ' it from 매입구분.
                Select Case s공급처_사업장코드
                    Case s공급자사업자번호
                        s복수공급자구분 = util.NullToStr(.Item("전송구분"))
                        If s복수공급자구분 = "매출" Then
                            cmd.Parameters("매출매입구분").Value = 1
                        ElseIf s복수공급자구분 = "매입" Then
                            cmd.Parameters("매출매입구분").Value = 2
                        End If
                    Case Else
                        cmd.Parameters("매출매입구분").Value = 2
                End Select

            End If

            cmd.Parameters("총금액").Value = util.NullToNum(.Item("총금액"))
            cmd.Parameters("부가세").Value = util.NullToNum(.Item("부가세"))
            cmd.Parameters("발행일자").Value = ""
            cmd.Parameters("계산서번호").Value = ""
            cmd.Parameters("승인번호").Value = ""
            전산발행상태 = VatUtil.P전자계산서상태(util.NullToStr(.Item("전송번호")), False)

            ' 정비구분 comes from the status text: 승인대기 gives 0, 승인됨 gives 1 and anything else 2.
            Select Case 전산발행상태
                Case "승인대기"
                    cmd.Parameters("정비구분").Value = 0
                Case "승인됨"
                    cmd.Parameters("정비구분").Value = 1
                Case Else
                    cmd.Parameters("정비구분").Value = 2
            End Select

            '-되어있는지 확인후 거래처 사업자번호 저장
            If cmd.Parameters("매출매입구분").Value = 1 Then
                '매출이면 공급받는자가 거래처
                cmd.Parameters("공급받는상호").Value = util.NullToStr(.Item("공급받는상호"))
                s공급받는사업자번호_오른쪽 = util.NullToStr(.Item("공급받는사업자번호"))
                ' For a sale, the receiver is the counterparty. A 10-character number is split
                ' 3-2-rest, for example 1234567890 becomes 123-45-67890; any other length is split
                ' after the 6th character.
                If s공급받는사업자번호_오른쪽.Trim.Length = 10 Then
                    cmd.Parameters("공급받는사업자번호").Value = util.SUBS(s공급받는사업자번호_오른쪽, 1, 3) & "-" & util.SUBS(s공급받는사업자번호_오른쪽, 4, 2) & "-" & util.SUBS(s공급받는사업자번호_오른쪽, 6, 10000000)
                Else
                    cmd.Parameters("공급받는사업자번호").Value = util.SUBS(s공급받는사업자번호_오른쪽, 1, 6) & "-" & util.SUBS(s공급받는사업자번호_오른쪽, 7, 10000000)
                End If
                cmd.Parameters("공급받는사업장주소").Value = util.NullToStr(.Item("공급받는사업장주소"))
                cmd.Parameters("공급받는성명").Value = util.NullToStr(.Item("공급받는사장"))
                cmd.Parameters("공급받는업태").Value = util.NullToStr(.Item("공급받는업태"))
                cmd.Parameters("공급받는업종").Value = util.NullToStr(.Item("공급받는업종"))
            Else
                '매입이면 공급자가 거래처
                cmd.Parameters("공급받는상호").Value = util.NullToStr(.Item("상호"))
                ' For a purchase, the supplier's own fields fill the 공급받는 parameters, with the
                ' number split the same way.
                s공급자사업자번호_왼쪽 = util.NullToStr(.Item("사업자번호"))
                If s공급자사업자번호_왼쪽.Trim.Length = 10 Then
                    cmd.Parameters("공급받는사업자번호").Value = util.SUBS(s공급자사업자번호_왼쪽, 1, 3) & "-" & util.SUBS(s공급자사업자번호_왼쪽, 4, 2) & "-" & util.SUBS(s공급자사업자번호_왼쪽, 6, 10000000)
                Else
                    cmd.Parameters("공급받는사업자번호").Value = util.SUBS(s공급자사업자번호_왼쪽, 1, 6) & "-" & util.SUBS(s공급자사업자번호_왼쪽, 7, 10000000)
                End If
                cmd.Parameters("공급받는사업장주소").Value = util.NullToStr(.Item("소재"))
                cmd.Parameters("공급받는성명").Value = util.NullToStr(.Item("사장"))
                cmd.Parameters("공급받는업태").Value = util.NullToStr(.Item("업태"))
                cmd.Parameters("공급받는업종").Value = util.NullToStr(.Item("업종"))
            End If

            ' 발행분류: corrected invoices (수정-정, 수정-원) become 4 when the reason is 취소 and 1
            ' otherwise; originals (정, 원) become 2, and any other kind 3.
            Select Case util.NullToStr(.Item("세금종류"))
                Case "수정-정", "수정-원"
                    Dim s수정사유 As String = util.NullToStr(.Item("수정사유"))
                    If s수정사유 = "취소" Then
                        cmd.Parameters("발행분류").Value = 4
                    Else
                        cmd.Parameters("발행분류").Value = 1
                    End If
                Case "정", "원"
                    cmd.Parameters("발행분류").Value = 2
                Case Else
                    cmd.Parameters("발행분류").Value = 3
            End Select

            cmd.Parameters("img1").Value = util.NullToStr(.Item("KEY번호"))
            cmd.Parameters("img2").Value = util.NullToStr(.Item("KEY명"))
            cmd.Parameters("공급자상호").Value = util.NullToStr(.Item("상호"))
            ' 수입사유 takes only the third character of 비고.
            cmd.Parameters("수입사유").Value = util.SUBS(util.NullToStr(.Item("비고")), 3, 1)
            cmd.Parameters("권").Value = util.NullToStr(.Item("권"))
            cmd.Parameters("대금청구금액").Value = util.NullToStr(.Item("대금청구금액"))
            cmd.Parameters("공급받는이메일1").Value = util.NullToStr(.Item("이메일1"))
            cmd.Parameters("공급받는이메일2").Value = util.NullToStr(.Item("이메일2"))
            cmd.Parameters("공급자성명").Value = util.NullToStr(.Item("사장"))
            cmd.Parameters("공급자사업장주소").Value = util.NullToStr(.Item("소재"))
            ' All four item slots are reset first, so unused slots are inserted as empty text and
            ' zeros.
            For rowF = 1 To 4
                cmd.Parameters("월" & util.PSTR(rowF)).Value = ""
                cmd.Parameters("품목명" & util.PSTR(rowF)).Value = ""
                cmd.Parameters("규격" & util.PSTR(rowF)).Value = ""
                cmd.Parameters("수량" & util.PSTR(rowF)).Value = 0
                cmd.Parameters("단가" & util.PSTR(rowF)).Value = 0
                cmd.Parameters("금액" & util.PSTR(rowF)).Value = 0
                cmd.Parameters("세액" & util.PSTR(rowF)).Value = 0
                cmd.Parameters("비고" & util.PSTR(rowF)).Value = ""
            Next

            If tb전자세금계산서품목.Rows.Count = 0 Then
                cmd.Parameters("지급일").Value = cmd.Parameters("지급일").Value
                cmd.Parameters("OLE").Value = cmd.Parameters("OLE").Value
            ElseIf tb전자세금계산서품목.Rows.Count <= 4 Then

                ' Up to four items fill the slots in order. Each 일 is turned from yyyymmdd into
                ' yyyy.mm.dd, and 공급가 goes to 금액.
                For rowF = 1 To tb전자세금계산서품목.Rows.Count
                    s일자 = util.NullToStr(tb전자세금계산서품목.Rows(rowF - 1).Item("일"))
                    cmd.Parameters("월" & util.PSTR(rowF)).Value = util.SUBS(s일자, 1, 4) + "." + util.SUBS(s일자, 5, 2) + "." + util.SUBS(s일자, 7, 2)
                    cmd.Parameters("품목명" & util.PSTR(rowF)).Value = util.NullToStr(tb전자세금계산서품목.Rows(rowF - 1).Item("품명"))
                    cmd.Parameters("규격" & util.PSTR(rowF)).Value = util.NullToStr(tb전자세금계산서품목.Rows(rowF - 1).Item("규격"))
                    cmd.Parameters("수량" & util.PSTR(rowF)).Value = util.NullToNum(tb전자세금계산서품목.Rows(rowF - 1).Item("수량"))
                    cmd.Parameters("단가" & util.PSTR(rowF)).Value = util.NullToNum(tb전자세금계산서품목.Rows(rowF - 1).Item("단가"))
                    cmd.Parameters("금액" & util.PSTR(rowF)).Value = util.NullToNum(tb전자세금계산서품목.Rows(rowF - 1).Item("공급가"))
                    cmd.Parameters("세액" & util.PSTR(rowF)).Value = util.NullToNum(tb전자세금계산서품목.Rows(rowF - 1).Item("세액"))
                    cmd.Parameters("비고" & util.PSTR(rowF)).Value = util.NullToStr(tb전자세금계산서품목.Rows(rowF - 1).Item("비고"))
                Next
            ElseIf tb전자세금계산서품목.Rows.Count > 4 Then
                ' With more than four items, only a summary is stored: the first item's date goes
                ' in 지급일 and "first name외N건" in OLE, where N is one less than the item count (6
                ' items give "…외5건"). The same two values are copied into 품목명1 and 규격1.
                s일자 = util.NullToStr(tb전자세금계산서품목.Rows(0).Item("일"))
                cmd.Parameters("지급일").Value = s일자
                cmd.Parameters("OLE").Value = util.NullToStr(tb전자세금계산서품목.Rows(0).Item("품명")) & "외" & tb전자세금계산서품목.Rows.Count - 1 & "건"
                cmd.Parameters("품목명1").Value = cmd.Parameters("지급일").Value
                cmd.Parameters("규격1").Value = cmd.Parameters("OLE").Value
            End If


            cmd.Parameters("현금").Value = util.NullToNum(.Item("현금"))
            cmd.Parameters("수표").Value = util.NullToNum(.Item("수표"))
            cmd.Parameters("어음").Value = util.NullToNum(.Item("어음"))
            ' 외상 takes the host row's 미수.
            cmd.Parameters("외상").Value = util.NullToNum(.Item("미수"))
            cmd.Parameters("공급자사업자번호").Value = s사업자번호
            cmd.Parameters("비고").Value = util.NullToStr(.Item("비고"))
            cmd.Parameters("eTAX_SEQ").Value = eTAX_SEQ
            cmd.Parameters("전송구분").Value = 1
            ' Fallback for when neither branch above set a sale or purchase code.
            If cmd.Parameters("매출매입구분").Value Is Nothing Then cmd.Parameters("매출매입구분").Value = util.NullToStr(.Item("매입구분"))

            Try
                cmd.CommandText = "Insert Into 전자세금계산서관리 Values(@FILE명, @정비구분, @발행구분, @계산서번호, @img1, @img2, @승인번호, " +
                        "@작성일자, @발행일자, @매출매입구분, @현금, @수표, @어음, @외상,	@공급자사업자번호, @공급받는이메일1,@공급받는이메일2, " +
                        "@공급자상호,@공급자성명,@공급자사업장주소,@공급자업태,@공급받는사업자번호,@공급받는상호,@공급받는사업장주소,@공급받는성명,@공급받는업태,@공급받는업종,@작성분류, " +
                        "@월1, @품목명1, @규격1, @수량1, @단가1,	@금액1,	@세액1,		@비고1,	@월2, @품목명2, @규격2, " +
                        "@수량2, @단가2, @금액2, @세액2, @비고2, @월3, @품목명3, @규격3, @수량3, @단가3, @금액3, @세액3, @비고3, @월4, @품목명4, @규격4, " +
                        "@수량4, @단가4, @금액4, @세액4, @비고4,	@지급일, @수입사유,	@OLE,	@총금액,	@부가세, @eTAX_SEQ, @전송구분, @승인번호, @권, @수정분)"

                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' The error is shown together with the failing SQL text, and the invoice is
                ' reported as not saved.
                MsgBox(ex.Message + vbCrLf + cmd.CommandText, MsgBoxStyle.Critical, "SQL에러")
                Return False
            End Try
        End With

        ' The log line is the tab-separated 계산서번호, img1, img2 and 작성일자 parameter values, written
        ' with eTAX_SEQ in the log title.
        str자동저장_작성로그 = cmd.Parameters("계산서번호").Value & vbTab & cmd.Parameters("img1").Value & vbTab & cmd.Parameters("img2").Value & vbTab & cmd.Parameters("작성일자").Value

        Call F작업로그기록(ParamConn, str자동저장_작성로그, "전자세금계산서관리테이블 INSERT>" & eTAX_SEQ, False, "", 0)

        Return True
    End Function


    ''' <summary>
    ''' Switching 매출만 reloads the list without a password check, but only after load has finished.
    ''' </summary>
    Private Sub rd매출만_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd매출만.CheckedChanged
        If is로드완료 = False Then Exit Sub

        Call F비밀번호변경없이_일회성_리스트보여주기()
    End Sub

    ''' <summary>
    ''' Lets one fill routine handle both query shapes: a column missing from this row's table
    ''' yields DBNull instead of throwing.
    ''' </summary>
    Private Function F열값(ByVal row As DataRow, ByVal s열이름 As String) As Object
        If row.Table.Columns.Contains(s열이름) Then Return row.Item(s열이름)
        Return DBNull.Value
    End Function
End Class
