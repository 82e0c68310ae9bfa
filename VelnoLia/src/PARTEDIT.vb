''' <summary>
''' Lets the user choose which product categories (대분류) and items printouts cover: everything, a
''' temporary set of checked categories, or a named group stored as one row of the FXPART table.
''' rd_CheckedChanged rearranges the layout and reloads lstPart through 대분류view. In user-defined
''' mode, lst대대분류_Click reads the selected group row into the Part array and fills the two included
''' lists. Each add or remove rewrites that row at once through 대대분류Update or 품목Update, while
''' partsave runs on apply and on every close and copies the choice into config and the saved
''' settings. The PartCode field ties the rename and delete buttons to the group opened last.
''' </summary>
Public Class PARTEDIT

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " 변수 및 선언 "

    ''' <summary>
    ''' Command and reader shared by the click handlers; each handler gives mCmd a new command from
    ''' its own connection before using it.
    ''' </summary>
    Dim mCmd As OleDb.OleDbCommand
    Dim mDr As OleDb.OleDbDataReader
    ''' <summary>
    ''' mCB, aTable and aAdap are hidden by locals of the same names inside 대대분류Update and 품목Update,
    ''' so those methods never touch these fields.
    ''' </summary>
    Dim mCB As OleDb.OleDbCommandBuilder
    Dim aTable As DataTable
    Dim aAdap As OleDb.OleDbDataAdapter
    Dim aView As DataView
    ''' <summary>
    ''' Slot image of one FXPART group row, used at indexes 1 to 500. Slots 1–50 and 151–200 hold
    ''' category codes, 51–150 hold item codes from the IFXCODE columns, and 201–500 hold further
    ''' item codes parsed from the FXITEM text column. Index 0 is never read.
    ''' </summary>
    Private Part(500) As Integer
    ''' <summary>
    ''' IPARTCODE of the group last opened by lst대대분류_Click; delete and rename both require it to be
    ''' above zero.
    ''' </summary>
    Private PartCode As Integer
    ''' <summary>
    ''' Stays False until Load finishes, so the checkbox change made during Load is not written back
    ''' to the settings.
    ''' </summary>
    Private Checking As Boolean = False

#End Region

