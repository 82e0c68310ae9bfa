Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports dzit.util
Imports System.IO
Imports System.Data
Imports System.Data.OleDb

Partial Public Class J_LandefenCard
    Inherits System.Windows.Forms.Form

    Private zjl As String
    Private zjm As String
    ''' <summary>
    ''' These fields hold per-view layout state. c여신읽은배치 and c카드사읽은배치 keep what was read at startup, and c여신저장배치
    ''' and c카드사저장배치 hold the values written back on close. zjm and zjs name the settings that cfgRead
    ''' and cfg use for each view.
    ''' </summary>
    Private c여신읽은배치 As String
    Private c열폭배열 As String
    Private c여신열폭 As String
    Private c여신저장배치 As String
    Private zjr As String
    Private zjs As String
    Private c카드사읽은배치 As String
    Private c카드사열폭 As String
    Private c카드사저장배치 As String
    Private zjx As String
    Private zjy As String
    Private c읽은카드사보기 As String
    Private c저장카드사보기 As String
    Private c폼배치 As String
    Private f그리드 As fp유틸
    Private zkg As String
    Private zkh As String
    ''' <summary>
    ''' is로드완료 stays False until the startup routine finishes, so CheckedChanged events raised during
    ''' setup do not rebuild the grid definition in rb여신_CheckedChanged.
    ''' </summary>
    Private is로드완료 As Boolean
    ''' <summary>
    ''' n사업자번호키 is set to 1 by F회사정보읽기 and later passed to the helper program that btn카드등록_Click starts.
    ''' </summary>
    Private n사업자번호키 As Integer
    Private c사업자번호 As String
    ''' <summary>
    ''' True when the form runs in the program, False in the designer.
    ''' </summary>
    Private ReadOnly Property zz_Running As Boolean
        Get
            Return Not Me.DesignMode
        End Get
    End Property

    ''' <summary>
    ''' The form is closed with a message when cfgFWORK_알디스 is 0, or when neither permission
    ''' "000010" nor "000011" passes ChkPass.
    ''' </summary>
    Private Sub zkp(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cfgFWORK_알디스 = 0 Then MsgBox("하나씨에스는 대용량 카드 설치 사용자에 한해 사용 가능합니다.") : Close()
        If Not ChkPass("000010", 86, "") And Not ChkPass("000011", 87, "") Then MsgBox("하나씨에스 이용 권한이 없습니다.") : Close()
    End Sub
    ''' <summary>
    ''' On closing, each layout string is written only when it is non-empty and differs from the
    ''' value loaded at startup, so unchanged settings are never rewritten. Nothing is saved unless
    ''' zz_Running is true.
    ''' </summary>
    Private Sub J_LandefenCard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not zz_Running Then Exit Sub
        WindowState = FormWindowState.Normal
        If c여신읽은배치 <> c여신저장배치 And c여신저장배치 <> "" Then cfg(zjm, c여신저장배치)
        If c카드사읽은배치 <> c카드사저장배치 And c카드사저장배치 <> "" Then cfg(zjs, c카드사저장배치)
        ' A checked rb여신 saves "N" and otherwise "Y", matching F화면배치적용, where "Y" checks rb카드사.
        If rb여신.Checked Then c저장카드사보기 = "N" Else c저장카드사보기 = "Y"
        If c읽은카드사보기 <> c저장카드사보기 Then cfg(zjy, c저장카드사보기)
    End Sub
    Private Sub J_LandefenCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If zz_Running Then
            f그리드 = New fp유틸(fp)
            ' Nine columns are defined, and the three amount columns use the xxPICGUM format. The
            ' order here fixes each column's index, which F화면배치적용 and F열폭적용 use to pick its 3-character
            ' width from the layout string.
            f그리드.spFIELD = New String(,) { _
                {"거래일자", "", ""}, _
                {"거래시간", "", ""}, _
                {"통화코드", "", ""}, _
                {"취소", "", ""}, _
                {"입금금액", xxPICGUM, ""}, _
                {"출금금액", xxPICGUM, ""}, _
                {"거래잔액", xxPICGUM, ""}, _
                {"상호", "", ""}, _
                {"이용카드번호", "", ""}}
            f그리드.fp정의(False, True)
            fpS.Rows.Default.Resizable = False
            fpS.DefaultStyle.Locked = True
            fpS.DefaultStyle.CellType = TxtCell
            fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Center
            fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).CellType = TxtCell
            fpS.SelectionPolicy = SelectionPolicy.Single
            fpS.SelectionUnit = SelectionUnit.Row
            ' The Excel export button is shown only when zkg is empty.
            bt액셀출력.Visible = zkg = ""
            fpS.RowCount = 0
            lb조회일시.Text = "" : lb안내.Text = "" : lb건수.Text = "" : lb합계.Text = "" : lb취소합계.Text = "" : lb취소건수.Text = ""
            lb카드내역안내.Visible = True
            lb카드내역안내.Text = "계좌거래내역 조회 후 내역이 사용하시는 통장내역과 다를경우 '컬럼순서 재조정' 버튼을 누르시면 컬럼을 재조정 할 수 있습니다."
            ' Checking rb여신 can raise rb여신_CheckedChanged. Because is로드완료 is still False, rb여신_CheckedChanged only resets labels,
            ' panels and widths and does not redefine the grid.
            rb여신.Checked = True
            Button1.Text = "컬럼순서 재조정"
            cb일자기준.SelectedIndex = 0
            pn여신.Location = New Point(115, 60)
            ' F회사정보읽기 must run first so company data is loaded before F화면배치적용 applies the saved layout.
            ' is로드완료 becomes True only after F카드목록읽기 and F여신아이디표시, and F작업중표시(False) then hides pb시디.
            F회사정보읽기() '업체 코드 및 업체 아이디 가져오기
            F화면배치적용()
            F카드목록읽기()
            F여신아이디표시()
            is로드완료 = True
            F작업중표시(False)
        End If
    End Sub
    ''' <summary>
    ''' A layout string holds four numbers for the form at positions 1–4, 5–8, 9–13 and 14–18,
    ''' followed by one 3-character width per grid column starting at position 19. Only the branch
    ''' for the current view is read.
    ''' </summary>
    Private Sub F화면배치적용()
        If zz_Running Then
            Dim i As Integer
            Dim j As Integer
            Dim k As String
            Dim v As String
            c읽은카드사보기 = cfgRead(zjy, zjx, "")
            If c읽은카드사보기 = "Y" Then rb카드사.Checked = True Else rb여신.Checked = True
            If rb여신.Checked Then
                c여신읽은배치 = cfgRead(zjm, zjl, "")
                If c여신읽은배치.Trim = "" Then c여신읽은배치 = zjl
                ' The four form numbers are passed to F폼조정_독립 in the order 9–13, 14–18, 5–8, 1–4.
                F폼조정_독립(Me, drVAL(SUBS(c여신읽은배치, 9, 5), True), drVAL(SUBS(c여신읽은배치, 14, 5), True), drVAL(SUBS(c여신읽은배치, 5, 4), True), drVAL(SUBS(c여신읽은배치, 1, 4), True), False)
                c열폭배열 = SUBS(c여신읽은배치, 19, 10000000)
                If c열폭배열.Trim.Length = 0 Then c열폭배열 = SUBS(zjl, 19, 10000000)
                For i = 0 To fpS.Columns.Count - 1
                    ' Column i reads positions i*3+1 to i*3+3. For example, column 2 reads
                    ' positions 7–9: "085" gives a width of 85, while any value of 0 or less falls
                    ' back to 30.
                    j = drVAL(SUBS(c열폭배열, (i * 3) + 1, 3), True)
                    fpS.Columns(i).Width = IIf(j <= 0, 30, j)
                Next
                k = SUBS(c열폭배열, (fpS.Columns.Count * 3) + 1, 10000000)
            Else
                c카드사읽은배치 = cfgRead(zjs, zjr, "")
                If c카드사읽은배치.Trim = "" Then c카드사읽은배치 = zjr
                F폼조정_독립(Me, drVAL(SUBS(c카드사읽은배치, 9, 5), True), drVAL(SUBS(c카드사읽은배치, 14, 5), True), drVAL(SUBS(c카드사읽은배치, 5, 4), True), drVAL(SUBS(c카드사읽은배치, 1, 4), True), False)
                c열폭배열 = SUBS(c카드사읽은배치, 19, 10000000)
                If c열폭배열.Trim.Length = 0 Then c열폭배열 = SUBS(zjr, 19, 10000000)
                For i = 0 To fpS.Columns.Count - 1
                    j = drVAL(SUBS(c열폭배열, (i * 3) + 1, 3), True)
                    fpS.Columns(i).Width = IIf(j <= 0, 30, j)
                Next
                v = SUBS(c열폭배열, (fpS.Columns.Count * 3) + 1, 10000000)
            End If
        End If
    End Sub
    ''' <summary>
    ''' On a view switch, only the column widths are reapplied, not the form geometry. A non-empty
    ''' c여신열폭 (or c카드사열폭) prefixed by c폼배치 takes precedence over the saved setting, which in turn takes
    ''' precedence over the default.
    ''' </summary>
    Private Sub F열폭적용()
        If zz_Running Then
            Dim i As Integer
            Dim j As Integer
            Dim k As String
            Dim v As String
            If rb여신.Checked Then
                If c여신열폭 <> "" Then
                    ' Adding the c폼배치 prefix gives k the same offsets as a stored layout, so the
                    ' widths are still read from position 19.
                    k = c폼배치 & c여신열폭
                Else
                    k = cfgRead(zjm, zjl, "")
                End If
                If k.Trim = "" Then k = zjl
                c열폭배열 = SUBS(k, 19, 10000000)
                If c열폭배열.Trim.Length = 0 Then c열폭배열 = SUBS(zjl, 19, 10000000)
                For i = 0 To fpS.Columns.Count - 1
                    j = drVAL(SUBS(c열폭배열, (i * 3) + 1, 3), True)
                    fpS.Columns(i).Width = IIf(j <= 0, 30, j)
                Next
                v = SUBS(c열폭배열, (fpS.Columns.Count * 3) + 1, 10000000)
            Else
                If c카드사열폭 <> "" Then
                    k = c폼배치 & c카드사열폭
                Else
                    k = cfgRead(zjs, zjr, "")
                End If
                If k.Trim = "" Then k = zjr
                c열폭배열 = SUBS(k, 19, 10000000)
                If c열폭배열.Trim.Length = 0 Then c열폭배열 = SUBS(zjr, 19, 10000000)
                For i = 0 To fpS.Columns.Count - 1
                    j = drVAL(SUBS(c열폭배열, (i * 3) + 1, 3), True)
                    fpS.Columns(i).Width = IIf(j <= 0, 30, j)
                Next
                v = SUBS(c열폭배열, (fpS.Columns.Count * 3) + 1, 10000000)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Company identifiers are read from MN_card_conf by PROGRAMCODE, a matching M_Company row is
    ''' ensured, and the company label is filled.
    ''' </summary>
    Private Sub F회사정보읽기()
        Dim compId As String
        Dim signalId As String
        Dim adapter As OleDbDataAdapter
        Dim builder As OleDbCommandBuilder
        Dim conPackage As OleDbConnection
        Dim tbl As DataTable
        Dim ssql As String
        If zz_Running Then
            Dim cmd As OleDbCommand
            Dim i As Integer
            Dim k As DataRowView

            compId = ""
            adapter = New OleDbDataAdapter
            conPackage = New OleDbConnection(ConnStr)
            ssql = "SELECT * FROM MN_card_conf"

            adapter = New OleDbDataAdapter(ssql, conPackage)
            builder = New OleDbCommandBuilder(adapter)
            tbl = New DataTable
            adapter.Fill(tbl)

            If tbl.DefaultView.Count > 0 Then
                ' Rows are scanned in order, so if a PROGRAMCODE appears more than once, the last
                ' row's PROGRAMID wins. Rows with other codes are ignored.
                For i = 0 To tbl.DefaultView.Count - 1 Step 1
                    k = tbl.DefaultView.Item(i)
                    If NullToStr(k("PROGRAMCODE")) = "JUUfull" Then
                        compId = NullToStr(k("PROGRAMID"))
                    ElseIf NullToStr(k("PROGRAMCODE")) = "/enticket" Then
                        c사업자번호 = NullToStr(k("PROGRAMID"))
                        ' Slashes are stripped before c사업자번호 is used in the M_Company lookup and in
                        ' lb회사정보.
                        c사업자번호 = c사업자번호.Replace("/", "")
                    ElseIf NullToStr(k("PROGRAMCODE")) = "closeSignal" Then
                        signalId = NullToStr(k("PROGRAMID"))
                    End If
                    k = Nothing
                Next
            End If

            ssql = "SELECT * FROM M_Company WHERE COMPNAME = ?"
            adapter = New OleDbDataAdapter(ssql, conPackage)
            ' OLE DB binds "?" placeholders by position. If(c사업자번호, "") keeps the parameter from
            ' carrying Nothing.
            adapter.SelectCommand.Parameters.AddWithValue("?", If(c사업자번호, ""))
            builder = New OleDbCommandBuilder(adapter)
            tbl = New DataTable
            adapter.Fill(tbl)

            ' A row is inserted only when no company matches, so repeated loads add at most one
            ' row per distinct code.
            If tbl.DefaultView.Count = 0 Then
                ' Fill opens and closes a closed connection by itself, but ExecuteNonQuery needs
                ' the connection opened explicitly.
                conPackage.Open()
                cmd = conPackage.CreateCommand
                cmd.CommandText = "" & _
               "INSERT INTO [M_Company]" & _
               "([COMPID], [COMPNAME], [CAT_ETC])" & _
               "VALUES (?, ?, ?)"
                ' The parameter order must follow the column list: compId goes to COMPID, c사업자번호 to
                ' COMPNAME and signalId to CAT_ETC.
                cmd.Parameters.AddWithValue("?", compId)
                cmd.Parameters.AddWithValue("?", If(c사업자번호, ""))
                cmd.Parameters.AddWithValue("?", If(signalId, ""))
                cmd.ExecuteNonQuery()
                conPackage.Close()
            End If

            n사업자번호키 = 1
            ' The label shows compId followed by three dash-separated pieces of c사업자번호.
            lb회사정보.Text = compId & "  " & SUBS(c사업자번호, 1, 3) & "-" & SUBS(c사업자번호, 4, 2) & "-" & SUBS(c사업자번호, 6, 5)
        End If

    End Sub
    ''' <summary>
    ''' Helper files are downloaded, checked, and used to launch the company ID registration
    ''' program. The method waits for that program to exit and then calls F카드목록읽기.
    ''' </summary>
    Private Sub btn카드등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn카드등록.Click
        Dim mdbName As String
        Dim 재조립 As Boolean
        If zz_Running Then
            Dim exePath As String = zkh & "\" & "JnDRdll.exe"
            Dim prcExeImg As Process = Nothing
            Dim prcName As Process() = Process.GetProcessesByName("JnDRdll")
            ' If a JnDRdll process is already running, the user is asked whether to continue, and
            ' any answer other than Yes cancels.
            If prcName.Length > 0 Then
                If MsgBox("업체 아이디가 사용중입니다." & vbCrLf & "자동 프로그램이 종료되면 진행 가능합니다." & vbCrLf & vbCrLf & "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "업체 아이디  등록") <> MsgBoxResult.Yes Then Exit Sub
            End If
            ' Download errors are only shown. The existence checks below stop the process when a
            ' required file is absent.
            Try
                F유틸다운로드("JnDRdll.exe", 387848, 재조립, "", False)
                F유틸다운로드("JRO.dll", 1, False, "", True)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            If Not System.IO.Directory.Exists(zkh & "\") Then
                System.IO.Directory.CreateDirectory(zkh & "\")
            End If
            mdbName = "flashuser.mdb"
            If Not File.Exists(zkh & "\" & mdbName) Then
                '없으면 그냥 종료 해야되요
                MsgBox("프로그램이 다운로드 된 폴더로 이동 후 수행 하십시요" & vbCrLf & _
                "또는" & vbCrLf & _
                "안내센터로 문의 하십시요", MsgBoxStyle.Critical, "업체 아이디  등록")
                Exit Sub
            End If

            ' When 재조립 is True, the database is copied to a name prefixed with 원본, overwriting any
            ' earlier copy.
            If 재조립 Then File.Copy(zkh & "\" & mdbName, zkh & "\" & "원본" & mdbName, True)

            If Not File.Exists(exePath) Then
                MsgBox("프로그램이 다운로드 된 폴더로 이동 후 수행 하십시요" & vbCrLf & _
                "또는" & vbCrLf & _
                "안내센터로 문의 하십시요", MsgBoxStyle.Critical, "업체 아이디  등록")
                Exit Sub
            End If

            ' The connection string, n사업자번호키 and xID are joined with semicolons and encrypted by
            ' FEncry.F암호걸기 before being passed on the command line.
            Dim launchArgs As String = ConnStr & ";" & n사업자번호키.ToString & ";" & xID
            Dim launched As Object
            launched = Process.Start(My.Application.Info.DirectoryPath & "\" & exePath, FEncry.F암호걸기(launchArgs, False))
            ' WaitForExit blocks this form until the helper ends, and only then does F카드목록읽기 run.
            launched.WaitForExit()
            F카드목록읽기()
        End If
    End Sub
    ''' <summary>
    ''' show toggles pb시디 together with the cursor.
    ''' </summary>
    Private Sub F작업중표시(ByVal show As Boolean)
        pb시디.Visible = show
        If show Then
            Me.Cursor = Cursors.WaitCursor
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Switching views clears the totals. For the credit-association view, it also sets button
    ''' access from ChkPass and swaps the panels.
    ''' </summary>
    Private Sub rb여신_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb여신.CheckedChanged
        If zz_Running Then
            lb건수.Text = "" : lb합계.Text = "" : lb취소합계.Text = "" : lb취소건수.Text = ""
            If rb여신.Checked Then
                lb카드내역안내.Visible = True
                lb카드내역안내.Text = "계좌거래내역 조회 후 내역이 사용하시는 통장내역과 다를경우 '컬럼순서 재조정' 버튼을 누르시면 컬럼을 재조정 할 수 있습니다."
                ' The inquiry buttons depend on permission "000010", and ID registration depends
                ' on "000013".
                bt계좌거래내역.Enabled = ChkPass("000010", 86, "")
                bt저장된계좌조회.Enabled = ChkPass("000010", 86, "")
                btDB검색.Enabled = ChkPass("000010", 86, "")
                btn아이디등록.Enabled = ChkPass("000013", 89, "")
                Button1.Text = "컬럼순서 재조정"
                pn여신.Visible = True
                pn카드사.Visible = False
                ' The grid columns are redefined only after startup has finished.
                If is로드완료 Then
                    f그리드 = New fp유틸(fp)
                    f그리드.spFIELD = New String(,) { _
                        {"거래일자", "", ""}, _
                        {"거래시간", "", ""}, _
                        {"통화코드", "", ""}, _
                        {"취소", "", ""}, _
                        {"입금금액", xxPICGUM, ""}, _
                        {"출금금액", xxPICGUM, ""}, _
                        {"거래잔액", xxPICGUM, ""}, _
                        {"상호", "", ""}, _
                        {"이용카드번호", "", ""}}
                    f그리드.fp정의(False, True)
                End If
                ' The rows are cleared before F여신아이디표시 and F열폭적용 reapply the view's widths.
                fpS.RowCount = 0
                F여신아이디표시()
                F열폭적용()
            End If
        End If
    End Sub

End Class
