Imports System.Data.OleDb
Imports VelnoLia

''' <summary>
''' A screen that fills its grid from the database, opened from its menu command the way a logged-in user opens it
''' (independent-window mode, FORM = 1): LogInPc (로그인정보) lists in its Load the staff rows of t_staff that wait
''' (sf_display = 9), marks those whose id stands in t_homebbs as in the office and sorts them by log time.
''' </summary>
Public Class GridFromDatabaseTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>Opens a registry screen as a user with every right would, hands it to look, then closes it.</summary>
    Private Shared Sub OpenScreen(ByVal name As String, ByVal look As Action(Of Form))
        Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim id As String = config.xID, level As String = config.xPassLevel
        Dim layout As Decimal = util.cfg숫자("FORM")
        config.xID = "MENU"
        config.xPassLevel = New String("1"c, 400)
        util.cfg("FORM", 1)
        Try
            menuGO.F폼실행(name, name)
            Application.DoEvents()
            Dim screen As Form = Application.OpenForms.Cast(Of Form).First(Function(f) Not before.Contains(f) AndAlso f.GetType().Name = name)
            Try
                look(screen)
            Finally
                screen.Close()
                Application.DoEvents()
            End Try
        Finally
            util.cfg("FORM", layout)
            config.xID = id
            config.xPassLevel = level
        End Try
    End Sub

    <Fact>
    Public Sub 로그인정보_화면이_대기중인_직원을_그리드에_보인다()
        Using conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand
            cmd.CommandText = "INSERT INTO t_staff (sf_delcase, sf_id, logdate, sf_time, sf_display, bc_phone) VALUES (?, ?, ?, ?, ?, ?)"
            For Each r In {({"D1", "kim", "PC2026-12-18 09:10", "", 9, "010-1111"}), ({"D2", "lee", "WB2026-12-18 08:30", "", 9, "010-2222"}), ({"D3", "park", "PC2026-12-18 07:00", "", 3, "010-3333"})}
                cmd.Parameters.Clear()
                For Each v In r
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()
            Next
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO t_homebbs (bc_phone) VALUES ('kim')"
            cmd.ExecuteNonQuery()
        End Using

        OpenScreen("LogInPc", Sub(f)
                                  Dim grid As LogInPc = CType(f, LogInPc)
                                  Dim rows = Enumerable.Range(0, grid.lstItem.RowCount).Where(Function(i) {"kim", "lee", "park"}.Contains(grid.lstItem.Cells(i, 2).Text)).Select(Function(i) CBool(grid.lstItem.Cells(i, 0).Value) & "|" & String.Join("|", Enumerable.Range(1, 4).Select(Function(c) grid.lstItem.Cells(i, c).Text))).ToList
                                  ' park has left (sf_display 3); lee logged in earlier and comes first; kim waits at a PC (ticked) and is in the office.
                                  Assert.Equal({"False|2026-12-18 08:30|lee||010-2222", "True|2026-12-18 09:10|kim|사무실|010-1111"}, rows)
                                  Assert.Equal("로그인정보1(명)대기중인 작업자가 있습니다.", f.Text)
                              End Sub)
    End Sub

    Private Shared Sub Raise(ByVal grid As DataGridView, ByVal method As String, ByVal e As EventArgs)
        GetType(DataGridView).GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(grid, {e})
    End Sub

    <Fact>
    Public Sub 로그인정보_화면에서_고친_위치는_닫을때_저장되어_다시_열면_보인다()
        Using conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand
            cmd.CommandText = "INSERT INTO t_staff (sf_delcase, sf_id, logdate, sf_time, sf_display, bc_phone) VALUES ('E1', 'choi', 'WB2026-12-18 10:00', '', 9, '010-4444')"
            cmd.ExecuteNonQuery()
        End Using

        ' The user clicks choi's 위치(이름) cell, types a new name and closes the screen.
        OpenScreen("LogInPc", Sub(f)
                                  Dim sheet As FarPoint.Win.Spread.SheetView = CType(f, LogInPc).lstItem
                                  Dim row As Integer = Enumerable.Range(0, sheet.RowCount).First(Function(i) sheet.Cells(i, 2).Text = "choi")
                                  Dim grid = CType(f, LogInPc).FpItem.Controls.OfType(Of DataGridView)().Single()
                                  Dim rect = grid.GetCellDisplayRectangle(2, row, False)
                                  Dim at As New MouseEventArgs(MouseButtons.Left, 1, rect.X + 5, rect.Y + 5, 0)
                                  Raise(grid, "OnMouseDown", at)
                                  Raise(grid, "OnMouseUp", at)
                                  Raise(grid, "OnMouseClick", at)
                                  Application.DoEvents()
                                  ' Entering the cell turns edit mode on (the screen's EnterCell handler).
                                  Assert.True(grid.IsCurrentCellInEditMode)
                                  grid.EditingControl.Text = "choi2"
                                  grid.EndEdit()
                                  Application.DoEvents()
                              End Sub)

        Using conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand
            cmd.CommandText = "SELECT sf_id FROM t_staff WHERE sf_delcase = 'E1'"
            Assert.Equal("choi2", CStr(cmd.ExecuteScalar()))
        End Using
        OpenScreen("LogInPc", Sub(f)
                                  Dim sheet As FarPoint.Win.Spread.SheetView = CType(f, LogInPc).lstItem
                                  Assert.Contains("2026-12-18 10:00|choi2", Enumerable.Range(0, sheet.RowCount).Select(Function(i) sheet.Cells(i, 1).Text & "|" & sheet.Cells(i, 2).Text))
                              End Sub)
    End Sub

End Class
