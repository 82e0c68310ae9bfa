''' <summary>
''' Manages named invitation groups kept in the user configuration and returns a set of invitees to
''' the caller through p선택된사용자. Load builds the user list once into cList사용자, then F그룹보기 fills the
''' group grid and calls F접속자보기, which rebuilds the user grid and ticks the selected group's
''' members. The caller's earlier selection is ticked for the "__개인" row by F선택사용자세팅. Add and edit
''' switch the form into a mode where bt저장 is enabled and bt초대 reads "초대취소" and acts as cancel.
''' Invite writes the ticked IDs into p선택된사용자 and closes with OK.
''' </summary>
Public Class XMEMO_Invite
    ''' <summary>
    ''' Set by the caller before Load; this ID is left out of the user list.
    ''' </summary>
    Public c내이름 As String
    ''' <summary>
    ''' User IDs in query order; row i of the user grid is filled from item i, so IndexOf on this
    ''' list gives the matching row.
    ''' </summary>
    Dim cList사용자 As New ArrayList

    ''' <summary>
    ''' True while adding a new group, False while editing; bt저장 uses it to choose between the
    ''' duplicate check and removing the old name.
    ''' </summary>
    Dim c추가상태 As Boolean
    ''' <summary>
    ''' Name of the group last clicked or chosen for editing; bt저장 removes this name from the stored
    ''' list before re-adding it.
    ''' </summary>
    Dim c선택그룹 As String
    ''' <summary>
    ''' Input and output: entries look like "/사ID|". An empty string means every user, both when
    ''' read on load and when returned by bt전체초대.
    ''' </summary>
    Public p선택된사용자 As String


    ''' <summary>
    ''' bt저장 is enabled only in add or edit mode, so only then is the user asked; Cancel keeps the
    ''' form open.
    ''' </summary>
    Private Sub XMEMO_Invite_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If bt저장.Enabled = True Then
            Select Case MsgBox("1. InviteGroup 수정내용을 저장할까요?", MsgBoxStyle.YesNoCancel, "저장확인")
                Case MsgBoxResult.Yes
                    bt저장_Click(sender, e)
                Case MsgBoxResult.No

                Case Else
                    e.Cancel = True
                    Exit Sub
            End Select
        End If

        If p선택된사용자 = "" Then
        End If

    End Sub

    ''' <summary>
    ''' Builds cList사용자 from the logon table, keeping rows whose 계정상태 passes config.ChkPass and
    ''' skipping c내이름.
    ''' </summary>
    Private Sub XMEMO_Invite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.KeyPreview = True

        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control

        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, bt추가, bt수정, bt삭제)

        End If


        Dim oConnection As New OleDb.OleDbConnection(config.ConnStr)
        Dim oRecordset As OleDb.OleDbDataAdapter
        Dim d As New DataTable
        oRecordset = New OleDb.OleDbDataAdapter("Select * from xmemo_logon Order by 사용자ID", oConnection)
        d = New DataTable
        oRecordset.Fill(d)

        For ROW As Integer = 0 To d.Rows.Count - 1
            If config.ChkPass("IY|", 83, CStr(d.Rows(ROW).Item("계정상태"))) = True Then
                If d.Rows(ROW).Item("사용자ID") <> c내이름 Then
                    cList사용자.Add(d.Rows(ROW).Item("사용자ID"))
                End If
            End If
        Next

        ' F그룹보기 reaches F선택사용자세팅 through F접속자보기 when "__개인" is active; it is then called again on
        ' the same rows.
        Call F그룹보기()
        Call F선택사용자세팅()

    End Sub

    ''' <summary>
    ''' Rebuilds the group grid and resets the buttons to browse mode; vSelect명칭 names a group to
    ''' select after a save.
    ''' </summary>
    Private Sub F그룹보기(Optional ByVal vSelect명칭 As String = "")
        If util.CheckFirmInfo() Then Exit Sub


        ' Row 0 is always the fixed "__개인" entry, so stored groups start at row 1.
        Fp그룹S.RowCount = 0

        Fp그룹S.RowCount += 1
        Dim vRowNow As Integer = Fp그룹S.RowCount - 1
        Fp그룹S.Cells(vRowNow, 0).Text = "__개인"

        ' The stored list is names joined by "|" with a trailing "|", e.g. "B|A|" splits to
        ' {"B","A",""}; after sorting, "" is first and is dropped by the length test below.
        Dim vCfgInfo As String = util.cfgRead("Invite_Group", "")

        Dim n_Info() As String = Split(vCfgInfo, "|")

        Array.Sort(n_Info)
        For i As Integer = 0 To n_Info.Length - 1
            If n_Info(i) IsNot Nothing Then
                ' The empty piece after the trailing "|" is not listed.
                If n_Info(i).Length > 0 Then
                    Fp그룹S.RowCount += 1
                    vRowNow = Fp그룹S.RowCount - 1
                    Fp그룹S.Cells(vRowNow, 0).Text = n_Info(i)
                End If
            End If
        Next

        ' The count includes the "__개인" row.
        Fp그룹S.ColumnHeader.Cells(0, 0).Text = "그룹명칭(" & Fp그룹S.RowCount & ")"

        If Fp그룹S.RowCount > 0 Then
            If vSelect명칭 = "" Then
                Fp그룹S.SetActiveCell(0, 0)
                Fp그룹S.AddSelection(0, 0, 1, 1)
                Fp그룹.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)

            Else '컨펌되면, 방금만든 그룹이 선택되어야..
                Dim find위치 As Integer = Array.IndexOf(n_Info, vSelect명칭)
                If find위치 > -1 Then
                    Fp그룹S.SetActiveCell(find위치, 0)
                    Fp그룹S.AddSelection(find위치, 0, 1, 1)
                    Fp그룹.ShowRow(0, find위치, FarPoint.Win.Spread.VerticalPosition.Top)
                End If
            End If
        End If


        ' Reloads the user grid for whichever group row is now active.
        Call F접속자보기()

        bt추가.Enabled = True
        bt수정.Enabled = True
        bt삭제.Enabled = True

        Fp그룹.Enabled = True

        tb그룹명칭.Enabled = False
        bt저장.Enabled = False
        bt초대.Text = "초대시작"
    End Sub

    ''' <summary>
    ''' Ticks and colours users named in p선택된사용자; when it is blank, every row is ticked instead.
    ''' </summary>
    Private Sub F선택사용자세팅()
        Dim VArr() As String = Split(p선택된사용자, "|")

        If p선택된사용자.Trim = "" Then '전선택
            For ROW As Integer = 0 To Fp접속자S.RowCount - 1
                Fp접속자S.Cells(ROW, 0).Value = True
                Fp접속자S.Cells(ROW, 1).ForeColor = Color.Orange
            Next
            Exit Sub
        End If

        Dim ARR사용자 As String
        For i As Integer = 0 To VArr.Length - 1
            If VArr(i) IsNot Nothing Then
                ' Only entries carrying the "/사" prefix written by bt초대 are matched against the ID
                ' column.
                If util.drLEFT(VArr(i), 1) = "/사" Then
                    ARR사용자 = util.SUBS(VArr(i).Trim, 2, 10000000)

                    For ROW As Integer = 0 To Fp접속자S.RowCount - 1
                        If Fp접속자S.Cells(ROW, 1).Text = ARR사용자 Then
                            Fp접속자S.Cells(ROW, 0).Value = True
                            Fp접속자S.Cells(ROW, 1).ForeColor = Color.Orange
                        End If
                    Next

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Resets the user grid to cList사용자 with no ticks, then ticks members of the active group.
    ''' Columns 1 and 2 both hold the user ID.
    ''' </summary>
    Private Sub F접속자보기()
        Dim vRow As Integer
        Dim vCnt As Integer

        ' The active group row decides which members are ticked.
        Dim vSelect접속자 As Integer = Fp그룹S.ActiveRowIndex
        Fp접속자S.RowCount = 0
        Fp접속자S.RowCount = cList사용자.Count

        For i As Integer = 0 To Fp접속자S.RowCount - 1
            Fp접속자S.Cells(i, 1).Text = cList사용자(i)
            Fp접속자S.Cells(i, 2).Text = cList사용자(i)
        Next

        If Fp그룹S.RowCount > 0 Then

            ' The "__개인" row shows the caller's own selection rather than a stored group.
            If Fp그룹S.Cells(vSelect접속자, 0).Text = "__개인" Then
                Call F선택사용자세팅()


            Else '초대된 사용자들을 초기화로..
                ' Member IDs for a group are stored under "Invite_Group_" plus its name, joined by
                ' "|".
                Dim cfgInfo As String = util.cfgRead("Invite_Group_" & Fp그룹S.Cells(vSelect접속자, 0).Text, "")
                Dim arr사용자() As String = Split(cfgInfo, "|")

                For i As Integer = 0 To arr사용자.Length - 1
                    If arr사용자(i) IsNot Nothing Then
                        If arr사용자(i).Length > 1 Then

                            ' Members for which util.drAT with config.xID is positive are appended
                            ' as an extra ticked row instead of being looked up in the list.
                            If util.drAT(config.xID, arr사용자(i)) > 0 Then
                                Fp접속자S.RowCount += 1

                                vRow = Fp접속자S.RowCount - 1

                                Fp접속자S.Cells(vRow, 0).Value = True
                                Fp접속자S.Cells(vRow, 1).Text = arr사용자(i)
                                Fp접속자S.Cells(vRow, 2).Text = arr사용자(i)

                                Fp접속자S.Cells(vRow, 1).ForeColor = Color.Orange

                            Else
                                ' Members not found in cList sit outside the list and are not
                                ' shown.
                                vCnt = cList사용자.IndexOf(arr사용자(i))

                                If vCnt > -1 Then
                                    Fp접속자S.Cells(vCnt, 0).Value = True
                                    Fp접속자S.Cells(vCnt, 1).ForeColor = Color.Orange
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If


        ' Shows the row count, including any appended rows.
        Fp접속자S.ColumnHeader.Cells(0, 1).Text = "사용자ID(" & Fp접속자S.RowCount & "명)"

    End Sub

    ''' <summary>
    ''' Left-clicking the tick column header sets every row to the opposite of row 0; clicking an ID
    ''' cell toggles that row's tick.
    ''' </summary>
    Private Sub Fp접속자_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp접속자.CellClick
        If Fp접속자S.RowCount = 0 Then Exit Sub

        Dim vRow As Integer = e.Row
        Dim vID As String = ""


        vID = Fp접속자S.Cells(vRow, 2).Text

        If e.Button <> System.Windows.Forms.MouseButtons.Right Then
            If Fp접속자S.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
                Dim vCheck As Boolean = Not Fp접속자S.Cells(0, 0).Value
                For i As Integer = 0 To Fp접속자S.RowCount - 1
                    Fp접속자S.Cells(i, 0).Value = vCheck
                Next

            ElseIf e.Column = 1 Then  '사용자ID 체크
                Dim vCheck As Boolean = Not Fp접속자S.Cells(vRow, 0).Value
                Fp접속자S.Cells(vRow, 0).Value = vCheck
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting a group records its name, copies it into the name box and redraws the member
    ''' ticks.
    ''' </summary>
    Private Sub Fp그룹_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp그룹.CellClick
        Dim vRow As Integer = e.Row
        c선택그룹 = Fp그룹S.Cells(vRow, 0).Text

        tb그룹명칭.Text = Fp그룹S.Cells(vRow, 0).Text

        Fp그룹S.SetActiveCell(vRow, 0)
        Fp그룹S.AddSelection(vRow, 0, 1, 1)

        Call F접속자보기()
    End Sub

    ''' <summary>
    ''' Enters add mode: the group list is locked, the name box is cleared and opened, and bt초대
    ''' becomes the cancel button.
    ''' </summary>
    Private Sub bt추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt추가.Click
        c추가상태 = True

        bt추가.Enabled = False
        bt수정.Enabled = False
        bt삭제.Enabled = False

        Fp그룹.Enabled = False

        tb그룹명칭.Enabled = True
        bt저장.Enabled = True
        bt초대.Text = "초대취소"

        tb그룹명칭.Text = ""
        tb그룹명칭.Focus()
    End Sub

    ''' <summary>
    ''' Doubles as cancel in add or edit mode, decided by its caption, and returns to browse mode
    ''' without saving.
    ''' </summary>
    Private Sub bt초대_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt초대.Click
        If bt초대.Text = "초대취소" Then
            bt추가.Enabled = True
            bt수정.Enabled = True
            bt삭제.Enabled = True

            Fp그룹.Enabled = True

            tb그룹명칭.Enabled = False
            bt저장.Enabled = False
            bt초대.Text = "초대시작"

            Exit Sub
        End If

        ' Builds "/사ID|" entries from ticked rows, upper-cased and skipping config.xID. With ALICE
        ' and BOB ticked and xID ME the result is "/사ME|/사ALICE|/사BOB|".
        p선택된사용자 = ""


        Dim v_IDs As String
        For i As Integer = 0 To Fp접속자S.RowCount - 1
            If Fp접속자S.Cells(i, 0).Value = True Then
                v_IDs = Fp접속자S.Cells(i, 1).Text.ToUpper
                If v_IDs <> config.xID Then
                    p선택된사용자 = p선택된사용자 & "/사" & v_IDs & "|"
                End If
            End If
        Next


        ' Own ID is put first only when someone else was ticked; otherwise the result stays empty,
        ' which callers read as all users.
        If p선택된사용자.Trim <> "" Then
            p선택된사용자 = "/사" & config.xID & "|" & p선택된사용자


        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the name list and then the member list of the group being added or edited, then
    ''' reloads with that group selected.
    ''' </summary>
    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        If util.CheckFirmInfo() Then Exit Sub

        tb그룹명칭.Text = tb그룹명칭.Text.Trim
        Dim txt As String = tb그룹명칭.Text


        ' Rejects names containing "자동로긴" or any separator character used by the stored lists.
        If util.drAT존재(txt, "자동로긴", "[", "]", "/", "\", ":", ";", "|", "#", ",") Then
            MsgBox("입력하신 그룹명칭은 사용할수 없습니다.", MsgBoxStyle.Critical, "그룹명칭 확인")
            tb그룹명칭.Focus()
            Exit Sub
        End If

        ' Length is checked after trimming: 1 to 9 characters, so "영업팀" (3) passes and a blank
        ' name fails.
        If tb그룹명칭.Text.Length < 1 Or tb그룹명칭.Text.Length > 9 Then
            MsgBox("그룹명칭은 한글9 또는 영문18자 이내이어야 합니다." & vbCrLf & vbCrLf & _
                   "영문이나 숫자등 특수문자는 사용할수 없습니다." _
                   , MsgBoxStyle.Critical, "확인")
            tb그룹명칭.Focus()
            Exit Sub
        End If

        ' Stored names are upper-cased, so the duplicate test compares against upper-cased text.
        tb그룹명칭.Text = tb그룹명칭.Text.ToUpper

        Dim vCfgInfo As String = util.cfgRead("Invite_Group", "")
        Dim n_Info() As String = Split(vCfgInfo, "|")

        ' Duplicates are only checked when adding; editing keeps the same name.
        If c추가상태 = True AndAlso Array.IndexOf(n_Info, tb그룹명칭.Text) > -1 Then
            MsgBox("사용하고자하는 그룹명칭이 이미 사용중입니다. 다른 그룹명칭을 입력하세요.", MsgBoxStyle.Information, "그룹명칭 중복확인")
            tb그룹명칭.Focus()
            Exit Sub
        End If

        ' When editing, the old name is passed to util.STRT with its "|" so it is not listed twice
        ' after re-appending.
        If c추가상태 = False AndAlso c선택그룹 <> "" Then  '수정인경우 기존그룹명칭삭제.
            vCfgInfo = util.STRT("|" & vCfgInfo, "|" & c선택그룹 & "|", "|").Substring(1)
        End If



        Dim v선택사용자 As String = ""

        ' Members are taken from column 1, upper-cased, joined by "|" with a trailing "|".
        For i As Integer = 0 To Fp접속자S.RowCount - 1
            If Fp접속자S.Cells(i, 0).Value = True Then
                v선택사용자 &= Fp접속자S.Cells(i, 1).Text.ToUpper & "|"
            End If
        Next

        If v선택사용자 = "" Then
            MsgBox("추가하거나 수정하고자하는 멤버를 선택하세요!", MsgBoxStyle.Critical, "멤버 선택")
            Exit Sub
        End If

        ' The name is appended at the end; F그룹보기 sorts on display.
        util.cfg("Invite_Group", vCfgInfo & tb그룹명칭.Text & "|")


        util.cfg("Invite_Group_" & tb그룹명칭.Text, v선택사용자)


        util.SIGN("Invite_Group_" & tb그룹명칭.Text, 1, "", True, False)


        ' Reloading also leaves add or edit mode and disables bt저장, so closing no longer prompts.
        F그룹보기(tb그룹명칭.Text)
    End Sub

    ''' <summary>
    ''' Enters edit mode for the active group; the name box stays disabled, so saving rewrites
    ''' members under the same name.
    ''' </summary>
    Private Sub bt수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt수정.Click
        If util.CheckFirmInfo() Then Exit Sub


        If Fp그룹S.RowCount = 0 Then
            MsgBox("추가된 그룹명칭이 없습니다.")
            Exit Sub
        End If

        Dim vSelect접속자 As Integer = Fp그룹S.ActiveRowIndex
        If Fp그룹S.Cells(vSelect접속자, 0).Text = "__개인" Then Exit Sub
        c선택그룹 = Fp그룹S.Cells(vSelect접속자, 0).Text
        tb그룹명칭.Text = Fp그룹S.Cells(vSelect접속자, 0).Text

        c추가상태 = False

        bt추가.Enabled = False
        bt수정.Enabled = False
        bt삭제.Enabled = False
        bt저장.Enabled = True
        bt초대.Text = "초대취소"

        tb그룹명칭.Enabled = False
        Fp그룹.Enabled = False

    End Sub

    ''' <summary>
    ''' Removes the active group name from the stored list after confirmation; the "Invite_Group_"
    ''' member key is not written here.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim c그룹명칭 As String, cfgInfo As String

        Dim vSelect접속자 As Integer = Fp그룹S.ActiveRowIndex
        c그룹명칭 = Fp그룹S.Cells(vSelect접속자, 0).Text

        If MsgBox(c그룹명칭 & " 그룹을 완전 삭제하시겠습니까?", MsgBoxStyle.YesNo, "그룹삭제확인") = MsgBoxResult.No Then Exit Sub

        cfgInfo = util.cfgRead("Invite_Group", "")

        util.cfg("Invite_Group", util.STRT("|" & cfgInfo, "|" & c그룹명칭 & "|", "|").Substring(1))

        F그룹보기()
    End Sub

    ''' <summary>
    ''' Returns an empty selection, which means every user.
    ''' </summary>
    Private Sub bt전체초대_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전체초대.Click

        p선택된사용자 = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears all ticks, ticks only the double-clicked row and invites at once. In add or edit mode
    ''' bt초대 acts as cancel instead, so nothing is returned.
    ''' </summary>
    Private Sub Fp접속자_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp접속자.CellDoubleClick
        If Fp접속자S.RowCount = 0 Then Exit Sub

        For i As Integer = 0 To Fp접속자S.RowCount - 1
            Fp접속자S.Cells(i, 0).Value = False
        Next

        Dim vRow As Integer = e.Row
        Fp접속자S.Cells(vRow, 0).Value = True

        bt초대_Click(sender, e)

    End Sub
End Class
