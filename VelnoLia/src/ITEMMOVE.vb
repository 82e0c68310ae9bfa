Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Color


Imports system.IO
Imports ADOX
Imports System.Data
Imports System.Web.HttpUtility

''' <summary>
''' Form that moves or merges book codes. lstPart lists the publisher groups with codes 96 to 99,
''' lstItem lists the book codes under the chosen group, and lstMove holds the codes an action will
''' work on. Every database action reads its targets only from the checked rows of lstMove, so items
''' must be moved there first with btIn or filled by one of the search buttons.
''' </summary>
Public Class ITEMMOVE

    ''' <summary>
    ''' When a caller fills this before the form loads, Load reads items 0, 1 and 2 as the target
    ''' code, name and spec and locks the fixed-code checkbox. A non-empty array must therefore hold
    ''' at least three items.
    ''' </summary>
    Public p외부호출정보() As Object = New Object() {} '--> means formload event can be passed as a pre-executed data
    '---------------------------------------------------------------------------------------------
    '
    '   재고숫자 통합 기능
    '
    '---------------------------------------------------------------------------------------------
    Dim 원고모드 As Boolean = False
    ''' <summary>
    ''' MinYY and MaxYY bound the yearly loop in bt실행_Click, which calls F재고마감 once for every year
    ''' from MinYY to MaxYY inclusive. For example, when MaxYY is two above MinYY, there are three
    ''' passes.
    ''' </summary>
    Dim MinYY As Integer = config.svSTARTYEAR
    Dim MaxYY As Integer = config.x가상시계.Year
    Dim nGab As Integer = MaxYY - MinYY
    ''' <summary>
    ''' These four are filled by bt이후거래없는품목검색_Click. SYY is the start date taken from dt1, and EYY
    ''' is the virtual clock date; DemoCheck receives all four, and the year loop then runs from
    ''' nSYY to nEYY.
    ''' </summary>
    Dim SYY As String
    Dim EYY As String
    Dim nSYY As Integer
    Dim nEYY As Integer

    ''' <summary>
    ''' Sets colours, fills lstPart with groups 96 to 99, builds the columns of the three lists, and
    ''' picks merge mode as the default. External call data is applied last, so it overrides the
    ''' labels filled from 출판사코드.
    ''' </summary>
    Private Sub ITEMMOVE_Load(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles Me.Load
        Dim Conn As OleDbConnection
        Dim sSql As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim i As Integer
        Dim x As Integer
        Dim MM As System.Windows.Forms.Button() = New System.Windows.Forms.Button(9) {}

        ' Lets the form see keys before the focused control does, so ITEMMOVE_KeyUp can close the
        ' form on Escape from anywhere.
        Me.KeyPreview = True

        ' A value of 0 keeps the system colour. Any other value uses the menu background, and the
        ' ten buttons in MM, which has slots 0 to 9, are recoloured to match it.
        If config.cfgFCOLOR = 0 Then
            '원본색으로
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색

            MM(0) = btIn : MM(1) = btOut : MM(2) = btSearch : MM(3) = bt이후거래없는품목검색 : MM(4) = bt상세설명
            MM(5) = bt실행 : MM(6) = bt취소 : MM(7) = bt특수코드복구 : MM(8) = bt품목제외 : MM(9) = bt품목제외해제
            util.F버튼색상처리(Me.BackColor, MM)

        End If

        'LIST SET
        Conn = New OleDbConnection(config.ConnStr)
        Conn.Open()

        '--------------------------------------------
        sSql = "SELECT * FROM 도서출판사 WHERE 코드>=96 and 코드<=99"
        da = New OleDbDataAdapter(sSql, Conn)
        dt = New DataTable
        da.Fill(dt)
        ' Sorting the view by 코드 makes lstPart follow code order rather than the order the
        ' database returns.
        dt.DefaultView.Sort = "코드"

        i = 0

        ' Every row is added here, so i always equals x and indexes the item just added.
        For x = 0 To dt.DefaultView.Count - 1
            With dt.DefaultView.Item(x)
                lstPart.Items.Add(.Item("코드"))
                lstPart.Items.Item(i).SubItems.Add(.Item("출판사명"))
            End With
            i += 1
        Next
        '--------------------------------------------

        sSql = "Select * From 출판사코드 Where 필요아님=0 ORDER BY 코드 "

        da = New OleDbDataAdapter(sSql, Conn)
        dt = New DataTable
        da.Fill(dt)

        ' Each row overwrites the three labels, so after the loop they hold the last row's values.
        ' If there are no rows, the labels keep their initial texts.
        For x = 0 To dt.DefaultView.Count - 1
            With dt.DefaultView.Item(x)
                lbNewCode.Text = .Item("코드")
                lbNewItemName.Text = .Item("출판사명")
                lbNewItemGyu.Text = .Item("사업자번호")
            End With
        Next

        ' Later methods pass an unopened connection to DataAdapter.Fill, which opens and closes it
        ' by itself. Only the command-based methods open a connection explicitly.
        Conn.Close()

        '--------------------------------------------
        lstPart.CheckBoxes = False
        lstPart.MultiSelect = False
        lstPart.View = View.Details
        lstPart.GridLines = True
        lstPart.FullRowSelect = True

        lstPart.Columns.Add("코드", 40, HorizontalAlignment.Right)
        lstPart.Columns.Add("도서출판사명", 160, HorizontalAlignment.Left)


        ' lstItem and lstMove show checkboxes because btIn, bt실행 and the exclusion buttons work on
        ' checked rows, not on selected ones.
        lstItem.CheckBoxes = True
        lstItem.MultiSelect = False
        lstItem.View = View.Details
        lstItem.GridLines = True
        lstItem.FullRowSelect = True

        lstItem.Columns.Add("도서코드", 60, HorizontalAlignment.Right)
        lstItem.Columns.Add("도서명", 160, HorizontalAlignment.Left)
        lstItem.Columns.Add("규격", 70, HorizontalAlignment.Left)

        lstMove.CheckBoxes = True
        lstItem.MultiSelect = False
        lstMove.View = View.Details
        lstMove.GridLines = True
        lstMove.FullRowSelect = True

        lstMove.Columns.Add("도서코드", 60, HorizontalAlignment.Right)
        lstMove.Columns.Add("도서명", 160, HorizontalAlignment.Left)
        lstMove.Columns.Add("규격", 70, HorizontalAlignment.Left)

        ' Setting Checked in code does not raise Click, so rdAllDelete_Click does not run here.
        ' The new-code group keeps its initial visibility, which matches merge mode.
        rdProtectJunpo.Checked = True

        원고모드 = True

        If p외부호출정보.Length > 0 Then
            lbNewCode.Text = p외부호출정보(0)
            lbNewItemName.Text = p외부호출정보(1)
            lbNewItemGyu.Text = p외부호출정보(2)

            ckFixCode.Enabled = False
            ckFixCode.Checked = True

        End If

    End Sub

    ''' <summary>
    ''' MultiSelect is off, so the enumerator yields at most one index. Every row is painted white
    ''' first, so only the clicked group stays highlighted in yellow.
    ''' </summary>
    Private Sub lstPart_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles lstPart.Click
        Dim i As Integer
        Dim IDX As Integer
        Dim enumer As IEnumerator

        enumer = lstPart.SelectedIndices.GetEnumerator
        While enumer.MoveNext
            IDX = enumer.Current
        End While

        For i = 0 To lstPart.Items.Count - 1
            lstPart.Items.Item(i).BackColor = System.Drawing.Color.White
        Next

        lstPart.Items.Item(IDX).BackColor = System.Drawing.Color.Yellow

        F아이템변경()
    End Sub

    ''' <summary>
    ''' Reloads lstItem with the book codes whose 대표코드 equals the selected group code. It runs after
    ''' a group click, after a toggle of the excluded-items checkbox, and after every write, so the
    ''' middle list reflects the database.
    ''' </summary>
    Private Sub F아이템변경()
        Dim Conn As OleDbConnection
        Dim sSql As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim i As Integer
        Dim x As Integer
        Dim IDX As Integer
        Dim PartSID As Integer

        Dim enumer As IEnumerator

        '파트선택
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        enumer = lstPart.SelectedIndices.GetEnumerator
        While enumer.MoveNext
            IDX = enumer.Current
        End While

        ' If no row is selected, IDX stays 0 and the first group's code is used. If lstPart is
        ' empty, this line throws.
        PartSID = lstPart.Items.Item(IDX).SubItems(0).Text

        lstItem.Items.Clear()

        Conn = New OleDbConnection(config.ConnStr)

        ' When the checkbox is on, every code is loaded. When it is off, only codes whose 제외일자 is
        ' empty or null are loaded, so items marked '삭제' are hidden.
        If ck제외품목보기.Checked Then
            sSql = "Select * From 도서코드 Where 대표코드=" & CStr(PartSID) & " ORDER BY 도서코드"
        Else
            sSql = "Select * From 도서코드 Where 대표코드=" & CStr(PartSID) & " and (제외일자 ='' OR 제외일자 Is Null) ORDER BY 도서코드"
        End If

        da = New OleDbDataAdapter(sSql, Conn)
        dt = New DataTable
        da.Fill(dt)

        i = 0

        ' The view sort overrides the ORDER BY, so lstItem is shown by name. F표도서포커스 returns the
        ' first prefix match in this name order.
        dt.DefaultView.Sort = "도서명"

        For x = 0 To dt.DefaultView.Count - 1
            With dt.DefaultView.Item(x)
                '
                ' 제외품목 보기/보지않기
                '
                If (.Item("도서코드") < 96 OrElse .Item("도서코드") > 99) Then
                    lstItem.Items.Add(.Item("도서코드"))
                    lstItem.Items.Item(i).SubItems.Add(.Item("도서명"))
                    lstItem.Items.Item(i).SubItems.Add(.Item("규격"))

                    ' Items marked '삭제' stay listed in silver, and only when excluded items are
                    ' being shown.
                    If util.NullToStr(.Item("제외일자")) = "삭제" Then
                        lstItem.Items.Item(i).ForeColor = System.Drawing.Color.Silver
                    End If
                    ' i counts only the rows that were added, so it stays the index of the next
                    ' ListViewItem even when codes are skipped.
                    i = i + 1
                End If
            End With
        Next


        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Finds the first lstItem row whose name starts with the typed text, with trailing spaces
    ''' removed. It selects that row and scrolls to it, and always gives focus to lstItem.
    ''' </summary>
    Private Sub btSearch_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles btSearch.Click
        Dim IDX As Integer
        IDX = F표도서포커스(TextBox1.Text.TrimEnd)

        If IDX > -1 Then
            lstItem.Items.Item(IDX).Selected = True
            lstItem.Items.Item(IDX).EnsureVisible()
        End If

        lstItem.Focus()

    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        ' Enter (character 13) runs the same search as the button.
        If e.KeyChar = ChrW(13) Then
            btSearch_Click(sender, e)
        End If

    End Sub

    Private Sub lbNewItemName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lbNewItemName.KeyPress
        Dim IDX As Integer

        If e.KeyChar = ChrW(13) Then
            ' On no match, the code becomes "-1". bt실행 then refuses to run in merge mode because
            ' of its check that lbNewCode.Text is less than 0.
            IDX = F표도서포커스(lbNewItemName.Text.TrimEnd)

            If IDX > -1 Then
                lbNewCode.Text = lstItem.Items.Item(IDX).SubItems(0).Text
                lbNewItemName.Text = lstItem.Items.Item(IDX).SubItems(1).Text
            Else
                lbNewCode.Text = CStr(-1)
                lbNewItemName.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Compares the leftmost sFind.Length characters of each name in column 1 with sFind and
    ''' returns the first matching index, or -1. For example, "AB" matches "ABC" but not "XABC".
    ''' </summary>
    Private Function F표도서포커스(ByVal sFind As String) As Integer
        Dim i As Integer

        For i = 0 To lstItem.Items.Count - 1
            If util.drLEFT(lstItem.Items.Item(i).SubItems(1).Text, sFind.Length) = sFind Then
                Return i
            End If
        Next

        Return -1
    End Function

    Private Sub lstItem_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles lstItem.Click
        Dim IDX As Integer
        Dim enumer As IEnumerator

        ' While the fixed-code box is checked, clicking an item no longer changes the target. This
        ' keeps a target passed by a caller, or one pinned by the user.
        If Not ckFixCode.Checked Then

            enumer = lstItem.SelectedIndices.GetEnumerator
            While enumer.MoveNext
                IDX = enumer.Current
            End While

            lbNewCode.Text = lstItem.Items.Item(IDX).SubItems(0).Text
            lbNewItemName.Text = lstItem.Items.Item(IDX).SubItems(1).Text
            lbNewItemGyu.Text = lstItem.Items.Item(IDX).SubItems(2).Text

        End If
    End Sub

    Private Sub ckItemAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckItemAll.CheckedChanged
        Dim i As Integer

        For i = 0 To lstItem.Items.Count - 1
            If ckItemAll.Checked Then
                lstItem.Items.Item(i).Checked = True
            Else
                lstItem.Items.Item(i).Checked = False
            End If
        Next
    End Sub

    Private Sub ckMoveAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckMoveAll.CheckedChanged
        Dim i As Integer

        For i = 0 To lstMove.Items.Count - 1
            If ckMoveAll.Checked Then
                lstMove.Items.Item(i).Checked = True
            Else
                lstMove.Items.Item(i).Checked = False
            End If
        Next
    End Sub

    Private Sub ckFixCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckFixCode.CheckedChanged
        If ckFixCode.Checked Then
            lbNewInfo.Visible = False
        Else
            lbNewInfo.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies each checked lstItem row into lstMove and checks it there. A row is skipped if its
    ''' code already appears in lstMove, or, in merge mode, if it is the target code itself.
    ''' </summary>
    Private Sub btIn_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles btIn.Click
        Dim i, y As Integer
        Dim bFind As Boolean
        Dim x As Integer

        Dim enumer As IEnumerator

        enumer = lstItem.CheckedIndices.GetEnumerator
        While enumer.MoveNext

            i = enumer.Current

            bFind = False
            y = lstItem.Items.Item(i).SubItems.Item(0).Text

            ' In merge mode the target code is never added, because merging a code into itself is
            ' rejected again in bt실행_Click.
            If rdProtectJunpo.Checked AndAlso y = util.drVAL(lbNewCode.Text, True) Then

                bFind = True

            Else

                For x = 0 To lstMove.Items.Count - 1
                    If y = CInt(lstMove.Items.Item(x).SubItems.Item(0).Text) Then
                        bFind = True
                        Exit For
                    End If
                Next

            End If

            If bFind = False Then

                lstMove.Items.Add(lstItem.Items.Item(i).SubItems(0).Text)
                lstMove.Items.Item(x).SubItems.Add(lstItem.Items.Item(i).SubItems(1).Text)
                lstMove.Items.Item(x).SubItems.Add(lstItem.Items.Item(i).SubItems(2).Text)

                lstMove.Items.Item(x).Checked = True

            End If

            x = x + 1

        End While

    End Sub

    ''' <summary>
    ''' Walks backwards so that removing a row does not shift the indices of the rows still to be
    ''' visited.
    ''' </summary>
    Private Sub btOut_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles btOut.Click
        Dim i, y As Integer

        y = lstMove.Items.Count()

        For i = y - 1 To 0 Step -1
            If lstMove.Items.Item(i).Checked = True Then
                lstMove.Items.Item(i).Remove()
            End If
        Next i

    End Sub
    Private Sub bt취소_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the chosen action on the checked lstMove codes. The first pass only validates and sums
    ''' stock. The yearly totals are then processed for every year, the second pass updates or
    ''' deletes the master tables, one summary log entry is written, and lstItem is reloaded.
    ''' </summary>
    Private Sub bt실행_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles bt실행.Click
        Dim i As Integer

        Dim Conn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        Dim SQLSTR As String
        Dim SQLSTR2 As String
        Dim 총수량 As Decimal
        Dim STSTR As String

        Dim 도서코드 As Integer
        Dim 도서명 As String
        Dim 규격 As String

        Dim enumer As IEnumerator


        If lstMove.CheckedIndices.Count = 0 Then
            MsgBox("대상품목이 하나도 없습니다.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The string is compared to a number. The "-1" set by lbNewItemName_KeyPress therefore
        ' blocks a merge that has no target.
        If rdProtectJunpo.Checked AndAlso lbNewCode.Text < 0 Then
            MsgBox("전표를 통합할 경우 도서코드지정이 되어있지않으면 실행할 수 없습니다.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If MsgBox("대상 품목을 모두 변경합니다. 실행하시겠습니까?", MsgBoxStyle.YesNo, "이동") = MsgBoxResult.No Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Conn = New OleDbConnection(config.ConnStr)
        Conn.Open()
        Try

        ' Collects log text. It starts with the target code, and the second pass appends each
        ' moved code; the result is written once at the end.
        SQLSTR2 = "변경전 도서코드 : " & lbNewCode.Text & vbCrLf

        ' The whole validation pass finishes before any write. A rejected code therefore exits
        ' with the database untouched.
        enumer = lstMove.CheckedIndices.GetEnumerator
        While enumer.MoveNext

            i = enumer.Current

            도서코드 = lstMove.Items.Item(i).SubItems(0).Text

            If rdProtectJunpo.Checked AndAlso 도서코드 = util.drVAL(lbNewCode.Text, True) Then

                Me.Cursor = System.Windows.Forms.Cursors.Arrow

                MsgBox("전표를 통합할 경우 동일 코드 끼리 변경할 수 없습니다." & 도서코드 & vbCrLf & lstMove.Items.Item(i).SubItems(1).Text, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The check is on by default. It stops the run when any 거래처 row has 적요 equal to the
            ' code as text, and it reports that client's code.
            If ck파트리스트체크.Checked Then
                cmd = Conn.CreateCommand
                cmd.CommandText = "Select * From 거래처 WHERE 적요='" & CStr(도서코드) & "'"
                rd = cmd.ExecuteReader
                If rd.Read Then
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow

                    MsgBox("해당코드로 거래처에 파트리스트가 지정되어있습니다." & 도서코드 & vbCrLf & "거래처코드:" & util.NullToStr(rd.Item("거래처코드")) & vbCrLf & lstMove.Items.Item(i).SubItems(1).Text, MsgBoxStyle.OkOnly)
                    rd.Close()
                    Exit Sub
                End If
                rd.Close()
            End If

            ' Adds each code's summed 총수량 into one running total across all targets. The total
            ' starts at the Decimal default of 0.
            cmd = Conn.CreateCommand
            cmd.CommandText = "Select Sum(총수량) From 도서재고 WHERE 코드=" & CStr(도서코드)

            총수량 = 총수량 + util.NullToNum(cmd.ExecuteScalar)

        End While

        If rdProtectJunpo.Checked Then
            '통합
            STSTR = "도서재고 :" & 총수량 & vbCrLf & "변경후 도서코드 : " & lbNewCode.Text

            SQLSTR2 = SQLSTR2 & STSTR & vbCrLf

        End If

        ' The yearly processing runs before the master tables change. F재고마감 reads the same checked
        ' lstMove rows, so lstMove is cleared only after both steps.
        For i = MinYY To MaxYY
            F재고마감(util.cYY(i))
        Next

        enumer = lstMove.CheckedIndices.GetEnumerator
        While enumer.MoveNext

            i = enumer.Current

            도서코드 = lstMove.Items.Item(i).SubItems(0).Text
            도서명 = lstMove.Items.Item(i).SubItems(1).Text
            규격 = lstMove.Items.Item(i).SubItems(2).Text

            SQLSTR2 = SQLSTR2 & vbCrLf & "도서코드 :" & 도서코드 & vbCrLf

            If rdProtectJunpo.Checked Then
                ' Merge mode repoints the old code to lbNewCode in four places: the book row's
                ' group, 거래처, 실사자료 and 주문처리내역. Afterwards, records that belonged to the old code
                ' follow the target.
                SQLSTR = "UPDATE 도서코드 set 대표코드=" & lbNewCode.Text & " WHERE 도서코드=" & 도서코드

                cmd = New OleDbCommand(SQLSTR, Conn)
                cmd.ExecuteNonQuery()

                SQLSTR = "UPDATE 거래처 set 대표코드=" & lbNewCode.Text & " WHERE 대표코드=" & 도서코드

                cmd = New OleDbCommand(SQLSTR, Conn)
                cmd.ExecuteNonQuery()

                SQLSTR = "UPDATE 실사자료 set 도서코드=" & lbNewCode.Text & " WHERE 도서코드=" & 도서코드

                cmd = New OleDbCommand(SQLSTR, Conn)
                cmd.ExecuteNonQuery()

                SQLSTR = "UPDATE 주문처리내역 set 대표코드=" & lbNewCode.Text & " WHERE 대표코드=" & 도서코드

                cmd = New OleDbCommand(SQLSTR, Conn)
                cmd.ExecuteNonQuery()


            Else
                ' Both deletion modes remove the code's 도서재고, 실사자료 and 주문처리내역 rows. They differ
                ' only in the marking step below.
                If rdAllDelete.Checked Or rdProtectItem.Checked Then
                    SQLSTR = "DELETE From 도서재고 WHERE 코드=" & 도서코드

                    cmd = New OleDbCommand(SQLSTR, Conn)
                    cmd.ExecuteNonQuery()

                    SQLSTR = "DELETE From 실사자료 WHERE 도서코드=" & 도서코드

                    cmd = New OleDbCommand(SQLSTR, Conn)
                    cmd.ExecuteNonQuery()

                    SQLSTR = "DELETE From 주문처리내역 WHERE 대표코드=" & 도서코드

                    cmd = New OleDbCommand(SQLSTR, Conn)
                    cmd.ExecuteNonQuery()

                End If
            End If

            ' Merge and delete-all mark the code '삭제', which hides it or shows it in silver in
            ' lstItem, and write one log entry per code. The restore mode leaves 제외일자 unchanged.
            If rdProtectJunpo.Checked Or rdAllDelete.Checked Then
                SQLSTR = "UPDATE 도서코드 set 제외일자='삭제' WHERE 도서코드=" & 도서코드
                cmd = New OleDbCommand(SQLSTR, Conn)
                cmd.ExecuteNonQuery()

                MainUt.F작업로그기록(Conn, 도서명 & "/" & 규격 & "/", "출판사변경/삭제", False, "", 0, "")

            End If

        End While

        MainUt.F작업로그기록(Conn, SQLSTR2, "출판사 변경 및 통합", False, "", 0, "")
        Finally
        Conn.Close()
        End Try


        Me.Cursor = System.Windows.Forms.Cursors.Arrow

        MsgBox("완료 되었습니다.", MsgBoxStyle.OkOnly)
        ' lstMove is cleared, so the next run starts empty. F아이템변경 then redraws lstItem for the
        ' group that is still selected.
        lstMove.Items.Clear()

        '상단 다시체크..
        F아이템변경()
    End Sub

    ''' <summary>
    ''' Handles one year for every checked lstMove code on its own connection. In merge mode it
    ''' gathers amounts from each old code into local arrays and then adds them onto the target
    ''' code's rows. The arrays are local, so totals never carry over from one year to the next.
    ''' </summary>
    Private Sub F재고마감(ByVal param_sYY As String)

        Dim p As Integer, q As Integer, nIdx As Integer
        ' Each array has an upper bound of config.xxJIEA, so it has one slot more than that value.
        ' Slot 0 is always used, and slot p is used only when config.OUTARR(p) is greater than 0;
        ' ipArr uses columns 1 to 12.
        Dim iHyun(config.xxJIEA) As Decimal
        Dim ip(config.xxJIEA) As Decimal
        Dim Op(config.xxJIEA) As Decimal
        Dim ipArr(config.xxJIEA, 12) As Decimal

        Dim bJunpo As Boolean

        bJunpo = rdProtectJunpo.Checked

        Dim i도서코드 As Integer
        Dim s도서명 As String
        Dim s규격 As String
        Dim i새코드 As Integer

        Dim SQLSTR As String
        '
        Dim Conn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim cb As OleDbCommandBuilder
        Dim rd As OleDbDataReader
        Dim da As OleDbDataAdapter
        Dim da2 As OleDbDataAdapter
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim dv As DataView
        Dim rNew As DataRow

        Dim enumer As IEnumerator

        Conn = New OleDbConnection(config.ConnStr)

        Conn.Open()
        Try

        enumer = lstMove.CheckedIndices.GetEnumerator
        While enumer.MoveNext

            nIdx = enumer.Current
            i도서코드 = lstMove.Items.Item(nIdx).SubItems(0).Text
            s도서명 = lstMove.Items.Item(nIdx).SubItems(1).Text
            s규격 = lstMove.Items.Item(nIdx).SubItems(2).Text

            If rdProtectJunpo.Checked Then
                ' The command builder turns the edits made in the loop into write commands.
                ' da2.Update then saves every changed row in a single call.
                da2 = New OleDbDataAdapter("" & param_sYY & "" & CStr(i도서코드), Conn)
                cb = New OleDbCommandBuilder(da2)
                dt2 = New DataTable
                da2.Fill(dt2)

                For q = 0 To dt2.Rows.Count - 1
                    With dt2.Rows(q)
                        .Item("") = lbNewCode.Text
                        .Item("") = CallByName(.Item(""), "", CallType.Method) & "" & s도서명 & "" & s규격
                    End With
                Next
                da2.Update(dt2)

                cmd = Conn.CreateCommand
                cmd.CommandText = "" & param_sYY & "" & CStr(i도서코드)
                rd = cmd.ExecuteReader
                ' Only the first row read is added into slot 0. For each month q from 1 to 12, the
                ' column name ends in util.STRZERO(q, 2).
                If rd.Read Then
                    iHyun(0) += rd.Item("")
                    ip(0) += rd.Item("")
                    For q = 1 To 12
                        ipArr(0, q) += rd.Item("" & util.STRZERO(q, 2))
                    Next
                End If
                rd.Close()

                ' Slot 0 is always read into Op(0). Every other slot is read only when its OUTARR
                ' value is positive, and it fills both iHyun(p) and Op(p).
                For p = 0 To config.xxJIEA
                    If p = 0 Or config.OUTARR(p) > 0 Then
                        If p >= 1 Then
                            cmd = Conn.CreateCommand
                            cmd.CommandText = "" & param_sYY & "" & CStr(i도서코드) & "" & CStr(config.OUTARR(p))
                            rd = cmd.ExecuteReader
                            If rd.Read Then
                                iHyun(p) += rd.Item("")
                            End If
                            rd.Close()
                        End If

                        cmd = Conn.CreateCommand
                        cmd.CommandText = "" & param_sYY & "" & CStr(i도서코드) & "" & CStr(config.OUTARR(p))
                        rd = cmd.ExecuteReader
                        If rd.Read Then
                            Op(p) += rd.Item("")
                        End If
                        rd.Close()
                    End If
                Next

            ElseIf rdAllDelete.Checked Or rdProtectItem.Checked Then
                SQLSTR = "" & param_sYY & "" & CStr(i도서코드)
                cmd = New OleDbCommand(SQLSTR, Conn)
                cmd.ExecuteNonQuery()
            End If

            If rdProtectJunpo.Checked Or rdAllDelete.Checked Then
                SQLSTR = "" & param_sYY & "" & CStr(i도서코드)
                cmd = New OleDbCommand(SQLSTR, Conn)
                cmd.ExecuteNonQuery()

                For p = 1 To config.xxJIEA
                    SQLSTR = "" & param_sYY & "" & CStr(i도서코드)
                    cmd = New OleDbCommand(SQLSTR, Conn)
                    cmd.ExecuteNonQuery()
                Next
            End If

            ' The restore mode keeps the year row but sets its twelve month columns to 0. For the
            ' current year only (util.TodayYY), it also runs one command built from a value in
            ' that row.
            If rdProtectItem.Checked Then
                da = New OleDbDataAdapter("" & param_sYY & "" & CStr(i도서코드), Conn)
                cb = New OleDbCommandBuilder(da)
                dt = New DataTable
                da.Fill(dt)
                dv = New DataView(dt)
                ' CurrentRows keeps both unchanged and added rows in the view. dv(0) is therefore
                ' the first live row.
                dv.RowStateFilter = DataViewRowState.CurrentRows

                If dv.Count > 0 Then
                    dv(0)("") = dv(0)("")
                    For q = 1 To 12
                        dv(0)("" & util.STRZERO(q, 2)) = 0
                    Next

                    If param_sYY = util.TodayYY() Then
                        SQLSTR = "" & dv(0)("") & "" & i도서코드
                        cmd = New OleDbCommand(SQLSTR, Conn)
                        cmd.ExecuteNonQuery()
                    End If
                End If
                da.Update(dt)
            End If

        End While

        If rdProtectJunpo.Checked Then
            da = New OleDbDataAdapter("" & param_sYY & "" & lbNewCode.Text, Conn)
            cb = New OleDbCommandBuilder(da)
            dt = New DataTable
            da.Fill(dt)
            dv = New DataView(dt)
            dv.RowStateFilter = DataViewRowState.CurrentRows

            ' If the target has no row for this year, one is added. Because CurrentRows includes
            ' added rows, dv(0) then points at it and the additions below always have a row to
            ' work on.
            If dv.Count = 0 Then
                rNew = dt.NewRow
                rNew("") = lbNewCode.Text
                ' Every column from index 1 is set to 0, so the additions start from zero instead
                ' of from DBNull.
                For q = 1 To dt.Columns.Count - 1
                    rNew(q) = 0
                Next
                dt.Rows.Add(rNew)
            End If

            dv(0)("") += iHyun(0)
            dv(0)("") += ip(0)
            For q = 1 To 12
                dv(0)("" & util.STRZERO(q, 2)) += ipArr(0, q)
            Next
            da.Update(dt)

            ' Throws if the label does not hold a whole number. bt실행 has already rejected negative
            ' values.
            i새코드 = CInt(lbNewCode.Text)

            For p = 0 To config.xxJIEA
                If p = 0 Or config.OUTARR(p) > 0 Then
                    If p >= 1 Then
                        cmd = Conn.CreateCommand
                        cmd.CommandText = "" & param_sYY & "" & CStr(i새코드) & "" & CStr(config.OUTARR(p))
                        rd = cmd.ExecuteReader
                        ' When a row for the target code and slot exists, one command carrying the
                        ' amount runs. Otherwise a second command runs only if the amount is
                        ' non-zero. For example, iHyun(p) = 0 with no row runs nothing.
                        If rd.Read Then
                            ' The reader is closed before ExecuteNonQuery because an open
                            ' DataReader blocks other commands on the same connection.
                            rd.Close()
                            cmd.CommandText = "" & param_sYY & "" & CStr(iHyun(p)) & "" & CStr(i새코드) & "" & CStr(config.OUTARR(p))
                            cmd.ExecuteNonQuery()
                        Else
                            rd.Close()
                            If iHyun(p) <> 0 Then
                                cmd.CommandText = "" & param_sYY & "" & CStr(config.OUTARR(p)) & "" & CStr(i새코드) & "" & CStr(iHyun(p)) & ""
                                cmd.ExecuteNonQuery()
                            End If
                        End If
                    End If

                    cmd = Conn.CreateCommand
                    cmd.CommandText = "" & param_sYY & "" & CStr(i새코드) & "" & CStr(config.OUTARR(p))
                    rd = cmd.ExecuteReader
                    If rd.Read Then
                        rd.Close()
                        cmd.CommandText = "" & param_sYY & "" & CStr(Op(p)) & "" & CStr(i새코드) & "" & CStr(config.OUTARR(p))
                        cmd.ExecuteNonQuery()
                    Else
                        rd.Close()
                        If Op(p) <> 0 Then
                            cmd.CommandText = "" & param_sYY & "" & CStr(config.OUTARR(p)) & "" & CStr(i새코드) & "" & CStr(Op(p)) & ""
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                End If
            Next
        End If

        Finally
        Conn.Close()
        End Try

    End Sub

    Private Sub ITEMMOVE_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons. The new-code group is visible only in merge
    ''' mode, the only mode that uses lbNewCode.
    ''' </summary>
    Private Sub rdAllDelete_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles rdAllDelete.Click, rdProtectJunpo.Click, rdProtectItem.Click
        gb새코드지정.Visible = rdProtectJunpo.Checked
    End Sub

    Private Sub bt특수코드복구_Click(ByVal pSender As System.Object, ByVal pE As System.EventArgs) Handles bt특수코드복구.Click
        ' Runs the special-code restore and reports completion. This handler does not change
        ' lstMove or lstItem.
        MainUt.F특수품목코드복구()
        MsgBox("작업이 완료되었습니다.", MsgBoxStyle.OkOnly)
    End Sub
    Private Sub bt품목제외_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목제외.Click

        ' The confirmation warns that excluding a code marks it '삭제' at once. F제외품목처리(True) then
        ' does that for every checked lstMove code.
        If MsgBox("품목제외를 하시겠습니까?" & vbCrLf & "재고 즉시 제외 처리함으로 거래리스트, 수정, 비고[삭제제외]=삭제 처리됩니다.", MsgBoxStyle.YesNo, "출판사 품목 변경") = MsgBoxResult.No Then Exit Sub
        F제외품목처리(True)
    End Sub

    Private Sub bt품목제외해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목제외해제.Click
        If MsgBox("품목제외해제를 하시겠습니까? ", MsgBoxStyle.YesNo, "출판사 품목 변경") = MsgBoxResult.No Then Exit Sub
        F제외품목처리(False)
    End Sub

    ''' <summary>
    ''' Sets 제외일자 to '삭제' when p_ChulssaProtect is True and clears it when it is False. Codes 96 to
    ''' 99 are skipped, since AScan returns -1 only for codes outside that set. One log entry is
    ''' written for the whole batch, and lstItem is then reloaded.
    ''' </summary>
    Private Sub F제외품목처리(ByVal p_ChulssaProtect As Boolean)
        Dim Conn As OleDbConnection
        Dim cmd As OleDbCommand

        Dim i As Integer

        Dim enumer As IEnumerator

        Dim 도서코드 As Integer

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Conn = New OleDbConnection(config.ConnStr)
        Conn.Open()

        enumer = lstMove.CheckedIndices.GetEnumerator
        While enumer.MoveNext

            i = enumer.Current
            도서코드 = lstMove.Items.Item(i).SubItems(0).Text
            If util.AScan(New Integer() {96, 97, 98, 99}, 도서코드) = -1 Then

                cmd = Conn.CreateCommand
                If p_ChulssaProtect Then
                    cmd.CommandText = "UPDATE 도서코드 set 제외일자='삭제' WHERE 도서코드=" & CStr(도서코드)
                Else
                    cmd.CommandText = "UPDATE 도서코드 set 제외일자='' WHERE 도서코드=" & CStr(도서코드)
                End If

                cmd.ExecuteNonQuery()

            End If
        End While

        MainUt.F작업로그기록(Conn, "특수코드제외", "품목제외", False, "", 0, "")

        Conn.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

        F아이템변경()

    End Sub

    Private Sub ck제외품목보기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck제외품목보기.CheckedChanged
        ' Ignores the change raised before Load finishes, when lstPart has no rows yet.
        If 원고모드 Then
            F아이템변경()
        End If
    End Sub

    ''' <summary>
    ''' Fills lstMove with codes that have no row in any year's data from the dt1 date up to the
    ''' virtual clock. With the AND box checked, the code must also have zero current stock. Only
    ''' codes not marked excluded are considered, and codes 96 to 99 are skipped.
    ''' </summary>
    Private Sub bt이후거래없는품목검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이후거래없는품목검색.Click
        Dim Conn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim x As Integer, xx As Integer

        Conn = New OleDbConnection(config.ConnStr)

        SYY = util.DTOC(dt1.Value, False, 0)
        EYY = util.DTOC(config.x가상시계, False, 0)

        ' The search stops without any change when DemoCheck returns False.
        If config.DemoCheck(SYY, EYY, nSYY, nEYY, True) = False Then Exit Sub

        Dim Dtx As DataTable = New DataTable
        Dim DtW As DataTable
        Dim rz As DataRow

        Dim 재고db = New C본사재고(Dtx)

        ' Current stock is computed into Dtx only when the AND filter needs it, which saves the
        ' work otherwise.
        If ck재고없는품목and.Checked Then
            재고db.F본사현재고산출(Conn)
        End If


        da = New OleDbDataAdapter("SELECT * FROM 도서코드 where (제외일자 = '' OR 제외일자 IS NULL) ORDER BY 도서명", Conn)
        dt = New DataTable
        da.Fill(dt)

        dt.DefaultView.Sort = "도서코드"

        Dim DtWrk = New DataTable
        DtW = New DataTable

        For x = nSYY To nEYY
            da = New OleDbDataAdapter("" & util.cYY(x) & "" & SYY & "", Conn)
            ' Filling the same table again appends rows. DtWrk therefore collects the rows of
            ' every year from nSYY to nEYY.
            da.Fill(DtWrk)
        Next


        DtWrk.DefaultView.Sort = "도서코드 "

        lstMove.Items.Clear()

        For x = 0 To dt.Rows.Count - 1
            rz = dt.Rows(x)
            If rz.Item("도서코드") < 96 OrElse rz.Item("도서코드") > 99 Then

                xx = DtWrk.DefaultView.Find(rz.Item("도서코드"))

                ' A result of -1 means no year returned a row for this code, so the code counts as
                ' unused since the start date.
                If xx = -1 Then
                    '사용안된 품목
                    Dim nQty As Decimal = 0

                    If ck재고없는품목and.Checked Then

                        Dim nxx As Integer = Dtx.DefaultView.Find(dt.Rows(x).Item("도서코드"))
                        If nxx > -1 Then
                            nQty = Dtx.DefaultView.Item(nxx).Item("재고")
                        End If
                    End If

                    ' Without the AND box every unused code is listed. With it, only codes whose
                    ' stock is 0 are listed, and a code missing from Dtx keeps nQty at 0 and is
                    ' listed too.
                    If ck재고없는품목and.Checked = False Or nQty = 0 Then
                        lstMove.Items.Add(dt.Rows(x).Item("도서코드"))

                        xx = lstMove.Items.Count - 1
                        lstMove.Items.Item(xx).SubItems.Add(dt.Rows(x).Item("도서명"))
                        lstMove.Items.Item(xx).SubItems.Add(dt.Rows(x).Item("규격"))

                        lstMove.Items.Item(xx).Checked = True
                    End If

                End If

            End If
        Next

    End Sub

    Private Sub bt상세설명_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세설명.Click
        ' Opens the help viewer at the address that UtilWebService builds for this screen.
        Dim Con As New QNAhelp
        Con.url = UtilWebService.url_Help(1628)
        Con.Show()
    End Sub

    ''' <summary>
    ''' Lists every code whose 비고 is empty or null, with 비고 in the third column, and checks them
    ''' all. This list does not skip codes 96 to 99; F제외품목처리 skips them, but bt실행 does not.
    ''' </summary>
    Private Sub bt공란품목검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt공란품목검색.Click
        Dim Conn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim x As Integer

        Conn = New OleDbConnection(config.ConnStr)

        da = New OleDbDataAdapter("SELECT * FROM 도서코드 where (비고 = '' OR 비고 IS NULL) ORDER BY 도서명", Conn)
        dt = New DataTable
        da.Fill(dt)

        lstMove.Items.Clear()

        For x = 0 To dt.Rows.Count - 1
            With dt.Rows(x)
                lstMove.Items.Add(.Item("도서코드"))
                lstMove.Items.Item(lstMove.Items.Count - 1).SubItems.Add(.Item("도서명"))
                lstMove.Items.Item(lstMove.Items.Count - 1).SubItems.Add(.Item("비고"))

                lstMove.Items.Item(lstMove.Items.Count - 1).Checked = True

            End With
        Next
    End Sub

    ''' <summary>
    ''' Lists every code marked '삭제', with 제외일자 in the third column, and checks them all. 품목제외 해제
    ''' can then clear them in one step.
    ''' </summary>
    Private Sub bt제외품목검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제외품목검색.Click
        Dim Conn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim x As Integer

        Conn = New OleDbConnection(config.ConnStr)

        da = New OleDbDataAdapter("SELECT * FROM 도서코드 where 제외일자 = '삭제' ORDER BY 도서명", Conn)
        dt = New DataTable
        da.Fill(dt)

        lstMove.Items.Clear()

        For x = 0 To dt.Rows.Count - 1
            With dt.Rows(x)
                lstMove.Items.Add(.Item("도서코드"))
                lstMove.Items.Item(lstMove.Items.Count - 1).SubItems.Add(.Item("도서명"))
                lstMove.Items.Item(lstMove.Items.Count - 1).SubItems.Add(.Item("제외일자"))
                lstMove.Items.Item(lstMove.Items.Count - 1).Checked = True
            End With
        Next
    End Sub

    ''' <summary>
    ''' The timer starts enabled and turns itself off on the first tick. The form therefore takes
    ''' focus once, shortly after it opens.
    ''' </summary>
    Private Sub tmFocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmFocus.Tick
        tmFocus.Enabled = False
        Me.Focus()
    End Sub

End Class
