Imports System
Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic


Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to 1 whenever the blank view or the excluded view is toggled, together with clearing
    ''' the page number.
    ''' </summary>
    Dim i현재페이지 As Integer

    Private Sub tb검색_KeyUp(sender As Object, e As KeyEventArgs) Handles tb검색.KeyUp
        ' Enter runs bt검색_Click, and Handled = True keeps the key from being processed further.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub tb검색_GotFocus(sender As Object, e As EventArgs) Handles tb검색.GotFocus
        atga = True
        ' A setting of 1 switches the IME to Hangul and 2 switches it to Alpha; any other value
        ' leaves the current mode unchanged.
        Select Case config.cfgFHAN_ON1
            Case 1
                tb검색.ImeMode = ImeMode.Hangul
            Case 2
                tb검색.ImeMode = ImeMode.Alpha
        End Select
    End Sub

    Private Sub tb검색_LostFocus(sender As Object, e As EventArgs) Handles tb검색.LostFocus
        atga = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' One-shot timer: the first tick disables it, so it fires at most once per enable.
        Timer1.Enabled = False
    End Sub

    Private Sub ctm중간문자검색_Click(sender As Object, e As EventArgs) Handles ctm중간문자검색.Click
    End Sub

    Private Sub ctm공란보기_Click(sender As Object, e As EventArgs) Handles ctm공란보기.Click
        ' ItemForm, then DataLoad(False), then Display is the refresh order every handler here
        ' uses after changing a view option or the data.
        ctm공란보기.Checked = Not ctm공란보기.Checked
        tbCurrentPageNum.Text = ""
        i현재페이지 = 1
        ItemForm()
        DataLoad(False)
        Display()
    End Sub

    Private Sub ctm멀티커넥션_Click(sender As Object, e As EventArgs) Handles ctm멀티커넥션.Click
        ' Unlike the other two toggles, this one keeps the current page number and i현재페이지 when it
        ' refreshes.
        ctm멀티커넥션.Checked = Not ctm멀티커넥션.Checked
        ItemForm()
        DataLoad(False)
        Display()
    End Sub

    Private Sub ctm거래처처리환경_Click(sender As Object, e As EventArgs) Handles ctm거래처처리환경.Click
        util.F독립폼관리(New GitaSuper(4), "", False, False)
    End Sub

    Private Sub ctm휴대폰문자보내기_Click(sender As Object, e As EventArgs) Handles ctm휴대폰문자보내기.Click
        ' With an empty list there is no active row to read a code from, so the handler warns and
        ' stops.
        If lstitem.RowCount = 0 Then
            util.SIGN("", 2D, "", True, False, True)
            Exit Sub
        End If
        Dim s코드 As String, s잔액 As String, s이름 As String, s기타 As String, s휴대폰 As String
        Dim 행 As Integer = lstitem.ActiveRowIndex
        ' The record code comes from the posCODE column of the active row; CInt throws if that
        ' cell cannot be converted.
        Dim 코드 As Integer = CInt(lstitem.Cells(행, posCODE).Value)
        s이름 = ""
        s휴대폰 = ""
        s잔액 = ""
        s코드 = ""
        s기타 = ""
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim cn2 As OleDbConnection
        Dim rd As OleDbDataReader
        Select Case WORK
            Case ""
                s코드 = CStr(코드)
                s이름 = CStr(DBUtil.GuraeRead("", 코드, False, False))
                s휴대폰 = CStr(DBUtil.GuraeRead("", 코드, False, False))
                s기타 = CStr(DBUtil.GuraeRead("", 코드, False, False))
                cn = New OleDbConnection(config.ConnStr)
                Try
                    cn.Open()
                    ' Only this branch fills s코드 and s잔액: the balance is computed on an open
                    ' connection as of config.x가상시계, then formatted with config.xxPICGUM and trimmed.
                    ' The other branches leave both empty.
                    s잔액 = util.TRG(MainUt.CUSTJAN_DATE(cn, util.DTOC(config.x가상시계, False, 0), -1, 코드, 0D, 0D, False), config.xxPICGUM, "").Trim()
                Finally
                    cn.Close()
                End Try
            Case ""
                s이름 = CStr(DBUtil.SaRead("", 코드, False))
                s휴대폰 = CStr(DBUtil.SaRead("", 코드, False))
                s기타 = CStr(DBUtil.GuraeRead("", 코드, False, False))
            Case ""
                cn2 = New OleDbConnection(config.ConnStr)
                cn2.Open()
                cmd = cn2.CreateCommand()
                cmd.CommandText = "" & CStr(코드)
                rd = cmd.ExecuteReader()
                Try
                    ' If the query returns no row, the name and phone stay empty, so the phone check
                    ' below stops the handler.
                    If rd.Read() Then
                        s이름 = CStr(rd(""))
                        s휴대폰 = util.NullToStr(rd(""))
                        s기타 = CStr(DBUtil.GuraeRead("", 코드, False, False))
                    End If
                Finally
                    rd.Close()
                    cn2.Close()
                End Try
        End Select
        ' An empty phone number ends the handler before the message screen is opened or anything
        ' is queued.
        If s휴대폰 = "" Then
            util.SIGN("", 2D, "", True, False, True)
            Exit Sub
        End If
        ' The message screen is opened first, and then one entry is appended to config.xSMS메시지 in
        ' this order: phone, name, balance, three blanks, code, s기타.
        menuGO.MainMenuExcuter(Initial.UTILMENU(1))
        config.xSMS메시지.Add(New String() {s휴대폰, s이름, s잔액, "", "", "", s코드, s기타})
    End Sub

    Private Sub ctm폰트_Click(sender As Object, e As EventArgs) Handles ctm폰트.Click
        ' Any dialog result other than Cancel applies the chosen font to the sheet's default
        ' style, and F시트조정 then saves it.
        If FontDlg.ShowDialog() <> DialogResult.Cancel Then
            lstitem.DefaultStyle.Font = FontDlg.Font
            F시트조정()
        End If
    End Sub

    Private Sub bt도움말_Click(sender As Object, e As EventArgs) Handles bt도움말.Click
        Dim frm As New QNAhelp
        frm.url = UtilWebService.url_Help(68)
        frm.Show()
    End Sub

    Private Sub bt검색법도움말_Click(sender As Object, e As EventArgs) Handles bt검색법도움말.Click
        Dim frm As New QNAhelp
        frm.url = UtilWebService.url_Help(65)
        frm.Show()
    End Sub

    Private Sub F모달창카운트감소(sender As Object, e As EventArgs) Handles Me.FormClosed
        ' Runs when the form has closed; it lowers config.x모달창카운트 by one, undoing Load's count.
        config.x모달창카운트 = config.x모달창카운트 - 1
    End Sub

    Private Sub ctm연간거래현황_Click(sender As Object, e As EventArgs) Handles ctm연간거래현황.Click
        If lstitem.RowCount = 0 Then
            Exit Sub
        End If
        Dim frm As GuraeGet3
        Dim 행 As Integer = lstitem.ActiveRowIndex
        Now항목코드 = CInt(lstitem.Cells(행, posCODE).Value)
        i통장건수 = F두자리숫자(lstitem.Cells(행, f.pos("", True, True)).Text)
        ' The yearly view needs a nonzero code and an i통장건수 value that is not positive; otherwise
        ' it warns and opens nothing.
        If Now항목코드 = 0 Then
            util.SIGN("", 2D, "", True, False, True)
            Exit Sub
        End If
        If i통장건수 > 0 Then
            util.SIGN("", 2D, "", True, False, True)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        frm = New GuraeGet3
        frm.c코드 = Now항목코드
        Select Case WORK
            Case ""
                frm.c이름 = CStr(DBUtil.GuraeRead("", Now항목코드, False, False))
            Case ""
                frm.c이름 = CStr(DBUtil.SaRead("", Now항목코드, False))
            Case Else
                ' The Case Else path resets the cursor itself, because it exits before the reset
                ' at the end.
                Me.Cursor = Cursors.Arrow
                Exit Sub
        End Select
        frm.pWORK = ""
        frm.WORK = WORK
        ' ShowDialog blocks, so the wait cursor stays until the dialog closes.
        frm.ShowDialog()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm제외복구_Click(sender As Object, e As EventArgs) Handles ctm제외복구.Click
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim 제외 As Boolean
        ' The active row is saved before the reload, so the selection can be put back on the same
        ' index afterwards.
        Dim 행 As Integer = lstitem.ActiveRowIndex
        If lstitem.RowCount = 0 Then
            Exit Sub
        End If
        Now항목코드 = CInt(lstitem.Cells(행, posCODE).Value)
        Now항목명 = CStr(lstitem.Cells(행, posNAME).Value)
        i통장건수 = F두자리숫자(lstitem.Cells(행, f.pos("", True, True)).Text)
        If Now항목코드 = 0 Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If i통장건수 > 0 Then
            util.SIGN("", 2D, "", True, False, True)
            Exit Sub
        End If
        cn = New OleDbConnection(config.ConnStr)
        cn.Open()
        cmd = cn.CreateCommand()
        cmd.CommandText = "" & WORK & "" & CStr(Now항목코드)
        Dim rd As OleDbDataReader = cmd.ExecuteReader()
        ' 제외 becomes True only when the query returns a row and its checked column equals the
        ' compared value; a missing row takes the Else branch.
        If rd.Read() AndAlso util.NullToStr(rd("")) = "" Then
            제외 = True
        End If
        rd.Close()
        ' Each branch runs its own statement and then writes a work log entry with the code and
        ' name on the same connection, which is closed only after logging.
        If 제외 Then
            cmd.CommandText = "" & WORK & "" & CStr(Now항목코드)
            cmd.ExecuteNonQuery()
            MainUt.F작업로그기록(cn, CStr(Now항목코드) & "" & Now항목명, WORK & "", False, "", 0, "")
        Else
            cmd.CommandText = "" & WORK & "" & CStr(Now항목코드)
            cmd.ExecuteNonQuery()
            MainUt.F작업로그기록(cn, CStr(Now항목코드) & "" & Now항목명, WORK & "", False, "", 0, "")
        End If
        cn.Close()
        ItemForm()
        DataLoad(False)
        Display()
        ' If the old index still exists after the reload, it is reselected; otherwise the last row
        ' is. Example: row 7 was active and the list now has 7 rows (0–6), so row 6 is selected.
        ' An empty list selects nothing.
        If 행 <= lstitem.RowCount - 1 Then
            lstitem.SetActiveCell(행, 0)
            lstitem.AddSelection(행, 0, 1, 1)
            FpItem.ShowRow(0, 행, VerticalPosition.Center)
        ElseIf lstitem.RowCount > 0 Then
            lstitem.SetActiveCell(lstitem.RowCount - 1, 0)
            lstitem.AddSelection(lstitem.RowCount - 1, 0, 1, 1)
            FpItem.ShowRow(0, lstitem.RowCount - 1, VerticalPosition.Center)
        End If
    End Sub

    Private Sub ctm제외상호보기_Click(sender As Object, e As EventArgs) Handles ctm제외상호보기.Click
        ctm제외상호보기.Checked = Not ctm제외상호보기.Checked
        tbCurrentPageNum.Text = ""
        i현재페이지 = 1
        ItemForm()
        DataLoad(False)
        Display()
    End Sub

    Private Sub ctm거래명세표입력_Click(sender As Object, e As EventArgs) Handles ctm거래명세표입력.Click
        ' i통장건수 and Now항목코드 are whatever the last yearly-view, restore or copy handler left behind.
        If i통장건수 > 0 Then
            util.SIGN("", 2D, "", True, False, True)
            Exit Sub
        End If
        ' When util.cfg숫자 returns 0, an open form found by menuGO.F폼존재 is reused, or a new
        ' TIOSHEET(3, code) is created, and it is shown as an MDI child. Any other value always
        ' hands a new TIOSHEET to util.F독립폼관리.
        If util.cfg숫자("", "", "") = 0 Then
            Dim frm As Form = menuGO.F폼존재("", "" & ILUTIL.aComKind원본(2) & "")
            If frm Is Nothing Then
                frm = New TIOSHEET(3, Now항목코드)
            End If
            frm.MdiParent = config.n메인폼
            frm.WindowState = FormWindowState.Normal
            frm.Show()
            frm.Focus()
        Else
            util.F독립폼관리(New TIOSHEET(3, Now항목코드), "" & ILUTIL.aComKind원본(3) & "", False, False)
        End If
    End Sub

    Private Sub bt위로_Click(sender As Object, e As EventArgs) Handles bt위로.Click
        Dim 행 As Integer = lstitem.ActiveRowIndex
        ' At row 0 the condition fails, so the selection does not move.
        If lstitem.RowCount > 0 And 행 - 1 >= 0 Then
            lstitem.SetActiveCell(행 - 1, 0)
            lstitem.AddSelection(행 - 1, 0, 1, 1)
            FpItem.ShowRow(0, 행 - 1, VerticalPosition.Center)
        End If
    End Sub

    Private Sub bt아래로_Click(sender As Object, e As EventArgs) Handles bt아래로.Click
        Dim 행 As Integer = lstitem.ActiveRowIndex
        ' At the last row 행 + 1 equals RowCount, so the selection stays put.
        If lstitem.RowCount > 0 And 행 + 1 < lstitem.RowCount Then
            lstitem.SetActiveCell(행 + 1, 0)
            lstitem.AddSelection(행 + 1, 0, 1, 1)
            FpItem.ShowRow(0, 행 + 1, VerticalPosition.Center)
        End If
    End Sub

    Private Sub ctm복사본만들기_Click(sender As Object, e As EventArgs) Handles ctm복사본만들기.Click
        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim cn As OleDbConnection
        Dim frm As Object
        ' Copying is refused while the search box has focus, when the list is empty, or when the
        ' edit button is disabled.
        If atga Or lstitem.RowCount = 0 Or Not bt항목수정.Enabled Then
            Exit Sub
        End If
        Dim 새자료 As DataTable, 원본 As DataTable
        Dim j As Integer
        Dim 행 As Integer = lstitem.ActiveRowIndex
        Now항목코드 = CInt(lstitem.Cells(행, posCODE).Value)
        Me.Cursor = Cursors.WaitCursor
        cn = New OleDbConnection(config.ConnStr)
        ' An OleDbCommandBuilder is attached so that da.Update can generate the write-back command
        ' from this SELECT.
        da = New OleDbDataAdapter("" & WORK & "" & CStr(Now항목코드), cn)
        cb = New OleDbCommandBuilder(da)
        원본 = New DataTable
        da.Fill(원본)
        Dim 삭제됨 As Boolean
        Select Case WORK
            Case ""
                frm = New GuraeGet("", 0, 0, 0)
            Case ""
                frm = New SAGTnew("", 0)
            Case ""
                frm = New MemberGtNew("", 0)
        End Select
        ' The form's property is read with the search text as its argument and returns the code of
        ' the newly created record; a value of 0 or less skips the whole copy and only restores
        ' the cursor.
        Now항목코드 = CInt(CallByName(frm, "", CallType.Get, tb검색.Text))
        If Now항목코드 > 0 Then
            da = New OleDbDataAdapter("" & WORK & "" & CStr(Now항목코드), cn)
            cb = New OleDbCommandBuilder(da)
            새자료 = New DataTable
            da.Fill(새자료)
            ' The loop starts at column 1, so column 0 is never copied and the new row keeps its
            ' own value there. One named column is left as created, another gets today's date
            ' through DTOC4, and every other column takes the original row's value.
            For j = 1 To 원본.Columns.Count - 1
                Select Case 원본.Columns(j).ColumnName.ToLower()
                    Case ""
                    Case ""
                        새자료.Rows(0)(j) = util.DTOC4(Today, False)
                    Case Else
                        새자료.Rows(0)(j) = 원본.Rows(0)(j)
                End Select
            Next
            새자료.Rows(0)("") = ""
            ' This writes the filled-in row 0 of the new record back through the command builder.
            da.Update(새자료)
            Select Case WORK
                Case ""
                    frm = MainUt.F거래처화면("", Now항목코드, 0, 0)
                Case ""
                    frm = New SAGTnew("", Now항목코드)
                Case ""
                    frm = New MemberGtNew("", Now항목코드)
            End Select
            ' A property is set to False, then a method is called, and the result read back is
            ' compared with DialogResult.OK.
            CallByName(frm, "", CallType.Let, False)
            CallByName(frm, "", CallType.Method)
            If CallByName(frm, "", CallType.Get) = DialogResult.OK Then
                ' On OK the list is reloaded and F항목행선택 is given the new code.
                CallByName(frm, "", CallType.Method)
                ItemForm()
                DataLoad(False)
                Display()
                F항목행선택(Now항목코드)
            Else
                ' On any other result the new record is deleted with the routine that matches
                ' WORK.
                p추가취소 = True
                삭제됨 = False
                Select Case WORK
                    Case ""
                        삭제됨 = F거래처삭제(Now항목코드)
                    Case ""
                        삭제됨 = F사원삭제(Now항목코드)
                    Case ""
                        삭제됨 = F명함삭제(Now항목코드)
                End Select
            End If
        End If
        ' This runs on every path that passes the opening guard, including when no record was
        ' created.
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
