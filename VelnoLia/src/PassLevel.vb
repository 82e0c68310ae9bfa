' Edits the access rights stored for each login ID. The left grid lstPart lists the IDs in
' PASSPART. The right grid lstItem holds one row per menu or feature, and its checkboxes map
' one-to-one, in row order, onto the Y/N characters of KIDCL999M.전표번호관리, while XNO2 carries the
' branch, employee and supplier restrictions. Selecting an ID loads both values into the grids and
' combos, and bt저장 being enabled serves as the unsaved-changes flag that saving clears. The shared
' cn, cmd and drFirst are opened and closed inside each method, so no method may call another
' while cn is open. The form also clears passwords, forces logouts and creates or releases a web
' smart-server account.
Imports VelnoLia.MainUt
Imports VelnoLia.util

Public Class PassLevel
    ''' <summary>
    ''' Shared connection: every method opens it, does its work and closes it before calling
    ''' anything that opens it again.
    ''' </summary>
    Dim cn As OleDb.OleDbConnection
    ''' <summary>
    ''' Reused by every query; callers clear Parameters before changing CommandText, because OleDb
    ''' binds "?" placeholders by position.
    ''' </summary>
    Dim cmd As OleDb.OleDbCommand
    Dim ccB As OleDb.OleDbCommandBuilder
    Dim drFirst As OleDb.OleDbDataReader
    Dim bNEW_INSERT As Boolean
    ''' <summary>
    ''' Set to True once a save succeeds; on closing it triggers Make개별명령하달 for the ID in tb아이디추가.
    ''' </summary>
    Dim bALLOW_USE_PERMIT As Boolean
    ''' <summary>
    ''' Filled by F권한셋업; each element becomes one trailing row of lstItem, so its length counts
    ''' toward the Y/N positions.
    ''' </summary>
    Dim helps() As String
    ''' <summary>
    ''' Y/N string loaded for sID; character n (1-based, as read by SUBS) drives the checkbox in
    ''' lstItem row n-1.
    ''' </summary>
    Dim sLEVELS As String
    ''' <summary>
    ''' Raw XNO2 of sID, read as three 5-character numeric fields at positions 1, 6 and 11.
    ''' </summary>
    Dim sCODE As String
    ''' <summary>
    ''' Supplier field parsed from sCODE: below 0 means no selection, 0 or out of range means all,
    ''' otherwise a combo index.
    ''' </summary>
    Dim n복수공급자 As Integer
    ''' <summary>
    ''' Branch field parsed from sCODE, using the same coding as n복수공급자.
    ''' </summary>
    Dim n지점 As Integer
    Dim nUser As Integer
    ''' <summary>
    ''' Copy buffer filled by 권한복사 and applied by 권한붙여넣기; an empty value means nothing has been
    ''' copied.
    ''' </summary>
    Dim s권한전문 As String
    ''' <summary>
    ''' ID whose rights are currently shown; the save writes to this ID, so it must not change
    ''' before pending edits are saved.
    ''' </summary>
    Dim sID As String
    ''' <summary>
    ''' Set to True while 아이디파트권한연결 fills the combos, so that their change handlers do not mark the
    ''' form as modified.
    ''' </summary>
    Dim block_LinkEvent As Boolean
    ''' <summary>
    ''' One checkbox cell type shared by column 0 of both grids.
    ''' </summary>
    Dim ck As FarPoint.Win.Spread.CellType.CheckBoxCellType
    ''' <summary>
    ''' Set to True after a search finds nothing, so that the next search starts again from row 0.
    ''' </summary>
    Dim block_검색 As Boolean
    '------------------------------------------------------------------------------------------------------------------
    Private Sub PassLevel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' An enabled save button means the item checkboxes or combos were changed and not yet
        ' saved.
        If bt저장.Enabled AndAlso MsgBox("", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            Call F항목수정이벤트처리(sender, e)
        End If
        ' A save happened during this session, so a command is issued for the ID shown in the
        ' textbox.
        If bALLOW_USE_PERMIT Then
            DBUtil.Make개별명령하달(tb아이디추가.Text.ToUpper, "", "")
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub PassLevel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        ' A colour setting of 0 keeps the system colours; any other value switches both grids to
        ' the yellow skin and recolours the buttons.
        If cfgFCOLOR = 0 Then
            lstPart.ActiveSkin = BlackSkin
            lstItem.ActiveSkin = BlackSkin

            Me.BackColor = SystemColors.Control
        Else   '칼라타입: 노랑(1) 연두(2) 하늘(3) 주황(4) 살구(5) 연보라(6)
            lstPart.ActiveSkin = YellowSkin
            lstItem.ActiveSkin = YellowSkin
            Me.BackColor = cfg메뉴바탕색
            Dim c칼라 As Color = Me.BackColor
            F버튼색상처리(c칼라, btID삭제, bt강제종료, bt권한복사, bt권한붙여넣기, bt도움말, bt모두선택, bt모두해제, bt아이디추가, bt저장, bt전표로그초기화, bt로그인허용PC지정, bt패스워드삭제, bt확인)
        End If

        Call F스마트서버상태표시()

        ' Only column 0 is editable: it holds a two-state checkbox with no caption, while the text
        ' columns are locked.
        ck.ThreeState = False
        ck.TextTrue = "" : ck.TextFalse = ""
        lstPart.Columns(0).CellType = ck
        lstPart.Columns(1, lstPart.ColumnCount - 1).CellType = TxtCell
        lstPart.Columns(1, lstPart.ColumnCount - 1).Locked = True
        lstPart.Rows.Default.Resizable = False

        FpPart.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        lstItem.Columns(0).CellType = ck
        lstItem.Columns(1, lstItem.ColumnCount - 1).CellType = TxtCell
        lstItem.Columns(1, lstItem.ColumnCount - 1).Locked = True
        lstItem.Rows.Default.Resizable = False

        FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        If svMAC_PERMIT = 0 Then
            bt로그인허용PC지정.Enabled = False
        End If

        ' Both compared literals are the same, so this test reduces to a single check on MAINWORK.
        If MAINWORK <> "" AndAlso MAINWORK <> "" Then
            bt강제종료.Enabled = False
        End If

        ' Must run before the item list is built, because helps is appended as the last block of
        ' rows.
        Call F권한셋업()

        Dim 지점 As C지점고정 = New C지점고정
        지점.F지점콤보만들기(cb지점, True)
        지점.F사원콤보만들기(cb사원고정)

        ' The supplier combo exists only for paying users; its item index is the value the save
        ' stores in XNO2.
        If VIP유료(False) = False Then
            gb복수공급자고정.Enabled = False
        Else
            Call F복수공급자배열작성()
            cb복수공급자선택.Items.Clear()
            For ii As Integer = 0 To xl복수공급자.Count - 1
                cb복수공급자선택.Items.Add(xl복수공급자(ii)(1) & "" & xl복수공급자(ii)(0))
            Next
        End If

        ' pos carries on across every call, so the order of these calls fixes each row's position
        ' in the stored Y/N string; inserting or reordering an array shifts the meaning of every
        ' saved string.
        lstItem.RowCount = 0
        Dim pos As Integer = 0
        Call F항목추가(pos, "", Initial.PANMENU)
        Call F항목추가(pos, "", Initial.MEMMENU)
        Call F항목추가(pos, "", Initial.JAJEMENU)
        Call F항목추가(pos, "", Initial.WONMENU)
        Call F항목추가(pos, "", Initial.EMMENU)
        Call F항목추가(pos, "", Initial.UTILMENU)
        Call F항목추가(pos, "", Initial.aCfgMenu)
        Call F항목추가(pos, "", Initial.aFileMenu)

        ' Only the first 20 entries of this array become rows.
        Call F항목추가(pos, "", Initial.SUB거래명세표, 20)
        Call F항목추가(pos, "", Initial.SUB전표입력)
        Call F항목추가(pos, "", Initial.SUB세금계산서)
        Call F항목추가(pos, "", Initial.SUB판매현황)
        Call F항목추가(pos, "", Initial.SUB순위표)
        Call F항목추가(pos, "", Initial.SUB일보월보)
        Call F항목추가(pos, "", Initial.SUB회계장부)
        Call F항목추가(pos, "", Initial.SUB영업실적)
        Call F항목추가(pos, "", Initial.SUB영업원장)
        Call F항목추가(pos, "", Initial.SUB라벨)
        Call F항목추가(pos, "", Initial.SUB재고보고서)
        Call F항목추가(pos, "", Initial.SUB재고조사서)
        Call F항목추가(pos, "", Initial.SUB소요량)
        Call F항목추가(pos, "", Initial.SUB지점)
        Call F항목추가(pos, "", Initial.SUB복수거래원장)
        Call F항목추가(pos, "", Initial.SUB부가세원장)
        Call F항목추가(pos, "", Initial.SUB발주관리)
        Call F항목추가(pos, "", Initial.SUB수주관리)

        Call F항목추가(pos, "", helps)
        ' Loads the ID list, disables editing, then loads the rights of the active ID row.
        Call F항목디스플레이()
        Call Set메뉴(False)
        Call 아이디파트권한연결()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F권한셋업()
        ' Each element is one item row, empty entries included, so the count and order of elements
        ' are part of the position mapping of the saved string.
        helps = New String() {
            "", "", "", "", "", "", "", "", "",
            "27. [" & SaName("SA10") & "] 원장인쇄시 합계를 표시하지 않을 업체번호" & vbCr,
            "            [" & SaName("SA11") & "] 원장인쇄시 합계를 표시하지 않을 업체번호" & vbCr,
            "            [" & SaName("SA12") & "] 원장인쇄시 합계를 표시하지 않을 업체번호" & vbCr,
            "            [" & SaName("SA13") & "] 원장인쇄시 합계를 표시하지 않을 업체번호" & vbCr,
            "            [" & SaName("SA14") & "] 원장인쇄시 합계를 표시하지 않을 업체번호" & vbCr,
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "",
            "" & svTODAY,
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", ""}
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F항목디스플레이()
        ' Reloads the ID grid from PASSPART in XNO1 order, rebuilding it row by row from zero.
        Label1.Text = ""
        cn.Open()
        cmd = cn.CreateCommand
        cmd.CommandText = "SELECT * FROM PASSPART ORDER BY XNO1 "
        drFirst = cmd.ExecuteReader
        lstPart.RowCount = 0
        Dim row As Integer

        Do While drFirst.Read
            lstPart.RowCount += 1
            row = lstPart.RowCount - 1
            lstPart.Cells(row, 1).Text = drFirst("PARTID")
            ' A row whose LOCK is "ON" cannot be ticked for delete or password reset, and it is
            ' shown in red.
            If drFirst("LOCK") = "ON" Then
                lstPart.Cells(row, 0).Locked = True
                lstPart.Cells(row, 1).ForeColor = Color.Red
            End If
        Loop

        drFirst.Close()
        cn.Close()

        ' Hides the item grid and clears the modified flag, so any edit not yet saved is dropped
        ' from the flag.
        Call Set메뉴(False)
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F항목추가(ByRef pos As Integer, ByVal key As String, ByVal as배열() As String, Optional ByVal nLimit As Integer = 0)
        For ii As Integer = 0 To as배열.Length - 1
            pos += 1
            Dim row As Integer = pos - 1
            lstItem.RowCount += 1
            ' Column 1 gets the number text produced from the running position; column 2 gets key
            ' only on the first row of the block.
            lstItem.Cells(row, 1).Text = drSTR(pos, 3)
            If ii = 0 Then
                lstItem.Cells(row, 2).Text = key
            End If
            lstItem.Cells(row, 3).Text = as배열(ii)

            ' With nLimit 20 and a 30-element array, the loop exits after ii = 19, because ii + 1
            ' = 20 >= 20, so 20 rows are added.
            If nLimit > 0 Then
                If ii + 1 >= nLimit Then Exit For
            End If
        Next ii
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F아이템추가(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt아이디추가.Click
        Dim s아이디 As String
        s아이디 = tb아이디추가.Text
        ' If any of the listed characters is present, only the first four are stripped from the
        ' box; adding is then abandoned and the user must press again.
        If drAT존재(s아이디, "/", "\", ":", "*", "?", """", ".", "<", ">", "|", "'") Then
            tb아이디추가.Text = STRT(tb아이디추가.Text, "/", "")
            tb아이디추가.Text = STRT(tb아이디추가.Text, "\", "")
            tb아이디추가.Text = STRT(tb아이디추가.Text, ":", "")
            tb아이디추가.Text = STRT(tb아이디추가.Text, "*", "")
            MsgBox("부적절한 문자를 포함하고 있습니다...", MsgBoxStyle.Critical, "")
            tb아이디추가.Focus()
            Exit Sub
        End If
        If tb아이디추가.Text.Length < 2 Then
            MsgBox("아이디는 2자리 이상이어야합니다...", MsgBoxStyle.Information, "")
            tb아이디추가.Focus()
            Exit Sub
        End If
        ' Saves pending edits of the current ID before cn is opened here, because the save opens
        ' and closes cn itself.
        If bt저장.Enabled Then
            Call F항목수정이벤트처리(sender, e)
        End If
        cn.Open()
        cmd = cn.CreateCommand
        ' IDs are stored in upper case, so the duplicate check compares against the upper-cased
        ' text.
        cmd.CommandText = "SELECT COUNT(*) FROM PASSPART WHERE PARTID = ?"
        cmd.Parameters.AddWithValue("PARTID", tb아이디추가.Text.ToUpper)
        Try
            If cmd.ExecuteScalar > 0 Then
                MsgBox("신규생성하려는 ID는 존재하므로 중복불가", MsgBoxStyle.Information, "")
                tb아이디추가.Focus()
                cn.Close()
                Exit Sub
            Else
                cmd.Parameters.Clear()
                cmd.CommandText = "INSERT INTO PASSPART(PARTID, XNOTE) VALUES(?, ?)"
                cmd.Parameters.AddWithValue("PARTID", tb아이디추가.Text.ToUpper)
                ' XNOTE starts as 600 spaces.
                cmd.Parameters.AddWithValue("XNOTE", REPL(" ", 600))
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            cn.Close()
            Exit Sub
        End Try

        ' Logged only when the insert succeeded; both the duplicate path and the error path close
        ' cn and return first.
        Call F작업로그기록(cn, tb아이디추가.Text.ToUpper, "부서파일생성", False, "", 0, "")
        cn.Close()
        tb아이디추가.Text = ""
        Call F항목디스플레이()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F사용이벤트처리(ByVal sender As Object, ByVal e As System.EventArgs) Handles btID삭제.Click
        ' The selection comes from the column 0 checkboxes of the ID grid; an empty list means the
        ' helper has already shown a message or refused the selection.
        Dim sIDs As ArrayList = New ArrayList()
        sIDs = get선택ID배열()
        If sIDs.Count = 0 Then
            FpPart.Focus() : Exit Sub
        End If
        If MsgBox(sIDs.Count & "개를  삭제시키려면 [Y]키를 누르세요...", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then Exit Sub
        ' Pending rights edits are saved first, while cn is still closed.
        If bt저장.Enabled Then Call F항목수정이벤트처리(sender, e)

        cn.Open()
        cmd = cn.CreateCommand()
        For ii As Integer = 0 To sIDs.Count - 1
            cmd.Parameters.Clear()
            cmd.CommandText = "DELETE FROM PASSPART WHERE PARTID = ?"
            cmd.Parameters.AddWithValue("PARTID", sIDs(ii))
            cmd.ExecuteNonQuery()
        Next
        ' The common settings table is reloaded so that every row keyed to a deleted ID can be
        ' removed as well.
        config.ini.F공통처리초기화읽기("", True)
        Dim dv As DataView = New DataView(config.ini.dt)
        dv.RowStateFilter = DataViewRowState.CurrentRows
        For ii As Integer = 0 To sIDs.Count - 1
            dv.RowFilter = "ID = '" & sIDs(ii) & "' "
            ' Deleting through a CurrentRows view takes the row out of the view, so the loop runs
            ' backwards to keep the remaining indexes valid.
            For jj As Integer = dv.Count - 1 To 0 Step -1
                dv(jj).Delete()
            Next
        Next
        ' Pushes the marked deletions to the database through the adapter.
        config.ini.ap.Update(config.ini.dt)
        For ii As Integer = 0 To sIDs.Count - 1
            Call F작업로그기록(cn, sIDs(ii), "부서파일삭제", False, "", 0, "")
        Next
        cn.Close()


        tb아이디추가.Text = ""
        FpPart.Focus()
        Call F항목디스플레이()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F확인이벤트처리(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Me.Close()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F항목수정이벤트처리(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' Builds one character per item row in grid order; for example, rows checked, unchecked,
        ' checked give "YNY".
        Dim levels As String = ""
        Dim s액세스ID As String = ""
        Dim cmdLine As String
        For jj As Integer = 0 To lstItem.RowCount - 1
            If lstItem.Cells(jj, 0).Value = True Then
                levels += "Y"
            Else
                levels += "N"
            End If
        Next jj

        cn.Open()
        cmd = cn.CreateCommand
        cmdLine = "SELECT XNO2 FROM KIDCL999M WHERE PARTID = ?"
        cmd.CommandText = cmdLine
        cmd.Parameters.AddWithValue("PARTID", If(sID, ""))
        drFirst = cmd.ExecuteReader

        ' XNO2 must be read first so that the profile can be decoded and re-encoded; without a
        ' KIDCL999M row for sID nothing is written.
        If drFirst.Read Then
            s액세스ID = NullToStr(drFirst("XNO2"))
            drFirst.Close()
        Else
            MsgBox("ID 존재하지않음...", MsgBoxStyle.Critical, sID)
            drFirst.Close()
            cn.Close()
            Exit Sub
        End If

        Dim n지점, n사원, n복수공급자 As Integer
        Dim usersProfile As USERS_PROFILE = New USERS_PROFILE()

        ' The stored branch code is 0 when "all" is ticked, -1 when combo index 0 is left without
        ' "all", and otherwise the combo index; for example, index 3 without "all" stores 3.
        n지점 = cb지점.SelectedIndex
        If ck지점전체.Checked Then
            n지점 = 0
        Else
            If cb지점.SelectedIndex = 0 Then
                n지점 = -1
            End If
        End If

        n복수공급자 = cb복수공급자선택.SelectedIndex
        If ck복수공급자전체.Checked Then
            n복수공급자 = 0
        Else
            If cb복수공급자선택.SelectedIndex = 0 Then
                n복수공급자 = -1
            End If
        End If
        ' The employee number is the numeric value of the combo text from character 51 onward, the
        ' same slice that 아이디파트권한연결 compares against.
        n사원 = CInt(drVAL(SUBS(cb사원고정.Text, 51, 10000000), True))
        ' The profile is decoded from the stored XNO2 before its three fields are replaced, then
        ' encoded back for the update.
        usersProfile.Decoding(s액세스ID)
        usersProfile.n지점 = n지점
        usersProfile.n사원 = n사원
        usersProfile.n복수공급자 = n복수공급자

        cmd.Parameters.Clear()
        ' The parameters are added in the order of the placeholders: levels, profile code, then
        ' ID.
        cmd.CommandText = "UPDATE KIDCL999M SET 전표번호관리 = ?, XNO2 = ? WHERE PARTID = ?"
        cmd.Parameters.AddWithValue("전표번호관리", levels)
        cmd.Parameters.AddWithValue("XNO2", usersProfile.Encoding())
        cmd.Parameters.AddWithValue("PARTID", If(sID, ""))
        cmd.ExecuteNonQuery()
        Call F작업로그기록(cn, sID, "전산관리기능:권한수정", False, "", 0, "")
        cn.Close()
        Label1.Text = " ...수정내역을 저장했씁니다..."
        bALLOW_USE_PERMIT = True

        ' Also hides the item grid and disables saving until an ID is loaded again.
        Call Set메뉴(False)
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub Set메뉴(ByVal bOn As Boolean)
        ' bOn enables or disables every editing control and shows or hides the item grid together.
        bt권한복사.Enabled = bOn
        bt권한붙여넣기.Enabled = bOn
        lstItem.Visible = bOn
        bt모두선택.Enabled = bOn
        bt모두해제.Enabled = bOn
        cb복수공급자선택.Enabled = bOn
        ck복수공급자전체.Enabled = bOn
        cb지점.Enabled = bOn
        ck지점전체.Enabled = bOn
        cb사원고정.Enabled = bOn

        ' For free users and for the shared "전체사용자" ID the branch, supplier and employee combos
        ' stay disabled; otherwise the two combos follow their "all" checkboxes rather than bOn.
        If (VIP유료(False) = False) OrElse sID = "전체사용자" Then
            cb복수공급자선택.Enabled = False
            cb지점.Enabled = False : ck지점전체.Enabled = False
            cb사원고정.Enabled = False
        Else
            cb복수공급자선택.Enabled = Not ck복수공급자전체.Checked
            cb지점.Enabled = Not ck지점전체.Checked
        End If

        If bOn Then
            Label1.Text = ""
        Else
            bt저장.Enabled = False
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub 대상선택(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb사원고정.SelectedIndexChanged, cb지점.SelectedIndexChanged, cb복수공급자선택.SelectedIndexChanged
        ' Combo values set while loading an ID must not count as user edits.
        If block_LinkEvent Then Exit Sub
        bt저장.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F패스워드지우기(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt패스워드삭제.Click
        ' At least 4 characters are required after trimming; the trimmed text becomes the new
        ' password.
        If tb초기화패스워드.Text.Trim.Length < 4 Then
            MsgBox("초기화 패스워드 7글자를 정확히 입력하세요...", MsgBoxStyle.Information, "")
            tb초기화패스워드.Focus()
            Exit Sub
        End If
        Dim sIDs As ArrayList = New ArrayList()
        sIDs = get선택ID배열()

        If sIDs.Count = 0 Then
            FpPart.Focus() : Exit Sub
        End If

        If MsgBox(sIDs.Count & "개를 패스워드 초기화하려면 [Y]키를 +더블클릭 하세요...", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then Exit Sub
        cn.Open()
        cmd = cn.CreateCommand
        ' The parameters are declared once in placeholder order (XID, XP, PARTID), and only their
        ' values change for each ID.
        cmd.Parameters.Add("XID", OleDb.OleDbType.VarChar, 20)
        cmd.Parameters.Add("XP", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("PARTID", OleDb.OleDbType.WChar, 20)

        For ii As Integer = 0 To sIDs.Count - 1
            cmd.Parameters("XP").Value = tb초기화패스워드.Text.Trim
            ' For each selected ID XID is cleared and XP is set to the entered text.
            cmd.Parameters("XID").Value = ""
            cmd.Parameters("PARTID").Value = sIDs(ii)
            cmd.CommandText = "UPDATE KIDCL999M SET XID = ?, XP = ? WHERE PARTID = ?"
            cmd.ExecuteNonQuery()
            Call F작업로그기록(cn, "", sIDs(ii) & "패스워드 지움", False, "", 0, "")
        Next

        cn.Close()
        MsgBox(" ... Password Clear !", MsgBoxStyle.Information, "")
        ' Disables editing and clears the modified flag after the reset.
        Call Set메뉴(False)
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub 나가기(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Escape closes the form and marks the key handled; every other key passes through
        ' unchanged.
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
            Case Else
        End Select
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub 권한복사(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt권한복사.Click
        ' Copies only the item checkboxes, in the same Y/N form as the save; the branch, employee
        ' and supplier choices are not copied.
        s권한전문 = ""

        For jj As Integer = 0 To lstItem.RowCount - 1
            If lstItem.Cells(jj, 0).Value = True Then
                s권한전문 += "Y"
            Else
                s권한전문 += "N"
            End If
        Next jj

        MsgBox(".. 바로아래 권한을 복사했습니다..")

    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub 권한붙여넣기(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt권한붙여넣기.Click
        If s권한전문 = "" Then
            MsgBox("권한 전문이 복사되지 않았습니다...")
            Exit Sub
        End If
        If MsgBox("현재화면에서 권한을 복사한것을 붙여넣을까요... ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Character ii of the copied string drives row ii-1, so a string copied from a grid with
        ' the same row order pastes one-to-one.
        For ii As Integer = 1 To lstItem.RowCount
            If SUBS(s권한전문, ii, 1) = "Y" Then
                lstItem.Cells(ii - 1, 0).Value = True
            Else
                lstItem.Cells(ii - 1, 0).Value = False
            End If
            전체행색상처리(lstItem, ii - 1)
            전체행색상계산()
        Next
        ' Pasting only marks the form as modified; nothing is written until the save runs.
        bt저장.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F메신저기능(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt로그인허용PC지정.Click
        ' Opens the login PC dialog modally; the button is disabled in Load when svMAC_PERMIT is
        ' 0.
        Dim frm메신저 As LogInPc = New LogInPc()
        frm메신저.ShowDialog()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F강제로그아웃(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전표로그초기화.Click
        If MsgBox("   전체고정사용자(미사원출근이외후첨부된 사원)가 일괄강제종료됩니다.." & vbCrLf & vbCrLf &
                    "   실무 테스트중이거나 업무중이라면 절대금지..." & vbCrLf & vbCrLf &
                    "   KID 실무컴퓨터는 실행되지 않게 즉시 로그인화면으로 전환. 정상업무가 중단됩니다.." & vbCrLf & vbCrLf &
                    "   정말로 강제로그아웃시키고 로그인화면으로 일괄전환하시겠습니까?", MsgBoxStyle.YesNo,
                    "주의: 실무사용자가 있는지 체크 후 강제종료시키세요...") = MsgBoxResult.No Then Exit Sub
        Try
            ' Uses its own connection from ConnStr instead of the shared cn, so it does not depend
            ' on cn's state.
            Dim cmd As OleDb.OleDbCommand
            Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
            cn.Open()
            cmd = cn.CreateCommand
            ' The update has no WHERE clause, so it sets the status and clears XLOGIN on every
            ' NEWTODAY row.
            cmd.CommandText = "UPDATE NEWTODAY SET XSTATUS = '강제 로그아웃 하였습니다 ...', XLOGIN = ''"
            cmd.ExecuteNonQuery()
            Call F작업로그기록(cn, "전체사용자", "전산관리기능:강제로그아웃", False, "", 0, "전산관리기능")
            cn.Close()
            MsgBox("전사원이 강제로그아웃 되었습니다...")
        Catch ex As Exception
            ' Any failure while opening, updating or logging ends here with a generic message.
            MsgBox("강제 로그아웃 오류가 발행했습니다.. 관리자에게 문의바랍니다.")
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub bt강제종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt강제종료.Click
        MainUt.F강제종료()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub ck복수공급자전체_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck복수공급자전체.CheckedChanged
        ' The combo's enabled state follows the checkbox even while loading; only the modified
        ' flag is suppressed then.
        cb복수공급자선택.Enabled = Not ck복수공급자전체.Checked
        If block_LinkEvent Then Exit Sub
        bt저장.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub ck지점전체_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck지점전체.CheckedChanged
        ' Same pattern as the supplier checkbox: the combo is usable only when "all" is unticked.
        cb지점.Enabled = Not ck지점전체.Checked
        If block_LinkEvent Then Exit Sub
        bt저장.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F도움(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim qHelp As QNAhelp = New QNAhelp()
        qHelp.url = UtilWebService.url_Help(46)
        qHelp.Show()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F항목변경(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.ButtonClicked
        ' A checkbox click in the item grid recolours that row, recounts the ticked rows and marks
        ' the form as modified.
        Dim row As Integer = lstItem.ActiveRowIndex
        전체행색상처리(lstItem, row)

        전체행색상계산()
        bt저장.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F항목누르기(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        If lstItem.RowCount = 0 Then Exit Sub
        Dim row As Integer = e.Row
        ' A click on the header of column 0 sets every row to the inverse of row 0; if row 0 was
        ' ticked, all rows become unticked.
        If lstItem.RowCount > 0 AndAlso (e.ColumnHeader And e.Column = 0) Then
            Dim data As Boolean = Not lstItem.Cells(0, 0).Value
            For ii As Integer = 0 To lstItem.RowCount - 1
                lstItem.Cells(ii, 0).Value = data
                전체행색상처리(lstItem, ii)
            Next
            bt저장.Enabled = True
            전체행색상계산()
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub 전체행색상처리(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal ii As Integer)
        ' Ticked rows are shown in light salmon and unticked rows in white.
        If sheet.Cells(ii, 0).Value = True Then
            sheet.Rows(ii).BackColor = Color.LightSalmon
        Else
            sheet.Rows(ii).BackColor = Color.White
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F파트변경(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpPart.ButtonClicked
        ' Ticks in the ID grid only select IDs for delete or password reset, so they are
        ' recoloured but do not mark the form as modified.
        Dim row As Integer = lstPart.ActiveRowIndex
        전체행색상처리(lstPart, row)
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F파트누르기(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpPart.CellClick
        If lstPart.RowCount = 0 Then Exit Sub
        Dim row As Integer = e.Row
        ' Same header toggle as the item grid, based on row 0 of the ID grid.
        If lstPart.RowCount > 0 AndAlso (e.ColumnHeader And e.Column = 0) Then
            Dim data As Boolean = Not lstPart.Cells(0, 0).Value
            For ii As Integer = 0 To lstPart.RowCount - 1
                lstPart.Cells(ii, 0).Value = data
                전체행색상처리(lstPart, ii)
            Next
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub 아이디파트권한연결()
        ' Loads the rights of the active ID row into the item grid and the combos, and makes that
        ' ID the save target sID.
        Dim row As Integer = lstPart.ActiveRowIndex
        If lstPart.RowCount = 0 Then Exit Sub
        lstPart.SetActiveCell(row, 0)
        lstPart.AddSelection(row, 0, 1, lstPart.ColumnCount)
        tb아이디추가.Text = lstPart.Cells(row, 1).Text.ToUpper
        sID = tb아이디추가.Text

        cn.Open()
        cmd = cn.CreateCommand
        cmd.CommandText = "SELECT 전표번호관리,XNO2 FROM KIDCL999M WHERE PARTID = ?"
        cmd.Parameters.AddWithValue("PARTID", sID)
        drFirst = cmd.ExecuteReader
        If drFirst.Read Then
            sLEVELS = drFirst("전표번호관리")
            sCODE = NullToStr(drFirst("XNO2"))
            drFirst.Close()
            cn.Close()
        Else
            Label1.Text = "ID가 등록되지 않아 권한설정 비허용됨"
            sLEVELS = "" : sCODE = ""
            drFirst.Close() : cn.Close()
            Exit Sub      '<-----해당값이 없을 경우, 중요정보없으므로 항목디스플레이만해주면됨...
        End If

        ' Example: an sCODE whose first 15 characters hold the fields 2, 0 and -1 gives branch 2,
        ' all employees and no supplier.
        n지점 = CInt(drVAL(SUBS(sCODE, 1, 5), True))
        nUser = CInt(drVAL(SUBS(sCODE, 6, 5), True))
        n복수공급자 = CInt(drVAL(SUBS(sCODE, 11, 5), True))

        Dim row2 As Integer
        ' Sets every item row from sLEVELS and recolours it; setting the values in code does not
        ' raise ButtonClicked, so the modified flag is not touched.
        For row2 = 1 To lstItem.RowCount
            If SUBS(sLEVELS, row2, 1) = "Y" Then
                lstItem.Cells(row2 - 1, 0).Value = True
            Else
                lstItem.Cells(row2 - 1, 0).Value = False
            End If
            전체행색상처리(lstItem, row2 - 1)
        Next
        block_LinkEvent = True
        ' The shared ID always uses every branch and employee, so its combos are reset and editing
        ' stays off.
        If sID = "전체사용자" Then
            If VIP유료(False) Then
                cb복수공급자선택.SelectedIndex = 0
            End If
            cb지점.SelectedIndex = 0

            Call Set메뉴(False) : Label1.Text = "전체고정사용자는 지점&사원 전체only"
        Else
            If VIP유료(False) Then
                ' Below 0 selects index 0 with "all" unticked; 1 up to the item count minus 1
                ' selects that index; 0 or a larger value selects "all". For example, 7 with 5
                ' items falls back to "all".
                If n복수공급자 < 0 Then
                    cb복수공급자선택.SelectedIndex = 0
                    ck복수공급자전체.Checked = False
                ElseIf n복수공급자 > 0 AndAlso n복수공급자 < cb복수공급자선택.Items.Count Then
                    cb복수공급자선택.SelectedIndex = n복수공급자
                    ck복수공급자전체.Checked = False
                Else
                    cb복수공급자선택.SelectedIndex = 0 : ck복수공급자전체.Checked = True
                End If
            End If

            If n지점 < 0 Then
                cb지점.SelectedIndex = 0 : ck지점전체.Checked = False
            ElseIf n지점 > 0 AndAlso n지점 < cb지점.Items.Count Then
                cb지점.SelectedIndex = n지점
                ck지점전체.Checked = False
            Else
                cb지점.SelectedIndex = 0 : ck지점전체.Checked = True
            End If

            ' Starts at index 0 and selects the combo item whose number from character 51 equals
            ' nUser; when several match, the last one wins.
            cb사원고정.SelectedIndex = 0
            If nUser > 0 Then
                For ii As Integer = 0 To cb사원고정.Items.Count - 1
                    If nUser = drVAL(SUBS(cb사원고정.Items(ii).ToString(), 51, 10000000), True) Then
                        cb사원고정.SelectedIndex = ii
                    End If
                Next
            End If
            Call Set메뉴(True)
        End If
        Call 전체행색상계산()
        ' Cleared only after all combos are set, so later user changes mark the form as modified
        ' again.
        block_LinkEvent = False
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F전체선택이벤트처리(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt모두선택.Click
        ' Ticks every item row, recolours it and marks the form as modified; the handler below
        ' does the same with every row unticked.
        For jj As Integer = 0 To lstItem.RowCount - 1
            lstItem.Cells(jj, 0).Value = True
            전체행색상처리(lstItem, jj)
        Next
        전체행색상계산()
        bt저장.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F전체해제이벤트처리(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt모두해제.Click
        For jj As Integer = 0 To lstItem.RowCount - 1
            lstItem.Cells(jj, 0).Value = False
            전체행색상처리(lstItem, jj)
        Next
        전체행색상계산()
        bt저장.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub F파트엔터변경(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        ' Saves the previous ID before loading the new one; the order matters because the save
        ' writes to sID, which the load overwrites.
        If bt저장.Enabled Then Call F항목수정이벤트처리(sender, e)
        Call 아이디파트권한연결()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Function get선택ID배열() As ArrayList
        Dim al As ArrayList
        al = New ArrayList
        For row As Integer = 0 To lstPart.RowCount - 1
            If lstPart.Cells(row, 0).Value = True Then

                If lstPart.Cells(row, 1).Text = "전체사용자" Then
                    MsgBox("전체사용자는 삭제가 허용되지 않습니다...", MsgBoxStyle.Information, "")
                    Return New ArrayList
                End If
                al.Add(lstPart.Cells(row, 1).Text)
            End If
        Next
        If al.Count = 0 Then
            MsgBox("처리하려는 비밀번호파일의 내역을 먼저 선택해주세요...", MsgBoxStyle.Information, "")
        End If

        Return al
    End Function
    '------------------------------------------------------------------------------------------------------------------
    Private Sub Btn마스터웹적용(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt웹적용.Click
        ' Creating or releasing the web account is available only to paying users; it uses
        ' SMARTconnStr, not cn.
        If VIP유료(False) = False Then
            MsgBox("VIP유료사용자의 경우, 사용자계정생성이 가능합니다...", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        Dim cmd As OleDb.OleDbCommand
        Dim dt As DataTable
        Dim dataRow As DataRow
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(SMARTconnStr)

        ' The button caption, set by F스마트서버상태표시, decides whether this press releases the account
        ' or creates it.
        If bt웹적용.Text = "웹스마트계정해제" Then
            If MsgBox("해야", MsgBoxStyle.YesNo, tb웹아이디.Text & "웹스마트계정을 해지하시겠습니까...") = MsgBoxResult.No Then Exit Sub
            Try
                conn.Open()

                cmd = conn.CreateCommand
                ' Release writes the entered web ID into XMNGL of the "전체사용자" row, then clears the
                ' smart-server flag and refreshes the controls.
                cmd.CommandText = "UPDATE KIDCL999M SET XMNGL = ? " & vbCrLf & _
                    "WHERE PARTID = '전체사용자'"
                cmd.Parameters.AddWithValue("XMNGL", tb웹아이디.Text.ToUpper)
                cmd.ExecuteNonQuery()

                x스마트서버 = False

                Call F스마트서버상태표시()
                Call F작업로그스마트서버기록("웹스마트계정해지")
                MsgBox(".. 웹스마트서버계정등록이 해지되었습니다...", MsgBoxStyle.Information, (tb웹아이디.Text & "계정해제."))

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                conn.Close()
            End Try
        Else  '웹전환 및 계정생성부분...
            ' Creation is refused unless XDB names the expected server type and XDBSOURCE passes
            ' the prefix and keyword tests.
            If Not (XDB = "MS-DB/SQL_SERVER2008") Or drLEFT(XDBSOURCE, 3) = "112" Or drLEFT(XDBSOURCE, 3) = "사용중" Or drLEFT(XDBSOURCE, 3) = "112" Or drAT("TORVIZA".ToUpper, XDBSOURCE, False) > 0 Or drAT("MSSQL".ToUpper, XDBSOURCE, False) = 0 Then
                MsgBox("해당데이터관리서버에서는 스마트서버전환사용불가...", MsgBoxStyle.Information, "본사전산문의요청")
                Exit Sub
            End If

            ' Upper-casing before the lookup makes the query below match IDs that are stored in
            ' upper case.
            tb웹아이디.Text = tb웹아이디.Text.ToUpper
            If drAT존재(tb웹아이디.Text, "/", "\", ":", "*", "?", """", ".", "<", ">", "|") Then
                MsgBox("부적절한 문자를 포함하고 있습니다...", MsgBoxStyle.Critical, "")
                tb웹아이디.Focus()
                Exit Sub
            End If
            If tb웹아이디.Text.Length < 4 Then
                MsgBox("신규 아이디는 영문 또는 영문+숫자 최소 4글자 이상이어야합니다...", MsgBoxStyle.Information, "")
                tb웹아이디.Focus()
                Exit Sub
            End If

            If MsgBox("", MsgBoxStyle.YesNo, tb웹아이디.Text & "웹스마트계정을 생성하시겠습니까...") = MsgBoxResult.No Then Exit Sub

            ' Each helper executable is downloaded only if it is missing from XDIR.
            If IO.File.Exists(XDIR & "CreateDB.EXE") = False Then
                F유틸다운로드("", 0, False, "", False)
            End If

            If IO.File.Exists(XDIR & "CreateTable.EXE") = False Then
                F유틸다운로드("", 0, False, "", False)
            End If

            dt = New DataTable
            Dim daNew As New OleDb.OleDbDataAdapter("SELECT * FROM KIDCL999M WHERE PARTID = ?", conn)
            daNew.SelectCommand.Parameters.AddWithValue("PARTID", tb웹아이디.Text)
            ' The command builder lets daNew.Update produce the INSERT or UPDATE for changes made
            ' to dt.
            Dim ccBNew As New OleDb.OleDbCommandBuilder(daNew)

            dt = New DataTable

            Try
                daNew.Fill(dt)
                If dt.Rows.Count > 0 Then
                    dataRow = dt.Rows(0)
                    ' An existing row pointing at the same data source and database is
                    ' reactivated: a shortcut is created, the flags are set and XIDNO3 is updated,
                    ' with no new row.
                    If XDBSOURCE = dataRow("도메인") And XDBDATABAS = dataRow("XT전용라인1") Then

                        Call F아이콘생성()
                        x스마트서버 = True
                        x스마트서버ID = tb웹아이디.Text
                        Call F스마트서버상태표시()

                        dt.Rows(0)("XIDNO3") = "사용중지N"
                        daNew.Update(dt)

                        MsgBox("", MsgBoxStyle.Information, tb웹아이디.Text & "계정은 이미 생성됨...")
                        Exit Sub
                    Else
                        ' An existing row pointing elsewhere means the name belongs to another
                        ' account, so creation stops.
                        dataRow = Nothing
                        MsgBox("해당이름으로 사용중인 그림의 계정이 존재합니다.. 다른 계정이름을 사용하세요...", MsgBoxStyle.Information, "웹스마트서버계정생성불가")
                        tb웹아이디.Focus()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
                MsgBox("오류가발생했씁니다.." & vbCrLf & ex.Message, MsgBoxStyle.Information, "점검후바랍니다...")
                Exit Sub
            End Try

            Try

                ' Reaching this point means no row exists for the ID; a new row is filled with the
                ' company details and the current connection settings.
                dataRow = dt.NewRow

                dataRow("PARTID") = tb웹아이디.Text.ToUpper
                dataRow("XIDNO3") = "사용중지N"
                dataRow("XLOCATION") = MAINWORK & STRZERO(xUSERS, 2)

                dataRow("XT사업자번호") = svCOMPNO
                dataRow("XT업체명") = svCOMPANY
                dataRow("XT대표") = svCOMPMAN
                dataRow("XT업태") = svCOMPUP
                dataRow("XT종목") = svCOMPJONG
                dataRow("XT전화번호") = svCOMPTEL
                dataRow("XT팩스") = svCOMPFAX
                dataRow("XT우편번호") = svCOMPZIP
                dataRow("XT주소") = svCOMPJUSO
                dataRow("XT주소2") = svCOMPJUSO2
                dataRow("XT핸드폰") = svCOMPCELL

                dataRow("도메인") = XDBSOURCE
                dataRow("XT전용라인1") = XDBDATABAS
                dataRow("XL용역사") = XDBID
                dataRow("XL대표전화") = XDBPWD

                ' Both timestamp columns receive the server clock in yyyy-MM-dd HH:mm:ss form.
                dataRow("XT서버시계") = Format(x서버시계, "yyyy-MM-dd HH:mm:ss")
                dataRow("XT비밀폐기년월일") = Format(x서버시계, "yyyy-MM-dd HH:mm:ss")
                dt.Rows.Add(dataRow)
                daNew.Update(dt)
            Catch ex As Exception
                MsgBox("오류가발생했씁니다... KID에게 다시 전송요청후바랍니다...", MsgBoxStyle.Information, "웹스마트서버계정생성불가")
                Exit Sub
            End Try

            ' Set only after the insert succeeded; any failure returns first and leaves the flags
            ' unchanged.
            x스마트서버 = True
            x스마트서버ID = tb웹아이디.Text

            Call F스마트서버상태표시()
            Call F작업로그스마트서버기록("웹스마트계정생성")

            ' Sends a message built by concatenating the account ID, data source, database,
            ' business type, company number and workplace code.
            Call F메신저처리("" & x스마트서버ID & "" & XDBSOURCE & "" & XDBDATABAS & "" & F특수업종명() & "" & svCOMPNO & "" & MAINWORK & xUSERS, xID, "", "", "", "", False, True, False, -1, False, "", "", "")
        End If


    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Public Function F아이콘생성() As Boolean
        ' Writes a desktop shortcut that opens KIDCONFIG.XML from XDIR with the program icon and
        ' cMainParameter as arguments; it never sets a result, so it returns False.
        Dim lnk As IWshRuntimeLibrary.IWshShortcut

        Dim ws As New IWshRuntimeLibrary.WshShell

        Dim path As String = ws.SpecialFolders.Item("Desktop").ToString
        lnk = CType(ws.CreateShortcut(path & "\한국프로그램 KID토피아Link.lnk"), IWshRuntimeLibrary.IWshShortcut)

        With lnk
            .TargetPath = XDIR & "KIDCONFIG.XML"
            .IconLocation = XDIR & "KID.ico"
            '윈도우스타일 1:Normal window 3:Maximized 7:Minimized
            .WindowStyle = 1
        End With

        lnk.WorkingDirectory = XDIR
        lnk.Description = "스마트웹에서 구동시킴"
        lnk.Arguments = cMainParameter & ""

        '바로가기를 저장한다.
        lnk.Save()
        lnk = Nothing
    End Function
    '------------------------------------------------------------------------------------------------------------------
    Public Function F스마트서버상태표시() As Boolean

        ' The caption also works as the mode switch for the web-account button; while an account
        ' is active the ID box is locked to that account.
        If x스마트서버 Then
            bt웹적용.Text = "웹스마트계정해제"
            tb웹아이디.Text = x스마트서버ID
            tb웹아이디.Enabled = False
        Else
            bt웹적용.Text = "마스터계정생성"
            tb웹아이디.Enabled = True
        End If

        ' When the startup parameter contains "관리기능", the web-account button and ID box are
        ' hidden.
        If drAT("관리기능", cMainParameter, False) > 0 Then
            bt웹적용.Visible = False
            tb웹아이디.Visible = False
        End If


    End Function
    '------------------------------------------------------------------------------------------------------------------
    Private Sub Btn찾기이벤트처리(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Dim ii, rows As Integer
        Dim row As Integer = -1
        Dim occur As Integer = -1

        ' The search starts one row below the active row; for example, with 10 rows and row 9
        ' active, rows becomes 10, which is over 9, so it wraps to 0.
        rows = lstItem.ActiveRow.Index + 1
        If block_검색 Or rows > lstItem.RowCount - 1 Then rows = 0

        For ii = rows To lstItem.RowCount - 1
            ' Matches the trimmed search text against column 3, the item description.
            If F멀티조건검색(lstItem.Cells(ii, 3).Text, tb검색.Text.Trim, False) Then
                row = ii : occur = 0 : Exit For
            End If
        Next

        ' A hit selects the whole row, scrolls it to the centre and clears the wrap flag.
        If row > -1 And occur > -1 Then
            lstItem.RemoveSelection(0, 0, lstItem.RowCount, lstItem.ColumnCount)
            lstItem.SetActiveCell(row, occur)
            lstItem.AddSelection(row, occur, 1, lstItem.ColumnCount)
            FpItem.ShowRow(0, row, FarPoint.Win.Spread.VerticalPosition.Center)
            block_검색 = False
        Else
            SIGN("처리할 내역이 존재하지 않거나, 더이상 검색할 곳이 없습니다..", 2, "", True, False, True)
            ' A miss sets the flag, so the next search wraps to the top.
            block_검색 = True
        End If

        FpItem.Focus()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub 전체행색상계산()
        ' Counts the ticked item rows; when all are ticked, including an empty grid where 0 equals
        ' 0, the label shows "전체해당" in red.
        Dim Hap As Integer
        For ii As Integer = 0 To lstItem.RowCount - 1
            If lstItem.Cells(ii, 0).Value = True Then
                Hap += 1
            End If
        Next
        If Hap = lstItem.RowCount Then
            Label2.Text = "전체해당"
            Label2.ForeColor = Color.Red
            Exit Sub
        End If
        Label2.Text = "전체 [" & lstItem.RowCount & "]중 해당 [" & Hap & "]개"
        Label2.ForeColor = Color.Black
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub Btn커뮤니티이벤트처리(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt메신저.Click
        ' Shows a message only for non-paying users; for paying users the handler does nothing.
        If VIP유료(False) = False Then
            MsgBox("VIP유료사용자의 경우, 사용자계정생성이 가능합니다...", MsgBoxStyle.Information, "사용자이미가용중(서비스표시)")
            Exit Sub
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub Btn인쇄(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim frm인쇄 As frmPRINT = New frmPRINT
        ' The print form is added to config.al독립폼 before it is shown.
        config.al독립폼.Add(New Object() {frm인쇄, ""})

        frm인쇄.Text = "권한관리"
        frm인쇄.Title = frm인쇄.Text : frm인쇄.SubTitle = New String() {sID, "", ""}
        frm인쇄.c환경폭디폴트 = "278,1000,0"
        frm인쇄.c환경폰트디폴트 = "11,★12★"

        ' Replaces the print form's default sheet with a clone of the item grid, so the printout
        ' shows the checkboxes as currently displayed, including unsaved edits.
        frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)
        frm인쇄.fp.Sheets.Add(fpUTIL.fpClone(lstItem))
        frm인쇄.ShowDialog()
    End Sub
End Class