#Region " 윈도우 메세지 "

    ''' <summary>
    ''' Every close goes through here, including the 완료 button and Escape, so the current selection
    ''' is always saved on exit.
    ''' </summary>
    Private Sub PARTEDIT_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal
        partsave()
    End Sub

    Private Sub PARTEDIT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Lets the form see Escape before the focused control does, so PARTEDIT_KeyUp can close
        ' it.
        Me.KeyPreview = True

        ' A cfgFCOLOR of zero keeps the system color; any other value applies the configured menu
        ' background to the form and its buttons.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt대분류등록, bt품목등록, bt대분류해제, bt품목해제, bt대분류명삭제, bt대분류명추가, bt도움말, bt설정완료, bt적용, bt품목선택)
        End If

        lstPart.CheckBoxes = True
        lstPart.MultiSelect = True
        lstPart.View = View.Details
        lstPart.GridLines = True
        lstPart.FullRowSelect = True
        lstPart.Columns.Add("대분류명", 175, HorizontalAlignment.Left)
        ' The 코드 column (SubItems(1)) carries IPARTCODE, and every method that matches categories
        ' compares its text.
        lstPart.Columns.Add("코드", 43, HorizontalAlignment.Right)

        lst대분류부분.CheckBoxes = True
        lst대분류부분.MultiSelect = True
        lst대분류부분.View = View.Details
        lst대분류부분.GridLines = True
        lst대분류부분.FullRowSelect = True
        lst대분류부분.Columns.Add("대분류명", 160, HorizontalAlignment.Left)
        lst대분류부분.Columns.Add("코드", 43, HorizontalAlignment.Right)

        lst대대분류.CheckBoxes = False
        lst대대분류.MultiSelect = False
        lst대대분류.View = View.Details
        lst대대분류.GridLines = True
        lst대대분류.FullRowSelect = True
        lst대대분류.Columns.Add("대대분류명", 160, HorizontalAlignment.Left)
        lst대대분류.Columns.Add("코드", 43, HorizontalAlignment.Right)

        lstItem.CheckBoxes = True
        lstItem.MultiSelect = True
        lstItem.View = View.Details
        lstItem.GridLines = True
        lstItem.FullRowSelect = True
        lstItem.Columns.Add("보험코드", 150, HorizontalAlignment.Left)
        lstItem.Columns.Add("품목명", 100, HorizontalAlignment.Left)
        lstItem.Columns.Add("규격", 110, HorizontalAlignment.Left)
        ' Item lists keep IFXCODE in SubItems(3); duplicate checks and saving read that column.
        lstItem.Columns.Add("코드", 60, HorizontalAlignment.Right)

        lst품목부분.CheckBoxes = True
        lst품목부분.MultiSelect = True
        lst품목부분.View = View.Details
        lst품목부분.GridLines = True
        lst품목부분.FullRowSelect = True
        lst품목부분.Columns.Add("보험코드", 150, HorizontalAlignment.Left)
        lst품목부분.Columns.Add("품목명", 100, HorizontalAlignment.Left)
        lst품목부분.Columns.Add("규격", 110, HorizontalAlignment.Left)
        lst품목부분.Columns.Add("코드", 60, HorizontalAlignment.Right)

        ' Checked unless setting FXPART_여부 is T. ck제외대분류보기_CheckedChanged writes the reverse
        ' mapping: empty when checked and T when unchecked. Checking is still False here, so
        ' nothing is saved.
        ck제외대분류보기.Checked = BooIF(cfgRead("FXPART_여부", "", "") <> "T", True, False)

        대대분류view()

        ' The group list has to be filled first, because checking a radio button runs
        ' rd_CheckedChanged at once and its user-defined branch opens the selected group. A or
        ' empty means print all, T means the temporary set, and any other value is a group name.
        If config.cfgFPART = "A" Or config.cfgFPART = "" Then
            rd전체출력.Checked = True
        ElseIf config.cfgFPART = "T" Then
            rd임시선택.Checked = True
        Else
            rd사용자정의.Checked = True
            ' Finds the group whose name equals the saved cfgFPART and opens it. If no name
            ' matches, the first group selected by 대대분류view stays open. If several groups share
            ' the name, each is opened in turn and the last one wins.
            For I As Integer = 0 To lst대대분류.Items.Count - 1
                If config.cfgFPART = lst대대분류.Items(I).SubItems(0).Text Then
                    lst대대분류.Items(I).Selected = True
                    lst대대분류_Click(eventSender, eventArgs)
                End If
            Next

        End If

        Checking = True
    End Sub

    ''' <summary>
    ''' Rebuilds the group list from FXPART sorted by PARTNAME, then selects and highlights the
    ''' first row so that later reads of SelectedIndices find an index.
    ''' </summary>
    Private Sub 대대분류view()

        Me.Cursor = Cursors.WaitCursor

        lst대대분류.Items.Clear()

        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim SQLStr As String = "select * from FXPART"
        Dim Adapter As New OleDb.OleDbDataAdapter(SQLStr, Conn)
        Dim Table As New DataTable
        Adapter.Fill(Table)
        Table.DefaultView.Sort = "PARTNAME"

        Dim V_CNT As Integer = 0
        Dim I As Integer

        For I = 0 To Table.DefaultView.Count - 1
            With Table.DefaultView.Item(I)
                ' Row position V_CNT equals the list index because the list was cleared
                ' beforehand.
                lst대대분류.Items.Add(NullToStr(.Item("PARTNAME")))
                lst대대분류.Items(V_CNT).SubItems.Add(.Item("IPARTCODE"))
            End With
            V_CNT = V_CNT + 1
        Next

        If lst대대분류.Items.Count > 0 Then
            lst대대분류.Items(0).Selected = True
            Dim V_IDX As Integer
            ' This empty loop leaves V_IDX at the last selected index, or at 0 when nothing is
            ' selected. The same idiom picks the current group throughout the form.
            For Each V_IDX In lst대대분류.SelectedIndices
            Next

            For I = 0 To lst대대분류.Items.Count - 1
                lst대대분류.Items(I).BackColor = Color.White
            Next
            lst대대분류.Items(V_IDX).BackColor = Color.Yellow
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Fills lstPart with FXPART categories sorted by name. In temporary mode it also pre-checks
    ''' the codes found in config.PARTARR임시선택.
    ''' </summary>
    Private Sub 대분류view()
        Me.Cursor = Cursors.WaitCursor

        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)

        Dim SQLStr As String
        ' With the checkbox on, or in print-all mode, only rows whose PARTNAME starts with ▶ are
        ' listed; otherwise every row is listed. lst대대분류_Click maps stored codes through lstPart,
        ' so this filter also limits which stored categories it can show.
        If ck제외대분류보기.Checked Or rd전체출력.Checked Then
            SQLStr = "select * from FXPART where left(PARTNAME,1) = '▶'"
        Else
            SQLStr = "select * from FXPART"
        End If

        Dim Adapter As New OleDb.OleDbDataAdapter(SQLStr, Conn)
        Dim Table As New DataTable
        Adapter.Fill(Table)
        Table.DefaultView.Sort = "PARTNAME"

        Dim V_CNT As Integer = 0
        lstPart.Items.Clear()

        Dim I As Integer
        For I = 0 To Table.DefaultView.Count - 1
            With Table.DefaultView.Item(I)
                lstPart.Items.Add(.Item("PARTNAME"))
                lstPart.Items(V_CNT).SubItems.Add(.Item("IPARTCODE"))

                ' A code is treated as found when ASCAN returns more than -1.
                If config.cfgFPART = "T" Then
                    If ASCAN(config.PARTARR임시선택, CInt(.Item("IPARTCODE"))) > -1 Then
                        lstPart.Items(V_CNT).Checked = True
                    End If
                End If

            End With
            V_CNT = V_CNT + 1
        Next

        Me.Cursor = Cursors.Arrow

        lb대분류검색.Text = "대분류검색 : " & lstPart.Items.Count & "건"

    End Sub

    ''' <summary>
    ''' Pressing Enter in the search box runs the same search as the 품목선택 button.
    ''' </summary>
    Private Sub tb품목_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품목.KeyUp

        If e.KeyCode = Keys.Enter Then
            bt품목선택_Click(sender, e)
        End If

    End Sub

    Private Sub bt품목선택_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt품목선택.Click

        lstItem.Items.Clear()

        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)

        ' Matches the trimmed text anywhere in the first 13 characters of FXITEM or the first 50
        ' of ITEMNAME. Single quotes are doubled so that a name with an apostrophe stays one
        ' literal. An empty box gives '%%', which lists every row with a value.
        Dim SQLStr As String = "select * from FXITEM where left(FXITEM,13) like '%" & Replace(tb품목.Text.Trim, "'", "''") & "%' or " & _
                               "            left(FXITEM,13) like '%" & Replace(tb품목.Text.Trim, "'", "''") & "%' or " & _
                               "            left(ITEMNAME,50) like '%" & Replace(tb품목.Text.Trim, "'", "''") & "%'"
        Dim Adapter As New OleDb.OleDbDataAdapter(SQLStr, Conn)
        Dim Table As New DataTable
        Adapter.Fill(Table)
        Table.DefaultView.Sort = "FXITEM"

        Dim V_CNT As Integer = 0
        Dim I As Integer

        For I = 0 To Table.DefaultView.Count - 1
            With Table.DefaultView.Item(I)
                lstItem.Items.Add(.Item("FXITEM"))
                lstItem.Items(V_CNT).SubItems.Add(.Item("ITEMNAME"))
                lstItem.Items(V_CNT).SubItems.Add(.Item("SIZE"))
                lstItem.Items(V_CNT).SubItems.Add(.Item("IFXCODE"))
            End With
            V_CNT = V_CNT + 1
        Next

    End Sub

    ''' <summary>
    ''' Opens the selected group. It highlights the row, copies the name into the text box for
    ''' rename or delete, stores the code in PartCode, loads the FXPART row into Part, and rebuilds
    ''' both included lists with every entry checked.
    ''' </summary>
    Private Sub lst대대분류_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lst대대분류.Click
        Me.Cursor = Cursors.WaitCursor

        If lst대대분류.Items.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' Uses the same last-selected idiom, so with nothing selected the first group opens.
        Dim V_IDX As Integer
        For Each V_IDX In lst대대분류.SelectedIndices
        Next

        Dim I As Integer
        For I = 0 To lst대대분류.Items.Count - 1
            lst대대분류.Items(I).BackColor = Color.White
        Next

        lst대대분류.Items(V_IDX).BackColor = Color.Yellow

        Dim a소속CODE As Integer
        a소속CODE = CInt(lst대대분류.Items(V_IDX).SubItems(1).Text)

        tb대대분류명추가.Text = lst대대분류.Items(V_IDX).SubItems(0).Text
        PartCode = a소속CODE

        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)

        Conn.Open()
        mCmd = Conn.CreateCommand
        mCmd.CommandText = "select * from FXPART where IPARTCODE = " & CStr(a소속CODE)
        mDr = mCmd.ExecuteReader

        Try
            If mDr.Read Then
                ' Columns IFXCODE1 to IFXCODE200, named through PSTR, fill Part(1) to Part(200) in
                ' order.
                For I = 1 To 200
                    Part(I) = Convert.ToInt32(NullToNum(mDr.Item("IFXCODE" & PSTR(I))))
                Next
                ' Items beyond the first hundred are kept in the FXITEM text. After STRT and
                ' drSPLIT, its 300 pieces land in Part(201) to Part(500): piece 0 goes to 201 and
                ' piece 299 goes to 500.
                Dim strSS As String = STRT(NullToStr(mDr.Item("FXITEM")), ChrW(1), "")
                Dim vntSS() As String = drSPLIT(strSS, "0", 300, 1000)
                For I = 0 To 299
                    Part(201 + I) = CInt(drVAL(vntSS(I), True))
                Next
            End If
            mDr.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Dim PartCount As Integer = 0
        lst대분류부분.Items.Clear()

        Dim J As Integer
        ' Category slots are read in list order, 1–50 and then 151–200, which is the layout
        ' 대대분류Update writes. A code that is not in lstPart is left out here, and the next
        ' 대대분류Update writes only what the list holds.
        For I = 1 To 50
            If Part(I) > 0 Then
                For J = 0 To lstPart.Items.Count - 1
                    If Part(I) = CDbl(lstPart.Items(J).SubItems(1).Text) Then
                        lst대분류부분.Items.Add(lstPart.Items(J).SubItems(0).Text)
                        lst대분류부분.Items(PartCount).SubItems.Add(lstPart.Items(J).SubItems(1).Text)
                        lst대분류부분.Items(PartCount).Checked = True
                        PartCount = PartCount + 1
                        Exit For
                    End If
                Next
            End If
        Next

        ' Check the second part
        For I = 151 To 200
            If Part(I) > 0 Then
                For J = 0 To lstPart.Items.Count - 1
                    If Part(I) = CDbl(lstPart.Items(J).SubItems(1).Text) Then
                        lst대분류부분.Items.Add(lstPart.Items(J).SubItems(0).Text)
                        lst대분류부분.Items(PartCount).SubItems.Add(lstPart.Items(J).SubItems(1).Text)
                        lst대분류부분.Items(PartCount).Checked = True
                        PartCount = PartCount + 1
                        Exit For
                    End If
                Next
            End If
        Next

        lst품목부분.Items.Clear()
        Dim strIN As String = ""
        ' Joins all nonzero item codes for a single IN query. For example, Part(51)=7 and
        ' Part(52)=9 give "7,9," before the final trim.
        For I = 51 To 150
            If Part(I) > 0 Then
                strIN = strIN & Part(I) & ","
            End If
        Next
        For I = 201 To 500
            If Part(I) > 0 Then
                strIN = strIN & Part(I) & ","
            End If
        Next
        Dim aT As New DataTable

        ' With no stored items no query runs, and lst품목부분 stays empty.
        If strIN.Length > 0 Then
            strIN = drLEFT(strIN, strIN.Length - 1)
            Dim [aS] As String = "select * from FXITEM where IFXCODE IN (" & strIN & ")"
            Dim aA As New OleDb.OleDbDataAdapter([aS], Conn)
            aT = New DataTable
            aA.Fill(aT)
            ' Sorting the view on IFXCODE is what lets Find look rows up by code. The loops below
            ' add items in stored slot order rather than query order, and drop codes that have no
            ' FXITEM row.
            aT.DefaultView.Sort = "IFXCODE"
            Conn.Close()

            For I = 51 To 150
                If Part(I) > 0 Then
                    J = aT.DefaultView.Find(Part(I))
                    If J > -1 Then
                        With aT.DefaultView.Item(J)
                            lst품목부분.Items.Add(.Item("FXITEM"))
                            PartCount = lst품목부분.Items.Count - 1
                            lst품목부분.Items(PartCount).SubItems.Add(.Item("ITEMNAME"))
                            lst품목부분.Items(PartCount).SubItems.Add(.Item("SIZE"))
                            lst품목부분.Items(PartCount).SubItems.Add(.Item("IFXCODE"))
                            lst품목부분.Items(PartCount).Checked = True
                        End With
                    End If
                End If
            Next

            For I = 201 To 500
                If Part(I) > 0 Then
                    J = aT.DefaultView.Find(Part(I))
                    If J > -1 Then
                        With aT.DefaultView.Item(J)
                            lst품목부분.Items.Add(.Item("FXITEM"))
                            PartCount = lst품목부분.Items.Count - 1
                            lst품목부분.Items(PartCount).SubItems.Add(.Item("ITEMNAME"))
                            lst품목부분.Items(PartCount).SubItems.Add(.Item("SIZE"))
                            lst품목부분.Items(PartCount).SubItems.Add(.Item("IFXCODE"))
                            lst품목부분.Items(PartCount).Checked = True
                        End With
                    End If
                End If
            Next

        Else
            Conn.Close()
        End If

        lb대분류부분.Text = "대분류코드(" & lst대분류부분.Items.Count & "건)"
        lb품목부분.Text = "품목코드(" & lst품목부분.Items.Count & "건)"

        ' Unchecks all of lstPart, so the candidate list starts clean each time a group is opened.
        bt전체해제_Click(eventSender, eventArgs)

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Inserts an FXPART row with only PARTNAME given; the other columns are left to the database.
    ''' The list is then reloaded with the first row selected.
    ''' </summary>
    Private Sub bt대분류명추가_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt대분류명추가.Click

        If tb대대분류명추가.Text <> "" Then
            Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)
            Conn.Open()
            mCmd = Conn.CreateCommand
            mCmd.CommandText = "insert into fxpart (PARTNAME) values ('" & Replace(tb대대분류명추가.Text, "'", "''") & "')"
            mCmd.ExecuteNonQuery()
            Conn.Close()
            tb대대분류명추가.Text = ""

            대대분류view()

        Else
            MsgBox("대분류명을 입력하여 주십시요.")
            tb대대분류명추가.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Copies the checked lstPart categories into lst대분류부분, then writes the whole list to the
    ''' selected group row.
    ''' </summary>
    Private Sub bt대분류등록_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt대분류등록.Click

        ' The limit of 100 equals the 50 + 50 category slots in the row.
        If lst대분류부분.Items.Count >= 100 Then
            MsgBox("대분류는 100개 이상으로 구성할 수 없습니다.")
            Exit Sub
        End If

        If lst대대분류.Items.Count = 0 Then
            MsgBox("대대분류가 등록되지 않음")
            Exit Sub
        End If

        Dim vCount As Integer
        Dim vChk As Boolean

        Dim I As Integer
        Dim J As Integer
        '2번 째 For 문은 이미 포함 목록에 있다면 중복 포함을 방지
        For Each I In lstPart.CheckedIndices
            vChk = False
            ' The While runs at most once per checked row and serves only as an exit point. It
            ' stops when the list reaches 100, when the code is already listed, or right after one
            ' add. With 99 listed and three new ones checked, only the first is added.
            While lst대분류부분.Items.Count < 100
                For J = 0 To lst대분류부분.Items.Count - 1
                    If lstPart.Items(I).SubItems(1).Text = lst대분류부분.Items(J).SubItems(1).Text Then
                        vChk = True
                        Exit For
                    End If
                Next
                If vChk = True Then
                    Exit While
                End If
                lst대분류부분.Items.Add(lstPart.Items(I).SubItems(0).Text)
                vCount = lst대분류부분.Items.Count - 1
                lst대분류부분.Items(vCount).SubItems.Add(lstPart.Items(I).SubItems(1).Text)
                Exit While
            End While
        Next

        대대분류Update()
        lb대분류부분.Text = "대분류코드(" & lst대분류부분.Items.Count & "건)"

    End Sub

    ''' <summary>
    ''' Writes lst대분류부분 into the selected group's row. Indexes 0–49 go to IFXCODE1–50 and 50–99 go
    ''' to IFXCODE151–200, so index 50 lands in 151 and index 99 in 200. All these slots are zeroed
    ''' first, so removed entries do not survive.
    ''' </summary>
    Private Sub 대대분류Update()

        Dim V_IDX As Integer
        For Each V_IDX In lst대대분류.SelectedIndices
        Next

        If lst대대분류.Items.Count = 0 Then
            MsgBox("대대분류가 생성되지 않았습니다.")
            Exit Sub
        End If

        ' The group is taken from the current selection, or from PartCode when nothing is selected.
        Dim a소속CODE As Integer = CInt(drVAL(lst대대분류.Items(V_IDX).SubItems(1).Text, True))
        If lst대대분류.SelectedIndices.Count = 0 Then a소속CODE = PartCode
        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim aTable As New DataTable

        Conn.Open()

        Dim mCmd As OleDb.OleDbCommand = Conn.CreateCommand

        Dim SqlStr As String = "select * from FXPART where IPARTCODE = " & CStr(a소속CODE)
        Dim aAdap As New OleDb.OleDbDataAdapter(SqlStr, Conn)
        Dim mCB As New OleDb.OleDbCommandBuilder(aAdap)

        aAdap.Fill(aTable)

        Dim I As Integer
        For I = 1 To 50
            aTable.Rows(0).Item("IFXCODE" & PSTR(I)) = 0
        Next

        For I = 151 To 200
            aTable.Rows(0).Item("IFXCODE" & PSTR(I)) = 0
        Next

        For I = 0 To lst대분류부분.Items.Count - 1
            If I >= 0 AndAlso I < 50 Then
                aTable.Rows(0).Item("IFXCODE" & PSTR(I + 1)) = drVAL(lst대분류부분.Items(I).SubItems(1).Text, True)
            ElseIf I >= 50 AndAlso I < 100 Then
                aTable.Rows(0).Item("IFXCODE" & PSTR(I + 101)) = drVAL(lst대분류부분.Items(I).SubItems(1).Text, True)
            End If
        Next

        ' When XDB is 0, the changed row is saved through the CommandBuilder. Otherwise each slot
        ' column gets its own UPDATE, with the value taken from the edited DataTable.
        If config.XDB = "0" Then
            aAdap.Update(aTable)
        Else ' 엑셀일 경우
            For I = 1 To 50
                mCmd.CommandText = "update FXPART set IFXCODE" & PSTR(I) & " = " & aTable.Rows(0).Item("IFXCODE" & PSTR(I)) & " where IPARTCODE = " & a소속CODE
                mCmd.ExecuteNonQuery()
            Next
            For I = 151 To 200
                mCmd.CommandText = "update FXPART set IFXCODE" & PSTR(I) & " = " & aTable.Rows(0).Item("IFXCODE" & PSTR(I)) & " where IPARTCODE = " & a소속CODE
                mCmd.ExecuteNonQuery()
            Next
        End If

        Conn.Close()

    End Sub

    Private Sub bt대분류해제_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt대분류해제.Click

        Dim vCount As Integer

        ' Walks backwards so each removal leaves the indexes still to visit unchanged. Removing
        ' index 3 of 5 keeps 0–2 in place. Checked entries are removed, not selected ones.
        For vCount = lst대분류부분.Items.Count - 1 To 0 Step -1
            If lst대분류부분.Items(vCount).Checked = True Then
                lst대분류부분.Items(vCount).Remove()
            End If
        Next

        대대분류Update()
        lb대분류부분.Text = "대분류코드(" & lst대분류부분.Items.Count & "건)"

    End Sub

    ''' <summary>
    ''' Handles all three buttons, so one switch can run it more than once. It always lays out from
    ''' the current radio states rather than from the sender.
    ''' </summary>
    Private Sub rd_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rd전체출력.CheckedChanged, rd임시선택.CheckedChanged, rd사용자정의.CheckedChanged

        Dim vCount As Integer

        If rd전체출력.Checked = True Then
            ' Print-all shrinks the form to the category list alone, shows it disabled, and checks
            ' every entry.
            Me.Size = New System.Drawing.Size(432, 328)
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            lst대대분류.Visible = False
            lst대분류부분.Visible = False
            lstPart.Visible = True
            lstPart.Enabled = False
            lstItem.Visible = False
            lst대분류부분.Visible = False
            lst품목부분.Visible = False
            bt대분류등록.Visible = False
            bt대분류해제.Visible = False
            bt품목등록.Visible = False
            bt품목해제.Visible = False
            tb대대분류명추가.Visible = False
            bt대분류명추가.Visible = False
            bt대분류명삭제.Visible = False
            tb품목.Visible = False
            bt품목선택.Visible = False
            lb대대분류.Visible = False
            lb대분류검색.Visible = True
            lb대분류검색.Text = "대분류검색 : " & lstPart.Items.Count & "건"
            lb품목검색.Visible = False
            lb대분류부분.Visible = False
            lb품목부분.Visible = False
            ck전체선택_대분류검색.Visible = False
            ck제외대분류보기.Visible = False

            대분류view()

            For vCount = 0 To lstPart.Items.Count - 1
                lstPart.Items(vCount).Checked = True
            Next
        ElseIf rd임시선택.Checked = True Then
            Me.Size = New System.Drawing.Size(432, 328)
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            lb대대분류.Visible = False
            lst대대분류.Visible = False
            lst대분류부분.Visible = False
            lstPart.Visible = True
            lstPart.Enabled = True
            lstItem.Visible = False
            lst대분류부분.Visible = False
            lst품목부분.Visible = False
            bt대분류등록.Visible = False
            bt대분류해제.Visible = False
            bt품목등록.Visible = False
            bt품목해제.Visible = False
            tb대대분류명추가.Visible = False
            bt대분류명추가.Visible = False
            bt대분류명삭제.Visible = False
            tb품목.Visible = False
            bt품목선택.Visible = False
            lb대대분류.Text = ""
            lb대대분류.Visible = False
            lb대분류검색.Text = "대분류검색 : " & lstPart.Items.Count & "건"
            lb대분류검색.Visible = True
            lb품목검색.Visible = False
            lb대분류부분.Visible = False
            lb품목부분.Visible = False
            ck전체선택_대분류검색.Visible = True
            ck제외대분류보기.Visible = True

            ' Rereads the temporary set from setting PATH_임시선택, five characters per slot. Slot 1
            ' reads characters 1–5 and slot 3 reads 11–15, the same width that partsave passes to
            ' drSTR.
            Dim SS As String = cfgRead("PATH_임시선택", "", "")

            Dim I As Integer
            For I = 1 To config.max임시선택
                config.PARTARR임시선택(I) = CInt(drVAL(SUBS(SS, (I - 1) * 5 + 1, 5), True))
            Next

            대분류view()

            ' Checks are set again after 대분류view from the set just reread, so lstPart always
            ' reflects the stored setting.
            For vCount = 0 To lstPart.Items.Count - 1
                If ASCAN(config.PARTARR임시선택, CInt(lstPart.Items(vCount).SubItems(1).Text)) > -1 Then
                    lstPart.Items(vCount).Checked = True
                Else
                    lstPart.Items(vCount).Checked = False
                End If
            Next

        Else
            ' User-defined mode restores the full size and all editing controls, then opens the
            ' selected group through lst대대분류_Click.
            Me.Size = New System.Drawing.Size(752, 600)
            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            lst대대분류.Visible = True
            lst대분류부분.Visible = True
            lstPart.Visible = True
            lstPart.Enabled = True
            lstItem.Visible = True
            lst대분류부분.Visible = True
            lst품목부분.Visible = True
            bt대분류등록.Visible = True
            bt대분류해제.Visible = True
            bt품목등록.Visible = True
            bt품목해제.Visible = True
            tb대대분류명추가.Visible = True
            bt대분류명추가.Visible = True
            bt대분류명삭제.Visible = True
            tb품목.Visible = True
            bt품목선택.Visible = True
            lb대대분류.Text = "대대분류"
            lb대대분류.Visible = True
            lb대분류검색.Text = "대분류검색 : " & lstPart.Items.Count & "건"
            lb대분류검색.Visible = True
            lb품목검색.Visible = True
            lb대분류부분.Visible = True
            lb품목부분.Visible = True
            ck전체선택_대분류검색.Visible = True
            ck제외대분류보기.Visible = True

            대분류view()
            lst대대분류_Click(eventSender, eventArgs)
        End If

    End Sub

    Private Sub bt설정완료_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt설정완료.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Stores the current mode in config and the saved settings. Any mode that ends up with no
    ''' positive code falls back to print-all; checking rd전체출력 there also reruns rd_CheckedChanged
    ''' and rebuilds the layout.
    ''' </summary>
    Private Sub partsave()

        Dim vCount As Integer
        Dim vLoop As Integer
        Dim vChked As Boolean

        vChked = True

        If rd전체출력.Checked = True Then
            cfg("PARTEDIT", "FPART")
            config.cfgFPART = "A"
        ElseIf rd임시선택.Checked = True Then
            cfg("PARTEDIT", "FPART")
            config.cfgFPART = "T"

            ' ReDim without Preserve clears the array. The count check then fills only slots 1 to
            ' max임시선택, so with a maximum of 10 at most ten checked codes are kept.
            ReDim config.PARTARR임시선택(config.max임시선택)
            vCount = 0

            For vLoop = 0 To lstPart.Items.Count - 1
                If lstPart.Items(vLoop).Checked = True Then
                    vCount = vCount + 1
                    If vCount <= config.max임시선택 Then
                        config.PARTARR임시선택(vCount) = CInt(lstPart.Items(vLoop).SubItems(1).Text)
                    End If
                End If
            Next

            Dim SS As String = ""
            ' Every slot is written, empty ones included, so slot positions survive the five-wide
            ' read in rd_CheckedChanged.
            For vLoop = 1 To config.max임시선택
                SS = SS & drSTR(CDec(config.PARTARR임시선택(vLoop)), 5)
                If config.PARTARR임시선택(vLoop) > 0 Then
                    vChked = False
                End If
            Next

            If vChked = True Then
                rd전체출력.Checked = True
                SIGN("전체출력", 2, "선택시 파트항목이 설정되지 않았습니다.", True, False, True)
                cfg("PARTEDIT", "FPART")
                config.cfgFPART = "A"
                Exit Sub
            End If

            cfg("PATH_임시선택", SS)

        Else
            ReDim config.PARTARR(500)
            ' This local hides the PartCode field, so saving never changes the code that delete
            ' and rename use.
            Dim PartCode As Integer

            Dim V_IDX As Integer
            For Each V_IDX In lst대대분류.SelectedIndices
            Next

            ' If no groups exist at all, the mode falls back to print-all.
            If lst대대분류.Items.Count = 0 Then
                rd전체출력.Checked = True
                SIGN("전체출력", 2, "선택시 사용자정의 화일이 생성되지 않았거나 선택되지 않았습니다.", True, False, True)
                cfg("PARTEDIT", "FPART")
                config.cfgFPART = "A"
                Exit Sub
            End If

            '대분류 부분 설정
            vCount = 0
            ' Saves every listed category, checked or not. Counts 1–50 go to PARTARR(1..50) and
            ' counts 51–100 go to PARTARR(151..200), the same slots as the FXPART row.
            For vLoop = 0 To lst대분류부분.Items.Count - 1
                vCount = vCount + 1
                PartCode = CInt(lst대분류부분.Items(vLoop).SubItems(1).Text)
                If vCount <= 50 Then
                    config.PARTARR(vCount) = PartCode
                    If PartCode > 0 Then
                        vChked = False
                    End If
                ElseIf vCount >= 51 AndAlso vCount <= 100 Then
                    config.PARTARR(vCount + 100) = PartCode
                    If PartCode > 0 Then
                        vChked = False
                    End If
                End If
            Next

            '품목부분 설정
            vCount = 0
            ' Item codes come from SubItems(3). Counts 1–100 go to PARTARR(51..150) and counts
            ' 101–400 go to PARTARR(201..500), so the 101st item lands in 201.
            For vLoop = 0 To lst품목부분.Items.Count - 1
                vCount = vCount + 1
                PartCode = CInt(lst품목부분.Items(vLoop).SubItems(3).Text)
                If vCount <= 100 Then
                    config.PARTARR(vCount + 50) = PartCode
                    If PartCode > 0 Then
                        vChked = False
                    End If
                ElseIf vCount >= 101 AndAlso vCount <= 400 Then
                    config.PARTARR(vCount + 100) = PartCode
                    If PartCode > 0 Then
                        vChked = False
                    End If
                End If
            Next

            If vChked = True Then
                rd전체출력.Checked = True
                SIGN("전체출력", 2, "선택시 파트항목이 설정되지 않았습니다.", True, False, True)
                cfg("PARTEDIT", "FPART")
                config.cfgFPART = "A"
                Exit Sub
            End If

            ' The mode setting holds the group name itself, and PARTEDIT_Load matches it against
            ' lst대대분류 on the next open.
            cfg("FPART", lst대대분류.Items(V_IDX).SubItems(0).Text)
            config.cfgFPART = lst대대분류.Items(V_IDX).SubItems(0).Text

        End If

    End Sub

    ''' <summary>
    ''' Follows the same pattern as bt대분류등록_Click, but matches on the code column SubItems(3) and
    ''' caps the list at 400: 100 column slots plus 300 text slots.
    ''' </summary>
    Private Sub bt품목등록_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt품목등록.Click

        If lst품목부분.Items.Count >= 400 Then
            MsgBox("품목은 400개 이상으로 구성할 수 없습니다.")
            Exit Sub
        End If

        Dim vCount As Integer
        Dim vChk As Boolean

        Dim I As Integer
        Dim J As Integer
        '2번 째 For 문은 이미 포함 목록에 있다면 중복 포함을 방지
        For Each I In lstItem.CheckedIndices
            vChk = False
            While lst품목부분.Items.Count < 400
                For J = 0 To lst품목부분.Items.Count - 1
                    If lstItem.Items(I).SubItems(3).Text = lst품목부분.Items(J).SubItems(3).Text Then
                        vChk = True
                        Exit For
                    End If
                Next
                If vChk = True Then
                    Exit While
                End If
                lst품목부분.Items.Add(lstItem.Items(I).SubItems(0).Text)
                vCount = lst품목부분.Items.Count - 1
                lst품목부분.Items(vCount).SubItems.Add(lstItem.Items(I).SubItems(1).Text)
                lst품목부분.Items(vCount).SubItems.Add(lstItem.Items(I).SubItems(2).Text)
                lst품목부분.Items(vCount).SubItems.Add(lstItem.Items(I).SubItems(3).Text)
                Exit While
            End While
        Next

        품목Update()
        lb품목부분.Text = "품목코드(" & lst품목부분.Items.Count & "건)"

    End Sub

    Private Sub bt품목해제_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt품목해제.Click

        Dim vCount As Integer

        For vCount = lst품목부분.Items.Count - 1 To 0 Step -1
            If lst품목부분.Items(vCount).Checked = True Then
                lst품목부분.Items(vCount).Remove()
            End If
        Next

        품목Update()
        lb품목부분.Text = "품목코드(" & lst품목부분.Items.Count & "건)"

    End Sub

    ''' <summary>
    ''' Writes lst품목부분 into the group row. The first 100 items go to IFXCODE51–150, so index 0 goes
    ''' to 51 and index 99 to 150. Items 100–399 are joined into the FXITEM text instead.
    ''' </summary>
    Private Sub 품목Update()

        Dim V_IDX As Integer
        For Each V_IDX In lst대대분류.SelectedIndices
        Next


        If lst대대분류.Items.Count = 0 Then
            MsgBox("대대분류가 생성되지 않았습니다.")
            Exit Sub
        End If

        Dim a소속CODE As Integer = CInt(drVAL(lst대대분류.Items(V_IDX).SubItems(1).Text, True))
        If lst대대분류.SelectedIndices.Count = 0 Then a소속CODE = PartCode
        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim aTable As New DataTable

        Conn.Open()

        Dim mCmd As OleDb.OleDbCommand = Conn.CreateCommand

        Dim SqlStr As String = "select * from FXPART where IPARTCODE = " & CStr(a소속CODE)
        Dim aAdap As New OleDb.OleDbDataAdapter(SqlStr, Conn)
        Dim mCB As New OleDb.OleDbCommandBuilder(aAdap)

        aAdap.Fill(aTable)

        ' A missing group row stops here before anything is written; the message shows the code
        ' that was looked up.
        If aTable.Rows.Count = 0 Then
            Conn.Close()
            MsgBox("FXPART화일에 소속코드 : " & CStr(a소속CODE))
            Exit Sub
        End If

        ' Erase First Part
        Dim I As Integer
        For I = 51 To 150
            aTable.Rows(0).Item("IFXCODE" & PSTR(I)) = 0
        Next

        Dim strItem As String = ""

        For I = 0 To lst품목부분.Items.Count - 1

            If I >= 0 AndAlso I < 100 Then
                aTable.Rows(0).Item("IFXCODE" & PSTR(I + 51)) = drVAL(lst품목부분.Items(I).SubItems(3).Text, True)
            ElseIf I >= 100 AndAlso I < 400 Then

                ' Each code is wrapped as ,code, so items 12 and 34 give ",12,,34,". lst대대분류_Click
                ' reads this text back through STRT and drSPLIT.
                strItem = strItem & "," & CStr(drVAL(lst품목부분.Items(I).SubItems(3).Text, True)) & ","

            End If

        Next

        ' FXITEM holds the items past the hundredth, and is cleared when there are none.
        If strItem.Length > 0 Then aTable.Rows(0).Item("FXITEM") = drLEFT(strItem, strItem.Length - 1) Else aTable.Rows(0).Item("FXITEM") = ""

        ' When XDB is not 0, columns 51–150 are written one by one, followed by FXITEM set from
        ' strItem as built.
        If config.XDB = "0" Then
            aAdap.Update(aTable)
        Else ' 엑셀일 경우
            For I = 51 To 150
                mCmd.CommandText = "update FXPART set IFXCODE" & PSTR(I) & " = " & aTable.Rows(0).Item("IFXCODE" & PSTR(I)) & " where IPARTCODE = " & a소속CODE
                mCmd.ExecuteNonQuery()
            Next
            mCmd.CommandText = "update FXPART set FXITEM = '" & strItem & "' where IPARTCODE = " & CStr(a소속CODE)
            mCmd.ExecuteNonQuery()
        End If

        Conn.Close()

    End Sub

    ''' <summary>
    ''' Deletes only the row that matches both the text-box name and PartCode. If the box was edited
    ''' after a group was opened, no row matches.
    ''' </summary>
    Private Sub bt대분류명삭제_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt대분류명삭제.Click

        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)

        If tb대대분류명추가.Text <> "" And PartCode > 0 Then
            If MsgBox(tb대대분류명추가.Text, MsgBoxStyle.YesNo, "삭제하시겠습니까?") <> MsgBoxResult.Yes Then Exit Sub

            Conn.Open()
            mCmd = Conn.CreateCommand
            mCmd.CommandText = "delete from fxpart where PARTNAME = '" & Replace(tb대대분류명추가.Text, "'", "''") & "' and IPARTCODE = " & PartCode
            mCmd.ExecuteNonQuery()

            Conn.Close()
            tb대대분류명추가.Text = ""

            대대분류view()
            ' Reopens the first group, which 대대분류view just selected, so the included lists no
            ' longer show the deleted group.
            lst대대분류_Click(eventSender, eventArgs)

        Else
            MsgBox("삭제할 대분류명을 선택하여 주십시요.")
            tb대대분류명추가.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Called from lst대대분류_Click; unchecks every category in lstPart.
    ''' </summary>
    Private Sub bt전체해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim vCount As Integer

        For vCount = 0 To lstPart.Items.Count - 1
            lstPart.Items(vCount).Checked = False
        Next

    End Sub

    ''' <summary>
    ''' Saves without closing; closing later saves again.
    ''' </summary>
    Private Sub bt적용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt적용.Click
        partsave()
    End Sub

    Private Sub PARTEDIT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Escape
                e.Handled = True
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' The select-all handlers do nothing in print-all mode, where lstPart is disabled and already
    ''' fully checked.
    ''' </summary>
    Private Sub ck전체선택_대분류검색_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체선택_대분류검색.CheckedChanged

        If rd전체출력.Checked Then Exit Sub

        Dim I As Integer
        For I = 0 To lstPart.Items.Count - 1
            lstPart.Items(I).Checked = ck전체선택_대분류검색.Checked
        Next

    End Sub

    ''' <summary>
    ''' Show opens the help window without blocking this form.
    ''' </summary>
    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim frmHelp As New QNAhelp
        frmHelp.url = UtilWebService.url_Help(73)
        frmHelp.Show()
    End Sub

    Private Sub ck전체선택_출력할대분류_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체선택_출력할대분류.CheckedChanged

        If rd전체출력.Checked Then Exit Sub

        Dim I As Integer
        For I = 0 To lst대분류부분.Items.Count - 1
            lst대분류부분.Items(I).Checked = ck전체선택_출력할대분류.Checked
        Next
    End Sub

    Private Sub ck전체선택_출력할개별품목_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체선택_출력할개별품목.CheckedChanged

        If rd전체출력.Checked Then Exit Sub

        Dim I As Integer
        For I = 0 To lst품목부분.Items.Count - 1
            lst품목부분.Items(I).Checked = ck전체선택_출력할개별품목.Checked
        Next
    End Sub

    ''' <summary>
    ''' Renames the selected group, matched by its IPARTCODE, to the text-box value. An unchanged
    ''' name is rejected, and PartCode must be above zero, which means a group has been opened.
    ''' </summary>
    Private Sub bt소분류명변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt대대분류명변경.Click

        If lst대대분류.Items.Count = 0 Then
            Exit Sub
        End If

        Dim V_IDX As Integer
        For Each V_IDX In lst대대분류.SelectedIndices
        Next
        Dim I As Integer
        For I = 0 To lst대대분류.Items.Count - 1
            lst대대분류.Items(I).BackColor = Color.White
        Next

        lst대대분류.Items(V_IDX).BackColor = Color.Yellow

        Dim iPARTCODE As Integer = CInt(lst대대분류.Items(V_IDX).SubItems(1).Text)
        Dim vPARTNAME As String = lst대대분류.Items(V_IDX).SubItems(0).Text

        If tb대대분류명추가.Text <> "" And tb대대분류명추가.Text = vPARTNAME Then
            MsgBox("변경할 대분류명이 기존의 대분류명과 같습니다.")
            tb대대분류명추가.Focus()
            Exit Sub
        End If

        If tb대대분류명추가.Text <> "" And PartCode > 0 Then
            If MsgBox(vPARTNAME & " 항목을 " & tb대대분류명추가.Text, MsgBoxStyle.YesNo, "변경하시겠습니까?") = MsgBoxResult.Yes Then

                Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)
                Conn.Open()
                mCmd = Conn.CreateCommand
                mCmd.CommandText = "Update fxpart set PARTNAME = '" & Replace(tb대대분류명추가.Text, "'", "''") & "' where IPARTCODE = " & iPARTCODE
                mCmd.ExecuteNonQuery()
                Conn.Close()
                tb대대분류명추가.Text = ""

                대대분류view()
                lst대대분류_Click(sender, e)
            End If

        Else
            MsgBox("변경할 대분류명을 입력하여 주십시요.")
            tb대대분류명추가.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves the view preference at once and refills lstPart with every row checked, so earlier
    ''' checks in lstPart are lost.
    ''' </summary>
    Private Sub ck제외대분류보기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck제외대분류보기.CheckedChanged
        If Checking = False Then Exit Sub
        cfg("FXPART_여부", StrIF(ck제외대분류보기.Checked, "", "T"))
        대분류view()
        For I As Integer = 0 To lstPart.Items.Count - 1
            lstPart.Items(I).Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Affects only the search results in lstItem; the included list has its own select-all box.
    ''' </summary>
    Private Sub ck전체선택_품목검색_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체선택_품목검색.CheckedChanged, _
                                                                                                                         ck전체선택_품목검색.CheckedChanged
        If rd전체출력.Checked Then Exit Sub

        Dim I As Integer
        For I = 0 To lstItem.Items.Count - 1
            lstItem.Items(I).Checked = ck전체선택_품목검색.Checked
        Next
    End Sub

#End Region

End Class
